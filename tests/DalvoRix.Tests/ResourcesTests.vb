Imports System.Reflection
Imports DalvoRix.My.Resources

''' <summary>
''' The embedded resources: the string tables and the forms' own .resx icons and images.
''' </summary>
Public Class ResourcesTests

    <Fact>
    Public Sub EveryResourceStringHasText()
        ' Both string tables are checked: the Resource class and the My.Resources designer class.
        For Each resourceType As Type In New Type() {GetType(Resource), GetType(Global.DalvoRix.My.Resources.Resources)}
            ' NonPublic is included so that Friend properties are read too, along with Public
            ' ones.
            For Each resourceProperty As PropertyInfo In resourceType.GetProperties(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
                If resourceProperty.PropertyType Is GetType(String) Then
                    ' A Nothing target reads a static property, and the property's name tells
                    ' which string is empty.
                    Assert.False(String.IsNullOrEmpty(CStr(resourceProperty.GetValue(Nothing, Nothing))), resourceProperty.Name)
                End If
            Next
        Next
    End Sub

    <Fact>
    Public Sub DialogsOpenWithTheirResources()
        ' Each dialog is paired with the caption it must show once its resources have loaded.
        Dim dialogs As New Dictionary(Of Form, String) From {
            {New AboutForm, Resource.AboutForm_Text}, {New SupportForm, Resource.SupportForm_Text},
            {New ErrorForm, Resource.ErrorForm_Text}, {New FontForm, Resource.FontForm_Text},
            {New FillSelectionForm, Resource.FillSelectionForm_Text}, {New ImageViewerForm, Resource.ImageViewerForm_Text}}
        For Each dialog As KeyValuePair(Of Form, String) In dialogs
            Using theForm As Form = dialog.Key
                theForm.Show()
                Assert.Equal(dialog.Value, theForm.Text)
            End Using
        Next
        Using theControl As New ProcessingOptionsControl
            ' The control's image list must load all three images from its own .resx.
            Assert.Equal(3, theControl.uiButtonImageList.Images.Count)
        End Using
    End Sub

End Class
