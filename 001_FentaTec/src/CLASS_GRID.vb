' Styles invoice DataGridViews by column position and prepares their source tables with a
' check-box column. Agregar_Columna_Check puts a Boolean column at the front of a DataTable. Bound
' to a grid, that table gives the layout FORMATO_FACTURA_CFDI expects: the check box in column 0
' and the invoice fields shifted one place right. The two NOSEL routines style the same fields
' without the check box, so each of their indexes is one lower. Every routine sets headers, widths
' and read-only flags by index, so the source query's column order must match.
Imports System.Data

Public Class CLASS_GRID

    ''' <summary>
    ''' Columns are styled by position, not by name. The grid needs at least 10 columns, in exactly
    ''' this order, or the indexer throws; an 11th, the status, is styled when the list has it.
    ''' </summary>
    Sub FORMATO_FACTURA_CFDI(ByVal FACTURA As DataGridView)
        With (FACTURA)
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            ' Turning off the blank new-row line keeps Rows.Count equal to the number of data rows
            ' and stops users from typing rows into the grid.
            .AllowUserToAddRows = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersDefaultCellStyle.SelectionBackColor = Color.Silver
            .RowHeadersWidth = 5
            .RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
            .RowTemplate.Height = 20
            ' Headers use 9-point bold Calibri and cells 8-point bold; all three routines repeat
            ' these same grid-wide settings before touching columns.
            .ColumnHeadersDefaultCellStyle.Font = New Font("Calibri", 9, FontStyle.Bold, GraphicsUnit.Point, 0)
            .RowHeadersDefaultCellStyle.Font = New Font("Calibri", 9, FontStyle.Bold, GraphicsUnit.Point, 0)
            .RowsDefaultCellStyle.Font = New Font("Calibri", 8, FontStyle.Bold, GraphicsUnit.Point, 0)

            .Columns(0).HeaderText = "Sel."
            .Columns(0).Width = 60
            ' Column 0, the selection check box, is the only editable column; all other columns
            ' are read-only, so ticking it is the only edit a user can make.
            .Columns(0).ReadOnly = False

            .Columns(1).HeaderText = "NumFact"
            .Columns(1).Width = 60
            .Columns(1).ReadOnly = True

            .Columns(2).HeaderText = "Cajero"
            .Columns(2).Width = 80
            .Columns(2).ReadOnly = True

            .Columns(3).HeaderText = "Fechaventa"
            .Columns(3).Width = 80
            .Columns(3).ReadOnly = True

            .Columns(4).HeaderText = "Neto"
            .Columns(4).Width = 80
            .Columns(4).ReadOnly = True
            .Columns(5).HeaderText = "FormaPago"
            .Columns(5).Width = 80
            .Columns(5).ReadOnly = True
            .Columns(6).HeaderText = "Monedapago"
            .Columns(6).Width = 100
            .Columns(6).ReadOnly = True
            ' The payment currency stays in the row but is hidden from view, in all three layouts.
            .Columns(6).Visible = False
            .Columns(7).HeaderText = "Nombre"
            .Columns(7).Width = 200
            .Columns(7).ReadOnly = True

            .Columns(8).HeaderText = "Contacto"
            .Columns(8).Width = 200
            .Columns(8).ReadOnly = True

            .Columns(9).HeaderText = "Telefono"
            .Columns(9).Width = 80
            .Columns(9).ReadOnly = True

            ' Count > 10 means an 11th column exists. A list without the status field has exactly
            ' 10 columns and skips this block instead of throwing.
            If .Columns.Count > 10 Then
                .Columns(10).HeaderText = "IDESTATUSCFDI"
                .Columns(10).Width = 80
                .Columns(10).ReadOnly = True
                .Columns(10).Visible = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same fields as FORMATO_FACTURA_CFDI without the selection column, so each sits one index
    ''' lower. There is no count check here. The grid needs at least 10 columns, with the status at
    ''' index 9, or the indexer throws.
    ''' </summary>
    Sub FORMATO_FACTURA_CFDI_NOSEL(ByVal FACTURA As DataGridView)
        With (FACTURA)
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            .AllowUserToAddRows = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersDefaultCellStyle.SelectionBackColor = Color.Silver
            .RowHeadersWidth = 5
            .RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
            .RowTemplate.Height = 20
            .ColumnHeadersDefaultCellStyle.Font = New Font("Calibri", 9, FontStyle.Bold, GraphicsUnit.Point, 0)
            .RowHeadersDefaultCellStyle.Font = New Font("Calibri", 9, FontStyle.Bold, GraphicsUnit.Point, 0)
            .RowsDefaultCellStyle.Font = New Font("Calibri", 8, FontStyle.Bold, GraphicsUnit.Point, 0)

            .Columns(0).HeaderText = "NumFact"
            .Columns(0).Width = 60
            .Columns(0).ReadOnly = True

            .Columns(1).HeaderText = "Cajero"
            .Columns(1).Width = 80
            .Columns(1).ReadOnly = True

            .Columns(2).HeaderText = "Fechaventa"
            .Columns(2).Width = 80
            .Columns(2).ReadOnly = True

            .Columns(3).HeaderText = "Neto"
            .Columns(3).Width = 80
            .Columns(3).ReadOnly = True
            .Columns(4).HeaderText = "FormaPago"
            .Columns(4).Width = 80
            .Columns(4).ReadOnly = True
            .Columns(5).HeaderText = "Monedapago"
            .Columns(5).Width = 100
            .Columns(5).ReadOnly = True
            .Columns(5).Visible = False
            .Columns(6).HeaderText = "Nombre"
            .Columns(6).Width = 200
            .Columns(6).ReadOnly = True

            .Columns(7).HeaderText = "Contacto"
            .Columns(7).Width = 200
            .Columns(7).ReadOnly = True

            .Columns(8).HeaderText = "Telefono"
            .Columns(8).Width = 80
            .Columns(8).ReadOnly = True

            ' The status column is hidden, matching index 10 in the selectable layout.
            .Columns(9).HeaderText = "IDESTATUSCFDI"
            .Columns(9).Width = 80
            .Columns(9).ReadOnly = True
            .Columns(9).Visible = False
        End With
    End Sub


    ''' <summary>
    ''' Matches FORMATO_FACTURA_CFDI_NOSEL for indexes 0 to 8. Index 9 is styled as a visible Tipo
    ''' column instead of the hidden status. At least 10 columns are required.
    ''' </summary>
    Sub FORMATO_FACTURA_CFDI_NOSEL_CONSOLA(ByVal FACTURA As DataGridView)
        With (FACTURA)
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            .AllowUserToAddRows = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersDefaultCellStyle.SelectionBackColor = Color.Silver
            .RowHeadersWidth = 5
            .RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
            .RowTemplate.Height = 20
            .ColumnHeadersDefaultCellStyle.Font = New Font("Calibri", 9, FontStyle.Bold, GraphicsUnit.Point, 0)
            .RowHeadersDefaultCellStyle.Font = New Font("Calibri", 9, FontStyle.Bold, GraphicsUnit.Point, 0)
            .RowsDefaultCellStyle.Font = New Font("Calibri", 8, FontStyle.Bold, GraphicsUnit.Point, 0)

            .Columns(0).HeaderText = "NumFact"
            .Columns(0).Width = 60
            .Columns(0).ReadOnly = True

            .Columns(1).HeaderText = "Cajero"
            .Columns(1).Width = 80
            .Columns(1).ReadOnly = True

            .Columns(2).HeaderText = "Fechaventa"
            .Columns(2).Width = 80
            .Columns(2).ReadOnly = True

            .Columns(3).HeaderText = "Neto"
            .Columns(3).Width = 80
            .Columns(3).ReadOnly = True
            .Columns(4).HeaderText = "FormaPago"
            .Columns(4).Width = 80
            .Columns(4).ReadOnly = True
            .Columns(5).HeaderText = "Monedapago"
            .Columns(5).Width = 100
            .Columns(5).ReadOnly = True
            .Columns(5).Visible = False
            .Columns(6).HeaderText = "Nombre"
            .Columns(6).Width = 200
            .Columns(6).ReadOnly = True

            .Columns(7).HeaderText = "Contacto"
            .Columns(7).Width = 200
            .Columns(7).ReadOnly = True

            .Columns(8).HeaderText = "Telefono"
            .Columns(8).Width = 80
            .Columns(8).ReadOnly = True

            .Columns(9).HeaderText = "Tipo"
            .Columns(9).Width = 80
            .Columns(9).ReadOnly = True

        End With
    End Sub

    ''' <summary>
    ''' Adds an unchecked-by-default Boolean column named "0" as the first column of the given table
    ''' and returns that same table.
    ''' </summary>
    Function Agregar_Columna_Check(ByVal TBL As DataTable) As DataTable
        Dim DC As DataColumn
        Dim TABLECHECK As New DataTable
        Dim NCOL As Integer

        DC = New DataColumn

        ' TABLECHECK refers to the caller's table, not a copy, so the column is added to TBL
        ' itself. The New DataTable created in the declaration is dropped.
        TABLECHECK = TBL
        ' The name "0" must not already be in the table, or Columns.Add throws a
        ' DuplicateNameException. Calling this twice on one table fails that way.
        DC.ColumnName = "0"
        DC.DefaultValue = 0
        DC.ReadOnly = False
        DC.Unique = False
        DC.DataType = System.Type.GetType("System.Boolean")

        TABLECHECK.Columns.Add(DC)
        ' Add appends at the end, so the new column sits at Count - 1. For example, a 10-column
        ' invoice table grows to 11. The check column moves from index 10 to 0, and the ten fields
        ' shift to indexes 1 through 10. That is the layout FORMATO_FACTURA_CFDI styles, with the
        ' status at 10.
        NCOL = TBL.Columns.Count
        TBL.Columns(NCOL - 1).SetOrdinal(0)

        Return TBL
    End Function
End Class
