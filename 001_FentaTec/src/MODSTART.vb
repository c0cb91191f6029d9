Module MODSTART

    <STAThread()>
    Public Sub Main()

        VERSIONSYS = "3.1"
        TESTKEY = 0


        Dim PrevInstancia() As System.Diagnostics.Process

        ' This only counts copies whose executable name equals ProductName.
        PrevInstancia = System.Diagnostics.Process.GetProcessesByName _
                (Application.ProductName.ToString)

        ' TESTKEY was just set to 0, so the key screen opens without checking for another copy.
        If TESTKEY = 0 Then

            ' Visual styles must be enabled before any form is created; a failure is ignored so
            ' startup continues.
            Try
                System.Windows.Forms.Application.EnableVisualStyles()
            Catch ex As Exception
            End Try
            System.Windows.Forms.Application.Run(My.Forms.USB_Key)

        Else

            ' GetProcessesByName includes this process, so a length of 1 means no other copy is
            ' running.
            If PrevInstancia.Length = 1 Then

                Try
                    System.Windows.Forms.Application.EnableVisualStyles()
                Catch ex As Exception
                End Try
                System.Windows.Forms.Application.Run(My.Forms.USB_Key)

            Else
                USB_key_close = 1
                MsgBox("El sistema se encuentra en ejecución, verifica en la barra de tareas junto al reloj.", MsgBoxStyle.Information, "" + Application.ProductName.ToString + " esta en ejecucion.")
                Application.Exit()
            End If

        End If

    End Sub

    Public Sub ExcepcionSubproceso()

        'Los subprocesos suceden en un contexto totalmente distinto. 
        'Las excepciones se comportan de un modo algo diferente al ejecutarse un subproceso.
        'Este método barrera de excepcion para subprocesos. 
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf AppDomain_UnhandledException
        Dim us As New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf ExcepcionSubproceso_Err))
        us.Start()
        ' Join waits for the thread, so the message prints after it ends.
        us.Join()
        Console.WriteLine("El sistema termino normalmente")
    End Sub

    Private Sub ExcepcionSubproceso_Err()
        'Un subproceso podria lanzar accidentalmente una excepcion y finalizar. 
    End Sub

    'Aunque tal vez no consiga manejar una excepcion lanzada a otro subproceso, 
    'debemos controlar el error para que nuestra aplicacion no se interrumpa.
    Private Sub AppDomain_UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Dim ex As Exception = e.ExceptionObject
        Console.WriteLine(ex.Message)
    End Sub

End Module
