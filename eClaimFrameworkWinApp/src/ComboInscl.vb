' A combo box of benefit-right entries, each a three-letter code followed by a label, that reads
' and selects the current right by its code. Entries are added on the first ParentChanged at run
' time. SetDefault runs on both ParentChanged and HandleCreated and selects DefaultMaininscl from
' EclaimModule; before the list is filled, that selection does nothing. Right_id yields the
' three-letter code, or "ALL" for the optional all entry, and Right_main folds the selection into
' one letter.
Partial Public Class ComboInscl
    Private first_shown As Boolean = True
    ''' <summary>
    ''' ตั้งแต่ 2011 จะเปลี่ยนจาก ใส่แบบเดิม มาเป็น ID (ความหมาย)
    ''' ชื่อใหม่ จะเป็นแค่ ID
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly rightArr As String() = New String() {"UCS สิทธิ UC" _
                                                                                        , "OFC ข้าราชการ" _
                                                                                        , "SSS ประกันสังคม" _
                                                                                        , "LGO อปท" _
                                                                                        , "NHS สิทธิ สปสช." _
                                                                                        }
    ''' <summary>
    ''' Prefix search over rightArr: "LGO" returns the LGO entry. An empty id matches the first
    ''' entry, and an unknown id returns an empty string.
    ''' </summary>
    Public Function getRightFullName(ByVal right_id As String) As String
        For Each elm As String In rightArr
            If elm.StartsWith(right_id) Then
                Return elm
            End If
        Next
        Return ""
    End Function

    Public Property Enable_Selectall() As Boolean
        Get

        End Get
        Set(ByVal value As Boolean)
            ' Setting True inserts the all entry at index 0 on each call, so setting it twice adds
            ' it twice; setting False does nothing.
            If value Then Me.Items.Insert(0, "ทั้งหมด")
        End Set
    End Property


    Public Property Right_id() As String
        Get
            If Not Me.SelectedItem Is Nothing AndAlso Me.SelectedItem <> "ทั้งหมด" Then

                ' Substring(0, 3) relies on every real entry starting with a three-letter code, as
                ' those in rightArr do.
                Return Me.SelectedItem.ToString.Substring(0, 3)
            ElseIf Not Me.SelectedItem Is Nothing AndAlso Me.SelectedItem.ToString = "ทั้งหมด" Then
                Return "ALL"
            Else
                Return ""
            End If

        End Get
        Set(ByVal value As String)
            If value <> "" And Me.Items.Count > 0 Then
                ' FindString matches a prefix and ignores case; an unknown code gives -1, which
                ' clears the selection.
                Dim i As Integer = Me.FindString(value)
                Me.SelectedIndex = i

            End If

        End Set
    End Property
    Public ReadOnly Property Right_main() As String
        Get
            If Me.SelectedItem Is Nothing Then Return ""
            Dim tmp As String = Me.SelectedItem.ToString
            ' Example: "UCS…" gives "U"; "OFC", "LGO" and "NHS" give "C"; "SSS" gives "S"; and the
            ' all entry falls through to "O".
            If tmp.StartsWith("U") Then
                tmp = "U"
            ElseIf tmp.StartsWith("O") Or tmp.StartsWith("L") Or tmp.StartsWith("N") Then
                tmp = "C"
            ElseIf tmp.StartsWith("S") Then
                tmp = "S"
            Else
                tmp = "O"
            End If
            Return tmp
        End Get
    End Property
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

    End Sub
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub SetDefault()

        Me.Right_id = DefaultMaininscl
    End Sub
    Private Sub ComboInscl_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        SetDefault()
    End Sub

    Private Sub ComboInscl_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ParentChanged
        ' Items are added only at run time, on the first parent change. Later parent changes
        ' leave the entries as they are.
        If Not Me.DesignMode Then
            If first_shown Then
                Me.Items.AddRange(rightArr)
                first_shown = False
            End If
            SetDefault()
        End If
    End Sub

End Class
