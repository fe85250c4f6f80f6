<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckDRG_Person
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCheckDRG_Person))
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtWarning = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtError = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.ProcList = New System.Windows.Forms.ListView()
        Me.Proc = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SdxList = New System.Windows.Forms.ListView()
        Me.Sdx = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtAdjRW = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtOT = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtWTLOS = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtRW = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtDRG = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtMDC = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cmdDRG = New System.Windows.Forms.Button()
        Me.txtProc12 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtSDx12 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DateDsc = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.DateOfBirth = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtManPdx = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtLeave = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtManAdmwt = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtManDischt = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtManSex = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtManDate = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtManAge = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dateAdmit = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.PanelMain.SuspendLayout()
        Me.SuspendLayout()
        '_eClaim_Panel1
        Me._eClaim_Panel1.SetColorI(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        'PanelMain
        Me.PanelMain.Controls.Add(Me.Label49)
        Me.PanelMain.Controls.Add(Me.Label48)
        Me.PanelMain.Controls.Add(Me.txtWarning)
        Me.PanelMain.Controls.Add(Me.txtError)
        Me.PanelMain.Controls.Add(Me.ProcList)
        Me.PanelMain.Controls.Add(Me.SdxList)
        Me.PanelMain.Controls.Add(Me.txtAdjRW)
        Me.PanelMain.Controls.Add(Me.txtOT)
        Me.PanelMain.Controls.Add(Me.txtWTLOS)
        Me.PanelMain.Controls.Add(Me.txtRW)
        Me.PanelMain.Controls.Add(Me.txtDRG)
        Me.PanelMain.Controls.Add(Me.txtMDC)
        Me.PanelMain.Controls.Add(Me.Label42)
        Me.PanelMain.Controls.Add(Me.Label43)
        Me.PanelMain.Controls.Add(Me.Label44)
        Me.PanelMain.Controls.Add(Me.Label45)
        Me.PanelMain.Controls.Add(Me.Label46)
        Me.PanelMain.Controls.Add(Me.Label47)
        Me.PanelMain.Controls.Add(Me.cmdDRG)
        Me.PanelMain.Controls.Add(Me.txtProc12)
        Me.PanelMain.Controls.Add(Me.Label31)
        Me.PanelMain.Controls.Add(Me.txtSDx12)
        Me.PanelMain.Controls.Add(Me.Label19)
        Me.PanelMain.Controls.Add(Me.DateDsc)
        Me.PanelMain.Controls.Add(Me.Label18)
        Me.PanelMain.Controls.Add(Me.DateOfBirth)
        Me.PanelMain.Controls.Add(Me.Label16)
        Me.PanelMain.Controls.Add(Me.Label15)
        Me.PanelMain.Controls.Add(Me.Label14)
        Me.PanelMain.Controls.Add(Me.Label13)
        Me.PanelMain.Controls.Add(Me.Label12)
        Me.PanelMain.Controls.Add(Me.Label11)
        Me.PanelMain.Controls.Add(Me.Label5)
        Me.PanelMain.Controls.Add(Me.txtManPdx)
        Me.PanelMain.Controls.Add(Me.txtLeave)
        Me.PanelMain.Controls.Add(Me.txtManAdmwt)
        Me.PanelMain.Controls.Add(Me.txtManDischt)
        Me.PanelMain.Controls.Add(Me.txtManSex)
        Me.PanelMain.Controls.Add(Me.txtManDate)
        Me.PanelMain.Controls.Add(Me.txtManAge)
        Me.PanelMain.Controls.Add(Me.Label7)
        Me.PanelMain.Controls.Add(Me.Label6)
        Me.PanelMain.Controls.Add(Me.Label2)
        Me.PanelMain.Controls.Add(Me.Label4)
        Me.PanelMain.Controls.Add(Me.Label8)
        Me.PanelMain.Controls.Add(Me.Label9)
        Me.PanelMain.Controls.Add(Me.Label10)
        Me.PanelMain.Controls.Add(Me.dateAdmit)
        Me.PanelMain.Controls.Add(Me.Label3)
        Me.PanelMain.Controls.Add(Me.Label1)
        Me.PanelMain.Controls.Add(Me.Label52)
        Me.PanelMain.Controls.Add(Me.cmdClose)
        Me.PanelMain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Name = "PanelMain"
        Me._eClaim_Panel1.SetOrientation(Me.PanelMain, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.PanelMain.Size = New System.Drawing.Size(527, 491)
        Me.PanelMain.TabIndex = 199
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label49.Location = New System.Drawing.Point(15, 418)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(59, 15)
        Me.Label49.TabIndex = 411
        Me.Label49.Text = "Warning :"
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label48.Location = New System.Drawing.Point(34, 390)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(40, 15)
        Me.Label48.TabIndex = 410
        Me.Label48.Text = "Error :"
        'txtWarning
        Me.txtWarning.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtWarning.Location = New System.Drawing.Point(79, 416)
        Me.txtWarning.Name = "txtWarning"
        Me.txtWarning.ReadOnly = True
        Me.txtWarning.Size = New System.Drawing.Size(428, 22)
        Me.txtWarning.TabIndex = 409
        Me.txtWarning.UseUpDownAsTab = True
        Me.txtWarning.value = CType(resources.GetObject("txtWarning.vaule"), Object)
        'txtError
        Me.txtError.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtError.Location = New System.Drawing.Point(79, 388)
        Me.txtError.Name = "txtError"
        Me.txtError.ReadOnly = True
        Me.txtError.Size = New System.Drawing.Size(428, 22)
        Me.txtError.TabIndex = 408
        Me.txtError.UseUpDownAsTab = True
        Me.txtError.value = CType(resources.GetObject("txtError.vaule"), Object)
        'ProcList
        Me.ProcList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Proc})
        Me.ProcList.GridLines = True
        Me.ProcList.Location = New System.Drawing.Point(269, 162)
        Me.ProcList.Name = "ProcList"
        Me.ProcList.Size = New System.Drawing.Size(156, 97)
        Me.ProcList.TabIndex = 407
        Me.ProcList.UseCompatibleStateImageBehavior = False
        Me.ProcList.View = System.Windows.Forms.View.Details
        'Proc
        Me.Proc.Text = "Proc"
        Me.Proc.Width = 149
        'SdxList
        Me.SdxList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Sdx})
        Me.SdxList.GridLines = True
        Me.SdxList.Location = New System.Drawing.Point(57, 163)
        Me.SdxList.Name = "SdxList"
        Me.SdxList.Size = New System.Drawing.Size(153, 97)
        Me.SdxList.TabIndex = 406
        Me.SdxList.UseCompatibleStateImageBehavior = False
        Me.SdxList.View = System.Windows.Forms.View.Details
        'Sdx
        Me.Sdx.Text = "Sdx"
        Me.Sdx.Width = 147
        'txtAdjRW
        Me.txtAdjRW.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtAdjRW.Location = New System.Drawing.Point(240, 360)
        Me.txtAdjRW.Name = "txtAdjRW"
        Me.txtAdjRW.ReadOnly = True
        Me.txtAdjRW.Size = New System.Drawing.Size(67, 22)
        Me.txtAdjRW.TabIndex = 405
        Me.txtAdjRW.UseUpDownAsTab = True
        Me.txtAdjRW.value = CType(resources.GetObject("txtAdjRW.vaule"), Object)
        'txtOT
        Me.txtOT.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtOT.Location = New System.Drawing.Point(176, 360)
        Me.txtOT.Name = "txtOT"
        Me.txtOT.ReadOnly = True
        Me.txtOT.Size = New System.Drawing.Size(53, 22)
        Me.txtOT.TabIndex = 404
        Me.txtOT.UseUpDownAsTab = True
        Me.txtOT.value = CType(resources.GetObject("txtOT.vaule"), Object)
        'txtWTLOS
        Me.txtWTLOS.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtWTLOS.Location = New System.Drawing.Point(108, 360)
        Me.txtWTLOS.Name = "txtWTLOS"
        Me.txtWTLOS.ReadOnly = True
        Me.txtWTLOS.Size = New System.Drawing.Size(58, 22)
        Me.txtWTLOS.TabIndex = 403
        Me.txtWTLOS.UseUpDownAsTab = True
        Me.txtWTLOS.value = CType(resources.GetObject("txtWTLOS.vaule"), Object)
        'txtRW
        Me.txtRW.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtRW.Location = New System.Drawing.Point(18, 360)
        Me.txtRW.Name = "txtRW"
        Me.txtRW.ReadOnly = True
        Me.txtRW.Size = New System.Drawing.Size(84, 22)
        Me.txtRW.TabIndex = 402
        Me.txtRW.UseUpDownAsTab = True
        Me.txtRW.value = CType(resources.GetObject("txtRW.vaule"), Object)
        'txtDRG
        Me.txtDRG.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDRG.Location = New System.Drawing.Point(108, 316)
        Me.txtDRG.Name = "txtDRG"
        Me.txtDRG.ReadOnly = True
        Me.txtDRG.Size = New System.Drawing.Size(399, 22)
        Me.txtDRG.TabIndex = 401
        Me.txtDRG.UseUpDownAsTab = True
        Me.txtDRG.value = CType(resources.GetObject("txtDRG.vaule"), Object)
        'txtMDC
        Me.txtMDC.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMDC.Location = New System.Drawing.Point(18, 316)
        Me.txtMDC.Name = "txtMDC"
        Me.txtMDC.ReadOnly = True
        Me.txtMDC.Size = New System.Drawing.Size(84, 22)
        Me.txtMDC.TabIndex = 400
        Me.txtMDC.UseUpDownAsTab = True
        Me.txtMDC.value = CType(resources.GetObject("txtMDC.vaule"), Object)
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label42.Location = New System.Drawing.Point(237, 341)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(53, 15)
        Me.Label42.TabIndex = 399
        Me.Label42.Text = "Adj RW :"
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label43.Location = New System.Drawing.Point(174, 341)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(29, 15)
        Me.Label43.TabIndex = 398
        Me.Label43.Text = "OT :"
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label44.Location = New System.Drawing.Point(108, 341)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(55, 15)
        Me.Label44.TabIndex = 397
        Me.Label44.Text = "WTLOS :"
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label45.Location = New System.Drawing.Point(18, 341)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(33, 15)
        Me.Label45.TabIndex = 396
        Me.Label45.Text = "RW :"
        'Label46
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label46.Location = New System.Drawing.Point(108, 297)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(40, 15)
        Me.Label46.TabIndex = 395
        Me.Label46.Text = "DRG :"
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label47.Location = New System.Drawing.Point(15, 297)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(41, 15)
        Me.Label47.TabIndex = 394
        Me.Label47.Text = "MDC :"
        'cmdDRG
        Me.cmdDRG.Image = My.Resources.Resources.btn_cal
        Me.cmdDRG.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDRG.Location = New System.Drawing.Point(351, 456)
        Me.cmdDRG.Name = "cmdDRG"
        Me.cmdDRG.Size = New System.Drawing.Size(75, 23)
        Me.cmdDRG.TabIndex = 393
        Me.cmdDRG.Text = "    หา DRG"
        Me.cmdDRG.UseVisualStyleBackColor = True
        'txtProc12
        Me.txtProc12.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtProc12.Location = New System.Drawing.Point(546, 215)
        Me.txtProc12.Name = "txtProc12"
        Me.txtProc12.Size = New System.Drawing.Size(50, 22)
        Me.txtProc12.TabIndex = 391
        Me.txtProc12.UseUpDownAsTab = True
        Me.txtProc12.value = CType(resources.GetObject("txtProc12.vaule"), Object)
        Me.txtProc12.Visible = False
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label31.Location = New System.Drawing.Point(543, 196)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(56, 16)
        Me.Label31.TabIndex = 379
        Me.Label31.Text = "Proc12 :"
        Me.Label31.Visible = False
        'txtSDx12
        Me.txtSDx12.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSDx12.Location = New System.Drawing.Point(546, 171)
        Me.txtSDx12.Name = "txtSDx12"
        Me.txtSDx12.Size = New System.Drawing.Size(50, 22)
        Me.txtSDx12.TabIndex = 367
        Me.txtSDx12.UseUpDownAsTab = True
        Me.txtSDx12.value = CType(resources.GetObject("txtSDx12.vaule"), Object)
        Me.txtSDx12.Visible = False
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(543, 152)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 16)
        Me.Label19.TabIndex = 355
        Me.Label19.Text = "SDx12 :"
        Me.Label19.Visible = False
        'DateDsc
        Me.DateDsc.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DateDsc.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.DateDsc.DropDownCalendar.Name = ""
        Me.DateDsc.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.DateDsc.DropDownCalendar.TabIndex = 0
        Me.DateDsc.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.DateDsc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DateDsc.IsNullDate = True
        Me.DateDsc.Location = New System.Drawing.Point(262, 119)
        Me.DateDsc.Name = "DateDsc"
        Me.DateDsc.ReadOnly = True
        Me.DateDsc.ShowNullButton = True
        Me.DateDsc.Size = New System.Drawing.Size(101, 22)
        Me.DateDsc.TabIndex = 343
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(137, 100)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(93, 16)
        Me.Label18.TabIndex = 342
        Me.Label18.Text = "วันที่เข้ารับบริการ :"
        'DateOfBirth
        Me.DateOfBirth.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DateOfBirth.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.DateOfBirth.DropDownCalendar.Name = ""
        Me.DateOfBirth.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.DateOfBirth.DropDownCalendar.TabIndex = 0
        Me.DateOfBirth.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.DateOfBirth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DateOfBirth.IsNullDate = True
        Me.DateOfBirth.Location = New System.Drawing.Point(12, 118)
        Me.DateOfBirth.Name = "DateOfBirth"
        Me.DateOfBirth.ReadOnly = True
        Me.DateOfBirth.ShowNullButton = True
        Me.DateOfBirth.Size = New System.Drawing.Size(119, 22)
        Me.DateOfBirth.TabIndex = 340
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 100)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 16)
        Me.Label16.TabIndex = 341
        Me.Label16.Text = "วันเกิด :"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(331, 79)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 13)
        Me.Label15.TabIndex = 339
        Me.Label15.Text = "(Days)"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(268, 79)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.TabIndex = 338
        Me.Label14.Text = "(Kgms)"
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(175, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(93, 13)
        Me.Label13.TabIndex = 337
        Me.Label13.Text = "(1,2,3,4,5,8 or 9)"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(126, 79)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 13)
        Me.Label12.TabIndex = 336
        Me.Label12.Text = "(1 or 2)"
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(68, 79)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 13)
        Me.Label11.TabIndex = 335
        Me.Label11.Text = "(Days)"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 334
        Me.Label5.Text = "(Years)"
        'txtManPdx
        Me.txtManPdx.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtManPdx.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtManPdx.Location = New System.Drawing.Point(422, 54)
        Me.txtManPdx.Name = "txtManPdx"
        Me.txtManPdx.ReadOnly = True
        Me.txtManPdx.Size = New System.Drawing.Size(69, 22)
        Me.txtManPdx.TabIndex = 333
        Me.txtManPdx.UseUpDownAsTab = True
        Me.txtManPdx.value = CType(resources.GetObject("txtManPdx.vaule"), Object)
        'txtLeave
        Me.txtLeave.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtLeave.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtLeave.Location = New System.Drawing.Point(355, 54)
        Me.txtLeave.Name = "txtLeave"
        Me.txtLeave.ReadOnly = True
        Me.txtLeave.Size = New System.Drawing.Size(45, 22)
        Me.txtLeave.TabIndex = 332
        Me.txtLeave.UseUpDownAsTab = True
        Me.txtLeave.value = CType(resources.GetObject("txtLeave.vaule"), Object)
        'txtManAdmwt
        Me.txtManAdmwt.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtManAdmwt.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtManAdmwt.Location = New System.Drawing.Point(268, 54)
        Me.txtManAdmwt.Name = "txtManAdmwt"
        Me.txtManAdmwt.ReadOnly = True
        Me.txtManAdmwt.Size = New System.Drawing.Size(60, 22)
        Me.txtManAdmwt.TabIndex = 331
        Me.txtManAdmwt.UseUpDownAsTab = True
        Me.txtManAdmwt.value = CType(resources.GetObject("txtManAdmwt.vaule"), Object)
        'txtManDischt
        Me.txtManDischt.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtManDischt.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtManDischt.Location = New System.Drawing.Point(177, 54)
        Me.txtManDischt.Name = "txtManDischt"
        Me.txtManDischt.ReadOnly = True
        Me.txtManDischt.Size = New System.Drawing.Size(57, 22)
        Me.txtManDischt.TabIndex = 330
        Me.txtManDischt.UseUpDownAsTab = True
        Me.txtManDischt.value = CType(resources.GetObject("txtManDischt.vaule"), Object)
        'txtManSex
        Me.txtManSex.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtManSex.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtManSex.Location = New System.Drawing.Point(129, 54)
        Me.txtManSex.Name = "txtManSex"
        Me.txtManSex.ReadOnly = True
        Me.txtManSex.Size = New System.Drawing.Size(43, 22)
        Me.txtManSex.TabIndex = 329
        Me.txtManSex.UseUpDownAsTab = True
        Me.txtManSex.value = CType(resources.GetObject("txtManSex.vaule"), Object)
        'txtManDate
        Me.txtManDate.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtManDate.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtManDate.Location = New System.Drawing.Point(68, 54)
        Me.txtManDate.Name = "txtManDate"
        Me.txtManDate.ReadOnly = True
        Me.txtManDate.Size = New System.Drawing.Size(55, 22)
        Me.txtManDate.TabIndex = 328
        Me.txtManDate.UseUpDownAsTab = True
        Me.txtManDate.value = CType(resources.GetObject("txtManDate.vaule"), Object)
        'txtManAge
        Me.txtManAge.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtManAge.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtManAge.Location = New System.Drawing.Point(13, 54)
        Me.txtManAge.Name = "txtManAge"
        Me.txtManAge.ReadOnly = True
        Me.txtManAge.Size = New System.Drawing.Size(49, 22)
        Me.txtManAge.TabIndex = 327
        Me.txtManAge.UseUpDownAsTab = True
        Me.txtManAge.value = CType(resources.GetObject("txtManAge.vaule"), Object)
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(422, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 16)
        Me.Label7.TabIndex = 326
        Me.Label7.Text = "Pdx :"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(339, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 16)
        Me.Label6.TabIndex = 325
        Me.Label6.Text = "Leave Day :"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(270, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 16)
        Me.Label2.TabIndex = 324
        Me.Label2.Text = "Adm Wt :"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(173, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 16)
        Me.Label4.TabIndex = 323
        Me.Label4.Text = "DiscType :"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(129, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 16)
        Me.Label8.TabIndex = 322
        Me.Label8.Text = "Sex :"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(68, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 16)
        Me.Label9.TabIndex = 321
        Me.Label9.Text = "Age-Day :"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 16)
        Me.Label10.TabIndex = 320
        Me.Label10.Text = "Age :"
        'dateAdmit
        Me.dateAdmit.BackColor = System.Drawing.SystemColors.ControlLight
        Me.dateAdmit.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.dateAdmit.DropDownCalendar.Name = ""
        Me.dateAdmit.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.dateAdmit.DropDownCalendar.TabIndex = 0
        Me.dateAdmit.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.dateAdmit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dateAdmit.IsNullDate = True
        Me.dateAdmit.Location = New System.Drawing.Point(140, 119)
        Me.dateAdmit.Name = "dateAdmit"
        Me.dateAdmit.ReadOnly = True
        Me.dateAdmit.ShowNullButton = True
        Me.dateAdmit.Size = New System.Drawing.Size(101, 22)
        Me.dateAdmit.TabIndex = 319
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(265, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 14)
        Me.Label3.TabIndex = 318
        Me.Label3.Text = "วันที่ออกจาก รพ. :"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 268)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 16)
        Me.Label1.TabIndex = 311
        Me.Label1.Text = "ผลการหา DRG"
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label52.Location = New System.Drawing.Point(12, 9)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(68, 16)
        Me.Label52.TabIndex = 310
        Me.Label52.Text = "ข้อมูลผู้ป่วย"
        'cmdClose
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(432, 456)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 306
        Me.cmdClose.Text = "ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        'frmCheckDRG_Person
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(527, 491)
        Me.Controls.Add(Me.PanelMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCheckDRG_Person"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "คำนวณ DRG รายคน"
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents dateAdmit As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtManDischt As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtManSex As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtManDate As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtManAge As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtManPdx As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtLeave As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtManAdmwt As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents DateOfBirth As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents DateDsc As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtSDx12 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtProc12 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents cmdDRG As System.Windows.Forms.Button
    Friend WithEvents txtAdjRW As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtOT As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtWTLOS As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtRW As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtDRG As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtMDC As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents SdxList As System.Windows.Forms.ListView
    Friend WithEvents ProcList As System.Windows.Forms.ListView
    Friend WithEvents Sdx As System.Windows.Forms.ColumnHeader
    Friend WithEvents Proc As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtWarning As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtError As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
End Class
