''' <summary>
''' Sorts the rows of this WinForms list view when a column header is clicked, and copies the first
''' two cells of a row into TextBox1 and TextBox2 when a row is clicked, double-clicked or the
''' selection changes. Header clicks alternate between two sorter classes using the string flag
''' ascendenteor. That flag flips between "0" and "1" on every header click, whichever column is
''' clicked, and showmonedero runs after each sort. Typing in txtbusq calls monelist on each change,
''' and Button1 calls fillmoneDETALLE.
''' </summary>
Public Class monedero
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub ListView1_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' A value of "0" picks ListViewColumnSort and sets the flag to "1". Any other value picks
        ' ListViewColumnSortDESC and sets it to "0", so successive header clicks, on the same
        ' column or on different ones, alternate between the two sorters.
        If ascendenteor = "0" Then

            Dim ordenador As New ListViewColumnSort(e.Column)

            If ListView1.Sorting = Windows.Forms.SortOrder.Ascending Then
                ListView1.Sorting = Windows.Forms.SortOrder.Descending
            Else
                ListView1.Sorting = Windows.Forms.SortOrder.Ascending
            End If
            ListView1.Sorting = ordenador.Sorting
            ' Columns 3 and 4 compare as numbers, columns 0 to 2 and 5 to 9 as strings, and Case
            ' 100 selects date comparison. Any other column index keeps the sorter's default
            ' comparison type.
            Select Case e.Column
                Case 0
                    ordenador.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 1
                    ordenador.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 2
                    ordenador.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 3
                    ordenador.CompararPor = ListViewColumnSort.TipoCompare.Numero
                Case 4
                    ordenador.CompararPor = ListViewColumnSort.TipoCompare.Numero
                Case 5
                    ordenador.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 6
                    ordenador.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 7
                    ordenador.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 8
                    ordenador.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 9
                    ordenador.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 100
                    ordenador.CompararPor = ListViewColumnSort.TipoCompare.Fecha

            End Select
            ' Assigning ListViewItemSorter makes the ListView re-sort its items with this comparer
            ' straight away.
            ListView1.ListViewItemSorter = ordenador

            ascendenteor = "1"
        Else
            Dim ordenador As New ListViewColumnSortDESC(e.Column)
            If ListView1.Sorting = Windows.Forms.SortOrder.Ascending Then
                ListView1.Sorting = Windows.Forms.SortOrder.Descending
            Else
                ListView1.Sorting = Windows.Forms.SortOrder.Ascending
            End If
            ListView1.Sorting = ordenador.Sorting
            ' This is the same column-to-type mapping as the ascending branch, so a change to the
            ' columns must be made in both Select blocks.
            Select Case e.Column
                Case 0
                    ordenador.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 1
                    ordenador.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 2
                    ordenador.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 3
                    ordenador.CompararPor = ListViewColumnSortDESC.TipoCompare.Numero
                Case 4
                    ordenador.CompararPor = ListViewColumnSortDESC.TipoCompare.Numero
                Case 5
                    ordenador.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 6
                    ordenador.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 7
                    ordenador.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 8
                    ordenador.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 9
                    ordenador.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 100
                    ordenador.CompararPor = ListViewColumnSortDESC.TipoCompare.Fecha

            End Select
            ListView1.ListViewItemSorter = ordenador
            ascendenteor = "0"
        End If
        ' Runs after either branch, once the new sorter is already in place.
        showmonedero()
    End Sub

    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        ' FocusedItem is Nothing when no row has focus. The resulting exception is swallowed, and
        ' both text boxes keep their previous text. SubItems(1) also throws for a row with fewer
        ' than two cells.
        Try
            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
            TextBox2.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(1).Text
        Catch ex As Exception

        End Try
    End Sub
  
    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick
        ' Same copy as the single click, so a double-click leaves the same two values in the
        ' boxes.
        Try
            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
            TextBox2.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(1).Text
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        ' Reads the focused row, which is not necessarily the selected one. With no focused row,
        ' the Catch leaves the boxes unchanged.
        Try
            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
            TextBox2.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(1).Text
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtbusq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbusq.TextChanged
        ' Runs monelist on every change to txtbusq, including each keystroke and clearing the box.
        monelist()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        fillmoneDETALLE()
    End Sub
End Class
