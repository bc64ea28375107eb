Imports System.Reflection

''' <summary>
''' Opens MainForm as the program's start does, and lets its preview threads end before a test
''' goes on: one still running when the window is disposed would touch its disposed panels.
''' </summary>
Friend Module MainFormHost

    Friend Function ShowMainForm() As MainForm
        If Helper.ConfigurationSettings Is Nothing Then Helper.LoadMirConfiguration()
        Dim theForm As New MainForm
        theForm.Show()
        WaitForPreviews(theForm)
        Return theForm
    End Function

    ''' <summary>
    ''' Clicks the item of a tool in its menu of the menu bar.
    ''' </summary>
    Friend Sub ClickTool(ByVal theForm As MainForm, ByVal key As String)
        Dim items As IEnumerable(Of ToolStripItem) = theForm.MainMenuStrip.Items.Cast(Of ToolStripMenuItem)().SelectMany(Function(menu) menu.DropDownItems.Cast(Of ToolStripItem)())
        items.Single(Function(item) item.Name = key).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Pumps the window's messages until the condition holds or five seconds pass.
    ''' </summary>
    Friend Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim started As Date = Date.Now
        Do Until condition() OrElse (Date.Now - started).TotalSeconds > 5
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    Friend Sub WaitForPreviews(ByVal theForm As MainForm)
        Dim workerField As FieldInfo = GetType(ViewImageControl).GetField("_processingThread", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each view As ViewImageControl In New ViewImageControl() {theForm.uiUnProcessedViewImageControl, theForm.uiProcessedViewImageControl}
            Dim worker As Threading.Thread = DirectCast(workerField.GetValue(view), Threading.Thread)
            Do While worker IsNot Nothing AndAlso worker.IsAlive
                Application.DoEvents()
            Loop
        Next
        Application.DoEvents()
    End Sub

End Module
