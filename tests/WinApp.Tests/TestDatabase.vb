Imports Xunit
Imports _eClaim.Framework.DataAccess

' The screens share one database connection, so their tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Points the program's data-access layer at the test database, as frmLogin does from ConfigDB.xml.</summary>
Public Module TestDatabase

    Public Sub Connect()
        clsDataAccess.Lc_DataAcc.TypeDB = "4"
        clsDataAccess.G_DBIPServer = "127.0.0.1"
        clsDataAccess.G_DBPortServer = "3306"
        clsDataAccess.G_DBUserName = "eclaim"
        clsDataAccess.G_DBPassword = "eclaim"
        _eClaim.Framework.WinApp.ClsVariableShare.WinApp_DBType = "4"
    End Sub

    Public Sub Sql(ByVal text As String)
        Dim cmd = clsDataAccess.Lc_DataAcc.getCommand()
        cmd.CommandText = text
        cmd.ExecuteNonQuery()
    End Sub

End Module
