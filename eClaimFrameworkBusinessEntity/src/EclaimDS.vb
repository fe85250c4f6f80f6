' Typed ADO.NET tables that give a DataSet subclass fixed column layouts, typed row access, typed
' change events and an XML schema hook for serialization. A table is built by its constructor. It
' sets the table name, then brackets column creation and, when asked, computed-column expressions
' between BeginInit and EndInit. The private column fields filled during that setup are what every
' ...Column property returns afterwards. Row changes pass through the base DataTable first and are
' then re-raised as typed events for any subscribers. With Option Strict Off, implicit narrowing
' conversions and late binding compile, so type mismatches here only appear at run time.
Option Strict Off
Option Explicit On

Partial Public Class EclaimDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class M_SPECIALDIAGDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_SPECIALDIAGRow)
        
        ''' <summary>
        ''' Creates the thirteen columns in a fixed order, and that order sets each column's
        ''' ordinal. Inserting or reordering a line here therefore shifts positional access and the
        ''' XML element order. Every column is String except DTOTPAY1, which is Decimal. DIAGGROUP
        ''' and DIAGNAME get no MaxLength below, so they accept text of any length.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnECLAIM_NO = New Global.System.Data.DataColumn("ECLAIM_NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECLAIM_NO)
            Me.columnHCODE = New Global.System.Data.DataColumn("HCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHCODE)
            Me.columnDIAGGROUP = New Global.System.Data.DataColumn("DIAGGROUP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIAGGROUP)
            Me.columnCODE = New Global.System.Data.DataColumn("CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODE)
            Me.columnDIAGNAME = New Global.System.Data.DataColumn("DIAGNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIAGNAME)
            Me.columnUNIT = New Global.System.Data.DataColumn("UNIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIT)
            Me.columnQTY = New Global.System.Data.DataColumn("QTY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY)
            Me.columnCOST = New Global.System.Data.DataColumn("COST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOST)
            Me.columnRATECOST = New Global.System.Data.DataColumn("RATECOST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRATECOST)
            Me.columnTOTPAY1 = New Global.System.Data.DataColumn("TOTPAY1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTPAY1)
            ' DTOTPAY1 mirrors TOTPAY1 as a number once InitExpressions sets its expression, so
            ' filters and sorts on it compare numerically. On the text column, "10.00" sorts
            ' before "9.00".
            Me.columnDTOTPAY1 = New Global.System.Data.DataColumn("DTOTPAY1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDTOTPAY1)
            Me.columnTOTCOPAY = New Global.System.Data.DataColumn("TOTCOPAY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTCOPAY)
            Me.columnCHOICE = New Global.System.Data.DataColumn("CHOICE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHOICE)
            ' MaxLength applies only to String columns and is checked when a value is assigned.
            ' Setting ECLAIM_NO to a 12-character value, for example, throws an ArgumentException
            ' at that moment rather than when the data is saved.
            Me.columnECLAIM_NO.MaxLength = 11
            Me.columnHCODE.MaxLength = 255
            Me.columnCODE.MaxLength = 255
            Me.columnUNIT.MaxLength = 50
            Me.columnQTY.MaxLength = 50
            Me.columnCOST.MaxLength = 50
            Me.columnRATECOST.MaxLength = 50
            ' TOTPAY1 and TOTCOPAY default to the text "0.00", so a new row starts with a value
            ' that DTOTPAY1's conversion turns into 0 instead of a null.
            Me.columnTOTPAY1.DefaultValue = CType("0.00",String)
            Me.columnTOTPAY1.MaxLength = 50
            ' ReadOnly stops callers from writing DTOTPAY1 directly, because its value is meant to
            ' come from the expression. Its default of 0 only matters while no expression is
            ' attached.
            Me.columnDTOTPAY1.ReadOnly = true
            Me.columnDTOTPAY1.Caption = ""
            Me.columnDTOTPAY1.DefaultValue = CType(CType(0,Decimal),Decimal)
            Me.columnTOTCOPAY.DefaultValue = CType("0.00",String)
            Me.columnTOTCOPAY.MaxLength = 50
            Me.columnCHOICE.MaxLength = 50
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with the column defaults already filled in, for example TOTPAY1 =
        ''' "0.00". The row joins the table only when it is passed to Rows.Add. The cast holds
        ''' because NewRow builds rows through NewRowFromBuilder below.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewM_SPECIALDIAGRow() As M_SPECIALDIAGRow
            Return CType(Me.NewRow,M_SPECIALDIAGRow)
        End Function
        
        ''' <summary>
        ''' The base DataTable calls this whenever it materialises a row, so rows created, loaded or
        ''' merged into this table come out as M_SPECIALDIAGRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New M_SPECIALDIAGRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base typed table which row class to use when it allocates row arrays, such as
        ''' Select results. It must stay in step with NewRowFromBuilder, or those arrays and the
        ''' rows placed in them would not match.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(M_SPECIALDIAGRow)
        End Function
        
        ''' <summary>
        ''' The expression is attached separately from InitClass so a constructor can skip it.
        ''' convert parses the TOTPAY1 text into a Decimal, so "1250.50" gives 1250.50, while text
        ''' that is not a number makes the conversion fail. The lowercase name still resolves to
        ''' TOTPAY1 because column lookup falls back to a case-insensitive match. Renaming TOTPAY1
        ''' therefore breaks this expression.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitExpressions()
            Me.DTOTPAY1Column.Expression = "convert(totpay1,'System.Decimal')"
        End Sub
        
        ''' <summary>
        ''' The base handler runs first, so plain DataTable.RowChanged listeners are notified before
        ''' typed M_SPECIALDIAGRowChanged subscribers. The typed event args are only built when at
        ''' least one typed handler is attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.M_SPECIALDIAGRowChangedEvent) Is Nothing) Then
                ' The untyped event args are rewrapped so typed handlers receive the same Action
                ' and the row already cast to M_SPECIALDIAGRow.
                RaiseEvent M_SPECIALDIAGRowChanged(Me, New M_SPECIALDIAGRowChangeEvent(CType(e.Row,M_SPECIALDIAGRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same pattern for the pre-change notification. An exception thrown by a handler
        ''' here propagates back into the row edit that triggered it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.M_SPECIALDIAGRowChangingEvent) Is Nothing) Then
                RaiseEvent M_SPECIALDIAGRowChanging(Me, New M_SPECIALDIAGRowChangeEvent(CType(e.Row,M_SPECIALDIAGRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after the deletion has happened. The row's current version may no longer be
        ''' readable, so handlers that need its values should read DataRowVersion.Original.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.M_SPECIALDIAGRowDeletedEvent) Is Nothing) Then
                RaiseEvent M_SPECIALDIAGRowDeleted(Me, New M_SPECIALDIAGRowChangeEvent(CType(e.Row,M_SPECIALDIAGRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before the deletion, while the row's values are still readable. The base call
        ''' notifies untyped RowDeleting listeners first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.M_SPECIALDIAGRowDeletingEvent) Is Nothing) Then
                RaiseEvent M_SPECIALDIAGRowDeleting(Me, New M_SPECIALDIAGRowChangeEvent(CType(e.Row,M_SPECIALDIAGRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the table outright instead of marking it Deleted. A
        ''' later adapter update therefore sees no delete for it, unlike the row's own Delete
        ''' method. A row that is not in this table makes the call throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveM_SPECIALDIAGRow(ByVal row As M_SPECIALDIAGRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' XML serialization calls this through an XmlSchemaProvider attribute, such as the one on
        ''' M_DRUGDataTable below. It describes the table as a wrapper around the whole EclaimDS
        ''' schema. The returned type holds an open sequence of XSD content plus a required diffgram
        ''' element, and two fixed attributes naming the dataset namespace and this table class. It
        ''' also adds the dataset schema to xs unless an identical copy is already there.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A temporary EclaimDS instance supplies both the namespace for the fixed attribute
            ' and the serializable dataset schema.
            Dim ds As EclaimDS = New EclaimDS()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard admits zero to unbounded elements from the XSD namespace, that
            ' is, an inline schema. Lax processing accepts content for which no schema is known.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard requires at least one element in the diffgram namespace, which
            ' is the format DataSet uses to write row data together with its change state.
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
            attribute2.FixedValue = "M_SPECIALDIAGDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' Before adding the schema, any schema already registered under the same target
            ' namespace is serialized and compared byte for byte. Repeated calls, one per table of
            ' the same dataset, then do not register the schema twice.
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
                        ' s2 is reused for every candidate schema, so it is truncated before each
                        ' write. Otherwise bytes left from a longer previous schema would remain.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Streams of different lengths cannot match, so the byte scan runs only on
                        ' equal-length pairs. The empty loop advances both streams in lockstep
                        ' while their bytes agree. If two 200-byte streams differ at the 50th
                        ' byte, the scan stops with s1 at position 50, short of 200, and the next
                        ' candidate is tried.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match, meaning the schema is
                            ' already registered, so the type is returned without adding it again.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both streams even when a match returns early from
                    ' inside the Try.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace was absent from xs or every candidate under it differed.
            ' In the second case, xs ends up holding more than one schema for that namespace.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class M_DRUGDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_DRUGRow)
        
        ''' <summary>
        ''' Each field caches one DataColumn of M_DRUG, and the ...Column properties hand back these
        ''' references without a lookup. The fields must therefore point at the columns actually
        ''' held in Columns. The deserialization constructor relies on InitVars to re-establish
        ''' this.
        ''' </summary>
        Private columnECLAIM_NO As Global.System.Data.DataColumn
        
        Private columnHCODE As Global.System.Data.DataColumn
        
        Private columnDIDSTD As Global.System.Data.DataColumn
        
        Private columnDIDNAME As Global.System.Data.DataColumn
        
        Private columnREGNO As Global.System.Data.DataColumn
        
        Private columnDOSAGEFORM As Global.System.Data.DataColumn
        
        Private columnCOMPANYNAME As Global.System.Data.DataColumn
        
        Private columnSTRENGTH As Global.System.Data.DataColumn
        
        Private columnUNIT As Global.System.Data.DataColumn
        
        Private columnQTY As Global.System.Data.DataColumn
        
        Private columnCOST As Global.System.Data.DataColumn
        
        Private columnDCOST As Global.System.Data.DataColumn
        
        Private columnRATECOST As Global.System.Data.DataColumn
        
        Private columnTOTPAY1 As Global.System.Data.DataColumn
        
        Private columnTOTCOPAY As Global.System.Data.DataColumn
        
        Private columnGRPCODE As Global.System.Data.DataColumn
        
        Private columnGRPNAME As Global.System.Data.DataColumn
        
        Private columnCATEGORY As Global.System.Data.DataColumn
        
        Private columnCATENAME As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The order of these fields does not decide column order. Each column's ordinal comes from
        ''' the order in which columns are added to Columns.
        ''' </summary>
        Private columnDTOTPAY1 As Global.System.Data.DataColumn
        
        Private columnDRUG_REMARK_CODE As Global.System.Data.DataColumn
        
        Private columnPA_NO As Global.System.Data.DataColumn
        
        Private columnSEQ As Global.System.Data.DataColumn
        
        Private columnDID As Global.System.Data.DataColumn
        
        Private columnTMTID As Global.System.Data.DataColumn
        
        Private columnSIGCODE As Global.System.Data.DataColumn
        
        Private columnSIGTEXT As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' This parameterless form passes false, so no computed-column expressions are attached.
        ''' Any column that would otherwise be computed stays an ordinary stored column until an
        ''' expression is set on it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            Me.New(false)
        End Sub
        
        ''' <summary>
        ''' TableName is set first, so the table carries the name M_DRUG before any column exists.
        ''' BeginInit defers expression handling and constraint checks while InitClass builds the
        ''' columns and, only when initExpressions is True, InitExpressions attaches expressions.
        ''' EndInit then applies them together.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal initExpressions As Boolean)
            MyBase.New
            Me.TableName = "M_DRUG"
            Me.BeginInit
            Me.InitClass
            If (initExpressions = true) Then
                Me.InitExpressions
            End If
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an existing DataTable, but no columns or rows.
        ''' table.DataSet is read directly, so a table that belongs to no dataset fails here with a
        ''' NullReferenceException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when they differ from the owning
            ' dataset's values. A setting the source table inherited from its dataset is therefore
            ' left at this table's own default.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture name strings, for example "en-US" against
            ' "en-GB", rather than by object identity.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' This is the binary deserialization path. The base constructor restores the table's
        ''' contents from info, but InitClass is never called here. The InitVars call is therefore
        ''' the only step in this constructor that can bind the column fields the properties return.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached field instead of looking the column up by name. It yields Nothing if
        ''' the field was never bound to a column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ECLAIM_NOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECLAIM_NO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DIDSTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIDSTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DIDNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIDNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property REGNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DOSAGEFORMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOSAGEFORM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COMPANYNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPANYNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property STRENGTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTRENGTH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UNITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property QTYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DCOSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDCOST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RATECOSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRATECOST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TOTPAY1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTPAY1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TOTCOPAYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTCOPAY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GRPCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGRPCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GRPNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGRPNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CATEGORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCATEGORY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CATENAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCATENAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DTOTPAY1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDTOTPAY1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DRUG_REMARK_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDRUG_REMARK_CODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PA_NOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPA_NO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SEQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEQ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TMTIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTMTID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SIGCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSIGCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SIGTEXTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSIGTEXT
            End Get
        End Property
        
        ''' <summary>
        ''' A shortcut for Rows.Count that returns 0 for an empty table. Browsable(false) keeps it
        ''' out of designer property lists.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' A typed indexer over Rows by zero-based position. An index outside 0 to Count - 1 throws
        ''' IndexOutOfRangeException from Rows, and the cast relies on every stored row having been
        ''' created as M_DRUGRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As M_DRUGRow
            Get
                Return CType(Me.Rows(index),M_DRUGRow)
            End Get
        End Property
        
        ''' <summary>
        ''' A typed counterpart of DataTable.RowChanging. Handlers attached through
        ''' M_DRUGRowChangeEventHandler receive the row as M_DRUGRow rather than as a plain DataRow.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_DRUGRowChanging As M_DRUGRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_DRUGRowChanged As M_DRUGRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_DRUGRowDeleting As M_DRUGRowChangeEventHandler
        
        ''' <summary>
        ''' A typed counterpart of DataTable.RowDeleted. As with the untyped event, the row it
        ''' carries has already been deleted when handlers run.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_DRUGRowDeleted As M_DRUGRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row created by this table's NewRow. A row that already belongs to a table, or one
        ''' created by a different table, makes Rows.Add throw ArgumentException, and any constraint
        ''' violation also throws at this point.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddM_DRUGRow(ByVal row As M_DRUGRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
