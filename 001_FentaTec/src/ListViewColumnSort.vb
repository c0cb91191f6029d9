' Orders ListView rows by the text of one subitem column, through the non-generic IComparer a
' ListView sorter uses. Compare reads both items' column text and picks a date, numeric or
' case-insensitive text comparison from CompararPor. It flips the sign when Sorting is Descending,
' and falls back to text when parsing fails. ColumnIndex, Sorting and CompararPor are public
' fields read on each call, so they are set before a sort.
Imports System.Collections
Imports system.ComponentModel

Public Class ListViewColumnSort : Implements IComparer
    Public CompararPor As TipoCompare
    ''' <summary>
    ''' Zero-based subitem index; both items need a subitem here, or the lookup throws outside any
    ''' Try.
    ''' </summary>
    Public ColumnIndex As Integer = 0
    Public Sorting As SortOrder = SortOrder.Ascending

    Public Sub New()
    End Sub

    Public Sub New(ByVal columna As Integer)
        Me.ColumnIndex = columna
    End Sub

    Public Enum TipoCompare
        Cadena = 0
        Numero = 1
        Fecha = 2
    End Enum


    Public Overridable Function Compare(ByVal a As Object, ByVal b As Object) As Integer Implements IComparer.Compare
        Dim compResult As Integer
        ' Sign pair for ascending: smaller gives -1, larger +1; descending swaps them, so "2" vs
        ' "10" as numbers returns -1 ascending and 1 descending.
        Dim innerCompareResult As Integer = -1
        Dim listCompareResult As Integer = 1
        ' None reports every pair as equal.
        If Me.Sorting = SortOrder.None Then
            compResult = 0
        Else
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
                        ' Text that is not a date in the current culture is compared
                        ' case-insensitively here, still signed by direction.
                        compResult = String.Compare(strA, strB, True) * listCompareResult
                    End Try
                Case TipoCompare.Numero
                    Try
                        Dim d1 As Decimal
                        Dim d2 As Decimal
                        ' FormatCurrency formats under regional settings, so values round to the
                        ' region's currency digits before comparing; non-numeric text throws into
                        ' the text fallback.
                        d1 = CDec(FormatCurrency(strA))
                        d2 = CDec(FormatCurrency(strB))
                        strA = d1.ToString
                        strB = d2.ToString
                        Dim n1 As Decimal
                        Dim n2 As Decimal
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
End Class
