' Reads the process's command-line arguments and turns recognised slash switches into read-only
' start-up settings. Parse must run before the properties are read; until then they hold their
' initial values, and OperationMode is Normal. Each argument is trimmed and its switch name is
' matched without regard to case, and only the first matching switch, in the order checked,
' applies. Arguments that do not start with a slash, or that match no switch, are skipped. After
' the loop, the operation mode is derived from which of the script and image list files were
' accepted.
Imports System.IO
Class CommandLineParser
#Region "Operation Mode Enumeration"
    Enum ApplicationOperationMode
        Normal = 0
        ParseScriptOnly = 1
        ParseScriptAndProcess = 2
    End Enum
#End Region

#Region "Instance Fields"
    Private _scriptFile As String = ""
    Private _imageListFile As String = ""
    Private _operationMode As ApplicationOperationMode
    Private _resetDefaultSettings As Boolean = False
    ''' <summary>
    ''' Nothing means the switch was absent or held an unusable value, so callers can keep their own
    ''' setting.
    ''' </summary>
    Private _forceEnableMultiCoreCpuProcessing As Boolean? = Nothing
    Private _maximumParallelImages As Integer? = Nothing
    Private _silentScripting As Boolean = False
    Private _logFile As String = ""
#End Region

#Region "Properties"
    Public ReadOnly Property ScriptFile() As String
        Get
            Return _scriptFile
        End Get
    End Property

    Public ReadOnly Property ImageListFile() As String
        Get
            Return _imageListFile
        End Get
    End Property

    Public ReadOnly Property OperationMode() As ApplicationOperationMode
        Get
            Return _operationMode
        End Get
    End Property

    Public ReadOnly Property ResetDefaultSettings() As Boolean
        Get
            Return IIf(Me._resetDefaultSettings = True, True, False)
        End Get
    End Property

    Public ReadOnly Property MaximumParallelImages() As Integer?
        Get
            Return _maximumParallelImages
        End Get
    End Property

    Public ReadOnly Property ForceEnableMultiCoreCpuProcessing() As Boolean?
        Get
            Return _forceEnableMultiCoreCpuProcessing
        End Get
    End Property

    Public ReadOnly Property SilentScripting() As Boolean
        Get
            Return Me._silentScripting
        End Get
    End Property

    Public ReadOnly Property LogFile() As String
        Get
            Return Me._logFile
        End Get
    End Property


#End Region

#Region "Public Methods"
    Public Sub Parse()
        Dim paramList As String
        For Each paramList In My.Application.CommandLineArgs
            If paramList.Trim.StartsWith("/") = True Then

                ' Script file to execute on start-up
                If paramList.Trim.ToLowerInvariant.StartsWith("/scriptfile=") = True Then
                    ' The value is cut from the trimmed original rather than the lowered copy, so
                    ' path casing is kept; a path that does not exist, with relative paths
                    ' resolved against the current directory, is dropped and any earlier accepted
                    ' path stays.
                    Dim returnVal As String = paramList.Trim.Substring("/scriptfile=".Length)
                    If File.Exists(returnVal) = True Then
                        Me._scriptFile = returnVal
                    End If
                    Continue For
                End If

                ' Image index file to open on start-up
                If paramList.Trim.ToLowerInvariant.StartsWith("/imagelistfile=") = True Then
                    Dim returnVal As String = paramList.Trim.Substring("/imagelistfile=".Length)
                    If File.Exists(returnVal) = True Then
                        Me._imageListFile = returnVal
                    End If
                    Continue For
                End If

                ' Switch to reset default setting on start-up
                If paramList.Trim.ToLowerInvariant.StartsWith("/reset") = True Then
                    Me._resetDefaultSettings = True
                    Continue For
                End If

                ' Switch for multi-threaded processing
                If paramList.Trim.ToLowerInvariant.StartsWith("/multicore=") = True Then
                    Dim returnVal As String = paramList.Trim.Substring("/multicore=".Length)
                    ' Only exactly 1 or 0 set the flag; any other value, such as /multicore=yes,
                    ' falls through the remaining checks without a match and leaves the setting
                    ' unchanged.
                    Select Case returnVal
                        Case "1"
                            Me._forceEnableMultiCoreCpuProcessing = True
                            Continue For
                        Case "0"
                            Me._forceEnableMultiCoreCpuProcessing = False
                            Continue For
                    End Select
                End If

                ' Switch for maximum parallel images
                If paramList.Trim.ToLowerInvariant.StartsWith("/maxparallel=") = True Then
                    Dim returnVal As String = paramList.Trim.Substring("/maxparallel=".Length)
                    If returnVal.Length > 0 Then
                        Try
                            ' CInt on a string accepts numeric text and rounds, so 2.6 becomes 3.
                            ' Text like abc raises InvalidCastException and very large numbers
                            ' raise OverflowException; both are swallowed, and zero or negative
                            ' values are also ignored.
                            Dim convVal As Integer = CInt(returnVal)
                            If convVal > 0 Then
                                Me._maximumParallelImages = convVal
                            End If
                        Catch excp As InvalidCastException
                        Catch excp As OverflowException
                        End Try
                    End If
                    Continue For
                End If

                ' Silent scripting mode
                If paramList.Trim.ToLowerInvariant.StartsWith("/silent") = True Then
                    Me._silentScripting = True
                    Continue For
                End If

                ' Logging location
                If paramList.Trim.ToLowerInvariant.StartsWith("/log=") = True Then
                    Dim returnVal As String = paramList.Trim.Substring("/log=".Length)
                    ' The log path is stored without any existence check, and /log= with nothing
                    ' after it leaves an empty string, the same as the default.
                    Me._logFile = returnVal
                    Continue For
                End If

            End If
            Continue For
        Next paramList

        ' Calculate the operation mode 
        If Me._scriptFile <> "" And Me._imageListFile <> "" Then
            Me._operationMode = ApplicationOperationMode.ParseScriptAndProcess
        ElseIf Me._scriptFile <> "" Then
            Me._operationMode = ApplicationOperationMode.ParseScriptOnly
        Else
            Me._operationMode = ApplicationOperationMode.Normal
        End If

    End Sub
#End Region

End Class
