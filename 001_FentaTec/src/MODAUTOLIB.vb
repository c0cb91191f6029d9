' Opens one module-wide SQL Server connection, BDEXP2, and reads or writes the Fecha column of the
' t_ids row with ID '1' through it. conectabaseget must run first, because fechasiscall and
' fechasisupdate use BDEXP2 without opening it. fechasiscall keeps the value read in the private
' fechasis field.
Imports System.Data.OleDb


Imports System.Data.SqlClient

Module MODAUTOLIB
    Public BDEXP2 As New SqlConnection
    Private fechasis As String
    Public conectstring2 As String
    Public Sub conectabaseget()

        Dim servidor As String
        Dim bdcat As String
        Dim puerto As String
        Dim usuario As String
        Dim password As String

        Try

            ' Closing first lets the sub run again on an open connection, since ConnectionString
            ' can only be changed while it is closed; any error from the close is ignored.
            BDEXP2.Close()
        Catch ex As Exception

        End Try

        'conectase con base de datos

        servidor = ""
        puerto = ""
        bdcat = ""
        usuario = ""
        password = ""


        servidor = "sqlserver.example"
        puerto = "14330"
        bdcat = "LPSB"
        usuario = "dbuser"
        password = "YOUR_PASSWORD"

        ' Server and port are joined with a comma, the SQL Server form for an explicit TCP port.
        conectstring2 = "Data Source=" & servidor & "," & puerto & ";Initial Catalog=" & _
            bdcat & ";Persist Security Info=True;User ID=" & usuario & "; Password=" & password + ""

        Try
            BDEXP2.ConnectionString = conectstring2
            BDEXP2.Open()
        Catch ex As Exception
            MsgBox("No se puede contactar el servidor, contacte a soporte.", MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Public Sub fechasiscall()

        Dim cm As SqlCommand = New SqlCommand
        Dim da As SqlDataAdapter = New SqlDataAdapter
        Dim dt As DataTable = New DataTable
        cm.CommandText = "SELECT * from t_ids where ID = '1'"
        cm.Connection = BDEXP2
        da = New SqlDataAdapter(cm)
        Try
            da.Fill(dt)
            ' Only the first row is read. With no row, Rows(0) throws, the critical message shows
            ' and fechasis keeps its old value.
            fechasis = dt.Rows(0).Item("Fecha").ToString
        Catch ex As Exception
            MsgBox("No se puede continuar, F", MsgBoxStyle.Critical)
        End Try
    End Sub


    Public Sub fechasisupdate()
        Dim cm As SqlCommand = New SqlCommand
        cm.Connection = BDEXP2
        ' The date is stored as text in year, month, day order, and '/' becomes the current
        ' culture's date separator.
        Dim DateAsString As String = System.DateTime.Today.ToString("yyyy/MM/dd")
        Try
            cm.CommandText = "UPDATE t_ids SET Fecha = @Fecha where ID = '1'"
            cm.Parameters.AddWithValue("@Fecha", DateAsString)
            cm.ExecuteNonQuery()
        Catch ex As Exception

        End Try

    End Sub

End Module
