' Defines typed tables inside the claim-form DataSet, chiefly the service-item table with three
' string columns keyed jointly on ID and CHRGITEM. Callers create rows with NewRow or the typed
' Add overload, and constraints are checked when a row joins the table. Each OnRow override first
' runs the base DataTable event and then re-raises it as a typed event. The
' XmlSchemaProviderAttribute directs XML serialization to GetTypedTableSchema, which registers the
' DataSet's schema once per identical schema. Column fields are filled by InitClass on normal
' construction and by InitVars after deserialization or Clone, so every column accessor depends on
' one of those having run.
Option Strict Off
Option Explicit On

Partial Public Class M12DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class M_12_DRUGDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_12_DRUGRow)
        
        ''' <summary>
        ''' Runs the base RowChanging handlers first, then passes the same change on as a typed
        ''' event so subscribers receive an M_12_DRUGRow without casting.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' M_12_DRUGRowChangingEvent is the hidden delegate field Visual Basic keeps for the
            ' event; testing it skips building the event-args object when nobody is subscribed.
            If (Not (Me.M_12_DRUGRowChangingEvent) Is Nothing) Then
                ' The cast assumes the changing row belongs to this table's typed row class; any
                ' other DataRow type raises InvalidCastException here.
                RaiseEvent M_12_DRUGRowChanging(Me, New M_12_DRUGRowChangeEvent(CType(e.Row,M_12_DRUGRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Fires after a row has been marked deleted; the typed event receives the same row and
        ''' action that the base event saw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.M_12_DRUGRowDeletedEvent) Is Nothing) Then
                RaiseEvent M_12_DRUGRowDeleted(Me, New M_12_DRUGRowChangeEvent(CType(e.Row,M_12_DRUGRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Fires before a row is marked deleted, so typed handlers still see the row's current
        ''' values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.M_12_DRUGRowDeletingEvent) Is Nothing) Then
                RaiseEvent M_12_DRUGRowDeleting(Me, New M_12_DRUGRowChangeEvent(CType(e.Row,M_12_DRUGRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove is the same as Delete followed by AcceptChanges on that row, so the row
        ''' disappears entirely and no pending deletion remains for a later database update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveM_12_DRUGRow(ByVal row As M_12_DRUGRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Returns the complex type that XML serialization uses for this table, and makes sure the
        ''' whole DataSet schema is in the set it is given; it adds that schema only when no
        ''' byte-identical copy is already there.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway M12DS instance supplies the DataSet namespace and the full serializable
            ' schema that the table type points into.
            Dim ds As M12DS = New M12DS()
            ' The first wildcard allows any number of XSD elements, including none, so an inline
            ' schema may come before the data.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard requires at least one diffgram element, which carries the row
            ' data together with its change state.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Fixed attributes record the DataSet namespace and the table type name, which lets
            ' the reader map the XML back to this typed table.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "M_12_DRUGDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' GetSchemaSerializable gives the DataSet schema; its TargetNamespace is the key for
            ' looking for copies already in the set.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Schemas with the same target namespace are compared by their written bytes; adding a
            ' duplicate schema to the set could cause conflicts later.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The DataSet schema is written once into s1, and each candidate is then
                    ' compared against that buffer.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 lets one buffer be reused for each candidate, so bytes
                        ' from an earlier, longer schema cannot remain.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Different lengths cannot match, so the byte scan runs only on
                        ' equal-length candidates; for example, 1200 bytes against 1180 skips
                        ' straight to the next schema.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Advances both streams together until the end is reached or a byte
                            ' differs. With a mismatch at byte index 37, ReadByte has already
                            ' moved s1 to position 38, which is not 1200, so the candidate is
                            ' rejected.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 means every byte matched, so the schema is
                            ' already present and the type is returned without adding anything.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both buffers on every exit path, including the
                    ' early Return inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace is absent or none of the schemas under it matched byte
            ' for byte.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class M_12_SERVICEITEMDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_12_SERVICEITEMRow)
        
        ''' <summary>
        ''' Cached column references. InitClass or InitVars must fill them; until then the column
        ''' properties return Nothing.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        Private columnCHRGITEM As Global.System.Data.DataColumn
        
        Private columnAMOUNT As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' BeginInit and EndInit enclose the column and constraint setup, so the table is fully
        ''' formed before it is used.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "M_12_SERVICEITEM"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Builds a typed shell from an existing untyped table. CaseSensitive, Locale and Namespace
        ''' are copied only where they differ from the owning DataSet, so matching values stay
        ''' inherited. Table.DataSet must not be Nothing, and this constructor neither creates
        ''' columns nor calls InitVars.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names through ToString, not by object
            ' reference.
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
        ''' The base constructor restores the columns from serialized data; InitVars then binds the
        ''' cached fields to those restored columns by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Exposes the key column object itself, for example for building expressions or binding;
        ''' it is Nothing if InitVars found no "ID" column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CHRGITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHRGITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAMOUNT
            End Get
        End Property
        
        ''' <summary>
        ''' Hidden from designers; gives the number of rows in the collection, including rows marked
        ''' deleted but not yet accepted.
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
        ''' Indexes by position in Rows; an index out of range raises an exception, and the result
        ''' is cast to the typed row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As M_12_SERVICEITEMRow
            Get
                Return CType(Me.Rows(index),M_12_SERVICEITEMRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed row events, raised from the OnRow overrides below after the base DataTable events
        ''' have run.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_12_SERVICEITEMRowChanging As M_12_SERVICEITEMRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_12_SERVICEITEMRowChanged As M_12_SERVICEITEMRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_12_SERVICEITEMRowDeleting As M_12_SERVICEITEMRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_12_SERVICEITEMRowDeleted As M_12_SERVICEITEMRowChangeEventHandler
        
        ''' <summary>
        ''' The row should come from this table's NewRow and still be detached. Adding it checks the
        ''' null, length and key constraints set up in InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddM_12_SERVICEITEMRow(ByVal row As M_12_SERVICEITEMRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Fills the values in column order ID, CHRGITEM, AMOUNT and then adds the row. Adding
        ''' ("A1","01","10") twice fails on the second call with a ConstraintException from the
        ''' composite key, and the second row is not added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddM_12_SERVICEITEMRow(ByVal ID As String, ByVal CHRGITEM As String, ByVal AMOUNT As String) As M_12_SERVICEITEMRow
            Dim M_12_SERVICEITEMRowBuilder As M_12_SERVICEITEMRow = CType(Me.NewRow,M_12_SERVICEITEMRow)
            Dim columnValuesArray() As Object = New Object() {ID, CHRGITEM, AMOUNT}
            M_12_SERVICEITEMRowBuilder.ItemArray = columnValuesArray
            Me.Rows.Add(M_12_SERVICEITEMRowBuilder)
            Return M_12_SERVICEITEMRowBuilder
        End Function
        
        ''' <summary>
        ''' Rows.Find searches by primary key, with values given in key column order (ID, then
        ''' CHRGITEM); it returns Nothing when no row matches.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByIDCHRGITEM(ByVal ID As String, ByVal CHRGITEM As String) As M_12_SERVICEITEMRow
            Return CType(Me.Rows.Find(New Object() {ID, CHRGITEM}),M_12_SERVICEITEMRow)
        End Function
        
        ''' <summary>
        ''' The base Clone copies structure without rows; InitVars then points the clone's cached
        ''' fields at its own columns instead of this table's.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As M_12_SERVICEITEMDataTable = CType(MyBase.Clone,M_12_SERVICEITEMDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets base operations such as Clone create this typed class instead of a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New M_12_SERVICEITEMDataTable()
        End Function
        
        ''' <summary>
        ''' Looks columns up by name, so the names here must stay identical to those in InitClass; a
        ''' missing name leaves its field Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnCHRGITEM = MyBase.Columns("CHRGITEM")
            Me.columnAMOUNT = MyBase.Columns("AMOUNT")
        End Sub
        
        ''' <summary>
        ''' Column creation order sets the ItemArray order used by the typed Add overload; all three
        ''' columns hold strings mapped as XML elements.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnCHRGITEM = New Global.System.Data.DataColumn("CHRGITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHRGITEM)
            Me.columnAMOUNT = New Global.System.Data.DataColumn("AMOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAMOUNT)
            ' The final True argument makes ID plus CHRGITEM the primary key; FindByIDCHRGITEM
            ' depends on it, and duplicate pairs are rejected.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID, Me.columnCHRGITEM}, true))
            ' Both key columns reject DBNull and have length limits of 11 and 2 characters; AMOUNT
            ' is text, may be null, and allows up to 50 characters.
            Me.columnID.AllowDBNull = false
            Me.columnID.MaxLength = 11
            Me.columnCHRGITEM.AllowDBNull = false
            Me.columnCHRGITEM.MaxLength = 2
            Me.columnAMOUNT.MaxLength = 50
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row; ID and CHRGITEM must be set before it is added, or the
        ''' null check fails.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewM_12_SERVICEITEMRow() As M_12_SERVICEITEMRow
            Return CType(Me.NewRow,M_12_SERVICEITEMRow)
        End Function
        
        ''' <summary>
        ''' Makes NewRow produce M_12_SERVICEITEMRow instances, and the casts in this class rely on
        ''' that.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New M_12_SERVICEITEMRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the typed row class to the base table so that collections and arrays of rows use
        ''' the right element type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(M_12_SERVICEITEMRow)
        End Function
        
        ''' <summary>
        ''' Runs the base RowChanged handlers, then raises the typed event if anyone has subscribed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.M_12_SERVICEITEMRowChangedEvent) Is Nothing) Then
                RaiseEvent M_12_SERVICEITEMRowChanged(Me, New M_12_SERVICEITEMRowChangeEvent(CType(e.Row,M_12_SERVICEITEMRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a change is committed to the row; the typed handler gets the same row and
        ''' action as the base event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.M_12_SERVICEITEMRowChangingEvent) Is Nothing) Then
                RaiseEvent M_12_SERVICEITEMRowChanging(Me, New M_12_SERVICEITEMRowChangeEvent(CType(e.Row,M_12_SERVICEITEMRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after a row is marked deleted; the typed event carries the deleted row and its
        ''' action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.M_12_SERVICEITEMRowDeletedEvent) Is Nothing) Then
                RaiseEvent M_12_SERVICEITEMRowDeleted(Me, New M_12_SERVICEITEMRowChangeEvent(CType(e.Row,M_12_SERVICEITEMRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a row is marked deleted, while its current values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.M_12_SERVICEITEMRowDeletingEvent) Is Nothing) Then
                RaiseEvent M_12_SERVICEITEMRowDeleting(Me, New M_12_SERVICEITEMRowChangeEvent(CType(e.Row,M_12_SERVICEITEMRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row at once, with the same effect as Delete followed by AcceptChanges, so no
        ''' deletion is left pending.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveM_12_SERVICEITEMRow(ByVal row As M_12_SERVICEITEMRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Follows the same schema-registration steps as the drug table; only the fixed
        ''' tableTypeName value differs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As M12DS = New M12DS()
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
            attribute2.FixedValue = "M_12_SERVICEITEMDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' A byte-identical schema already in the set means the type is returned without adding
            ' the schema again.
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
            ' Adds the DataSet schema when the set held none with this namespace or none that
            ' matched exactly.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class M_12_PROCEDURESDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_12_PROCEDURESRow)
        
        ''' <summary>
        ''' Fixes the table name to "M_12_PROCEDURES" and runs the same BeginInit, InitClass,
        ''' EndInit sequence as the other typed tables.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "M_12_PROCEDURES"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
    End Class
    
End Class
