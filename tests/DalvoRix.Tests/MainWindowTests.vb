Imports System.Reflection
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' The main window's Window menu and dock panes, worked as a user works them, on a MainForm as the
''' program creates it.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Each pane's control with the key of its View tool.
    ''' </summary>
    Private Shared Function PaneViewTools(ByVal theForm As MainForm) As Dictionary(Of Control, String)
        ' Each of the twelve keys is the control a dock pane hosts, and each value is the key of
        ' that pane's View tool. The same string names the tool in uiToolbarManager and the menu
        ' item that ClickTool looks up, so AssertAllPanes and both loops below cover only the
        ' panes listed here.
        Return New Dictionary(Of Control, String) From {
            {theForm.uiSelectImagesControl, "uiViewSelectImagesTool"}, {theForm.uiProcessingOptionsControl, "uiViewProcessingOptionsTool"},
            {theForm.uiResizingOptionsControl, "uiViewResizingOptionsTool"}, {theForm.uiRotateAndFlipOptionsControl, "uiViewRotateAndFlipOptionsTool"},
            {theForm.uiBorderOptionsControl, "uiViewBorderOptionsTool"}, {theForm.uiCroppingOptionsControl, "uiViewCroppingOptionsTool"},
            {theForm.uiTextOptionsControl, "uiViewTextOptionsTool"}, {theForm.uiSaveOptionsControl, "uiViewSaveOptionsTool"},
            {theForm.uiGoControl, "uiViewGoTool"}, {theForm.uiImageOverlayOptionsControl, "uiViewImageOverlayOptionsTool"},
            {theForm.uiUnProcessedViewImageControl, "uiViewUnprocessedImageTool"}, {theForm.uiProcessedViewImageControl, "uiViewProcessedImageTool"}}
    End Function

    ''' <summary>
    ''' Whether a state button tool is ticked.
    ''' </summary>
    Private Shared Function IsChecked(ByVal theForm As MainForm, ByVal key As String) As Boolean
        ' DirectCast throws InvalidCastException if the tool under this key is not a
        ' StateButtonTool, so only the View tools' keys are passed.
        Return DirectCast(theForm.uiToolbarManager.Tools(key), StateButtonTool).Checked
    End Function

    ''' <summary>
    ''' Whether the pane showing the control is closed.
    ''' </summary>
    Private Shared Function IsClosed(ByVal theForm As MainForm, ByVal paneControl As Control) As Boolean
        ' The Closed state belongs to the dock pane found for the control, not to the control, so
        ' the first test also checks Contains and Visible.
        Return theForm.uiDockManager.PaneFromControl(paneControl).Closed
    End Function

    ''' <summary>
    ''' Asserts that every pane is open or closed, and that its View tool's tick says the same.
    ''' </summary>
    Private Shared Sub AssertAllPanes(ByVal theForm As MainForm, ByVal closed As Boolean)
        For Each pane As KeyValuePair(Of Control, String) In PaneViewTools(theForm)
            ' An open pane must have a ticked tool and a closed one an unticked tool, so the two
            ' asserts always expect opposite values.
            Assert.Equal(closed, IsClosed(theForm, pane.Key))
            Assert.Equal(Not closed, IsChecked(theForm, pane.Value))
        Next
    End Sub

    <Fact>
    Public Sub ViewToolHidesItsPaneAndShowsItAgain()
        Using theForm As MainForm = ShowMainForm()
            ' Starts with every pane open, because the form opens with the layout saved when an
            ' earlier form closed, and that layout may have panes closed.
            ClickTool(theForm, "uiViewShowAllWindowsTool")
            ClickTool(theForm, "uiViewGoTool")
            ' The first click closes the pane, and the closed pane's control is no longer in the
            ' form's control tree.
            Assert.True(IsClosed(theForm, theForm.uiGoControl))
            Assert.False(theForm.Contains(theForm.uiGoControl))
            Assert.False(IsChecked(theForm, "uiViewGoTool"))

            ' The second click reopens the pane; Visible is checked as well, since a contained
            ' control can still be hidden.
            ClickTool(theForm, "uiViewGoTool")
            Assert.False(IsClosed(theForm, theForm.uiGoControl))
            Assert.True(theForm.Contains(theForm.uiGoControl) AndAlso theForm.uiGoControl.Visible)
            Assert.True(IsChecked(theForm, "uiViewGoTool"))
        End Using
    End Sub

    <Fact>
    Public Sub HideAllWindowsClosesEveryPaneAndShowAllOpensThem()
        Using theForm As MainForm = ShowMainForm()
            ' Hide All followed by Show All must move every one of the twelve panes and its tick
            ' together in both directions.
            ClickTool(theForm, "uiViewHideAllWindowsTool")
            AssertAllPanes(theForm, True)
            ClickTool(theForm, "uiViewShowAllWindowsTool")
            AssertAllPanes(theForm, False)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingEachPaneByItsCloseButtonUnticksItsViewTool()
        Using theForm As MainForm = ShowMainForm()
            ClickTool(theForm, "uiViewShowAllWindowsTool")
            For Each pane As KeyValuePair(Of Control, String) In PaneViewTools(theForm)
                ' The pane's window holds the control; a pane shown as a tab is brought forward first.
                Dim window As Control = pane.Key.Parent.Parent
                Dim page As TabPage = TryCast(window.Parent, TabPage)
                If page IsNot Nothing Then DirectCast(page.Parent, TabControl).SelectedTab = page
                ' Find searches nested controls because of True, and (0) throws
                ' IndexOutOfRangeException if the window has no control named CloseButton.
                DirectCast(window.Controls.Find("CloseButton", True)(0), Button).PerformClick()
                ' Lets the close button's handlers run before the pane's state and the tool's tick
                ' are read.
                Application.DoEvents()
                Assert.True(IsClosed(theForm, pane.Key))
                Assert.False(IsChecked(theForm, pane.Value))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub LayoutSavedOnCloseOpensWithTheSamePanesClosed()
        Using theForm As MainForm = ShowMainForm()
            ClickTool(theForm, "uiViewShowAllWindowsTool")
            ClickTool(theForm, "uiViewTextOptionsTool")
            ' Closing saves the layout before Using disposes the form; the test's name and the
            ' next form's asserts depend on that save.
            theForm.Close()
        End Using
        Using theForm As MainForm = ShowMainForm()
            ' The second form loads the saved layout; only Text options is closed, and Save
            ' options stays open to show that the other panes are unaffected.
            Assert.True(IsClosed(theForm, theForm.uiTextOptionsControl))
            Assert.False(IsChecked(theForm, "uiViewTextOptionsTool"))
            Assert.False(IsClosed(theForm, theForm.uiSaveOptionsControl))
            Assert.True(IsChecked(theForm, "uiViewSaveOptionsTool"))
            ' Leaves every pane open for the next start.
            ClickTool(theForm, "uiViewShowAllWindowsTool")
            theForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub RestoringTheDefaultLayoutOpensEveryPaneAndShowsTheProcessingOptionsButtons()
        Using theForm As MainForm = ShowMainForm()
            ' Before any layout change, the processing options panel fits its buttons without a
            ' horizontal scroll bar.
            Assert.False(theForm.uiProcessingOptionsControl.uiFlowLayoutPanel.HorizontalScroll.Visible)
            ClickTool(theForm, "uiViewHideAllWindowsTool")
            ' The tool asks for confirmation first; the restore itself is what follows a Yes.
            GetType(MainForm).GetMethod("OpenWindowLayout", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(theForm, New Object() {True, False})
            AssertAllPanes(theForm, False)
            Assert.True(theForm.Contains(theForm.uiSelectImagesControl) AndAlso theForm.uiSelectImagesControl.Visible)
            ' The restored layout must give the processing options panel room again, so no
            ' horizontal scroll bar appears.
            Assert.False(theForm.uiProcessingOptionsControl.uiFlowLayoutPanel.HorizontalScroll.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub PanesShownAgainStayWithinTheWindowWhenOneIsHidden()
        Using theForm As MainForm = ShowMainForm()
            ' Restoring the default layout first gives the test a known arrangement, whatever
            ' layout an earlier test saved.
            GetType(MainForm).GetMethod("OpenWindowLayout", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(theForm, New Object() {True, False})
            ClickTool(theForm, "uiViewHideAllWindowsTool")
            ClickTool(theForm, "uiViewShowAllWindowsTool")
            ' With all panes shown again, hiding the processed image pane must leave every pane
            ' that is still ticked inside the form.
            ClickTool(theForm, "uiViewProcessedImageTool")
            For Each pane As KeyValuePair(Of Control, String) In PaneViewTools(theForm)
                If IsChecked(theForm, pane.Value) = True Then
                    ' A pane shown as a tab is measured by its tab control: hidden tab pages have no place.
                    Dim window As Control = pane.Key.Parent.Parent
                    ' Here the window's parent is a TabPage, so its parent's parent is the
                    ' TabControl, whose bounds stand for every tab it holds.
                    If TypeOf window.Parent Is TabPage Then window = window.Parent.Parent
                    ' Converting to screen coordinates and back to the form's client coordinates
                    ' gives panes nested at different depths the same origin.
                    Dim bounds As Rectangle = theForm.RectangleToClient(window.RectangleToScreen(window.ClientRectangle))
                    ' A Height of 0 marks a collapsed pane, and Contains needs the whole rectangle
                    ' inside the client area; the message names the tool and its bounds.
                    Assert.True(bounds.Height > 0 AndAlso theForm.ClientRectangle.Contains(bounds), pane.Value & " " & bounds.ToString())
                End If
            Next
        End Using
    End Sub

End Class
