Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Runs on the Startup event and adds no work of its own to startup.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        End Sub

    End Class

End Namespace
