Option Strict Off
Option Explicit On

Partial Public Class EclaimDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class L_DRUG_CATALOGDataTable
        Inherits Global.System.Data.TypedTableBase(Of L_DRUG_CATALOGRow)
        
        Private columnHOSPDRUGCODE As Global.System.Data.DataColumn
        
        Private columnPRODUCTCAT As Global.System.Data.DataColumn
        
        Private columnTMTID As Global.System.Data.DataColumn
        
        Private columnSPECPREP As Global.System.Data.DataColumn
        
        Private columnGENERICNAME As Global.System.Data.DataColumn
        
        Private columnTRADENAME As Global.System.Data.DataColumn
        
        Private columnDSFCODE As Global.System.Data.DataColumn
        
        Private columnDOSAGEFORM As Global.System.Data.DataColumn
        
        Private columnSTRENGTH As Global.System.Data.DataColumn
        
        Private columnCONTENT As Global.System.Data.DataColumn
        
        Private columnUNITPRICE As Global.System.Data.DataColumn
        
        Private columnDISTRIBUTOR As Global.System.Data.DataColumn
        
        Private columnMANUFACTURER As Global.System.Data.DataColumn
        
        Private columnISED As Global.System.Data.DataColumn
        
        Private columnNDC24 As Global.System.Data.DataColumn
        
        Private columnPACKSIZE As Global.System.Data.DataColumn
        
        Private columnPACKPRICE As Global.System.Data.DataColumn
        
        Private columnUPDATEFLAG As Global.System.Data.DataColumn
        
        Private columnDATECHANGE As Global.System.Data.DataColumn
        
        Private columnDATEUPDATE As Global.System.Data.DataColumn
        
        Private columnDATEEFFECTIVE As Global.System.Data.DataColumn
        
        Private columnFILENAME As Global.System.Data.DataColumn
        
        Private columnFLAG As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event L_DRUG_CATALOGRowChanging As L_DRUG_CATALOGRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event L_DRUG_CATALOGRowChanged As L_DRUG_CATALOGRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event L_DRUG_CATALOGRowDeleting As L_DRUG_CATALOGRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event L_DRUG_CATALOGRowDeleted As L_DRUG_CATALOGRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddL_DRUG_CATALOGRow(ByVal row As L_DRUG_CATALOGRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddL_DRUG_CATALOGRow(ByVal HOSPDRUGCODE As String, ByVal PRODUCTCAT As String, ByVal TMTID As String, ByVal SPECPREP As String, ByVal GENERICNAME As String, ByVal TRADENAME As String, ByVal DSFCODE As String, ByVal DOSAGEFORM As String, ByVal STRENGTH As String, ByVal CONTENT As String, ByVal UNITPRICE As Decimal, ByVal DISTRIBUTOR As String, ByVal MANUFACTURER As String, ByVal ISED As String, ByVal NDC24 As String, ByVal PACKSIZE As String, ByVal PACKPRICE As Decimal, ByVal UPDATEFLAG As String, ByVal DATECHANGE As Date, ByVal DATEUPDATE As Date, ByVal DATEEFFECTIVE As Date, ByVal FILENAME As String, ByVal FLAG As String) As L_DRUG_CATALOGRow
            Dim rowL_DRUG_CATALOGRow As L_DRUG_CATALOGRow = CType(Me.NewRow,L_DRUG_CATALOGRow)
            Dim columnValuesArray() As Object = New Object() {HOSPDRUGCODE, PRODUCTCAT, TMTID, SPECPREP, GENERICNAME, TRADENAME, DSFCODE, DOSAGEFORM, STRENGTH, CONTENT, UNITPRICE, DISTRIBUTOR, MANUFACTURER, ISED, NDC24, PACKSIZE, PACKPRICE, UPDATEFLAG, DATECHANGE, DATEUPDATE, DATEEFFECTIVE, FILENAME, FLAG}
            rowL_DRUG_CATALOGRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowL_DRUG_CATALOGRow)
            Return rowL_DRUG_CATALOGRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As L_DRUG_CATALOGDataTable = CType(MyBase.Clone,L_DRUG_CATALOGDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New L_DRUG_CATALOGDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnHOSPDRUGCODE = MyBase.Columns("HOSPDRUGCODE")
            Me.columnPRODUCTCAT = MyBase.Columns("PRODUCTCAT")
            Me.columnTMTID = MyBase.Columns("TMTID")
            Me.columnSPECPREP = MyBase.Columns("SPECPREP")
            Me.columnGENERICNAME = MyBase.Columns("GENERICNAME")
            Me.columnTRADENAME = MyBase.Columns("TRADENAME")
            Me.columnDSFCODE = MyBase.Columns("DSFCODE")
            Me.columnDOSAGEFORM = MyBase.Columns("DOSAGEFORM")
            Me.columnSTRENGTH = MyBase.Columns("STRENGTH")
            Me.columnCONTENT = MyBase.Columns("CONTENT")
            Me.columnUNITPRICE = MyBase.Columns("UNITPRICE")
            Me.columnDISTRIBUTOR = MyBase.Columns("DISTRIBUTOR")
            Me.columnMANUFACTURER = MyBase.Columns("MANUFACTURER")
            Me.columnISED = MyBase.Columns("ISED")
            Me.columnNDC24 = MyBase.Columns("NDC24")
            Me.columnPACKSIZE = MyBase.Columns("PACKSIZE")
            Me.columnPACKPRICE = MyBase.Columns("PACKPRICE")
            Me.columnUPDATEFLAG = MyBase.Columns("UPDATEFLAG")
            Me.columnDATECHANGE = MyBase.Columns("DATECHANGE")
            Me.columnDATEUPDATE = MyBase.Columns("DATEUPDATE")
            Me.columnDATEEFFECTIVE = MyBase.Columns("DATEEFFECTIVE")
            Me.columnFILENAME = MyBase.Columns("FILENAME")
            Me.columnFLAG = MyBase.Columns("FLAG")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnHOSPDRUGCODE = New Global.System.Data.DataColumn("HOSPDRUGCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHOSPDRUGCODE)
            Me.columnPRODUCTCAT = New Global.System.Data.DataColumn("PRODUCTCAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRODUCTCAT)
            Me.columnTMTID = New Global.System.Data.DataColumn("TMTID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTMTID)
            Me.columnSPECPREP = New Global.System.Data.DataColumn("SPECPREP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPECPREP)
            Me.columnGENERICNAME = New Global.System.Data.DataColumn("GENERICNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENERICNAME)
            Me.columnTRADENAME = New Global.System.Data.DataColumn("TRADENAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTRADENAME)
            Me.columnDSFCODE = New Global.System.Data.DataColumn("DSFCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDSFCODE)
            Me.columnDOSAGEFORM = New Global.System.Data.DataColumn("DOSAGEFORM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOSAGEFORM)
            Me.columnSTRENGTH = New Global.System.Data.DataColumn("STRENGTH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTRENGTH)
            Me.columnCONTENT = New Global.System.Data.DataColumn("CONTENT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTENT)
            Me.columnUNITPRICE = New Global.System.Data.DataColumn("UNITPRICE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNITPRICE)
            Me.columnDISTRIBUTOR = New Global.System.Data.DataColumn("DISTRIBUTOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDISTRIBUTOR)
            Me.columnMANUFACTURER = New Global.System.Data.DataColumn("MANUFACTURER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMANUFACTURER)
            Me.columnISED = New Global.System.Data.DataColumn("ISED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISED)
            Me.columnNDC24 = New Global.System.Data.DataColumn("NDC24", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNDC24)
            Me.columnPACKSIZE = New Global.System.Data.DataColumn("PACKSIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPACKSIZE)
            Me.columnPACKPRICE = New Global.System.Data.DataColumn("PACKPRICE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPACKPRICE)
            Me.columnUPDATEFLAG = New Global.System.Data.DataColumn("UPDATEFLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPDATEFLAG)
            Me.columnDATECHANGE = New Global.System.Data.DataColumn("DATECHANGE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATECHANGE)
            Me.columnDATEUPDATE = New Global.System.Data.DataColumn("DATEUPDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATEUPDATE)
            Me.columnDATEEFFECTIVE = New Global.System.Data.DataColumn("DATEEFFECTIVE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATEEFFECTIVE)
            Me.columnFILENAME = New Global.System.Data.DataColumn("FILENAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFILENAME)
            Me.columnFLAG = New Global.System.Data.DataColumn("FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFLAG)
            Me.columnHOSPDRUGCODE.MaxLength = 30
            Me.columnPRODUCTCAT.MaxLength = 1
            Me.columnTMTID.MaxLength = 30
            Me.columnSPECPREP.MaxLength = 3
            Me.columnGENERICNAME.MaxLength = 255
            Me.columnTRADENAME.MaxLength = 255
            Me.columnDSFCODE.MaxLength = 100
            Me.columnDOSAGEFORM.MaxLength = 255
            Me.columnSTRENGTH.MaxLength = 255
            Me.columnCONTENT.MaxLength = 255
            Me.columnDISTRIBUTOR.MaxLength = 255
            Me.columnMANUFACTURER.MaxLength = 255
            Me.columnISED.MaxLength = 2
            Me.columnNDC24.MaxLength = 24
            Me.columnPACKSIZE.MaxLength = 100
            Me.columnUPDATEFLAG.MaxLength = 1
            Me.columnFILENAME.MaxLength = 50
            Me.columnFLAG.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewL_DRUG_CATALOGRow() As L_DRUG_CATALOGRow
            Return CType(Me.NewRow,L_DRUG_CATALOGRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New L_DRUG_CATALOGRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(L_DRUG_CATALOGRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent L_DRUG_CATALOGRowChanged(Me, New L_DRUG_CATALOGRowChangeEvent(CType(e.Row,L_DRUG_CATALOGRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent L_DRUG_CATALOGRowChanging(Me, New L_DRUG_CATALOGRowChangeEvent(CType(e.Row,L_DRUG_CATALOGRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent L_DRUG_CATALOGRowDeleted(Me, New L_DRUG_CATALOGRowChangeEvent(CType(e.Row,L_DRUG_CATALOGRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent L_DRUG_CATALOGRowDeleting(Me, New L_DRUG_CATALOGRowChangeEvent(CType(e.Row,L_DRUG_CATALOGRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveL_DRUG_CATALOGRow(ByVal row As L_DRUG_CATALOGRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
            attribute2.FixedValue = "L_DRUG_CATALOGDataTable"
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
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class L_TMLTDataTable
        Inherits Global.System.Data.TypedTableBase(Of L_TMLTRow)
        
        Private columnCODE As Global.System.Data.DataColumn
        
        Private columnNAME As Global.System.Data.DataColumn
        
        Private columnUNIT As Global.System.Data.DataColumn
        
        Private columnCOST As Global.System.Data.DataColumn
        
        Private columnGYEAR As Global.System.Data.DataColumn
        
        Private columnEXPDATE As Global.System.Data.DataColumn
        
        Private columnSTARTDATE As Global.System.Data.DataColumn
        
        Private columnFLAG As Global.System.Data.DataColumn
        
        Private columnTYPE_INSERT As Global.System.Data.DataColumn
        
        Private columnLABCODE As Global.System.Data.DataColumn
        
        Private columnTMLTCODE As Global.System.Data.DataColumn
        
        Private columnTMLTNAME As Global.System.Data.DataColumn
        
        Private columnHCODE_PRICE As Global.System.Data.DataColumn
        
        Private columnLOINC As Global.System.Data.DataColumn
        
        Private columnTYPE_L As Global.System.Data.DataColumn
        
        Private columnMAININSCL As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "L_TMLT"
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
        Public ReadOnly Property CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAME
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
        Public ReadOnly Property COSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GYEARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGYEAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EXPDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEXPDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property STARTDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTARTDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFLAG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TYPE_INSERTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYPE_INSERT
            End Get
        End Property
        
    End Class
    
End Class
