' Extends the report tables' partial classes, hooking column-change validation on the articles
' table.
Partial Class DATAREPORTS
    Partial Class REPArticulosDataTable


        ''' <summary>
        ''' Runs before each column value is committed; with an empty body, every proposed value is
        ''' accepted unchanged.
        ''' </summary>
        Private Sub REPArticulosDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging

        End Sub

    End Class


    Partial Class REPCATPROVDataTable

    End Class

End Class
