Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' An error that nothing caught, such as one in the main window's Load handler, is written
        ''' to the console and the program goes on, as the Windows Forms error dialog's Continue does.
        ''' Without a handler, Mono's Windows Forms writes the error and closes every window.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Console.WriteLine(e.Exception)
            e.ExitApplication = False
        End Sub

    End Class

End Namespace
