''' <summary>
''' Orders ListView rows for a column sort. Rows whose fore colour is the known colour Blue come
''' first whatever the order; the rest compare their column text as numbers, then numbers against
''' text, then by leading number, and last as plain strings. The column and SortOrder are set by the
''' constructor and read on every Compare call, so sorting by another column needs a new comparer.
''' </summary>
Friend NotInheritable Class ListViewItemComparer
    Implements IComparer

    ''' <summary>
    ''' Sub-item index read from both rows; an index past either row's sub-items throws and lands in
    ''' the catch.
    ''' </summary>
    Private col As Integer
    ''' <summary>
    ''' Only Ascending takes the ascending branches; None, the default left by the parameterless
    ''' constructor, sorts like Descending.
    ''' </summary>
    Public SortOrder As SortOrder

    ''' <summary>
    ''' Parsed numbers of the current comparison, overwritten on each call.
    ''' </summary>
    Private m_x As Double
    Private m_y As Double

    Friend Sub New()
        col = 0
    End Sub

    Friend Sub New(ByVal column As Integer, ByVal order As SortOrder)
        col = column
        SortOrder = order
    End Sub

    Friend Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

        Try

            'x is blue and y is not blue, -1 = go up.
            If CType(x, ListViewItem).ForeColor.ToKnownColor = KnownColor.Blue And
                CType(y, ListViewItem).ForeColor.ToKnownColor <> KnownColor.Blue Then

                Return -1

            End If

            'y is blue and x is not blue, 1 = go down.
            If CType(x, ListViewItem).ForeColor.ToKnownColor <> KnownColor.Blue And
               CType(y, ListViewItem).ForeColor.ToKnownColor = KnownColor.Blue Then

                Return 1

            End If

            'Both are numbers.
            If IsNumeric(CType(x, ListViewItem).SubItems(col).Text) And
                IsNumeric(CType(y, ListViewItem).SubItems(col).Text) Then

                m_x = CDbl(CType(x, ListViewItem).SubItems(col).Text)
                m_y = CDbl(CType(y, ListViewItem).SubItems(col).Text)

                If SortOrder = SortOrder.Ascending Then

                    If m_x < m_y Then Return -1
                    If m_x = m_y Then Return 0

                    Return 1

                Else

                    If m_x < m_y Then Return 1
                    If m_x = m_y Then Return 0

                    Return -1
                End If

            End If

            'Sort number and letters.
            If IsNumeric(CType(x, ListViewItem).SubItems(col).Text) And
                Not IsNumeric(CType(y, ListViewItem).SubItems(col).Text) Then

                ' In ascending order a numeric cell sorts before a text cell, and in descending
                ' order after it.
                If SortOrder = SortOrder.Ascending Then

                    Return -1

                Else

                    Return 1

                End If

            End If

            If Not IsNumeric(CType(x, ListViewItem).SubItems(col).Text) And
                IsNumeric(CType(y, ListViewItem).SubItems(col).Text) Then

                If SortOrder = SortOrder.Ascending Then

                    Return 1

                Else

                    Return -1

                End If

            End If

            'Sort literal string and found empty numeric.
            m_x = Val(CType(x, ListViewItem).SubItems(col).Text)
            m_y = Val(CType(y, ListViewItem).SubItems(col).Text)

            'Given string, but the result is a number.
            If m_x <> Nothing And m_y <> Nothing Then

                ' Reached only when both Val results are non-zero: "10 MB" against "9 MB" gives 10
                ' and 9, so ascending returns 1; a zero on either side, as for "abc", falls
                ' through to the string compare.
                If SortOrder = SortOrder.Ascending Then

                    If m_x < m_y Then Return -1
                    If m_x = m_y Then Return 0

                    Return 1

                Else

                    If m_x < m_y Then Return 1
                    If m_x = m_y Then Return 0

                    Return -1

                End If

            End If

            'Sort others letters.
            If SortOrder = SortOrder.Ascending Then

                Return String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)

            Else

                Return String.Compare(CType(y, ListViewItem).SubItems(col).Text, CType(x, ListViewItem).SubItems(col).Text)

            End If

        Catch ex As Exception

            ' Any cast or parse failure ranks x first.
            Return -1

        End Try

    End Function

End Class
