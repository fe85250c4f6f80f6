''' <summary>
''' Runs the DRG grouper (com.drg51.drgcal.DRGCalculate) on one clsDrgObject. The grouper reads its
''' reference tables from the program's own MySQL server (the one the login settings name), in the
''' database its settings name.
''' </summary>
Public Class clsDrgCaller

    Public Shared Function DRGCalculate(ByVal obj As clsDrgObject) As com.drg5.model.DRGM
        Dim port As String = DataAccess.clsDataAccess.G_DBPortServer
        If port = "" Then port = com.drg51.constant.Constant.MYSQL_PORT
        com.drg51.constant.Constant.MYSQL_URL = "jdbc:mysql://" & DataAccess.clsDataAccess.G_DBIPServer & ":" & port & "/" & com.drg51.constant.Constant.MYSQL_DB_NAME
        com.drg51.constant.Constant.MYSQL_USER_NAME = DataAccess.clsDataAccess.G_DBUserName
        com.drg51.constant.Constant.MYSQL_PASSWORD = DataAccess.clsDataAccess.G_DBPassword
        com.drg51.constant.Constant.CURRENTDB = com.drg51.constant.Constant.MYSQL

        ' Types 4 and 5 (SdxOther) are not grouped, as frmCheckDRG_Group leaves them out.
        Return New com.drg51.drgcal.DRGCalculate().DRGCal(obj.Pdx, CByte(obj.Sex), obj.Age, CSng(obj.Admwt), obj.DischType, _
            ToCalendar(obj.DateOfBirth), ToCalendar(obj.AdmitDate), ToCalendar(obj.DscDate), obj.AdmitTime, obj.DscTime, _
            obj.Sdx, obj.Proc, obj.Leaveday)
    End Function

    Private Shared Function ToCalendar(ByVal value As Date) As java.util.Calendar
        Dim cal As java.util.Calendar = java.util.Calendar.getInstance()
        cal.set(value.Year, value.Month - 1, value.Day, value.Hour, value.Minute, value.Second)
        Return cal
    End Function
End Class
