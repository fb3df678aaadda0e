''' <summary>
''' Collects one validity flag per settings tab (resizing, rotate/flip, border, cropping, text,
''' image overlay, save and processing) plus an error text, and SettingsValid reports True only when
''' all eight flags are True. Callers set each flag on its own; the class changes none of them after
''' construction.
''' </summary>
Friend Class ImageSettingControlsValid
    Private _resizingSettingsValid As Boolean
    Public Property ResizingSettingsValid() As Boolean
        Get
            Return _resizingSettingsValid
        End Get
        Set(ByVal value As Boolean)
            _resizingSettingsValid = value
        End Set
    End Property

    Private _rotateFlipSettingsValid As Boolean
    Public Property RotateFlipSettingsValid() As Boolean
        Get
            Return _rotateFlipSettingsValid
        End Get
        Set(ByVal value As Boolean)
            _rotateFlipSettingsValid = value
        End Set
    End Property

    Private _borderSettingsValid As Boolean
    Public Property BorderSettingsValid() As Boolean
        Get
            Return _borderSettingsValid
        End Get
        Set(ByVal value As Boolean)
            _borderSettingsValid = value
        End Set
    End Property

    Private _croppingSettingsValid As Boolean
    Public Property CroppingSettingsValid() As Boolean
        Get
            Return _croppingSettingsValid
        End Get
        Set(ByVal value As Boolean)
            _croppingSettingsValid = value
        End Set
    End Property

    Private _textSettingsValid As Boolean
    Public Property TextSettingsValid() As Boolean
        Get
            Return _textSettingsValid
        End Get
        Set(ByVal value As Boolean)
            _textSettingsValid = value
        End Set
    End Property

    Private _imageOverlaySettingsValid As Boolean
    Public Property ImageOverlaySettingsValid() As Boolean
        Get
            Return _imageOverlaySettingsValid
        End Get
        Set(ByVal value As Boolean)
            _imageOverlaySettingsValid = value
        End Set
    End Property

    Private _saveSettingsValid As Boolean
    Public Property SaveSettingsValid() As Boolean
        Get
            Return _saveSettingsValid
        End Get
        Set(ByVal value As Boolean)
            _saveSettingsValid = value
        End Set
    End Property

    Private _processingSettingsValid As Boolean
    Public Property ProcessingSettingsValid() As Boolean
        Get
            Return _processingSettingsValid
        End Get
        Set(ByVal value As Boolean)
            _processingSettingsValid = value
        End Set
    End Property

    ''' <summary>
    ''' Starts empty and is never filled by this class; only callers set it.
    ''' </summary>
    Private _errorOnTabsString As String = ""
    Public Property ErrorOnTabsString() As String
        Get
            Return _errorOnTabsString
        End Get
        Set(ByVal value As String)
            _errorOnTabsString = value
        End Set
    End Property

    Public Function SettingsValid() As Boolean
        ' And combines all eight flags, so a single False tab, or a flag never set, makes the
        ' whole result False.
        If _resizingSettingsValid And _
            _rotateFlipSettingsValid And _
            _borderSettingsValid And _
            _croppingSettingsValid And _
            _textSettingsValid And _
            _imageOverlaySettingsValid And _
            _saveSettingsValid And _
            _processingSettingsValid Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Leaves every flag at the Boolean default False, so SettingsValid returns False until each
    ''' tab has been marked valid.
    ''' </summary>
    Public Sub New()
        'do nothing
    End Sub

    ''' <summary>
    ''' Sets all eight flags to the same value, e.g. New(True) makes SettingsValid return True until
    ''' any flag is set to False.
    ''' </summary>
    Public Sub New(ByVal valid As Boolean)
        _resizingSettingsValid = valid
        _rotateFlipSettingsValid = valid
        _borderSettingsValid = valid
        _croppingSettingsValid = valid
        _textSettingsValid = valid
        _imageOverlaySettingsValid = valid
        _saveSettingsValid = valid
        _processingSettingsValid = valid
    End Sub
End Class
