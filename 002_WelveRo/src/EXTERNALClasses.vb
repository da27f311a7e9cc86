''' <summary>
''' Orders ListView rows by the text of one column, compared case-insensitively, through the nested
''' IComparer. SortColumn picks the subitem and Order picks ascending, descending or none; both are
''' read at each comparison, so changing them affects the next sort.
''' </summary>
Public Class EXTERNALClasses
    Public Class colSorter
        Implements IComparer
        ''' <summary>
        ''' Index into SubItems, where 0 is the item's own text; an index beyond an item's subitems
        ''' throws during Compare.
        ''' </summary>
        Private ColumnToSort As Int32 = 0
        ''' <summary>
        ''' Until Order is set every comparison returns 0 and nothing moves.
        ''' </summary>
        Private OrderOfSort As SortOrder = SortOrder.None
        Private ObjectCompare As System.Collections.CaseInsensitiveComparer
        Public Sub New()
            ObjectCompare = New System.Collections.CaseInsensitiveComparer()
        End Sub
        Public Overloads Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            ' Both arguments must be ListViewItem objects, otherwise the cast throws.
            Dim listviewX As ListViewItem = CType(x, ListViewItem)
            Dim listviewY As ListViewItem = CType(y, ListViewItem)
            Dim CompareResult As Integer
            ' Example: "apple" against "Banana" is negative, so ascending puts apple first and
            ' descending reverses it, while "abc" and "ABC" tie.
            CompareResult = ObjectCompare.Compare(listviewX.SubItems(ColumnToSort).Text, _
                        listviewY.SubItems(ColumnToSort).Text)
            If (OrderOfSort = Windows.Forms.SortOrder.Ascending) Then
                Return CompareResult
            ElseIf (OrderOfSort = Windows.Forms.SortOrder.Descending) Then
                'descending sort is selected, 
                'return negative result of compare operation
                Return (-CompareResult)
            Else
                Return 0
            End If
        End Function
        Public Property SortColumn() As Integer
            Set(ByVal Value As Integer)
                ColumnToSort = Value
            End Set
            Get
                Return ColumnToSort
            End Get
        End Property

        Public Property Order() As System.Windows.Forms.SortOrder
            Set(ByVal Value As System.Windows.Forms.SortOrder)
                OrderOfSort = Value
            End Set
            Get
                Return OrderOfSort
            End Get
        End Property
    End Class
End Class
