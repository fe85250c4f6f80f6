'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("EclaimDS"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class EclaimDS
    Inherits Global.System.Data.DataSet
    
    Private tableM_SERVICEITEM As M_SERVICEITEMDataTable
    
    Private tableM_SERVICEOTHER As M_SERVICEOTHERDataTable
    
    Private tableM_INSTRUMENT As M_INSTRUMENTDataTable
    
    Private tableM_DIAGNOSIS As M_DIAGNOSISDataTable
    
    Private tableM_PROCEDURES As M_PROCEDURESDataTable
    
    Private tableM_HC_OPHEART As M_HC_OPHEARTDataTable
    
    Private tableM_HC_CABREAST As M_HC_CABREASTDataTable
    
    Private tableM_HC As M_HCDataTable
    
    Private tableM_PPCOM As M_PPCOMDataTable
    
    Private tableM_SPECIALDIAG As M_SPECIALDIAGDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            If (Not (ds.Tables("M_SERVICEITEM")) Is Nothing) Then
                MyBase.Tables.Add(New M_SERVICEITEMDataTable(ds.Tables("M_SERVICEITEM")))
            End If
            If (Not (ds.Tables("M_SERVICEOTHER")) Is Nothing) Then
                MyBase.Tables.Add(New M_SERVICEOTHERDataTable(ds.Tables("M_SERVICEOTHER")))
            End If
            If (Not (ds.Tables("M_INSTRUMENT")) Is Nothing) Then
                MyBase.Tables.Add(New M_INSTRUMENTDataTable(ds.Tables("M_INSTRUMENT")))
            End If
            If (Not (ds.Tables("M_DIAGNOSIS")) Is Nothing) Then
                MyBase.Tables.Add(New M_DIAGNOSISDataTable(ds.Tables("M_DIAGNOSIS")))
            End If
            If (Not (ds.Tables("M_PROCEDURES")) Is Nothing) Then
                MyBase.Tables.Add(New M_PROCEDURESDataTable(ds.Tables("M_PROCEDURES")))
            End If
            If (Not (ds.Tables("M_HC_OPHEART")) Is Nothing) Then
                MyBase.Tables.Add(New M_HC_OPHEARTDataTable(ds.Tables("M_HC_OPHEART")))
            End If
            If (Not (ds.Tables("M_HC_CABREAST")) Is Nothing) Then
                MyBase.Tables.Add(New M_HC_CABREASTDataTable(ds.Tables("M_HC_CABREAST")))
            End If
            If (Not (ds.Tables("M_HC")) Is Nothing) Then
                MyBase.Tables.Add(New M_HCDataTable(ds.Tables("M_HC")))
            End If
            If (Not (ds.Tables("M_PPCOM")) Is Nothing) Then
                MyBase.Tables.Add(New M_PPCOMDataTable(ds.Tables("M_PPCOM")))
            End If
            If (Not (ds.Tables("M_SPECIALDIAG")) Is Nothing) Then
                MyBase.Tables.Add(New M_SPECIALDIAGDataTable(ds.Tables("M_SPECIALDIAG")))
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
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_SERVICEITEM() As M_SERVICEITEMDataTable
        Get
            Return Me.tableM_SERVICEITEM
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_SERVICEOTHER() As M_SERVICEOTHERDataTable
        Get
            Return Me.tableM_SERVICEOTHER
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_INSTRUMENT() As M_INSTRUMENTDataTable
        Get
            Return Me.tableM_INSTRUMENT
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_DIAGNOSIS() As M_DIAGNOSISDataTable
        Get
            Return Me.tableM_DIAGNOSIS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_PROCEDURES() As M_PROCEDURESDataTable
        Get
            Return Me.tableM_PROCEDURES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_HC_OPHEART() As M_HC_OPHEARTDataTable
        Get
            Return Me.tableM_HC_OPHEART
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_HC_CABREAST() As M_HC_CABREASTDataTable
        Get
            Return Me.tableM_HC_CABREAST
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_HC() As M_HCDataTable
        Get
            Return Me.tableM_HC
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_PPCOM() As M_PPCOMDataTable
        Get
            Return Me.tableM_PPCOM
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_SPECIALDIAG() As M_SPECIALDIAGDataTable
        Get
            Return Me.tableM_SPECIALDIAG
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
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
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As EclaimDS = CType(MyBase.Clone,EclaimDS)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("M_SERVICEITEM")) Is Nothing) Then
                MyBase.Tables.Add(New M_SERVICEITEMDataTable(ds.Tables("M_SERVICEITEM")))
            End If
            If (Not (ds.Tables("M_SERVICEOTHER")) Is Nothing) Then
                MyBase.Tables.Add(New M_SERVICEOTHERDataTable(ds.Tables("M_SERVICEOTHER")))
            End If
            If (Not (ds.Tables("M_INSTRUMENT")) Is Nothing) Then
                MyBase.Tables.Add(New M_INSTRUMENTDataTable(ds.Tables("M_INSTRUMENT")))
            End If
            If (Not (ds.Tables("M_DIAGNOSIS")) Is Nothing) Then
                MyBase.Tables.Add(New M_DIAGNOSISDataTable(ds.Tables("M_DIAGNOSIS")))
            End If
            If (Not (ds.Tables("M_PROCEDURES")) Is Nothing) Then
                MyBase.Tables.Add(New M_PROCEDURESDataTable(ds.Tables("M_PROCEDURES")))
            End If
            If (Not (ds.Tables("M_HC_OPHEART")) Is Nothing) Then
                MyBase.Tables.Add(New M_HC_OPHEARTDataTable(ds.Tables("M_HC_OPHEART")))
            End If
            If (Not (ds.Tables("M_HC_CABREAST")) Is Nothing) Then
                MyBase.Tables.Add(New M_HC_CABREASTDataTable(ds.Tables("M_HC_CABREAST")))
            End If
            If (Not (ds.Tables("M_HC")) Is Nothing) Then
                MyBase.Tables.Add(New M_HCDataTable(ds.Tables("M_HC")))
            End If
            If (Not (ds.Tables("M_PPCOM")) Is Nothing) Then
                MyBase.Tables.Add(New M_PPCOMDataTable(ds.Tables("M_PPCOM")))
            End If
            If (Not (ds.Tables("M_SPECIALDIAG")) Is Nothing) Then
                MyBase.Tables.Add(New M_SPECIALDIAGDataTable(ds.Tables("M_SPECIALDIAG")))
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableM_SERVICEITEM = CType(MyBase.Tables("M_SERVICEITEM"),M_SERVICEITEMDataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_SERVICEITEM) Is Nothing) Then
                Me.tableM_SERVICEITEM.InitVars
            End If
        End If
        Me.tableM_SERVICEOTHER = CType(MyBase.Tables("M_SERVICEOTHER"),M_SERVICEOTHERDataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_SERVICEOTHER) Is Nothing) Then
                Me.tableM_SERVICEOTHER.InitVars
            End If
        End If
        Me.tableM_INSTRUMENT = CType(MyBase.Tables("M_INSTRUMENT"),M_INSTRUMENTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_INSTRUMENT) Is Nothing) Then
                Me.tableM_INSTRUMENT.InitVars
            End If
        End If
        Me.tableM_DIAGNOSIS = CType(MyBase.Tables("M_DIAGNOSIS"),M_DIAGNOSISDataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_DIAGNOSIS) Is Nothing) Then
                Me.tableM_DIAGNOSIS.InitVars
            End If
        End If
        Me.tableM_PROCEDURES = CType(MyBase.Tables("M_PROCEDURES"),M_PROCEDURESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_PROCEDURES) Is Nothing) Then
                Me.tableM_PROCEDURES.InitVars
            End If
        End If
        Me.tableM_HC_OPHEART = CType(MyBase.Tables("M_HC_OPHEART"),M_HC_OPHEARTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_HC_OPHEART) Is Nothing) Then
                Me.tableM_HC_OPHEART.InitVars
            End If
        End If
        Me.tableM_HC_CABREAST = CType(MyBase.Tables("M_HC_CABREAST"),M_HC_CABREASTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_HC_CABREAST) Is Nothing) Then
                Me.tableM_HC_CABREAST.InitVars
            End If
        End If
        Me.tableM_HC = CType(MyBase.Tables("M_HC"),M_HCDataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_HC) Is Nothing) Then
                Me.tableM_HC.InitVars
            End If
        End If
        Me.tableM_PPCOM = CType(MyBase.Tables("M_PPCOM"),M_PPCOMDataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_PPCOM) Is Nothing) Then
                Me.tableM_PPCOM.InitVars
            End If
        End If
        Me.tableM_SPECIALDIAG = CType(MyBase.Tables("M_SPECIALDIAG"),M_SPECIALDIAGDataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_SPECIALDIAG) Is Nothing) Then
                Me.tableM_SPECIALDIAG.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "EclaimDS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/EclaimDS.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableM_SERVICEITEM = New M_SERVICEITEMDataTable()
        MyBase.Tables.Add(Me.tableM_SERVICEITEM)
        Me.tableM_SERVICEOTHER = New M_SERVICEOTHERDataTable()
        MyBase.Tables.Add(Me.tableM_SERVICEOTHER)
        Me.tableM_INSTRUMENT = New M_INSTRUMENTDataTable()
        MyBase.Tables.Add(Me.tableM_INSTRUMENT)
        Me.tableM_DIAGNOSIS = New M_DIAGNOSISDataTable()
        MyBase.Tables.Add(Me.tableM_DIAGNOSIS)
        Me.tableM_PROCEDURES = New M_PROCEDURESDataTable()
        MyBase.Tables.Add(Me.tableM_PROCEDURES)
        Me.tableM_HC_OPHEART = New M_HC_OPHEARTDataTable()
        MyBase.Tables.Add(Me.tableM_HC_OPHEART)
        Me.tableM_HC_CABREAST = New M_HC_CABREASTDataTable()
        MyBase.Tables.Add(Me.tableM_HC_CABREAST)
        Me.tableM_HC = New M_HCDataTable()
        MyBase.Tables.Add(Me.tableM_HC)
        Me.tableM_PPCOM = New M_PPCOMDataTable()
        MyBase.Tables.Add(Me.tableM_PPCOM)
        Me.tableM_SPECIALDIAG = New M_SPECIALDIAGDataTable()
        MyBase.Tables.Add(Me.tableM_SPECIALDIAG)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeM_SERVICEITEM() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeM_SERVICEOTHER() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeM_INSTRUMENT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeM_DIAGNOSIS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeM_PROCEDURES() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeM_HC_OPHEART() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeM_HC_CABREAST() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeM_HC() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeM_PPCOM() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeM_SPECIALDIAG() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As EclaimDS = New EclaimDS()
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class M_SERVICEITEMDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_SERVICEITEMRow)
        
        Private columnECLAIM_NO As Global.System.Data.DataColumn
        
        Private columnHCODE As Global.System.Data.DataColumn
        
        Private columnSERVICETYPE As Global.System.Data.DataColumn
        
        Private columnSEV01 As Global.System.Data.DataColumn
        
        Private columnSEV02 As Global.System.Data.DataColumn
        
        Private columnSEV03 As Global.System.Data.DataColumn
        
        Private columnSEV04 As Global.System.Data.DataColumn
        
        Private columnSEV05 As Global.System.Data.DataColumn
        
        Private columnSEV06 As Global.System.Data.DataColumn
        
        Private columnSEV07 As Global.System.Data.DataColumn
        
        Private columnSEV08 As Global.System.Data.DataColumn
        
        Private columnSEV09 As Global.System.Data.DataColumn
        
        Private columnSEV10 As Global.System.Data.DataColumn
        
        Private columnSEV11 As Global.System.Data.DataColumn
        
        Private columnSEV12 As Global.System.Data.DataColumn
        
        Private columnSEV13 As Global.System.Data.DataColumn
        
        Private columnSEV14 As Global.System.Data.DataColumn
        
        Private columnSEV15 As Global.System.Data.DataColumn
        
        Private columnSEV16 As Global.System.Data.DataColumn
        
        Private columnSEV17 As Global.System.Data.DataColumn
        
        Private columnSEV18 As Global.System.Data.DataColumn
        
        Private columnSEV19 As Global.System.Data.DataColumn
        
        Private columnSEVPPCOM As Global.System.Data.DataColumn
        
        Private columnCHARGE_RF As Global.System.Data.DataColumn
        
        Private columnCHARGE_OHTER As Global.System.Data.DataColumn
        
        Private columnSUMSALL_1 As Global.System.Data.DataColumn
        
        Private columnCHARGE_SELF As Global.System.Data.DataColumn
        
        Private columnCHARGE_RULE As Global.System.Data.DataColumn
        
        Private columnSUMSALL_2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "M_SERVICEITEM"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ECLAIM_NOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECLAIM_NO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SERVICETYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSERVICETYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV01
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV02
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV03
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV04
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV05
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV06Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV06
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV07Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV07
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV08
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV09
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV13
            End Get
        End Property
        
        Public Event M_SERVICEITEMRowChanging As M_SERVICEITEMRowChangeEventHandler
        
        Public Event M_SERVICEITEMRowChanged As M_SERVICEITEMRowChangeEventHandler
        
        Public Event M_SERVICEITEMRowDeleting As M_SERVICEITEMRowChangeEventHandler
        
        Public Event M_SERVICEITEMRowDeleted As M_SERVICEITEMRowChangeEventHandler
        
    End Class
    
End Class
