' Stand-in for ComponentOne's multi-select box (C1.Win.Input.C1MultiSelect), which no registry serves: a
' CheckedListBox that ticks on one click, with only the members that Form1 calls.
Namespace Global.C1.Win.Input

    Public Class C1MultiSelect
        Inherits CheckedListBox

        Public Sub New()
            CheckOnClick = True
        End Sub

        Public Property TagWrap As Boolean

        ' The ticked items, in list order.
        Public Shadows ReadOnly Property SelectedItems As List(Of CheckListItem)
            Get
                Return Enumerable.Range(0, Items.Count).Where(Function(i) GetItemChecked(i)).Select(Function(i) New CheckListItem With {.Value = Items(i)}).ToList()
            End Get
        End Property
    End Class

    Public Class CheckListItem
        Public Property Value As Object
    End Class
End Namespace
