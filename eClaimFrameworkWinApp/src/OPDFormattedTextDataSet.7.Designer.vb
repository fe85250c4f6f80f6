Option Strict Off
Option Explicit On

Partial Public Class OPDFormattedTextDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub OPDFormattedTextRowChangeEventHandler(ByVal sender As Object, ByVal e As OPDFormattedTextRowChangeEvent)
    
    Partial Public Class OPDFormattedTextRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmmtdvisitNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.mmtdvisitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmmtdvisitNull()
            Me(Me.tableOPDFormattedText.mmtdvisitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmmtdcostNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.mmtdcostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmmtdcostNull()
            Me(Me.tableOPDFormattedText.mmtdcostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IshbotvisitNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.hbotvisitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SethbotvisitNull()
            Me(Me.tableOPDFormattedText.hbotvisitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IshbotcostNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.hbotcostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SethbotcostNull()
            Me(Me.tableOPDFormattedText.hbotcostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isform_codeNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.form_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setform_codeNull()
            Me(Me.tableOPDFormattedText.form_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isrun_noNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.run_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setrun_noNull()
            Me(Me.tableOPDFormattedText.run_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isyear_noNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.year_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setyear_noNull()
            Me(Me.tableOPDFormattedText.year_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isset_typeNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.set_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setset_typeNull()
            Me(Me.tableOPDFormattedText.set_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isrunning_noNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.running_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setrunning_noNull()
            Me(Me.tableOPDFormattedText.running_noColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class OPDFormattedTextRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As OPDFormattedTextRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As OPDFormattedTextRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As OPDFormattedTextRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class

Namespace OPDFormattedTextDataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class OPDFormattedTextTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.OleDb.OleDbDataAdapter
        
        Private _connection As Global.System.Data.OleDb.OleDbConnection
        
        Private _commandCollection() As Global.System.Data.OleDb.OleDbCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private ReadOnly Property Adapter() As Global.System.Data.OleDb.OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.OleDb.OleDbConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.OleDb.OleDbCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.OleDb.OleDbCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.OleDb.OleDbDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "OPDFormattedText"
            tableMapping.ColumnMappings.Add("claimno", "claimno")
            tableMapping.ColumnMappings.Add("hospmain", "hospmain")
            tableMapping.ColumnMappings.Add("hcode", "hcode")
            tableMapping.ColumnMappings.Add("hcode_acc", "hcode_acc")
            tableMapping.ColumnMappings.Add("cid", "cid")
            tableMapping.ColumnMappings.Add("datein", "datein")
            tableMapping.ColumnMappings.Add("dateexp", "dateexp")
            tableMapping.ColumnMappings.Add("inscl", "inscl")
            tableMapping.ColumnMappings.Add("refer_in", "refer_in")
            tableMapping.ColumnMappings.Add("refertype1", "refertype1")
            tableMapping.ColumnMappings.Add("titles", "titles")
            tableMapping.ColumnMappings.Add("name", "name")
            tableMapping.ColumnMappings.Add("person_id", "person_id")
            tableMapping.ColumnMappings.Add("age", "age")
            tableMapping.ColumnMappings.Add("sex", "sex")
            tableMapping.ColumnMappings.Add("occupa", "occupa")
            tableMapping.ColumnMappings.Add("hn", "hn")
            tableMapping.ColumnMappings.Add("los", "los")
            tableMapping.ColumnMappings.Add("dateadm", "dateadm")
            tableMapping.ColumnMappings.Add("datedsc", "datedsc")
            tableMapping.ColumnMappings.Add("warddsc", "warddsc")
            tableMapping.ColumnMappings.Add("pdx", "pdx")
            tableMapping.ColumnMappings.Add("sdx1", "sdx1")
            tableMapping.ColumnMappings.Add("sdxtype1", "sdxtype1")
            tableMapping.ColumnMappings.Add("sdx2", "sdx2")
            tableMapping.ColumnMappings.Add("sdxtype2", "sdxtype2")
            tableMapping.ColumnMappings.Add("sdx3", "sdx3")
            tableMapping.ColumnMappings.Add("sdxtype3", "sdxtype3")
            tableMapping.ColumnMappings.Add("sdx4", "sdx4")
            tableMapping.ColumnMappings.Add("sdxtype4", "sdxtype4")
            tableMapping.ColumnMappings.Add("sdx5", "sdx5")
            tableMapping.ColumnMappings.Add("sdxtype5", "sdxtype5")
            tableMapping.ColumnMappings.Add("sdx6", "sdx6")
            tableMapping.ColumnMappings.Add("sdxtype6", "sdxtype6")
            tableMapping.ColumnMappings.Add("sdx7", "sdx7")
            tableMapping.ColumnMappings.Add("sdxtype7", "sdxtype7")
            tableMapping.ColumnMappings.Add("sdx8", "sdx8")
            tableMapping.ColumnMappings.Add("sdxtype8", "sdxtype8")
            tableMapping.ColumnMappings.Add("sdx9", "sdx9")
            tableMapping.ColumnMappings.Add("sdxtype9", "sdxtype9")
            tableMapping.ColumnMappings.Add("sdx10", "sdx10")
            tableMapping.ColumnMappings.Add("sdxtype10", "sdxtype10")
            tableMapping.ColumnMappings.Add("sdx11", "sdx11")
            tableMapping.ColumnMappings.Add("sdxtype11", "sdxtype11")
            tableMapping.ColumnMappings.Add("sdx12", "sdx12")
            tableMapping.ColumnMappings.Add("sdxtype12", "sdxtype12")
            tableMapping.ColumnMappings.Add("drdx", "drdx")
            tableMapping.ColumnMappings.Add("proc1", "proc1")
            tableMapping.ColumnMappings.Add("proc2", "proc2")
            tableMapping.ColumnMappings.Add("proc3", "proc3")
            tableMapping.ColumnMappings.Add("proc4", "proc4")
            tableMapping.ColumnMappings.Add("proc5", "proc5")
            tableMapping.ColumnMappings.Add("proc6", "proc6")
            tableMapping.ColumnMappings.Add("proc7", "proc7")
            tableMapping.ColumnMappings.Add("proc8", "proc8")
            tableMapping.ColumnMappings.Add("proc9", "proc9")
            tableMapping.ColumnMappings.Add("proc10", "proc10")
            tableMapping.ColumnMappings.Add("proc11", "proc11")
            tableMapping.ColumnMappings.Add("proc12", "proc12")
            tableMapping.ColumnMappings.Add("drop_p", "drop_p")
            tableMapping.ColumnMappings.Add("dischs", "dischs")
            tableMapping.ColumnMappings.Add("discht", "discht")
            tableMapping.ColumnMappings.Add("refer_out", "refer_out")
            tableMapping.ColumnMappings.Add("refertype2", "refertype2")
            tableMapping.ColumnMappings.Add("labchrg", "labchrg")
            tableMapping.ColumnMappings.Add("xraychrg", "xraychrg")
            tableMapping.ColumnMappings.Add("diagchrg", "diagchrg")
            tableMapping.ColumnMappings.Add("operchrg", "operchrg")
            tableMapping.ColumnMappings.Add("anaesthchr", "anaesthchr")
            tableMapping.ColumnMappings.Add("organchrg", "organchrg")
            tableMapping.ColumnMappings.Add("chemochrg", "chemochrg")
            tableMapping.ColumnMappings.Add("radiochrg", "radiochrg")
            tableMapping.ColumnMappings.Add("drugchrg", "drugchrg")
            tableMapping.ColumnMappings.Add("rehabchrg", "rehabchrg")
            tableMapping.ColumnMappings.Add("therapychr", "therapychr")
            tableMapping.ColumnMappings.Add("icuchrg", "icuchrg")
            tableMapping.ColumnMappings.Add("roomchrg", "roomchrg")
            tableMapping.ColumnMappings.Add("icuvisit", "icuvisit")
            tableMapping.ColumnMappings.Add("roomvisit", "roomvisit")
            tableMapping.ColumnMappings.Add("hemovisit", "hemovisit")
            tableMapping.ColumnMappings.Add("hemocost", "hemocost")
            tableMapping.ColumnMappings.Add("peritovisi", "peritovisi")
            tableMapping.ColumnMappings.Add("peritocost", "peritocost")
            tableMapping.ColumnMappings.Add("hemochrg", "hemochrg")
            tableMapping.ColumnMappings.Add("chemo_chrg", "chemo_chrg")
            tableMapping.ColumnMappings.Add("opheartchr", "opheartchr")
            tableMapping.ColumnMappings.Add("craniocont", "craniocont")
            tableMapping.ColumnMappings.Add("craniochrg", "craniochrg")
            tableMapping.ColumnMappings.Add("bypasschrg", "bypasschrg")
            tableMapping.ColumnMappings.Add("percutaneo", "percutaneo")
            tableMapping.ColumnMappings.Add("cryptochrg", "cryptochrg")
            tableMapping.ColumnMappings.Add("balloonchr", "balloonchr")
            tableMapping.ColumnMappings.Add("bloodvesse", "bloodvesse")
            tableMapping.ColumnMappings.Add("choice1", "choice1")
            tableMapping.ColumnMappings.Add("ninstru1", "ninstru1")
            tableMapping.ColumnMappings.Add("instruco1", "instruco1")
            tableMapping.ColumnMappings.Add("choice2", "choice2")
            tableMapping.ColumnMappings.Add("ninstru2", "ninstru2")
            tableMapping.ColumnMappings.Add("instruco2", "instruco2")
            tableMapping.ColumnMappings.Add("choice3", "choice3")
            tableMapping.ColumnMappings.Add("ninstru3", "ninstru3")
            tableMapping.ColumnMappings.Add("instruco3", "instruco3")
            tableMapping.ColumnMappings.Add("choice4", "choice4")
            tableMapping.ColumnMappings.Add("ninstru4", "ninstru4")
            tableMapping.ColumnMappings.Add("instruco4", "instruco4")
            tableMapping.ColumnMappings.Add("choice5", "choice5")
            tableMapping.ColumnMappings.Add("ninstru5", "ninstru5")
            tableMapping.ColumnMappings.Add("instruco5", "instruco5")
            tableMapping.ColumnMappings.Add("choice6", "choice6")
            tableMapping.ColumnMappings.Add("ninstru6", "ninstru6")
            tableMapping.ColumnMappings.Add("instruco6", "instruco6")
            tableMapping.ColumnMappings.Add("choice7", "choice7")
            tableMapping.ColumnMappings.Add("ninstru7", "ninstru7")
            tableMapping.ColumnMappings.Add("instruco7", "instruco7")
            tableMapping.ColumnMappings.Add("choice8", "choice8")
            tableMapping.ColumnMappings.Add("ninstru8", "ninstru8")
            tableMapping.ColumnMappings.Add("instruco8", "instruco8")
            tableMapping.ColumnMappings.Add("choice9", "choice9")
            tableMapping.ColumnMappings.Add("ninstru9", "ninstru9")
            tableMapping.ColumnMappings.Add("instruco9", "instruco9")
            tableMapping.ColumnMappings.Add("choice10", "choice10")
            tableMapping.ColumnMappings.Add("ninstru10", "ninstru10")
            tableMapping.ColumnMappings.Add("instruco10", "instruco10")
            tableMapping.ColumnMappings.Add("instru1inc", "instru1inc")
            tableMapping.ColumnMappings.Add("otherdesc", "otherdesc")
            tableMapping.ColumnMappings.Add("otherchrg", "otherchrg")
            tableMapping.ColumnMappings.Add("totalchrg", "totalchrg")
            tableMapping.ColumnMappings.Add("emercost", "emercost")
            tableMapping.ColumnMappings.Add("emertype", "emertype")
            tableMapping.ColumnMappings.Add("emertreat", "emertreat")
            tableMapping.ColumnMappings.Add("emercause", "emercause")
            tableMapping.ColumnMappings.Add("transchrg", "transchrg")
            tableMapping.ColumnMappings.Add("claimcode", "claimcode")
            tableMapping.ColumnMappings.Add("hosp_prov", "hosp_prov")
            tableMapping.ColumnMappings.Add("notes", "notes")
            tableMapping.ColumnMappings.Add("surename", "surename")
            tableMapping.ColumnMappings.Add("referincau", "referincau")
            tableMapping.ColumnMappings.Add("referoutca", "referoutca")
            tableMapping.ColumnMappings.Add("aenotes", "aenotes")
            tableMapping.ColumnMappings.Add("send", "send")
            tableMapping.ColumnMappings.Add("car_act", "car_act")
            tableMapping.ColumnMappings.Add("distant", "distant")
            tableMapping.ColumnMappings.Add("dob", "dob")
            tableMapping.ColumnMappings.Add("weight", "weight")
            tableMapping.ColumnMappings.Add("special1", "special1")
            tableMapping.ColumnMappings.Add("projcode", "projcode")
            tableMapping.ColumnMappings.Add("timeadm", "timeadm")
            tableMapping.ColumnMappings.Add("pp", "pp")
            tableMapping.ColumnMappings.Add("cmvtype", "cmvtype")
            tableMapping.ColumnMappings.Add("special2", "special2")
            tableMapping.ColumnMappings.Add("transchrg2", "transchrg2")
            tableMapping.ColumnMappings.Add("transchrg3", "transchrg3")
            tableMapping.ColumnMappings.Add("mmtdvisit", "mmtdvisit")
            tableMapping.ColumnMappings.Add("mmtdcost", "mmtdcost")
            tableMapping.ColumnMappings.Add("hbotvisit", "hbotvisit")
            tableMapping.ColumnMappings.Add("hbotcost", "hbotcost")
            tableMapping.ColumnMappings.Add("form_code", "form_code")
            tableMapping.ColumnMappings.Add("run_no", "run_no")
            tableMapping.ColumnMappings.Add("year_no", "year_no")
            tableMapping.ColumnMappings.Add("set_type", "set_type")
            tableMapping.ColumnMappings.Add("running_no", "running_no")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.OleDb.OleDbConnection()
            Me._connection.ConnectionString = My.MySettings.Default.ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.OleDb.OleDbCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.OleDb.OleDbCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT `claimno`, `hospmain`, `hcode`, `hcode_acc`, `cid`, `datein`, `dateexp`, `"& _ 
                "inscl`, `refer_in`, `refertype1`, `titles`, `name`, `person_id`, `age`, `sex`, `o"& _ 
                "ccupa`, `hn`, `los`, `dateadm`, `datedsc`, `warddsc`, `pdx`, `sdx1`, `sdxtype1`, "& _ 
                "`sdx2`, `sdxtype2`, `sdx3`, `sdxtype3`, `sdx4`, `sdxtype4`, `sdx5`, `sdxtype5`, `"& _ 
                "sdx6`, `sdxtype6`, `sdx7`, `sdxtype7`, `sdx8`, `sdxtype8`, `sdx9`, `sdxtype9`, `s"& _ 
                "dx10`, `sdxtype10`, `sdx11`, `sdxtype11`, `sdx12`, `sdxtype12`, `drdx`, `proc1`, "& _ 
                "`proc2`, `proc3`, `proc4`, `proc5`, `proc6`, `proc7`, `proc8`, `proc9`, `proc10`"& _ 
                ", `proc11`, `proc12`, `drop_p`, `dischs`, `discht`, `refer_out`, `refertype2`, `l"& _ 
                "abchrg`, `xraychrg`, `diagchrg`, `operchrg`, `anaesthchr`, `organchrg`, `chemoch"& _ 
                "rg`, `radiochrg`, `drugchrg`, `rehabchrg`, `therapychr`, `icuchrg`, `roomchrg`, `"& _ 
                "icuvisit`, `roomvisit`, `hemovisit`, `hemocost`, `peritovisi`, `peritocost`, `hem"& _ 
                "ochrg`, `chemo_chrg`, `opheartchr`, `craniocont`, `craniochrg`, `bypasschrg`, `pe"& _ 
                "rcutaneo`, `cryptochrg`, `balloonchr`, `bloodvesse`, `choice1`, `ninstru1`, `inst"& _ 
                "ruco1`, `choice2`, `ninstru2`, `instruco2`, `choice3`, `ninstru3`, `instruco3`, `"& _ 
                "choice4`, `ninstru4`, `instruco4`, `choice5`, `ninstru5`, `instruco5`, `choice6`,"& _ 
                " `ninstru6`, `instruco6`, `choice7`, `ninstru7`, `instruco7`, `choice8`, `ninstru"& _ 
                "8`, `instruco8`, `choice9`, `ninstru9`, `instruco9`, `choice10`, `ninstru10`, `in"& _ 
                "struco10`, `instru1inc`, `otherdesc`, `otherchrg`, `totalchrg`, `emercost`, `eme"& _ 
                "rtype`, `emertreat`, `emercause`, `transchrg`, `claimcode`, `hosp_prov`, `notes`,"& _ 
                " `surename`, `referincau`, `referoutca`, `aenotes`, `send`, `car_act`, `distant`,"& _ 
                " `dob`, `weight`, `special1`, `projcode`, `timeadm`, `pp`, `cmvtype`, `special2`"& _ 
                ", `transchrg2`, `transchrg3`, `mmtdvisit`, `mmtdcost`, `hbotvisit`, `hbotcost`, `"& _ 
                "form_code`, `run_no`, `year_no`, `set_type`, `running_no` FROM `114811023`"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As OPDFormattedTextDataSet.OPDFormattedTextDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As OPDFormattedTextDataSet.OPDFormattedTextDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As OPDFormattedTextDataSet.OPDFormattedTextDataTable = New OPDFormattedTextDataSet.OPDFormattedTextDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
