Imports System.Collections
Imports System.Windows.Forms

''' <summary>
''' Sorts ListView items by the text of one column, ascending or descending.
''' </summary>
Public Class ListViewComparer
    Implements IComparer
    ' Specifies the column to be sorted
    Private ColumnToSort As Integer
    Private OrderOfSort As SortOrder
    ' Class constructor.  Constructs the class with the 
    ' specific column to be sorted and used sort order
    Public Sub New(ByVal column_number As Integer, _
        ByVal sort_order As SortOrder)
        ColumnToSort = column_number
        OrderOfSort = sort_order


    End Sub
    ' Compares the items in the columns.
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim listviewX As ListViewItem
        Dim listviewY As ListViewItem
        ' Cast the objects to be compared to ListViewItem objects
        listviewX = CType(x, ListViewItem)
        listviewY = CType(y, ListViewItem)
        Dim xStr As String
        Dim yStr As String
        ' A row without this column compares as an empty string, so it sorts first when ascending.
        If listviewX.SubItems.Count <= ColumnToSort Then
            xStr = ""
        Else
            xStr = listviewX.SubItems(ColumnToSort).Text

        End If
        If listviewY.SubItems.Count <= ColumnToSort Then
            yStr = ""
        Else
            yStr = listviewY.SubItems(ColumnToSort).Text
        End If

        ' Compare the two items
        If OrderOfSort = SortOrder.Ascending Then
            ' The comparison is textual and culture-aware, so "10" sorts before "9".
            Return [String].Compare(xStr, yStr)
        Else
            Return [String].Compare(yStr, xStr)
        End If

    End Function
End Class
