' Copies pipe-delimited claim text files (AER, ADP, LVD and DRU) row by row into dBase tables
' through the shared OleDb connection condbf. The parallel arrays fileListUC and txtFileList turn
' a file code into its path, so they must be filled before any writer runs. condbf must also be
' open, since Prepare and ExecuteNonQuery need an open connection. Each writer follows the same
' pattern: build one prepared positional INSERT, then rebind its parameter values for every line.
' putTemplate lays down empty DBF tables from embedded resources, the form handlers clear imported
' data or refresh the view, and fieldNotMatchException reports a wrong field count.
Imports System.Data.OleDb
Imports System.IO
Imports System.Text
Imports System.Globalization
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity

Partial Public Class frmImport12File
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' File codes such as "AER" or "DRU". A code's index here selects the path at the same index in
    ''' txtFileList.
    ''' </summary>
    Private fileListUC() As String
    ''' <summary>
    ''' OleDb connection to the DBF folder, shared by every writer.
    ''' </summary>
    Private condbf As OleDbConnection
    ''' <summary>
    ''' Source text-file paths, parallel to fileListUC.
    ''' </summary>
    Private txtFileList() As String

    ''' <summary>
    ''' Inserts each line of the AER file as one row of the aer table. One prepared command is
    ''' reused, and only parameter values change per line.
    ''' </summary>
    Private Sub aerToDbf()
        Using cmd As OleDbCommand = condbf.CreateCommand
            ' There are 17 placeholders for 18 columns, because authae is always written as a
            ' literal empty string.
            cmd.CommandText = "insert into aer (hn,an,dateopd,aedate,aetime,aetype,refer_no,refmaini,ireftype,refmaino,oreftype,ucae,emtype,seq,aestatus,dalert,talert,authae) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'')"
            Dim hn As New OleDbParameter("@hn", OleDbType.Char, 15)
            Dim an As New OleDbParameter("@an", OleDbType.Char, 15)
            Dim dateopd As New OleDbParameter("@dateopd", OleDbType.Date, 8)
            Dim aedate As New OleDbParameter("@aedate", OleDbType.Date, 8)
            Dim aetime As New OleDbParameter("@aetime", OleDbType.Char, 4)
            Dim aetype As New OleDbParameter("@aetype", OleDbType.Char, 1)
            Dim refer_no As New OleDbParameter("@refer_no", OleDbType.Char, 30)
            Dim refmaini As New OleDbParameter("@refmaini", OleDbType.Char, 5)
            Dim ireftype As New OleDbParameter("@ireftype", OleDbType.Char, 4)
            Dim refmaino As New OleDbParameter("@refmaino", OleDbType.Char, 5)
            Dim oreftype As New OleDbParameter("@oreftype", OleDbType.Char, 4)
            Dim ucae As New OleDbParameter("@ucae", OleDbType.Char, 1)
            Dim emtype As New OleDbParameter("@emtype", OleDbType.Char, 1)
            Dim seq As New OleDbParameter("@seq", OleDbType.Char, 15)
            Dim aestatus As New OleDbParameter("@aestatus", OleDbType.Char, 1)
            Dim dalert As New OleDbParameter("@dalert", OleDbType.Date, 8)
            Dim talert As New OleDbParameter("@talert", OleDbType.Char, 4)

            ' With "?" placeholders OleDb binds by position, not by name, so this array order must
            ' match the column list exactly.
            cmd.Parameters.AddRange(New OleDbParameter() {hn, an, dateopd, aedate, aetime, aetype, refer_no, refmaini, ireftype, refmaino, oreftype, ucae, emtype, seq, aestatus, dalert, talert})
            ' The command is prepared once, and each loop pass only reassigns Value on the same
            ' parameter objects.
            cmd.Prepare()

            ' If "AER" is absent from fileListUC, IndexOf returns -1 and indexing txtFileList
            ' throws IndexOutOfRangeException.
            Dim filePath As String = txtFileList(Array.IndexOf(fileListUC, "AER"))
            ' Encoding.Default is the system ANSI code page. Passing True lets a byte-order mark
            ' in the file override it.
            Using reader As New System.IO.StreamReader(filePath, System.Text.Encoding.Default, True)
                Do While Not reader.EndOfStream
                    Dim lineTxt As String = reader.ReadLine
                    ' Reading stops at the first blank or whitespace-only line, so any rows after
                    ' it are never imported.
                    If lineTxt.Trim = "" Then
                        Exit Do
                    End If
                    Dim cols As String() = lineTxt.Split("|"c)
                    ' Short lines are padded with Nothing up to 18 entries, so missing trailing
                    ' fields reach the parameters as DBNull instead of raising IndexOutOfRange.
                    ' Field 3 is not read.
                    If cols.Length < 18 Then
                        Array.Resize(cols, 18)
                    End If
                    hn.Value = cols(0)
                    an.Value = cols(1)
                    dateopd.Value = ParseDate(cols(2))
                    aedate.Value = ParseDate(cols(4))
                    aetime.Value = cols(5)
                    aetype.Value = cols(6)
                    refer_no.Value = cols(7)
                    refmaini.Value = cols(8)
                    ireftype.Value = cols(9)
                    refmaino.Value = cols(10)
                    oreftype.Value = cols(11)
                    ucae.Value = cols(12)
                    emtype.Value = cols(13)
                    seq.Value = cols(14)
                    aestatus.Value = cols(15)
                    dalert.Value = Nothing
                    Dim dalertTxt As String = cols(16)
                    ' dalert.Value is passed ByRef, so it receives the parsed Date only if the
                    ' text is exactly eight digits in year-month-day order. An empty or Nothing
                    ' field fails the parse and becomes DBNull.
                    If Not Date.TryParseExact(dalertTxt, "yyyyMMdd", provider, DateTimeStyles.None, dalert.Value) Then
                        dalert.Value = DBNull.Value
                    End If
                    talert.Value = cols(17)
                    ' Parameters whose Value is still Nothing, such as those fed from padded
                    ' columns, are switched to DBNull so the row is inserted with SQL NULL in
                    ' those columns.
                    For Each p As OleDbParameter In cmd.Parameters
                        If p.Value Is Nothing Then p.Value = DBNull.Value
                    Next
                    cmd.ExecuteNonQuery()
                Loop

            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Inserts each ADP line into the adp table, converting quantity and money fields through
    ''' clsFunction before binding.
    ''' </summary>
    Private Sub adpToDbf()
        Using cmd As OleDbCommand = condbf.CreateCommand
            cmd.CommandText = "insert into adp (hn,an,dateopd,type,code,qty,rate,seq,cagcode,dose,ca_type,serialno,totcopay,use_status,total,qtyday) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            Dim hn As New OleDbParameter("@hn", OleDbType.Char, 15)
            Dim an As New OleDbParameter("@an", OleDbType.Char, 15)
            Dim dateopd As New OleDbParameter("@dateopd", OleDbType.Date, 8)
            Dim typ As New OleDbParameter("@type", OleDbType.Char, 2)
            Dim code As New OleDbParameter("@code", OleDbType.Char, 11)
            ' qty holds whole numbers of up to 4 digits. rate, totcopay and total hold 15 digits
            ' with 2 after the decimal point.
            Dim qty As New OleDbParameter("@qty", OleDbType.Numeric, 4) With {.Scale = 0, .Precision = 4}
            Dim rate As New OleDbParameter("@rate", OleDbType.Numeric, 15) With {.Scale = 2, .Precision = 15}
            Dim seq As New OleDbParameter("@seq", OleDbType.Char, 15)
            Dim cagcode As New OleDbParameter("@cagcode", OleDbType.Char, 10)
            Dim dose As New OleDbParameter("@dose", OleDbType.Char, 10)
            Dim catype As New OleDbParameter("@ca_type", OleDbType.Char, 1)
            Dim serialno As New OleDbParameter("@serialno", OleDbType.Char, 24)
            Dim totcopay As New OleDbParameter("@totcopay", OleDbType.Numeric, 15) With {.Scale = 2, .Precision = 15}
            Dim use_status As New OleDbParameter("@use_status", OleDbType.Char, 1)
            Dim total As New OleDbParameter("@totpay", OleDbType.Numeric, 15) With {.Scale = 2, .Precision = 15}
            ' This carries the same name as qty, but binding is positional, so it still fills the
            ' last placeholder, qtyday.
            Dim qtyday As New OleDbParameter("@qty", OleDbType.Numeric, 3) With {.Scale = 0, .Precision = 3}
            cmd.Parameters.AddRange(New OleDbParameter() {hn, an, dateopd, typ, code, qty, rate, seq, cagcode, dose, catype, serialno, totcopay, use_status, total, qtyday})
            cmd.Prepare()

            Dim filePath As String = txtFileList(Array.IndexOf(fileListUC, "ADP"))
            Using reader As New System.IO.StreamReader(filePath, System.Text.Encoding.Default, True)
                Do While Not reader.EndOfStream
                    Dim lineTxt As String = reader.ReadLine

                    If lineTxt.Trim = "" Then
                        Exit Do
                    End If
                    Dim cols As String() = lineTxt.Split("|"c)
                    ' Lines are padded to 18 entries, although only fields 0 to 15 are read.
                    If cols.Length < 18 Then
                        Array.Resize(cols, 18)
                    End If
                    hn.Value = cols(0)
                    an.Value = cols(1)
                    dateopd.Value = ParseDate(cols(2))
                    typ.Value = cols(3)
                    code.Value = cols(4)
                    qty.Value = clsFunction.CastInt(cols(5))
                    rate.Value = clsFunction.CastDec(cols(6))
                    seq.Value = cols(7)
                    cagcode.Value = cols(8)
                    dose.Value = cols(9)
                    catype.Value = cols(10)
                    serialno.Value = cols(11)
                    totcopay.Value = clsFunction.CastDec(cols(12))
                    use_status.Value = cols(13)
                    total.Value = clsFunction.CastDec(cols(14))
                    qtyday.Value = clsFunction.CastInt(cols(15))
                    For Each p As OleDbParameter In cmd.Parameters
                        If p.Value Is Nothing Then p.Value = DBNull.Value
                    Next
                    cmd.ExecuteNonQuery()
                Loop

            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Inserts each LVD line into the lvd table, requiring exactly seven fields per line.
    ''' </summary>
    Private Sub lvdToDbf()
        Using cmd As OleDbCommand = condbf.CreateCommand
            cmd.CommandText = "insert into lvd (seqlvd,an,dateout,timeout,datein,timein,qtyday) values (?,?,?,?,?,?,?)"
            Dim seqlvd As New OleDbParameter("@seqlvd", OleDbType.Char, 3)
            Dim an As New OleDbParameter("@an", OleDbType.Char, 15)
            Dim dateout As New OleDbParameter("@dateout", OleDbType.Date, 8)
            Dim timeout As New OleDbParameter("@timeout", OleDbType.Char, 4)
            Dim datein As New OleDbParameter("@datein", OleDbType.Date, 8)
            Dim timein As New OleDbParameter("@timein", OleDbType.Char, 4)
            Dim qtyday As New OleDbParameter("@qtyday", OleDbType.Char, 3)
            cmd.Parameters.AddRange(New OleDbParameter() {seqlvd, an, dateout, timeout, datein, timein, qtyday})
            cmd.Prepare()


            Dim filePath As String = txtFileList(Array.IndexOf(fileListUC, "LVD"))
            Using reader As New System.IO.StreamReader(filePath, System.Text.Encoding.Default, True)
                Do While Not reader.EndOfStream
                    Dim lineTxt As String = reader.ReadLine
                    If lineTxt.Trim = "" Then
                        Exit Do
                    End If
                    Dim cols As String() = lineTxt.Split("|"c)
                    ' A line with any other field count aborts the whole import with
                    ' fieldNotMatchException("LVD"). Rows inserted before that line stay in the
                    ' table.
                    If cols.Length <> 7 Then
                        Throw New fieldNotMatchException("LVD")
                    End If
                    If cols.Length <> 7 Then
                        Array.Resize(cols, 7)
                    End If
                    ' The field count was checked above, so every index 0 to 6 exists. No
                    ' Nothing-to-DBNull pass is needed here.
                    seqlvd.Value = cols(0)
                    an.Value = cols(1)
                    dateout.Value = ParseDate(cols(2))
                    timeout.Value = cols(3)
                    datein.Value = ParseDate(cols(4))
                    timein.Value = cols(5)
                    qtyday.Value = clsFunction.CastInt(cols(6))
                    cmd.ExecuteNonQuery()
                Loop
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Inserts each DRU line into the dru table. It reads selected fields out of a 22-field layout.
    ''' </summary>
    Private Sub druToDbf()
        Using cmd As OleDbCommand = condbf.CreateCommand
            cmd.CommandText = "insert into dru (hn,an,date_serv,did,didname,amount,drugpric,didstd,seq,drugremark,pa_no,totcopay,use_status,total,sigcode,sigtext) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            Dim hn As New OleDbParameter("@hn", OleDbType.Char, 15)
            Dim an As New OleDbParameter("@an", OleDbType.Char, 15)
            Dim date_serv As New OleDbParameter("@date_serv", OleDbType.Date, 8)

            Dim did As New OleDbParameter("@did", OleDbType.Char, 30)
            Dim didname As New OleDbParameter("@didname", OleDbType.Char, 254)
            Dim amount As New OleDbParameter("@amount", OleDbType.Char, 12)
            Dim drugpric As New OleDbParameter("@drugpric", OleDbType.Char, 14)
            Dim didstd As New OleDbParameter("@didstd", OleDbType.Char, 24)
            Dim seq As New OleDbParameter("@seq", OleDbType.Char, 15)
            Dim drugremark As New OleDbParameter("@drugremark", OleDbType.Char, 2)
            Dim pa_no As New OleDbParameter("@pa_no", OleDbType.Char, 9)
            Dim totcopay As New OleDbParameter("@totcopay", OleDbType.Numeric, 15) With {.Scale = 2, .Precision = 15}
            Dim use_status As New OleDbParameter("@use_status", OleDbType.Char, 1)
            Dim total As New OleDbParameter("@totpay", OleDbType.Numeric, 15) With {.Scale = 2, .Precision = 15}
            Dim sigcode As New OleDbParameter("@sigcode", OleDbType.Char, 50)
            Dim sigtext As New OleDbParameter("@sigtext", OleDbType.Char, 254)
            cmd.Parameters.AddRange(New OleDbParameter() {hn, an, date_serv, did, didname, amount, drugpric, didstd, seq, drugremark, pa_no, totcopay, use_status, total, sigcode, sigtext})
            cmd.Prepare()

            Dim filePath As String = txtFileList(Array.IndexOf(fileListUC, "DRU"))
            Using reader As New System.IO.StreamReader(filePath, System.Text.Encoding.Default, True)
                Do While Not reader.EndOfStream
                    Dim lineTxt As String = reader.ReadLine
                    If lineTxt.Trim = "" Then
                        Exit Do
                    End If

                    Dim cols As String() = lineTxt.Split("|"c)
                    ' Resizing to 22 both pads short lines with Nothing and drops any fields
                    ' beyond index 21 on longer lines.
                    If cols.Length <> 22 Then
                        Array.Resize(cols, 22)

                    End If
                    ' The mapping starts at field 1. Fields 0, 3, 4, 10, 12 and 13 are never read.
                    hn.Value = cols(1)
                    an.Value = cols(2)
                    date_serv.Value = ParseDate(cols(5))
                    did.Value = cols(6)
                    didname.Value = cols(7)
                    ' amount and drugpric are Char parameters, so the converted numbers are sent
                    ' as their text form.
                    amount.Value = clsFunction.CastInt(cols(8))
                    drugpric.Value = clsFunction.CastDec(cols(9))
                    didstd.Value = cols(11)
                    seq.Value = cols(14)
                    drugremark.Value = cols(15)
                    pa_no.Value = cols(16)
                    totcopay.Value = clsFunction.CastDec(cols(17))
                    use_status.Value = cols(18)
                    total.Value = clsFunction.CastDec(cols(19))
                    sigcode.Value = cols(20)
                    sigtext.Value = cols(21)
                    For Each p As OleDbParameter In cmd.Parameters
                        If p.Value Is Nothing Then p.Value = DBNull.Value
                    Next
                    cmd.ExecuteNonQuery()
                Loop

            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Rebuilds the Datas/tempdbf folder under the startup path and writes one empty DBF per name
    ''' in tableList, taken from resources embedded in this assembly.
    ''' </summary>
    Private Sub putTemplate()
        Dim assembly As String = "_eClaim.Framework.WinApp"
        Dim templateDirPath As String = Application.StartupPath & "/Datas/tempdbf"
        If Directory.Exists(templateDirPath) Then
            ' A recursive delete wipes any DBFs left over from a previous run before the templates
            ' are written again.
            Directory.Delete(templateDirPath, True)
        End If
        Directory.CreateDirectory(templateDirPath)

        For Each tableName As String In tableList
            ' The resource name is the assembly prefix plus the lower-cased table name. For
            ' example, "ADP" is read from "_eClaim.Framework.WinApp.adp.dbf" and written as
            ' ADP.DBF.
            Using dbfResourceStream As Stream = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(assembly & "." & tableName.ToLower & ".dbf")
                Using dbfFileStream As New FileStream(System.IO.Path.Combine(templateDirPath, tableName & ".DBF"), FileMode.Create)
                    Dim b As Integer
                    ' Copies one byte at a time, once for each byte of the resource's Length.
                    For b = 0 To CInt(dbfResourceStream.Length - 1)
                        dbfFileStream.WriteByte(CByte(dbfResourceStream.ReadByte()))
                    Next
                    dbfFileStream.Close()
                End Using
            End Using
        Next

    End Sub
    ''' <summary>
    ''' After a Yes/No confirmation, clears every imported table through the business-entity layer.
    ''' </summary>
    Private Sub btnDeleteAll_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteAll.Click
        Try
            Dim result As DialogResult = MessageBox.Show("คุณต้องการลบข้อมูล 16 แฟ้ม ทั้งหมดใช่หรือไม่", "ยืนยัน", MessageBoxButtons.YesNo)
            If result = System.Windows.Forms.DialogResult.Yes Then
                ' Lists eight database tables, one per imported file kind, each cleared by
                ' DeleteAll in this order.
                Dim tables As String() = New String() {"M_12_REGISTERDATA", "M_12_DIAGNOSIS", "M_12_PROCEDURES", "M_12_SERVICEITEM", "M_12_LVD", "M_12_AER", "M_12_ADP", "M_12_DRUG"}
                For Each item As String In tables
                    clsBusinessEntity.Lc_BusinessEntity.DeleteAll(item)
                Next
                MessageBox.Show("ลบข้อมูลเสร็จสิ้น")


            End If

        Catch ex As Exception
            ' Any failure stops the remaining deletions and shows the full exception text, stack
            ' trace included.
            MessageBox.Show(ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when the button is checked and when it is unchecked. Either way
    ''' the current tree selection is reloaded with the status-bar text.
    ''' </summary>
    Private Sub rbFileTypeText_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbFileTypeText.CheckedChanged
        AfterNodeSelect(sbr1.Text, ExpTree1.SelectedItem)
    End Sub

    Private Sub rbFileTypeDbf_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbFileTypeDbf.CheckedChanged

    End Sub

End Class
''' <summary>
''' Thrown when a text file's field count does not match the expected layout. The constructor
''' argument is the file code, not a full message.
''' </summary>
Public Class fieldNotMatchException
    Inherits Exception
    Public Sub New(ByVal message As String)
        MyBase.New(message)

    End Sub
    Public Overrides ReadOnly Property Message As String
        Get
            ' Wraps the file code in a Thai sentence saying the field count in that file does not
            ' match the standard. For example, "LVD" thrown from lvdToDbf is placed at {0}.
            Return String.Format("จำนวนฟิลด์ข้อมูลในแฟ้ม {0} ไม่เท่ากับที่กำหนดในมาตราฐาน", MyBase.Message)
        End Get

    End Property
End Class
