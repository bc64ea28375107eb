Imports System.IO
Imports DalvoRix.AcumenImageProcessor
Imports DalvoRix.AcumenImageProcessor.Scripting

''' <summary>
''' Script mode through ScriptProcessor.RunFromCommandLine, as the program's start calls it.
''' </summary>
Public Class ScriptingTests

  ''' <summary>
  ''' xUnit creates a new class instance for each test, so each test gets its own folder; the "N"
  ''' format gives 32 hex digits without hyphens.
  ''' </summary>
  Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "DalvoRixScript" & Guid.NewGuid.ToString("N"))

  Public Sub New()
    Directory.CreateDirectory(_folder)
  End Sub

  ''' <summary>
  ''' Writes the script (and image list) and runs them, returning the exit code and the output.
  ''' </summary>
  Private Function Run(ByVal script As String, Optional ByVal imageList As String = Nothing) As Tuple(Of Integer, String)
    Dim scriptFile As String = Path.Combine(_folder, "s.txt")
    ' When no list is given, an empty string is passed as the list path.
    Dim listFile As String = ""
    File.WriteAllText(scriptFile, script)
    If imageList IsNot Nothing Then
      listFile = Path.Combine(_folder, "l.txt")
      File.WriteAllText(listFile, imageList)
    End If
    Dim output As New StringWriter
    Dim original As TextWriter = Console.Out
    ' RunFromCommandLine writes to Console, so its output is captured; Finally restores the
    ' console even if the run throws.
    Console.SetOut(output)
    Try
      Return Tuple.Create(ScriptProcessor.RunFromCommandLine(scriptFile, listFile), output.ToString)
    Finally
      Console.SetOut(original)
    End Try
  End Function

  Private Function MakeImage(ByVal name As String, ByVal width As Integer, ByVal height As Integer) As String
    Dim fileName As String = Path.Combine(_folder, name)
    ' The seed of 1 gives the same noise on every run, and Mod 256 keeps each channel in range for
    ' sizes over 255, for example x = 300 gives 44.
    Dim random As New Random(1)
    Using image As New Bitmap(width, height)
      For x As Integer = 0 To width - 1
        For y As Integer = 0 To height - 1
          image.SetPixel(x, y, Color.FromArgb(x Mod 256, y Mod 256, random.Next(256)))
        Next
      Next
      image.Save(fileName, Imaging.ImageFormat.Png)
    End Using
    Return fileName
  End Function

  <Fact>
  Public Sub GoodScriptParses()
    Dim result = Run("CreateFont(F, """ & FontFamily.Families(0).Name & """, 20, Bold)" & vbLf & "CreateFillSolid(Red, FFFF0000)" & vbLf & vbLf &
                     "ResizePercentage(50)" & vbLf & "AddTextByPosition(""a, b"", F, Red, Horizontal, BottomRight, 5, 5, Center)" & vbLf & "SaveToFolder(""" & _folder & """, Png)")
    Assert.Equal(0, result.Item1)
    Assert.Contains("Line 4: ResizePercentage parsed", result.Item2)
    Assert.Contains("parsed: 5 function(s), 0 error(s)", result.Item2)
  End Sub

  <Theory>
  <InlineData("Resize(50)", "Error: Line 1: Resize: expected Resize(Width, Height)")>
  <InlineData("Resize(50, x)", "Error: Line 1: Height: ""x"" is not a whole number of 1 or more")>
  <InlineData("CreateFillSolid(Red, Red)" & vbLf & "AddText(""t"", NoFont, Red, Horizontal, 0, 0)", "Error: Line 2: Font: ""NoFont"" is not a font name defined by CreateFont")>
  <InlineData("Flip(Sideways)", "Error: Line 1: Flip: ""Sideways"" is not one of None, Horizontal, Vertical, HorizontalAndVertical")>
  <InlineData("Sharpen(2)", "Error: Line 1: Unknown function: Sharpen(2)")>
  Public Sub BadLineIsReportedWithLineAndReason(ByVal script As String, ByVal expected As String)
    ' An image list is supplied, yet a script with errors must stop before any image is loaded,
    ' with exit code 1.
    Dim result = Run(script, "missing.png")
    Assert.Equal(1, result.Item1)
    Assert.Contains(expected, result.Item2)
    Assert.Contains("not processed: the script has errors", result.Item2)
  End Sub

  <Fact>
  Public Sub ImageListIsProcessedAndMissingImageReported()
    Dim first As String = MakeImage("a.png", 200, 100)
    Dim second As String = MakeImage("b.png", 80, 80)
    Dim output As String = Path.Combine(_folder, "out")
    Dim result = Run("CreateFont(F, """ & FontFamily.Families(0).Name & """, 12, Regular)" & vbLf & "CreateFillLinearGradient(G, Blue, Yellow, 45)" & vbLf &
                     "ResizeScaleToWidth(100)" & vbLf & "AddText(""$(OriginalFileNameNoExt)"", F, G, Horizontal, 2, 2)" & vbLf & "AddBorder(G, 1, 2, 3, 4)" & vbLf &
                     "SaveToFolderJpeg(""" & output & """, 80, False)" & vbLf & "SaveToSubfolderTiff(sub, True)" & vbLf & "SaveToFolder(""" & output & """, Bmp)",
                     first & vbLf & Path.Combine(_folder, "missing.png") & vbLf & second)
    ' One missing image makes the exit code 1, while the other two images are still processed and
    ' saved.
    Assert.Equal(1, result.Item1)
    Assert.Contains("Error: " & Path.Combine(_folder, "missing.png") & ": Load Method: Image file does not exist", result.Item2)
    Using image As Image = Image.FromFile(Path.Combine(output, "a.jpg"))
      ' The 200×100 image scaled to width 100 is 100×50; the border adds 7 across and 3 down,
      ' which gives 107×53.
      Assert.Equal(New Size(107, 53), image.Size)
      Assert.Equal(Imaging.ImageFormat.Jpeg, image.RawFormat)
    End Using
    ' SaveToSubfolderTiff writes into a "sub" folder beside the source image; 80×80 scaled to
    ' width 100 is 100×100, and the border makes it 107×103.
    Using image As Image = Image.FromFile(Path.Combine(_folder, "sub", "b.tif"))
      Assert.Equal(New Size(107, 103), image.Size)
      Assert.Equal(Imaging.ImageFormat.Tiff, image.RawFormat)
    End Using
    Using image As Image = Image.FromFile(Path.Combine(output, "b.bmp"))
      Assert.Equal(Imaging.ImageFormat.Bmp, image.RawFormat)
    End Using
  End Sub

  <Fact>
  Public Sub JpegTargetSizeKeepsTheHighestQualityThatFits()
    Dim source As String = MakeImage("t.png", 300, 300)
    Dim probe As String = Path.Combine(_folder, "probe.jpg")
    Using processor As New ImageProcessor
      processor.Load(source)
      ' Saving at quality 90 measures the size that the target must let through.
      processor.SaveJpeg(probe, 90, False)
    End Using
    Dim target As Long = New FileInfo(probe).Length
    ' Convert.ToInt32 rounds half to even, so for example 51,712 bytes is 50.5 KB and becomes 50.
    Dim result = Run("SaveToFolderJpegWithTargetSize(""" & Path.Combine(_folder, "out") & """, " & Convert.ToInt32(target / 1024) & ", False)", source)
    Assert.Equal(0, result.Item1)
    Dim saved As Long = New FileInfo(Path.Combine(_folder, "out", "t.jpg")).Length
    ' The saved file must round to no more kilobytes than the target.
    Assert.True(Convert.ToInt32(saved / 1024) <= Convert.ToInt32(target / 1024))
    ' Quality 90 already fits the target, so the highest fitting quality is at least 90, and its
    ' file is at least as large as the probe.
    Assert.True(saved >= target, "saved " & saved & " bytes, quality 90 gives " & target)
  End Sub

End Class
