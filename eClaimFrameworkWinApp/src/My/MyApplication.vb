' When the application shuts down and TypeDB is "1", closes the MDB connection and copies the
' database file into a Backup_eClaim folder at the startup drive's root.
Imports _eClaim.Framework.DataAccess
Imports System.Windows.Forms
Namespace My
    Partial Class MyApplication
        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
            If clsDataAccess.Lc_DataAcc.TypeDB = "1" Then
                Try
                    clsDataAccess.G_ConnMDB.Close()
                    ' The connection is closed before copying, True overwrites any earlier backup,
                    ' and any exception is discarded so shutdown goes on.
                    My.Computer.FileSystem.CopyFile(System.Windows.Forms.Application.StartupPath & "\Datas\eClaim2008.mdb", _
                               System.IO.Path.GetPathRoot(System.Windows.Forms.Application.StartupPath) & "Backup_eClaim\eClaim2008.mdb", True)
                Catch ex As Exception
                End Try
            End If
        End Sub
    End Class
End Namespace
