Imports Xunit
Imports _eClaim.Framework.DataAccess

''' <summary>
''' Its one test shows getDB_Conn returning False for a wrong password and True for the right one; a
''' parameterised query then proves the connection works.
''' </summary>
Public Class clsDataAccessTests

    ' frmLogin falls back to Access when getDB_Conn gives False for the MySQL settings.
    <Fact>
    Public Sub GetDB_ConnGivesFalseForAWrongPasswordAndTrueForTheRightOne()
        Dim acc As clsDataAccess = clsDataAccess.Lc_DataAcc
        acc.TypeDB = "4"
        clsDataAccess.G_DBIPServer = "127.0.0.1"
        clsDataAccess.G_DBPortServer = "3306"
        clsDataAccess.G_DBUserName = "eclaim"
        clsDataAccess.G_DBPassword = "wrong"
        Try
            Assert.False(acc.getDB_Conn())
            clsDataAccess.G_DBPassword = "eclaim"
            Assert.True(acc.getDB_Conn())
            Dim cmd = acc.getCommand()
            cmd.CommandText = "select @a + 1"
            cmd.Parameters.Add(acc.createParameter("@a", 41))
            ' 41 is bound to @a, plus 1 gives 42; CLng keeps the check independent of the integer
            ' type the driver returns.
            Assert.Equal(42L, CLng(cmd.ExecuteScalar()))
        Finally
            acc.CloseConnection()
        End Try
    End Sub

End Class
