Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("OPDFormattedTextDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class OPDFormattedTextDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableOPDFormattedText As OPDFormattedTextDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("OPDFormattedText")) Is Nothing) Then
                MyBase.Tables.Add(New OPDFormattedTextDataTable(ds.Tables("OPDFormattedText")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OPDFormattedText() As OPDFormattedTextDataTable
        Get
            Return Me.tableOPDFormattedText
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As OPDFormattedTextDataSet = CType(MyBase.Clone,OPDFormattedTextDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("OPDFormattedText")) Is Nothing) Then
                MyBase.Tables.Add(New OPDFormattedTextDataTable(ds.Tables("OPDFormattedText")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableOPDFormattedText = CType(MyBase.Tables("OPDFormattedText"),OPDFormattedTextDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOPDFormattedText) Is Nothing) Then
                Me.tableOPDFormattedText.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "OPDFormattedTextDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/OPDFormattedTextDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableOPDFormattedText = New OPDFormattedTextDataTable()
        MyBase.Tables.Add(Me.tableOPDFormattedText)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeOPDFormattedText() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As OPDFormattedTextDataSet = New OPDFormattedTextDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class OPDFormattedTextDataTable
        Inherits Global.System.Data.TypedTableBase(Of OPDFormattedTextRow)
        
        Private columnclaimno As Global.System.Data.DataColumn
        
        Private columnhospmain As Global.System.Data.DataColumn
        
        Private columnhcode As Global.System.Data.DataColumn
        
        Private columnhcode_acc As Global.System.Data.DataColumn
        
        Private columncid As Global.System.Data.DataColumn
        
        Private columndatein As Global.System.Data.DataColumn
        
        Private columndateexp As Global.System.Data.DataColumn
        
        Private columninscl As Global.System.Data.DataColumn
        
        Private columnrefer_in As Global.System.Data.DataColumn
        
        Private columnrefertype1 As Global.System.Data.DataColumn
        
        Private columntitles As Global.System.Data.DataColumn
        
        Private columnname As Global.System.Data.DataColumn
        
        Private columnperson_id As Global.System.Data.DataColumn
        
        Private columnage As Global.System.Data.DataColumn
        
        Private columnsex As Global.System.Data.DataColumn
        
        Private columnoccupa As Global.System.Data.DataColumn
        
        Private columnhn As Global.System.Data.DataColumn
        
        Private columnlos As Global.System.Data.DataColumn
        
        Private columndateadm As Global.System.Data.DataColumn
        
        Private columndatedsc As Global.System.Data.DataColumn
        
        Private columnwarddsc As Global.System.Data.DataColumn
        
        Private columnpdx As Global.System.Data.DataColumn
        
        Private columnsdx1 As Global.System.Data.DataColumn
        
        Private columnsdxtype1 As Global.System.Data.DataColumn
        
        Private columnsdx2 As Global.System.Data.DataColumn
        
        Private columnsdxtype2 As Global.System.Data.DataColumn
        
        Private columnsdx3 As Global.System.Data.DataColumn
        
        Private columnsdxtype3 As Global.System.Data.DataColumn
        
        Private columnsdx4 As Global.System.Data.DataColumn
        
        Private columnsdxtype4 As Global.System.Data.DataColumn
        
        Private columnsdx5 As Global.System.Data.DataColumn
        
        Private columnsdxtype5 As Global.System.Data.DataColumn
        
        Private columnsdx6 As Global.System.Data.DataColumn
        
        Private columnsdxtype6 As Global.System.Data.DataColumn
        
        Private columnsdx7 As Global.System.Data.DataColumn
        
        Private columnsdxtype7 As Global.System.Data.DataColumn
        
        Private columnsdx8 As Global.System.Data.DataColumn
        
        Private columnsdxtype8 As Global.System.Data.DataColumn
        
        Private columnsdx9 As Global.System.Data.DataColumn
        
        Private columnsdxtype9 As Global.System.Data.DataColumn
        
        Private columnsdx10 As Global.System.Data.DataColumn
        
        Private columnsdxtype10 As Global.System.Data.DataColumn
        
        Private columnsdx11 As Global.System.Data.DataColumn
        
        Private columnsdxtype11 As Global.System.Data.DataColumn
        
        Private columnsdx12 As Global.System.Data.DataColumn
        
        Private columnsdxtype12 As Global.System.Data.DataColumn
        
        Private columndrdx As Global.System.Data.DataColumn
        
        Private columnproc1 As Global.System.Data.DataColumn
        
        Private columnproc2 As Global.System.Data.DataColumn
        
        Private columnproc3 As Global.System.Data.DataColumn
        
        Private columnproc4 As Global.System.Data.DataColumn
        
        Private columnproc5 As Global.System.Data.DataColumn
        
        Private columnproc6 As Global.System.Data.DataColumn
        
        Private columnproc7 As Global.System.Data.DataColumn
        
        Private columnproc8 As Global.System.Data.DataColumn
        
        Private columnproc9 As Global.System.Data.DataColumn
        
        Private columnproc10 As Global.System.Data.DataColumn
        
        Private columnproc11 As Global.System.Data.DataColumn
        
        Private columnproc12 As Global.System.Data.DataColumn
        
        Private columndrop_p As Global.System.Data.DataColumn
        
        Private columndischs As Global.System.Data.DataColumn
        
        Private columndischt As Global.System.Data.DataColumn
        
        Private columnrefer_out As Global.System.Data.DataColumn
        
        Private columnrefertype2 As Global.System.Data.DataColumn
        
        Private columnlabchrg As Global.System.Data.DataColumn
        
        Private columnxraychrg As Global.System.Data.DataColumn
        
        Private columndiagchrg As Global.System.Data.DataColumn
        
        Private columnoperchrg As Global.System.Data.DataColumn
        
        Private columnanaesthchr As Global.System.Data.DataColumn
        
        Private columnorganchrg As Global.System.Data.DataColumn
        
        Private columnchemochrg As Global.System.Data.DataColumn
        
        Private columnradiochrg As Global.System.Data.DataColumn
        
        Private columndrugchrg As Global.System.Data.DataColumn
        
        Private columnrehabchrg As Global.System.Data.DataColumn
        
        Private columntherapychr As Global.System.Data.DataColumn
        
        Private columnicuchrg As Global.System.Data.DataColumn
        
        Private columnroomchrg As Global.System.Data.DataColumn
        
        Private columnicuvisit As Global.System.Data.DataColumn
        
        Private columnroomvisit As Global.System.Data.DataColumn
        
        Private columnhemovisit As Global.System.Data.DataColumn
        
        Private columnhemocost As Global.System.Data.DataColumn
        
        Private columnperitovisi As Global.System.Data.DataColumn
        
        Private columnperitocost As Global.System.Data.DataColumn
        
        Private columnhemochrg As Global.System.Data.DataColumn
        
        Private columnchemo_chrg As Global.System.Data.DataColumn
        
        Private columnopheartchr As Global.System.Data.DataColumn
        
        Private columncraniocont As Global.System.Data.DataColumn
        
        Private columncraniochrg As Global.System.Data.DataColumn
        
        Private columnbypasschrg As Global.System.Data.DataColumn
        
        Private columnpercutaneo As Global.System.Data.DataColumn
        
        Private columncryptochrg As Global.System.Data.DataColumn
        
        Private columnballoonchr As Global.System.Data.DataColumn
        
        Private columnbloodvesse As Global.System.Data.DataColumn
        
        Private columnchoice1 As Global.System.Data.DataColumn
        
        Private columnninstru1 As Global.System.Data.DataColumn
        
        Private columninstruco1 As Global.System.Data.DataColumn
        
        Private columnchoice2 As Global.System.Data.DataColumn
        
        Private columnninstru2 As Global.System.Data.DataColumn
        
        Private columninstruco2 As Global.System.Data.DataColumn
        
        Private columnchoice3 As Global.System.Data.DataColumn
        
        Private columnninstru3 As Global.System.Data.DataColumn
        
        Private columninstruco3 As Global.System.Data.DataColumn
        
        Private columnchoice4 As Global.System.Data.DataColumn
        
        Private columnninstru4 As Global.System.Data.DataColumn
        
        Private columninstruco4 As Global.System.Data.DataColumn
        
        Private columnchoice5 As Global.System.Data.DataColumn
        
        Private columnninstru5 As Global.System.Data.DataColumn
        
        Private columninstruco5 As Global.System.Data.DataColumn
        
        Private columnchoice6 As Global.System.Data.DataColumn
        
        Private columnninstru6 As Global.System.Data.DataColumn
        
        Private columninstruco6 As Global.System.Data.DataColumn
        
        Private columnchoice7 As Global.System.Data.DataColumn
        
        Private columnninstru7 As Global.System.Data.DataColumn
        
        Private columninstruco7 As Global.System.Data.DataColumn
        
        Private columnchoice8 As Global.System.Data.DataColumn
        
        Private columnninstru8 As Global.System.Data.DataColumn
        
        Private columninstruco8 As Global.System.Data.DataColumn
        
        Private columnchoice9 As Global.System.Data.DataColumn
        
        Private columnninstru9 As Global.System.Data.DataColumn
        
        Private columninstruco9 As Global.System.Data.DataColumn
        
        Private columnchoice10 As Global.System.Data.DataColumn
        
        Private columnninstru10 As Global.System.Data.DataColumn
        
        Private columninstruco10 As Global.System.Data.DataColumn
        
        Private columninstru1inc As Global.System.Data.DataColumn
        
        Private columnotherdesc As Global.System.Data.DataColumn
        
        Private columnotherchrg As Global.System.Data.DataColumn
        
        Private columntotalchrg As Global.System.Data.DataColumn
        
        Private columnemercost As Global.System.Data.DataColumn
        
        Private columnemertype As Global.System.Data.DataColumn
        
        Private columnemertreat As Global.System.Data.DataColumn
        
        Private columnemercause As Global.System.Data.DataColumn
        
        Private columntranschrg As Global.System.Data.DataColumn
        
        Private columnclaimcode As Global.System.Data.DataColumn
        
        Private columnhosp_prov As Global.System.Data.DataColumn
        
        Private columnnotes As Global.System.Data.DataColumn
        
        Private columnsurename As Global.System.Data.DataColumn
        
        Private columnreferincau As Global.System.Data.DataColumn
        
        Private columnreferoutca As Global.System.Data.DataColumn
        
        Private columnaenotes As Global.System.Data.DataColumn
        
        Private columnsend As Global.System.Data.DataColumn
        
        Private columncar_act As Global.System.Data.DataColumn
        
        Private columndistant As Global.System.Data.DataColumn
        
        Private columndob As Global.System.Data.DataColumn
        
        Private columnweight As Global.System.Data.DataColumn
        
        Private columnspecial1 As Global.System.Data.DataColumn
        
        Private columnprojcode As Global.System.Data.DataColumn
        
        Private columntimeadm As Global.System.Data.DataColumn
        
        Private columnpp As Global.System.Data.DataColumn
        
        Private columncmvtype As Global.System.Data.DataColumn
        
        Private columnspecial2 As Global.System.Data.DataColumn
        
        Private columntranschrg2 As Global.System.Data.DataColumn
        
        Private columntranschrg3 As Global.System.Data.DataColumn
        
        Private columnmmtdvisit As Global.System.Data.DataColumn
        
        Private columnmmtdcost As Global.System.Data.DataColumn
        
        Private columnhbotvisit As Global.System.Data.DataColumn
        
        Private columnhbotcost As Global.System.Data.DataColumn
        
        Private columnform_code As Global.System.Data.DataColumn
        
        Private columnrun_no As Global.System.Data.DataColumn
        
        Private columnyear_no As Global.System.Data.DataColumn
        
        Private columnset_type As Global.System.Data.DataColumn
        
        Private columnrunning_no As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "OPDFormattedText"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property claimnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclaimno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hospmainColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhospmain
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hcodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhcode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hcode_accColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhcode_acc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property cidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dateinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndatein
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dateexpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateexp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property insclColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninscl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property refer_inColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrefer_in
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property refertype1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnrefertype1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property titlesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntitles
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property person_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnperson_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsex
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property occupaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnoccupa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property losColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dateadmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateadm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property datedscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndatedsc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property warddscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnwarddsc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pdxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpdx
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdx1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdx1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdxtype1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdxtype1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdx2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdx2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdxtype2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdxtype2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdx3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdx3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdxtype3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdxtype3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdx4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdx4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdxtype4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdxtype4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdx5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdx5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdxtype5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdxtype5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdx6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdx6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdxtype6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdxtype6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdx7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdx7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdxtype7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdxtype7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdx8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdx8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdxtype8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdxtype8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdx9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdx9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdxtype9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdxtype9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdx10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdx10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdxtype10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdxtype10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdx11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdx11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdxtype11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdxtype11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdx12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdx12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdxtype12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdxtype12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property drdxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndrdx
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property proc1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnproc1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property proc2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnproc2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property proc3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnproc3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property proc4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnproc4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property proc5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnproc5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property proc6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnproc6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property proc7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnproc7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property proc8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnproc8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property proc9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnproc9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property proc10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnproc10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property proc11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnproc11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property proc12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnproc12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property drop_pColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndrop_p
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dischsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndischs
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dischtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndischt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property refer_outColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrefer_out
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property refertype2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnrefertype2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property labchrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlabchrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property xraychrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnxraychrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property diagchrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndiagchrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property operchrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnoperchrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property anaesthchrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnanaesthchr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property organchrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnorganchrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property chemochrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchemochrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property radiochrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnradiochrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property drugchrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndrugchrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property rehabchrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrehabchrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property therapychrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntherapychr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property icuchrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnicuchrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property roomchrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnroomchrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property icuvisitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnicuvisit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property roomvisitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnroomvisit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hemovisitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhemovisit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hemocostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhemocost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property peritovisiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnperitovisi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property peritocostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnperitocost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hemochrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhemochrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property chemo_chrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchemo_chrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property opheartchrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnopheartchr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property craniocontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncraniocont
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property craniochrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncraniochrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property bypasschrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbypasschrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property percutaneoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpercutaneo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property cryptochrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncryptochrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property balloonchrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnballoonchr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property bloodvesseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbloodvesse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property choice1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnchoice1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ninstru1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnninstru1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property instruco1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columninstruco1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property choice2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnchoice2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ninstru2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnninstru2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property instruco2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columninstruco2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property choice3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnchoice3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ninstru3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnninstru3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property instruco3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columninstruco3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property choice4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnchoice4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ninstru4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnninstru4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property instruco4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columninstruco4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property choice5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnchoice5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ninstru5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnninstru5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property instruco5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columninstruco5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property choice6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnchoice6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ninstru6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnninstru6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property instruco6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columninstruco6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property choice7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnchoice7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ninstru7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnninstru7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property instruco7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columninstruco7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property choice8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnchoice8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ninstru8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnninstru8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property instruco8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columninstruco8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property choice9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnchoice9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ninstru9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnninstru9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property instruco9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columninstruco9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property choice10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnchoice10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ninstru10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnninstru10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property instruco10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columninstruco10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property instru1incColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninstru1inc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property otherdescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnotherdesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property otherchrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnotherchrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property totalchrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotalchrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property emercostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemercost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property emertypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemertype
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property emertreatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemertreat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property emercauseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemercause
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property transchrgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntranschrg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property claimcodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclaimcode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hosp_provColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhosp_prov
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property notesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property surenameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsurename
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property referincauColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreferincau
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property referoutcaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreferoutca
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property aenotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaenotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sendColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsend
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property car_actColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncar_act
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property distantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndistant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dobColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndob
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property weightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnweight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property special1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnspecial1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property projcodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprojcode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property timeadmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntimeadm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ppColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property cmvtypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncmvtype
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property special2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnspecial2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property transchrg2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntranschrg2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property transchrg3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntranschrg3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property mmtdvisitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmmtdvisit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property mmtdcostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmmtdcost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hbotvisitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhbotvisit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hbotcostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhbotcost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property form_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnform_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property run_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrun_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property year_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnyear_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property set_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnset_type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property running_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrunning_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As OPDFormattedTextRow
            Get
                Return CType(Me.Rows(index),OPDFormattedTextRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event OPDFormattedTextRowChanging As OPDFormattedTextRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event OPDFormattedTextRowChanged As OPDFormattedTextRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event OPDFormattedTextRowDeleting As OPDFormattedTextRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event OPDFormattedTextRowDeleted As OPDFormattedTextRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddOPDFormattedTextRow(ByVal row As OPDFormattedTextRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddOPDFormattedTextRow( _
                    ByVal claimno As String,  _
                    ByVal hospmain As String,  _
                    ByVal hcode As String,  _
                    ByVal hcode_acc As String,  _
                    ByVal cid As String,  _
                    ByVal datein As Date,  _
                    ByVal dateexp As Date,  _
                    ByVal inscl As String,  _
                    ByVal refer_in As String,  _
                    ByVal refertype1 As String,  _
                    ByVal titles As String,  _
                    ByVal name As String,  _
                    ByVal person_id As String,  _
                    ByVal age As Decimal,  _
                    ByVal sex As String,  _
                    ByVal occupa As String,  _
                    ByVal hn As String,  _
                    ByVal los As Decimal,  _
                    ByVal dateadm As Date,  _
                    ByVal datedsc As Date,  _
                    ByVal warddsc As String,  _
                    ByVal pdx As String,  _
                    ByVal sdx1 As String,  _
                    ByVal sdxtype1 As String,  _
                    ByVal sdx2 As String,  _
                    ByVal sdxtype2 As String,  _
                    ByVal sdx3 As String,  _
                    ByVal sdxtype3 As String,  _
                    ByVal sdx4 As String,  _
                    ByVal sdxtype4 As String,  _
                    ByVal sdx5 As String,  _
                    ByVal sdxtype5 As String,  _
                    ByVal sdx6 As String,  _
                    ByVal sdxtype6 As String,  _
                    ByVal sdx7 As String,  _
                    ByVal sdxtype7 As String,  _
                    ByVal sdx8 As String,  _
                    ByVal sdxtype8 As String,  _
                    ByVal sdx9 As String,  _
                    ByVal sdxtype9 As String,  _
                    ByVal sdx10 As String,  _
                    ByVal sdxtype10 As String,  _
                    ByVal sdx11 As String,  _
                    ByVal sdxtype11 As String,  _
                    ByVal sdx12 As String,  _
                    ByVal sdxtype12 As String,  _
                    ByVal drdx As String,  _
                    ByVal proc1 As String,  _
                    ByVal proc2 As String,  _
                    ByVal proc3 As String,  _
                    ByVal proc4 As String,  _
                    ByVal proc5 As String,  _
                    ByVal proc6 As String,  _
                    ByVal proc7 As String,  _
                    ByVal proc8 As String,  _
                    ByVal proc9 As String,  _
                    ByVal proc10 As String,  _
                    ByVal proc11 As String,  _
                    ByVal proc12 As String,  _
                    ByVal drop_p As String,  _
                    ByVal dischs As String,  _
                    ByVal discht As String,  _
                    ByVal refer_out As String,  _
                    ByVal refertype2 As String,  _
                    ByVal labchrg As Decimal,  _
                    ByVal xraychrg As Decimal,  _
                    ByVal diagchrg As Decimal,  _
                    ByVal operchrg As Decimal,  _
                    ByVal anaesthchr As Decimal,  _
                    ByVal organchrg As Decimal,  _
                    ByVal chemochrg As Decimal,  _
                    ByVal radiochrg As Decimal,  _
                    ByVal drugchrg As Decimal,  _
                    ByVal rehabchrg As Decimal,  _
                    ByVal therapychr As Decimal,  _
                    ByVal icuchrg As Decimal,  _
                    ByVal roomchrg As Decimal,  _
                    ByVal icuvisit As Decimal,  _
                    ByVal roomvisit As Decimal,  _
                    ByVal hemovisit As Decimal,  _
                    ByVal hemocost As Decimal,  _
                    ByVal peritovisi As Decimal,  _
                    ByVal peritocost As Decimal,  _
                    ByVal hemochrg As Decimal,  _
                    ByVal chemo_chrg As Decimal,  _
                    ByVal opheartchr As Decimal,  _
                    ByVal craniocont As String,  _
                    ByVal craniochrg As Decimal,  _
                    ByVal bypasschrg As Decimal,  _
                    ByVal percutaneo As Decimal,  _
                    ByVal cryptochrg As Decimal,  _
                    ByVal balloonchr As Decimal,  _
                    ByVal bloodvesse As Decimal,  _
                    ByVal choice1 As String,  _
                    ByVal ninstru1 As Decimal,  _
                    ByVal instruco1 As Decimal,  _
                    ByVal choice2 As String,  _
                    ByVal ninstru2 As Decimal,  _
                    ByVal instruco2 As Decimal,  _
                    ByVal choice3 As String,  _
                    ByVal ninstru3 As Decimal,  _
                    ByVal instruco3 As Decimal,  _
                    ByVal choice4 As String,  _
                    ByVal ninstru4 As Decimal,  _
                    ByVal instruco4 As Decimal,  _
                    ByVal choice5 As String,  _
                    ByVal ninstru5 As Decimal,  _
                    ByVal instruco5 As Decimal,  _
                    ByVal choice6 As String,  _
                    ByVal ninstru6 As Decimal,  _
                    ByVal instruco6 As Decimal,  _
                    ByVal choice7 As String,  _
                    ByVal ninstru7 As Decimal,  _
                    ByVal instruco7 As Decimal,  _
                    ByVal choice8 As String,  _
                    ByVal ninstru8 As Decimal,  _
                    ByVal instruco8 As Decimal,  _
                    ByVal choice9 As String,  _
                    ByVal ninstru9 As Decimal,  _
                    ByVal instruco9 As Decimal,  _
                    ByVal choice10 As String,  _
                    ByVal ninstru10 As Decimal,  _
                    ByVal instruco10 As Decimal,  _
                    ByVal instru1inc As Decimal,  _
                    ByVal otherdesc As String,  _
                    ByVal otherchrg As Decimal,  _
                    ByVal totalchrg As Decimal,  _
                    ByVal emercost As Decimal,  _
                    ByVal emertype As String,  _
                    ByVal emertreat As String,  _
                    ByVal emercause As String,  _
                    ByVal transchrg As Decimal,  _
                    ByVal claimcode As String,  _
                    ByVal hosp_prov As String,  _
                    ByVal notes As String,  _
                    ByVal surename As String,  _
                    ByVal referincau As String,  _
                    ByVal referoutca As String,  _
                    ByVal aenotes As String,  _
                    ByVal send As Decimal,  _
                    ByVal car_act As Decimal,  _
                    ByVal distant As Decimal,  _
                    ByVal dob As Date,  _
                    ByVal weight As Decimal,  _
                    ByVal special1 As Decimal,  _
                    ByVal projcode As String,  _
                    ByVal timeadm As String,  _
                    ByVal pp As String,  _
                    ByVal cmvtype As Decimal,  _
                    ByVal special2 As Decimal,  _
                    ByVal transchrg2 As Decimal,  _
                    ByVal transchrg3 As Decimal,  _
                    ByVal mmtdvisit As Decimal,  _
                    ByVal mmtdcost As Decimal,  _
                    ByVal hbotvisit As Decimal,  _
                    ByVal hbotcost As Decimal,  _
                    ByVal form_code As String,  _
                    ByVal run_no As Decimal,  _
                    ByVal year_no As Decimal,  _
                    ByVal set_type As String,  _
                    ByVal running_no As Decimal) As OPDFormattedTextRow
            Dim rowOPDFormattedTextRow As OPDFormattedTextRow = CType(Me.NewRow,OPDFormattedTextRow)
            Dim columnValuesArray() As Object = New Object() {claimno, hospmain, hcode, hcode_acc, cid, datein, dateexp, inscl, refer_in, refertype1, titles, name, person_id, age, sex, occupa, hn, los, dateadm, datedsc, warddsc, pdx, sdx1, sdxtype1, sdx2, sdxtype2, sdx3, sdxtype3, sdx4, sdxtype4, sdx5, sdxtype5, sdx6, sdxtype6, sdx7, sdxtype7, sdx8, sdxtype8, sdx9, sdxtype9, sdx10, sdxtype10, sdx11, sdxtype11, sdx12, sdxtype12, drdx, proc1, proc2, proc3, proc4, proc5, proc6, proc7, proc8, proc9, proc10, proc11, proc12, drop_p, dischs, discht, refer_out, refertype2, labchrg, xraychrg, diagchrg, operchrg, anaesthchr, organchrg, chemochrg, radiochrg, drugchrg, rehabchrg, therapychr, icuchrg, roomchrg, icuvisit, roomvisit, hemovisit, hemocost, peritovisi, peritocost, hemochrg, chemo_chrg, opheartchr, craniocont, craniochrg, bypasschrg, percutaneo, cryptochrg, balloonchr, bloodvesse, choice1, ninstru1, instruco1, choice2, ninstru2, instruco2, choice3, ninstru3, instruco3, choice4, ninstru4, instruco4, choice5, ninstru5, instruco5, choice6, ninstru6, instruco6, choice7, ninstru7, instruco7, choice8, ninstru8, instruco8, choice9, ninstru9, instruco9, choice10, ninstru10, instruco10, instru1inc, otherdesc, otherchrg, totalchrg, emercost, emertype, emertreat, emercause, transchrg, claimcode, hosp_prov, notes, surename, referincau, referoutca, aenotes, send, car_act, distant, dob, weight, special1, projcode, timeadm, pp, cmvtype, special2, transchrg2, transchrg3, mmtdvisit, mmtdcost, hbotvisit, hbotcost, form_code, run_no, year_no, set_type, running_no}
            rowOPDFormattedTextRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOPDFormattedTextRow)
            Return rowOPDFormattedTextRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OPDFormattedTextDataTable = CType(MyBase.Clone,OPDFormattedTextDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OPDFormattedTextDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnclaimno = MyBase.Columns("claimno")
            Me.columnhospmain = MyBase.Columns("hospmain")
            Me.columnhcode = MyBase.Columns("hcode")
            Me.columnhcode_acc = MyBase.Columns("hcode_acc")
            Me.columncid = MyBase.Columns("cid")
            Me.columndatein = MyBase.Columns("datein")
            Me.columndateexp = MyBase.Columns("dateexp")
            Me.columninscl = MyBase.Columns("inscl")
            Me.columnrefer_in = MyBase.Columns("refer_in")
            Me.columnrefertype1 = MyBase.Columns("refertype1")
            Me.columntitles = MyBase.Columns("titles")
            Me.columnname = MyBase.Columns("name")
            Me.columnperson_id = MyBase.Columns("person_id")
            Me.columnage = MyBase.Columns("age")
            Me.columnsex = MyBase.Columns("sex")
            Me.columnoccupa = MyBase.Columns("occupa")
            Me.columnhn = MyBase.Columns("hn")
            Me.columnlos = MyBase.Columns("los")
            Me.columndateadm = MyBase.Columns("dateadm")
            Me.columndatedsc = MyBase.Columns("datedsc")
            Me.columnwarddsc = MyBase.Columns("warddsc")
            Me.columnpdx = MyBase.Columns("pdx")
            Me.columnsdx1 = MyBase.Columns("sdx1")
            Me.columnsdxtype1 = MyBase.Columns("sdxtype1")
            Me.columnsdx2 = MyBase.Columns("sdx2")
            Me.columnsdxtype2 = MyBase.Columns("sdxtype2")
            Me.columnsdx3 = MyBase.Columns("sdx3")
            Me.columnsdxtype3 = MyBase.Columns("sdxtype3")
            Me.columnsdx4 = MyBase.Columns("sdx4")
            Me.columnsdxtype4 = MyBase.Columns("sdxtype4")
            Me.columnsdx5 = MyBase.Columns("sdx5")
            Me.columnsdxtype5 = MyBase.Columns("sdxtype5")
            Me.columnsdx6 = MyBase.Columns("sdx6")
            Me.columnsdxtype6 = MyBase.Columns("sdxtype6")
            Me.columnsdx7 = MyBase.Columns("sdx7")
            Me.columnsdxtype7 = MyBase.Columns("sdxtype7")
            Me.columnsdx8 = MyBase.Columns("sdx8")
            Me.columnsdxtype8 = MyBase.Columns("sdxtype8")
            Me.columnsdx9 = MyBase.Columns("sdx9")
            Me.columnsdxtype9 = MyBase.Columns("sdxtype9")
            Me.columnsdx10 = MyBase.Columns("sdx10")
            Me.columnsdxtype10 = MyBase.Columns("sdxtype10")
            Me.columnsdx11 = MyBase.Columns("sdx11")
            Me.columnsdxtype11 = MyBase.Columns("sdxtype11")
            Me.columnsdx12 = MyBase.Columns("sdx12")
            Me.columnsdxtype12 = MyBase.Columns("sdxtype12")
            Me.columndrdx = MyBase.Columns("drdx")
            Me.columnproc1 = MyBase.Columns("proc1")
            Me.columnproc2 = MyBase.Columns("proc2")
            Me.columnproc3 = MyBase.Columns("proc3")
            Me.columnproc4 = MyBase.Columns("proc4")
            Me.columnproc5 = MyBase.Columns("proc5")
            Me.columnproc6 = MyBase.Columns("proc6")
            Me.columnproc7 = MyBase.Columns("proc7")
            Me.columnproc8 = MyBase.Columns("proc8")
            Me.columnproc9 = MyBase.Columns("proc9")
            Me.columnproc10 = MyBase.Columns("proc10")
            Me.columnproc11 = MyBase.Columns("proc11")
            Me.columnproc12 = MyBase.Columns("proc12")
            Me.columndrop_p = MyBase.Columns("drop_p")
            Me.columndischs = MyBase.Columns("dischs")
            Me.columndischt = MyBase.Columns("discht")
            Me.columnrefer_out = MyBase.Columns("refer_out")
            Me.columnrefertype2 = MyBase.Columns("refertype2")
            Me.columnlabchrg = MyBase.Columns("labchrg")
            Me.columnxraychrg = MyBase.Columns("xraychrg")
            Me.columndiagchrg = MyBase.Columns("diagchrg")
            Me.columnoperchrg = MyBase.Columns("operchrg")
            Me.columnanaesthchr = MyBase.Columns("anaesthchr")
            Me.columnorganchrg = MyBase.Columns("organchrg")
            Me.columnchemochrg = MyBase.Columns("chemochrg")
            Me.columnradiochrg = MyBase.Columns("radiochrg")
            Me.columndrugchrg = MyBase.Columns("drugchrg")
            Me.columnrehabchrg = MyBase.Columns("rehabchrg")
            Me.columntherapychr = MyBase.Columns("therapychr")
            Me.columnicuchrg = MyBase.Columns("icuchrg")
            Me.columnroomchrg = MyBase.Columns("roomchrg")
            Me.columnicuvisit = MyBase.Columns("icuvisit")
            Me.columnroomvisit = MyBase.Columns("roomvisit")
            Me.columnhemovisit = MyBase.Columns("hemovisit")
            Me.columnhemocost = MyBase.Columns("hemocost")
            Me.columnperitovisi = MyBase.Columns("peritovisi")
            Me.columnperitocost = MyBase.Columns("peritocost")
            Me.columnhemochrg = MyBase.Columns("hemochrg")
            Me.columnchemo_chrg = MyBase.Columns("chemo_chrg")
            Me.columnopheartchr = MyBase.Columns("opheartchr")
            Me.columncraniocont = MyBase.Columns("craniocont")
            Me.columncraniochrg = MyBase.Columns("craniochrg")
            Me.columnbypasschrg = MyBase.Columns("bypasschrg")
            Me.columnpercutaneo = MyBase.Columns("percutaneo")
            Me.columncryptochrg = MyBase.Columns("cryptochrg")
            Me.columnballoonchr = MyBase.Columns("balloonchr")
            Me.columnbloodvesse = MyBase.Columns("bloodvesse")
            Me.columnchoice1 = MyBase.Columns("choice1")
            Me.columnninstru1 = MyBase.Columns("ninstru1")
            Me.columninstruco1 = MyBase.Columns("instruco1")
            Me.columnchoice2 = MyBase.Columns("choice2")
            Me.columnninstru2 = MyBase.Columns("ninstru2")
            Me.columninstruco2 = MyBase.Columns("instruco2")
            Me.columnchoice3 = MyBase.Columns("choice3")
            Me.columnninstru3 = MyBase.Columns("ninstru3")
            Me.columninstruco3 = MyBase.Columns("instruco3")
            Me.columnchoice4 = MyBase.Columns("choice4")
            Me.columnninstru4 = MyBase.Columns("ninstru4")
            Me.columninstruco4 = MyBase.Columns("instruco4")
            Me.columnchoice5 = MyBase.Columns("choice5")
            Me.columnninstru5 = MyBase.Columns("ninstru5")
            Me.columninstruco5 = MyBase.Columns("instruco5")
            Me.columnchoice6 = MyBase.Columns("choice6")
            Me.columnninstru6 = MyBase.Columns("ninstru6")
            Me.columninstruco6 = MyBase.Columns("instruco6")
            Me.columnchoice7 = MyBase.Columns("choice7")
            Me.columnninstru7 = MyBase.Columns("ninstru7")
            Me.columninstruco7 = MyBase.Columns("instruco7")
            Me.columnchoice8 = MyBase.Columns("choice8")
            Me.columnninstru8 = MyBase.Columns("ninstru8")
            Me.columninstruco8 = MyBase.Columns("instruco8")
            Me.columnchoice9 = MyBase.Columns("choice9")
            Me.columnninstru9 = MyBase.Columns("ninstru9")
            Me.columninstruco9 = MyBase.Columns("instruco9")
            Me.columnchoice10 = MyBase.Columns("choice10")
            Me.columnninstru10 = MyBase.Columns("ninstru10")
            Me.columninstruco10 = MyBase.Columns("instruco10")
            Me.columninstru1inc = MyBase.Columns("instru1inc")
            Me.columnotherdesc = MyBase.Columns("otherdesc")
            Me.columnotherchrg = MyBase.Columns("otherchrg")
            Me.columntotalchrg = MyBase.Columns("totalchrg")
            Me.columnemercost = MyBase.Columns("emercost")
            Me.columnemertype = MyBase.Columns("emertype")
            Me.columnemertreat = MyBase.Columns("emertreat")
            Me.columnemercause = MyBase.Columns("emercause")
            Me.columntranschrg = MyBase.Columns("transchrg")
            Me.columnclaimcode = MyBase.Columns("claimcode")
            Me.columnhosp_prov = MyBase.Columns("hosp_prov")
            Me.columnnotes = MyBase.Columns("notes")
            Me.columnsurename = MyBase.Columns("surename")
            Me.columnreferincau = MyBase.Columns("referincau")
            Me.columnreferoutca = MyBase.Columns("referoutca")
            Me.columnaenotes = MyBase.Columns("aenotes")
            Me.columnsend = MyBase.Columns("send")
            Me.columncar_act = MyBase.Columns("car_act")
            Me.columndistant = MyBase.Columns("distant")
            Me.columndob = MyBase.Columns("dob")
            Me.columnweight = MyBase.Columns("weight")
            Me.columnspecial1 = MyBase.Columns("special1")
            Me.columnprojcode = MyBase.Columns("projcode")
            Me.columntimeadm = MyBase.Columns("timeadm")
            Me.columnpp = MyBase.Columns("pp")
            Me.columncmvtype = MyBase.Columns("cmvtype")
            Me.columnspecial2 = MyBase.Columns("special2")
            Me.columntranschrg2 = MyBase.Columns("transchrg2")
            Me.columntranschrg3 = MyBase.Columns("transchrg3")
            Me.columnmmtdvisit = MyBase.Columns("mmtdvisit")
            Me.columnmmtdcost = MyBase.Columns("mmtdcost")
            Me.columnhbotvisit = MyBase.Columns("hbotvisit")
            Me.columnhbotcost = MyBase.Columns("hbotcost")
            Me.columnform_code = MyBase.Columns("form_code")
            Me.columnrun_no = MyBase.Columns("run_no")
            Me.columnyear_no = MyBase.Columns("year_no")
            Me.columnset_type = MyBase.Columns("set_type")
            Me.columnrunning_no = MyBase.Columns("running_no")
        End Sub
        
    End Class
    
End Class
