' Lets the user choose which image processing steps run and in what order, using one
' ProcessingOptionCollection as the only state, which a Telerik grid displays. InitializeControl
' must run first: it builds the six options, hooks their TickedChanged events, and configures and
' fills the grid. The up, down and reset buttons rewrite ProcessingOptionOrder values, re-sort the
' collection, rebind the grid and raise ProcessingOptionOrderChanged. Ticking an option sets or
' clears an error marker that ControlSettingsValid reads, and the profile methods copy order and
' ticked state between the collection and a Profile's ProcessingProfile.
Imports MirDotNet.ProfileSettings
Imports MirDotNet.TelerikHelper.RadGridViewHelper
Imports Telerik.WinControls.UI
Imports System.ComponentModel
''' <summary>
''' Class that serves as Profile processing options selection control.
''' </summary>
''' <remarks></remarks>
Friend Class ProcessingOptionsControl
    Inherits UserControl
    Implements IImageSettingControl


#Region "Fields"

    ''' <summary>
    ''' The single collection that the grid binds to, that profiles copy into and out of, and that
    ''' the move buttons reorder; it stays empty until InitializeControl fills it.
    ''' </summary>
    Private _processingOptions As New ProcessingOptionCollection

#End Region

#Region "Events"

    ''' <summary>
    ''' Raised when one of the processing options has it's ticked status changed.
    ''' </summary>
    ''' <remarks></remarks>
    Public Event ProcessingOptionTickedChanged As EventHandler(Of ProcessingOptionControlTickedChangedEventArgs)

    ''' <summary>
    ''' Raised when the order of the processing options is changed.
    ''' </summary>
    ''' <remarks></remarks>
    Public Event ProcessingOptionOrderChanged As EventHandler(Of EventArgs)

    Public Event SettingsChanged As EventHandler(Of EventArgs) Implements IImageSettingControl.SettingsChanged

#End Region

#Region "Properties"

    ''' <summary>
    ''' Exposes the collection of processing options.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public ReadOnly Property ProcessingOptions() As ProcessingOptionCollection
        Get
            ' Returns the field itself, so callers that change orders or ticks are working on the
            ' same option objects the grid shows.
            Return Me._processingOptions
        End Get
    End Property

#End Region

#Region "Events"

    Private Sub ProcessingOptionsControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load


    End Sub

    Private Sub uiMoveProcessingOptionUpButton_Click(sender As Object, e As EventArgs) Handles uiMoveProcessingOptionUpButton.Click
        ' Acts only when exactly one row is selected; with the full-row selection set in
        ' ConfigureProcessingOptionsGrid, that is one option.
        If uiProcessingOptionsRadGridView.SelectedRows.Count = 1 Then

            Dim theRow As GridViewRowInfo = uiProcessingOptionsRadGridView.SelectedRows(0)
            Dim theOption As ProcessingOption
            Dim theRowIndex As Integer

            ' The grid's DataSource is _processingOptions, so the bound item is a ProcessingOption
            ' from that collection.
            theOption = CType(theRow.DataBoundItem, ProcessingOption)
            theRowIndex = CInt(theRow.ViewInfo.CurrentIndex)

            Dim referenceProcessingOption As ProcessingOption = _processingOptions.GetByProcessingOptionType(theOption.ProcessingOptionType)
            ' Orders run from 0 to Count - 1, and moving up swaps order values with the option one
            ' place earlier, e.g. Resize at 1 and Crop at 0 become Resize 0 and Crop 1.
            Dim swappedProcessingOption As ProcessingOption = _processingOptions.GetByProcessingOptionOrder(referenceProcessingOption.ProcessingOptionOrder - 1)

            ' An option already at order 0 is first in the list and cannot move up, so nothing is
            ' changed and no event is raised.
            If referenceProcessingOption.ProcessingOptionOrder = 0 Then
                Exit Sub
            Else
                swappedProcessingOption.ProcessingOptionOrder += 1
                referenceProcessingOption.ProcessingOptionOrder -= 1
            End If

            ' Sorting and then rebinding makes the grid rows follow the new order values.
            _processingOptions.Sort()
            LoadProcessingOptionsGrid()
            ' LoadProcessingOptionsGrid leaves row 0 selected, so the moved option is reselected
            ' at the index it now occupies.
            SelectAndHighlightRow(theRowIndex - 1)

            RaiseEvent ProcessingOptionOrderChanged(Me, New EventArgs)
        End If


    End Sub

    Private Sub uiMoveProcessingOptionDownButton_Click(sender As Object, e As EventArgs) Handles uiMoveProcessingOptionDownButton.Click
        If uiProcessingOptionsRadGridView.SelectedRows.Count = 1 Then

            Dim theRow As GridViewRowInfo = uiProcessingOptionsRadGridView.SelectedRows(0)
            Dim theOption As ProcessingOption
            Dim theRowIndex As Integer

            theOption = CType(theRow.DataBoundItem, ProcessingOption)
            theRowIndex = CInt(theRow.ViewInfo.CurrentIndex)

            Dim referenceProcessingOption As ProcessingOption = _processingOptions.GetByProcessingOptionType(theOption.ProcessingOptionType)
            ' Moving down swaps order values with the option one place later, e.g. Border at 3 and
            ' Text at 4 become Border 4 and Text 3.
            Dim swappedProcessingOption As ProcessingOption = _processingOptions.GetByProcessingOptionOrder(referenceProcessingOption.ProcessingOptionOrder + 1)

            ' With six options the last order is 5, and an option there cannot move further down.
            If referenceProcessingOption.ProcessingOptionOrder = _processingOptions.Count - 1 Then
                Exit Sub
            Else
                referenceProcessingOption.ProcessingOptionOrder += 1
                swappedProcessingOption.ProcessingOptionOrder -= 1
            End If

            _processingOptions.Sort()
            LoadProcessingOptionsGrid()
            ' Reselects the moved option one row lower, because the rebind has reset the selection
            ' to row 0.
            SelectAndHighlightRow(theRowIndex + 1)

            RaiseEvent ProcessingOptionOrderChanged(Me, New EventArgs)
        End If
    End Sub

    Private Sub uiResetProcessingOptionOrderButton_Click(sender As Object, e As EventArgs) Handles uiResetProcessingOptionOrderButton.Click
        ' Restores the same orders InitializeControl assigns: Crop, Resize, RotateFlip, Border,
        ' Text, OverlayImage as 0 to 5. Ticked states are left as they are.
        For Each theOption As ProcessingOption In _processingOptions
            Select Case theOption.ProcessingOptionType
                Case ProcessingOption.OptionType.Border
                    theOption.ProcessingOptionOrder = 3
                Case ProcessingOption.OptionType.Crop
                    theOption.ProcessingOptionOrder = 0
                Case ProcessingOption.OptionType.OverlayImage
                    theOption.ProcessingOptionOrder = 5
                Case ProcessingOption.OptionType.Resize
                    theOption.ProcessingOptionOrder = 1
                Case ProcessingOption.OptionType.RotateFlip
                    theOption.ProcessingOptionOrder = 2
                Case ProcessingOption.OptionType.Text
                    theOption.ProcessingOptionOrder = 4
            End Select

        Next
        _processingOptions.Sort()
        ' After the rebind the first row is selected, whichever option had been selected before
        ' the reset.
        LoadProcessingOptionsGrid()

        RaiseEvent ProcessingOptionOrderChanged(Me, New EventArgs)

    End Sub

    ''' <summary>
    ''' Attached to every option in InitializeControl; sender is the option whose tick changed.
    ''' </summary>
    Private Sub ProcessingOption_TickedChanged(sender As Object, e As EventArgs)
        ' When no option is ticked, the group box gets an error; an empty string clears it, which
        ' ControlSettingsValid reads as valid.
        If _processingOptions.CountProcessingOptionTicked = 0 Then
            uiErrorProvider.SetError(uiSelectProcessingOptionGroupbox, My.Resources.Resource.ErrorProvider_Message_SelectAtLeastOneProcessingOption)
        Else
            uiErrorProvider.SetError(uiSelectProcessingOptionGroupbox, "")
        End If

        Dim theOption As ProcessingOption = CType(sender, ProcessingOption)
        ' Passes on which option changed and its new ticked state, so listeners need not look
        ' through the collection.
        Dim processingOptionArgs As New ProcessingOptionControlTickedChangedEventArgs
        With processingOptionArgs
            .TheOption = theOption.ProcessingOptionType
            .IsTicked = theOption.ProcessingOptionTicked
        End With
        RaiseEvent ProcessingOptionTickedChanged(Me, processingOptionArgs)
    End Sub

    Private Sub uiProcessingOptionsRadGridView_ContextMenuOpening(sender As Object, e As ContextMenuOpeningEventArgs) Handles uiProcessingOptionsRadGridView.ContextMenuOpening
        ' Cancelling suppresses the grid's context menu entirely.
        e.Cancel = True
    End Sub
#End Region

#Region "Functions"

    ''' <summary>
    ''' Initialises the control, must be run before showing control.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl
        ' Options are added in order 0 to 5, and only Resize starts ticked, so the control starts
        ' valid.
        _processingOptions.Add(New ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_Crop, ProcessingOption.OptionType.Crop, 0, False))
        _processingOptions.Add(New ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_Resize, ProcessingOption.OptionType.Resize, 1, True))
        _processingOptions.Add(New ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_RotateFlip, ProcessingOption.OptionType.RotateFlip, 2, False))
        _processingOptions.Add(New ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_Border, ProcessingOption.OptionType.Border, 3, False))
        _processingOptions.Add(New ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_Text, ProcessingOption.OptionType.Text, 4, False))
        _processingOptions.Add(New ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_OverlayImage, ProcessingOption.OptionType.OverlayImage, 5, False))


        For Each theOrOption As ProcessingOption In _processingOptions
            ' Without this handler, tick changes would neither update the error marker nor raise
            ' ProcessingOptionTickedChanged.
            AddHandler theOrOption.TickedChanged, AddressOf ProcessingOption_TickedChanged
        Next

        ' Display names are set, then the grid is configured, and only then bound, so the column
        ' settings in LoadProcessingOptionsGrid apply to a prepared grid.
        ResourceControl()
        ConfigureProcessingOptionsGrid()
        LoadProcessingOptionsGrid()

    End Sub

    ''' <summary>
    ''' Loads Resources.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl
        uiSelectProcessingOptionGroupbox.Text = My.Resources.Resource.ProcessingOptionsControl_uiSelectProcessingOptionGroupbox

        ' Reapplies every display name from resources by option type, so the names follow the
        ' current resource strings without changing order or ticks.
        For Each theProcessingOption As ProcessingOption In _processingOptions
            Select Case theProcessingOption.ProcessingOptionType
                Case ProcessingOption.OptionType.Border
                    theProcessingOption.ProcessingOptionDisplayName = My.Resources.Resource.ProcessingOptionsControl_Option_Border
                Case ProcessingOption.OptionType.Crop
                    theProcessingOption.ProcessingOptionDisplayName = My.Resources.Resource.ProcessingOptionsControl_Option_Crop
                Case ProcessingOption.OptionType.OverlayImage
                    theProcessingOption.ProcessingOptionDisplayName = My.Resources.Resource.ProcessingOptionsControl_Option_OverlayImage
                Case ProcessingOption.OptionType.Resize
                    theProcessingOption.ProcessingOptionDisplayName = My.Resources.Resource.ProcessingOptionsControl_Option_Resize
                Case ProcessingOption.OptionType.RotateFlip
                    theProcessingOption.ProcessingOptionDisplayName = My.Resources.Resource.ProcessingOptionsControl_Option_RotateFlip
                Case ProcessingOption.OptionType.Text
                    theProcessingOption.ProcessingOptionDisplayName = My.Resources.Resource.ProcessingOptionsControl_Option_Text
            End Select

        Next

        ' Rebinding makes the grid show the refreshed names.
        LoadProcessingOptionsGrid()
    End Sub

    ''' <summary>
    ''' Loads settings from the input profile.
    ''' </summary>
    ''' <param name="theProfile"></param>
    ''' <remarks></remarks>
    Public Sub LoadSettingsFromProfile(ByVal theProfile As Profile) Implements IImageSettingControl.LoadSettingsFromProfile
        ' A missing profile raises an exception rather than leaving the control unchanged.
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If

        Dim processingProfile As ProcessingProfile = theProfile.Processing

        ' Options are matched by type. Profile entries with a type not in the collection are
        ' ignored, and options missing from the profile keep their current order and tick.
        For Each inputIncOption As ProcessingOption In processingProfile.ProcessingOptions
            For Each theOption As ProcessingOption In _processingOptions
                If inputIncOption.ProcessingOptionType = theOption.ProcessingOptionType Then
                    theOption.ProcessingOptionOrder = inputIncOption.ProcessingOptionOrder
                    theOption.ProcessingOptionTicked = inputIncOption.ProcessingOptionTicked
                    Exit For
                End If
            Next
        Next
        ' The orders now come from the profile, so the collection is re-sorted before the grid is
        ' rebound.
        _processingOptions.Sort()
        LoadProcessingOptionsGrid()

        processingProfile = Nothing

        ' Recomputes the error marker, since the loaded ticks may leave none selected.
        ValidateAllChildControls()
    End Sub

    ''' <summary>
    ''' Saves settings to the input profile.
    ''' </summary>
    ''' <param name="theProfile"></param>
    ''' <remarks></remarks>
    Public Sub SaveSettingsToProfile(ByVal theProfile As Profile) Implements IImageSettingControl.SaveSettingsToProfile
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If

        Dim processingProfile As ProcessingProfile = theProfile.Processing
        ' The profile's list is cleared and refilled with new ProcessingOption objects, so the
        ' profile holds copies and later grid edits do not reach it until the next save.
        processingProfile.ProcessingOptions.Clear()

        For Each theOption As ProcessingOption In _processingOptions
            processingProfile.ProcessingOptions.Add(New ProcessingOption(theOption.ProcessingOptionDisplayName, _
                                                                         theOption.ProcessingOptionType, _
                                                                         theOption.ProcessingOptionOrder, _
                                                                         theOption.ProcessingOptionTicked))
        Next
        processingProfile = Nothing

    End Sub

    ''' <summary>
    ''' Checks all setting controls are valid, returning false if not.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid
        ' Valid exactly when the group box has no error text, as set by the tick handler and
        ' ValidateAllChildControls.
        If (uiErrorProvider.GetError(uiSelectProcessingOptionGroupbox) <> "") Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Configures the processing option grid.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ConfigureProcessingOptionsGrid()
        ' The grid allows editing but not adding or deleting rows. Full-row selection supports the
        ' single-row check in the move buttons.
        With uiProcessingOptionsRadGridView
            .ShowGroupPanel = False

            .MasterTemplate.AllowAddNewRow = False
            .MasterTemplate.AllowDeleteRow = False
            .MasterTemplate.AllowEditRow = True
            .MasterTemplate.AllowColumnReorder = False
            .MasterTemplate.EnableFiltering = False
            .MasterTemplate.EnableSorting = True
            .SelectionMode = GridViewSelectionMode.FullRowSelect

            .MasterTemplate.ShowRowHeaderColumn = False
            .MasterTemplate.ShowColumnHeaders = False
            .MasterTemplate.HorizontalScrollState = ScrollState.AlwaysHide

        End With
    End Sub

    ''' <summary>
    ''' Loads processing options into grid.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadProcessingOptionsGrid()
        ' The DataSource is cleared before the collection is assigned again so that the grid
        ' rebuilds its rows in the collection's current order.
        uiProcessingOptionsRadGridView.DataSource = Nothing
        uiProcessingOptionsRadGridView.DataSource = _processingOptions

        With uiProcessingOptionsRadGridView
            ' Columns are generated from the option properties. Type and order are hidden, and the
            ' display name is read-only, so the tick column is the only one the user edits.
            .Columns("ProcessingOptionType").IsVisible = False
            .Columns("ProcessingOptionOrder").IsVisible = False

            .Columns("ProcessingOptionDisplayName").ReadOnly = True

            ' The name column gets the grid width minus 40 and the tick column exactly 40, so
            ' together they fill the grid's width.
            RadGridViewGeneralHelper.SetRadGridColumnFixedWidth(.Columns("ProcessingOptionDisplayName"), .Width - 40)
            RadGridViewGeneralHelper.SetRadGridColumnFixedWidth(.Columns("ProcessingOptionTicked"), 40)

        End With

        SelectAndHighlightRow(0)

    End Sub

    ''' <summary>
    ''' Selects and highlights grid row.
    ''' </summary>
    ''' <param name="index"></param>
    ''' <remarks></remarks>
    Private Sub SelectAndHighlightRow(ByVal index As Integer)
        ' On an empty grid nothing is selected.
        If uiProcessingOptionsRadGridView.Rows.Count > 0 Then
            uiProcessingOptionsRadGridView.Rows(index).IsSelected = True
            uiProcessingOptionsRadGridView.CurrentRow = uiProcessingOptionsRadGridView.Rows(index)
        End If
    End Sub

    ''' <summary>
    ''' Validates all child controls.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ValidateAllChildControls()
        ' Applies the same rule as the tick handler, for use after a profile load, when ticks
        ' change together.
        If _processingOptions.CountProcessingOptionTicked = 0 Then
            uiErrorProvider.SetError(uiSelectProcessingOptionGroupbox, My.Resources.Resource.ErrorProvider_Message_SelectAtLeastOneProcessingOption)
        Else
            uiErrorProvider.SetError(uiSelectProcessingOptionGroupbox, "")
        End If

    End Sub
#End Region

End Class
