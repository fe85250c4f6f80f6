' Fills an about dialog on load with the program version, the versions reported by the two
' business libraries and DRG.dll, and the database version, then shows a local contact page in the
' embedded browser. Clicks on the panel, label or OK button close the dialog, and two link
' handlers open web pages in Internet Explorer.
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports System.IO

Public Class frmAboutBox

    ''' <summary>
    ''' Panel1 and Label1 share this handler, and any error while closing is ignored.
    ''' </summary>
    Private Sub Panel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.Click, Label1.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    Private Sub frmAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Initialize all of the text displayed on the About Box.
        lblProgramVersion.Text = Application.ProductVersion
        lblBusiness.Text = ClsBusiness.Lc_Business.GetFileVersion()
        lblBusinessEntity.Text = clsBusinessEntity.Lc_BusinessEntity.GetFileVersion()
        ' If DRG.dll is not in the startup folder, this line throws, and the database label and
        ' browser below are never set.
        lblDRG.Text = FileVersionInfo.GetVersionInfo(Application.StartupPath & "\DRG.dll").FileVersion

        lblDBVersion.Text = ClsBusiness.Lc_Business.ChkDatabaseVersion()

        ' The page is loaded from the startup folder, so contact.html must sit beside the
        ' executable.
        WebBrowser1.Url = New System.Uri("file:///" & Application.StartupPath & "/contact.html")
        ' Mono's WebBrowser has no engine here and gives no Document.
        If WebBrowser1.Document IsNot Nothing Then WebBrowser1.Document.Encoding = "UTF-8"
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            Dim p As New Process()
            ' Launch errors, such as a missing browser, are caught and silently dropped.
            Process.Start("IExplore.exe", "http://claims-portal.example/webComponent/download/DownloadAction.do")
            p.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            Dim p As New Process()
            Process.Start("IExplore.exe", "http://claims-portal.example")
            p.Refresh()
        Catch ex As Exception

        End Try
    End Sub
End Class
