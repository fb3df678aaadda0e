Imports RennoRix

Namespace ProfileSettings
<Serializable>
Friend Class BorderProfile
    ''' <summary>The border option, which should be used during the next border adding operation, is set to "1" as default</summary>
    Private _borderTypeOption As ProcessingControlEnum.BorderOption = ProcessingControlEnum.BorderOption.One
    ''' <summary>The amount of pixel which should be added as a top border (Border #1), binding for the "Uniform", which is the default</summary>
    Private _borderOneTop As Integer
    ''' <summary>The amount of pixel which should be added as a bottom border (Border #1), binding for the "Uniform", which is the default</summary>
    Private _borderOneBottom As Integer
    ''' <summary>The amount of pixel which should be added as a right border (Border #1), binding for the "Uniform", which is the default</summary>
    Private _borderOneRight As Integer
    ''' <summary>The amount of pixel which should be added as a left border (Border #1), binding for the "Uniform", which is the default</summary>
    Private _borderOneLeft As Integer
    ''' <summary>The fill which should be used for the next border adding operation, is white as default</summary>
    Private _borderOneFill As Fill = New Fill()
    ''' <summary>The amount of pixel which should be added as a top border (Border #2)</summary>
    Private _borderTwoTop As Integer
    ''' <summary>The amount of pixel which should be added as a bottom border (Border #2)</summary>
    Private _borderTwoBottom As Integer
    ''' <summary>The amount of pixel which should be added as a right border (Border #2)</summary>
    Private _borderTwoRight As Integer
    ''' <summary>The amount of pixel which should be added as a left border (Border #2)</summary>
    Private _borderTwoLeft As Integer
    ''' <summary>The fill which should be used for the next border adding operation</summary>
    Private _borderTwoFill As Fill = New Fill()

    ''' <summary>Gets or sets the border type option.</summary>
    ''' <value>The border type option.</value>
    Public Property BorderTypeOption() As ProcessingControlEnum.BorderOption
        Get
            Return _borderTypeOption
        End Get
        Set(ByVal value As ProcessingControlEnum.BorderOption)
            _borderTypeOption = value
        End Set
    End Property

    ''' <summary>Gets or sets the border one top.</summary>
    ''' <value>The border one top.</value>
    Public Property BorderOneTop() As Integer
        Get
            Return _borderOneTop
        End Get
        Set(ByVal value As Integer)
            _borderOneTop = value
        End Set
    End Property

    ''' <summary>Gets or sets the border one bottom.</summary>
    ''' <value>The border one bottom.</value>
    Public Property BorderOneBottom() As Integer
        Get
            Return _borderOneBottom
        End Get
        Set(ByVal value As Integer)
            _borderOneBottom = value
        End Set
    End Property

    ''' <summary>Gets or sets the border one right.</summary>
    ''' <value>The border one right.</value>
    Public Property BorderOneRight() As Integer
        Get
            Return _borderOneRight
        End Get
        Set(ByVal value As Integer)
            _borderOneRight = value
        End Set
    End Property

    ''' <summary>Gets or sets the border one left.</summary>
    ''' <value>The border one left.</value>
    Public Property BorderOneLeft() As Integer
        Get
            Return _borderOneLeft
        End Get
        Set(ByVal value As Integer)
            _borderOneLeft = value
        End Set
    End Property

    ''' <summary>Gets or sets the border one fill.</summary>
    ''' <value>The border one fill.</value>
    Public Property BorderOneFill() As Fill
        Get
            Return _borderOneFill
        End Get
        Set(ByVal value As Fill)
            _borderOneFill = value
        End Set
    End Property

    ''' <summary>Gets or sets the border two top.</summary>
    ''' <value>The border two top.</value>
    Public Property BorderTwoTop() As Integer
        Get
            Return _borderTwoTop
        End Get
        Set(ByVal value As Integer)
            _borderTwoTop = value
        End Set
    End Property

    ''' <summary>Gets or sets the border two bottom.</summary>
    ''' <value>The border two bottom.</value>
    Public Property BorderTwoBottom() As Integer
        Get
            Return _borderTwoBottom
        End Get
        Set(ByVal value As Integer)
            _borderTwoBottom = value
        End Set
    End Property

    ''' <summary>Gets or sets the border two right.</summary>
    ''' <value>The border two right.</value>
    Public Property BorderTwoRight() As Integer
        Get
            Return _borderTwoRight
        End Get
        Set(ByVal value As Integer)
            _borderTwoRight = value
        End Set
    End Property

    ''' <summary>Gets or sets the border two left.</summary>
    ''' <value>The border two left.</value>
    Public Property BorderTwoLeft() As Integer
        Get
            Return _borderTwoLeft
        End Get
        Set(ByVal value As Integer)
            _borderTwoLeft = value
        End Set
    End Property

    ''' <summary>Gets or sets the border two fill.</summary>
    ''' <value>The border two fill.</value>
    Public Property BorderTwoFill() As Fill
        Get
            Return _borderTwoFill
        End Get
        Set(ByVal value As Fill)
            _borderTwoFill = value
        End Set
    End Property

    ''' <summary>Deep copy.</summary>
    ''' <returns>A deep copy.</returns>
    Public Function DeepCopy() As BorderProfile
        Dim copy As BorderProfile = New BorderProfile()

        With copy
            .BorderTypeOption = _borderTypeOption
            .BorderOneTop = _borderOneTop
            .BorderOneBottom = _borderOneBottom
            .BorderOneRight = _borderOneRight
            .BorderOneLeft = _borderOneLeft
            .BorderOneFill = _borderOneFill.CreateCopy()
            .BorderTwoTop = _borderTwoTop
            .BorderTwoBottom = _borderTwoBottom
            .BorderTwoRight = _borderTwoRight
            .BorderTwoLeft = _borderTwoLeft
            .BorderTwoFill = _borderTwoFill.CreateCopy()
        End With

        Return copy
    End Function

End Class
End Namespace
