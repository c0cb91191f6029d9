' Drives the sales ticket screens: it prints ticket documents, spells an amount out in Spanish
' words for pesos or dollars, lists the tickets of a date range, opens one ticket with its client
' and article lines in the ticketalta form, and marks that ticket as invoiced. Each query uses
' OleDb over DBACC when TIPCON is 1 and SqlClient over BDEXP otherwise, with matching SQL.
' ticketlist fills the tickets form. ticketfill then reads the ID in tickets.TextBox1 into the
' shared tickid and calls comboclitic, ticestruclista, ventalistatic and fillclitic2 in that
' order. maketicfact later uses tickid, SERIAL and factid to write the invoice link, and Letras to
' put the total into words.
Imports System.Math
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports FentaTec.MODvariables
Imports FentaTec.MODCapturaErrores
Imports FentaTec.MODRemisiones
Imports FentaTec.MODREPORTESDATASET
Imports Stimulsoft.Report
Imports FentaTec.MODListvista
Imports FentaTec.MODetiquetas

Module MODtickets

    Public tnombre, trfc, tdireccion, tcolonia, tciudad, testado, tcp, ttelefono, tdescglobal, tdesccliente, tsubtAC As String
    Public tsubtotal, tiva, ttotal, tpagoconcred, tpagocon, tcambio, tpuntosobt, tnsaldoold, tnsaldo As Decimal
    Public tchequenum, tchequebanc, tpcliente, tserial, tfpago, tfecha, tusuario As String
    ''' <summary>
    ''' tickid is the ticket ID that ticketfill reads from tickets.TextBox1. ventalistatic and
    ''' maketicfact pair it with SERIAL as the Caja value to pick the rows they read or update, so
    ''' ticketfill must run before either of them.
    ''' </summary>
    Public tickid, tidrecibo As Integer


    ''' <summary>
    ''' Starts a print job on PuntoVenta.PrintCashDrawer. What appears on the page comes from that
    ''' PrintDocument's own page handling, not from this method.
    ''' </summary>
    Public Sub ticketprint()
        Try
            ' An empty imppos leaves the printer the PrintDocument already has, which is normally
            ' the system default. A non-empty value names the printer to use.
            If imppos = "" Then

            Else
                PuntoVenta.PrintCashDrawer.PrinterSettings.PrinterName = imppos
            End If

            PuntoVenta.PrintCashDrawer.PrinterSettings.Copies = 1
            ' Print runs on the calling thread and raises the document's print events. An error
            ' while drawing the page, or an unknown printer name, therefore surfaces here and ends
            ' up in the Catch.
            PuntoVenta.PrintCashDrawer.Print()

        Catch ex As Exception
            ' Failures are only shown to the user in a message box. The caller is not told that
            ' the job failed.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same steps as ticketprint, applied to agregasaldomone.PrintDocument1.
    ''' </summary>
    Public Sub recargaprint()
        Try
            If imppos = "" Then

            Else
                agregasaldomone.PrintDocument1.PrinterSettings.PrinterName = imppos
            End If

            agregasaldomone.PrintDocument1.PrinterSettings.Copies = 1
            agregasaldomone.PrintDocument1.Print()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Picks one of ticketalta's four PrintDocuments from the payment text in TextBox9. EFECTIVO,
    ''' T.CREDITO and EFECTIVO Y T.CREDITO use PrintDocument1, CREDITO uses PrintDocument2, CHEQUE
    ''' uses PrintDocument3 and MONEDERO uses PrintDocument4.
    ''' </summary>
    Public Sub ticketprint5()
        Try
            ' Matches are exact and case-sensitive under the default text comparison. Text with
            ' any other spelling, case or spacing fails all four tests, so nothing prints and no
            ' message is shown.
            If ticketalta.TextBox9.Text = "EFECTIVO" Or ticketalta.TextBox9.Text = "T.CREDITO" Or ticketalta.TextBox9.Text = "EFECTIVO Y T.CREDITO" Then

                If imppos = "" Then

                Else
                    ticketalta.PrintDocument1.PrinterSettings.PrinterName = imppos
                End If

                ticketalta.PrintDocument1.PrinterSettings.Copies = 1
                ticketalta.PrintDocument1.Print()
            End If
            ' The four tests are separate Ifs, but their values are distinct, so at most one
            ' document prints per call.
            If ticketalta.TextBox9.Text = "CREDITO" Then

                If imppos = "" Then

                Else
                    ticketalta.PrintDocument2.PrinterSettings.PrinterName = imppos
                End If

                ticketalta.PrintDocument2.PrinterSettings.Copies = 1
                ticketalta.PrintDocument2.Print()
            End If
            If ticketalta.TextBox9.Text = "CHEQUE" Then

                If imppos = "" Then

                Else
                    ticketalta.PrintDocument3.PrinterSettings.PrinterName = imppos
                End If

                ticketalta.PrintDocument3.PrinterSettings.Copies = 1
                ticketalta.PrintDocument3.Print()
            End If
            If ticketalta.TextBox9.Text = "MONEDERO" Then

                If imppos = "" Then

                Else
                    ticketalta.PrintDocument4.PrinterSettings.PrinterName = imppos
                End If

                ticketalta.PrintDocument4.PrinterSettings.Copies = 1
                ticketalta.PrintDocument4.Print()

            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Turns a number written as text into uppercase Spanish words, followed by PESOS and the cents
    ''' as a fraction. For example, "1250.5" gives "UN MIL DOSCIENTOS CINCUENTA PESOS 50/100 M.N.".
    ''' Digits are read left to right, and each one is named by its place in a group of three. Input
    ''' above 999999999 returns an empty string.
    ''' </summary>
    Public Function Letras(ByVal numero As String) As String
        '********* Declara variables de tipo cadena************
        Dim palabras, entero, dec, flag As String
        palabras = "" : entero = "" : dec = ""
        '******** Declara variables de tipo entero***********
        Dim num, x As Integer
        flag = "N"

        '********** Número Negativo ***********
        If Mid(numero, 1, 1) = "-" Then
            ' A leading minus is dropped from the digits and kept only as the word menos at the
            ' front of the result.
            numero = Mid(numero, 2, numero.Length - 1)
            palabras = "menos "
        End If

        ' Strips leading zeros one at a time and stops at the first non-zero character. The loop
        ' bound is fixed when the loop starts. For example, "007.5" becomes "7.5" and "0.5"
        ' becomes ".5".
        For x = 1 To numero.Length
            If Mid(numero, 1, 1) = "0" Then
                numero = Trim(Mid(numero, 2, numero.Length))
                ' When nothing is left, as with "000" or "-0", palabras is cleared so no menos
                ' survives. The loop below then has no digits to read, and the result is just
                ' PESOS 00/100 M.N.
                If Trim(numero.Length) = 0 Then palabras = ""
            Else
                Exit For
            End If
        Next

        '********* Comienza el proceso para obtener
        For n As Integer = 1 To Len(numero)
            ' Splits the text at the decimal point. Digits before the first "." go to entero, and
            ' every later character except a further "." goes to dec. With ".5", entero stays
            ' empty and only the cents are written.
            Select Case Mid(numero, n, 1)
                Case "."
                    flag = "S"
                Case Else
                    If flag = "N" Then
                        entero = entero & Mid(numero, n, 1)
                    Else
                        dec = dec & Mid(numero, n, 1)
                    End If
            End Select
        Next n
        ' A single decimal digit means tenths, so "5" becomes "50". Two or more digits are used as
        ' they stand.
        If Len(dec) = 1 Then dec = dec & "0"
        '*********** Proceso de conversión******************
        flag = "N"
        ' The range check reads the text after the sign was removed, so the limit applies to the
        ' absolute value. Larger amounts get no words at all.
        If Val(numero) <= 999999999 Then
            ' y is the number of digits still to read, counting the current one. Its value selects
            ' hundreds (3, 6, 9), tens (2, 5, 8) or units (1, 4, 7). A value of 4 or 7 also marks
            ' the end of the thousands or millions group.
            For y As Integer = Len(entero) To 1 Step -1
                Dim num3 As Integer
                ' num3 is the 1-based position of the current digit, counted from the left. For
                ' "1250", y = 4 gives num3 = 1 (the 1), and y = 1 gives num3 = 4 (the 0).
                num3 = Len(entero) - (y - 1)
                '**********Para elegir la opción del switch de las centenas, decenas y unidades**************
                Select Case y
                    ' A zero digit matches no Case in any of the three branches, so zeros add no
                    ' words.
                    Case 3, 6, 9
                        '**********Asigna las palabras para las centenas**************
                        Select Case Mid(entero, num3, 1)
                            Case "1"
                                ' A group of exactly 100 reads cien. Any other tens or units make
                                ' it ciento, so "105" gives ciento cinco.
                                If Mid(entero, num3 + 1, 1) = "0" And Mid(entero, num3 + 2, 1) = "0" Then
                                    palabras = palabras & "cien "
                                Else
                                    palabras = palabras & "ciento "
                                End If

                            Case "2"
                                palabras = palabras & "doscientos "
                            Case "3"
                                palabras = palabras & "trescientos "
                            Case "4"
                                palabras = palabras & "cuatrocientos "
                            Case "5"
                                palabras = palabras & "quinientos "
                            Case "6"
                                palabras = palabras & "seiscientos "
                            Case "7"
                                palabras = palabras & "setecientos "
                            Case "8"
                                palabras = palabras & "ochocientos "
                            Case "9"
                                palabras = palabras & "novecientos "
                        End Select
                    ' flag carries information from the tens digit to the unit digit after it. It
                    ' is S when the tens word already includes the unit (diez to quince, or an
                    ' exact ten). It is N when the unit word must still follow dieci, veinti or a
                    ' "y" form such as treinta y.
                    Case 2, 5, 8
                        '***********Asigna las palabras para las decenas********
                        Select Case Mid(entero, num3, 1)
                            Case "1"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    flag = "S"
                                    palabras = palabras & "diez "
                                End If
                                If Mid(entero, num3 + 1, 1) = "1" Then
                                    flag = "S"
                                    palabras = palabras & "once "
                                End If
                                If Mid(entero, num3 + 1, 1) = "2" Then
                                    flag = "S"
                                    palabras = palabras & "doce "
                                End If
                                If Mid(entero, num3 + 1, 1) = "3" Then
                                    flag = "S"
                                    palabras = palabras & "trece "
                                End If
                                If Mid(entero, num3 + 1, 1) = "4" Then
                                    flag = "S"
                                    palabras = palabras & "catorce "
                                End If
                                If Mid(entero, num3 + 1, 1) = "5" Then
                                    flag = "S"
                                    palabras = palabras & "quince "
                                End If
                                ' This compares text, and for single digits that orders "6" to "9"
                                ' above "5". dieci is joined to the unit word with no space, so
                                ' "16" gives dieciseis.
                                If Mid(entero, num3 + 1, 1) > "5" Then
                                    flag = "N"
                                    palabras = palabras & "dieci"
                                End If
                            ' veinti is also joined directly to the unit word. For example, "21"
                            ' gives veintiuno, because a 1 in the last position is written uno.
                            Case "2"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "veinte "
                                    flag = "S"
                                Else
                                    palabras = palabras & "veinti"
                                    flag = "N"
                                End If
                            Case "3"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "treinta "
                                    flag = "S"
                                Else
                                    palabras = palabras & "treinta y "
                                    flag = "N"
                                End If
                            Case "4"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "cuarenta "
                                    flag = "S"
                                Else
                                    palabras = palabras & "cuarenta y "
                                    flag = "N"
                                End If
                            Case "5"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "cincuenta "
                                    flag = "S"
                                Else
                                    palabras = palabras & "cincuenta y "
                                    flag = "N"
                                End If
                            Case "6"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "sesenta "
                                    flag = "S"
                                Else
                                    palabras = palabras & "sesenta y "
                                    flag = "N"
                                End If
                            Case "7"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "setenta "
                                    flag = "S"
                                Else
                                    palabras = palabras & "setenta y "
                                    flag = "N"
                                End If
                            Case "8"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "ochenta "
                                    flag = "S"
                                Else
                                    palabras = palabras & "ochenta y "
                                    flag = "N"
                                End If
                            Case "9"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "noventa "
                                    flag = "S"
                                Else
                                    palabras = palabras & "noventa y "
                                    flag = "N"
                                End If

                        End Select
                    ' Unit words are added only while flag is N. flag is set to N before the loop,
                    ' so a number with no tens digit, such as "7", still gets its unit word.
                    Case 1, 4, 7
                        '*********** Asigna las palabras para las unidades*******
                        Select Case Mid(entero, num3, 1)
                            Case "1"
                                If flag = "N" Then
                                    ' Only the very last digit uses uno. A 1 in the thousands or
                                    ' millions place is written un, as in un mil or un millón.
                                    If y = 1 Then
                                        palabras = palabras & "uno "
                                    Else
                                        palabras = palabras & "un "
                                    End If
                                End If
                            Case "2"
                                If flag = "N" Then
                                    palabras = palabras & "dos "
                                End If
                            Case "3"
                                If flag = "N" Then
                                    palabras = palabras & "tres "
                                End If
                            Case "4"
                                If flag = "N" Then
                                    palabras = palabras & "cuatro "
                                End If
                            Case "5"
                                If flag = "N" Then
                                    palabras = palabras & "cinco "
                                End If
                            Case "6"
                                If flag = "N" Then
                                    palabras = palabras & "seis "
                                End If
                            Case "7"
                                If flag = "N" Then
                                    palabras = palabras & "siete "
                                End If
                            Case "8"
                                If flag = "N" Then
                                    palabras = palabras & "ocho "
                                End If
                            Case "9"
                                If flag = "N" Then
                                    palabras = palabras & "nueve "
                                End If
                        End Select
                End Select
                '*********** Asigna la palabra mil***************
                If y = 4 Then
                    ' Tests characters 4, 5 and 6 of entero, counted from the left. And binds
                    ' tighter than Or, so Len(entero) <= 6 limits only the all-zero clause. With
                    ' fewer than six digits, character 6 is empty, the first test holds and mil is
                    ' added. For "1000000", characters 4 to 6 are all zero and the length is 7, so
                    ' no mil is written.
                    If Mid(entero, 6, 1) <> "0" Or Mid(entero, 5, 1) <> "0" Or Mid(entero, 4, 1) <> "0" Or (Mid(entero, 6, 1) = "0" And Mid(entero, 5, 1) = "0" And Mid(entero, 4, 1) = "0") And Len(entero) <= 6 Then
                        palabras = palabras & "mil "
                    End If
                End If
                '********** Asigna la palabra millón *************
                If y = 7 Then
                    ' millón is used only for a seven-digit number that starts with 1. "1000000"
                    ' gives UN MILLÓN PESOS 00/100 M.N. "2000000", and any eight- or nine-digit
                    ' number, gets millones.
                    If Len(entero) = 7 And Mid(entero, 1, 1) = "1" Then
                        palabras = palabras & "millón "
                    Else
                        palabras = palabras & "millones "
                    End If
                End If
            Next y
            '*********** Une la parte entera y la parte decimal *************
            If dec <> "" Then
                ' Cents are written as digits over 100, and the whole result is then uppercased.
                ' For example, "35.07" gives TREINTA Y CINCO PESOS 07/100 M.N.
                Letras = palabras & "pesos " & dec & "/100 M.N."
            Else
                Letras = palabras & "pesos " & "00/100 M.N."
            End If
            Letras = UCase(Letras)
        Else
            ' Out-of-range input returns an empty string instead of words.
            Letras = ""
        End If
    End Function

    ''' <summary>
    ''' Uses the same digit-to-word steps as Letras, with the same range limit and spacing rules.
    ''' Only the currency words differ: the result ends in DOLARES and a /100 USD fraction.
    ''' </summary>
    Public Function Letras2(ByVal numero As String) As String
        '********* Declara variables de tipo cadena************
        Dim palabras, entero, dec, flag As String
        palabras = "" : entero = "" : dec = ""
        '******** Declara variables de tipo entero***********
        Dim num, x As Integer
        flag = "N"

        '********** Número Negativo ***********
        If Mid(numero, 1, 1) = "-" Then
            numero = Mid(numero, 2, numero.Length - 1)
            palabras = "menos "
        End If

        For x = 1 To numero.Length
            If Mid(numero, 1, 1) = "0" Then
                numero = Trim(Mid(numero, 2, numero.Length))
                If Trim(numero.Length) = 0 Then palabras = ""
            Else
                Exit For
            End If
        Next

        '********* Comienza el proceso para obtener
        For n As Integer = 1 To Len(numero)
            Select Case Mid(numero, n, 1)
                Case "."
                    flag = "S"
                Case Else
                    If flag = "N" Then
                        entero = entero & Mid(numero, n, 1)
                    Else
                        dec = dec & Mid(numero, n, 1)
                    End If
            End Select
        Next n
        If Len(dec) = 1 Then dec = dec & "0"
        '*********** Proceso de conversión******************
        flag = "N"
        If Val(numero) <= 999999999 Then
            For y As Integer = Len(entero) To 1 Step -1
                Dim num3 As Integer
                num3 = Len(entero) - (y - 1)
                '**********Para elegir la opción del switch de las centenas, decenas y unidades**************
                Select Case y
                    Case 3, 6, 9
                        '**********Asigna las palabras para las centenas**************
                        Select Case Mid(entero, num3, 1)
                            Case "1"
                                If Mid(entero, num3 + 1, 1) = "0" And Mid(entero, num3 + 2, 1) = "0" Then
                                    palabras = palabras & "cien "
                                Else
                                    palabras = palabras & "ciento "
                                End If

                            Case "2"
                                palabras = palabras & "doscientos "
                            Case "3"
                                palabras = palabras & "trescientos "
                            Case "4"
                                palabras = palabras & "cuatrocientos "
                            Case "5"
                                palabras = palabras & "quinientos "
                            Case "6"
                                palabras = palabras & "seiscientos "
                            Case "7"
                                palabras = palabras & "setecientos "
                            Case "8"
                                palabras = palabras & "ochocientos "
                            Case "9"
                                palabras = palabras & "novecientos "
                        End Select
                    Case 2, 5, 8
                        '***********Asigna las palabras para las decenas********
                        Select Case Mid(entero, num3, 1)
                            Case "1"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    flag = "S"
                                    palabras = palabras & "diez "
                                End If
                                If Mid(entero, num3 + 1, 1) = "1" Then
                                    flag = "S"
                                    palabras = palabras & "once "
                                End If
                                If Mid(entero, num3 + 1, 1) = "2" Then
                                    flag = "S"
                                    palabras = palabras & "doce "
                                End If
                                If Mid(entero, num3 + 1, 1) = "3" Then
                                    flag = "S"
                                    palabras = palabras & "trece "
                                End If
                                If Mid(entero, num3 + 1, 1) = "4" Then
                                    flag = "S"
                                    palabras = palabras & "catorce "
                                End If
                                If Mid(entero, num3 + 1, 1) = "5" Then
                                    flag = "S"
                                    palabras = palabras & "quince "
                                End If
                                If Mid(entero, num3 + 1, 1) > "5" Then
                                    flag = "N"
                                    palabras = palabras & "dieci"
                                End If
                            Case "2"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "veinte "
                                    flag = "S"
                                Else
                                    palabras = palabras & "veinti"
                                    flag = "N"
                                End If
                            Case "3"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "treinta "
                                    flag = "S"
                                Else
                                    palabras = palabras & "treinta y "
                                    flag = "N"
                                End If
                            Case "4"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "cuarenta "
                                    flag = "S"
                                Else
                                    palabras = palabras & "cuarenta y "
                                    flag = "N"
                                End If
                            Case "5"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "cincuenta "
                                    flag = "S"
                                Else
                                    palabras = palabras & "cincuenta y "
                                    flag = "N"
                                End If
                            Case "6"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "sesenta "
                                    flag = "S"
                                Else
                                    palabras = palabras & "sesenta y "
                                    flag = "N"
                                End If
                            Case "7"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "setenta "
                                    flag = "S"
                                Else
                                    palabras = palabras & "setenta y "
                                    flag = "N"
                                End If
                            Case "8"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "ochenta "
                                    flag = "S"
                                Else
                                    palabras = palabras & "ochenta y "
                                    flag = "N"
                                End If
                            Case "9"
                                If Mid(entero, num3 + 1, 1) = "0" Then
                                    palabras = palabras & "noventa "
                                    flag = "S"
                                Else
                                    palabras = palabras & "noventa y "
                                    flag = "N"
                                End If

                        End Select
                    Case 1, 4, 7
                        '*********** Asigna las palabras para las unidades*******
                        Select Case Mid(entero, num3, 1)
                            Case "1"
                                If flag = "N" Then
                                    If y = 1 Then
                                        palabras = palabras & "uno "
                                    Else
                                        palabras = palabras & "un "
                                    End If
                                End If
                            Case "2"
                                If flag = "N" Then
                                    palabras = palabras & "dos "
                                End If
                            Case "3"
                                If flag = "N" Then
                                    palabras = palabras & "tres "
                                End If
                            Case "4"
                                If flag = "N" Then
                                    palabras = palabras & "cuatro "
                                End If
                            Case "5"
                                If flag = "N" Then
                                    palabras = palabras & "cinco "
                                End If
                            Case "6"
                                If flag = "N" Then
                                    palabras = palabras & "seis "
                                End If
                            Case "7"
                                If flag = "N" Then
                                    palabras = palabras & "siete "
                                End If
                            Case "8"
                                If flag = "N" Then
                                    palabras = palabras & "ocho "
                                End If
                            Case "9"
                                If flag = "N" Then
                                    palabras = palabras & "nueve "
                                End If
                        End Select
                End Select
                '*********** Asigna la palabra mil***************
                If y = 4 Then
                    If Mid(entero, 6, 1) <> "0" Or Mid(entero, 5, 1) <> "0" Or Mid(entero, 4, 1) <> "0" Or (Mid(entero, 6, 1) = "0" And Mid(entero, 5, 1) = "0" And Mid(entero, 4, 1) = "0") And Len(entero) <= 6 Then
                        palabras = palabras & "mil "
                    End If
                End If
                '********** Asigna la palabra millón *************
                If y = 7 Then
                    If Len(entero) = 7 And Mid(entero, 1, 1) = "1" Then
                        palabras = palabras & "millón "
                    Else
                        palabras = palabras & "millones "
                    End If
                End If
            Next y
            '*********** Une la parte entera y la parte decimal *************
            If dec <> "" Then
                ' For example, "21.5" gives VEINTIUNO DOLARES 50/100 USD.
                Letras2 = palabras & "dolares " & dec & "/100 USD"
            Else
                Letras2 = palabras & "dolares " & "00/100 USD"
            End If
            Letras2 = UCase(Letras2)
        Else
            Letras2 = ""
        End If
    End Function

    ''' <summary>
    ''' Rebuilds the client name list of ticketalta.ComboBox1 from the active rows of t_clientes, in
    ''' the order the database returns them.
    ''' </summary>
    Public Sub comboclitic()
        Dim tbl As New DataTable
        Dim cmd1 As OleDbCommand
        Dim adp As OleDbDataAdapter
        'sql2005
        Dim cmd2 As SqlCommand
        Dim adp2 As SqlDataAdapter
        Dim dtr As DataRow
        ' TIPCON = 1 selects the OleDb connection DBACC, and any other value selects the SqlClient
        ' connection BDEXP. Every query in this module follows the same pattern.
        If TIPCON = 1 Then
            cmd1 = New OleDbCommand
            adp = New OleDbDataAdapter
            cmd1.CommandText = "SELECT * from t_clientes where activo = '1'"
            cmd1.Connection = DBACC
            adp = New OleDbDataAdapter(cmd1)
            ' Fill opens the connection if it is closed and closes it again afterwards. This read
            ' therefore works whether or not DBACC or BDEXP is already open.
            adp.Fill(tbl)
        Else
            cmd2 = New SqlCommand
            adp2 = New SqlDataAdapter
            cmd2.CommandText = "SELECT * from t_clientes where activo = '1'"
            cmd2.Connection = BDEXP
            adp2 = New SqlDataAdapter(cmd2)
            adp2.Fill(tbl)
        End If

        ' Items are cleared before adding, so repeated calls do not duplicate names. A name that
        ' appears twice in the table still appears twice in the list.
        ticketalta.ComboBox1.Items.Clear()
        For Each dtr In tbl.Rows
            ticketalta.ComboBox1.Items.Add("" + dtr("Nombre").ToString() + "")
        Next
    End Sub

    ''' <summary>
    ''' Copies the RFC, address parts, reference and ID of the client named in ComboBox1 into
    ''' ticketalta's boxes. The street and the exterior number go into separate boxes.
    ''' </summary>
    Public Sub fillclitic()
        Dim tbl As New DataTable
        Dim cmd1 As OleDbCommand
        Dim adp As OleDbDataAdapter
        'sql2005
        Dim cmd2 As SqlCommand
        Dim adp2 As SqlDataAdapter
        Dim dtr As DataRow
        If TIPCON = 1 Then
            cmd1 = New OleDbCommand
            adp = New OleDbDataAdapter
            cmd1.CommandText = "SELECT * from t_clientes where Nombre = ?"
            ' OleDb binds ? placeholders by position, so the parameter name given here is ignored
            ' and only the order of the AddWithValue calls matters.
            cmd1.Parameters.AddWithValue("@Nombre", ticketalta.ComboBox1.Text)
            cmd1.Connection = DBACC
            adp = New OleDbDataAdapter(cmd1)
            adp.Fill(tbl)
        Else
            cmd2 = New SqlCommand
            adp2 = New SqlDataAdapter
            cmd2.CommandText = "SELECT * from t_clientes where Nombre = @Nombre"
            cmd2.Parameters.AddWithValue("@Nombre", ticketalta.ComboBox1.Text)
            cmd2.Connection = BDEXP
            adp2 = New SqlDataAdapter(cmd2)
            adp2.Fill(tbl)
        End If

        ' If no client has that name, the boxes keep their old values. If several do, each row
        ' overwrites the one before, so the last row returned wins, including its ID in Label30.
        For Each dtr In tbl.Rows
            ticketalta.TextBox1.Text = dtr("Rfc").ToString()
            ticketalta.TextBox2.Text = dtr("Calle").ToString()
            ticketalta.TextBox3.Text = dtr("Colonia").ToString()
            ticketalta.TextBox4.Text = dtr("CP").ToString()
            ticketalta.TextBox5.Text = dtr("Ciudad").ToString()
            ticketalta.TextBox6.Text = dtr("Estado").ToString()
            ticketalta.TextBox7.Text = dtr("Pais").ToString()
            ticketalta.Label30.Text = dtr("ID").ToString()
            ticketalta.TextBox26.Text = dtr("NoExterior").ToString()
            ticketalta.TextBox25.Text = dtr("NoInterior").ToString()
            ticketalta.TextBox27.Text = dtr("Referencia").ToString()
        Next

    End Sub

    ''' <summary>
    ''' Loads the client whose ID is in Label30, shows it on ticketalta and locks the client group
    ''' box. ticketfill calls this last, so Label30 already holds the ticket's IDCliente.
    ''' </summary>
    Public Sub fillclitic2()
        Dim tbl As New DataTable
        Dim cmd1 As OleDbCommand
        Dim adp As OleDbDataAdapter
        'sql2005
        Dim cmd2 As SqlCommand
        Dim adp2 As SqlDataAdapter
        Dim dtr As DataRow
        If TIPCON = 1 Then
            cmd1 = New OleDbCommand
            adp = New OleDbDataAdapter
            cmd1.CommandText = "SELECT * from t_clientes where ID = ?"
            cmd1.Parameters.AddWithValue("@ID", ticketalta.Label30.Text)
            cmd1.Connection = DBACC
            adp = New OleDbDataAdapter(cmd1)
            adp.Fill(tbl)
        Else
            cmd2 = New SqlCommand
            adp2 = New SqlDataAdapter
            cmd2.CommandText = "SELECT * from t_clientes where ID = @ID"
            cmd2.Parameters.AddWithValue("@ID", ticketalta.Label30.Text)
            cmd2.Connection = BDEXP
            adp2 = New SqlDataAdapter(cmd2)
            adp2.Fill(tbl)
        End If

        ' An ID of 0 leaves every box and the group box unchanged. This comparison converts
        ' Label30's text to a number.
        If ticketalta.Label30.Text = 0 Then

        Else
            ' A nonzero ID with no matching client still disables GroupBox1, but changes none of
            ' the boxes.
            If tbl.Rows.Count = 0 Then
                ticketalta.GroupBox1.Enabled = False
            Else
                For Each dtr In tbl.Rows
                    ticketalta.ComboBox1.Text = dtr("Nombre").ToString()
                    ticketalta.TextBox1.Text = dtr("Rfc").ToString()
                    ' Unlike fillclitic, this joins street and exterior number into one box with a
                    ' comma. It leaves the interior number and reference boxes untouched.
                    ticketalta.TextBox2.Text = dtr("Calle").ToString() + "," + dtr("NoExterior").ToString()
                    ticketalta.TextBox3.Text = dtr("Colonia").ToString()
                    ticketalta.TextBox4.Text = dtr("CP").ToString()
                    ticketalta.TextBox5.Text = dtr("Ciudad").ToString()
                    ticketalta.TextBox6.Text = dtr("Estado").ToString()
                    ticketalta.TextBox7.Text = dtr("Pais").ToString()
                    ticketalta.Label30.Text = dtr("ID").ToString()

                Next
                ' The group box is disabled after a client is loaded. This overrides the enabling
                ' that ticketfill does earlier for paid tickets.
                ticketalta.GroupBox1.Enabled = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Marks the loaded ticket as invoiced under the number in factid. It writes the invoice ID,
    ''' date, client data, warranty text and amount in words to the ticket's t_ventasDetalle rows.
    ''' It links the t_ventasREG rows and, for credit sales, the t_creditoDetalle rows. It then
    ''' stores factid in t_ids row 3 and calls SETPRINTFACT. It needs tickid, SERIAL and factid set,
    ''' and ticketalta and ticketfact still open.
    ''' </summary>
    Public Sub maketicfact()
        Dim fechafact As String
        Dim cmd1 As OleDbCommand
        Dim cmd2, cmd3 As SqlCommand
        Dim Snum As String
        ' The invoice date is stored as the picker's displayed text, in whatever format that
        ' control shows.
        fechafact = ticketfact.DateTimePicker1.Text

        ' TextBox23 holds the ticket's Neto, set by ticketfill. Val turns it into a Double, which
        ' is passed back to Letras as text in the current culture's format, and Letras treats only
        ' "." as the decimal point. A Neto of 1250.5 gives "[ UN MIL DOSCIENTOS CINCUENTA PESOS
        ' 50/100 M.N. ]".
        Snum = Letras(Val(ticketalta.TextBox23.Text))
        Snum = "[ " + Snum + " ]"


        If TIPCON = 1 Then
            cmd1 = New OleDbCommand
            cmd1.Connection = DBACC
            Try
                ' factid, SERIAL and tickid are written straight into the SQL text, while the
                ' client fields go through parameters. OleDb binds the fourteen ? values by
                ' position, so the AddWithValue calls must stay in the same order as the
                ' placeholders.
                cmd1.CommandText = "UPDATE t_ventasDetalle SET IDFact='" & factid & "',FechaFact = ?,Facturada = '1',NombreCli = ?,RfcCli = ?,DireccionCli = ?,NumExtCli = ?,NumIntCli = ?,ReferenciaCli = ?,ColoniaCli = ?,CPCli = ?,CiudadCli = ?,EstadoCli = ?,PaisCli = ?,Garantia = ?,ventaletra = ? where Caja = '" & SERIAL & "' and ID = '" & tickid & "'"
                cmd1.Parameters.AddWithValue("@FechaFact", fechafact)
                cmd1.Parameters.AddWithValue("@NombreCli", ticketalta.ComboBox1.Text)
                cmd1.Parameters.AddWithValue("@RfcCli", ticketalta.TextBox1.Text)
                cmd1.Parameters.AddWithValue("@DireccionCli", ticketalta.TextBox2.Text)
                cmd1.Parameters.AddWithValue("@NumExtCli", ticketalta.TextBox26.Text)
                cmd1.Parameters.AddWithValue("@NumIntCli", ticketalta.TextBox25.Text)
                cmd1.Parameters.AddWithValue("@ReferenciaCli", ticketalta.TextBox27.Text)
                cmd1.Parameters.AddWithValue("@ColoniaCli", ticketalta.TextBox3.Text)
                cmd1.Parameters.AddWithValue("@CPCli", ticketalta.TextBox4.Text)
                cmd1.Parameters.AddWithValue("@CiudadCli", ticketalta.TextBox5.Text)
                cmd1.Parameters.AddWithValue("@EstadoCli", ticketalta.TextBox6.Text)
                cmd1.Parameters.AddWithValue("@PaisCli", ticketalta.TextBox7.Text)
                cmd1.Parameters.AddWithValue("@Garantia", ticketalta.TextBox17.Text)
                cmd1.Parameters.AddWithValue("@ventaletra", Snum)
                ' Unlike Fill, ExecuteNonQuery does not open the connection itself, so DBACC or
                ' BDEXP must already be open when this runs.
                cmd1.ExecuteNonQuery()
                ' Parameters are cleared so the later statements, which have no placeholders, run
                ' without the fourteen values bound for the first statement.
                cmd1.Parameters.Clear()
                cmd1.CommandText = "UPDATE t_ventasREG SET IDFact='" & factid & "' where Caja = '" & SERIAL & "' and ID = '" & tickid & "'"
                cmd1.ExecuteNonQuery()
                ' Credit rows are tagged only when the payment text is exactly CREDITO. Those rows
                ' are matched on IDventa rather than ID.
                If ticketalta.TextBox9.Text = "CREDITO" Then
                    cmd1.CommandText = "UPDATE t_creditoDetalle SET IDFact='" & factid & "' where Caja = '" & SERIAL & "' and IDventa = '" & tickid & "'"
                    cmd1.ExecuteNonQuery()
                End If
            Catch ex As Exception
                ' On any failure, the message and the exception text go into ERRCAP, a screen
                ' capture is taken and EnvioError is shown. ERR2 and ERR3 are set for that report.
                ERR2 = "Error al tratar de actualizar el registro para facturar."
                ERR3 = "Ocurrio un error al situar la remision como factura"
                ERRCAP = ERR3 + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
                ' Exiting here skips the t_ids update, SETPRINTFACT and the form cleanup. No
                ' transaction wraps these statements, so any UPDATE that already ran stays
                ' applied.
                Exit Sub
            End Try

        Else
            cmd2 = New SqlCommand
            cmd2.Connection = BDEXP
            Try
                ' The SqlClient branch runs the same updates with named @ parameters, which bind
                ' by name rather than by position.
                cmd2.CommandText = "UPDATE t_ventasDetalle SET IDFact='" & factid & "',FechaFact = @FechaFact,Facturada = '1',NombreCli = @NombreCli,RfcCli = @RfcCli,DireccionCli = @DireccionCli,NumExtCli = @NumExtCli,NumIntCli = @NumIntCli,ReferenciaCli = @ReferenciaCli,ColoniaCli = @ColoniaCli,CPCli = @CPCli,CiudadCli = @CiudadCli,EstadoCli = @EstadoCli,PaisCli = @PaisCli,Garantia = @Garantia,ventaletra = @ventaletra where Caja = '" & SERIAL & "' and ID = '" & tickid & "'"
                cmd2.Parameters.AddWithValue("@FechaFact", fechafact)
                cmd2.Parameters.AddWithValue("@NombreCli", ticketalta.ComboBox1.Text)
                cmd2.Parameters.AddWithValue("@RfcCli", ticketalta.TextBox1.Text)
                cmd2.Parameters.AddWithValue("@DireccionCli", ticketalta.TextBox2.Text)
                cmd2.Parameters.AddWithValue("@NumExtCli", ticketalta.TextBox26.Text)
                cmd2.Parameters.AddWithValue("@NumIntCli", ticketalta.TextBox25.Text)
                cmd2.Parameters.AddWithValue("@ReferenciaCli", ticketalta.TextBox27.Text)
                cmd2.Parameters.AddWithValue("@ColoniaCli", ticketalta.TextBox3.Text)
                cmd2.Parameters.AddWithValue("@CPCli", ticketalta.TextBox4.Text)
                cmd2.Parameters.AddWithValue("@CiudadCli", ticketalta.TextBox5.Text)
                cmd2.Parameters.AddWithValue("@EstadoCli", ticketalta.TextBox6.Text)
                cmd2.Parameters.AddWithValue("@PaisCli", ticketalta.TextBox7.Text)
                cmd2.Parameters.AddWithValue("@Garantia", ticketalta.TextBox17.Text)
                cmd2.Parameters.AddWithValue("@ventaletra", Snum)
                cmd2.ExecuteNonQuery()
                cmd2.Parameters.Clear()
                cmd2.CommandText = "UPDATE t_ventasREG SET IDFact='" & factid & "' where Caja = '" & SERIAL & "' and ID = '" & tickid & "'"
                cmd2.ExecuteNonQuery()
                If ticketalta.TextBox9.Text = "CREDITO" Then
                    cmd2.CommandText = "UPDATE t_creditoDetalle SET IDFact='" & factid & "' where Caja = '" & SERIAL & "' and IDventa = '" & tickid & "'"
                    cmd2.ExecuteNonQuery()
                End If
            Catch ex As Exception
                ERR2 = "Error al tratar de actualizar el registro para facturar."
                ERR3 = "Ocurrio un error al situar la remision como factura"
                ERRCAP = ERR3 + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try

        End If

        ' Runs only after the ticket updates succeed. It records factid as the value in row ID 3
        ' of t_ids.
        If TIPCON = 1 Then
            cmd1 = New OleDbCommand
            cmd1.Connection = DBACC
            Try
                cmd1.CommandText = "UPDATE t_ids SET Num='" & factid & "' where ID = '3'"
                cmd1.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Error al tratar de actualizar el registro para facturar."
                ERR3 = "Ocurrio un error al situar la remision como factura"
                ERRCAP = ERR3 + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try

        Else
            cmd3 = New SqlCommand
            cmd3.Connection = BDEXP
            Try
                cmd3.CommandText = "UPDATE t_ids SET Num='" & factid & "' where ID = '3'"
                cmd3.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Error al tratar de actualizar el registro para facturar."
                ERR3 = "Ocurrio un error al situar la remision como factura"
                ERRCAP = ERR3 + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try

        End If
        ' idfact is set before SETPRINTFACT is called, and both forms are disposed only after that
        ' call returns.
        idfact = factid
        SETPRINTFACT()

        ticketfact.Dispose()
        ticketalta.Dispose()

        ' MainMenu is enabled again only on this success path. Every error exit above returns
        ' before reaching it.
        MainMenu.Enabled = True
    End Sub
    ''' <summary>
    ''' Fills tickets.ListView1 with the tickets (Ticket = '1') of this Caja whose Fechaventa lies
    ''' between the two pickers, both ends included, newest IDMOV first. It then calls showtickets.
    ''' </summary>
    Public Sub ticketlist()
        Dim spagada, rsins As String
        Dim ch1, ch2, ch3, ch4, ch5, ch6, ch7, ch8, ch9 As ColumnHeader
        Dim tbl As New DataTable
        Dim cmd1 As OleDbCommand
        Dim adp As OleDbDataAdapter
        'sql2005
        Dim cmd2 As SqlCommand
        Dim adp2 As SqlDataAdapter
        'local
        Dim cantiparcial, canttotal, sfecha, ffecha As String
        Dim dtr As DataRow
        canttotal = ""
        cantiparcial = ""
        ' The end bound comes from DateTimePicker2 and the start from DateTimePicker1, both as
        ' their displayed text. If the start is later than the end, no rows match.
        ffecha = tickets.DateTimePicker2.Text
        sfecha = tickets.DateTimePicker1.Text

        If TIPCON = 1 Then
            cmd1 = New OleDbCommand
            adp = New OleDbDataAdapter
            cmd1.CommandText = "SELECT * from t_ventasDetalle where Ticket = '1' AND Fechaventa >= ? AND Fechaventa <= ? AND Caja = '" & SERIAL & "' ORDER BY IDMOV DESC"
            cmd1.Parameters.AddWithValue("@sfecha", sfecha)
            cmd1.Parameters.AddWithValue("@ffecha", ffecha)
            cmd1.Connection = DBACC
            adp = New OleDbDataAdapter(cmd1)
            adp.Fill(tbl)
        Else
            cmd2 = New SqlCommand
            adp2 = New SqlDataAdapter
            cmd2.CommandText = "SELECT * from t_ventasDetalle where Ticket = '1' AND Fechaventa >= @sfecha AND Fechaventa <= @ffecha AND Caja = '" & SERIAL & "' ORDER BY IDMOV DESC"
            cmd2.Parameters.AddWithValue("@sfecha", sfecha)
            cmd2.Parameters.AddWithValue("@ffecha", ffecha)
            cmd2.Connection = BDEXP
            adp2 = New SqlDataAdapter(cmd2)
            adp2.Fill(tbl)
        End If

        ' The list height is derived from the form. For example, a form 600 high with a group box
        ' 100 high gives 600 - 150 = 450.
        tickets.ListView1.Height = tickets.Height - (tickets.GroupBox1.Height * 1.5)

        tickets.ListView1.Clear()
        ch1 = New System.Windows.Forms.ColumnHeader()
        ch2 = New System.Windows.Forms.ColumnHeader()
        ch3 = New System.Windows.Forms.ColumnHeader()
        ch4 = New System.Windows.Forms.ColumnHeader()
        ch5 = New System.Windows.Forms.ColumnHeader()
        ch6 = New System.Windows.Forms.ColumnHeader()
        ch7 = New System.Windows.Forms.ColumnHeader()
        ch8 = New System.Windows.Forms.ColumnHeader()
        ch9 = New System.Windows.Forms.ColumnHeader()
        ' Column widths scale with the form width, and the Double results are rounded to whole
        ' pixels. At width 1240, ID gets 100, Fecha gets 180 and Forma de Pago gets 200.
        Dim Twitdh As Integer = tickets.Width

        ch1.Text = "ID"
        ch1.Width = Twitdh / 12.4

        ch2.Text = "Fecha"
        ch2.Width = Twitdh / 6.88

        ch3.Text = "Forma de Pago"
        ch3.Width = Twitdh / 6.2

        ch4.Text = "Total"
        ch4.Width = Twitdh / 6.88

        ch5.Text = "Pagada"
        ch5.Width = Twitdh / 6.88


        ch6.Text = "N°Factura"
        ch6.Width = Twitdh / 6.2

        ch7.Text = "Cancelada"
        ch7.Width = Twitdh / 6.2

        ' Seven headers are added, matching the seven strings each row carries below.
        tickets.ListView1.Columns.Clear()
        tickets.ListView1.Columns.Add(ch1)
        tickets.ListView1.Columns.Add(ch2)
        tickets.ListView1.Columns.Add(ch3)
        tickets.ListView1.Columns.Add(ch4)
        tickets.ListView1.Columns.Add(ch5)
        tickets.ListView1.Columns.Add(ch6)
        tickets.ListView1.Columns.Add(ch7)
        tickets.ListView1.View = View.Details
        tickets.ListView1.Items.Clear()
        ' Pagada and Cancelada show SI only when the stored value is "1". Any other value,
        ' including an empty one, shows NO.
        For Each dtr In tbl.Rows
            spagada = dtr("Pagada").ToString()
            rsins = dtr("Cancelada").ToString()
            If spagada = "1" Then
                spagada = "SI"
            Else
                spagada = "NO"
            End If
            If rsins = "1" Then
                rsins = "SI"
            Else
                rsins = "NO"
            End If
            ' Neto is formatted as currency using the current culture. A null IDFact shows as an
            ' empty cell.
            tickets.ListView1.Items.Add(New ListViewItem(New String() {dtr("ID").ToString(), dtr("Fechaventa").ToString(), dtr("FormaPago").ToString(), FormatCurrency((dtr("Neto").ToString())), spagada, dtr("IDFact").ToString(), rsins}))

        Next
        ' showtickets runs only after the list is complete.
        showtickets()
    End Sub


    ''' <summary>
    ''' Opens the ticket whose ID is in tickets.TextBox1 in ticketalta. It copies the stored sale,
    ''' payment and client fields into the form. It uses the Cancelada, Facturada and Pagada flags
    ''' to decide whether invoicing controls are offered. It then builds the client list, the
    ''' article list and the client details, and shows ticketalta inside MainMenu.
    ''' </summary>
    Public Sub ticketfill()
        Dim tbl As New DataTable
        Dim cmd1 As OleDbCommand
        Dim adp As OleDbDataAdapter
        'sql2005
        Dim cmd2 As SqlCommand
        Dim adp2 As SqlDataAdapter
        Dim pagada, cancelada, facturada, idfac As String
        Dim dtr As DataRow

        ' Val reads only the leading number, so "12abc" gives 12. Empty or non-numeric text gives
        ' 0, which the next test catches.
        tickid = Val(tickets.TextBox1.Text)

        If tickid = 0 Then
            MsgBox("Selecciona un ticket de la lista", MsgBoxStyle.Information)
            Exit Sub
        End If
        If TIPCON = 1 Then
            cmd1 = New OleDbCommand
            adp = New OleDbDataAdapter
            ' Rows are matched on the current SERIAL as Caja plus the ID, so a ticket with the
            ' same number from another Caja is not loaded.
            cmd1.CommandText = "SELECT * from t_ventasdetalle where Caja = '" & SERIAL & "' and ID = '" & tickid & "'"
            cmd1.Connection = DBACC
            adp = New OleDbDataAdapter(cmd1)
            adp.Fill(tbl)
        Else
            cmd2 = New SqlCommand
            adp2 = New SqlDataAdapter
            cmd2.CommandText = "SELECT * from t_ventasdetalle where Caja = '" & SERIAL & "' and ID = '" & tickid & "'"
            cmd2.Connection = BDEXP

            adp2 = New SqlDataAdapter(cmd2)

            adp2.Fill(tbl)
        End If

        pagada = ""

        cancelada = ""

        facturada = ""

        idfac = ""

        ' If no row matches, the form keeps its old values and the three flags stay empty. The
        ' checks below treat that as not cancelled, not invoiced and not paid, so the unpaid
        ' message appears.
        For Each dtr In tbl.Rows
            pagada = dtr("Pagada").ToString()
            cancelada = dtr("Cancelada").ToString()
            facturada = dtr("Facturada").ToString()
            ticketalta.ComboBox1.Text = dtr("NombreCli").ToString()
            ticketalta.DateTimePicker1.Text = dtr("Fechaventa").ToString()
            ticketalta.Label30.Text = dtr("IDCliente").ToString()
            ticketalta.Label19.Text = dtr("IDCliente").ToString()
            ticketalta.TextBox1.Text = dtr("RfcCli").ToString()
            ticketalta.TextBox2.Text = dtr("DireccionCli").ToString()
            ticketalta.TextBox3.Text = dtr("ColoniaCli").ToString()
            ticketalta.TextBox4.Text = dtr("CPCli").ToString()
            ticketalta.TextBox5.Text = dtr("CiudadCli").ToString()
            ticketalta.TextBox6.Text = dtr("EstadoCli").ToString()
            ticketalta.TextBox7.Text = dtr("PaisCli").ToString()
            ticketalta.TextBox9.Text = dtr("FormaPago").ToString()
            ticketalta.TextBox17.Text = dtr("Garantia").ToString()
            ticketalta.TextBox19.Text = tickid
            ticketalta.TextBox21.Text = dtr("Subtotal").ToString()
            ticketalta.TextBox22.Text = dtr("Impuesto").ToString()
            ticketalta.TextBox23.Text = dtr("Neto").ToString()
            ticketalta.Label21.Text = dtr("IDPuntosregalo").ToString()
            ticketalta.Label25.Text = dtr("IDMonedero").ToString()
            ticketalta.Label29.Text = dtr("IDsucursal").ToString()
            ticketalta.TextBox18.Text = dtr("PuntosRegalo").ToString()
            ticketalta.TextBox20.Text = dtr("MonederoAcu").ToString()
            ticketalta.TextBox24.Text = dtr("MonederoAbo").ToString()
            ' The Monedero value is written here and also to TextBox16.
            ticketalta.TextBox28.Text = dtr("Monedero").ToString()
            ticketalta.TextBox11.Text = dtr("Efectivo").ToString()
            ticketalta.TextBox12.Text = dtr("Tcredito").ToString()
            ticketalta.TextBox13.Text = dtr("Cambio").ToString()
            ticketalta.TextBox14.Text = dtr("Creditocli").ToString()
            ticketalta.TextBox15.Text = dtr("Cheque").ToString()
            ticketalta.TextBox16.Text = dtr("Monedero").ToString()
            ticketalta.TextBox26.Text = dtr("NumExtCli").ToString()
            ticketalta.TextBox25.Text = dtr("NumIntCli").ToString()
            ticketalta.TextBox27.Text = dtr("ReferenciaCli").ToString()
            idfac = dtr("IDFact").ToString()
            ' Button4 is shown only when a row's Cancelada is exactly "0". It is never hidden
            ' here, so otherwise it keeps whatever visibility it had.
            If cancelada = "0" Then
                ticketalta.Button4.Visible = True

            End If
        Next

        ' The checks run in a fixed order: cancelled wins over invoiced, and invoiced wins over
        ' paid. Only a paid ticket that is neither cancelled nor invoiced enables GroupBox1 and
        ' GroupBox3 and shows Button2.
        If cancelada = "1" Then
            MsgBox("El ticket esta cancelado solo se mostrara la lista de articulos que contenia")
        Else
            If facturada = "1" Then
                MsgBox("El ticket actualmente esta facturado con el numero de factura: " & idfac)


            Else

                If pagada = "1" Then
                    ticketalta.GroupBox1.Enabled = True
                    ticketalta.GroupBox3.Enabled = True

                    ticketalta.Button2.Visible = True

                Else
                    MsgBox("El ticket no esta pagado completamente, no se puede facturar hasta que este saldado")
                End If

            End If
        End If

        ' These four MainMenu buttons are disabled whichever branch was taken above, including for
        ' a cancelled, invoiced or unpaid ticket.
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False
        tickets.Hide()
        ' The order of these calls matters. comboclitic rebuilds the name list. ticestruclista
        ' must come before ventalistatic, because ListView.Clear removes both columns and rows.
        ' fillclitic2 comes last because it reads Label30 as set from IDCliente above, then
        ' overwrites the client boxes with the current client record.
        comboclitic()
        ticestruclista()
        ventalistatic()
        fillclitic2()
        ' ticketalta becomes an MDI child of MainMenu and is placed at its top-left corner.
        ticketalta.MdiParent = MainMenu
        ticketalta.StartPosition = "0,0"
        ticketalta.Left = 0
        ticketalta.Top = 0
        ticketalta.Show()

    End Sub
    ''' <summary>
    ''' Defines the nine fixed-width columns of ticketalta.ListView1 that hold a ticket's article
    ''' lines.
    ''' </summary>
    Public Sub ticestruclista()
        Dim ch1, ch2, ch3, ch4, ch5, ch6, ch7, ch8, ch9 As ColumnHeader
        ' Clear drops both the existing columns and the items, so ventalistatic must be called
        ' after this to refill the rows.
        ticketalta.ListView1.Clear()
        ch1 = New System.Windows.Forms.ColumnHeader()
        ch2 = New System.Windows.Forms.ColumnHeader()
        ch3 = New System.Windows.Forms.ColumnHeader()
        ch4 = New System.Windows.Forms.ColumnHeader()
        ch5 = New System.Windows.Forms.ColumnHeader()
        ch6 = New System.Windows.Forms.ColumnHeader()
        ch7 = New System.Windows.Forms.ColumnHeader()
        ch8 = New System.Windows.Forms.ColumnHeader()
        ch9 = New System.Windows.Forms.ColumnHeader()

        ch1.Text = "Cantidad"
        ch1.Width = 80
        ch2.Text = "Descripcion"
        ch2.Width = 190
        ch3.Text = "Precio"
        ch3.Width = 60
        ch4.Text = "D.Prod"
        ch4.Width = 60
        ch5.Text = "D.Cliente"
        ch5.Width = 60
        ch6.Text = "IVA"
        ch6.Width = 60
        ch7.Text = "Total"
        ch7.Width = 80
        ch8.Text = "Codigo"
        ch8.Width = 50
        ch9.Text = "Subtotal"
        ch9.Width = 80
        ticketalta.ListView1.Columns.Clear()
        ' Columns are added in the display order Codigo, Cantidad, Descripcion, Precio, D.Prod,
        ' D.Cliente, IVA, Subtotal, Total. This matches the string array built in ventalistatic,
        ' even though the ch numbers do not follow that order.
        ticketalta.ListView1.Columns.Add(ch8)
        ticketalta.ListView1.Columns.Add(ch1)
        ticketalta.ListView1.Columns.Add(ch2)
        ticketalta.ListView1.Columns.Add(ch3)
        ticketalta.ListView1.Columns.Add(ch4)
        ticketalta.ListView1.Columns.Add(ch5)
        ticketalta.ListView1.Columns.Add(ch6)
        ticketalta.ListView1.Columns.Add(ch9)
        ticketalta.ListView1.Columns.Add(ch7)
        ticketalta.ListView1.View = View.Details

    End Sub

    ''' <summary>
    ''' Loads the article lines of ticket tickid for this Caja from c_ventasrem into
    ''' ticketalta.ListView1, together with the ticket's global and client discounts.
    ''' </summary>
    Public Sub ventalistatic()
        Dim tbl As New DataTable
        Dim cmd1 As OleDbCommand

        Dim adp As OleDbDataAdapter
        'sql2005
        Dim cmd2 As SqlCommand
        Dim adp2 As SqlDataAdapter
        Dim dtr As DataRow
        If TIPCON = 1 Then
            cmd1 = New OleDbCommand
            adp = New OleDbDataAdapter
            cmd1.Connection = DBACC
            ' The adapter is created before CommandText is set. This still works because the
            ' adapter keeps the same command object and reads its text only when Fill runs.
            adp = New OleDbDataAdapter(cmd1)
            cmd1.CommandText = "SELECT * from c_ventasrem where caja = '" & SERIAL & "' and ID = '" & tickid & "'"
            adp.Fill(tbl)
        Else
            cmd2 = New SqlCommand
            adp2 = New SqlDataAdapter
            cmd2.CommandText = "SELECT * from c_ventasrem where caja = '" & SERIAL & "' and ID = '" & tickid & "'"
            cmd2.Connection = BDEXP
            adp2 = New SqlDataAdapter(cmd2)
            adp2.Fill(tbl)
        End If

        ' Only the rows are cleared here, so the columns from ticestruclista stay in place.
        ticketalta.ListView1.Items.Clear()
        For Each dtr In tbl.Rows
            ' The two discount boxes are rewritten on every row, so they end up with the values
            ' from the last line returned. With no lines, they keep their previous text.
            ticketalta.TextBox8.Text = dtr("Desglobal").ToString()
            ticketalta.TextBox10.Text = dtr("Descliente").ToString()
            ' The nine values follow the column order set by ticestruclista. Each cell shows the
            ' stored value as plain text, with no currency formatting.
            ticketalta.ListView1.Items.Add(New ListViewItem(New String() {dtr("codigo").ToString(), dtr("cantidad").ToString(), dtr("descripcion").ToString(), dtr("precio").ToString(), dtr("descuento").ToString(), dtr("descliente").ToString(), dtr("iva").ToString(), dtr("subtotal").ToString, dtr("neto").ToString}))


        Next


    End Sub
End Module
