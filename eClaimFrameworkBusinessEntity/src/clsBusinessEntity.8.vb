' Loads rows from XML streams into claim tables, and deletes claim rows by claim number. A table
' name picks a builder that prepares one parameterised INSERT with every parameter empty. That
' command then goes to the shared reader loop, which turns each child element of the XML root into
' one executed insert. The builders only define SQL text and parameter names, so the per-row
' mapping done by MapParamWithXElement has to line up with the names registered here. Deletion
' builds plain SQL text for each listed table and runs it through CommExecuteTrans, reporting the
' outcome as a Boolean instead of throwing.
Imports _eClaim.Framework.DataAccess
Imports System.Data.Common
Imports System.Text
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Xml
Imports System.Data.SqlClient
Imports _eClaim.Framework.Common
Imports System.Xml.Linq


Partial Public Class clsBusinessEntity

#Region "   Xml   "

    ''' <summary>
    ''' Routes an import to the insert builder for one target table. A name with no matching Case
    ''' falls into Case Else, which does nothing: no command is built, the stream is not read, and
    ''' the caller gets no error for an unsupported table.
    ''' </summary>
    Public Sub ImportXml(ByRef stream As Stream, ByVal table As String)
        Select Case table
            Case "M_REGISTERDATA"
                ImportXmlRegister(stream)
            Case "M_DIAGNOSIS"
                ImportXmlDiag(stream)
            Case "M_PROCEDURES"
                ImportXmlProc(stream)
            Case "M_SERVICEITEM"
                ImportXmlServiceitem(stream)
            Case "M_HC"
                ImportXmlHc(stream)
            Case "M_HC_CABREAST"
                ImportXmlHcCa(stream)
            Case "M_HC_OPHEART"
                ImportXmlHcOp(stream)
            Case "M_HC_LL"
                ImportXmlHcLL(stream)
            Case "M_INSTRUMENT"
                ImportXmlInstrument(stream)
            Case "M_INTENSIVE_CARE_UNITS"
                ImportXmlIcu(stream)
            Case "M_DRUG"
                ImportXmlDrug(stream)
            Case "M_MEDICAL_SUPPLIES"
                ImportXmlMedsupply(stream)
            Case "M_SERVICEOTHER"
                ImportXmlServiceOther(stream)

            Case "M_LEAVEDAY"
                importXmlLeaveday(stream)
            Case "M_SUM_SUBFUND"
                importXmlSumSubfund(stream)
            Case "M_SUMFUND"
                importXmlSumfund(stream)

            ' for other OP43 +++++++++++++++++++++++++++++++++++
            Case "M_SEV6"
                ImportXmlSev6(stream)
            Case "M_SEV7"
                ImportXmlSev7(stream)
            Case "M_SEV13"
                ImportXmlSev13(stream)
            Case "M_SEV15"
                ImportXmlSev15(stream)
            Case "M_PPCOM"
                ImportXmlPpcom(stream)

            Case "M_LABORATORY"
                ImportXmlLaboratory(stream)
            Case Else

        End Select
    End Sub
    ''' <summary>
    ''' Each of these wrappers creates a new insert command for its table and hands it, with the
    ''' stream, to the reader loop. That one command is reused for every row in the stream, and no
    ''' wrapper keeps state between calls.
    ''' </summary>
    Public Sub importXmlSumSubfund(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = createInsertSumSubfundCommand()
        ImportXml(stream, comm)
    End Sub
    Public Sub importXmlSumfund(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertSumfundCommand()
        ImportXml(stream, comm)
    End Sub
    Public Sub ImportXmlDiag(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertDiagOP43Command()
        ImportXml(stream, comm)
    End Sub

    Public Sub ImportXmlDrug(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertDrugOP43Command()
        ImportXml(stream, comm)
    End Sub

    Public Sub ImportXmlHc(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertHcOP43Command()
        ImportXml(stream, comm)
    End Sub
    Public Sub ImportXmlHcCa(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertHcCaOP43Command()
        ImportXml(stream, comm)
    End Sub
    Public Sub ImportXmlHcLL(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertHcLLOP43Command()
        ImportXml(stream, comm)
    End Sub

    Public Sub ImportXmlHcOp(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertHcOpOP43Command()
        ImportXml(stream, comm)
    End Sub
    Public Sub ImportXmlInstrument(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertInstrumentOP43Command()
        ImportXml(stream, comm)
    End Sub
    Public Sub ImportXmlIcu(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertIcuOP43Command()
        ImportXml(stream, comm)
    End Sub
    ''' <summary>
    ''' The laboratory builder's name has no OP43 in it, unlike most builders here, so search for it
    ''' by this exact name when tracing or renaming.
    ''' </summary>
    Public Sub ImportXmlLaboratory(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertLaboratory43Command()
        ImportXml(stream, comm)
    End Sub
    Public Sub importXmlLeaveday(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertLeavedayOP43Command()
        ImportXml(stream, comm)
    End Sub

    Public Sub ImportXmlMedsupply(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertMedSupplyOP43Command()
        ImportXml(stream, comm)
    End Sub
    Public Sub ImportXmlPpcom(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertPPComOP43Command()
        ImportXml(stream, comm)
    End Sub
    Public Sub ImportXmlProc(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertProcOP43Command()
        ImportXml(stream, comm)
    End Sub
    ''' <summary>
    ''' Register rows use CreateInsertRegisterdataCommand. The Case for M_REGISTERDATA in the
    ''' dispatcher above is the only route into it from this file.
    ''' </summary>
    Public Sub ImportXmlRegister(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertRegisterdataCommand()
        ImportXml(stream, comm)
    End Sub
    Public Sub ImportXmlServiceitem(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertServiceitemOP43Command()
        ImportXml(stream, comm)
    End Sub
    Public Sub ImportXmlServiceOther(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertServiceOtherOP43Command()
        ImportXml(stream, comm)
    End Sub
    Public Sub ImportXmlSev6(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertSev6OP43Command()
        ImportXml(stream, comm)
    End Sub
    Public Sub ImportXmlSev7(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertSev7OP43Command()
        ImportXml(stream, comm)
    End Sub
    Public Sub ImportXmlSev13(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertSev13OP43Command()
        ImportXml(stream, comm)
    End Sub
    Public Sub ImportXmlSev15(ByRef stream As Stream)
        Dim comm As DbCommand
        comm = CreateInsertSev15OP43Command()
        ImportXml(stream, comm)
    End Sub

    ''' <summary>
    ''' Streams the XML instead of loading it whole. Each element directly under the root is read as
    ''' an XElement, mapped onto the command's parameters and executed as one insert. Example:
    ''' &lt;root&gt;&lt;row .../&gt;&lt;row .../&gt;&lt;/root&gt; gives two ExecuteNonQuery calls on
    ''' the same command object.
    ''' </summary>
    Public Sub ImportXml(ByRef stream As Stream, ByVal comm As DbCommand)
        Dim xSetting As New XmlReaderSettings
        ' Without this setting, line breaks and indentation between rows would appear as depth-1
        ' text nodes and be handed to XNode.ReadFrom instead of row elements.
        xSetting.IgnoreWhitespace = True ' Hide whitespace
        ' Disposing the reader at End Using does not close the caller's stream, because
        ' XmlReader.Create leaves CloseInput off by default.
        Using xReader As XmlReader = XmlReader.Create(stream, xSetting)
            ' Positions the reader on the root element, past any declaration or comments, so that
            ' depth 0 is the root and depth 1 is a row.
            xReader.MoveToContent()

            While Not xReader.EOF
                ' Depth 0 covers the root's start and end tags, which are stepped over with Read.
                ' Nodes deeper than 1 never reach this test, because ReadFrom consumes a whole row
                ' including its children.
                If xReader.Depth < 1 Then
                    xReader.Read()
                Else
                    ' ReadFrom leaves the reader on the node after the element. This branch must
                    ' not also call Read, or the following row would be skipped.
                    Dim _xElm As XElement = XNode.ReadFrom(xReader)
                    If Not (_xElm Is Nothing) Then
                        ' The command's parameters keep whatever this call sets from the element,
                        ' and the insert runs right after it, once per row. An exception from
                        ' either call ends the import at that row, and this method does not undo
                        ' rows already executed.
                        comm.MapParamWithXElement(_xElm)
                        comm.ExecuteNonQuery()
                    End If
                End If
            End While
        End Using
    End Sub

    ''' <summary>
    ''' Deletes the given claim numbers from each table in acceptTable, in array order. Returns True
    ''' only when every statement ran without an exception. Any failure returns False, and this
    ''' method does not undo deletions already run for earlier tables.
    ''' </summary>
    Public Function DeleteOP43(ByVal strID As String()) As Boolean
        Dim acceptTable() As String = {"M_REGISTERDATA" _
                                       , "M_DIAGNOSIS"
                                      }
        Try
            ' Each id is escaped before it is spliced into SQL text: a backslash becomes two
            ' backslashes and a single quote becomes two quotes. A Nothing entry stays Nothing.
            ' Example: B'2 becomes B''2.
            Dim safeIds() As String = Array.ConvertAll(strID, Function(s As String) If(s Is Nothing, Nothing, s.Replace("\", "\\").Replace("'", "''")))
            For Each table As String In acceptTable
                ' The builder and Lc_SQL are class members, not locals. Each table gets a fresh
                ' builder, and code that reads Lc_SQL afterwards sees the last statement run.
                _sqlBuilder = New StringBuilder
                ' The first form joins the ids with commas and no quotes, so each id must already
                ' be a valid SQL literal. The second form wraps every id in single quotes.
                If table = "m_registerdata" Then
                    _sqlBuilder.Append("Delete From " & table & " Where ECLAIM_NO in (" & Join(safeIds, ",") & ")")
                Else
                    ' Example: ids A1 and B'2 give Delete From M_DIAGNOSIS Where ECLAIM_NO in
                    ' ('A1','B''2').
                    _sqlBuilder.Append("Delete From " & table & " Where ECLAIM_NO in ('" & Join(safeIds, "','") & "')")
                End If
                Lc_SQL = _sqlBuilder.ToString
                CommExecuteTrans(Lc_SQL)
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region
#Region "   OP43     "
    ''' <summary>
    ''' Builds the diagnosis insert. CLASS is fixed to 'D' in the SQL text, so it has no parameter
    ''' and no XML value can change it. Every parameter starts with no value and is set for each row
    ''' by the reader loop.
    ''' </summary>
    Private Function CreateInsertDiagOP43Command() As DbCommand
        Dim SqlString As String = "INSERT INTO m_diagnosis " & _
                                  "(ECLAIM_NO,HCODE,CLASS,SUBCLASS,SEQ,SDX1,SDX1_NAME,DRDX,DATEIN,TIMEIN) " & _
                                  "values " & _
                                  "(@eclaim_no,@hcode,'D',@subclass,@seq,@sdx1,@sdx1_name,@drdx,@datein,@timein)"
        ' The command is held as IDbCommand here. The DirectCast at the end only succeeds if
        ' getCommand returns a DbCommand subclass; otherwise it throws InvalidCastException.
        Dim comm As IDbCommand = clsDataAccess.Lc_DataAcc.getCommand
        comm.CommandText = SqlString
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@subclass", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@seq", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sdx1", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sdx1_name", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@drdx", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@datein", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@timein", Nothing))
        Return DirectCast(comm, DbCommand)
    End Function

    ''' <summary>
    ''' Builds the drug insert with one parameter per column, added in the same order as the column
    ''' list. A new column has to be added to both the SQL text and this parameter list.
    ''' </summary>
    Private Function CreateInsertDrugOP43Command() As DbCommand
        Dim comm As DbCommand
        comm = clsDataAccess.Lc_DataAcc.getCommand

        comm.CommandText = "INSERT INTO M_DRUG (ECLAIM_NO,HCODE,DIDSTD,DID,TMTID, DIDNAME, REGNO," & _
                                              "STRENGTH, DOSAGEFORM, COMPANYNAME,UNIT, QTY, COST," & _
                                              "RATECOST,TOTPAY1,TOTCOPAY,GRPCODE,DRUG_REMARK_CODE," & _
                                              "PA_NO,CATEGORY,SEQ,SIGCODE,SIGTEXT) " & _
                            "VALUES (@eclaim_no,@hcode,@didstd,@did,@tmtid, @didname, @regno," & _
                            "@strength, @dosageform, @companyname,@unit, @qty, @cost," & _
                            "@ratecost,@totpay1,@totcopay,@grpcode,@drug_remark_code," & _
                            "@pa_no,@category,@seq,@sigcode,@sigtext)"

        ' Parameter names must match the placeholders in CommandText exactly, including the @
        ' prefix. A name added here but absent from the SQL is never used by the statement.
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@didstd", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@did", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@tmtid", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@didname", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@regno", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@strength", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@dosageform", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@companyname", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@qty", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ratecost", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totpay1", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totcopay", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@grpcode", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@drug_remark_code", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@pa_no", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@category", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@seq", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sigcode", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sigtext", Nothing))

        Return comm
    End Function

    ''' <summary>
    ''' Builds the m_hc insert: five columns, each bound to a parameter of matching name, with
    ''' nothing fixed in the SQL.
    ''' </summary>
    Private Function CreateInsertHcOP43Command() As DbCommand
        Dim SqlString As String = "INSERT INTO m_hc" & _
                                  "(ECLAIM_NO,HCODE,HC_ID,UNIT,COST) " & _
                                  "values " & _
                                  "(@eclaim_no,@hcode,@hc_id,@unit,@cost)"
        Dim comm As DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        comm.CommandText = SqlString
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hc_id", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", Nothing))
        Return comm
    End Function
    ''' <summary>
    ''' Builds the m_hc_cabreast insert. All fifteen columns, including Dose and CA_TYPE, take their
    ''' values from parameters, and none are fixed in the SQL.
    ''' </summary>
    Private Function CreateInsertHcCaOP43Command() As DbCommand
        Dim SqlString As String = "INSERT INTO m_hc_cabreast" & _
                               "(ECLAIM_NO,HCODE,CA_BREAST_NAME,UNIT_CABREAST,UNITNAME,RATE_CABREAST,COST,PAYRATE,CAPCODE,CAGCODE,CAPNAME,CAGNAME,CAFNAME,Dose,CA_TYPE) " & _
                               "values(@eclaim_no,@hcode,@ca_breast_name,@unit_cabreast,@unitname,@rate_cabreast,@cost,@payrate,@capcode,@cagcode,@capname,@cagname,@cafname,@dose,@ca_type)"
        Dim comm As DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        comm.CommandText = SqlString
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ca_breast_name", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit_cabreast", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unitname", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@rate_cabreast", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@payrate", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@capcode", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cagcode", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@capname", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cagname", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cafname", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@dose", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ca_type", Nothing))
        Return comm
    End Function

    ''' <summary>
    ''' Builds a four-column insert following the same pattern: empty parameters, filled per row by
    ''' the mapping in the reader loop.
    ''' </summary>
    Private Function CreateInsertHcOpOP43Command() As DbCommand
        Dim SqlString = "INSERT INTO m_hc_opheart" & _
                                  "(ECLAIM_NO,HCODE,OPHEART_NAME,COST) " & _
                                  "values " & _
                                  "(@eclaim_no,@hcode,@opheart_name,@cost)"
        Dim comm As DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        comm.CommandText = SqlString
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@opheart_name", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", Nothing))
        Return comm
    End Function

    ''' <summary>
    ''' Builds the M_HC_LL insert. CYCLE and PRICE_CYCLE are passed through as parameters with no
    ''' conversion here, so their stored form depends on what the row mapping assigns.
    ''' </summary>
    Private Function CreateInsertHcLLOP43Command() As DbCommand
        Dim SqlString = "INSERT INTO M_HC_LL (ECLAIM_NO,HCODE,LL_TYPE,PROTOCOLCODE,CYCLE,PRICE_CYCLE) " & _
                        "VALUES (@eclaim_no,@hcode,@ll_type,@protocolcode,@cycle,@price_cycle)"
        Dim comm As DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        comm.CommandText = SqlString
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ll_type", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@protocolcode", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cycle", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@price_cycle", Nothing))
        Return comm
    End Function

    ''' <summary>
    ''' Uses the same columns as the intensive-care insert below, plus instrumentsn. Like the
    ''' diagnosis builder, it holds the command as IDbCommand and casts it back to DbCommand at the
    ''' end.
    ''' </summary>
    Private Function CreateInsertInstrumentOP43Command() As DbCommand
        Dim SqlString As String = "INSERT INTO m_instrument (ECLAIM_NO,HCODE,CODE,NAME, UNIT, QTY, COST,RATECOST,TOTPAY1,TOTCOPAY,instrumentsn) " & _
                        "values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay,@instrumentsn)"
        ' The DirectCast at the end needs getCommand to return a DbCommand subclass; otherwise the
        ' cast throws instead of returning.
        Dim comm As IDbCommand = clsDataAccess.Lc_DataAcc.getCommand
        comm.CommandText = SqlString
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@code", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@name", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@qty", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ratecost", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totpay1", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totcopay", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@instrumentsn", Nothing))
        Return DirectCast(comm, DbCommand)
    End Function

    ''' <summary>
    ''' Builds the intensive-care insert with ten columns, each bound to a parameter of the same
    ''' name. It is typed as DbCommand from the start, so no cast is needed on return.
    ''' </summary>
    Private Function CreateInsertIcuOP43Command() As DbCommand
        Dim comm As DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        comm.CommandText = "insert into m_intensive_care_units " & _
                           "(eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,totcopay) " & _
                           "values " & _
                           "(@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay)"
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@code", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@name", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@qty", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ratecost", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totpay1", Nothing))
        comm.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totcopay", Nothing))
        Return comm
    End Function

#End Region
End Class
