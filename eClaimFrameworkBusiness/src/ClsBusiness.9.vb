Imports System.Text
Imports System.Data.Common
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.DataAccess.clsDataAccess
Imports _eClaim.Framework.BusinessEntity

Partial Public Class ClsBusiness

#Region "Import 12 files"

    ''' <summary>
    ''' The m_12_registerdata rows written by one import run (its importkey) of one person type
    ''' ("1" OPD, "2" IPD, "3" ORF), with the ID the child files link to.
    ''' </summary>
    Public Function SearchM12WithImportKey(ByVal importkey As String, ByVal person_type As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select * from m_12_registerdata where importkey = @importkey and person_type = @person_type")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@importkey", If(importkey, "")))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@person_type", If(person_type, "")))
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' The ID of the visit already imported that the row repeats, Nothing when there is none:
    ''' an admission (person type "2") by its AN, a visit by HN, DATEADM, SEQ and person type.
    ''' </summary>
    Public Function CheckDup12File(ByVal dr As M12DS.M_12_REGISTERDATARow) As String
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        If dr.PERSON_TYPE = "2" Then
            cmd.CommandText = "select id from m_12_registerdata where an = @an"
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@an", dr.AN))
        Else
            cmd.CommandText = "select id from m_12_registerdata where hn = @hn and dateadm = @dateadm and seq = @seq and person_type = @person_type"
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@hn", dr.HN))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@dateadm", dr.DATEADM))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@seq", dr.SEQ))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@person_type", dr.PERSON_TYPE))
        End If
        cmd.CommandText = MapDBpath(cmd.CommandText)
        Dim dt As DataTable = GetDataAdp(cmd)
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)("id").ToString
    End Function

#End Region

#Region "Import 18 files"

    ''' <summary>
    ''' The persons of the 18-file import (m_18_person: 18FPID, HN, PID, FNAME, LNAME, DOB, SEX,
    ''' MARRY_STATUS, NATIONS, OCCUPA, in this order), to be merged with the file's lines and saved
    ''' with AdapterUpdate. An empty 18FPID or PID selects every person.
    ''' </summary>
    Public Function ImportDataTable_M_18_Person(ByVal str18FID As String, ByVal strPID As String) As DataSet
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append("select * from m_18_person where true")
        If str18FID <> "" Then
            _sqlBuilder.Append(" and 18fpid = @fpid")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@fpid", str18FID))
        End If
        If strPID <> "" Then
            _sqlBuilder.Append(" and pid = @pid")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@pid", strPID))
        End If
        cmd.CommandText = MapDBpath(_sqlBuilder.ToString)
        Dim dt As DataTable = GetDataAdp(cmd)
        dt.TableName = "m_18_person"
        Dim ds As New DataSet
        ds.Tables.Add(dt)
        Return ds
    End Function

    ''' <summary>
    ''' The visits (m_18_service: 18FPID, SEQ, DATEADM, REFER_STATUS, HMAIN_REFER_IN,
    ''' HMAIN_REFER_OUT), loaded to be merged and saved back with AdapterUpdate.
    ''' </summary>
    Public Function ImportDataTable_M_18_Service() As DataSet
        Return SelectAll("m_18_service")
    End Function

    ''' <summary>
    ''' The diagnoses (m_18_diag: 18FPID, SEQ, DATEADM, SUBCLASS, DIAG), loaded to be merged and
    ''' saved back with AdapterUpdate.
    ''' </summary>
    Public Function ImportDataTable_M_18_DIAG() As DataSet
        Return SelectAll("m_18_diag")
    End Function

    ''' <summary>
    ''' The procedures (m_18_proc: 18FPID, SEQ, DATEADM, PROC1), loaded to be merged and saved
    ''' back with AdapterUpdate.
    ''' </summary>
    Public Function ImportDataTable_M_18_PROC() As DataSet
        Return SelectAll("m_18_proc")
    End Function

#End Region

#Region "Import TMLT and REP"

    ''' <summary>
    ''' The lab items (l_sev7) already on record for the scheme, code and budget year.
    ''' </summary>
    Public Function FnChkcode(ByVal maininscl As String, ByVal code As String, ByVal gyear As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select * from l_sev7 where maininscl = @maininscl and code = @code and gyear = @gyear")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", If(code, "")))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@gyear", If(gyear, "")))
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' The claims a REP answers: "select * from " and the argument (a table name and its where
    ''' clause), for the REP's values to be merged in and saved with AdapterUpdate.
    ''' </summary>
    Public Function SelectForUpdateRep(ByVal tableAndWhere As String) As DataTable
        Return SelectAll(tableAndWhere).Tables(0)
    End Function

#End Region

#Region "Export and validate"

    ''' <summary>
    ''' The condition of each kind of claim the export screen lists: "1" OPD, "2" IPD, "3" and "4"
    ''' ORF across and within the province, "5" the bed centre (project Z75REF). Appeals
    ''' (source 'A') are never among them, nor Z75REF claims among types 1 to 4.
    ''' </summary>
    Private Function RegisterTypeCondition(ByVal personType As String) As String
        Dim sql As String = ""
        Select Case personType
            Case "1"
                sql = " and person_type = '1' and (svctype <> '9' or svctype is null)"
            Case "2"
                sql = " and person_type = '2'"
            Case "3"
                sql = " and person_type = '1' and svctype = '9' and demand_claim_opd like 'R%'"
            Case "4"
                sql = " and person_type = '1' and svctype = '9' and demand_claim_opd like 'P%'"
            Case "5"
                sql = " and projcode = 'Z75REF'"
        End Select
        If personType <> "5" Then sql &= " and (projcode is null or projcode <> 'Z75REF')"
        Return sql & " and (source is null or source <> 'A')"
    End Function

    ''' <summary>
    ''' The claims of a scheme to export, appeals left out: the kind of claim (see
    ''' RegisterTypeCondition), status ("" for all), admit and discharge dates (both given: between,
    ''' the first alone: that day). The rows are saved back with AdapterUpdate once sent.
    ''' </summary>
    Public Function ExTableRegisterNoAppeal2(ByVal strPersonType As String, ByVal maininscl As String, ByVal strSTATUS As String, ByVal strDateAdm1 As String, ByVal strDateAdm2 As String, ByVal strDateDsc1 As String, ByVal strDateDsc2 As String) As DataSet
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append("select * from m_registerdata where maininscl = @maininscl")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
        _sqlBuilder.Append(RegisterTypeCondition(strPersonType))
        If strSTATUS <> "" Then
            _sqlBuilder.Append(" and status = @status")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@status", strSTATUS))
        End If
        AppendDateRange(cmd, "dateadm", strDateAdm1, strDateAdm2)
        AppendDateRange(cmd, "datedsc", strDateDsc1, strDateDsc2)
        cmd.CommandText = MapDBpath(_sqlBuilder.ToString)
        Dim dt As DataTable = GetDataAdp(cmd)
        dt.TableName = "M_REGISTERDATA"
        Dim ds As New DataSet
        ds.Tables.Add(dt)
        Return ds
    End Function

    Private Sub AppendDateRange(ByVal cmd As DbCommand, ByVal column As String, ByVal date1 As String, ByVal date2 As String)
        If date1 = "" Then Return
        If date2 <> "" Then
            _sqlBuilder.Append(" and " & column & " between @" & column & "1 and @" & column & "2")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@" & column & "1", date1))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@" & column & "2", date2))
        Else
            _sqlBuilder.Append(" and " & column & " = @" & column & "1")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@" & column & "1", date1))
        End If
    End Sub

    ''' <summary>
    ''' The claims of a scheme waiting to be sent (status '0') that the preliminary check runs
    ''' over, in table "Table1": the appeals when persontype_update is "A", otherwise the kind of
    ''' claim persontype_update names, as the export screen lists them.
    ''' </summary>
    Public Function LoadValidate_con(ByVal maininscl As String, ByVal persontype As String, ByVal persontype_update As String) As DataSet
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append("select * from m_registerdata where status = '0' and maininscl = @maininscl")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
        If persontype_update = "A" Then
            _sqlBuilder.Append(" and source = 'A'")
        Else
            _sqlBuilder.Append(RegisterTypeCondition(persontype_update))
        End If
        cmd.CommandText = MapDBpath(_sqlBuilder.ToString & " order by eclaim_no")
        Dim dt As DataTable = GetDataAdp(cmd)
        dt.TableName = "Table1"
        Dim ds As New DataSet
        ds.Tables.Add(dt)
        Return ds
    End Function

#End Region

End Class
