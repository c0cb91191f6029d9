' Compares two ListView rows by the text of one subitem column for a ListView sorter, with the
' same date, numeric and case-insensitive text modes as the ascending comparer, but with Sorting
' starting at Descending. Compare picks the mode from CompararPor and reverses the sign for
' descending order. It falls back to text comparison when a date or number fails to parse. The
' public fields are read on each call, so they are set before sorting starts.
Imports System.Collections
Imports system.ComponentModel

Public Class ListViewColumnSortDESC : Implements IComparer

    Public Enum TipoCompare
        Cadena = 0
        Numero = 1
        Fecha = 2
    End Enum

    Public CompararPor As TipoCompare
    Public ColumnIndex As Integer = 0
    ''' <summary>
    ''' Default direction: an earlier date or smaller number yields 1 here, placing the later or
    ''' larger value first.
    ''' </summary>
    Public Sorting As SortOrder = SortOrder.Descending

    Sub New()

    End Sub

    Sub New(ByVal columna As Integer)
        Me.ColumnIndex = columna
    End Sub

    Public Overridable Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements IComparer.Compare
        Dim compResult As Integer
        Dim innerCompareResult As Integer = -1
        Dim listCompareResult As Integer = 1
        ' None makes every pair compare equal.
        If Me.Sorting = SortOrder.None Then
            compResult = 0
        Else
            ' The casts and subitem lookups sit outside the Try blocks, so a non-ListViewItem or a
            ' missing column throws to the caller.
            Dim strA As String = CType(a, ListViewItem).SubItems(ColumnIndex).Text
            Dim strB As String = CType(b, ListViewItem).SubItems(ColumnIndex).Text
            If Me.Sorting = SortOrder.Descending Then
                innerCompareResult = 1
                listCompareResult = -1
            End If
            Select Case CompararPor
                Case TipoCompare.Fecha
                    Try
                        Dim d1 As Date
                        Dim d2 As Date
                        d1 = Date.Parse(strA)
                        d2 = Date.Parse(strB)
                        If (d1 < d2) Then
                            compResult = innerCompareResult
                        ElseIf (d1 = d2) Then
                            compResult = 0
                        Else
                            compResult = listCompareResult
                        End If
                    Catch
                        ' Unparseable dates are compared as case-insensitive text, with the
                        ' direction's sign applied.
                        compResult = String.Compare(strA, strB, True) * listCompareResult
                    End Try
                Case TipoCompare.Numero
                    Try
                        Dim d1 As Decimal
                        Dim d2 As Decimal
                        ' The round trip through FormatCurrency rounds to regional currency
                        ' digits; text that is not numeric throws and uses the text fallback.
                        d1 = CDec(FormatCurrency(strA))
                        d2 = CDec(FormatCurrency(strB))
                        strA = d1.ToString
                        strB = d2.ToString
                        Dim n1 As Decimal
                        Dim n2 As Decimal
                        ' Reparsing the Decimal's own string gives back d1 and d2, so the
                        ' comparison rests on the currency-rounded values.
                        n1 = Decimal.Parse(strA)
                        n2 = Decimal.Parse(strB)
                        If (n1 < n2) Then
                            compResult = innerCompareResult
                        ElseIf (n1 = n2) Then
                            compResult = 0
                        Else
                            compResult = listCompareResult
                        End If
                    Catch
                        compResult = String.Compare(strA, strB, True) * listCompareResult
                    End Try
                Case Else
                    compResult = String.Compare(strA, strB, True) * listCompareResult
            End Select
        End If
        Return (compResult)
    End Function


    Public Sub listponer()

    End Sub
End Class
