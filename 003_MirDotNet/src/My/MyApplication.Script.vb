Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The command-line script modes. /scriptfile= alone checks the script and reports its
        ''' faults; with /imagelistfile= (one image path a line, as the image list export writes it)
        ''' the listed images are then processed. /silent shows no message; /log= writes the report
        ''' to that file. Returns False in Normal mode, and True when a script mode ran: the program
        ''' then ends without opening its main window.
        ''' </summary>
        Private Function RunScriptMode(ByVal parser As CommandLineParser) As Boolean
            If parser.OperationMode = CommandLineParser.ApplicationOperationMode.Normal Then Return False

            Dim report As New List(Of String)
            report.Add("Script: " & parser.ScriptFile)
            Dim processor As New RennoRix.Scripting.ScriptProcessor
            Dim succeeded As Boolean = processor.Parse(IO.File.ReadAllLines(parser.ScriptFile))
            report.AddRange(processor.Faults)
            If succeeded Then report.Add("The script has no faults.")

            If succeeded AndAlso parser.OperationMode = CommandLineParser.ApplicationOperationMode.ParseScriptAndProcess Then
                Dim imageFiles As New List(Of String)
                For Each line As String In IO.File.ReadAllLines(parser.ImageListFile)
                    If line.Trim() <> "" Then imageFiles.Add(line.Trim())
                Next
                report.Add("Image list: " & parser.ImageListFile & " (" & imageFiles.Count & " images)")
                succeeded = processor.Process(imageFiles)
                report.AddRange(processor.Results)
            End If

            If parser.LogFile <> "" Then
                Try
                    IO.File.WriteAllLines(parser.LogFile, report.ToArray())
                Catch ex As Exception
                    report.Add("The log file could not be written: " & ex.Message)
                End Try
            End If
            If Not parser.SilentScripting Then
                MessageBox.Show(String.Join(Environment.NewLine, report.ToArray()), Me.Info.Title, MessageBoxButtons.OK, _
                                If(succeeded, MessageBoxIcon.Information, MessageBoxIcon.Exclamation))
            End If
            Return True
        End Function

    End Class

End Namespace
