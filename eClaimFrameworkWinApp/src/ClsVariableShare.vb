' Keeps application-wide state in shared fields that forms read and write without passing them
' around. This covers the database and configuration file paths, the signed-in user, the keys of
' the claim being edited and per-group cost values. Win_HCODE adds lazy loading of the hospital
' code on top of WinApp_HCode.
Imports System.Drawing.Drawing2D
Imports _eClaim.Framework.Business.ClsBusiness
Public Class ClsVariableShare
    Public Shared WinApp_DSForQuickNav As DataTable ' Tempary Table for QuickSearch
    Public Shared WinApp_SelectedRow As Integer
    ''' <summary>
    ''' Built from Application.StartupPath when the class is first touched, so the path follows the
    ''' executable's folder rather than the working directory.
    ''' </summary>
    Public Shared WinApp_DBPath As String = Application.StartupPath & "\Datas\eClaim2008.mdb"
    Public Shared WinApp_DBType As String = "1"
    Public Shared WinApp_UserName As String = ""
    Public Shared WinApp_Auth As String = ""
    Public Shared WinApp_Isnormal As String = ""
    Public Shared WinApp_Userid As String = ""
    Public Shared WinApp_Ontimes As String = ""
    Public Shared WinApp_StatusType As String = ""
    Public Shared WinApp_UserW As String = ""

    Public Shared WinApp_PassW As String = ""
    Public Shared WinApp_Search As Boolean = False
    Public Shared WinApp_ClaimNo As String = ""
    Public Shared WinApp_ParentClaimNo As String = ""
    Public Shared WinApp_Pid As String = ""
    Public Shared WinApp_HCode As String = ""
    Public Shared WinApp_HN As String = ""
    Public Shared WinApp_AN As String = ""
    Public Shared WinApp_DATEADM As String = ""
    Public Shared WinApp_TIMEADM As String = ""
    Public Shared WinApp_PersonType As String = ""
    Public Shared AppPath As String = ""
    Public Shared WinApp_12FID As String = ""
    Public Shared WinApp_18FID As String = ""
    Public Shared WinApp_18HN As String = ""
    Public Shared WinApp_18PID As String = ""
    Public Shared WinApp_18FDateADM As String = ""
    Public Shared WinApp_18FSEQ As String = ""

    ''' <summary>
    ''' Each cost group has a plain field and a U-suffixed partner, and all of them start empty
    ''' rather than "0.00".
    ''' </summary>
    Public Shared WinApp_Cost_Sev19 As String = ""
    Public Shared WinApp_Cost_Sev19U As String = ""
    Public Shared WinApp_Cost_Sev02 As String = ""
    Public Shared WinApp_Cost_Sev02U As String = ""
    Public Shared WinApp_Cost_Sev03 As String = ""
    Public Shared WinApp_Cost_Sev03U As String = ""
    Public Shared WinApp_Cost_Sev04 As String = ""
    Public Shared WinApp_Cost_Sev04U As String = ""
    Public Shared WinApp_Cost_Sev05 As String = ""
    Public Shared WinApp_Cost_Sev05U As String = ""
    Public Shared WinApp_Cost_Sev07 As String = ""
    Public Shared WinApp_Cost_Sev07U As String = ""
    Public Shared WinApp_Cost_Sev08 As String = ""
    Public Shared WinApp_Cost_Sev08U As String = ""
    Public Shared WinApp_Cost_Sev09 As String = ""
    Public Shared WinApp_Cost_Sev09U As String = ""
    Public Shared WinApp_Cost_Sev11 As String = ""
    Public Shared WinApp_Cost_Sev11U As String = ""
    Public Shared WinApp_Cost_Sev12 As String = ""
    Public Shared WinApp_Cost_Sev12U As String = ""
    Public Shared WinApp_Los As String = ""
    Public Shared WinApp_ModeSave As String = ""

    Public Shared XmlConfigDbPath As String = Application.StartupPath & "\Config\ConfigDB.xml"

    ''' <summary>
    ''' On first read, queries Lc_Business.ConfigHcode and caches the hcodename of the first row in
    ''' WinApp_HCode. When the result is Nothing or has no rows the field stays empty, so each later
    ''' read queries again. Assigning WinApp_HCode directly skips the query. ds is typed Object, so
    ''' Tables and Rows are resolved late, at run time.
    ''' </summary>
    Public Shared ReadOnly Property Win_HCODE() As String
        Get
            If WinApp_HCode = "" Then
                Dim ds As Object = Lc_Business.ConfigHcode()
                If Not ds Is Nothing Then
                    If ds.Tables(0).Rows.Count <> 0 Then
                        WinApp_HCode = ds.Tables(0).Rows(0).Item("hcodename").ToString()
                    End If
                End If
            End If
            Return WinApp_HCode
        End Get
    End Property


End Class
