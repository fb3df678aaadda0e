Imports System.Collections.ObjectModel
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

' The updater's command line: /callingprocess: and /updatefile: (any case) are kept only when they name a file that exists.
Public Class UpdaterTests

    ' The parser reads My.Application.CommandLineArgs, so the updater's application is given this command line.
    Private Shared Function Parse(ParamArray args As String()) As MirDotNetUpdater.CommandLineParser
        GetType(ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .SetValue(MirDotNetUpdater.My.MyProject.Application, New ReadOnlyCollection(Of String)(args))
        Dim parser As New MirDotNetUpdater.CommandLineParser()
        parser.Parse()
        Return parser
    End Function

    <Fact>
    Public Sub ReadsBothSwitchesWhenTheyNameExistingFiles()
        Dim exe As String = Path.GetTempFileName(), zip As String = Path.GetTempFileName()
        Dim parser = Parse("/CallingProcess:" & exe, " /UPDATEFILE:" & zip & " ")
        Assert.Equal(exe, parser.CallingProcess)
        Assert.Equal(zip, parser.UpdateFile)
        IO.File.Delete(exe) : IO.File.Delete(zip)
    End Sub

    <Fact>
    Public Sub LeavesASwitchEmptyWhenItIsMissingOrNamesNoFile()
        Dim parser = Parse("/updatefile:" & Path.Combine(Path.GetTempPath(), "no-such-update.zip"))
        Assert.Equal("", parser.CallingProcess)
        Assert.Equal("", parser.UpdateFile)
    End Sub

End Class
