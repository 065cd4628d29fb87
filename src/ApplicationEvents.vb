Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The windows still open when the main window closes (the tactic manager and what it opened) are disposed here:
        ''' under Mono their controls' finalizers run after the window system has gone and kill the process (exit 255).
        ''' </summary>
        Private Sub MyApplication_Shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown
            For Each f In Application.OpenForms.Cast(Of Form).ToList()
                f.Dispose()
            Next
        End Sub

    End Class

End Namespace
