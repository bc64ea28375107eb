Option Strict On
Option Explicit On
Option Infer Off
''' <summary>
''' Settings panel listing the six processing steps in a grid. Each step can be ticked and moved up
''' or down, and the order can be reset. It implements IImageSettingControl so the host can
''' initialise, load, save and validate it. Order values are meant to run 0 to Count - 1 with each
''' used once, matching each option's position after Sort.
''' </summary>
Friend Class ProcessingOptionsControl
    Inherits System.Windows.Forms.UserControl
    Implements IImageSettingControl

#Region "Events"
    ''' <summary>
    ''' Raised after a step's tick changes, carrying the step type and its new tick state.
    ''' </summary>
    Public Event ProcessingOptionTickedChanged As EventHandler(Of ProcessingOptionControlTickedChangedEventArgs)
    ''' <summary>
    ''' Raised by the up, down and reset buttons, not by loading a profile.
    ''' </summary>
    Public Event ProcessingOptionOrderChanged As EventHandler(Of System.EventArgs)
    ''' <summary>
    ''' Raised just before each of the two events above, for hosts that listen to the interface.
    ''' </summary>
    Public Event SettingsChanged As EventHandler(Of System.EventArgs) Implements IImageSettingControl.SettingsChanged
#End Region

#Region "Member Variables"
    ''' <summary>
    ''' This collection is the grid's data source and holds the objects the TickedChanged handlers
    ''' are attached to. Profile loading copies values into these objects rather than replacing
    ''' them.
    ''' </summary>
    Private _processingOptions As New ProcessingOptionCollection
#End Region

#Region "Properties"
    ''' <summary>
    ''' Gets the processing stpes collection that configured by this control.
    ''' </summary>
    ''' <value>ProcessingOptionCollection</value>
    ''' <remarks></remarks>
    Public ReadOnly Property ProcessingOptions() As ProcessingOptionCollection
        Get
            ' Returns the live collection, so changes made through it act on the same objects the
            ' grid shows.
            Return _processingOptions
        End Get
    End Property
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Handles when the ProcessingOptionsControl has been loaded.
    ''' </summary>
    ''' <param name="sender">Object - The control that has been loaded.</param>
    ''' <param name="e">EventArgs - Contains event data.</param>
    ''' <remarks></remarks>
    Private Sub ProcessingOptionsControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    ''' <summary>
    ''' Handles when the processing option grid has been initialized.
    ''' </summary>
    ''' <param name="sender">Object - The grid that has has been initiazied.</param>
    ''' <param name="e">Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs - Event data.</param>
    ''' <remarks></remarks>
    Private Sub uiProcessingOptionsGrid_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles uiProcessingOptionsGrid.InitializeLayout
        'Allow user to select a row.
        'Controls allow 1 row only.
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        'Clicking a cell selects the whole row.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        'Disable sorting when clicking the header.
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Default
        'Disable editing on the grid
        e.Layout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        'Disable allow row delete
        e.Layout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        'Disable allow user from moving the column
        e.Layout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        'Disable row filtering.
        e.Layout.Override.RowFilterMode = Infragistics.Win.UltraWinGrid.RowFilterMode.Default
        'Hide the row selector in the left of the grid.
        e.Layout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        'Disable allow the user to change the row height.
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        'Allow user to select multiple lines of text in the cells.
        e.Layout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.True
    End Sub

    ''' <summary>
    ''' Makes the clicked row both the active row and the only selected row, because the up and down
    ''' buttons act on Selected.Rows(0).
    ''' </summary>
    Private Sub uiProcessingOptionsGrid_BeforeCellActivate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelableCellEventArgs) Handles uiProcessingOptionsGrid.BeforeCellActivate
        'Set active row.
        uiProcessingOptionsGrid.ActiveRow = e.Cell.Row
        'Select current row. 
        'When the grid allows multiple selection, manually unselect non-active rows.
        uiProcessingOptionsGrid.Selected.Rows.Clear()
        uiProcessingOptionsGrid.Selected.Rows.Add(e.Cell.Row)
    End Sub

    ''' <summary>
    ''' Ticks are toggled here in code because InitializeLayout turns AllowUpdate off, so the tick
    ''' cell cannot be edited directly.
    ''' </summary>
    Private Sub uiProcessingOptionsGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uiProcessingOptionsGrid.MouseDown
        'Local variables
        Dim cell As Infragistics.Win.UltraWinGrid.UltraGridCell = Nothing
        ' A left or a right click both toggle the tick.
        If e.Button = Windows.Forms.MouseButtons.Left Or e.Button = Windows.Forms.MouseButtons.Right Then
            'Get UI element from point
            Dim uiElement As Infragistics.Win.UIElement = _
                    uiProcessingOptionsGrid.DisplayLayout.UIElement.ElementFromPoint(New Point(e.X, e.Y))
            'Make sure uiElement is not nothing
            If uiElement Is Nothing Then
                ' The click was not over any grid element.
                Exit Sub
            End If
            'Get the cell from uiElement.
            Try
                ' A click away from any cell leaves cell as Nothing, and the click is then
                ' ignored.
                cell = CType(uiElement.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridCell)), Infragistics.Win.UltraWinGrid.UltraGridCell)
            Catch ex As InvalidCastException

            End Try
            'Only toggles when the click was over the Ticket Column
            If (Not cell Is Nothing) AndAlso cell.Column.Key = "ProcessingOptionTicked" Then
                ' The column key must match the bound property name on ProcessingOption.
                Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = cell.Row
                'Toggle check box of processing step.
                Dim selectedProcessType As ProcessingOption.OptionType = CType( _
                                                        activeRow.Cells("ProcessingOptionType").Value, _
                                                        ProcessingOption.OptionType)
                ' The option is looked up by its type, which is stored in a hidden column, rather
                ' than by row index.
                Dim processOption As ProcessingOption = _processingOptions.GetByProcessingOptionType(selectedProcessType)
                processOption.ProcessingOptionTicked = Not processOption.ProcessingOptionTicked
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swaps the order value of the selected step with the step just above it, then sorts so that
    ''' collection position follows order.
    ''' </summary>
    Private Sub uiMoveProcessingOptionUpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiMoveProcessingOptionUpButton.Click
        'Make sure control has one top level row selected.
        If uiProcessingOptionsGrid.Selected.Rows.Count = 1 Then
            Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = uiProcessingOptionsGrid.Selected.Rows(0)
            'Get selected processing option based on current order.
            Dim selectedProcessType As ProcessingOption.OptionType = CType( _
                                                    activeRow.Cells("ProcessingOptionType").Value, _
                                                    ProcessingOption.OptionType)
            Dim selectedOption As ProcessingOption = _processingOptions.GetByProcessingOptionType(selectedProcessType)
            'Get upper processing option order.
            Dim upperOption As ProcessingOption = _processingOptions.GetByProcessingOptionOrder(selectedOption.ProcessingOptionOrder - 1)
            'Make sure the processing option is not the top option.
            'If this is the top option then there is no processing option order for current selection.
            If selectedOption.ProcessingOptionOrder = 0 Then Exit Sub
            'Change orderes.
            upperOption.ProcessingOptionOrder += 1
            ' Both values change before Sort, so no two steps share an order when sorting.
            ' Example: selected at 2 and the step above at 1 become 1 and 2.
            selectedOption.ProcessingOptionOrder -= 1
            'Sort the options.
            _processingOptions.Sort()
            '------- Re-instate the current selection ---------
            'Get the new ultra grid row object.
            Dim newActiveRow As Infragistics.Win.UltraWinGrid.UltraGridRow = uiProcessingOptionsGrid.Rows(uiProcessingOptionsGrid.Selected.Rows(0).Index - 1)
            'Set new active row.
            uiProcessingOptionsGrid.ActiveRow = newActiveRow
            'Select current row. 
            'When the grid allows multiple selection, manually unselect non-active rows.
            uiProcessingOptionsGrid.Selected.Rows.Clear()
            ' Selecting the moved row again lets repeated clicks keep moving the same step.
            uiProcessingOptionsGrid.Selected.Rows.Add(newActiveRow)
            'Raise changed event.
            RaiseEvent SettingsChanged(Me, New EventArgs)
            RaiseEvent ProcessingOptionOrderChanged(Me, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the up button. The bottom step has order Count - 1, which is 5 with six steps.
    ''' </summary>
    Private Sub uiMoveProcessingOptionDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiMoveProcessingOptionDownButton.Click
        'Make sure control has one top level row selected.
        If uiProcessingOptionsGrid.Selected.Rows.Count = 1 Then
            Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = uiProcessingOptionsGrid.Selected.Rows(0)
            'Get selected processing option based on current order.
            Dim selectedProcessType As ProcessingOption.OptionType = CType( _
                                                    activeRow.Cells("ProcessingOptionType").Value, _
                                                    ProcessingOption.OptionType)
            Dim selectedOption As ProcessingOption = _processingOptions.GetByProcessingOptionType(selectedProcessType)
            'Get lower processing option order.
            Dim lowerOption As ProcessingOption = _processingOptions.GetByProcessingOptionOrder(selectedOption.ProcessingOptionOrder + 1)
            'Make sure the processing option is not the bottom top option.
            'If this is the bottom option then there is no processing option order for current selection.
            If selectedOption.ProcessingOptionOrder = _processingOptions.Count - 1 Then Exit Sub
            'Change orderes.
            selectedOption.ProcessingOptionOrder += 1
            ' Example: selected at 3 and the step below at 4 become 4 and 3.
            lowerOption.ProcessingOptionOrder -= 1
            'Sort the options.
            _processingOptions.Sort()
            '------- Re-instate the current selection ---------
            'Get the new ultra grid row object.
            Dim newActiveRow As Infragistics.Win.UltraWinGrid.UltraGridRow = uiProcessingOptionsGrid.Rows(uiProcessingOptionsGrid.Selected.Rows(0).Index + 1)
            'Set new active row.
            uiProcessingOptionsGrid.ActiveRow = newActiveRow
            'Select current row. 
            'When the grid allows multiple selection, manually unselect non-active rows.
            uiProcessingOptionsGrid.Selected.Rows.Clear()
            uiProcessingOptionsGrid.Selected.Rows.Add(newActiveRow)
            'Raise changed event.
            RaiseEvent SettingsChanged(Me, New EventArgs)
            RaiseEvent ProcessingOptionOrderChanged(Me, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Restores the same order that InitializeControl sets up. Ticks are left unchanged.
    ''' </summary>
    Private Sub uiResetProcessingOptionOrderButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiResetProcessingOptionOrderButton.Click
        'Reset to default order.
        For Each processOption As ProcessingOption In _processingOptions
            ' Every OptionType needs a case here. A type without one keeps its old order and may
            ' end up sharing a value with another step.
            Select Case processOption.ProcessingOptionType
                Case ProcessingOption.OptionType.Border
                    processOption.ProcessingOptionOrder = 3
                Case ProcessingOption.OptionType.Crop
                    processOption.ProcessingOptionOrder = 0
                Case ProcessingOption.OptionType.OverlayImage
                    processOption.ProcessingOptionOrder = 5
                Case ProcessingOption.OptionType.Resize
                    processOption.ProcessingOptionOrder = 1
                Case ProcessingOption.OptionType.RotateFlip
                    processOption.ProcessingOptionOrder = 2
                Case ProcessingOption.OptionType.Text
                    processOption.ProcessingOptionOrder = 4
            End Select
        Next
        'Sort the options.
        _processingOptions.Sort()
        '------- Re-instate the current selection ---------
        'Refresh grid.
        uiProcessingOptionsGrid.Refresh()
        'Select current row. 
        'When the grid allows multiple selection, manually unselect non-active rows.
        uiProcessingOptionsGrid.Selected.Rows.Clear()
        ' After a reset, the first row, Crop, becomes the selection.
        uiProcessingOptionsGrid.Selected.Rows.Add(uiProcessingOptionsGrid.Rows(0))
        'Set new active row.
        uiProcessingOptionsGrid.ActiveRow = uiProcessingOptionsGrid.Rows(0)
        'Raise changed event.
        RaiseEvent SettingsChanged(Me, New EventArgs)
        RaiseEvent ProcessingOptionOrderChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Handles TickedChanged for every option. The sender must be a ProcessingOption, or the CType
    ''' below throws.
    ''' </summary>
    Private Sub ProcessingOption_TickedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        'Make sure that at least one processing option is ticked.
        If _processingOptions.CountProcessingOptionTicked() = 0 Then
            ' The error icon is shown on the group box whenever no step is ticked.
            ' ControlSettingsValid reads this error text.
            uiErrorProvider.SetError(uiSelectProcessingOptionGroupbox, My.Resources.Resource.ErrorProvider_Message_SelectAtLeastOneProcessingOption)
        Else
            ' An empty string removes the error, which ControlSettingsValid treats as valid.
            uiErrorProvider.SetError(uiSelectProcessingOptionGroupbox, "")
        End If
        'Propagate the message from Processing Option to Main Control.
        Dim processOption As ProcessingOption = CType(sender, ProcessingOption)
        Dim eventArg As New ProcessingOptionControlTickedChangedEventArgs
        eventArg.TheOption = processOption.ProcessingOptionType
        eventArg.IsTicked = processOption.ProcessingOptionTicked
        RaiseEvent SettingsChanged(Me, New EventArgs)
        RaiseEvent ProcessingOptionTickedChanged(Me, eventArg)
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Must run once before loading or saving. A second call would add six more options and attach
    ''' a second set of handlers.
    ''' </summary>
    Public Sub InitializeControl() Implements IImageSettingControl.InitializeControl
        'Initialize data.
        '1. Initialize control list and add them to the processing option collection.
        _processingOptions.Add(New ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_Crop, _
                                                    ProcessingOption.OptionType.Crop, _
                                                    0, False))
        ' Resize is the only step ticked by default, so a fresh control starts with at least one
        ' step ticked.
        _processingOptions.Add(New ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_Resize, _
                                                    ProcessingOption.OptionType.Resize, _
                                                    1, True))
        _processingOptions.Add(New ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_RotateFlip, _
                                                    ProcessingOption.OptionType.RotateFlip, _
                                                    2, False))
        _processingOptions.Add(New ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_Border, _
                                                   ProcessingOption.OptionType.Border, _
                                                   3, False))
        _processingOptions.Add(New ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_Text, _
                                                    ProcessingOption.OptionType.Text, _
                                                    4, False))
        _processingOptions.Add(New ProcessingOption(My.Resources.Resource.ProcessingOptionsControl_Option_OverlayImage, _
                                                   ProcessingOption.OptionType.OverlayImage, _
                                                   5, False))
        '2. Initialize each processing option and add an event switch for each of them.
        For Each processOption As ProcessingOption In _processingOptions
            ' Handlers are attached after all six options exist and before the grid is bound.
            AddHandler processOption.TickedChanged, AddressOf ProcessingOption_TickedChanged
        Next
        '3. Overide resouce to data.
        ResourceControl()
        '4. Bind the cotrol with the data.
        uiProcessingOptionsGrid.DataSource = _processingOptions
        'Hid the following columns
        uiProcessingOptionsGrid.DisplayLayout.Bands(0).Columns("ProcessingOptionType").Hidden = True
        ' Type is used only for lookups, and order is shown by row position, so both columns stay
        ' hidden.
        uiProcessingOptionsGrid.DisplayLayout.Bands(0).Columns("ProcessingOptionOrder").Hidden = True
        'Adjust the width to fit the grid.
        uiProcessingOptionsGrid.DisplayLayout.Bands(0).Columns("ProcessingOptionTicked").Width = 30
        ' The tick column is fixed at 30 pixels, and the name column fills the remaining width.
        uiProcessingOptionsGrid.DisplayLayout.Bands(0).Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        'Hide the header title.
        uiProcessingOptionsGrid.DisplayLayout.Bands(0).ColHeadersVisible = False
        'Set the first row of the grid as the active row.
        uiProcessingOptionsGrid.Selected.Rows.Add(uiProcessingOptionsGrid.Rows(0))
        ' Rows(0) exists because six options were bound above.
        uiProcessingOptionsGrid.ActiveRow = uiProcessingOptionsGrid.Rows(0)
    End Sub

    ''' <summary>
    ''' Reapplies the group box caption and the display names from resources, matching each option
    ''' by type rather than by position.
    ''' </summary>
    Public Sub ResourceControl() Implements IImageSettingControl.ResourceControl
        'Apply user's custom resource
        uiSelectProcessingOptionGroupbox.Text = My.Resources.Resource.ProcessingOptionsControl_uiSelectProcessingOptionGroupbox
        For Each processOption As ProcessingOption In _processingOptions
            Select Case processOption.ProcessingOptionType
                Case ProcessingOption.OptionType.Border
                    processOption.ProcessingOptionDisplayName = My.Resources.Resource.ProcessingOptionsControl_Option_Border
                Case ProcessingOption.OptionType.Crop
                    processOption.ProcessingOptionDisplayName = My.Resources.Resource.ProcessingOptionsControl_Option_Crop
                Case ProcessingOption.OptionType.OverlayImage
                    processOption.ProcessingOptionDisplayName = My.Resources.Resource.ProcessingOptionsControl_Option_OverlayImage
                Case ProcessingOption.OptionType.Resize
                    processOption.ProcessingOptionDisplayName = My.Resources.Resource.ProcessingOptionsControl_Option_Resize
                Case ProcessingOption.OptionType.RotateFlip
                    processOption.ProcessingOptionDisplayName = My.Resources.Resource.ProcessingOptionsControl_Option_RotateFlip
                Case ProcessingOption.OptionType.Text
                    processOption.ProcessingOptionDisplayName = My.Resources.Resource.ProcessingOptionsControl_Option_Text
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Copies order and tick state by type into the existing options. Steps missing from the
    ''' profile keep their current values, and profile entries with an unknown type are ignored. If
    ''' the profile repeats a type, the last entry wins. The profile's orders are taken as given and
    ''' must form the 0 to Count - 1 set that the up and down buttons rely on.
    ''' </summary>
    Public Sub LoadSettingsFromProfile(ByVal theProfile As ProfileSettings.Profile) Implements IImageSettingControl.LoadSettingsFromProfile
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If
        'Load processing options setting data.
        With theProfile.Processing
            For Each valueProcessOption As ProcessingOption In .ProcessingOptions
                For Each processOption As ProcessingOption In _processingOptions
                    If valueProcessOption.ProcessingOptionType = processOption.ProcessingOptionType Then
                        processOption.ProcessingOptionOrder = valueProcessOption.ProcessingOptionOrder
                        processOption.ProcessingOptionTicked = valueProcessOption.ProcessingOptionTicked
                        ' Types are unique within this control's collection, so the first match is
                        ' the only one.
                        Exit For
                    End If
                Next
            Next
            'To ensure that the processing options collection is in a correct order.
            _processingOptions.Sort()
            'Set default selection for the grid control.
            uiProcessingOptionsGrid.Selected.Rows.Clear()
            ' Sorting can move rows, so the selection is reset to the first row.
            uiProcessingOptionsGrid.Selected.Rows.Add(uiProcessingOptionsGrid.Rows(0))
            uiProcessingOptionsGrid.ActiveRow = uiProcessingOptionsGrid.Rows(0)
            'Refresh grid
            uiProcessingOptionsGrid.Refresh()
        End With
        'Validate settings
        ValidateAllChildControls()
    End Sub

    ''' <summary>
    ''' Replaces the profile's list with new ProcessingOption objects in the current sorted order,
    ''' so the profile does not hold the grid-bound instances.
    ''' </summary>
    Public Sub SaveSettingsToProfile(ByVal theProfile As ProfileSettings.Profile) Implements IImageSettingControl.SaveSettingsToProfile
        If theProfile Is Nothing Then
            Throw New ArgumentNullException("theProfile")
        End If
        'Handles data convertion
        With theProfile.Processing
            'Save process options to profile
            .ProcessingOptions.Clear()
            For Each processOption As ProcessingOption In _processingOptions
                .ProcessingOptions.Add(New ProcessingOption(processOption.ProcessingOptionDisplayName, _
                                                            processOption.ProcessingOptionType, _
                                                            processOption.ProcessingOptionOrder, _
                                                            processOption.ProcessingOptionTicked))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Valid only when the group box carries no error text. That text is kept current by the tick
    ''' handler and by ValidateAllChildControls.
    ''' </summary>
    Public Function ControlSettingsValid() As Boolean Implements IImageSettingControl.ControlSettingsValid
        'Make sure that the current selection is still being selected.
        If uiErrorProvider.GetError(uiSelectProcessingOptionGroupbox) <> "" Then Return False
        Return True
    End Function

    ''' <summary>
    ''' This method validates all child controls to see if the connected data source is OK.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ValidateAllChildControls()
        'Make sure that at least one processing option is ticked.
        If _processingOptions.CountProcessingOptionTicked() = 0 Then
            ' Same rule as the tick handler, applied after a profile load, where ticks may change
            ' all at once.
            uiErrorProvider.SetError(uiSelectProcessingOptionGroupbox, My.Resources.Resource.ErrorProvider_Message_SelectAtLeastOneProcessingOption)
        Else
            uiErrorProvider.SetError(uiSelectProcessingOptionGroupbox, "")
        End If
    End Sub
#End Region

End Class
