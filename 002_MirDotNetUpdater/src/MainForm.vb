Class MainForm
    Private Sub MainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        uiPostLoadTimer.Interval = 1000
        uiPostLoadTimer.Start()
    End Sub

    Private Sub uiPostLoadTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiPostLoadTimer.Tick
        uiPostLoadTimer.Stop()

        'work out the path of the calling component and also the path of the update file
        Dim callingComponent As String = ""
        If DoUpdate(callingComponent) = False Then
            MessageBox.Show(Me, "Sorry but the update could not be installed." & ControlChars.NewLine & ControlChars.NewLine & "Please contact technical support!", "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Me.Close()
    End Sub

    Private Function DoUpdate(ByRef callingProcess As String) As Boolean
        'Set up the command line parser
        Dim cmdParser As CommandLineParser = New CommandLineParser()
        cmdParser.Parse()
        If cmdParser.CallingProcess = "" Or cmdParser.UpdateFile = "" Then
            MessageBox.Show(Me, "Sorry but the command line arguments provided seem to be incorrect." & ControlChars.NewLine & ControlChars.NewLine & "Please contact technical support!", "Error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        'Firstly check to see if the calling process is still running because we
        'cant do anything until it has closed.  We know it is closed as soon as the entry is
        'no longer shown in the Win processes list
        Do While IsProcessRunning(cmdParser.CallingProcess) = True
            'do nothing
        Loop

        'Unzip the update over the calling process location which we also know here
        Dim result As Boolean = ZipHelper.UnZip(cmdParser.UpdateFile, System.IO.Path.GetDirectoryName(cmdParser.CallingProcess))

        'Delete the update file
        Try
            System.IO.File.Delete(cmdParser.UpdateFile)
        Catch ex As System.Exception
            'Do nothing if the file delete failed. It will probebly be cleaned up when the calling exe is launched again anyway
        End Try

        callingProcess = cmdParser.CallingProcess

        Return result
    End Function

    Private Function IsProcessRunning(ByVal callingComponent As String) As Boolean
        Dim processes() As Process = System.Diagnostics.Process.GetProcesses()
        callingComponent = System.IO.Path.GetFileNameWithoutExtension(callingComponent)

        'Loop through the running processes in with the same name
        For Each p As System.Diagnostics.Process In processes
            Try
            If p.ProcessName.ToLower() = callingComponent.ToLower() Then
                Return True
            End If
            Catch ex As InvalidOperationException 'under Mono a process that ended after GetProcesses has no name to read
            End Try
        Next

        Return False
    End Function
End Class
