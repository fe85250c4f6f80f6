' Copies a set of pipe-delimited text files into same-named tables (ins, opd, orf, odx, oop, ipd,
' irf, idx, iop, cht, cha) over the shared OleDb connection condbf. Each method builds a
' parameterised insert and finds its file by looking up a tag in fileListUC and reading the path
' at the same index of txtFileList. It then reads the file line by line, splits each line on "|",
' and binds chosen fields to the parameters. One insert runs per line. The connection must be open
' and the target tables must already exist before any method runs. insToDbf also drops its an and
' seq columns when no row filled them.
Imports _eClaim.Framework.Common

Partial Class frmImport12File
    Inherits System.Windows.Forms.Form


#Region "insertDB"
    ''' <summary>
    ''' Loads the INS file into the ins table, then drops the an and seq columns when every loaded
    ''' row left them blank.
    ''' </summary>
    Private Sub insToDbf()
        Using cmdinsert = condbf.CreateCommand()
            ' The placeholders are positional, so parameters bind in AddRange order, not by name.
            ' The ten leading "?" take hn through an, and the last four take subinscl,
            ' relate_inscl, seq and htype. subtype, cid and hospsub are written as empty strings,
            ' and datein and dateexp as {} empty-date literals, so these columns never come from
            ' the file.
            cmdinsert.CommandText = "insert into ins (hn,inscl,hospmain,govcode,govname,permitno,docno,ownrpid,ownname,an,subtype,cid,datein,dateexp,hospsub,subinscl,relinscl,seq,htype)" & _
                " values (?,?,?,?,?,?,?,?,?,?,'','',{},{},'',?,?,?,?)"
            Dim hn As New System.Data.OleDb.OleDbParameter("@hn", Data.OleDb.OleDbType.Char, 15)
            Dim inscl As New System.Data.OleDb.OleDbParameter("@inscl", Data.OleDb.OleDbType.Char, 3)
            Dim hospmain As New System.Data.OleDb.OleDbParameter("@hospmain", Data.OleDb.OleDbType.Char, 5)
            Dim govcode As New System.Data.OleDb.OleDbParameter("@govcode", Data.OleDb.OleDbType.Char, 6)
            Dim govname As New System.Data.OleDb.OleDbParameter("@govname", Data.OleDb.OleDbType.Char, 254)
            Dim permitno As New System.Data.OleDb.OleDbParameter("@permitno", Data.OleDb.OleDbType.Char, 30)
            Dim docno As New System.Data.OleDb.OleDbParameter("@docno", Data.OleDb.OleDbType.Char, 30)
            Dim ownrpid As New System.Data.OleDb.OleDbParameter("@ownrpid", Data.OleDb.OleDbType.Char, 13)
            Dim ownname As New System.Data.OleDb.OleDbParameter("@ownname", Data.OleDb.OleDbType.Char, 254)
            Dim an As New System.Data.OleDb.OleDbParameter("@an", Data.OleDb.OleDbType.Char, 15)
            Dim subinscl As New System.Data.OleDb.OleDbParameter("@subinscl", Data.OleDb.OleDbType.Char, 2)
            Dim relate_inscl As New System.Data.OleDb.OleDbParameter("@relate_inscl", Data.OleDb.OleDbType.Char, 1)
            Dim seq As New System.Data.OleDb.OleDbParameter("@seq", Data.OleDb.OleDbType.Char, 15)
            Dim htype As New System.Data.OleDb.OleDbParameter("@htype", Data.OleDb.OleDbType.Char, 1)
            ' This array order must match the "?" order in the insert text. Reordering it, or
            ' inserting a parameter in the middle, shifts every later value into the wrong column.
            cmdinsert.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {hn, inscl, hospmain, govcode, govname, permitno, docno, ownrpid, ownname, an, subinscl, relate_inscl, seq, htype})
            ' The command is prepared once and run once per line, with only the parameter values
            ' changing between runs.
            cmdinsert.Prepare()

            ' fileListUC and txtFileList are parallel: the tag's position in one gives the file
            ' path in the other. The tag must be present, because IndexOf returns -1 when it is
            ' missing and the lookup then fails.
            Dim fileINS As String = txtFileList(Array.IndexOf(fileListUC, "INS"))
            ' Encoding.Default decodes with the system ANSI code page. Passing True lets a
            ' byte-order mark at the file start override that choice.
            Using objStreamReader As New System.IO.StreamReader(fileINS, System.Text.Encoding.Default, True)
                While Not objStreamReader.EndOfStream
                    Dim content As String = objStreamReader.ReadLine
                    ' The first blank or whitespace-only line ends the import, so any data lines
                    ' after it are never loaded.
                    If content.Trim = "" Then
                        Exit While
                    End If
                    Dim strScript As String() = content.Split("|"c)
                    ' Only short lines are padded, and the new slots hold Nothing. A line with
                    ' more than 19 fields keeps its extras, which are simply never read. For
                    ' example, a 17-field line gets Nothing at indexes 17 and 18, so subinscl and
                    ' htype receive no file value.
                    If strScript.Length < 19 Then
                        Array.Resize(strScript, 19)
                    End If
                    ' Fields 2 to 5 and 7 of the line are not read. Field 16 goes to relinscl and
                    ' field 17 to subinscl, so they are swapped compared with the parameter order.
                    hn.Value = strScript(0)
                    inscl.Value = strScript(1)
                    hospmain.Value = strScript(6)
                    govcode.Value = strScript(8)
                    govname.Value = strScript(9)
                    permitno.Value = strScript(10)
                    docno.Value = strScript(11)
                    ownrpid.Value = strScript(12)
                    ownname.Value = strScript(13)
                    an.Value = strScript(14)
                    seq.Value = strScript(15)
                    relate_inscl.Value = strScript(16)
                    subinscl.Value = strScript(17)
                    htype.Value = strScript(18)
                    cmdinsert.ExecuteNonQuery()
                End While
            End Using
        End Using

        ' This step must run after the load loop, because it decides from the rows just inserted.
        ' If ins already held rows, they are counted as well.
        Using cmdcheck = condbf.CreateCommand()
            cmdcheck.CommandText = "select count(0) from ins where len(trim(an))>0"
            ' The count treats an an made only of spaces as empty. It drops the column only when
            ' no row has a non-blank an, so one filled row keeps it.
            If clsFunction.CastInt(cmdcheck.ExecuteScalar()) = 0 Then
                cmdcheck.CommandText = "alter table ins drop column an"
                cmdcheck.ExecuteNonQuery()
            End If
            ' The same command object is reused with new text. The seq check runs after any an
            ' drop and is independent of it.
            cmdcheck.CommandText = "select count(0) from ins where len(trim(seq))>0"
            If clsFunction.CastInt(cmdcheck.ExecuteScalar()) = 0 Then
                cmdcheck.CommandText = "alter table ins drop column seq"
                cmdcheck.ExecuteNonQuery()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Loads the OPD file into opd. Each line is resized to exactly 6 fields and field 1 is
    ''' skipped.
    ''' </summary>
    Private Sub opdToDbf()
        Using cmdinsert = condbf.CreateCommand()
            cmdinsert.CommandText = "insert into opd (hn,dateopd,timeopd,seq,uuc) values (?,?,?,?,?)"
            Dim hn As New System.Data.OleDb.OleDbParameter("@hn", Data.OleDb.OleDbType.Char, 15)
            Dim dateopd As New System.Data.OleDb.OleDbParameter("@dateopd", Data.OleDb.OleDbType.Date, 8)
            Dim timeopd As New System.Data.OleDb.OleDbParameter("@timeopd", Data.OleDb.OleDbType.Char, 4)
            Dim seq As New System.Data.OleDb.OleDbParameter("@seq", Data.OleDb.OleDbType.Char, 15)
            Dim uuc As New System.Data.OleDb.OleDbParameter("@uuc", Data.OleDb.OleDbType.Char, 1)
            ' As with ins, the insert's "?" placeholders take these parameters in array order.
            cmdinsert.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {hn, dateopd, timeopd, seq, uuc})
            Dim fileOPD As String = txtFileList(Array.IndexOf(fileListUC, "OPD"))
            Using objStreamReader As New System.IO.StreamReader(fileOPD, System.Text.Encoding.Default, True)
                While Not objStreamReader.EndOfStream
                    Dim content As String = objStreamReader.ReadLine
                    If content.Trim = "" Then
                        Exit While
                    End If
                    Dim strScript As String() = content.Split("|"c)
                    ' The test is "<>", so a line longer than 6 fields is cut down to 6 and a
                    ' shorter one is padded with Nothing. Trailing fields beyond index 5 are lost.
                    If strScript.Length <> 6 Then
                        Array.Resize(strScript, 6)
                    End If
                    hn.Value = strScript(0)
                    ' The date text goes through ParseDate to fill a Date-typed parameter. timeopd
                    ' stays as raw text of up to 4 characters.
                    dateopd.Value = ParseDate(strScript(2))
                    timeopd.Value = strScript(3)
                    seq.Value = strScript(4)
                    uuc.Value = strScript(5)
                    cmdinsert.ExecuteNonQuery()
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Loads the ORF file into orf. Lines are fitted to 6 fields, and field 2 is never read.
    ''' </summary>
    Private Sub orfToDbf()
        Using cmdinsert = condbf.CreateCommand()
            cmdinsert.CommandText = "insert into orf (hn,dateopd,refer,refertype,seq) values (?,?,?,?,?)"
            Dim hn As New System.Data.OleDb.OleDbParameter("@hn", Data.OleDb.OleDbType.Char, 15)
            Dim dateopd As New System.Data.OleDb.OleDbParameter("@dateopd", Data.OleDb.OleDbType.Date, 8)
            Dim refer As New System.Data.OleDb.OleDbParameter("@refer", Data.OleDb.OleDbType.Char, 5)
            Dim refertype As New System.Data.OleDb.OleDbParameter("@refertype", Data.OleDb.OleDbType.Char, 1)
            Dim seq As New System.Data.OleDb.OleDbParameter("@seq", Data.OleDb.OleDbType.Char, 15)
            cmdinsert.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {hn, dateopd, refer, refertype, seq})
            cmdinsert.Prepare()
            Dim fileORF As String = txtFileList(Array.IndexOf(fileListUC, "ORF"))
            Using objStreamReader As New System.IO.StreamReader(fileORF, System.Text.Encoding.Default, True)
                While Not objStreamReader.EndOfStream
                    Dim content As String = objStreamReader.ReadLine
                    If content.Trim = "" Then
                        Exit While
                    End If
                    Dim strScript As String() = content.Split("|"c)
                    ' Fixing the length to 6 means a line with 5 fields leaves seq as Nothing,
                    ' while a line with 8 fields loses its last two fields.
                    If strScript.Length <> 6 Then
                        Array.Resize(strScript, 6)
                    End If
                    hn.Value = strScript(0)
                    ' Field 1 is the visit date and goes through ParseDate. Fields 3 to 5 go
                    ' straight to refer, refertype and seq.
                    dateopd.Value = ParseDate(strScript(1))
                    refer.Value = strScript(3)
                    refertype.Value = strScript(4)
                    seq.Value = strScript(5)
                    cmdinsert.ExecuteNonQuery()
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Loads the ODX file into odx. Lines are fitted to 8 fields, and fields 2 and 6 are never
    ''' read.
    ''' </summary>
    Private Sub odxToDbf()
        Using cmdinsert = condbf.CreateCommand()
            cmdinsert.CommandText = "insert into odx (hn,datedx,diag,dxtype,drdx,seq) values (?,?,?,?,?,?)"
            Dim hn As New System.Data.OleDb.OleDbParameter("@hn", Data.OleDb.OleDbType.Char, 15)
            Dim datedx As New System.Data.OleDb.OleDbParameter("@datedx", Data.OleDb.OleDbType.Date, 8)
            Dim diag As New System.Data.OleDb.OleDbParameter("@diag", Data.OleDb.OleDbType.Char, 7)
            Dim dxtype As New System.Data.OleDb.OleDbParameter("@dxtype", Data.OleDb.OleDbType.Char, 1)
            Dim drdx As New System.Data.OleDb.OleDbParameter("@drdx", Data.OleDb.OleDbType.Char, 6)
            Dim seq As New System.Data.OleDb.OleDbParameter("@seq", Data.OleDb.OleDbType.Char, 15)
            cmdinsert.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {hn, datedx, diag, dxtype, drdx, seq})
            cmdinsert.Prepare()
            Dim fileODX As String = txtFileList(Array.IndexOf(fileListUC, "ODX"))
            Using objStreamReader As New System.IO.StreamReader(fileODX, System.Text.Encoding.Default, True)
                While Not objStreamReader.EndOfStream
                    Dim content As String = objStreamReader.ReadLine
                    If content.Trim = "" Then
                        Exit While
                    End If
                    Dim strScript As String() = content.Split("|"c)
                    ' Eight fields are kept, so seq can come from index 7. A 7-field line would
                    ' leave seq as Nothing after padding.
                    If strScript.Length <> 8 Then
                        Array.Resize(strScript, 8)
                    End If
                    hn.Value = strScript(0)
                    datedx.Value = ParseDate(strScript(1))
                    ' diag is bound as Char(7), which sets the intended column width for the code
                    ' taken from field 3.
                    diag.Value = strScript(3)
                    dxtype.Value = strScript(4)
                    drdx.Value = strScript(5)
                    seq.Value = strScript(7)
                    cmdinsert.ExecuteNonQuery()
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Loads the OOP file into oop. Lines are fitted to 7 fields, and fields 2 and 5 are never
    ''' read.
    ''' </summary>
    Private Sub oopToDbf()
        Using cmdinsert = condbf.CreateCommand()
            cmdinsert.CommandText = "insert into oop (hn,dateopd,oper,dropid,seq) values (?,?,?,?,?)"
            Dim hn As New System.Data.OleDb.OleDbParameter("@hn", Data.OleDb.OleDbType.Char, 15)
            Dim dateopd As New System.Data.OleDb.OleDbParameter("@dateopd", Data.OleDb.OleDbType.Date, 8)
            Dim oper As New System.Data.OleDb.OleDbParameter("@oper", Data.OleDb.OleDbType.Char, 7)
            Dim dropid As New System.Data.OleDb.OleDbParameter("@dropid", Data.OleDb.OleDbType.Char, 6)
            Dim seq As New System.Data.OleDb.OleDbParameter("@seq", Data.OleDb.OleDbType.Char, 15)
            cmdinsert.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {hn, dateopd, oper, dropid, seq})
            cmdinsert.Prepare()
            Dim fileOOP As String = txtFileList(Array.IndexOf(fileListUC, "OOP"))
            Using objStreamReader As New System.IO.StreamReader(fileOOP, System.Text.Encoding.Default, True)
                While Not objStreamReader.EndOfStream
                    Dim content As String = objStreamReader.ReadLine
                    If content.Trim = "" Then
                        Exit While
                    End If
                    Dim strScript As String() = content.Split("|"c)
                    If strScript.Length <> 7 Then
                        Array.Resize(strScript, 7)
                    End If
                    ' The mapping is 0 to hn, 1 to the ParseDate date, 3 to oper, 4 to dropid and
                    ' 6 to seq.
                    hn.Value = strScript(0)
                    dateopd.Value = ParseDate(strScript(1))
                    oper.Value = strScript(3)
                    dropid.Value = strScript(4)
                    seq.Value = strScript(6)
                    cmdinsert.ExecuteNonQuery()
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Loads the IPD file into ipd. Lines are fitted to 13 fields: indexes 0 to 7 and 10 to 12 are
    ''' read, and 8 and 9 are not.
    ''' </summary>
    Private Sub ipdToDbf()
        Using cmdinsert = condbf.CreateCommand()
            cmdinsert.CommandText = "insert into ipd (hn,an,dateadm,timeadm,datedsc,timedsc,dischs,discht,adm_w,uuc,svctype)" & _
                " values (?,?,?,?,?,?,?,?,?,?,?)"
            Dim hn As New System.Data.OleDb.OleDbParameter("@hn", Data.OleDb.OleDbType.Char, 15)
            Dim an As New System.Data.OleDb.OleDbParameter("@an", Data.OleDb.OleDbType.Char, 15)
            Dim dateadm As New System.Data.OleDb.OleDbParameter("@dateadm", Data.OleDb.OleDbType.Date, 8)
            Dim timeadm As New System.Data.OleDb.OleDbParameter("@timadm", Data.OleDb.OleDbType.Char, 4)
            Dim datedsc As New System.Data.OleDb.OleDbParameter("@datedsc", Data.OleDb.OleDbType.Date, 8)
            Dim timedsc As New System.Data.OleDb.OleDbParameter("@timedsc", Data.OleDb.OleDbType.Char, 4)
            Dim dischs As New System.Data.OleDb.OleDbParameter("@dischs", Data.OleDb.OleDbType.Char, 1)
            Dim discht As New System.Data.OleDb.OleDbParameter("@discht", Data.OleDb.OleDbType.Char, 1)
            ' adm_w is the one numeric column here. Scale 3 keeps three decimal places, so a file
            ' value of "3.25" is sent as 3.250.
            Dim adm_w As New System.Data.OleDb.OleDbParameter("@adm_w", Data.OleDb.OleDbType.Numeric, 7)
            adm_w.Scale = 3
            Dim uuc As New System.Data.OleDb.OleDbParameter("@uuc", Data.OleDb.OleDbType.Char, 1)
            Dim svctype As New System.Data.OleDb.OleDbParameter("@svctype", Data.OleDb.OleDbType.Char, 1)
            ' Eleven parameters fill the eleven "?" in column order. The parameter names,
            ' including "@timadm", play no part in binding.
            cmdinsert.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {hn, an, dateadm, timeadm, datedsc, timedsc, dischs, discht, adm_w, uuc, svctype})
            cmdinsert.Prepare()
            Dim fileIPD As String = txtFileList(Array.IndexOf(fileListUC, "IPD"))
            Using objStreamReader As New System.IO.StreamReader(fileIPD, System.Text.Encoding.Default, True)
                While Not objStreamReader.EndOfStream
                    Dim content As String = objStreamReader.ReadLine
                    If content.Trim = "" Then
                        Exit While
                    End If
                    Dim strScript As String() = content.Split("|"c)
                    If strScript.Length <> 13 Then
                        Array.Resize(strScript, 13)
                    End If
                    hn.Value = strScript(0)
                    an.Value = strScript(1)
                    ' Admission and discharge dates each go through ParseDate. Their times, in
                    ' fields 3 and 5, stay as 4-character text.
                    dateadm.Value = ParseDate(strScript(2))
                    timeadm.Value = strScript(3)
                    datedsc.Value = ParseDate(strScript(4))
                    timedsc.Value = strScript(5)
                    dischs.Value = strScript(6)
                    discht.Value = strScript(7)
                    ' Field 10 is converted with clsFunction.CastDec before binding, rather than
                    ' handing the raw string to the numeric parameter.
                    adm_w.Value = clsFunction.CastDec(strScript(10))
                    uuc.Value = strScript(11)
                    svctype.Value = strScript(12)
                    cmdinsert.ExecuteNonQuery()
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Loads the IRF file into irf. Each line carries exactly an, refer and refertype, in that
    ''' order.
    ''' </summary>
    Private Sub irfToDbf()
        Using cmdinsert = condbf.CreateCommand()
            cmdinsert.CommandText = "insert into irf (an,refer,refertype) values (?,?,?)"
            Dim an As New System.Data.OleDb.OleDbParameter("@an", Data.OleDb.OleDbType.Char, 15)
            Dim refer As New System.Data.OleDb.OleDbParameter("@refer", Data.OleDb.OleDbType.Char, 5)
            Dim refertype As New System.Data.OleDb.OleDbParameter("@refertype", Data.OleDb.OleDbType.Char, 1)
            cmdinsert.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {an, refer, refertype})
            cmdinsert.Prepare()
            Dim fileIRF As String = txtFileList(Array.IndexOf(fileListUC, "IRF"))
            Using objStreamReader As New System.IO.StreamReader(fileIRF, System.Text.Encoding.Default, True)
                While Not objStreamReader.EndOfStream
                    Dim content As String = objStreamReader.ReadLine
                    If content.Trim = "" Then
                        Exit While
                    End If
                    Dim strScript As String() = content.Split("|"c)
                    ' Lines are forced to 3 fields, so a 2-field line gives Nothing for refertype
                    ' and any fourth field is dropped.
                    If strScript.Length <> 3 Then
                        Array.Resize(strScript, 3)
                    End If
                    an.Value = strScript(0)
                    refer.Value = strScript(1)
                    refertype.Value = strScript(2)
                    cmdinsert.ExecuteNonQuery()
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Loads the IDX file into idx. The 4 fields map one-to-one onto an, diag, dxtype and drdx.
    ''' </summary>
    Private Sub idxToDbf()
        Using cmdinsert = condbf.CreateCommand()
            cmdinsert.CommandText = "insert into idx (an,diag,dxtype,drdx) values (?,?,?,?)"
            Dim an As New System.Data.OleDb.OleDbParameter("@an", Data.OleDb.OleDbType.Char, 15)
            Dim diag As New System.Data.OleDb.OleDbParameter("@diag", Data.OleDb.OleDbType.Char, 7)
            Dim dxtype As New System.Data.OleDb.OleDbParameter("@dxtype", Data.OleDb.OleDbType.Char, 1)
            Dim drdx As New System.Data.OleDb.OleDbParameter("@drdx", Data.OleDb.OleDbType.Char, 6)
            cmdinsert.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {an, diag, dxtype, drdx})
            cmdinsert.Prepare()
            Dim fileIDX As String = txtFileList(Array.IndexOf(fileListUC, "IDX"))
            Using objStreamReader As New System.IO.StreamReader(fileIDX, System.Text.Encoding.Default, True)
                While Not objStreamReader.EndOfStream
                    Dim content As String = objStreamReader.ReadLine
                    If content.Trim = "" Then
                        Exit While
                    End If
                    Dim strScript As String() = content.Split("|"c)
                    ' A line with fewer than 4 fields leaves the trailing parameters as Nothing. A
                    ' line with more than 4 fields is truncated.
                    If strScript.Length <> 4 Then
                        Array.Resize(strScript, 4)
                    End If
                    an.Value = strScript(0)
                    diag.Value = strScript(1)
                    dxtype.Value = strScript(2)
                    drdx.Value = strScript(3)
                    cmdinsert.ExecuteNonQuery()
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Loads the IOP file into iop. Lines are fitted to 8 fields, of which indexes 0, 1, 3, 4 and 5
    ''' are used.
    ''' </summary>
    Private Sub iopToDbf()
        Using cmdinsert = condbf.CreateCommand()
            cmdinsert.CommandText = "insert into iop (an,oper,dropid,datein,timein) values (?,?,?,?,?)"
            Dim an As New System.Data.OleDb.OleDbParameter("@an", Data.OleDb.OleDbType.Char, 15)
            Dim oper As New System.Data.OleDb.OleDbParameter("@oper", Data.OleDb.OleDbType.Char, 7)
            Dim dropid As New System.Data.OleDb.OleDbParameter("@dropid", Data.OleDb.OleDbType.Char, 6)
            Dim datein As New System.Data.OleDb.OleDbParameter("@datein", Data.OleDb.OleDbType.Date, 8)
            Dim timein As New System.Data.OleDb.OleDbParameter("@timein", Data.OleDb.OleDbType.Char, 4)
            cmdinsert.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {an, oper, dropid, datein, timein})
            cmdinsert.Prepare()
            Dim fileIOP As String = txtFileList(Array.IndexOf(fileListUC, "IOP"))
            Using objStreamReader As New System.IO.StreamReader(fileIOP, System.Text.Encoding.Default, True)
                While Not objStreamReader.EndOfStream
                    Dim content As String = objStreamReader.ReadLine
                    If content.Trim = "" Then
                        Exit While
                    End If
                    Dim strScript As String() = content.Split("|"c)
                    If strScript.Length <> 8 Then
                        Array.Resize(strScript, 8)
                    End If
                    ' Field 2 is skipped between oper and dropid, and fields 6 and 7 are read into
                    ' the array but never bound.
                    an.Value = strScript(0)
                    oper.Value = strScript(1)
                    dropid.Value = strScript(3)
                    datein.Value = ParseDate(strScript(4))
                    timein.Value = strScript(5)
                    cmdinsert.ExecuteNonQuery()
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Loads the CHT file into cht. Lines are fitted to 8 fields: hn, an, date, total, paid and seq
    ''' come from indexes 0 to 4 and 7.
    ''' </summary>
    Private Sub chtToDbf()
        Using cmdinsert = condbf.CreateCommand()
            ' date is a reserved word, so the column name is bracketed. The parameter variable is
            ' called xdate for the same reason.
            cmdinsert.CommandText = "insert into cht (hn,an,[date],total,paid,seq) values (?,?,?,?,?,?)"
            Dim hn As New System.Data.OleDb.OleDbParameter("@hn", Data.OleDb.OleDbType.Char, 15)
            Dim an As New System.Data.OleDb.OleDbParameter("@an", Data.OleDb.OleDbType.Char, 15)
            Dim xdate As New System.Data.OleDb.OleDbParameter("@date", Data.OleDb.OleDbType.Date, 8)
            Dim total As New System.Data.OleDb.OleDbParameter("@total", Data.OleDb.OleDbType.Numeric, 15)
            Dim paid As New System.Data.OleDb.OleDbParameter("@paid", Data.OleDb.OleDbType.Numeric, 15)
            Dim seq As New System.Data.OleDb.OleDbParameter("@seq", Data.OleDb.OleDbType.Char, 15)
            ' Both money fields keep two decimal places, so "1500.5" is sent as 1500.50.
            total.Scale = 2
            paid.Scale = 2
            cmdinsert.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {hn, an, xdate, total, paid, seq})
            cmdinsert.Prepare()
            Dim fileCHT As String = txtFileList(Array.IndexOf(fileListUC, "CHT"))
            Using objStreamReader As New System.IO.StreamReader(fileCHT, System.Text.Encoding.Default, True)
                While Not objStreamReader.EndOfStream
                    Dim content As String = objStreamReader.ReadLine
                    If content.Trim = "" Then
                        Exit While
                    End If
                    Dim strScript As String() = content.Split("|"c)
                    If strScript.Length <> 8 Then
                        Array.Resize(strScript, 8)
                    End If
                    hn.Value = strScript(0)
                    an.Value = strScript(1)
                    xdate.Value = ParseDate(strScript(2))
                    ' total and paid go through clsFunction.CastDec before binding. Fields 5 and 6
                    ' are not read.
                    total.Value = clsFunction.CastDec(strScript(3))
                    paid.Value = clsFunction.CastDec(strScript(4))
                    seq.Value = strScript(7)
                    cmdinsert.ExecuteNonQuery()
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Loads the CHA file into cha. Lines are fitted to 7 fields, and field 5 is never read.
    ''' </summary>
    Private Sub chaToDbf()
        Using cmdinsert = condbf.CreateCommand()
            cmdinsert.CommandText = "insert into cha (hn,an,[date],chrgitem,amount,seq) values (?,?,?,?,?,?) "
            Dim hn As New System.Data.OleDb.OleDbParameter("@hn", Data.OleDb.OleDbType.Char, 15)
            Dim an As New System.Data.OleDb.OleDbParameter("@an", Data.OleDb.OleDbType.Char, 15)
            Dim xdate As New System.Data.OleDb.OleDbParameter("@date", Data.OleDb.OleDbType.Date, 8)
            Dim chrgitem As New System.Data.OleDb.OleDbParameter("@chrgitem", Data.OleDb.OleDbType.Char, 2)
            Dim amount As New System.Data.OleDb.OleDbParameter("@amount", Data.OleDb.OleDbType.Numeric, 15)
            Dim seq As New System.Data.OleDb.OleDbParameter("@seq", Data.OleDb.OleDbType.Char, 15)
            amount.Scale = 2
            ' The bracketed [date] column and the two-decimal amount follow the same pattern as
            ' cht.
            cmdinsert.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {hn, an, xdate, chrgitem, amount, seq})
            cmdinsert.Prepare()
            Dim fileCHA As String = txtFileList(Array.IndexOf(fileListUC, "CHA"))
            Using objStreamReader As New System.IO.StreamReader(fileCHA, System.Text.Encoding.Default, True)
                While Not objStreamReader.EndOfStream
                    Dim Content As String = objStreamReader.ReadLine
                    If Content.Trim = "" Then
                        Exit While
                    End If
                    Dim strScript As String() = Content.Split("|"c)
                    If strScript.Length <> 7 Then
                        Array.Resize(strScript, 7)
                    End If
                    hn.Value = strScript(0)
                    an.Value = strScript(1)
                    xdate.Value = ParseDate(strScript(2))
                    chrgitem.Value = strScript(3)
                    ' chrgitem is kept as 2-character text from field 3. amount from field 4
                    ' passes through CastDec, and seq comes from index 6.
                    amount.Value = clsFunction.CastDec(strScript(4))
                    seq.Value = strScript(6)
                    cmdinsert.ExecuteNonQuery()
                End While
            End Using
        End Using
    End Sub
#End Region

End Class
