Namespace My

    Partial Friend Class MyApplication

        ' The splash screen reads the configuration as it loads, so the command line and the
        ' configuration are dealt with before the base class shows it.
        Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            Dim cmdParser As CommandLineParser = New CommandLineParser()
            cmdParser.Parse()

            If cmdParser.ResetDefaultSettings = True Then
                Helper.ResetSoftwareToFactoryDefaults()
            End If
            Helper.LoadMirConfiguration()
            RennoRix.Configuration.UsingFreeImageLibrary = RennoRix.FreeImage.FreeImageWrapper.IsAvailable()

            If cmdParser.ForceEnableMultiCoreCpuProcessing.HasValue Then
                Helper.EnableMultiCoreCpuProcessing = cmdParser.ForceEnableMultiCoreCpuProcessing.Value
                RennoRix.Configuration.EnableMultiCoreCpuScriptProcessing = cmdParser.ForceEnableMultiCoreCpuProcessing.Value
            End If
            If cmdParser.MaximumParallelImages.HasValue Then
                Helper.MaximumParallelImagesForProcessing = cmdParser.MaximumParallelImages.Value
                RennoRix.Configuration.MaximumParallelImagesForScriptProcessing = cmdParser.MaximumParallelImages.Value
            End If

            ' The script modes run without a splash or main window, and end the program.
            If RunScriptMode(cmdParser) Then Return False

            Return MyBase.OnInitialize(commandLineArgs)
        End Function

        ' The error report is the last thing the program does: it ends here, without the main
        ' window's closing, which would write its settings, profile and layout back over a Restore
        ' Default Settings, and without disposing the main window, which can hang. The report itself
        ' is disposed, so that under Mono the message boxes it owned do not lay it out from the
        ' finalizer thread as the program ends. A downloaded update is still handed on.
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Dim theErrorForm As New ErrorForm
            theErrorForm.TheException = e.Exception
            theErrorForm.ShowDialog()
            theErrorForm.Dispose()
            OnShutdown()
            Environment.Exit(0)
        End Sub

        ' Hands a downloaded update over to the updater, which waits for this program to end.
        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
            If Helper.OnShutDownPerformUpdate = True Then
                Dim updaterPath As String = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "MirDotNetUpdater.exe")
                Dim theArguments As String = """/callingprocess:" & System.Windows.Forms.Application.ExecutablePath & """ ""/updatefile:" & Helper.OnShutDownDownloadedUpdateZipPath & """"
                Process.Start(updaterPath, theArguments)
            End If
        End Sub

    End Class

End Namespace
