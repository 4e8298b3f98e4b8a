''' <summary>
''' Two IComparer classes order ListView rows by the text of one subitem column, which the
''' constructor picks and which defaults to column 0. The first compares the texts as strings. The
''' second reads them as numbers with Val, so "50" sorts before "300" and "1200" rather than after
''' them. Both read the shared sorting flag on every call: True gives ascending order and False
''' reverses it.
''' </summary>
Class ListViewItemComparer
    Implements System.Collections.IComparer
    ''' <summary>
    ''' Every item compared must have a subitem at this index, or SubItems(col) throws.
    ''' </summary>
    Private col As Integer
    Public Sub New()

        col = 0

    End Sub
    Public Sub New(ByVal column As Integer)

        col = column

    End Sub
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare

        If sorting Then
            Return [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)

        Else
            ' Negating the string result reverses the order for descending, so no second comparer
            ' is needed.
            Return -[String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)

        End If
    End Function
End Class
Class ListViewItemComparer1
    Implements System.Collections.IComparer
    Private col As Integer
    Public Sub New()

        col = 0

    End Sub
    Public Sub New(ByVal column As Integer)

        col = column

    End Sub
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim xn As Double = 0
        Dim yn As Double = 0
        ' An empty cell stays 0 and sorts among the zero values.
        If DirectCast(x, ListViewItem).SubItems(col).Text <> "" Then
            xn = Val(DirectCast(x, ListViewItem).SubItems(col).Text)
        End If
        If DirectCast(y, ListViewItem).SubItems(col).Text <> "" Then
            yn = Val(DirectCast(y, ListViewItem).SubItems(col).Text)
        End If
        ' Equal values return 0 before the direction test, which would otherwise call them unequal
        ' and return -1 or 1.
        If xn = yn Then
            Return 0
        End If
        If sorting Then
            If xn > yn Then
                Return 1
            Else
                Return -1
            End If
        Else
            If xn > yn Then
                Return -1
            Else
                Return 1
            End If
        End If

    End Function
End Class
