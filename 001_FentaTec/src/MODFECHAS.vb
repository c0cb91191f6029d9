''' <summary>
''' Computes the first and last day of the current month and of the two months before it, stored as
''' "yyyy/MM/dd" strings in shared module fields. Calling fechaactual fills all six fields because
''' it chains into fechamesanterior, which chains into fechamesanteanterior. Each procedure reads
''' Date.Now on its own.
''' </summary>
Module MODFECHAS

    ''' <summary>
    ''' First and last day of the current month.
    ''' </summary>
    Public FechaINImes, FechaFINmes As String
    ''' <summary>
    ''' First and last day of the previous month.
    ''' </summary>
    Public FechaINImes2, FechaFINmes2 As String
    ''' <summary>
    ''' First and last day of the month two back.
    ''' </summary>
    Public FechaINImes3, FechaFINmes3 As String


    Public Sub fechaactual()
        Dim m1, m2, m3, ano, dia, nmes As Integer
        Dim Fecha2 As DateTime
        Dim Fecha, fecha1 As String
        m1 = Date.Now.Month
        ano = Date.Now.Year
        ' Wraps from 12 to 1 while ano stays unchanged, which the December branch corrects.
        m2 = Date.Now.AddMonths(+1).Month

        ' The "/" in the format is replaced by the current culture's date separator.
        FechaINImes = New DateTime(ano, m1, 1).ToString("yyyy/MM/dd")
        If m1 = 1 Then
            ' The day before the first of next month is this month's last day, e.g. 29 Feb in
            ' February 2024.
            Fecha2 = (Convert.ToDateTime(ano.ToString & "/" & m2.ToString & "/" & "01")).AddDays(-1)
        ElseIf m1 = 12 Then
            ' In December this parses as 1 January of this year, minus a day is 31 December of
            ' last year, hence the added year.
            Fecha2 = (Convert.ToDateTime(ano.ToString & "/" & m2.ToString & "/" & "01")).AddDays(-1)
            Fecha2 = Fecha2.AddYears(1)
        Else
            Fecha2 = (Convert.ToDateTime(ano.ToString & "/" & m2.ToString & "/" & "01")).AddDays(-1)
        End If
        fecha1 = Fecha2.ToString("yyyy/MM/dd")
        FechaFINmes = fecha1

        fechamesanterior()

    End Sub
    Public Sub fechamesanterior()
        Dim m1, m2, m3, ano, dia, nmes As Integer
        Dim Fecha2 As DateTime
        Dim Fecha, fecha1 As String
        m1 = Date.Now.Month
        ano = Date.Now.Year
        m2 = Date.Now.AddMonths(+1).Month

        If m1 = 1 Then
            Fecha2 = (Convert.ToDateTime(ano.ToString & "/" & m2.ToString & "/" & "01")).AddDays(-1)
            ' 31 January minus one month is 31 December of the previous year.
            Fecha2 = Fecha2.AddMonths(-1)
        ElseIf m1 = 12 Then
            Fecha2 = (Convert.ToDateTime(ano.ToString & "/" & m2.ToString & "/" & "01")).AddDays(-1)
            Fecha2 = Fecha2.AddYears(1)
            Fecha2 = Fecha2.AddMonths(-1)
        Else
            Fecha2 = (Convert.ToDateTime(ano.ToString & "/" & m2.ToString & "/" & "01")).AddDays(-1)
            Fecha2 = Fecha2.AddMonths(-1)
        End If
        ' AddMonths clamps the day, so this resets to the real month end, e.g. 30 April minus one
        ' month is 30 March, fixed to 31 March.
        Fecha2 = New DateTime(Fecha2.Year, Fecha2.Month, DateTime.DaysInMonth(Fecha2.Year, Fecha2.Month))
        fecha1 = Fecha2.ToString("yyyy/MM/dd")
        ' AddMonths carries the year back, e.g. January 2024 gives 2023/12/01.
        FechaINImes2 = New DateTime(ano, m1, 1).AddMonths(-1).ToString("yyyy/MM/dd")
        FechaFINmes2 = fecha1
        fechamesanteanterior()
    End Sub
    Public Sub fechamesanteanterior()
        Dim m1, m2, m3, ano, dia, nmes As Integer
        Dim Fecha2 As DateTime
        Dim Fecha, fecha1 As String
        m1 = Date.Now.Month
        ano = Date.Now.Year
        m2 = Date.Now.AddMonths(+1).Month

        If m1 = 1 Then
            Fecha2 = (Convert.ToDateTime(ano.ToString & "/" & m2.ToString & "/" & "01")).AddDays(-1)
            Fecha2 = Fecha2.AddMonths(-2)
        ElseIf m1 = 12 Then
            Fecha2 = (Convert.ToDateTime(ano.ToString & "/" & m2.ToString & "/" & "01")).AddDays(-1)
            Fecha2 = Fecha2.AddYears(1)
            Fecha2 = Fecha2.AddMonths(-2)
        Else
            Fecha2 = (Convert.ToDateTime(ano.ToString & "/" & m2.ToString & "/" & "01")).AddDays(-1)
            Fecha2 = Fecha2.AddMonths(-2)
        End If
        ' Same reset, e.g. 30 September minus two months is 30 July, fixed to 31 July.
        Fecha2 = New DateTime(Fecha2.Year, Fecha2.Month, DateTime.DaysInMonth(Fecha2.Year, Fecha2.Month))
        fecha1 = Fecha2.ToString("yyyy/MM/dd")
        FechaINImes3 = New DateTime(ano, m1, 1).AddMonths(-2).ToString("yyyy/MM/dd")
        FechaFINmes3 = fecha1

    End Sub
End Module
