Imports system.IO
Partial Class CheckForUpdateForm : Inherits Telerik.WinControls.UI.RadForm
#Region "Form Variables"

    ''' <summary>
    ''' Identifies the product to the update service and is passed to both the availability query
    ''' and the information query.
    ''' </summary>
    Private Const _updateProductKey As String = "YOUR_UPDATE_PRODUCT_KEY"
    ''' <summary>
    ''' Filled from the assembly version when the form is shown, then sent to the service and
    ''' included in the status text.
    ''' </summary>
    Private _currentVersion As String = ""
    ''' <summary>
    ''' WM_SYSCOMMAND and SC_CLOSE are the standard Windows message and command codes that wndProc
    ''' uses to recognise a system close request.
    ''' </summary>
    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const SC_CLOSE As Integer = &HF060
#End Region

#Region "Check For Update Variables"

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses on the progress handlers below attach to
    ''' this instance.
    ''' </summary>
    Private WithEvents _fileDownload As FileDownloader = New FileDownloader
    Private _checkForUpdateErrorMessage As String = ""
    Private _updateAvailable As Boolean = False
    Private _availableUpdateInformation As ProductUpdatesService.clsUpdateInfo = Nothing
    ''' <summary>
    ''' Set by the Cancel button so that a download cut short by the user is not reported as a
    ''' failed download.
    ''' </summary>
    Private _cancelButtonClicked As Boolean = False
#End Region

#Region "Download Update Variables"

    Private _downloadUpdateErrorMessage As String = ""
    Private _downloadedUpdateFilePath As String = ""
    ''' <summary>
    ''' Becomes True only after the download has finished and passed its checksum comparison, so
    ''' callers can read it, together with DownloadedUpdateFilePath, once the form has closed.
    ''' </summary>
    Private _shutDownApplyUpdate As Boolean = False    
#End Region


#Region "Properties"

    Public ReadOnly Property ShutDownApplyUpdate() As Boolean
        Get
            Return _shutDownApplyUpdate
        End Get
    End Property

    Public ReadOnly Property DownloadedUpdateFilePath() As String
        Get
            Return _downloadedUpdateFilePath
        End Get
    End Property

#End Region

#Region "Form Events"

    Private Sub CheckForUpdateForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ResourceForm()

        _currentVersion = My.Application.Info.Version.ToString

        ' Shrinks the client area to end just above the progress bar, which hides the bar and
        ' everything below it while only the check is running.
        Me.ClientSize = New Size(Me.ClientSize.Width, uiDownloadRadProgressBar.Location.Y - 1)

        ' Captures the UI culture on the UI thread so the check worker can apply the same culture,
        ' keeping its resource lookups in the user's language.
        _realCultureInfo = New Globalization.CultureInfo(Threading.Thread.CurrentThread.CurrentUICulture.Name)
        uiCheckForUpdateBackgroundWorker.RunWorkerAsync()
    End Sub

    Private Sub uiCancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiCancelButton.Click
        uiDownloadUpdateBackgroundWorker.CancelAsync()
        _cancelButtonClicked = True
        _fileDownload.StopDownload()
        uiCancelButton.Enabled = False
    End Sub

#End Region

#Region "Check For Update Background Worker"

    Private _realCultureInfo As Globalization.CultureInfo

    Private Sub uiCheckForUpdateBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles uiCheckForUpdateBackgroundWorker.DoWork
        ' A worker thread does not take on the UI thread's culture by itself, so without this line
        ' the status message could come out in the default language.
        Threading.Thread.CurrentThread.CurrentUICulture = _realCultureInfo
        Try
            SetStatusMessageText(My.Resources.Resource.zm4CheckForUpdateForm_CheckForUpdateStatus_Message & " " & _currentVersion)
            Dim ups As New ProductUpdatesService.updates_v2SoapClient()
            ' Update details are fetched only when the service reports an update; otherwise
            ' _availableUpdateInformation stays Nothing, and the completion handler reads it only
            ' when _updateAvailable is True.
            If ups.IsProductUpdateAvailable(_updateProductKey, _currentVersion) Then
                _availableUpdateInformation = ups.GetUpdateInformation(_updateProductKey, _currentVersion)
                _updateAvailable = True
            Else
                _updateAvailable = False
            End If
            SetStatusMessageText("")

        Catch ex As System.ServiceModel.EndpointNotFoundException
            _checkForUpdateErrorMessage = My.Resources.Resource.zm4CheckForUpdateForm_CheckForUpdateConnectionError_Message
            e.Result = False
            Exit Sub

        Catch ex As Exception
            _checkForUpdateErrorMessage = ex.Message
            e.Result = False
            Exit Sub

        End Try

        e.Result = True
    End Sub

    Private Sub uiCheckForUpdateBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles uiCheckForUpdateBackgroundWorker.RunWorkerCompleted
        ' Every path through DoWork sets e.Result, since both catch blocks assign False, so this
        ' conversion gets a Boolean here.
        Dim success As Boolean = CBool(e.Result)
        ' Hides the form while a message box is shown. It becomes visible again only if the user
        ' agrees to download.
        Me.Visible = False
        If success Then
            If _updateAvailable Then
                If MessageBox.Show(Me, My.Resources.Resource.zm4CheckForUpdateForm_UpdateAvailableDownload_Message1 & " " & _
                                   _availableUpdateInformation.UpdateVersion.ToString & vbNewLine & vbNewLine & _
                                   My.Resources.Resource.zm4CheckForUpdateForm_UpdateAvailableDownload_Message2 & vbNewLine & vbNewLine & _
                                   My.Resources.Resource.zm4CheckForUpdateForm_UpdateAvailableDownload_Message3 & vbNewLine & vbNewLine & _
                                   My.Resources.Resource.zm4CheckForUpdateForm_UpdateAvailableDownload_Message4, _
                                    My.Resources.Resource.zm4CheckForUpdateForm_UpdateAvailableDownload_Title, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    Me.Visible = True

                    ' Grows the client area so the progress bar becomes visible, with a 13-pixel
                    ' margin below it.
                    Me.ClientSize = New Size(Me.ClientSize.Width, (uiDownloadRadProgressBar.Location.Y + uiDownloadRadProgressBar.Height) + 13)

                    Me.Refresh()
                    ' The download worker is started only from here, so
                    ' _availableUpdateInformation is always filled before it runs.
                    uiDownloadUpdateBackgroundWorker.RunWorkerAsync()
                Else
                    Me.Close()
                End If
            Else
                MessageBox.Show(Me, My.Resources.Resource.zm4CheckForUpdateForm_NoUpdateAvailableDownload_Message, _
                                  My.Resources.Resource.zm4CheckForUpdateForm_NoUpdateAvailableDownload_Title, _
                                  MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If
        Else
            MessageBox.Show(Me, _checkForUpdateErrorMessage, My.Resources.Resource.zm4CheckForUpdateForm_CheckForUpdatesFailed_Title, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End If

    End Sub

#End Region

#Region "Download Update Background Worker"

    Private Sub uiDownloadUpdateBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles uiDownloadUpdateBackgroundWorker.DoWork
        Try
            Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
            SetStatusMessageText(My.Resources.Resource.zm4CheckForUpdateForm_DownloadingUpdateStatus_Message & " " & _availableUpdateInformation.UpdateVersion)

            Dim downloadedFileCRC As String

            Dim updateFolder As String = Helper.GetSpecialFolder(Helper.SpecialFolder.Updates, True)
            ' Only the first file and, further down, the first checksum are used, so the two lists
            ' are taken to be paired by index.
            Dim serverFilePath As String = _availableUpdateInformation.UpdateFiles(0)

            _fileDownload.DownloadUrl = serverFilePath
            ' The file name after the last slash of the URL is appended straight to the folder
            ' string with no separator. For example, ".../updates/setup.exe" gives the folder
            ' string followed by "setup.exe".
            _downloadedUpdateFilePath = updateFolder & StripFileName(serverFilePath)

            ' Removes a file left by an earlier attempt. A failed delete is ignored, and the
            ' download goes ahead anyway.
            Try
                If File.Exists(_downloadedUpdateFilePath) Then
                    File.Delete(_downloadedUpdateFilePath)
                End If
            Catch ex As Exception
            End Try

            ' VB's And evaluates both sides, so DoDownload always runs. A False result counts as
            ' an error only when the user has not pressed Cancel; a cancelled download falls
            ' through to the cancellation check below.
            If Not _fileDownload.DoDownload(_downloadedUpdateFilePath) And Not _cancelButtonClicked Then
                _downloadUpdateErrorMessage = My.Resources.Resource.zm4CheckForUpdateForm_DownloadUpdateFailed_Message
                e.Result = False
                Exit Sub
            End If

            If worker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            ' The checksums are compared as strings, so the downloaded file's CRC must match the
            ' server's value in exactly the same text form, case included.
            downloadedFileCRC = Crc.CreateCrc32(_downloadedUpdateFilePath)
            Dim serverFileCRC As String = _availableUpdateInformation.CRCFiles(0)
            If downloadedFileCRC <> serverFileCRC Then
                _downloadUpdateErrorMessage = My.Resources.Resource.zm4CheckForUpdateForm_DownloadUpdateFileCorrupt_Message
                e.Result = False
                Exit Sub
            End If

            SetStatusMessageText("")
            ' Cancellation is checked again after the checksum step, so a late Cancel still stops
            ' the update from being flagged for applying.
            If worker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            _shutDownApplyUpdate = True
            e.Result = True

        Catch ex As Exception
            _downloadUpdateErrorMessage = ex.Message
            e.Result = False
            Exit Sub

        End Try

    End Sub

    Private Sub uiDownloadUpdateBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles uiDownloadUpdateBackgroundWorker.RunWorkerCompleted
        ' A cancelled download closes the form without any message; a failed one shows its stored
        ' message first.
        If Not e.Cancelled Then
            Dim success As Boolean = CBool(e.Result)
            If Not success Then
                MessageBox.Show(Me, _downloadUpdateErrorMessage, My.Resources.Resource.zm4CheckForUpdateForm_CheckForUpdatesFailed_Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
        Me.Close()
    End Sub

#End Region

#Region "Functions and Subs"

    Protected Overrides Sub wndProc(ByRef m As System.Windows.Forms.Message)
        ' Blocks the system close command (title-bar close button, Alt+F4, system menu), so the
        ' form closes only through the code paths in the completion handlers. Me.Close is not
        ' affected, because it does not go through WM_SYSCOMMAND.
        If m.Msg = WM_SYSCOMMAND And m.WParam.ToInt32 = SC_CLOSE Then Exit Sub
        MyBase.wndProc(m)
    End Sub

    ''' <summary>
    ''' May be raised away from the UI thread, and SetProgressBarValue marshals the update when
    ''' needed. The value shown is the totalBytes argument.
    ''' </summary>
    Private Sub fileDownload_BytesRecieved(ByVal uniqueID As Integer, ByVal recievedBytes As Integer, ByVal totalBytes As Integer) Handles _fileDownload.BytesRecieved
        SetProgressBarValue(totalBytes)
    End Sub

    ''' <summary>
    ''' Raised once the download size is known. It clears the bar and then sets its maximum to that
    ''' size, so later values fall within range.
    ''' </summary>
    Private Sub fileDownload_BytesToDownload(ByVal uniqueID As Integer, ByVal totalBytes As Integer) Handles _fileDownload.BytesToDownload
        SetProgressBarValue(0)
        SetMaxProgressBar(totalBytes)
    End Sub

    Private Sub ResourceForm()
        Me.Text = My.Resources.Resource.zm4CheckForUpdateForm_Text

        uiCancelButton.Text = My.Resources.Resource.StandardButtonText_Cancel
    End Sub

    Private Function StripFileName(ByVal theFileName As String) As String
        ' LastIndexOf returns -1 when there is no slash, so Substring(0) returns the whole string
        ' unchanged.
        Dim filePath As Integer = theFileName.LastIndexOf("/")
        Dim fileName As String = theFileName.Substring(filePath + 1)
        Return fileName
    End Function

    Private Delegate Sub ProgressBarCallBack()

    ''' <summary>
    ''' Each of these helpers follows one pattern: off the UI thread it re-invokes itself through a
    ''' delegate on the form's thread, where InvokeRequired is False and the control is set
    ''' directly.
    ''' </summary>
    Private Sub IncrementProgressBarValue()
        If uiDownloadRadProgressBar.InvokeRequired Then
            Dim d As New ProgressBarCallBack(AddressOf IncrementProgressBarValue)
            ' Invoke is synchronous, so the calling worker waits until the UI thread has applied
            ' the change.
            Me.Invoke(d)
        Else
            uiDownloadRadProgressBar.Value1 += 1
        End If
    End Sub

    Private Sub ResetProgressBar()
        If uiDownloadRadProgressBar.InvokeRequired Then
            Dim d As New ProgressBarCallBack(AddressOf ResetProgressBar)
            Me.Invoke(d)
        Else
            uiDownloadRadProgressBar.Value1 = 0
        End If
    End Sub


    ''' <summary>
    ''' Used by the helpers that pass an integer value across threads along with the call.
    ''' </summary>
    Private Delegate Sub ProgressBarCallBackWithValue(ByVal value As Integer)
    ''' <summary>Set the value of the ProgressBar.</summary>
    Public Sub SetProgressBarValue(ByVal value As Integer)
        If uiDownloadRadProgressBar.InvokeRequired Then
            Dim d As New ProgressBarCallBackWithValue(AddressOf SetProgressBarValue)
            Me.Invoke(d, value)
        Else
            uiDownloadRadProgressBar.Value1 = value
        End If
    End Sub

    ''' <summary>
    ''' Set the minimum value of the ProgressBar.
    ''' </summary>
    Public Sub SetMinProgressBar(ByVal value As Integer)
        If uiDownloadRadProgressBar.InvokeRequired Then
            Dim d As New ProgressBarCallBackWithValue(AddressOf SetMinProgressBar)
            Me.Invoke(d, value)
        Else
            uiDownloadRadProgressBar.Minimum = value
        End If
    End Sub

    ''' <summary>
    ''' Set the maximum value of the ProgressBar.
    ''' </summary>
    Public Sub SetMaxProgressBar(ByVal value As Integer)
        If uiDownloadRadProgressBar.InvokeRequired Then
            Dim d As New ProgressBarCallBackWithValue(AddressOf SetMaxProgressBar)
            Me.Invoke(d, value)
        Else
            uiDownloadRadProgressBar.Maximum = value
        End If
    End Sub

    Private Delegate Sub StatusMessageCallBack(ByVal value As String)

    ''' <summary>
    ''' Called from both workers to show progress text, and with an empty string to clear it once a
    ''' phase ends.
    ''' </summary>
    Private Sub SetStatusMessageText(ByVal text As String)
        If uiUpdateInformationRadLabel.InvokeRequired Then
            Dim d As New StatusMessageCallBack(AddressOf SetStatusMessageText)
            ' The text is passed as an Invoke argument, so the re-invoked call on the UI thread
            ' receives the same value.
            Me.Invoke(d, text)
        Else
            uiUpdateInformationRadLabel.Text = text
        End If
    End Sub

#End Region

End Class
