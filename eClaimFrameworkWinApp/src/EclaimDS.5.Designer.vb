Option Strict Off
Option Explicit On

Partial Public Class EclaimDS
    Inherits Global.System.Data.DataSet

    Partial Public Class M_PROCEDURESDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_PROCEDURESRow)

        Public Event M_PROCEDURESRowChanged As M_PROCEDURESRowChangeEventHandler

        Public Event M_PROCEDURESRowDeleting As M_PROCEDURESRowChangeEventHandler

        Public Event M_PROCEDURESRowDeleted As M_PROCEDURESRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddM_PROCEDURESRow(ByVal row As M_PROCEDURESRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddM_PROCEDURESRow(ByVal ECLAIM_NO As String, ByVal HCODE As String, ByVal _CLASS As String, ByVal SUBCLASS As String, ByVal PROC1 As String, ByVal PROC1_NAMES As String, ByVal DRPROC As String, ByVal DATEIN As String, ByVal TIMEIN As String, ByVal SEQ As String) As M_PROCEDURESRow
            Dim rowM_PROCEDURESRow As M_PROCEDURESRow = CType(Me.NewRow, M_PROCEDURESRow)
            Dim columnValuesArray() As Object = New Object() {ECLAIM_NO, HCODE, _CLASS, SUBCLASS, PROC1, PROC1_NAMES, DRPROC, DATEIN, TIMEIN, SEQ}
            rowM_PROCEDURESRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowM_PROCEDURESRow)
            Return rowM_PROCEDURESRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As M_PROCEDURESDataTable = CType(MyBase.Clone, M_PROCEDURESDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New M_PROCEDURESDataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnECLAIM_NO = MyBase.Columns("ECLAIM_NO")
            Me.columnHCODE = MyBase.Columns("HCODE")
            Me.columnCLASS = MyBase.Columns("CLASS")
            Me.columnSUBCLASS = MyBase.Columns("SUBCLASS")
            Me.columnPROC1 = MyBase.Columns("PROC1")
            Me.columnPROC1_NAMES = MyBase.Columns("PROC1_NAMES")
            Me.columnDRPROC = MyBase.Columns("DRPROC")
            Me.columnDATEIN = MyBase.Columns("DATEIN")
            Me.columnTIMEIN = MyBase.Columns("TIMEIN")
            Me.columnSEQ = MyBase.Columns("SEQ")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnECLAIM_NO = New Global.System.Data.DataColumn("ECLAIM_NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECLAIM_NO)
            Me.columnHCODE = New Global.System.Data.DataColumn("HCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHCODE)
            Me.columnCLASS = New Global.System.Data.DataColumn("CLASS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnCLASS.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "CLASSColumn")
            Me.columnCLASS.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnCLASS")
            Me.columnCLASS.ExtendedProperties.Add("Generator_UserColumnName", "CLASS")
            MyBase.Columns.Add(Me.columnCLASS)
            Me.columnSUBCLASS = New Global.System.Data.DataColumn("SUBCLASS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUBCLASS)
            Me.columnPROC1 = New Global.System.Data.DataColumn("PROC1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPROC1)
            Me.columnPROC1_NAMES = New Global.System.Data.DataColumn("PROC1_NAMES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPROC1_NAMES)
            Me.columnDRPROC = New Global.System.Data.DataColumn("DRPROC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDRPROC)
            Me.columnDATEIN = New Global.System.Data.DataColumn("DATEIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATEIN)
            Me.columnTIMEIN = New Global.System.Data.DataColumn("TIMEIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIMEIN)
            Me.columnSEQ = New Global.System.Data.DataColumn("SEQ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEQ)
            Me.columnECLAIM_NO.MaxLength = 13
            Me.columnHCODE.MaxLength = 255
            Me.columnCLASS.MaxLength = 50
            Me.columnSUBCLASS.MaxLength = 50
            Me.columnPROC1.MaxLength = 50
            Me.columnPROC1_NAMES.MaxLength = 255
            Me.columnDRPROC.MaxLength = 50
            Me.columnDATEIN.MaxLength = 10
            Me.columnTIMEIN.MaxLength = 4
            Me.columnSEQ.MaxLength = 3
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewM_PROCEDURESRow() As M_PROCEDURESRow
            Return CType(Me.NewRow, M_PROCEDURESRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New M_PROCEDURESRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(M_PROCEDURESRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent M_PROCEDURESRowChanged(Me, New M_PROCEDURESRowChangeEvent(CType(e.Row, M_PROCEDURESRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent M_PROCEDURESRowChanging(Me, New M_PROCEDURESRowChangeEvent(CType(e.Row, M_PROCEDURESRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent M_PROCEDURESRowDeleted(Me, New M_PROCEDURESRowChangeEvent(CType(e.Row, M_PROCEDURESRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent M_PROCEDURESRowDeleting(Me, New M_PROCEDURESRowChangeEvent(CType(e.Row, M_PROCEDURESRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveM_PROCEDURESRow(ByVal row As M_PROCEDURESRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As EclaimDS = New EclaimDS
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "M_PROCEDURESDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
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
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class M_HC_OPHEARTDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_HC_OPHEARTRow)

        Private columnECLAIM_NO As Global.System.Data.DataColumn

        Private columnHCODE As Global.System.Data.DataColumn

        Private columnOPHEART_NAME As Global.System.Data.DataColumn

        Private columnCOST As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "M_HC_OPHEART"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ECLAIM_NOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECLAIM_NO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property HCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHCODE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property OPHEART_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPHEART_NAME
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOST
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As M_HC_OPHEARTRow
            Get
                Return CType(Me.Rows(index), M_HC_OPHEARTRow)
            End Get
        End Property

        Public Event M_HC_OPHEARTRowChanging As M_HC_OPHEARTRowChangeEventHandler

        Public Event M_HC_OPHEARTRowChanged As M_HC_OPHEARTRowChangeEventHandler

        Public Event M_HC_OPHEARTRowDeleting As M_HC_OPHEARTRowChangeEventHandler

        Public Event M_HC_OPHEARTRowDeleted As M_HC_OPHEARTRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddM_HC_OPHEARTRow(ByVal row As M_HC_OPHEARTRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddM_HC_OPHEARTRow(ByVal ECLAIM_NO As String, ByVal HCODE As String, ByVal OPHEART_NAME As String, ByVal COST As String) As M_HC_OPHEARTRow
            Dim rowM_HC_OPHEARTRow As M_HC_OPHEARTRow = CType(Me.NewRow, M_HC_OPHEARTRow)
            Dim columnValuesArray() As Object = New Object() {ECLAIM_NO, HCODE, OPHEART_NAME, COST}
            rowM_HC_OPHEARTRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowM_HC_OPHEARTRow)
            Return rowM_HC_OPHEARTRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByECLAIM_NOOPHEART_NAME(ByVal ECLAIM_NO As String, ByVal OPHEART_NAME As String) As M_HC_OPHEARTRow
            Return CType(Me.Rows.Find(New Object() {ECLAIM_NO, OPHEART_NAME}), M_HC_OPHEARTRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As M_HC_OPHEARTDataTable = CType(MyBase.Clone, M_HC_OPHEARTDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New M_HC_OPHEARTDataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnECLAIM_NO = MyBase.Columns("ECLAIM_NO")
            Me.columnHCODE = MyBase.Columns("HCODE")
            Me.columnOPHEART_NAME = MyBase.Columns("OPHEART_NAME")
            Me.columnCOST = MyBase.Columns("COST")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnECLAIM_NO = New Global.System.Data.DataColumn("ECLAIM_NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECLAIM_NO)
            Me.columnHCODE = New Global.System.Data.DataColumn("HCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHCODE)
            Me.columnOPHEART_NAME = New Global.System.Data.DataColumn("OPHEART_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPHEART_NAME)
            Me.columnCOST = New Global.System.Data.DataColumn("COST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOST)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnECLAIM_NO, Me.columnOPHEART_NAME}, True))
            Me.columnECLAIM_NO.AllowDBNull = False
            Me.columnECLAIM_NO.MaxLength = 13
            Me.columnHCODE.MaxLength = 255
            Me.columnOPHEART_NAME.AllowDBNull = False
            Me.columnOPHEART_NAME.MaxLength = 50
            Me.columnCOST.MaxLength = 50
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewM_HC_OPHEARTRow() As M_HC_OPHEARTRow
            Return CType(Me.NewRow, M_HC_OPHEARTRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New M_HC_OPHEARTRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(M_HC_OPHEARTRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent M_HC_OPHEARTRowChanged(Me, New M_HC_OPHEARTRowChangeEvent(CType(e.Row, M_HC_OPHEARTRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent M_HC_OPHEARTRowChanging(Me, New M_HC_OPHEARTRowChangeEvent(CType(e.Row, M_HC_OPHEARTRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent M_HC_OPHEARTRowDeleted(Me, New M_HC_OPHEARTRowChangeEvent(CType(e.Row, M_HC_OPHEARTRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent M_HC_OPHEARTRowDeleting(Me, New M_HC_OPHEARTRowChangeEvent(CType(e.Row, M_HC_OPHEARTRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveM_HC_OPHEARTRow(ByVal row As M_HC_OPHEARTRow)
            Me.Rows.Remove(row)
        End Sub

    End Class

End Class
