Namespace My

    ' FentaTec starts the console as StartupPath & "\Timbrado\TimbradoCFDI.exe". Under Mono the application's
    ' folder is then what stands before the last "/", the folder above the console's, and the libraries beside
    ' the console (SynoNorCOM, DllTimbreCFDI, TimbradoCFDIInvoiceWEB ...) are not found there: they are taken
    ' from the console's own folder.
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf LibreriaDeLaConsola
        End Sub

        Private Function LibreriaDeLaConsola(ByVal sender As Object, ByVal args As ResolveEventArgs) As Reflection.Assembly
            Dim Archivo As String = IO.Path.Combine(System.Windows.Forms.Application.StartupPath, New Reflection.AssemblyName(args.Name).Name & ".dll")
            If IO.File.Exists(Archivo) Then Return Reflection.Assembly.LoadFrom(Archivo)
            Return Nothing
        End Function

    End Class

End Namespace
