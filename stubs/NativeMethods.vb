' Stand-in for the Windows shell's ShellExecuteEx (shell32) and the file properties sheet it opens,
' which this machine lacks: the "properties" verb shows a plain window with the file's name, folder,
' size and dates, read from the file.

''' <summary>
''' Shared-only stand-in for the shell call; the private constructor prevents instances.
''' </summary>
Friend NotInheritable Class NativeMethods

    ''' <summary>
    ''' The fields of the shell's SHELLEXECUTEINFO that the callers set.
    ''' </summary>
    Public Structure SHELLEXECUTEINFO
        Public cbSize As Integer
        Public fMask As Integer
        Public hwnd As Integer
        Public lpVerb As String
        Public lpFile As String
        Public lpParameters As String
        Public lpDirectory As String
        Public nShow As Integer
        Public hInstApp As Integer
        Public lpIDList As Integer
    End Structure

    ''' <summary>
    ''' For the "properties" verb on an existing file, shows its properties window owned by the
    ''' window at hwnd and returns True; otherwise returns False without showing anything.
    ''' </summary>
    Public Shared Function ShellExecuteEx(ByRef info As SHELLEXECUTEINFO) As Boolean
        If info.lpVerb <> "properties" OrElse IO.File.Exists(info.lpFile) = False Then Return False
        Dim file As New IO.FileInfo(info.lpFile)
        Dim propertiesForm As New Form With {.Text = file.Name, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .FormBorderStyle = FormBorderStyle.FixedDialog, .MaximizeBox = False, .MinimizeBox = False, .ShowInTaskbar = False, .StartPosition = FormStartPosition.CenterScreen}
        Dim propertiesTable As New TableLayoutPanel With {.AutoSize = True, .ColumnCount = 2, .Padding = New Padding(10)}
        Dim properties As String() = {"Name:", file.Name, "Folder:", file.DirectoryName, "Size:", file.Length.ToString("N0") & " bytes",
                                      "Created:", file.CreationTime.ToString(), "Modified:", file.LastWriteTime.ToString(), "Accessed:", file.LastAccessTime.ToString()}
        For Each propertyText As String In properties
            propertiesTable.Controls.Add(New Label With {.Text = propertyText, .AutoSize = True, .Margin = New Padding(3, 4, 12, 4)})
        Next
        propertiesForm.Controls.Add(propertiesTable)
        propertiesForm.Show(Control.FromHandle(New IntPtr(info.hwnd)))
        Return True
    End Function

    Private Sub New()
    End Sub

End Class
