Imports System.Collections.ObjectModel
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices
Imports MirDotNet

' The main program's start: its command line, and the settings that exit saves and the next start (or /reset) reads.
Public Class StartTests

    ' The parser reads My.Application.CommandLineArgs, so the main program's application is given this command line.
    Private Shared Function Parse(ParamArray args As String()) As CommandLineParser
        ' InternalCommandLine is not public, so reflection sets it on the main program's
        ' application object. It must be set before the parser is created and run, and each call
        ' replaces the line that the previous call set.
        GetType(ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .SetValue(MirDotNet.My.MyProject.Application, New ReadOnlyCollection(Of String)(args))
        Dim parser As New CommandLineParser()
        parser.Parse()
        Return parser
    End Function

    <Fact>
    Public Sub CommandLineChoosesTheModeFromTheFilesThatExist()
        ' GetTempFileName creates both files empty, so each exists; adding .none to a path names a
        ' file that does not exist.
        Dim script As String = Path.GetTempFileName(), list As String = Path.GetTempFileName()
        ' Switch names match in any case. With both files present the mode is
        ' ParseScriptAndProcess; with the image list missing it is ParseScriptOnly; with the
        ' script missing it is Normal, whatever the list.
        Assert.Equal(CommandLineParser.ApplicationOperationMode.ParseScriptAndProcess, Parse("/SCRIPTFILE=" & script, "/imagelistfile=" & list).OperationMode)
        Assert.Equal(CommandLineParser.ApplicationOperationMode.ParseScriptOnly, Parse("/scriptfile=" & script, "/imagelistfile=" & list & ".none").OperationMode)
        Assert.Equal(CommandLineParser.ApplicationOperationMode.Normal, Parse("/scriptfile=" & script & ".none", "/imagelistfile=" & list).OperationMode)
        File.Delete(script) : File.Delete(list)
    End Sub

    <Fact>
    Public Sub CommandLineReadsTheSwitchesAndIgnoresBadValues()
        ' The bare reset without a slash sits beside /reset. /multicore=0 reads as False, and
        ' /maxparallel=4.6 is rounded to 5.
        Dim parser = Parse("/reset", "/multicore=0", "/maxparallel=4.6", "/silent", "/log=run.log", "reset")
        Assert.True(parser.ResetDefaultSettings)
        Assert.False(parser.ForceEnableMultiCoreCpuProcessing.Value)
        Assert.Equal(5, parser.MaximumParallelImages.Value)
        Assert.True(parser.SilentScripting)
        Assert.Equal("run.log", parser.LogFile)
        ' A fresh parser keeps nothing from the last one. Here yes for multicore leaves that
        ' option without a value, and so does each of 0, a non-number and a value beyond Integer
        ' range for maxparallel.
        parser = Parse("/multicore=yes", "/maxparallel=0", "/maxparallel=many", "/maxparallel=99999999999")
        Assert.False(parser.ResetDefaultSettings)
        Assert.False(parser.ForceEnableMultiCoreCpuProcessing.HasValue)
        Assert.False(parser.MaximumParallelImages.HasValue)
    End Sub

    <Fact>
    Public Sub SettingsSavedOnExitComeBackUntilAReset()
        Helper.LoadMirConfiguration()
        Helper.ConfigurationSettings.SelectedTheme = Helper.MirTheme.Black
        Helper.ConfigurationSettings.SelectedLanguageToolKey = "uiLanguageGermanTool"
        Helper.ConfigurationSettings.ApplicationMainWindowWidth = 777
        Helper.SaveMirConfiguration()
        ' Changing the width after saving shows that the next load reads the saved settings rather
        ' than keeping the value in memory.
        Helper.ConfigurationSettings.ApplicationMainWindowWidth = 1

        Helper.LoadMirConfiguration()
        Assert.Equal(Helper.MirTheme.Black, Helper.ConfigurationSettings.SelectedTheme)
        Assert.Equal("uiLanguageGermanTool", Helper.ConfigurationSettings.SelectedLanguageToolKey)
        Assert.Equal(777, Helper.ConfigurationSettings.ApplicationMainWindowWidth)

        ' After the reset, the next load gives the defaults: a blue theme and English.
        Assert.True(Helper.ResetSoftwareToFactoryDefaults())
        Helper.LoadMirConfiguration()
        Assert.Equal(Helper.MirTheme.Blue, Helper.ConfigurationSettings.SelectedTheme)
        Assert.Equal("uiLanguageEnglishTool", Helper.ConfigurationSettings.SelectedLanguageToolKey)
    End Sub

    ' ErrorReportRun starts the program, lists images, reaches the error report and restores the default settings.
    <Fact>
    Public Sub TheErrorReportEndsTheProgramAndARestoreOfTheDefaultSettingsSticks()
        Dim home As String = Path.Combine(Path.GetTempPath(), "StartTests" & Guid.NewGuid().ToString("N"))
        Dim images As String() = {Path.Combine(home, "a.png"), Path.Combine(home, "b.png")}
        Directory.CreateDirectory(home)
        For Each image As String In images
            Using made As New Bitmap(300, 200)
                made.Save(image, Imaging.ImageFormat.Png)
            End Using
        Next
        Dim runner As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ErrorReportRun.exe")
        ' Each image path is quoted separately, so a temporary path with spaces stays one argument
        ' for the runner.
        Dim start As New ProcessStartInfo("mono", """" & runner & """ """ & String.Join(""" """, images) & """") With {.UseShellExecute = False}
        ' Mono derives the per-user folders from HOME and XDG_CONFIG_HOME, so setting one and
        ' removing the other keeps the child's settings inside home.
        start.EnvironmentVariables("HOME") = home
        start.EnvironmentVariables.Remove("XDG_CONFIG_HOME")
        Using run As Process = Process.Start(start)
            ' A run that hangs past 60 seconds is killed before the assertion fails, so no process
            ' is left behind.
            Dim ended As Boolean = run.WaitForExit(60000)
            If Not ended Then run.Kill()
            Assert.True(ended, "the program did not end after the error report")
            Assert.Equal(0, run.ExitCode)
        End Using
        ' The main window's closing did not write its settings, profile and layout back.
        Assert.Empty(Directory.GetFiles(home, "*.mir4?", SearchOption.AllDirectories))
        Directory.Delete(home, True)
    End Sub

End Class
