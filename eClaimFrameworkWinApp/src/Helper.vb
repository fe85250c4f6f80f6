' Shared helper routines for the Windows Forms screens: resetting the controls of a form or
' container to default values, switching the keyboard input language, exporting a data table to a
' semicolon-separated text file, managing attachment files that share a code-and-number prefix,
' and filling combo boxes from lookup data. The report section builds fixed column sets on a
' DataGridView for several report layouts. Each layout binds its columns by name, and all but the
' first detach and then reattach the shared CellFormatting handler, which turns numeric cells
' styled with format "c" into two-decimal text. Attachments are kept under Datas\Attach in the
' application folder and exports go under Datas\Export below a given path, so those folders must
' exist. Drug rows are saved by deleting the claim's earlier rows and inserting renumbered copies.
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.BusinessEntity.clsBusinessEntity
Imports System.IO
Imports _eClaim.Framework.Business.ClsBusiness

''' <summary>
''' Every member is Shared and the class keeps no fields, so each routine is called on the class
''' itself and acts only on what is passed in or on the shared lookups it calls.
''' </summary>
Public Class Helper

    ''' <summary>
    ''' Visits only the direct children of LocationControl, so a label inside a nested container is
    ''' blanked only when that container is passed in, as the usage line shows.
    ''' </summary>
    Public Shared Sub ClearLable(ByVal LocationControl As Control)
        '-----------------------------------------------------------------------
        'วิธีเรียกใช้  ClearLable(Me) , ClearLable(GroupBox2)
        '-----------------------------------------------------------------------
        For Each ctrl As Control In LocationControl.Controls
            If TypeOf ctrl Is Label Then
                Dim lbl As Label = CType(ctrl, Label)
                ' Only labels with AutoSize turned off are blanked; auto-sized labels keep their
                ' text.
                If lbl.AutoSize = False Then
                    lbl.Text = ""
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Resets the direct children of LocationControl to their defaults; nested containers are not
    ''' entered. Each child is tested against every block below in turn rather than against one
    ''' chain, so a control that passes several tests is reset by each of them.
    ''' </summary>
    Public Shared Sub ClearControl(ByVal LocationControl As Control)
        '-----------------------------------------------------------------------
        'วิธีเรียกใช้  ClearControl(Me) , ClearControl(GroupBox2)
        '-----------------------------------------------------------------------
        For Each ctrl As Control In LocationControl.Controls
            '----------------------------------------------------------------------------
            '   ถ้าชื่อ Textbox คือข้างล่างนี้ ไม่ต้อง Clear ให้
            '----------------------------------------------------------------------------
            If TypeOf ctrl Is System.Windows.Forms.TextBox Then
                ' A few TextBox names get fixed defaults: "0" for counts and amounts, "1" for
                ' quantities and cycles, and a fixed text for txtSex. Any other TextBox falls
                ' through to the txtCost prefix rule or is emptied.
                Select Case ctrl.Name
                    Case "txtSex" 'ถ้าเป็น ชื่อ Textbox ตรงนี้ ให้ไปที่ Case นี้

                        ctrl.Text = "ชาย"
                    Case "txtKgm"
                        ctrl.Text = "0"
                    Case "txtHC01_1", "txtHC01_2", "txtHC01_3", "txtHC01_4"
                        ctrl.Text = "0"
                    Case "txtSUMS_HC"
                        ctrl.Text = "0"
                    Case "txtNums_PP"
                        ctrl.Text = "1"
                    Case "txtCaQty"
                        ctrl.Text = "1"
                    Case "txtRadAmount", "txtCAAmount", "txtLLCycle"
                        ctrl.Text = "1"
                    Case Else
                        ' Prefix rule, for example "txtCostDrug" is set to "0" while "txtName" is
                        ' set to "".
                        If ctrl.Name.StartsWith("txtCost") Then
                            ctrl.Text = "0"
                        Else
                            ctrl.Text = ""
                        End If
                End Select
            End If
            '-----------------------------------------------
            If ctrl.ProductName = "Janus CalendarCombo" Then
                ctrl.Text = ""
            End If
            ' Expects each child from this product to be a UICheckBox; a child of another class
            ' from the same product would make CType throw and stop the reset part way through.
            If ctrl.ProductName = "Janus UI Bars" Then
                Dim uiChk As Janus.Windows.EditControls.UICheckBox = CType(ctrl, Janus.Windows.EditControls.UICheckBox)
                uiChk.Checked = False
            End If
            ' MaskedTextBox does not derive from TextBox, so the TextBox block above never touches
            ' it. The two ID fields are reset to a mask-filling run of 13 zeros, and all others
            ' are emptied.
            If TypeOf ctrl Is MaskedTextBox Then
                Select Case ctrl.Name
                    Case "txtID_Card", "txtPid2"
                        ctrl.Text = "0000000000000"
                    Case Else
                        ctrl.Text = ""
                End Select
            End If
            '-----------------------------
            If TypeOf ctrl Is System.Windows.Forms.RadioButton Then
                Dim rdo As RadioButton = CType(ctrl, RadioButton)
                ' rdDetailsCost and rdUUC1 are checked as the default choice, rbUse1 and rbUse2
                ' keep their current state, and every other radio button is unchecked.
                Select Case ctrl.Name
                    Case "rdDetailsCost", "rdUUC1"
                        rdo.Checked = True
                    ' This empty case leaves rbUse1 and rbUse2 exactly as the user left them.
                    Case "rbUse1", "rbUse2"
                    Case Else
                        rdo.Checked = False
                End Select
            End If
            '------------------------------
            If TypeOf ctrl Is System.Windows.Forms.CheckBox Then
                Dim chk As CheckBox = CType(ctrl, CheckBox)

                ' Together with the later CheckBox block, CheckBox1 ends up checked and every
                ' other CheckBox among the children ends up unchecked.
                Select Case ctrl.Name
                    Case "CheckBox1"
                        chk.Checked = True
                    Case Else
                        chk.Checked = False
                End Select

            End If
            '******
            If TypeOf ctrl Is System.Windows.Forms.ComboBox Then
                Dim cbo As ComboBox = CType(ctrl, ComboBox)

                Select Case ctrl.Name
                    Case "cboDISCHT", "cboDISCHS"
                        ' An index of -1 clears the selection, so these two combos show nothing.
                        cbo.SelectedIndex = -1

                    Case "cboNation"
                        ' SelectedValue matches against the ValueMember of a bound list, so this
                        ' selects the item whose value is "099" only when the combo is data-bound
                        ' with a ValueMember set.
                        cbo.SelectedValue = "099"
                    Case "cboMainInscl"
                        'nothing
                    Case Else
                        ' Selects the first item when there is one; an empty combo is set to -1,
                        ' because assigning index 0 to an empty list would throw.
                        If cbo.Items.Count > 0 Then cbo.SelectedIndex = 0 Else cbo.SelectedIndex = -1
                End Select

            End If
            ''*** filter maininscl
            If TypeOf ctrl Is ComboInscl Then
                Dim cboInscl As ComboInscl = CType(ctrl, ComboInscl)
                ' Sets the combo's Right_id to DefaultMaininscl; the rest of the behaviour is
                ' inside ComboInscl.
                cboInscl.Right_id = DefaultMaininscl ' เพิ่ม มีนาคม 57 ให้เลือก DefaultMaininscl ที่แอดมิน ไปตั้งใน option

            End If
            '******
            If TypeOf ctrl Is CheckBox AndAlso ctrl.Name <> "CheckBox1" Then
                Dim chk As CheckBox = CType(ctrl, CheckBox)
                chk.Checked = False
            End If
            '******
            If TypeOf ctrl Is ListView Then
                Dim lv As ListView = CType(ctrl, ListView)
                ' Removes all rows from a ListView; its columns are kept.
                lv.Items.Clear()
            End If
            '******
            If TypeOf ctrl Is GovBox Then
                Dim gov As GovBox = CType(ctrl, GovBox)
                ' A GovBox is reset through its own Clear method.
                gov.Clear()
            End If
            '****************************


        Next
    End Sub

    ''' <summary>
    ''' FindString does a prefix match that ignores case and returns -1 when nothing matches, which
    ''' clears the selection instead of using defaultindex. The catch applies defaultindex only when
    ''' the assignment itself throws.
    ''' </summary>
    Public Shared Sub SetComboBoxByString(ByRef cbo As ComboBox, ByVal findString As String, Optional ByVal defaultindex As Integer = 0)
        Try
            cbo.SelectedIndex = cbo.FindString(findString)
        Catch ex As Exception
            cbo.SelectedIndex = defaultindex
        End Try


    End Sub
    ''' <summary>
    ''' Writes table "Table1" of ds as text, one line per row, to strPath\Datas\Export. The folder
    ''' must exist. StreamWriter replaces an existing file, so a second export of the same table on
    ''' the same day overwrites the first.
    ''' </summary>
    Public Shared Sub Exporttext(ByVal ds As DataSet, ByVal strPath As String, ByVal strTableName As String)
        Dim i, j As Integer
        Dim tw As StreamWriter
        ' The file name is strTableName, "_", then two-digit day, two-digit month and year+543,
        ' so exports on different dates get different names.
        tw = New StreamWriter(strPath + "\Datas\Export\" + strTableName & "_" & Today.Day.ToString("00") & Today.Month.ToString("00") & Today.AddYears(543).Year & ".txt")
        ' The table is looked up by the name "Table1", not by position; a DataSet without a table
        ' of that name fails here.
        For i = 0 To ds.Tables("Table1").Rows.Count - 1
            For j = 0 To ds.Tables("Table1").Columns.Count - 1
                Dim strLine As String = ""
                ' Every value, the last one included, is followed by ";". A row ("A", DBNull, 5)
                ' is written as "A;;5;", because a null value's ToString is empty.
                strLine &= ds.Tables("Table1").Rows(i).Item(j).ToString & ";"
                tw.Write(strLine)
            Next
            tw.Write(vbNewLine)
        Next
        ' Flush and then Close write out the buffered text and release the file.
        tw.Flush()
        tw.Close()
    End Sub

    ''' <summary>
    ''' Picks the first installed input language whose culture display name starts with "Thai" when
    ''' setKeyBoardToThai is True, or with "English" when it is False, and makes it current for the
    ''' application.
    ''' </summary>
    Public Shared Sub ChangeInputLanguage(ByVal setKeyBoardToThai As Boolean)
        Dim lang As InputLanguage
        If setKeyBoardToThai Then
            For Each lang In InputLanguage.InstalledInputLanguages
                If lang.Culture.DisplayName.StartsWith("Thai") Then
                    InputLanguage.CurrentInputLanguage = lang
                    Exit Sub
                End If
            Next
            ' When no installed language matches, the current input language is left unchanged;
            ' the English branch ends the same way.
            Exit Sub
        Else
            For Each lang In InputLanguage.InstalledInputLanguages
                If lang.Culture.DisplayName.StartsWith("English") Then
                    InputLanguage.CurrentInputLanguage = lang
                    Exit Sub
                End If
            Next
        End If

    End Sub


#Region "report"

    ''' <summary>
    ''' Maps a stored type code to a display name: "1" gives "Access", "4" gives "MySql", and any
    ''' other value, including Nothing, gives "".
    ''' </summary>
    Public Shared Function GetDBTypeName(ByVal typeValue As String) As String
        If typeValue = "1" Then
            Return "Access"
        ElseIf typeValue = "4" Then
            Return "MySql"
        Else
            Return ""
        End If
    End Function


    ''' <summary>
    ''' Counts attachment files named "&lt;hcode&gt;_&lt;eclaim_no&gt;_*" in Datas\Attach. With
    ''' hcode "11111" and eclaim_no "42" the pattern is "11111_42_*". Directory.GetFiles throws when
    ''' the folder does not exist.
    ''' </summary>
    Public Shared Function AttachCount(ByVal hcode As String, ByVal eclaim_no As String) As Integer
        Return System.IO.Directory.GetFiles(Application.StartupPath & "\Datas\Attach\", String.Format("{0}_{1}_*", hcode, eclaim_no)).Length
    End Function

    ''' <summary>
    ''' Deletes every attachment that matches the same "&lt;hcode&gt;_&lt;eclaim_no&gt;_*" pattern
    ''' AttachCount uses, so afterwards AttachCount returns 0 for that pair.
    ''' </summary>
    Public Shared Sub DeleteAllAttach(ByVal hcode As String, ByVal eclaim_no As String)
        For Each filename In System.IO.Directory.GetFiles(Application.StartupPath & "\Datas\Attach\", String.Format("{0}_{1}_*", hcode, eclaim_no))
            File.Delete(filename)
        Next
    End Sub

    ''' <summary>
    ''' Attachments saved before a claim number exists use the placeholder "00000000000" as their
    ''' number. This renames each of them to carry eclaim_no, so that AttachCount and
    ''' DeleteAllAttach can find them afterwards.
    ''' </summary>
    Public Shared Sub RenameTempAttach(ByVal hcode As String, ByVal eclaim_no As String)
        For Each filename In System.IO.Directory.GetFiles(Application.StartupPath & "\Datas\Attach\", String.Format("{0}_{1}_*", hcode, "00000000000"))
            ' File.Move throws when the target name already exists, which ends the loop and leaves
            ' the remaining placeholder files unrenamed.
            File.Move(filename, filename.Replace("00000000000", eclaim_no))
        Next
    End Sub

    ''' <summary>
    ''' Adds the columns of the first report layout. Existing columns are not cleared and the
    ''' CellFormatting handler is not attached, so this expects a grid with no columns, and its
    ''' number formats come only from the column styles.
    ''' </summary>
    Public Shared Sub setRepColumns(ByRef dgv As DataGridView)

        Dim cellStyle1 As New DataGridViewCellStyle
        cellStyle1.Format = "N2"
        With dgv
            .Columns.Add("REP", "REP")
            .Columns.Add("TRAN_ID", "TRAN_ID")
            .Columns.Add("IPACC", "IPACC")
            .Columns.Add("UUC", "UUC")
            .Columns.Add("HCODE", "HCODE")
            .Columns.Add("PID", "PID")
            .Columns.Add("TITLES", "TITLES")
            .Columns.Add("FNAME", "FNAME")
            .Columns.Add("LNAME", "LNAME")
            .Columns.Add("HN", "HN")
            .Columns.Add("AN", "AN")
            .Columns.Add("HMAIN2", "HMAIN2")
            .Columns.Add("PROV1", "PROV1")
            .Columns.Add("PROV2", "PROV2")
            .Columns.Add("DATEADM", "DATEADM")
            .Columns.Add("TIMEADM", "TIMEADM")
            .Columns.Add("DATEDSC", "DATEDSC")
            .Columns.Add("TIMEDSC", "TIMEDSC")
            .Columns.Add("PDX", "PDX")
            .Columns.Add("SDX", "SDX")
            .Columns.Add("PROC", "PROC")
            .Columns.Add("FUND_AF", "FUND_AF")
            .Columns.Add("FUND_TYPE", "FUND_TYPE")
            .Columns.Add("SUB_FUND", "SUB_FUND")
            .Columns.Add("ITEM_CODE", "ITEM_CODE")
            .Columns.Add("CANCEL_PAYMENT", "รหัสอุปกรณ์ที่เบิกซ้ำซ้อน")
            .Columns.Add("SUMS_SERVICEITEM", "ค่าใช้จ่ายก่อนปรับลด")
            .Columns.Add("TOTL_AMT", "OP_AMT ค่าใช้จ่ายหลังปรับลด")
            .Columns.Add("TOTAL_RATE", "IP_AMT ค่าใช้จ่ายหลังปรับลด")
            .Columns.Add("PS_AF", "PS อัตราจ่ายล่าช้า")
            .Columns.Add("ADJRW_LORNETRO", "ADJ.RW")
            .Columns.Add("POINT", "อัตราการจ่าย")
            .Columns.Add("CHARGE_RULE", "พรบ.")
            .Columns.Add("EXPENSE_AMT", "ค่าภาระงาน")
            .Columns.Add("PRE_PAYMENT_RATE", "เปอร์เซนต์หักเงินเดือน")
            .Columns.Add("PRE_PAYMENT_ACT_AMT", "หักเงินเดือน")
            .Columns.Add("ACT_AMT", "พึงรับสุทธิ")

            .Columns.Add("FILENAME_SEND", "FILENAME_SEND")



            ' DataPropertyName equals the column name, so a later DataSource binds each column to
            ' the source field of the same name. Renaming a column therefore also changes which
            ' field it shows.
            For Each col As DataGridViewColumn In .Columns
                col.DataPropertyName = col.Name
            Next
            .Columns("SUMS_SERVICEITEM").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("SUMS_SERVICEITEM").DefaultCellStyle.Format = "#,##0.00"
            .Columns("TOTL_AMT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("TOTL_AMT").DefaultCellStyle.Format = "#,##0.00"
            .Columns("TOTAL_RATE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("TOTAL_RATE").DefaultCellStyle.Format = "#,##0.00"
            .Columns("PS_AF").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ADJRW_LORNETRO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' ADJRW_LORNETRO shows four decimals, e.g. 1.23456 as "1.2346". The money columns use
            ' "#,##0.00", e.g. 1234.5 as "1,234.50".
            .Columns("ADJRW_LORNETRO").DefaultCellStyle.Format = "0.0000"
            .Columns("POINT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("CHARGE_RULE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("CHARGE_RULE").DefaultCellStyle.Format = "#,##0.00"
            .Columns("EXPENSE_AMT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("EXPENSE_AMT").DefaultCellStyle.Format = "#,##0.00"
            .Columns("PRE_PAYMENT_RATE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("PRE_PAYMENT_ACT_AMT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ACT_AMT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ACT_AMT").DefaultCellStyle.Format = "#,##0.00"
            ' FILENAME_SEND is bound but hidden, so its value can still be read from the row's
            ' cells without being shown.
            .Columns("FILENAME_SEND").Visible = False

            ' With AutoGenerateColumns off, binding a DataSource fills only the columns added here
            ' and does not append a column for every extra field in the source.
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the second report layout: it detaches the formatting handler, removes
    ''' all columns and the old data source, adds the layout's columns, styles them, and then
    ''' reattaches the handler.
    ''' </summary>
    Public Shared Sub setRepColumns2(ByRef dgv As DataGridView)

        Dim cellStyle1 As New DataGridViewCellStyle
        cellStyle1.Format = "c"
        cellStyle1.Alignment = DataGridViewContentAlignment.MiddleRight
        With dgv
            ' Removing the handler before adding it again keeps exactly one subscription when this
            ' or another layout routine runs several times on the same grid. Without it, each call
            ' would add one more handler run per cell.
            RemoveHandler dgv.CellFormatting, AddressOf dataGridView1_CellFormatting
            ' The old DataSource is dropped together with the columns, so the caller must bind the
            ' data again after the layout is rebuilt.
            .Columns.Clear()
            .DataSource = Nothing
            .Columns.Add("REP", "REP No.")
            .Columns.Add("TRAN_ID", "TRAN_ID")
            .Columns.Add("HN", "HN")
            .Columns.Add("AN", "AN")
            .Columns.Add("PID", "PID")
            .Columns.Add("FNAME", "ชื่อ - สกุล")
            .Columns.Add("PERSON_TYPE", "ประเภทผู้ป่วย")
            .Columns.Add("DATEADM", "วันเข้ารักษา")
            .Columns.Add("DATEDSC", "วันจำหน่าย")
            .Columns.Add("SUMS_COST", "ชดเชยสุทธิ สปสช.")
            .Columns.Add("SUMS_AGENCY", "ชดเชยสุทธิ ต้นสังกัด (13 = 1-2)")
            .Columns.Add("CLAIM_FROM", "ชดเชยจาก")
            .Columns.Add("CODE_ID", "Error Code")
            .Columns.Add("FUND_AF", "กองทุนหลัก")
            .Columns.Add("SUB_FUND", "กองทุนย่อย")
            .Columns.Add("AEN", "ประเภทการบริการ")
            .Columns.Add("RF", "การรับส่งต่อ")
            .Columns.Add("BF", "การมีสิทธิ")
            .Columns.Add("UUC", "การใช้สิทธิ")
            .Columns.Add("CHK", "CHK")
            .Columns.Add("MAININSCL_AF", "สิทธิหลัก")
            .Columns.Add("INSCL", "สิทธิย่อย")
            .Columns.Add("HMAIN_REFER_IN", "HREF")
            .Columns.Add("HCODE", "HCODE")
            .Columns.Add("HMAIN", "HMAIN")
            .Columns.Add("PROV1", "PROV1")
            .Columns.Add("RG1", "RG1")
            .Columns.Add("HMAIN2", "HMAIN2")
            .Columns.Add("PROV2", "PROV2")
            .Columns.Add("RG2", "RG2")
            .Columns.Add("HMAIN3", "DMIS/HMAIN3")
            .Columns.Add("DA", "DA")
            .Columns.Add("PROJCODE", "PROJ")
            .Columns.Add("PA", "PA")
            .Columns.Add("DRG_LORNETRO", "DRG")
            .Columns.Add("RW_LORNETRO", "RW")
            .Columns.Add("CA_TYPE", "CA_TYPE")
            '**************************
            .Columns.Add("SUMS_SERVICEITEM", "ยอดเรียกเก็บ")
            .Columns.Add("CHARGE_COST_NDRUG", "เรียกเก็บ กลุ่มที่ไม่ใช่ยา (1.1)")
            .Columns.Add("CHARGE_COST_DRUG", "เรียกเก็บ กลุ่มที่เป็นยา (1.2)")
            .Columns.Add("SUMS_HC", "เรียกเก็บ central reimburse (2)")
            .Columns.Add("SELF_COST", "ชำระเอง (3)")
            .Columns.Add("SUMS_TOTAL_RATE", "อัตราจ่าย/POINT (4)")
            .Columns.Add("PS_AF", "ล่าช้า (PS)")
            .Columns.Add("PS_AF_RATE", "อัตราจ่ายล่าช้า (5)")
            .Columns.Add("CCUF", "CCUF (6)")
            .Columns.Add("ADJRW_LORNETRO", "ADJRW_LORNETRO (7)")
            .Columns.Add("ADJRW_CAL", "AdjRW2 (8 = 6x7)")
            .Columns.Add("SUMS_PRE_NET_SALARY", "จ่ายชดเชย (9 = 4x5x8)")
            .Columns.Add("CHARGE_RULE", "พรบ. (10)")
            .Columns.Add("RATE", "ร้อยละ (เงินเดือน)")
            .Columns.Add("SUMS_SALARY", "จำนวนเงิน (เงินเดือน) (11)")
            .Columns.Add("SUMS_NET_SALARY", "ยอดชดเชยหลังหักเงินเดือน (10 = 7-8-9)")
            '########################
            .Columns.Add("SUMS_IPHC", "IPHC (กองทุน HC)")
            .Columns.Add("SUMS_OPHC", "OPHC (กองทุน HC)")
            .Columns.Add("SUMS_OPAE", "OPAE (1.1*4*5) (กองทุน AE)")
            .Columns.Add("SUMS_IPNB", "IPNB (กองทุน AE)")
            .Columns.Add("SUMS_IPPUC", "IPPUC (กองทุน AE)")
            .Columns.Add("SUMS_IP3SSS", "IP3SSS (กองทุน AE)")
            .Columns.Add("SUMS_IP7SSS", "IP7SSS (กองทุน AE)")
            .Columns.Add("SUMS_CARAE", "CARAE (กองทุน AE)")
            .Columns.Add("SUMS_CAREF", "CAREF (กองทุน AE)")
            .Columns.Add("SUMS_CAREF_PUC", "CAREF-PUC (กองทุน AE)")
            .Columns.Add("SUMS_OPINST", "OPINST (กองทุน INST)")
            .Columns.Add("SUMS_INST", "INST (กองทุน INST)")
            .Columns.Add("SUMS_IPAEC", "IPAEC (กองทุน IP)")
            .Columns.Add("SUMS_IPAER", "IPAER (กองทุน IP)")
            .Columns.Add("SUMS_IPINRGC", "IPINRGC (กองทุน IP)")
            .Columns.Add("SUMS_IPINRGR", "IPINRGR (กองทุน IP)")
            .Columns.Add("SUMS_IPINSPSN", "IPINSPSN (กองทุน IP)")
            .Columns.Add("SUMS_IPPRCC", "IPPRCC (กองทุน IP)")
            .Columns.Add("SUMS_IPPRCC_PUC", "IPPRCC-PUC (กองทุน IP)")
            .Columns.Add("SUMS_CATARACT", "CATARACT (กองทุน DMIS)")
            .Columns.Add("EXPENSE_AMT_PROV", "ค่าภาระงาน (สสจ.)(CATARACT (กองทุน DMIS))")
            .Columns.Add("EXPENSE_AMT_HOSP", "ค่าภาระงาน (รพ.)(CATARACT (กองทุน DMIS))")
            .Columns.Add("SUMS_CATINST", "CATINST (กองทุน DMIS)")
            .Columns.Add("SUMS_DMISRC", "DMISRC (กองทุน DMIS)")
            .Columns.Add("SUMS_EXPENSE_AMT_DMISRC", "ค่าภาระงาน DMISRC (กองทุน DMIS)")
            .Columns.Add("SUMS_RCUHOSC", "RCUHOSC (กองทุน DMIS)")
            .Columns.Add("SUMS_EXPENSE_AMT_RCUHOSC", "ค่าภาระงาน RCUHOSC (กองทุน DMIS)")
            .Columns.Add("SUMS_RCUHOSR", "RCUHOSR (กองทุน DMIS)")
            .Columns.Add("SUMS_EXPENSE_AMT_RCUHOSR", "ค่าภาระงาน RCUHOSR (กองทุน DMIS)")
            .Columns.Add("SUMS_LLOP", "LLOP (กองทุน DMIS)")
            .Columns.Add("SUMS_LLRGC", "LLRGC (กองทุน DMIS)")
            .Columns.Add("SUMS_LLRGR", "LLRGR (กองทุน DMIS)")
            .Columns.Add("SUMS_LP", "LP (กองทุน DMIS)")
            .Columns.Add("SUMS_STROKE_DRUG", "STROKE_DRUG (กองทุน DMIS)")
            .Columns.Add("SUMS_DMIDML", "DMIDML (กองทุน DMIS)")
            .Columns.Add("SUMS_FP", "FPNHSO (กองทุน DMIS)")
            .Columns.Add("SUMS_DRUG", "DRUG")
            ' #################################
            .Columns.Add("DENY_HC", "Deny HC")
            .Columns.Add("DENY_AE", "Deny AE")
            .Columns.Add("DENY_INST", "Deny INST")
            .Columns.Add("DENY_IP", "Deny IP")
            .Columns.Add("DENY_DMIS", "Deny DMIS")

            .Columns.Add("FILENAME_SEND", "FILENAME_SEND")

            For Each col As DataGridViewColumn In .Columns
                col.DataPropertyName = col.Name
                col.SortMode = DataGridViewColumnSortMode.NotSortable

            Next
            .AllowUserToOrderColumns = False
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("RF").Width = 50
            .Columns("BF").Width = 50
            .Columns("UUC").Width = 50
            .Columns("CHK").Width = 50

            .Columns("MAININSCL_AF").Width = 50
            .Columns("INSCL").Width = 50

            .Columns("DRG_LORNETRO").Width = 50
            .Columns("RW_LORNETRO").Width = 50
            .Columns("PA").Width = 50
            .Columns("PROV1").Width = 50
            .Columns("RG1").Width = 50
            .Columns("HMAIN2").Width = 50
            .Columns("PROV2").Width = 50
            .Columns("RG2").Width = 50
            .Columns("PS_AF").Width = 50
            .Columns("PS_AF_RATE").Width = 50
            .Columns("ADJRW_LORNETRO").Width = 50

            ' The relative-weight columns show four decimals, for example 0.98765 as "0.9877".
            .Columns("RW_LORNETRO").DefaultCellStyle.Format = "0.0000"
            .Columns("ADJRW_LORNETRO").DefaultCellStyle.Format = "0.0000"
            .Columns("ADJRW_CAL").DefaultCellStyle.Format = "0.0000"
            ' NullValue makes a null SELF_COST cell display "0.00". SELF_COST does not get the "c"
            ' style below, so the formatting handler never changes it.
            .Columns("SELF_COST").DefaultCellStyle.NullValue = "0.00"

            .Columns("FNAME").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("HMAIN_REFER_IN").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("HCODE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("HMAIN").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("PS_AF").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("RATE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("SELF_COST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("PS_AF").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("PS_AF_RATE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("RW_LORNETRO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ADJRW_LORNETRO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ADJRW_CAL").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            ' Every column whose name starts with SUMS, EXPENSE or CHARGE gets cellStyle1,
            ' CHARGE_RULE included. That replaces any style set on those columns earlier, and all
            ' of them share one style object, so a change to cellStyle1 affects them all.
            For Each col As DataGridViewColumn In dgv.Columns
                col.DataPropertyName = col.Name
                col.SortMode = DataGridViewColumnSortMode.NotSortable
                If col.Name.StartsWith("SUMS") Or col.Name.StartsWith("EXPENSE") Or col.Name.StartsWith("CHARGE") Then
                    col.DefaultCellStyle = cellStyle1
                End If
            Next
            .Columns("FILENAME_SEND").Visible = False

            ' The handler acts only on cells whose style format is "c", which here means the
            ' cellStyle1 columns.
            AddHandler .CellFormatting, AddressOf dataGridView1_CellFormatting
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
        End With
    End Sub

    ''' <summary>
    ''' Third report layout. Works the same way as setRepColumns2, but the headers of the fund
    ''' columns end with the inscl text: with the default "CS", SUMS_IP is headed "IPCS" and SUMS_OP
    ''' "OPCS".
    ''' </summary>
    Public Shared Sub setRepColumnsCS(ByRef dgv As DataGridView, Optional ByVal inscl As String = "CS")

        Dim cellStyle1 As New DataGridViewCellStyle
        cellStyle1.Format = "c"
        cellStyle1.Alignment = DataGridViewContentAlignment.MiddleRight
        With dgv
            RemoveHandler dgv.CellFormatting, AddressOf dataGridView1_CellFormatting

            .Columns.Clear()
            .DataSource = Nothing
            '********************
            .Columns.Add("REP", "REP No.")
            .Columns.Add("TRAN_ID", "TRAN_ID")
            .Columns.Add("HN", "HN")
            .Columns.Add("AN", "AN")
            .Columns.Add("PID", "PID")
            .Columns.Add("FNAME", "ชื่อ - สกุล")
            .Columns.Add("PERSON_TYPE", "ประเภทผู้ป่วย")
            .Columns.Add("DATEADM", "วันเข้ารักษา")
            .Columns.Add("DATEDSC", "วันจำหน่าย")
            .Columns.Add("SUMS_COST", "ยอดชดเชยสุทธิ")
            .Columns.Add("CODE_ID", "Error Code")
            .Columns.Add("SUB_FUND", "กองทุน")
            .Columns.Add("AEN", "ประเภทบริการ")
            .Columns.Add("RF", "การรับส่งต่อ")
            .Columns.Add("BF", "การมีสิทธิ")
            .Columns.Add("UUC", "การใช้สิทธิ")
            .Columns.Add("MAININSCL_AF", "สิทธิหลัก")
            .Columns.Add("INSCL", "สิทธิรอง")
            .Columns.Add("HMAIN_REFER_IN", "HREF")
            .Columns.Add("HCODE", "HCODE")
            .Columns.Add("PROV1", "PROV1")
            .Columns.Add("DEPARTMENT_CODE", "รหัสหน่วยงาน")
            .Columns.Add("DEPARTMENT_NAME", "ชื่อหน่วยงาน")
            .Columns.Add("PROJCODE", "PROJ")
            .Columns.Add("PA", "PA")
            .Columns.Add("DRG_LORNETRO", "DRG")
            .Columns.Add("RW_LORNETRO", "RW")
            '**************************
            .Columns.Add("SUMS_CHARGE", "เรียกเก็บ")
            .Columns.Add("CHARGE_COST", "เบิกได้")
            .Columns.Add("SELF_COST", "เบิกไม่ได้")
            .Columns.Add("CHARGE_SELF", "ชำระเอง")
            .Columns.Add("SUMS_TOTAL_RATE", "อัตราจ่าย")
            .Columns.Add("PS_AF", "ล่าช้า (PS)")
            .Columns.Add("PS_AF_RATE", "ล่าช้า (PS) เปอร์เซ็นต์")
            .Columns.Add("CCUF", "CCUF")
            .Columns.Add("ADJRW_LORNETRO", "AdjRW")
            .Columns.Add("CHARGE_RULE", "พรบ.")
            '########################
            .Columns.Add("SUMS_IP", "IP" & inscl)
            .Columns.Add("SUMS_OP", "OP" & inscl)
            .Columns.Add("SUMS_PA", "PA" & inscl)
            .Columns.Add("SUMS_INST", "INST" & inscl)
            .Columns.Add("SUMS_OT", "OT" & inscl)
            .Columns.Add("SUMS_FP", "FPNHSO")
            .Columns.Add("SUMS_DRUG", "DRUG")
            ' #################################
            .Columns.Add("DENY_IP", "Deny IP")
            .Columns.Add("DENY_OP", "Deny OP")
            .Columns.Add("DENY_PA", "Deny PA")
            .Columns.Add("DENY_INST", "Deny INST")
            .Columns.Add("DENY_OT", "Deny OT")
            .Columns.Add("FILENAME_SEND", "FILENAME_SEND")


            For Each col As DataGridViewColumn In .Columns
                col.DataPropertyName = col.Name
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            .AllowUserToOrderColumns = False
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


            ' These four columns and every SUMS column share cellStyle1, so they right-align and
            ' pass through the "c" formatting handler.
            .Columns("CHARGE_COST").DefaultCellStyle = cellStyle1
            .Columns("SELF_COST").DefaultCellStyle = cellStyle1
            .Columns("CHARGE_RULE").DefaultCellStyle = cellStyle1
            .Columns("CHARGE_SELF").DefaultCellStyle = cellStyle1

            For Each col As DataGridViewColumn In dgv.Columns
                If col.Name.StartsWith("SUMS") Then
                    col.DefaultCellStyle = cellStyle1
                End If

            Next

            .Columns("FILENAME_SEND").Visible = False

            AddHandler .CellFormatting, AddressOf dataGridView1_CellFormatting

            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
        End With
    End Sub

    ''' <summary>
    ''' Fourth report layout, with the same detach, clear, rebind and reattach order as the others.
    ''' No column here gets the "c" format, so the reattached handler leaves these cells unchanged
    ''' unless a caller sets that format.
    ''' </summary>
    Public Shared Sub setRepColumnsSSS(ByRef dgv As DataGridView)


        With dgv
            RemoveHandler dgv.CellFormatting, AddressOf dataGridView1_CellFormatting

            .Columns.Clear()
            .DataSource = Nothing

            '********************
            .Columns.Add("REP", "REP No.")
            .Columns.Add("TRAN_ID", "TRAN_ID")
            .Columns.Add("HN", "HN")
            .Columns.Add("AN", "AN")
            .Columns.Add("PID", "PID")
            .Columns.Add("FNAME", "ชื่อ - สกุล")
            .Columns.Add("PERSON_TYPE", "ประเภทผู้ป่วย")
            .Columns.Add("DATEADM", "วันเข้ารักษา")
            .Columns.Add("DATEDSC", "วันจำหน่าย")
            .Columns.Add("SUB_FUND", "กองทุน")
            .Columns.Add("AEN", "ประเภทบริการ")
            .Columns.Add("RF", "การรับส่งต่อ")
            .Columns.Add("BF", "การมีสิทธิ")
            .Columns.Add("UUC", "การใช้สิทธิ")
            .Columns.Add("MAININSCL_AF", "สิทธิหลัก")
            .Columns.Add("INSCL", "สิทธิรอง")
            .Columns.Add("HMAIN_REFER_IN", "HREF")
            .Columns.Add("HCODE", "HCODE")
            .Columns.Add("PROV1", "PROV1")
            .Columns.Add("CONTRACT_TYPE", "HTYPE")
            .Columns.Add("AESTATUS", "AESTATUS")
            .Columns.Add("SERVICE_TYPE", "SPN")
            .Columns.Add("HCODE_SEND", "HSEND")
            .Columns.Add("PROJCODE", "PROJ")
            .Columns.Add("PA", "PA")
            .Columns.Add("DRG_LORNETRO", "DRG")
            .Columns.Add("RW_LORNETRO", "RW")
            '**************************
            .Columns.Add("SUMS_CHARGE", "เรียกเก็บ")
            .Columns.Add("CHARGE_COST", "เบิกได้")
            .Columns.Add("SELF_COST", "เบิกไม่ได้")
            .Columns.Add("CHARGE_SELF", "ชำระเอง")
            .Columns.Add("SUMS_TOTAL_RATE", "อัตราจ่าย")
            .Columns.Add("PS_AF", "ล่าช้า (PS)")
            .Columns.Add("PS_AF_RATE", "ล่าช้า (PS) เปอร์เซ็นต์")
            .Columns.Add("ADJRW_LORNETRO", "AdjRW")
            .Columns.Add("SUMS_COST", "จ่ายชดเชยสุทธิ")
            .Columns.Add("CHARGE_RULE", "พรบ.")
            '########################
            .Columns.Add("SUMS_COST", "ยอดชดเชย")
            .Columns.Add("SUMS_OPHC_01", "SSSHC01")
            .Columns.Add("SUMS_OPHC_02", "SSSHC02")
            .Columns.Add("SUMS_OPHC_03", "SSSHC03")
            .Columns.Add("SUMS_OPHC_04", "SSSHC04")
            .Columns.Add("SUMS_OPHC_07", "SSSHC07")
            .Columns.Add("SUMS_OPAE", "SSSOPAE")
            .Columns.Add("SUMS_IPAER", "SSSIPAE")
            .Columns.Add("SUMS_AEINST", "SSSINSAE")
            .Columns.Add("SUMS_OPINST", "SSSOPINST")
            .Columns.Add("SUMS_INST", "SSSIPINST")
            .Columns.Add("SUMS_SSSIP", "SSSIP")
            .Columns.Add("SUMS_SSIIP", "SSIIP")
            .Columns.Add("SUMS_TRM", "SSSTRM")
            .Columns.Add("SUMS_TRW", "SSSTRW")
            .Columns.Add("SUMS_SRT", "SSSRT")
            .Columns.Add("SUMS_DMISRC", "SSSDMI")

            .Columns.Add("SUMS_COST", "ยอดชดเชยสุทธิ")
            .Columns.Add("CODE_ID", "Error Code")
            ' #################################
            .Columns.Add("DENY_IP", "Deny IP")
            .Columns.Add("DENY_OP", "Deny OP")
            .Columns.Add("DENY_AE", "Deny AE")
            .Columns.Add("DENY_HC", "Deny HC")
            .Columns.Add("DENY_INST", "Deny INST")
            .Columns.Add("DENY_OT", "Deny OT")
            .Columns.Add("FILENAME_SEND", "FILENAME_SEND")

            For Each col As DataGridViewColumn In .Columns
                col.DataPropertyName = col.Name
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            .Columns("FILENAME_SEND").Visible = False

            AddHandler .CellFormatting, AddressOf dataGridView1_CellFormatting

            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
        End With
    End Sub

    ''' <summary>
    ''' Fifth report layout. orf_in changes only the header of CLAIM_NET, not its name, so binding
    ''' works the same either way. Currency cells use TopRight alignment and show "-" for null
    ''' values.
    ''' </summary>
    Public Shared Sub setRepColumnsOrf(ByRef dgv As DataGridView, Optional ByVal orf_in As Boolean = False)
        Dim cellStyle1 As New DataGridViewCellStyle
        cellStyle1.Format = "c"
        cellStyle1.Alignment = DataGridViewContentAlignment.TopRight
        ' NullValue "-" covers DBNull cells for the grid's own display; the handler also shows "-"
        ' for empty values that reach it.
        cellStyle1.NullValue = "-"
        With dgv
            RemoveHandler dgv.CellFormatting, AddressOf dataGridView1_CellFormatting

            .Columns.Clear()
            .DataSource = Nothing

            .Columns.Add("REP", "REP No.")
            .Columns.Add("TRAN_ID", "TRAN_ID")
            .Columns.Add("HN", "HN")
            .Columns.Add("PID", "PID")
            .Columns.Add("FNAME", "ชื่อ - สกุล")
            .Columns.Add("DATEADM", "ว/ด/ป ที่รับบริการ")
            .Columns.Add("REFERCODE", "เลขที่ใบส่งต่อ")
            .Columns.Add("HCODE_TYPE", "Htype ของ Hcode")
            .Columns.Add("PROV1", "PROV1")

            .Columns.Add("HCODE", "HCODE")
            .Columns.Add("HMAIN2_TYPE", "Htype ของ Hmain2")
            .Columns.Add("PROV2", "PROV2")
            .Columns.Add("HMAIN2", "HMAIN2")

            .Columns.Add("HMAIN_REFER_IN", "Href")

            '**************************

            .Columns.Add("DX", "Dx.")

            .Columns.Add("PROC1", "Proc.")

            .Columns.Add("DMIS_AF", "DMIS")

            .Columns.Add("HMAIN3", "HMAIN3_AF")


            .Columns.Add("DA", "DAR")
            .Columns.Add("CA_TYPE", "CA_TYPE")

            .Columns.Add("SUMS_SERVICEITEM", "ยอดรวมค่าใช้จ่าย (เฉพาะเบิกได้) (1)")
            .Columns.Add("HC_ID", "กรณี (Central Reimburse)")
            .Columns.Add("COST", "จำนวนเงิน (Central Reimburse)(2)")
            .Columns.Add("SELF_COST", "ชำระเอง (3)")
            .Columns.Add("CHARGE_RULE", "พรบ. (4)")
            .Columns.Add("OPREF", "รายการ OPREF (5)")
            .Columns.Add("SUMS_ITEM", "ก่อนปรับลด (6)")
            .Columns.Add("MODI_COST", "หลังปรับลด (7)")
            .Columns.Add("SUMS_CASE", "ผลรวมทั้งเคส (8=5+7)")
            .Columns.Add("LT16", "น้อยกว่า 1600")
            .Columns.Add("GT16", "มากกว่า 1600")

            ' Only the header text differs between the two cases; the bound field is CLAIM_NET in
            ' both.
            If orf_in Then
                .Columns.Add("CLAIM_NET", "ชดเชยสุทธิ(บาท)(10=1-2-3-4)")
            Else
                .Columns.Add("CLAIM_NET", "ชดเชยสุทธิ(บาท)(10)=(8)")
            End If

            .Columns.Add("CLAIM_FROM", "ชำระบัญชีโดย")
            .Columns.Add("PS_AF", "PS")
            .Columns.Add("SUMS_OPHC_01", "HC01")
            .Columns.Add("SUMS_OPHC_02", "HC02")
            .Columns.Add("SUMS_OPHC_03", "HC03")
            .Columns.Add("SUMS_OPHC_04", "HC04")
            .Columns.Add("SUMS_OPHC_05", "HC05")
            .Columns.Add("SUMS_OPHC_06", "HC06")
            .Columns.Add("SUMS_OPHC_07", "HC07")
            .Columns.Add("SUMS_OPHC_08", "HC08")
            .Columns.Add("SUMS_OPAE", "AE04")
            .Columns.Add("SUMS_CARAE", "AE08")
            .Columns.Add("SUMS_OPINST", "HC09")

            .Columns.Add("SUMS_DMISRC", "DMISRC")
            .Columns.Add("SUMS_EXPENSE_AMT_DMISRC", "ค่าภาระงาน DMISRC")
            .Columns.Add("SUMS_RCUHOSC", "RCUHOSC")
            .Columns.Add("SUMS_EXPENSE_AMT_RCUHOSC", "ค่าภาระงาน RCUHOSC")
            .Columns.Add("SUMS_RCUHOSR", "RCUHOSR")
            .Columns.Add("SUMS_EXPENSE_AMT_RCUHOSR", "ค่าภาระงาน RCUHOSR")
            .Columns.Add("SUMS_LLOP", "LLOP")
            .Columns.Add("SUMS_LP", "LP")
            .Columns.Add("SUMS_STROKE_DRUG", "STROKE-DRUG")
            .Columns.Add("SUMS_DMIDML", "DMIDML")
            .Columns.Add("SUMS_FP", "FPNHSO")
            .Columns.Add("SUMS_DRUG", "DRUG")

            .Columns.Add("PAY_NET", "ชดเชยสุทธิ (บาท)")
            .Columns.Add("PAY_BY", "ชำระโดย")
            .Columns.Add("SEV01", "ค่าห้อง/ค่าอาหาร (เบิกได้)")
            .Columns.Add("NSEV01", "ค่าห้อง/ค่าอาหาร (เบิกไม่ได้)")
            .Columns.Add("SEV02", "อวัยวะเทียม/อุปกรณ์บำบัดรักษา (เบิกได้)")
            .Columns.Add("NSEV02", "อวัยวะเทียม/อุปกรณ์บำบัดรักษา (เบิกไม่ได้)")
            .Columns.Add("SEV03", "ยาและสารอาหารทางเส้นเลือดที่ใช้ในรพ. (เบิกได้)")
            .Columns.Add("NSEV03", "ยาและสารอาหารทางเส้นเลือดที่ใช้ในรพ. (เบิกไม่ได้)")
            .Columns.Add("SEV04", "ยาที่นำไปใช้ต่อที่บ้าน (เบิกได้)")
            .Columns.Add("NSEV04", "ยาที่นำไปใช้ต่อที่บ้าน (เบิกไม่ได้)")
            .Columns.Add("SEV05", "เวชภัณฑ์ที่ไม่ใช่ยา (เบิกได้)")
            .Columns.Add("NSEV05", "เวชภัณฑ์ที่ไม่ใช่ยา (เบิกไม่ได้)")
            .Columns.Add("SEV06", "บริการโลหิตและองค์ประกอบของโลหิต (เบิกได้)")
            .Columns.Add("NSEV06", "บริการโลหิตและองค์ประกอบของโลหิต (เบิกไม่ได้)")
            .Columns.Add("SEV07", "ตรวจวินิจฉัยทางเทคนิคการแพทย์และพยาธิวิทยา (เบิกได้)")
            .Columns.Add("NSEV07", "ตรวจวินิจฉัยทางเทคนิคการแพทย์และพยาธิวิทยา (เบิกไม่ได้)")
            .Columns.Add("SEV08", "ตรวจวินิจฉัยและรักษาทางรังสีวิทยา (เบิกได้)")
            .Columns.Add("NSEV08", "ตรวจวินิจฉัยและรักษาทางรังสีวิทยา (เบิกไม่ได้)")
            .Columns.Add("SEV09", "ตรวจวินิจฉัยโดยวิธีพิเศษอื่นๆ (เบิกได้)")
            .Columns.Add("NSEV09", "ตรวจวินิจฉัยโดยวิธีพิเศษอื่นๆ (เบิกไม่ได้)")
            .Columns.Add("SEV10", "อุปกรณ์และเครื่องมือทางการแพทย์ (เบิกได้)")
            .Columns.Add("NSEV10", "อุปกรณ์และเครื่องมือทางการแพทย์ (เบิกไม่ได้)")
            .Columns.Add("SEV11", "ทำหัตถการและบริการวิสัญญี (เบิกได้)")
            .Columns.Add("NSEV11", "ทำหัตถการและบริการวิสัญญี (เบิกไม่ได้)")
            .Columns.Add("SEV12", "ค่าบริการทางพยาบาล (เบิกได้)")
            .Columns.Add("NSEV12", "ค่าบริการทางพยาบาล (เบิกไม่ได้)")
            .Columns.Add("SEV13", "ค่าบริการทางทันตกรรม (เบิกได้)")
            .Columns.Add("NSEV13", "ค่าบริการทางทันตกรรม (เบิกไม่ได้)")
            .Columns.Add("SEV14", "ค่าบริการทางกายภาพบำบัดและเวชกรรมฟื้นฟู (เบิกได้)")
            .Columns.Add("NSEV14", "ค่าบริการทางกายภาพบำบัดและเวชกรรมฟื้นฟู (เบิกไม่ได้)")
            .Columns.Add("SEV15", "ค่าบริการฝังเข็ม (เบิกได้)")
            .Columns.Add("NSEV15", "ค่าบริการฝังเข็ม (เบิกไม่ได้)")
            .Columns.Add("SEV16", "ค่าห้องผ่าตัดและห้องคลอด (เบิกได้)")
            .Columns.Add("NSEV16", "ค่าห้องผ่าตัดและห้องคลอด (เบิกไม่ได้)")
            .Columns.Add("SEV17", "ค่าธรรมเนียมบุคลากรทางการแพทย์ (เบิกได้)")
            .Columns.Add("NSEV17", "ค่าธรรมเนียมบุคลากรทางการแพทย์ (เบิกไม่ได้)")
            .Columns.Add("SEV18", "บริการอื่นๆ และส่งเสริมป้องกันโรค (เบิกได้)")
            .Columns.Add("NSEV18", "บริการอื่นๆ และส่งเสริมป้องกันโรค (เบิกไม่ได้)")
            .Columns.Add("SEV19", "บริการอื่นๆ ที่ยังไม่ได้จัดหมวด (เบิกได้)")
            .Columns.Add("NSEV19", "บริการอื่นๆ ที่ยังไม่ได้จัดหมวด (เบิกไม่ได้)")
            .Columns.Add("CODE_ID", "Error Code")
            ' #################################
            .Columns.Add("DENY_HC", "Deny HC")
            .Columns.Add("DENY_AE", "Deny AE")
            .Columns.Add("DENY_INST", "Deny INST")
            .Columns.Add("DENY_DMIS", "Deny DMIS")

            .Columns.Add("FILENAME_SEND", "FILENAME_SEND")


            For Each col As DataGridViewColumn In .Columns
                col.DataPropertyName = col.Name
                col.SortMode = DataGridViewColumnSortMode.NotSortable

                ' Columns named with the SUMS, SEV or NSEV prefix get the shared currency style,
                ' so each such cell is formatted by the handler.
                If col.Name.StartsWith("SUMS") Or col.Name.StartsWith("SEV") Or col.Name.StartsWith("NSEV") Then
                    col.DefaultCellStyle = cellStyle1
                End If
            Next
            .AllowUserToOrderColumns = False
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            ' Wrapping in these columns, together with AutoSizeRowsMode.AllCells below, makes rows
            ' grow in height to show multi-line diagnosis, procedure and reimbursement values.
            .Columns("DX").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .Columns("PROC1").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .Columns("HC_ID").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .Columns("COST").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            ' Assigning cellStyle1 replaces a column's whole style, so any per-column setting made
            ' before such an assignment is lost; per-column changes must come after it.
            .Columns("MODI_COST").DefaultCellStyle = cellStyle1
            .Columns("OPREF").DefaultCellStyle = cellStyle1
            .Columns("CLAIM_NET").DefaultCellStyle = cellStyle1
            .Columns("PAY_NET").DefaultCellStyle = cellStyle1
            .Columns("LT16").DefaultCellStyle = cellStyle1
            .Columns("GT16").DefaultCellStyle = cellStyle1
            .Columns("SELF_COST").DefaultCellStyle = cellStyle1
            .Columns("CHARGE_RULE").DefaultCellStyle = cellStyle1
            .Columns("COST").DefaultCellStyle = cellStyle1
            .Columns("FILENAME_SEND").Visible = False

            AddHandler .CellFormatting, AddressOf dataGridView1_CellFormatting

            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
        End With

    End Sub

    ''' <summary>
    ''' Turns each "c"-formatted cell into two-decimal text. A value that parses as a Double, such
    ''' as "1234.5", is shown as "1,234.50", using the current culture's separators. Text that does
    ''' not parse is left as it is.
    ''' </summary>
    Public Shared Sub dataGridView1_CellFormatting(ByVal sender As Object,
     ByVal e As DataGridViewCellFormattingEventArgs)
        Dim currencyColums() As Integer = {13, 15, 16, 17, 18, 19, 20, 21, 23, 24, 25, 26}
        ' The test is for the exact format string "c", which is the format the layout routines
        ' give cellStyle1; other columns pass through untouched.
        If e.CellStyle.Format = "c" Then
            ' DBNull is not Nothing, but its ToString is empty, so null cells also end up in the
            ' else branch and show "-".
            If Not e.Value Is Nothing AndAlso e.Value.ToString() <> "" Then
                Dim cost As Double
                Dim Str As String = e.Value.ToString()
                Dim count As Boolean = Double.TryParse(Str, cost)
                If count Then
                    e.Value = cost.ToString("N2")
                End If
            Else
                e.Value = "-"
            End If
        End If


    End Sub
    ''' <summary>
    ''' Fills cbo with "code name" items for one main right, taken from the project-code lookup for
    ''' gdate, with a blank first item. When the lookup returns no rows, the combo is left empty
    ''' with no selection.
    ''' </summary>
    Public Shared Sub filterProjectcode(ByRef cbo As ComboBox, ByVal right As String, ByVal gdate As String)
        Dim ds As DataSet = Lc_Business.LkTableProjCode(gdate)
        cbo.Items.Clear()
        If ds.Tables(0).Rows.Count > 0 Then
            cbo.Items.Add("")
            ' Keeps only rows whose MAININSCL equals right. A row with code "P1" and name "Test"
            ' becomes the item "P1 Test". The blank item is added even when no row matches.
            For Each r As DataRow In ds.Tables(0).Select(String.Format("MAININSCL = '{0}'", right))
                cbo.Items.Add(String.Format("{0} {1}", r("code").ToString, r("name").ToString))
            Next r
            cbo.SelectedIndex = 0
        End If

    End Sub
    ''' <summary>
    ''' Binds cbo to the sub-right lookup for right, with an empty row inserted first so that
    ''' nothing is chosen by default.
    ''' </summary>
    Public Shared Sub filterInscl(ByRef cbo As ComboBox, ByVal right As String)
        Dim dt As DataTable = Lc_Business.LkTableInscl(right)
        Dim row As DataRow = dt.NewRow
        row("INSCL") = ""
        row("INSCL_SHORT_NAME") = ""
        ' The empty row is put at position 0, so it becomes the first item and the one the combo
        ' selects on binding.
        dt.Rows.InsertAt(row, 0)
        ' DataSource is set before ValueMember and DisplayMember; SelectedValue then returns INSCL
        ' and the list shows INSCL_SHORT_NAME.
        cbo.DataSource = dt
        cbo.ValueMember = "INSCL"
        cbo.DisplayMember = "INSCL_SHORT_NAME"
    End Sub
    ''' <summary>
    ''' Same pattern as filterInscl, for the relation lookup: an empty first row, values from
    ''' RELATION_FLAG and text from DESCRIPTION.
    ''' </summary>
    Public Shared Sub filterRelateInscl(ByRef cbo As ComboBox)
        Dim dt As DataTable = Lc_Business.LkTableRelation()
        Dim row As DataRow = dt.NewRow
        row("RELATION_FLAG") = ""
        row("DESCRIPTION") = ""
        dt.Rows.InsertAt(row, 0)
        cbo.DataSource = dt
        cbo.ValueMember = "RELATION_FLAG"
        cbo.DisplayMember = "DESCRIPTION"
    End Sub
    ''' <summary>
    ''' Replaces the stored drug rows of reg's claim with the rows in dtDrug and returns True on
    ''' success. When dtDrug is Nothing, only the delete runs and True is returned.
    ''' </summary>
    Public Shared Function Save_mdrug(ByVal reg As RegisterData)
        Dim resutl As Boolean
        Dim i As Integer = 1
        ' The delete runs first, so after a failed insert below the claim keeps only the rows
        ' inserted before the failure.
        Lc_BusinessEntity.DelTables_M_Drug(reg.ECLAIM_NO)
        If Not dtDrug Is Nothing Then
            Dim dtDrug2 As New EclaimDS.M_DRUGDataTable
            ' Copying into a fresh M_DRUG table with MissingSchemaAction.Ignore drops columns that
            ' M_DRUG lacks, and the keys can be stamped onto the copies without changing dtDrug.
            dtDrug2.Merge(dtDrug, False, MissingSchemaAction.Ignore)
            For Each dr As EclaimDS.M_DRUGRow In dtDrug2.Rows
                dr.ECLAIM_NO = reg.ECLAIM_NO
                dr.HCODE = reg.HCODE
                ' SEQ counts 1, 2, 3 in row order and goes up only after a successful insert, so
                ' three rows are stored as "1", "2" and "3".
                dr.SEQ = CStr(i)
                resutl = Lc_BusinessEntity.InstTables_M_Drug(dr)
                ' The first failed insert shows a message and stops, with False returned and the
                ' remaining rows not attempted.
                If resutl = False Then
                    MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูลเกี่ยวกับข้อมูลยา ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                Else
                    i = i + 1
                End If
            Next
        End If
        Return True
    End Function

    ''' <summary>
    ''' Maps a group code to a drug group: "E" and "E*" give "dr01", "N" gives "dr02", and any other
    ''' value is returned unchanged.
    ''' </summary>
    Public Shared Function MapGrpCode(ByVal code As String) As String
        Select Case code
            Case "E"
                code = "dr01"
            Case "N"
                code = "dr02"
            Case "E*"
                code = "dr01"
        End Select

        Return code
    End Function

#End Region
End Class
