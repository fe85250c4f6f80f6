Imports System.Data.Common
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

''' <summary>
''' Database kinds, as TypeDB codes. Oracle shares Access's code: the queries that branch on it emit
''' Access syntax.
''' </summary>
Public Enum eClaimDBType
    Access = 1
    Oracle = 1
    MySQL = 4
End Enum

''' <summary>
''' The data-access layer every part calls: one shared connection per process, either Access
''' (TypeDB "1", OLE DB to G_DBPathName) or MySQL (TypeDB "4", MySql.Data to G_DBIPServer).
''' </summary>
Public Class clsDataAccess

    Public Shared Lc_DataAcc As New clsDataAccess

    ' Made on the first Access connection (Mono has no OLE DB: its constructor throws there).
    Public Shared G_ConnMDB As OleDbConnection
    Public Shared G_ConnMySql As New MySqlConnection

    Public Shared G_DBPathName As String = ""
    Public Shared G_DBIPServer As String = ""
    Public Shared G_DBUserName As String = ""
    Public Shared G_DBPassword As String = ""
    Public Shared G_DBPortServer As String = ""

    ' The MySQL database the program's tables live in; the config file names only the server.
    Public Const DB_MySqlName As String = "eclaim"

    ' Lookup tables (upper case) kept in the separate lookup database file of the Access setup.
    Public Shared lookuplist As New List(Of String)
    Public Shared DB_LookupName As String = "eClaimLookup.mdb"
    Public Shared DB_EclaimName As String = "eClaim2008.mdb"
    Public Shared lookupVersion As String = ""

    Public TypeDB As String = "1"

    Public ReadOnly Property TypeDBValue() As Integer
        Get
            Return CInt(Val(TypeDB))
        End Get
    End Property

    ''' <summary>
    ''' Opens the shared connection of the current TypeDB, unless it is open already. Gives False
    ''' when the database can't be reached.
    ''' </summary>
    Public Function getDB_Conn() As Boolean
        Try
            If TypeDBValue = eClaimDBType.MySQL Then
                If G_ConnMySql.State = ConnectionState.Open Then Return True
                Dim builder As New MySqlConnectionStringBuilder
                builder.Server = G_DBIPServer
                If G_DBPortServer <> "" Then builder.Port = CUInt(G_DBPortServer)
                builder.UserID = G_DBUserName
                builder.Password = G_DBPassword
                builder.Database = DB_MySqlName
                builder.CharacterSet = "utf8mb4"
                builder.SslMode = MySqlSslMode.None
                builder.ConvertZeroDateTime = True
                G_ConnMySql.Close()
                G_ConnMySql.ConnectionString = builder.ConnectionString
                G_ConnMySql.Open()
            Else
                If G_ConnMDB Is Nothing Then G_ConnMDB = New OleDbConnection
                If G_ConnMDB.State = ConnectionState.Open Then Return True
                G_ConnMDB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & G_DBPathName
                G_ConnMDB.Open()
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub CloseConnection()
        If G_ConnMDB IsNot Nothing Then G_ConnMDB.Close()
        G_ConnMySql.Close()
    End Sub

    ''' <summary>A new command on the open shared connection.</summary>
    Public Function getCommand() As DbCommand
        getDB_Conn()
        If TypeDBValue = eClaimDBType.MySQL Then
            Return G_ConnMySql.CreateCommand()
        End If
        Return G_ConnMDB.CreateCommand()
    End Function

    Public Function createParameter(ByVal name As String, ByVal value As Object) As DbParameter
        If TypeDBValue = eClaimDBType.MySQL Then
            Return New MySqlParameter(name, value)
        End If
        Return New OleDbParameter(name, value)
    End Function

    Public Function createDateParameter(ByVal name As String, ByVal value As Date) As DbParameter
        If TypeDBValue = eClaimDBType.MySQL Then
            Return New MySqlParameter(name, MySqlDbType.DateTime) With {.Value = value}
        End If
        Return New OleDbParameter(name, OleDbType.Date) With {.Value = value}
    End Function

End Class
