' Defines part of the EclaimDS typed DataSet: the rest of M_DRUGDataTable and the start of
' L_DRUG_CATALOGDataTable. M_DRUGDataTable gets its row factory, column setup, two computed
' decimal columns, typed row events and XML schema provider; L_DRUG_CATALOGDataTable gets its
' constructors, column accessors, count and indexer. InitClass creates the column objects once and
' keeps them in fields, and InitVars re-reads those fields by name whenever the table is rebuilt
' from a clone or a serialized stream. Rows come back as M_DRUGRow because NewRowFromBuilder
' supplies them, which lets AddM_DRUGRow and the event handlers cast without checks.
' InitExpressions reads the column fields, so it only works once InitClass has run.
Option Strict Off
Option Explicit On

Partial Public Class EclaimDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class M_DRUGDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_DRUGRow)
        
        ''' <summary>
        ''' Adds a row from all 27 column values, including DCOST and DTOTPAY1 as decimals. The
        ''' argument order must match the column order created in InitClass, because ItemArray
        ''' assigns by position: the 12th entry lands in DCOST and the 20th in DTOTPAY1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddM_DRUGRow( _
                    ByVal ECLAIM_NO As String,  _
                    ByVal HCODE As String,  _
                    ByVal DIDSTD As String,  _
                    ByVal DIDNAME As String,  _
                    ByVal REGNO As String,  _
                    ByVal DOSAGEFORM As String,  _
                    ByVal COMPANYNAME As String,  _
                    ByVal STRENGTH As String,  _
                    ByVal UNIT As String,  _
                    ByVal QTY As String,  _
                    ByVal COST As String,  _
                    ByVal DCOST As Decimal,  _
                    ByVal RATECOST As String,  _
                    ByVal TOTPAY1 As String,  _
                    ByVal TOTCOPAY As String,  _
                    ByVal GRPCODE As String,  _
                    ByVal GRPNAME As String,  _
                    ByVal CATEGORY As String,  _
                    ByVal CATENAME As String,  _
                    ByVal DTOTPAY1 As Decimal,  _
                    ByVal DRUG_REMARK_CODE As String,  _
                    ByVal PA_NO As String,  _
                    ByVal SEQ As String,  _
                    ByVal DID As String,  _
                    ByVal TMTID As String,  _
                    ByVal SIGCODE As String,  _
                    ByVal SIGTEXT As String) As M_DRUGRow
            ' NewRow goes through NewRowFromBuilder, so the cast to M_DRUGRow succeeds; the row is
            ' still detached and already holds the "0.00" defaults of TOTPAY1 and TOTCOPAY.
            Dim rowM_DRUGRow As M_DRUGRow = CType(Me.NewRow,M_DRUGRow)
            ' Position in this array is column ordinal: ECLAIM_NO is 0, DCOST 11, DTOTPAY1 19 and
            ' SIGTEXT 26, so reordering columns in InitClass without reordering here shifts every
            ' later value into the wrong column.
            Dim columnValuesArray() As Object = New Object() {ECLAIM_NO, HCODE, DIDSTD, DIDNAME, REGNO, DOSAGEFORM, COMPANYNAME, STRENGTH, UNIT, QTY, COST, DCOST, RATECOST, TOTPAY1, TOTCOPAY, GRPCODE, GRPNAME, CATEGORY, CATENAME, DTOTPAY1, DRUG_REMARK_CODE, PA_NO, SEQ, DID, TMTID, SIGCODE, SIGTEXT}
            ' Assigning the array checks each value against its column, so a string longer than
            ' its MaxLength, such as a 12-character ECLAIM_NO against the limit of 11, makes this
            ' line throw before the row is ever added.
            rowM_DRUGRow.ItemArray = columnValuesArray
            ' Adding attaches the row in state Added and runs the changing and changed handlers
            ' further down, so M_DRUGRowChanging and M_DRUGRowChanged subscribers see it with
            ' action Add.
            Me.Rows.Add(rowM_DRUGRow)
            ' Returns the same object that now sits in Rows, so callers can keep editing it in
            ' place.
            Return rowM_DRUGRow
        End Function
        
        ''' <summary>
        ''' Adds a row without supplying DCOST or DTOTPAY1; the 25 arguments are the remaining
        ''' columns in their column order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddM_DRUGRow( _
                    ByVal ECLAIM_NO As String,  _
                    ByVal HCODE As String,  _
                    ByVal DIDSTD As String,  _
                    ByVal DIDNAME As String,  _
                    ByVal REGNO As String,  _
                    ByVal DOSAGEFORM As String,  _
                    ByVal COMPANYNAME As String,  _
                    ByVal STRENGTH As String,  _
                    ByVal UNIT As String,  _
                    ByVal QTY As String,  _
                    ByVal COST As String,  _
                    ByVal RATECOST As String,  _
                    ByVal TOTPAY1 As String,  _
                    ByVal TOTCOPAY As String,  _
                    ByVal GRPCODE As String,  _
                    ByVal GRPNAME As String,  _
                    ByVal CATEGORY As String,  _
                    ByVal CATENAME As String,  _
                    ByVal DRUG_REMARK_CODE As String,  _
                    ByVal PA_NO As String,  _
                    ByVal SEQ As String,  _
                    ByVal DID As String,  _
                    ByVal TMTID As String,  _
                    ByVal SIGCODE As String,  _
                    ByVal SIGTEXT As String) As M_DRUGRow
            Dim rowM_DRUGRow As M_DRUGRow = CType(Me.NewRow,M_DRUGRow)
            ' Nothing in an ItemArray leaves that column's value as it is instead of storing
            ' DBNull, so DCOST and DTOTPAY1 are left to their expressions. For example, COST "15"
            ' and TOTPAY1 "30" give DCOST 15 and DTOTPAY1 30 once the row is in the table; passing
            ' Nothing for TOTPAY1 keeps its "0.00" default.
            Dim columnValuesArray() As Object = New Object() {ECLAIM_NO, HCODE, DIDSTD, DIDNAME, REGNO, DOSAGEFORM, COMPANYNAME, STRENGTH, UNIT, QTY, COST, Nothing, RATECOST, TOTPAY1, TOTCOPAY, GRPCODE, GRPNAME, CATEGORY, CATENAME, Nothing, DRUG_REMARK_CODE, PA_NO, SEQ, DID, TMTID, SIGCODE, SIGTEXT}
            rowM_DRUGRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowM_DRUGRow)
            Return rowM_DRUGRow
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema into a new instance made by CreateInstance, but that
        ''' instance's typed column fields are not tied to the copied columns until InitVars looks
        ''' them up by name; without that call the Column properties of the clone would not return
        ''' its own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone builds its copy through CreateInstance below, which is why this cast
            ' to M_DRUGDataTable holds.
            Dim cln As M_DRUGDataTable = CType(MyBase.Clone,M_DRUGDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Lets base DataTable operations such as Clone and Copy produce an M_DRUGDataTable
            ' rather than a plain DataTable.
            Return New M_DRUGDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds each column field to the column of the same name in this table's Columns
        ''' collection; it creates nothing itself. Columns("...") returns Nothing when a name is
        ''' missing, so an absent column leaves its field empty and the matching Column property
        ''' returns Nothing instead of failing here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnECLAIM_NO = MyBase.Columns("ECLAIM_NO")
            Me.columnHCODE = MyBase.Columns("HCODE")
            Me.columnDIDSTD = MyBase.Columns("DIDSTD")
            Me.columnDIDNAME = MyBase.Columns("DIDNAME")
            Me.columnREGNO = MyBase.Columns("REGNO")
            Me.columnDOSAGEFORM = MyBase.Columns("DOSAGEFORM")
            Me.columnCOMPANYNAME = MyBase.Columns("COMPANYNAME")
            Me.columnSTRENGTH = MyBase.Columns("STRENGTH")
            Me.columnUNIT = MyBase.Columns("UNIT")
            Me.columnQTY = MyBase.Columns("QTY")
            Me.columnCOST = MyBase.Columns("COST")
            Me.columnDCOST = MyBase.Columns("DCOST")
            Me.columnRATECOST = MyBase.Columns("RATECOST")
            Me.columnTOTPAY1 = MyBase.Columns("TOTPAY1")
            Me.columnTOTCOPAY = MyBase.Columns("TOTCOPAY")
            Me.columnGRPCODE = MyBase.Columns("GRPCODE")
            Me.columnGRPNAME = MyBase.Columns("GRPNAME")
            Me.columnCATEGORY = MyBase.Columns("CATEGORY")
            Me.columnCATENAME = MyBase.Columns("CATENAME")
            Me.columnDTOTPAY1 = MyBase.Columns("DTOTPAY1")
            Me.columnDRUG_REMARK_CODE = MyBase.Columns("DRUG_REMARK_CODE")
            Me.columnPA_NO = MyBase.Columns("PA_NO")
            Me.columnSEQ = MyBase.Columns("SEQ")
            Me.columnDID = MyBase.Columns("DID")
            Me.columnTMTID = MyBase.Columns("TMTID")
            Me.columnSIGCODE = MyBase.Columns("SIGCODE")
            Me.columnSIGTEXT = MyBase.Columns("SIGTEXT")
        End Sub
        
        ''' <summary>
        ''' Creates the 27 columns in the order that fixes their ordinals, then applies limits and
        ''' defaults. Every column is a String except DCOST and DTOTPAY1, which are Decimal and
        ''' read-only; their values come from the expressions in InitExpressions.
        ''' MappingType.Element makes each column serialize as a child XML element of its row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' Each column is added right after it is created, so its position in Columns follows
            ' the order of these lines, which the ItemArray in both AddM_DRUGRow overloads depends
            ' on.
            Me.columnECLAIM_NO = New Global.System.Data.DataColumn("ECLAIM_NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECLAIM_NO)
            Me.columnHCODE = New Global.System.Data.DataColumn("HCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHCODE)
            Me.columnDIDSTD = New Global.System.Data.DataColumn("DIDSTD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIDSTD)
            Me.columnDIDNAME = New Global.System.Data.DataColumn("DIDNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIDNAME)
            Me.columnREGNO = New Global.System.Data.DataColumn("REGNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGNO)
            Me.columnDOSAGEFORM = New Global.System.Data.DataColumn("DOSAGEFORM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOSAGEFORM)
            Me.columnCOMPANYNAME = New Global.System.Data.DataColumn("COMPANYNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPANYNAME)
            Me.columnSTRENGTH = New Global.System.Data.DataColumn("STRENGTH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTRENGTH)
            Me.columnUNIT = New Global.System.Data.DataColumn("UNIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIT)
            Me.columnQTY = New Global.System.Data.DataColumn("QTY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY)
            Me.columnCOST = New Global.System.Data.DataColumn("COST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOST)
            Me.columnDCOST = New Global.System.Data.DataColumn("DCOST", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDCOST)
            Me.columnRATECOST = New Global.System.Data.DataColumn("RATECOST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRATECOST)
            Me.columnTOTPAY1 = New Global.System.Data.DataColumn("TOTPAY1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTPAY1)
            Me.columnTOTCOPAY = New Global.System.Data.DataColumn("TOTCOPAY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTCOPAY)
            Me.columnGRPCODE = New Global.System.Data.DataColumn("GRPCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGRPCODE)
            Me.columnGRPNAME = New Global.System.Data.DataColumn("GRPNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGRPNAME)
            Me.columnCATEGORY = New Global.System.Data.DataColumn("CATEGORY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCATEGORY)
            Me.columnCATENAME = New Global.System.Data.DataColumn("CATENAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCATENAME)
            Me.columnDTOTPAY1 = New Global.System.Data.DataColumn("DTOTPAY1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDTOTPAY1)
            Me.columnDRUG_REMARK_CODE = New Global.System.Data.DataColumn("DRUG_REMARK_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDRUG_REMARK_CODE)
            Me.columnPA_NO = New Global.System.Data.DataColumn("PA_NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPA_NO)
            Me.columnSEQ = New Global.System.Data.DataColumn("SEQ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEQ)
            Me.columnDID = New Global.System.Data.DataColumn("DID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDID)
            Me.columnTMTID = New Global.System.Data.DataColumn("TMTID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTMTID)
            Me.columnSIGCODE = New Global.System.Data.DataColumn("SIGCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSIGCODE)
            Me.columnSIGTEXT = New Global.System.Data.DataColumn("SIGTEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSIGTEXT)
            ' MaxLength caps string length and a longer value is rejected when stored: with 11 for
            ' ECLAIM_NO, "12345678901" fits and "123456789012" does not.
            Me.columnECLAIM_NO.MaxLength = 11
            Me.columnHCODE.MaxLength = 255
            ' Caption only changes the display header; code and InitVars still find the column by
            ' the name DIDSTD.
            Me.columnDIDSTD.Caption = "CODE"
            Me.columnDIDSTD.MaxLength = 255
            Me.columnUNIT.MaxLength = 50
            Me.columnQTY.MaxLength = 50
            Me.columnCOST.MaxLength = 50
            ' ReadOnly blocks direct writes to DCOST, so its value can only come from its
            ' expression.
            Me.columnDCOST.ReadOnly = true
            Me.columnRATECOST.MaxLength = 50
            ' "0.00" is stored in each new row's TOTPAY1 until overwritten, so DTOTPAY1 is
            ' computed from that text rather than from an empty value when no amount is given.
            Me.columnTOTPAY1.DefaultValue = CType("0.00",String)
            Me.columnTOTPAY1.MaxLength = 50
            Me.columnTOTCOPAY.DefaultValue = CType("0.00",String)
            Me.columnTOTCOPAY.MaxLength = 50
            ' DTOTPAY1 is read-only like DCOST, and its Caption is set to an empty string rather
            ' than left to fall back to the column name.
            Me.columnDTOTPAY1.ReadOnly = true
            Me.columnDTOTPAY1.Caption = ""
            ' PA_NO allows 20 characters and SEQ, DID and TMTID 30 each; DIDNAME, REGNO,
            ' DOSAGEFORM, COMPANYNAME, STRENGTH, GRPCODE, GRPNAME, CATEGORY, CATENAME and
            ' DRUG_REMARK_CODE get no MaxLength line and keep the default of -1, meaning no limit.
            Me.columnPA_NO.MaxLength = 20
            Me.columnSEQ.MaxLength = 30
            Me.columnDID.MaxLength = 30
            Me.columnTMTID.MaxLength = 30
            Me.columnSIGCODE.MaxLength = 50
            Me.columnSIGTEXT.MaxLength = 255
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with defaults applied; unlike AddM_DRUGRow it is not in the table
        ''' until the caller adds it to Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewM_DRUGRow() As M_DRUGRow
            Return CType(Me.NewRow,M_DRUGRow)
        End Function
        
        ''' <summary>
        ''' DataTable calls this whenever it needs a row object, including for NewRow and when
        ''' loading data, so rows of this table are M_DRUGRow and the casts elsewhere hold.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New M_DRUGRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base table which row class to expect, matching the type built in
        ''' NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(M_DRUGRow)
        End Function
        
        ''' <summary>
        ''' Makes DCOST and DTOTPAY1 computed from the string columns COST and TOTPAY1; the
        ''' lowercase names in the expressions still resolve to those columns. It reads DCOSTColumn
        ''' and DTOTPAY1Column, so the column fields must already be bound.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitExpressions()
            ' convert parses COST as a decimal and is recomputed when COST changes; "20" gives 20,
            ' while COST text that can't be parsed as a number makes the evaluation throw instead
            ' of producing a value.
            Me.DCOSTColumn.Expression = "convert(cost,'System.Decimal')"
            ' Same conversion for TOTPAY1, so with no payment text given DTOTPAY1 is computed from
            ' the "0.00" default.
            Me.DTOTPAY1Column.Expression = "convert(totpay1,'System.Decimal')"
        End Sub
        
        ''' <summary>
        ''' Runs the base handler first, then raises M_DRUGRowChanged with the row cast to M_DRUGRow
        ''' and the same action, so typed subscribers need no conversion of their own.
        ''' M_DRUGRowChangedEvent is the event's hidden delegate field; testing it for Nothing skips
        ''' building the event object when no one listens.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.M_DRUGRowChangedEvent) Is Nothing) Then
                RaiseEvent M_DRUGRowChanged(Me, New M_DRUGRowChangeEvent(CType(e.Row,M_DRUGRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern for the changing phase, which runs before the change is committed, so an
        ''' exception from an M_DRUGRowChanging handler reaches the code that made the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.M_DRUGRowChangingEvent) Is Nothing) Then
                RaiseEvent M_DRUGRowChanging(Me, New M_DRUGRowChangeEvent(CType(e.Row,M_DRUGRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raises M_DRUGRowDeleted after the base handler; by then the row is in state Deleted, so
        ''' reading its current values inside a handler throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.M_DRUGRowDeletedEvent) Is Nothing) Then
                RaiseEvent M_DRUGRowDeleted(Me, New M_DRUGRowChangeEvent(CType(e.Row,M_DRUGRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raises M_DRUGRowDeleting before the delete takes effect, so handlers can still read the
        ''' row's values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.M_DRUGRowDeletingEvent) Is Nothing) Then
                RaiseEvent M_DRUGRowDeleting(Me, New M_DRUGRowChangeEvent(CType(e.Row,M_DRUGRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once instead of marking it Deleted as
        ''' row.Delete does, so no pending deletion remains for a later save to send.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveM_DRUGRow(ByVal row As M_DRUGRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Supplies the XML schema type for this table when it is serialized as XML, holding a
        ''' wildcard for schema elements, one for diffgram content and fixed attributes naming the
        ''' dataset namespace and the table class. It also adds the dataset schema to xs unless a
        ''' byte-identical copy is already there.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A separate EclaimDS instance provides the dataset namespace and its serializable
            ' schema without touching any caller's data.
            Dim ds As EclaimDS = New EclaimDS()
            ' The first wildcard accepts zero or more elements from the XML Schema namespace,
            ' covering an inline schema; Lax validates them only where a definition is known.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard requires at least one element from the diffgram namespace, and
            ' MaxOccurs stays at its default of one.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' namespace and tableTypeName are fixed attributes, so readers of the schema learn
            ' which dataset namespace and which table class the type stands for.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "M_DRUGDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' A duplicate check is only needed when xs already holds schemas for the same target
            ' namespace; otherwise control falls through to the Add below.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is written into s1 once; each candidate is then written
                    ' into s2 and compared byte by byte.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' SetLength(0) empties s2 so bytes from the previous candidate don't leak
                        ' into this comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Different lengths already mean different schemas, so only equal-length
                        ' pairs are scanned.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Stops at the end of s1 or at the first differing byte. For two
                            ' 500-byte schemas that differ at byte index 40, both ReadByte calls
                            ' have moved to position 41, the loop exits with Position 41 rather
                            ' than 500, and the next candidate is tried.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 means every byte matched, so an identical
                            ' schema is already present and returning here avoids adding it twice;
                            ' the Finally block still closes both streams.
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
            ' Reached when the namespace was absent or no candidate matched byte for byte, so the
            ' dataset schema is added before the type is returned.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class L_DRUG_CATALOGDataTable
        Inherits Global.System.Data.TypedTableBase(Of L_DRUG_CATALOGRow)
        
        ''' <summary>
        ''' Creates an empty L_DRUG_CATALOG table with its columns; BeginInit and EndInit bracket
        ''' InitClass so the column setup completes as a single initialization step.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "L_DRUG_CATALOG"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Builds an empty typed table that carries over settings from an existing table but none
        ''' of its columns or rows. CaseSensitive, Locale and Namespace are copied only where the
        ''' source differs from its DataSet, so values it merely inherited stay inherited here.
        ''' table.DataSet is read without a check, so the source table must belong to a DataSet.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture name strings rather than as objects.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied whatever the DataSet holds.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor: the base restores columns and rows from info, after which
        ''' InitVars binds the column fields to the restored columns by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each of these column properties returns the field bound when the columns are set up, and
        ''' returns Nothing until that binding has happened.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HOSPDRUGCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHOSPDRUGCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PRODUCTCATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRODUCTCAT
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
        Public ReadOnly Property SPECPREPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSPECPREP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENERICNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENERICNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TRADENAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTRADENAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DSFCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDSFCODE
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
        Public ReadOnly Property STRENGTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTRENGTH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CONTENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONTENT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UNITPRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNITPRICE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DISTRIBUTORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDISTRIBUTOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MANUFACTURERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMANUFACTURER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ISEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnISED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NDC24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNDC24
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PACKSIZEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPACKSIZE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PACKPRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPACKPRICE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UPDATEFLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPDATEFLAG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DATECHANGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDATECHANGE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DATEUPDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDATEUPDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DATEEFFECTIVEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDATEEFFECTIVE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FILENAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFILENAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFLAG
            End Get
        End Property
        
        ''' <summary>
        ''' Gives the same value as Rows.Count; Browsable(false) hides it from designer property
        ''' grids.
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
        ''' Returns the row at a zero-based position cast to L_DRUG_CATALOGRow; an index outside 0
        ''' to Count minus 1 makes Rows throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As L_DRUG_CATALOGRow
            Get
                Return CType(Me.Rows(index),L_DRUG_CATALOGRow)
            End Get
        End Property
        
    End Class
    
End Class
