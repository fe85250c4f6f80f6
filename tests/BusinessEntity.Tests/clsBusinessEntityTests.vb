Imports Xunit
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.BusinessEntity

''' <summary>
''' Checks clsBusinessEntity's insert methods against a live database. Each test fills a typed
''' DataSet row, passes it to the shared Lc_BusinessEntity and reads the table back with a
''' parameterised query. Its Finally deletes the rows by the test's own key, so a failing assertion
''' still leaves none behind.
''' </summary>
Public Class clsBusinessEntityTests

    ''' <summary>
    ''' Sets the shared connection settings on every call (TypeDB "4", the local server on port
    ''' 3306) and returns the shared instance. A test that calls it first has the settings in place
    ''' before any insert opens a connection.
    ''' </summary>
    Private Shared Function Db() As clsDataAccess
        Dim acc As clsDataAccess = clsDataAccess.Lc_DataAcc
        acc.TypeDB = "4"
        clsDataAccess.G_DBIPServer = "127.0.0.1"
        clsDataAccess.G_DBPortServer = "3306"
        clsDataAccess.G_DBUserName = "eclaim"
        clsDataAccess.G_DBPassword = "eclaim"
        Return acc
    End Function

    ''' <summary>
    ''' Runs one statement with exactly one named parameter and loads whatever it returns into a
    ''' DataTable; the Finally deletes also go through it, and their result is ignored.
    ''' </summary>
    Private Shared Function Query(ByVal sql As String, ByVal name As String, ByVal value As Object) As DataTable
        Dim cmd = Db().getCommand()
        cmd.CommandText = sql
        cmd.Parameters.Add(Db().createParameter(name, value))
        Dim dt As New DataTable
        dt.Load(cmd.ExecuteReader())
        Return dt
    End Function

    ' The claim forms hand an EclaimDS diagnosis row to InstTables_M_DIAGNOSIS, which writes it to m_diagnosis.
    <Fact>
    Public Sub InstTables_M_DIAGNOSISWritesAnEclaimDSRow()
        ' This claim number marks the test's row, so the read-back and the delete touch nothing
        ' else.
        Const eclaimNo As String = "T004DIAG01"
        Db()
        Dim ds As New EclaimDS
        Dim dr As EclaimDS.M_DIAGNOSISRow = ds.M_DIAGNOSIS.NewM_DIAGNOSISRow
        dr.ECLAIM_NO = eclaimNo
        dr.HCODE = "99999"
        ' The typed row exposes the CLASS column as _CLASS because Class is a Visual Basic
        ' keyword; the read-back below selects it as class.
        dr._CLASS = "D"
        dr.SUBCLASS = "2"
        dr.SEQ = "1"
        dr.SDX1 = "J189"
        dr.SDX1_NAME = "Pneumonia"
        dr.DRDX = "D001"
        dr.DATEIN = "2026-01-02"
        dr.TIMEIN = "0930"
        ds.M_DIAGNOSIS.AddM_DIAGNOSISRow(dr)
        Try
            ' Passes the row just added to the table; the method reports success as True.
            Assert.True(clsBusinessEntity.Lc_BusinessEntity.InstTables_M_DIAGNOSIS(ds.M_DIAGNOSIS(0)))
            Dim dt = Query("select class, subclass, sdx1, sdx1_name, timein from m_diagnosis where eclaim_no = @e", "@e", eclaimNo)
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal("D", dt.Rows(0)("class"))
            Assert.Equal("2", dt.Rows(0)("subclass"))
            Assert.Equal("J189", dt.Rows(0)("sdx1"))
            Assert.Equal("Pneumonia", dt.Rows(0)("sdx1_name"))
            Assert.Equal("0930", dt.Rows(0)("timein"))
        Finally
            Query("delete from m_diagnosis where eclaim_no = @e", "@e", eclaimNo)
            Db().CloseConnection()
        End Try
    End Sub

    ' The 12-file import builds M12DS rows and hands them to Insert_M12Register and, under the new ID, Insert_M12Diag.
    <Fact>
    Public Sub Insert_M12RegisterAndDiagWriteM12DSRows()
        ' The database gives the register row its id, so the test finds and deletes the row by
        ' this import key instead.
        Const importKey As String = "T004IMPORT01"
        Db()
        Dim reg As New M12DS.M_12_REGISTERDATADataTable()
        Dim r As M12DS.M_12_REGISTERDATARow = reg.NewM_12_REGISTERDATARow
        r.HN = "T004HN"
        r.DATEADM = "2026-01-02"
        r.PID = "1234567890123"
        r.FNAME = "สมชาย"
        r.LNAME = "ใจดี"
        r.IMPORTKEY = importKey
        reg.AddM_12_REGISTERDATARow(r)
        ' Stays Nothing if the register insert or its read-back fails, and the Finally then skips
        ' the diagnosis delete.
        Dim id As String = Nothing
        Try
            Assert.Equal(1, clsBusinessEntity.Lc_BusinessEntity.Insert_M12Register(reg(0)))
            Dim regs = Query("select id, hn, pid, fname, lname, an from m_12_registerdata where importkey = @k", "@k", importKey)
            Assert.Equal(1, regs.Rows.Count)
            ' The id the insert produced links the diagnosis row to its register row.
            id = CStr(regs.Rows(0)("id"))
            Assert.Equal("1234567890123", regs.Rows(0)("pid"))
            ' The Thai names check that non-ASCII text comes back unchanged.
            Assert.Equal("สมชาย", regs.Rows(0)("fname"))
            Assert.Equal("ใจดี", regs.Rows(0)("lname"))

            Dim diag As New M12DS.M_12_DIAGNOSISDataTable
            Dim d As M12DS.M_12_DIAGNOSISRow = diag.NewM_12_DIAGNOSISRow
            d.ID = id
            d.SUBCLASS = "1"
            d.DIAG = "J189"
            d.DRDX = "D001"
            ' SEQ takes a number in M12DS; the read-back goes through CInt, so the check does not
            ' depend on the numeric type the driver returns.
            d.SEQ = 1
            diag.AddM_12_DIAGNOSISRow(d)
            Assert.Equal(1, clsBusinessEntity.Lc_BusinessEntity.Insert_M12Diag(diag(0)))
            Dim diags = Query("select diag, seq from m_12_diagnosis where id = @i", "@i", id)
            Assert.Equal(1, diags.Rows.Count)
            Assert.Equal("J189", diags.Rows(0)("diag"))
            Assert.Equal(1, CInt(diags.Rows(0)("seq")))
        Finally
            ' The diagnosis rows are deleted first, because they are found by the register row's
            ' id.
            If id IsNot Nothing Then Query("delete from m_12_diagnosis where id = @i", "@i", id)
            Query("delete from m_12_registerdata where importkey = @k", "@k", importKey)
            Db().CloseConnection()
        End Try
    End Sub

    ' frmRegis_OPD saves each pregnancy-care row with InsPPCom; an item name shorter than 14 characters is saved too.
    <Fact>
    Public Sub InsPPComSavesARowWithAShortItemName()
        Const eclaimNo As String = "T004PPC01"
        Db()
        Dim ds As New EclaimDS
        Dim dr As EclaimDS.M_PPCOMRow = ds.M_PPCOM.NewM_PPCOMRow
        dr.ECLAIM_NO = eclaimNo
        dr.HCODE = "99999"
        dr.GR_ITEMNAME = "1 group"
        ' "30001 test" is 10 characters, under 14, and must be stored whole.
        dr.ITEMNAME = "30001 test"
        dr.UNIT = "1"
        dr.COST = "0"
        dr.CHILD_DOB = New Date(2026, 1, 2)
        dr.CHECKSTATUS = "1"
        ds.M_PPCOM.AddM_PPCOMRow(dr)
        Try
            Assert.True(clsBusinessEntity.Lc_BusinessEntity.InsPPCom(ds.M_PPCOM(0)))
            Dim dt = Query("select itemname from m_ppcom where eclaim_no = @e", "@e", eclaimNo)
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal("30001 test", dt.Rows(0)("itemname"))
        Finally
            Query("delete from m_ppcom where eclaim_no = @e", "@e", eclaimNo)
            Db().CloseConnection()
        End Try
    End Sub

End Class
