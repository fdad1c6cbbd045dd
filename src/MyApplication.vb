' Ends the application whenever an exception escapes unhandled, via the framework's
' UnhandledException event.
Namespace My
Partial Friend Class MyApplication

Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException

    e.ExitApplication = True

End Sub

End Class
End Namespace
