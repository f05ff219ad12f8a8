''' <summary>
''' Compares two ListView rows by the text of sub-item 4 using culture-sensitive String.CompareTo,
''' and negates the result unless the direction given to the constructor is Ascending.
''' </summary>
Public Class SortByPlotConverter
    Implements IComparer

    Private m_Sort As SortOrder = SortOrder.None

    Public Sub New(ByVal Sort As SortOrder)
        m_Sort = Sort
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim a As ListViewItem = CType(x, ListViewItem)
        Dim b As ListViewItem = CType(y, ListViewItem)
        Dim StringA, StringB As String
        ' Sub-item 4 is the converter column, so every row needs at least five sub-items.
        StringA = a.SubItems.Item(4).Text
        StringB = b.SubItems.Item(4).Text
        ' None and Descending both take the negated branch, so comparing "b" with "a" gives a
        ' positive result when ascending and a negative one otherwise.
        If m_Sort = SortOrder.Ascending Then
            Return StringA.CompareTo(StringB)
        Else
            Return 0 - StringA.CompareTo(StringB)
        End If
    End Function
End Class
