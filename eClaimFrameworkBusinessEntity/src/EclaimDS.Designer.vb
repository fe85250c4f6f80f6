Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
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
    
    Private tableM_SEV7 As M_SEV7DataTable
    
    Private tableM_SEV6 As M_SEV6DataTable
    
    Private tableM_SEV8 As M_SEV8DataTable
    
    Private tableM_SEV12 As M_SEV12DataTable
    
    Private tableM_SPECIALDIAG As M_SPECIALDIAGDataTable
    
    Private tableM_DRUG As M_DRUGDataTable
    
    Private tableL_DRUG_CATALOG As L_DRUG_CATALOGDataTable
    
    Private tableL_TMLT As L_TMLTDataTable
    
    Private tableM_LEAVEDAY As M_LEAVEDAYDataTable
    
    Private tableM_HC_LL As M_HC_LLDataTable
    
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
        Me.InitExpressions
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
            If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.ExcludeSchema) Then
                Me.InitExpressions
            End If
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
            If (Not (ds.Tables("M_SEV7")) Is Nothing) Then
                MyBase.Tables.Add(New M_SEV7DataTable(ds.Tables("M_SEV7")))
            End If
            If (Not (ds.Tables("M_SEV6")) Is Nothing) Then
                MyBase.Tables.Add(New M_SEV6DataTable(ds.Tables("M_SEV6")))
            End If
            If (Not (ds.Tables("M_SEV8")) Is Nothing) Then
                MyBase.Tables.Add(New M_SEV8DataTable(ds.Tables("M_SEV8")))
            End If
            If (Not (ds.Tables("M_SEV12")) Is Nothing) Then
                MyBase.Tables.Add(New M_SEV12DataTable(ds.Tables("M_SEV12")))
            End If
            If (Not (ds.Tables("M_SPECIALDIAG")) Is Nothing) Then
                MyBase.Tables.Add(New M_SPECIALDIAGDataTable(ds.Tables("M_SPECIALDIAG")))
            End If
            If (Not (ds.Tables("M_DRUG")) Is Nothing) Then
                MyBase.Tables.Add(New M_DRUGDataTable(ds.Tables("M_DRUG")))
            End If
            If (Not (ds.Tables("L_DRUG_CATALOG")) Is Nothing) Then
                MyBase.Tables.Add(New L_DRUG_CATALOGDataTable(ds.Tables("L_DRUG_CATALOG")))
            End If
            If (Not (ds.Tables("L_TMLT")) Is Nothing) Then
                MyBase.Tables.Add(New L_TMLTDataTable(ds.Tables("L_TMLT")))
            End If
            If (Not (ds.Tables("M_LEAVEDAY")) Is Nothing) Then
                MyBase.Tables.Add(New M_LEAVEDAYDataTable(ds.Tables("M_LEAVEDAY")))
            End If
            If (Not (ds.Tables("M_HC_LL")) Is Nothing) Then
                MyBase.Tables.Add(New M_HC_LLDataTable(ds.Tables("M_HC_LL")))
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
            Me.InitExpressions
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
    Public ReadOnly Property M_SERVICEITEM() As M_SERVICEITEMDataTable
        Get
            Return Me.tableM_SERVICEITEM
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_SERVICEOTHER() As M_SERVICEOTHERDataTable
        Get
            Return Me.tableM_SERVICEOTHER
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_INSTRUMENT() As M_INSTRUMENTDataTable
        Get
            Return Me.tableM_INSTRUMENT
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_DIAGNOSIS() As M_DIAGNOSISDataTable
        Get
            Return Me.tableM_DIAGNOSIS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_PROCEDURES() As M_PROCEDURESDataTable
        Get
            Return Me.tableM_PROCEDURES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_HC_OPHEART() As M_HC_OPHEARTDataTable
        Get
            Return Me.tableM_HC_OPHEART
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_HC_CABREAST() As M_HC_CABREASTDataTable
        Get
            Return Me.tableM_HC_CABREAST
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_HC() As M_HCDataTable
        Get
            Return Me.tableM_HC
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_PPCOM() As M_PPCOMDataTable
        Get
            Return Me.tableM_PPCOM
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_SEV7() As M_SEV7DataTable
        Get
            Return Me.tableM_SEV7
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_SEV6() As M_SEV6DataTable
        Get
            Return Me.tableM_SEV6
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_SEV8() As M_SEV8DataTable
        Get
            Return Me.tableM_SEV8
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_SEV12() As M_SEV12DataTable
        Get
            Return Me.tableM_SEV12
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_SPECIALDIAG() As M_SPECIALDIAGDataTable
        Get
            Return Me.tableM_SPECIALDIAG
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_DRUG() As M_DRUGDataTable
        Get
            Return Me.tableM_DRUG
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property L_DRUG_CATALOG() As L_DRUG_CATALOGDataTable
        Get
            Return Me.tableL_DRUG_CATALOG
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property L_TMLT() As L_TMLTDataTable
        Get
            Return Me.tableL_TMLT
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_LEAVEDAY() As M_LEAVEDAYDataTable
        Get
            Return Me.tableM_LEAVEDAY
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M_HC_LL() As M_HC_LLDataTable
        Get
            Return Me.tableM_HC_LL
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
        Dim cln As EclaimDS = CType(MyBase.Clone,EclaimDS)
        cln.InitVars
        cln.InitExpressions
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
            If (Not (ds.Tables("M_SEV7")) Is Nothing) Then
                MyBase.Tables.Add(New M_SEV7DataTable(ds.Tables("M_SEV7")))
            End If
            If (Not (ds.Tables("M_SEV6")) Is Nothing) Then
                MyBase.Tables.Add(New M_SEV6DataTable(ds.Tables("M_SEV6")))
            End If
            If (Not (ds.Tables("M_SEV8")) Is Nothing) Then
                MyBase.Tables.Add(New M_SEV8DataTable(ds.Tables("M_SEV8")))
            End If
            If (Not (ds.Tables("M_SEV12")) Is Nothing) Then
                MyBase.Tables.Add(New M_SEV12DataTable(ds.Tables("M_SEV12")))
            End If
            If (Not (ds.Tables("M_SPECIALDIAG")) Is Nothing) Then
                MyBase.Tables.Add(New M_SPECIALDIAGDataTable(ds.Tables("M_SPECIALDIAG")))
            End If
            If (Not (ds.Tables("M_DRUG")) Is Nothing) Then
                MyBase.Tables.Add(New M_DRUGDataTable(ds.Tables("M_DRUG")))
            End If
            If (Not (ds.Tables("L_DRUG_CATALOG")) Is Nothing) Then
                MyBase.Tables.Add(New L_DRUG_CATALOGDataTable(ds.Tables("L_DRUG_CATALOG")))
            End If
            If (Not (ds.Tables("L_TMLT")) Is Nothing) Then
                MyBase.Tables.Add(New L_TMLTDataTable(ds.Tables("L_TMLT")))
            End If
            If (Not (ds.Tables("M_LEAVEDAY")) Is Nothing) Then
                MyBase.Tables.Add(New M_LEAVEDAYDataTable(ds.Tables("M_LEAVEDAY")))
            End If
            If (Not (ds.Tables("M_HC_LL")) Is Nothing) Then
                MyBase.Tables.Add(New M_HC_LLDataTable(ds.Tables("M_HC_LL")))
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
        Me.tableM_SEV7 = CType(MyBase.Tables("M_SEV7"),M_SEV7DataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_SEV7) Is Nothing) Then
                Me.tableM_SEV7.InitVars
            End If
        End If
        Me.tableM_SEV6 = CType(MyBase.Tables("M_SEV6"),M_SEV6DataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_SEV6) Is Nothing) Then
                Me.tableM_SEV6.InitVars
            End If
        End If
        Me.tableM_SEV8 = CType(MyBase.Tables("M_SEV8"),M_SEV8DataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_SEV8) Is Nothing) Then
                Me.tableM_SEV8.InitVars
            End If
        End If
        Me.tableM_SEV12 = CType(MyBase.Tables("M_SEV12"),M_SEV12DataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_SEV12) Is Nothing) Then
                Me.tableM_SEV12.InitVars
            End If
        End If
        Me.tableM_SPECIALDIAG = CType(MyBase.Tables("M_SPECIALDIAG"),M_SPECIALDIAGDataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_SPECIALDIAG) Is Nothing) Then
                Me.tableM_SPECIALDIAG.InitVars
            End If
        End If
        Me.tableM_DRUG = CType(MyBase.Tables("M_DRUG"),M_DRUGDataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_DRUG) Is Nothing) Then
                Me.tableM_DRUG.InitVars
            End If
        End If
        Me.tableL_DRUG_CATALOG = CType(MyBase.Tables("L_DRUG_CATALOG"),L_DRUG_CATALOGDataTable)
        If (initTable = true) Then
            If (Not (Me.tableL_DRUG_CATALOG) Is Nothing) Then
                Me.tableL_DRUG_CATALOG.InitVars
            End If
        End If
        Me.tableL_TMLT = CType(MyBase.Tables("L_TMLT"),L_TMLTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableL_TMLT) Is Nothing) Then
                Me.tableL_TMLT.InitVars
            End If
        End If
        Me.tableM_LEAVEDAY = CType(MyBase.Tables("M_LEAVEDAY"),M_LEAVEDAYDataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_LEAVEDAY) Is Nothing) Then
                Me.tableM_LEAVEDAY.InitVars
            End If
        End If
        Me.tableM_HC_LL = CType(MyBase.Tables("M_HC_LL"),M_HC_LLDataTable)
        If (initTable = true) Then
            If (Not (Me.tableM_HC_LL) Is Nothing) Then
                Me.tableM_HC_LL.InitVars
            End If
        End If
    End Sub
    
End Class
