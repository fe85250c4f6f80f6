Option Strict Off
Option Explicit On

Partial Public Class EclaimDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class M_SERVICEITEMDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_SERVICEITEMRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV16
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV17
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV18
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEV19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEV19
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEVPPCOMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEVPPCOM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CHARGE_RFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHARGE_RF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CHARGE_OHTERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHARGE_OHTER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SUMSALL_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMSALL_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CHARGE_SELFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHARGE_SELF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CHARGE_RULEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHARGE_RULE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SUMSALL_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMSALL_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As M_SERVICEITEMRow
            Get
                Return CType(Me.Rows(index),M_SERVICEITEMRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddM_SERVICEITEMRow(ByVal row As M_SERVICEITEMRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddM_SERVICEITEMRow( _
                    ByVal ECLAIM_NO As String,  _
                    ByVal HCODE As String,  _
                    ByVal SERVICETYPE As String,  _
                    ByVal SEV01 As String,  _
                    ByVal SEV02 As String,  _
                    ByVal SEV03 As String,  _
                    ByVal SEV04 As String,  _
                    ByVal SEV05 As String,  _
                    ByVal SEV06 As String,  _
                    ByVal SEV07 As String,  _
                    ByVal SEV08 As String,  _
                    ByVal SEV09 As String,  _
                    ByVal SEV10 As String,  _
                    ByVal SEV11 As String,  _
                    ByVal SEV12 As String,  _
                    ByVal SEV13 As String,  _
                    ByVal SEV14 As String,  _
                    ByVal SEV15 As String,  _
                    ByVal SEV16 As String,  _
                    ByVal SEV17 As String,  _
                    ByVal SEV18 As String,  _
                    ByVal SEV19 As String,  _
                    ByVal SEVPPCOM As String,  _
                    ByVal CHARGE_RF As String,  _
                    ByVal CHARGE_OHTER As String,  _
                    ByVal SUMSALL_1 As String,  _
                    ByVal CHARGE_SELF As String,  _
                    ByVal CHARGE_RULE As String,  _
                    ByVal SUMSALL_2 As String) As M_SERVICEITEMRow
            Dim rowM_SERVICEITEMRow As M_SERVICEITEMRow = CType(Me.NewRow,M_SERVICEITEMRow)
            Dim columnValuesArray() As Object = New Object() {ECLAIM_NO, HCODE, SERVICETYPE, SEV01, SEV02, SEV03, SEV04, SEV05, SEV06, SEV07, SEV08, SEV09, SEV10, SEV11, SEV12, SEV13, SEV14, SEV15, SEV16, SEV17, SEV18, SEV19, SEVPPCOM, CHARGE_RF, CHARGE_OHTER, SUMSALL_1, CHARGE_SELF, CHARGE_RULE, SUMSALL_2}
            rowM_SERVICEITEMRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowM_SERVICEITEMRow)
            Return rowM_SERVICEITEMRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByECLAIM_NOSERVICETYPE(ByVal ECLAIM_NO As String, ByVal SERVICETYPE As String) As M_SERVICEITEMRow
            Return CType(Me.Rows.Find(New Object() {ECLAIM_NO, SERVICETYPE}),M_SERVICEITEMRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As M_SERVICEITEMDataTable = CType(MyBase.Clone,M_SERVICEITEMDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New M_SERVICEITEMDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnECLAIM_NO = MyBase.Columns("ECLAIM_NO")
            Me.columnHCODE = MyBase.Columns("HCODE")
            Me.columnSERVICETYPE = MyBase.Columns("SERVICETYPE")
            Me.columnSEV01 = MyBase.Columns("SEV01")
            Me.columnSEV02 = MyBase.Columns("SEV02")
            Me.columnSEV03 = MyBase.Columns("SEV03")
            Me.columnSEV04 = MyBase.Columns("SEV04")
            Me.columnSEV05 = MyBase.Columns("SEV05")
            Me.columnSEV06 = MyBase.Columns("SEV06")
            Me.columnSEV07 = MyBase.Columns("SEV07")
            Me.columnSEV08 = MyBase.Columns("SEV08")
            Me.columnSEV09 = MyBase.Columns("SEV09")
            Me.columnSEV10 = MyBase.Columns("SEV10")
            Me.columnSEV11 = MyBase.Columns("SEV11")
            Me.columnSEV12 = MyBase.Columns("SEV12")
            Me.columnSEV13 = MyBase.Columns("SEV13")
            Me.columnSEV14 = MyBase.Columns("SEV14")
            Me.columnSEV15 = MyBase.Columns("SEV15")
            Me.columnSEV16 = MyBase.Columns("SEV16")
            Me.columnSEV17 = MyBase.Columns("SEV17")
            Me.columnSEV18 = MyBase.Columns("SEV18")
            Me.columnSEV19 = MyBase.Columns("SEV19")
            Me.columnSEVPPCOM = MyBase.Columns("SEVPPCOM")
            Me.columnCHARGE_RF = MyBase.Columns("CHARGE_RF")
            Me.columnCHARGE_OHTER = MyBase.Columns("CHARGE_OHTER")
            Me.columnSUMSALL_1 = MyBase.Columns("SUMSALL_1")
            Me.columnCHARGE_SELF = MyBase.Columns("CHARGE_SELF")
            Me.columnCHARGE_RULE = MyBase.Columns("CHARGE_RULE")
            Me.columnSUMSALL_2 = MyBase.Columns("SUMSALL_2")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnECLAIM_NO = New Global.System.Data.DataColumn("ECLAIM_NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECLAIM_NO)
            Me.columnHCODE = New Global.System.Data.DataColumn("HCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHCODE)
            Me.columnSERVICETYPE = New Global.System.Data.DataColumn("SERVICETYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSERVICETYPE)
            Me.columnSEV01 = New Global.System.Data.DataColumn("SEV01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV01)
            Me.columnSEV02 = New Global.System.Data.DataColumn("SEV02", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV02)
            Me.columnSEV03 = New Global.System.Data.DataColumn("SEV03", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV03)
            Me.columnSEV04 = New Global.System.Data.DataColumn("SEV04", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV04)
            Me.columnSEV05 = New Global.System.Data.DataColumn("SEV05", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV05)
            Me.columnSEV06 = New Global.System.Data.DataColumn("SEV06", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV06)
            Me.columnSEV07 = New Global.System.Data.DataColumn("SEV07", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV07)
            Me.columnSEV08 = New Global.System.Data.DataColumn("SEV08", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV08)
            Me.columnSEV09 = New Global.System.Data.DataColumn("SEV09", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV09)
            Me.columnSEV10 = New Global.System.Data.DataColumn("SEV10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV10)
            Me.columnSEV11 = New Global.System.Data.DataColumn("SEV11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV11)
            Me.columnSEV12 = New Global.System.Data.DataColumn("SEV12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV12)
            Me.columnSEV13 = New Global.System.Data.DataColumn("SEV13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV13)
            Me.columnSEV14 = New Global.System.Data.DataColumn("SEV14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV14)
            Me.columnSEV15 = New Global.System.Data.DataColumn("SEV15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV15)
            Me.columnSEV16 = New Global.System.Data.DataColumn("SEV16", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV16)
            Me.columnSEV17 = New Global.System.Data.DataColumn("SEV17", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV17)
            Me.columnSEV18 = New Global.System.Data.DataColumn("SEV18", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV18)
            Me.columnSEV19 = New Global.System.Data.DataColumn("SEV19", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEV19)
            Me.columnSEVPPCOM = New Global.System.Data.DataColumn("SEVPPCOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEVPPCOM)
            Me.columnCHARGE_RF = New Global.System.Data.DataColumn("CHARGE_RF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHARGE_RF)
            Me.columnCHARGE_OHTER = New Global.System.Data.DataColumn("CHARGE_OHTER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHARGE_OHTER)
            Me.columnSUMSALL_1 = New Global.System.Data.DataColumn("SUMSALL_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMSALL_1)
            Me.columnCHARGE_SELF = New Global.System.Data.DataColumn("CHARGE_SELF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHARGE_SELF)
            Me.columnCHARGE_RULE = New Global.System.Data.DataColumn("CHARGE_RULE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHARGE_RULE)
            Me.columnSUMSALL_2 = New Global.System.Data.DataColumn("SUMSALL_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMSALL_2)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnECLAIM_NO, Me.columnSERVICETYPE}, true))
            Me.columnECLAIM_NO.AllowDBNull = false
            Me.columnECLAIM_NO.MaxLength = 13
            Me.columnHCODE.MaxLength = 255
            Me.columnSERVICETYPE.AllowDBNull = false
            Me.columnSERVICETYPE.MaxLength = 1
            Me.columnSEV01.DefaultValue = CType("0.00",String)
            Me.columnSEV01.MaxLength = 50
            Me.columnSEV02.DefaultValue = CType("0.00",String)
            Me.columnSEV02.MaxLength = 50
            Me.columnSEV03.DefaultValue = CType("0.00",String)
            Me.columnSEV03.MaxLength = 50
            Me.columnSEV04.DefaultValue = CType("0.00",String)
            Me.columnSEV04.MaxLength = 50
            Me.columnSEV05.DefaultValue = CType("0.00",String)
            Me.columnSEV05.MaxLength = 50
            Me.columnSEV06.DefaultValue = CType("0.00",String)
            Me.columnSEV06.MaxLength = 50
            Me.columnSEV07.DefaultValue = CType("0.00",String)
            Me.columnSEV07.MaxLength = 50
            Me.columnSEV08.DefaultValue = CType("0.00",String)
            Me.columnSEV08.MaxLength = 50
            Me.columnSEV09.DefaultValue = CType("0.00",String)
            Me.columnSEV09.MaxLength = 50
            Me.columnSEV10.DefaultValue = CType("0.00",String)
            Me.columnSEV10.MaxLength = 50
            Me.columnSEV11.DefaultValue = CType("0.00",String)
            Me.columnSEV11.MaxLength = 50
            Me.columnSEV12.DefaultValue = CType("0.00",String)
            Me.columnSEV12.MaxLength = 50
            Me.columnSEV13.DefaultValue = CType("0.00",String)
            Me.columnSEV13.MaxLength = 50
            Me.columnSEV14.DefaultValue = CType("0.00",String)
            Me.columnSEV14.MaxLength = 50
            Me.columnSEV15.DefaultValue = CType("0.00",String)
            Me.columnSEV15.MaxLength = 50
            Me.columnSEV16.DefaultValue = CType("0.00",String)
            Me.columnSEV16.MaxLength = 50
            Me.columnSEV17.DefaultValue = CType("0.00",String)
            Me.columnSEV17.MaxLength = 50
            Me.columnSEV18.DefaultValue = CType("0.00",String)
            Me.columnSEV18.MaxLength = 50
            Me.columnSEV19.DefaultValue = CType("0.00",String)
            Me.columnSEV19.MaxLength = 50
            Me.columnSEVPPCOM.DefaultValue = CType("0.00",String)
            Me.columnSEVPPCOM.MaxLength = 50
            Me.columnCHARGE_RF.DefaultValue = CType("0.00",String)
            Me.columnCHARGE_RF.MaxLength = 50
            Me.columnCHARGE_OHTER.DefaultValue = CType("0.00",String)
            Me.columnCHARGE_OHTER.MaxLength = 50
            Me.columnSUMSALL_1.MaxLength = 50
            Me.columnCHARGE_SELF.DefaultValue = CType("0.00",String)
            Me.columnCHARGE_SELF.MaxLength = 50
            Me.columnCHARGE_RULE.DefaultValue = CType("0.00",String)
            Me.columnCHARGE_RULE.MaxLength = 50
            Me.columnSUMSALL_2.DefaultValue = CType("0.00",String)
            Me.columnSUMSALL_2.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewM_SERVICEITEMRow() As M_SERVICEITEMRow
            Return CType(Me.NewRow,M_SERVICEITEMRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New M_SERVICEITEMRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(M_SERVICEITEMRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.M_SERVICEITEMRowChangedEvent) Is Nothing) Then
                RaiseEvent M_SERVICEITEMRowChanged(Me, New M_SERVICEITEMRowChangeEvent(CType(e.Row,M_SERVICEITEMRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.M_SERVICEITEMRowChangingEvent) Is Nothing) Then
                RaiseEvent M_SERVICEITEMRowChanging(Me, New M_SERVICEITEMRowChangeEvent(CType(e.Row,M_SERVICEITEMRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.M_SERVICEITEMRowDeletedEvent) Is Nothing) Then
                RaiseEvent M_SERVICEITEMRowDeleted(Me, New M_SERVICEITEMRowChangeEvent(CType(e.Row,M_SERVICEITEMRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.M_SERVICEITEMRowDeletingEvent) Is Nothing) Then
                RaiseEvent M_SERVICEITEMRowDeleting(Me, New M_SERVICEITEMRowChangeEvent(CType(e.Row,M_SERVICEITEMRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveM_SERVICEITEMRow(ByVal row As M_SERVICEITEMRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As EclaimDS = New EclaimDS()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "M_SERVICEITEMDataTable"
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class M_SERVICEOTHERDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_SERVICEOTHERRow)
        
        Private columnECLAIM_NO As Global.System.Data.DataColumn
        
        Private columnHCODE As Global.System.Data.DataColumn
        
        Private columnCODE As Global.System.Data.DataColumn
        
        Private columnUNIT As Global.System.Data.DataColumn
        
        Private columnQTY As Global.System.Data.DataColumn
        
        Private columnCOST As Global.System.Data.DataColumn
        
        Private columnRATECOST As Global.System.Data.DataColumn
        
        Private columnTOTPAY1 As Global.System.Data.DataColumn
        
        Private columnTOTCOPAY As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "M_SERVICEOTHER"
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
        Public ReadOnly Property CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UNITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QTYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RATECOSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRATECOST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOTPAY1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTPAY1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOTCOPAYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTCOPAY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As M_SERVICEOTHERRow
            Get
                Return CType(Me.Rows(index),M_SERVICEOTHERRow)
            End Get
        End Property
        
        Public Event M_SERVICEOTHERRowChanging As M_SERVICEOTHERRowChangeEventHandler
        
        Public Event M_SERVICEOTHERRowChanged As M_SERVICEOTHERRowChangeEventHandler
        
        Public Event M_SERVICEOTHERRowDeleting As M_SERVICEOTHERRowChangeEventHandler
        
        Public Event M_SERVICEOTHERRowDeleted As M_SERVICEOTHERRowChangeEventHandler
        
    End Class
    
End Class
