Imports System.Collections.ObjectModel
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices
Imports MirDotNet

' The main program's start: its command line, and the settings that exit saves and the next start (or /reset) reads.
Public Class StartTests

    ' The parser reads My.Application.CommandLineArgs, so the main program's application is given this command line.
    Private Shared Function Parse(ParamArray args As String()) As CommandLineParser
        GetType(ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .SetValue(MirDotNet.My.MyProject.Application, New ReadOnlyCollection(Of String)(args))
        Dim parser As New CommandLineParser()
        parser.Parse()
        Return parser
    End Function

    <Fact>
    Public Sub CommandLineChoosesTheModeFromTheFilesThatExist()
        Dim script As String = Path.GetTempFileName(), list As String = Path.GetTempFileName()
        Assert.Equal(CommandLineParser.ApplicationOperationMode.ParseScriptAndProcess, Parse("/SCRIPTFILE=" & script, "/imagelistfile=" & list).OperationMode)
        Assert.Equal(CommandLineParser.ApplicationOperationMode.ParseScriptOnly, Parse("/scriptfile=" & script, "/imagelistfile=" & list & ".none").OperationMode)
        Assert.Equal(CommandLineParser.ApplicationOperationMode.Normal, Parse("/scriptfile=" & script & ".none", "/imagelistfile=" & list).OperationMode)
        File.Delete(script) : File.Delete(list)
    End Sub

    <Fact>
    Public Sub CommandLineReadsTheSwitchesAndIgnoresBadValues()
        Dim parser = Parse("/reset", "/multicore=0", "/maxparallel=4.6", "/silent", "/log=run.log", "reset")
        Assert.True(parser.ResetDefaultSettings)
        Assert.False(parser.ForceEnableMultiCoreCpuProcessing.Value)
        Assert.Equal(5, parser.MaximumParallelImages.Value)
        Assert.True(parser.SilentScripting)
        Assert.Equal("run.log", parser.LogFile)
        parser = Parse("/multicore=yes", "/maxparallel=0", "/maxparallel=many")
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
        Helper.ConfigurationSettings.ApplicationMainWindowWidth = 1

        Helper.LoadMirConfiguration()
        Assert.Equal(Helper.MirTheme.Black, Helper.ConfigurationSettings.SelectedTheme)
        Assert.Equal("uiLanguageGermanTool", Helper.ConfigurationSettings.SelectedLanguageToolKey)
        Assert.Equal(777, Helper.ConfigurationSettings.ApplicationMainWindowWidth)

        Assert.True(Helper.ResetSoftwareToFactoryDefaults())
        Helper.LoadMirConfiguration()
        Assert.Equal(Helper.MirTheme.Blue, Helper.ConfigurationSettings.SelectedTheme)
        Assert.Equal("uiLanguageEnglishTool", Helper.ConfigurationSettings.SelectedLanguageToolKey)
    End Sub

End Class
