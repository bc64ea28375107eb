Imports System.Drawing.Drawing2D
Imports System.Text.RegularExpressions
Imports DalvoRix.AcumenImageProcessor.Scripting.ScriptFunctionArgument

#Region " Namespace DalvoRix.AcumenImageProcessor.Scripting "

Namespace AcumenImageProcessor.Scripting

#Region " Class ScriptProcessor "

  ''' <summary>
  ''' Parses a script of processing functions, one call a line (Name(argument, "text", ...)), and
  ''' runs the parsed functions, in order, on each image of an image list through ImageProcessor.
  ''' </summary>
  Friend Class ScriptProcessor

#Region " Variables "

    ''' <summary>
    ''' The functions the parser knows, filled once by the constructor through AddFunction;
    ''' ParseLine tries every entry against each line and keeps the longest name that matches, so
    ''' when two entries match with the same length, the earlier entry in this collection is kept.
    ''' </summary>
    Private _scriptFunctions As New ScriptFunctionCollection
    ''' <summary>
    ''' Parsed calls in script order: line number, function and converted argument values (Nothing
    ''' for an omitted optional argument).
    ''' </summary>
    Private _parsedFunctions As New List(Of Tuple(Of Integer, ScriptFunction, Object()))
    ''' <summary>
    ''' Fonts made by CreateFont, keyed by script name without regard to case, so "Title" and
    ''' "TITLE" are one font; a later CreateFont with the same name replaces the entry, but lines
    ''' parsed before it keep the Font object they already looked up.
    ''' </summary>
    Private _userFonts As New Dictionary(Of String, Font)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Fills made by CreateFillSolid and CreateFillLinearGradient, keyed and replaced the same way
    ''' as the fonts above.
    ''' </summary>
    Private _userFills As New Dictionary(Of String, Fill)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Set by Report for every ParserError or ProcessingError message and never cleared;
    ''' RunFromCommandLine turns it into the exit code.
    ''' </summary>
    Private _errorReported As Boolean = False

#End Region

    ''' <summary>
    ''' Raised for each parser and processing result and error.
    ''' </summary>
    Public Event Output As EventHandler(Of ScriptProcessorOutputEventArgs)

    ''' <summary>
    ''' Creates the processor and defines one script function for each ScriptFunctionProcessingType.
    ''' </summary>
    Public Sub New()
      ' Argument definitions shared by several functions below; each name becomes a regex group
      ' name and ParseLine reads values back by that name, so names must differ within one
      ' function's argument list.
      Dim width As New ScriptFunctionArgument("Width", ArgumentValueType.IntegerValueGreaterEqualOne)
      Dim height As New ScriptFunctionArgument("Height", ArgumentValueType.IntegerValueGreaterEqualOne)
      Dim text As New ScriptFunctionArgument("Text", ArgumentValueType.StringValue)
      Dim userFont As New ScriptFunctionArgument("Font", ArgumentValueType.UserFontNameValue)
      Dim userFill As New ScriptFunctionArgument("Fill", ArgumentValueType.UserFillNameValue)
      Dim orientation As New ScriptFunctionArgument("Orientation", ArgumentValueType.OrientationValue)
      Dim angle As New ScriptFunctionArgument("Angle", ArgumentValueType.IntegerValueAny)
      Dim x As New ScriptFunctionArgument("X", ArgumentValueType.IntegerValueAny)
      Dim y As New ScriptFunctionArgument("Y", ArgumentValueType.IntegerValueAny)
      Dim position As New ScriptFunctionArgument("Position", ArgumentValueType.PositionValue)
      Dim offsetX As New ScriptFunctionArgument("OffsetX", ArgumentValueType.IntegerValueAny)
      Dim offsetY As New ScriptFunctionArgument("OffsetY", ArgumentValueType.IntegerValueAny)
      ' The True marks Alignment optional: AddFunction wraps its pattern in an optional group,
      ' ParseLine leaves its value Nothing when it is left out, and RunFunction then passes
      ' Alignment.Left.
      Dim alignment As New ScriptFunctionArgument("Alignment", ArgumentValueType.AlignmentValue, True)
      ' Also optional; a Transparency that is left out reaches ImageProcessor as 0.
      Dim transparency As New ScriptFunctionArgument("Transparency", ArgumentValueType.IntegerValuePercentage, True)
      ' File.Exists is checked while parsing, and a relative name is resolved against the current
      ' directory, so the overlay file must already exist before the script is parsed.
      Dim overlayFile As New ScriptFunctionArgument("FileName", ArgumentValueType.StringValueFileNameExisting)
      Dim overlayTransparency As New ScriptFunctionArgument("TransparencyMethod", ArgumentValueType.OverlayTransparencyMethod)
      Dim overlayColor As New ScriptFunctionArgument("TransparentColor", ArgumentValueType.ArgbColorValue)
      ' Any path without invalid path characters is accepted; the folder does not have to exist
      ' when the script is parsed.
      Dim folder As New ScriptFunctionArgument("Folder", ArgumentValueType.StringValueFolderName)
      ' Must also be a relative path, because GetOutputPath joins it to the folder of each image.
      Dim subfolder As New ScriptFunctionArgument("Subfolder", ArgumentValueType.StringValueSubFolderName)
      Dim quality As New ScriptFunctionArgument("Quality", ArgumentValueType.IntegerValuePercentage)
      Dim targetSize As New ScriptFunctionArgument("TargetSizeKB", ArgumentValueType.IntegerValueGreaterEqualOne)
      Dim retainMeta As New ScriptFunctionArgument("RetainMetaInformation", ArgumentValueType.BooleanValue)
      Dim lzw As New ScriptFunctionArgument("LzwCompression", ArgumentValueType.BooleanValue)
      Dim format As New ScriptFunctionArgument("Format", ArgumentValueType.ImageFormatValue)
      ' The name the fill is stored under in _userFills; ConvertArgumentValue accepts only
      ' letters, digits and _ here.
      Dim fillName As New ScriptFunctionArgument("Name", ArgumentValueType.UserFillNameName)
      ' These three set a property on the ImageProcessor of the current image; ProcessImageList
      ' creates a new ImageProcessor for each image, so the settings are applied again for every
      ' image.
      AddFunction(ScriptFunctionProcessingType.ProcessingInterpolationMode, New ScriptFunctionArgument("Mode", ArgumentValueType.InterpolationModeValue))
      AddFunction(ScriptFunctionProcessingType.ProcessingSmoothingMode, New ScriptFunctionArgument("Mode", ArgumentValueType.SmoothingModeValue))
      AddFunction(ScriptFunctionProcessingType.ProcessingTextRenderHint, New ScriptFunctionArgument("Hint", ArgumentValueType.TextRenderingModeValue))
      AddFunction(ScriptFunctionProcessingType.Resize, width, height)
      AddFunction(ScriptFunctionProcessingType.ResizePercentage, New ScriptFunctionArgument("Percentage", ArgumentValueType.IntegerValueGreaterEqualOne))
      AddFunction(ScriptFunctionProcessingType.ResizeScaleToHeight, height)
      AddFunction(ScriptFunctionProcessingType.ResizeScaleToWidth, width)
      AddFunction(ScriptFunctionProcessingType.ResizeMaximumSize, width, height)
      AddFunction(ScriptFunctionProcessingType.ResizeWithinDimensions, width, height)
      AddFunction(ScriptFunctionProcessingType.ResizeScaleByLargestDimension, New ScriptFunctionArgument("Dimension", ArgumentValueType.IntegerValueGreaterEqualOne))
      ' RunFunction reads values by position (0 Text, 1 Font, 2 Fill, 3 Orientation, 4 X, 5 Y, 6
      ' Alignment, 7 Transparency), so changing the order here needs the same change there.
      AddFunction(ScriptFunctionProcessingType.AddText, text, userFont, userFill, orientation, x, y, alignment, transparency)
      ' Positions 4 to 6 hold Position, OffsetX and OffsetY, and the optional arguments move to 7
      ' and 8.
      AddFunction(ScriptFunctionProcessingType.AddTextByPosition, text, userFont, userFill, orientation, position, offsetX, offsetY, alignment, transparency)
      ' The order Fill, Top, Bottom, Left, Right is passed unchanged to processor.AddBorder.
      AddFunction(ScriptFunctionProcessingType.AddBorder, userFill, New ScriptFunctionArgument("Top", ArgumentValueType.IntegerValueGreaterEqualZero), New ScriptFunctionArgument("Bottom", ArgumentValueType.IntegerValueGreaterEqualZero), New ScriptFunctionArgument("Left", ArgumentValueType.IntegerValueGreaterEqualZero), New ScriptFunctionArgument("Right", ArgumentValueType.IntegerValueGreaterEqualZero))
      AddFunction(ScriptFunctionProcessingType.Flip, New ScriptFunctionArgument("Flip", ArgumentValueType.FlipMethodValue))
      AddFunction(ScriptFunctionProcessingType.Rotate, New ScriptFunctionArgument("Rotation", ArgumentValueType.RotateMethodValue))
      ' Crop defines its own X and Y, which must be 0 or more, unlike the shared x and y, which
      ' also accept negative values for placing text and overlays.
      AddFunction(ScriptFunctionProcessingType.Crop, New ScriptFunctionArgument("X", ArgumentValueType.IntegerValueGreaterEqualZero), New ScriptFunctionArgument("Y", ArgumentValueType.IntegerValueGreaterEqualZero), width, height)
      AddFunction(ScriptFunctionProcessingType.OverlayImage, overlayFile, overlayTransparency, overlayColor, x, y)
      AddFunction(ScriptFunctionProcessingType.OverlayImageByPosition, overlayFile, overlayTransparency, overlayColor, position, offsetX, offsetY)
      AddFunction(ScriptFunctionProcessingType.SetResolution, New ScriptFunctionArgument("Resolution", ArgumentValueType.IntegerValueGreaterEqualOne), New ScriptFunctionArgument("Measurement", ArgumentValueType.ResolutionMeasurementValue))
      ' With no arguments the pattern is only the name, the parentheses and blanks:
      ' "SetResolutionToOriginal()" parses, but the name without parentheses does not.
      AddFunction(ScriptFunctionProcessingType.SetResolutionToOriginal)
      ' For every save function the first value is the folder or subfolder; GetOutputPath relies
      ' on that and, for SaveToFolder and SaveToSubfolder, on the format being the second value.
      AddFunction(ScriptFunctionProcessingType.SaveToFolderJpeg, folder, quality, retainMeta)
      AddFunction(ScriptFunctionProcessingType.SaveToFolderTiff, folder, lzw)
      AddFunction(ScriptFunctionProcessingType.SaveToFolder, folder, format)
      AddFunction(ScriptFunctionProcessingType.SaveToSubfolderJpeg, subfolder, quality, retainMeta)
      AddFunction(ScriptFunctionProcessingType.SaveToSubfolderTiff, subfolder, lzw)
      AddFunction(ScriptFunctionProcessingType.SaveToSubfolder, subfolder, format)
      ' ParseLine reads the values of CreateFont by position 0 to 5; Strikeout and Underline can
      ' be left out and then count as False.
      AddFunction(ScriptFunctionProcessingType.CreateFont, New ScriptFunctionArgument("Name", ArgumentValueType.UserFontNameName), New ScriptFunctionArgument("FontName", ArgumentValueType.StringValueFontName), New ScriptFunctionArgument("Size", ArgumentValueType.IntegerValueGreaterEqualOne), New ScriptFunctionArgument("Style", ArgumentValueType.FontStyleValue), New ScriptFunctionArgument("Strikeout", ArgumentValueType.BooleanValue, True), New ScriptFunctionArgument("Underline", ArgumentValueType.BooleanValue, True))
      ' CreateFillSolid yields only two values; ParseLine reads ColorTwo and the angle only when
      ' there are more than two.
      AddFunction(ScriptFunctionProcessingType.CreateFillSolid, fillName, New ScriptFunctionArgument("Color", ArgumentValueType.ArgbColorValue))
      AddFunction(ScriptFunctionProcessingType.CreateFillLinearGradient, fillName, New ScriptFunctionArgument("ColorOne", ArgumentValueType.ArgbColorValue), New ScriptFunctionArgument("ColorTwo", ArgumentValueType.ArgbColorValue), angle)
      AddFunction(ScriptFunctionProcessingType.SaveToFolderJpegWithTargetSize, folder, targetSize, retainMeta)
      AddFunction(ScriptFunctionProcessingType.SaveToSubfolderJpegWithTargetSize, subfolder, targetSize, retainMeta)
      ' Angle sits at position 3, where AddText has Orientation; RunFunction passes
      ' Orientation.FreeAngle and takes the angle from that position.
      AddFunction(ScriptFunctionProcessingType.AddTextWithRotation, text, userFont, userFill, angle, x, y, alignment, transparency)
      AddFunction(ScriptFunctionProcessingType.AddTextByPositionWithRotation, text, userFont, userFill, angle, position, offsetX, offsetY, alignment, transparency)
    End Sub

    ''' <summary>
    ''' Defines a function named as its type; its pattern puts each argument, quoted or bare, in a
    ''' group named as the argument.
    ''' </summary>
    Private Sub AddFunction(ByVal functionType As ScriptFunctionProcessingType, ByVal ParamArray arguments() As ScriptFunctionArgument)
      ' The enum member name is joined in without escaping, which works only because such names
      ' contain no regex metacharacters; blanks may come before the name and before "(".
      Dim pattern As String = "^[ \t]*" & functionType.ToString & "[ \t]*\("
      Dim functionArguments As New ScriptFunctionArgumentCollection
      For index As Integer = 0 To arguments.Length - 1
        functionArguments.Add(arguments(index))
        ' A value is either a double-quoted string with no quotes inside, which may contain
        ' commas, or a bare run without comma, quote or parentheses, matched lazily so that
        ' trailing blanks fall outside the group; for "Resize( 640 ,480)" Width captures "640" and
        ' Height "480". An empty bare value also matches, and conversion rejects it later.
        Dim argumentPattern As String = "[ \t]*(?<" & arguments(index).ArgumentName & ">""[^""]*""|[^,""()]*?)[ \t]*"
        ' The comma goes inside the optional wrapper, so an argument that is left out takes its
        ' comma with it.
        If index > 0 Then argumentPattern = "," & argumentPattern
        ' An optional argument can be left out only at the end: with AddText(..., 10, 20, 50), the
        ' "50" is captured as Alignment (which then fails), not as Transparency, and an empty ",,"
        ' gives an empty value rather than Nothing.
        If arguments(index).ArgumentOptional = True Then argumentPattern = "(?:" & argumentPattern & ")?"
        pattern &= argumentPattern
      Next
      ' The whole call must end the line, apart from blanks, so any text after ")" makes the line
      ' fail to match.
      _scriptFunctions.Add(New ScriptFunction(functionType.ToString, functionType, pattern & "[ \t]*\)[ \t]*$", functionArguments))
    End Sub

    ''' <summary>
    ''' Parses the script file, one function call a line (blank lines and lines starting with '
    ''' are skipped), reporting each line's result; returns True when no line had an error.
    ''' </summary>
    Public Function ParseScript(ByVal scriptFile As String) As Boolean
      ' A missing or unreadable script file raises an exception that is not an
      ' ImageProcessorException, so it is not caught below and leaves ParseScript.
      Dim lines() As String = IO.File.ReadAllLines(scriptFile)
      Dim errorCount As Integer = 0
      ' Line numbers start at 1 for the messages; the array index is one less.
      For lineNumber As Integer = 1 To lines.Length
        ' A line counts as a comment only when ' is its first non-blank character; a ' after a
        ' call makes the call pattern fail.
        If lines(lineNumber - 1).Trim = "" OrElse lines(lineNumber - 1).Trim.StartsWith("'") = True Then Continue For
        Try
          ' Parsed calls are added to _parsedFunctions, which is never cleared, so calling
          ' ParseScript again adds to the earlier list; a line that throws adds nothing and
          ' defines no font or fill.
          _parsedFunctions.Add(ParseLine(lineNumber, lines(lineNumber - 1)))
          Report("Line " & lineNumber & ": " & _parsedFunctions(_parsedFunctions.Count - 1).Item2.FunctionName & " parsed", ScriptProcessorOutputEventArgs.ScriptProcessorMessageType.ParserInformation)
        Catch ex As ImageProcessorException
          errorCount += 1
          Report("Line " & lineNumber & ": " & ex.Message, ScriptProcessorOutputEventArgs.ScriptProcessorMessageType.ParserError)
        End Try
      Next
      ' The count covers every call in _parsedFunctions, including any from an earlier call of
      ' ParseScript.
      Report("Script " & scriptFile & " parsed: " & _parsedFunctions.Count & " function(s), " & errorCount & " error(s)", ScriptProcessorOutputEventArgs.ScriptProcessorMessageType.ParserInformation)
      ' Only errors of this call decide the result.
      Return errorCount = 0
    End Function

    ''' <summary>
    ''' Finds the line's function, checks and converts its arguments, and defines the user fonts and
    ''' fills of CreateFont and CreateFill*; throws ImageProcessorException with the reason.
    ''' </summary>
    Private Function ParseLine(ByVal lineNumber As Integer, ByVal line As String) As Tuple(Of Integer, ScriptFunction, Object())
      ' foundLength 0 means that nothing has matched yet; each better match raises it.
      Dim found As ScriptFunction = Nothing
      Dim foundLength As Integer = 0
      For Each candidate As ScriptFunction In _scriptFunctions
        ' The code uses the match length as an index into the line, so the name match is taken to
        ' start at the beginning of the line. For "ResizePercentage(50)", Resize matches but is
        ' followed by "P" and is skipped, while ResizePercentage is followed by "(" and is kept.
        Dim nameMatch As Match = Regex.Match(line, candidate.FunctionNameRegExString, RegexOptions.IgnoreCase)
        ' The name pattern is not anchored at its end ("Resize" also matches "ResizePercentage"), so
        ' the longest match that ends the word wins.
        If nameMatch.Success = True AndAlso nameMatch.Length > foundLength AndAlso (nameMatch.Length = line.Length OrElse Char.IsLetterOrDigit(line(nameMatch.Length)) = False) Then
          found = candidate
          foundLength = nameMatch.Length
        End If
      Next
      ' No function name matched, so the whole trimmed line is shown.
      If found Is Nothing Then Throw New ImageProcessorException("Unknown function: " & line.Trim)
      ' The name is known, so a failure here means the arguments are wrong in number or form; the
      ' usage built below marks optional arguments with brackets, for example "Resize: expected
      ' Resize(Width, Height)".
      Dim callMatch As Match = Regex.Match(line, found.FunctionNameWithArgumentsRegExString, RegexOptions.IgnoreCase)
      If callMatch.Success = False Then
        Dim usage As New List(Of String)
        For Each argument As ScriptFunctionArgument In found.FunctionArguments
          usage.Add(If(argument.ArgumentOptional = True, "[" & argument.ArgumentName & "]", argument.ArgumentName))
        Next
        Throw New ImageProcessorException(found.FunctionName & ": expected " & found.FunctionName & "(" & String.Join(", ", usage) & ")")
      End If
      ' One slot for each defined argument; a slot stays Nothing when an optional argument is left
      ' out.
      Dim values(found.FunctionArguments.Count - 1) As Object
      For index As Integer = 0 To values.Length - 1
        Dim argumentGroup As Group = callMatch.Groups(found.FunctionArguments(index).ArgumentName)
        ' Trim removes all leading and trailing quote characters, so "Hello" becomes Hello, while
        ' blanks inside the quotes are kept.
        If argumentGroup.Success = True Then values(index) = ConvertArgumentValue(found.FunctionArguments(index), argumentGroup.Value.Trim(""""c))
      Next
      ' Fonts and fills are defined while the script is parsed, so each must be created on a line
      ' before its first use; a use before that fails ConvertArgumentValue.
      Select Case found.FunctionType
        Case ScriptFunctionProcessingType.CreateFont
          Dim userFont As New Font
          userFont.FontName = values(1)
          userFont.FontSize = values(2)
          ' values(3) holds the spelling that ConvertArgumentValue returned (for example, "bold"
          ' in the script becomes "Bold"), so these exact comparisons set exactly one of the four
          ' flags.
          userFont.FontStyleRegular = (values(3) = "Regular")
          userFont.FontStyleBold = (values(3) = "Bold")
          userFont.FontStyleItalic = (values(3) = "Italic")
          userFont.FontStyleBoldItalic = (values(3) = "BoldItalic")
          ' values(4) is Nothing when Strikeout is left out, which gives False; the same holds for
          ' Underline below.
          userFont.FontEffectStrikeout = (values(4) Is Nothing = False AndAlso values(4) = True)
          userFont.FontEffectUnderline = (values(5) Is Nothing = False AndAlso values(5) = True)
          _userFonts(values(0)) = userFont
        Case ScriptFunctionProcessingType.CreateFillSolid, ScriptFunctionProcessingType.CreateFillLinearGradient
          Dim userFill As New Fill
          ' The style comes from the function type and not from the number of values.
          userFill.Style = If(found.FunctionType = ScriptFunctionProcessingType.CreateFillSolid, Fill.FillStyle.Solid, Fill.FillStyle.LinearGradient)
          userFill.ColorOne = values(1)
          ' Linear gradient values are Name, ColorOne, ColorTwo and Angle; solid fills have only
          ' Name and Color.
          If values.Length > 2 Then
            userFill.ColorTwo = values(2)
            userFill.LinearGradientAngle = values(3)
          End If
          _userFills(values(0)) = userFill
      End Select
      ' The line number is kept so that ProcessImageList can name the script line of a function
      ' that fails.
      Return Tuple.Create(lineNumber, found, values)
    End Function

    ''' <summary>
    ''' Checks a value by the argument's ArgumentValueType and returns it converted; throws
    ''' ImageProcessorException with the reason.
    ''' </summary>
    Private Function ConvertArgumentValue(ByVal argument As ScriptFunctionArgument, ByVal value As String) As Object
      Dim number As Integer
      ' Parsed once for all the integer types, with only a leading sign allowed, so "-5" and "+5"
      ' parse, but "1,000", "5.0", blanks inside quotes and values outside the Int32 range do not.
      Dim isNumber As Boolean = Integer.TryParse(value, Globalization.NumberStyles.AllowLeadingSign, Globalization.CultureInfo.InvariantCulture, number)
      Dim names() As String = Nothing
      Dim reason As String = ""
      Select Case argument.ArgumentType
        Case ArgumentValueType.IntegerValueAny
          If isNumber = True Then Return number
          reason = "is not a whole number"
        Case ArgumentValueType.IntegerValueGreaterEqualZero
          If isNumber = True AndAlso number >= 0 Then Return number
          reason = "is not a whole number of 0 or more"
        Case ArgumentValueType.IntegerValueGreaterEqualOne
          If isNumber = True AndAlso number >= 1 Then Return number
          reason = "is not a whole number of 1 or more"
        Case ArgumentValueType.IntegerValuePercentage
          ' Both ends are included, so 0 and 100 are accepted.
          If isNumber = True AndAlso number >= 0 AndAlso number <= 100 Then Return number
          reason = "is not a percentage from 0 to 100"
        Case ArgumentValueType.StringValue
          ' Any text is returned, including empty text from "".
          Return value
        Case ArgumentValueType.StringValueFileNameExisting
          If IO.File.Exists(value) = True Then Return value
          reason = "is not an existing file"
        Case ArgumentValueType.StringValueFolderName, ArgumentValueType.StringValueSubFolderName
          ' "out" is accepted for both kinds; "C:\out" is accepted as a Folder but rejected as a
          ' Subfolder because it is rooted; empty text is rejected for both.
          If value <> "" AndAlso value.IndexOfAny(IO.Path.GetInvalidPathChars) < 0 AndAlso (argument.ArgumentType = ArgumentValueType.StringValueFolderName OrElse IO.Path.IsPathRooted(value) = False) Then Return value
          reason = If(argument.ArgumentType = ArgumentValueType.StringValueFolderName, "is not a folder name", "is not a subfolder name relative to the image's folder")
        Case ArgumentValueType.StringValueFontName
          ' The installed family's own spelling is returned, whatever case the script used.
          For Each family As FontFamily In FontFamily.Families
            If String.Compare(family.Name, value, True) = 0 Then Return family.Name
          Next
          reason = "is not an installed font"
        Case ArgumentValueType.BooleanValue
          Dim flag As Boolean
          ' Boolean.TryParse accepts True and False in any case.
          If Boolean.TryParse(value, flag) = True Then Return flag
          reason = "is not True or False"
        Case ArgumentValueType.ArgbColorValue
          ' Eight hexadecimal digits, with or without "#", are read as AARRGGBB; "80FF0000" has
          ' alpha 128 and red 255. Convert.ToInt32 with base 16 turns values above 7FFFFFFF into
          ' negative numbers whose bits FromArgb uses unchanged. Six digits such as "FF0000" fail
          ' this test and go on to the name check.
          If Regex.IsMatch(value, "^#?[0-9A-Fa-f]{8}$") = True Then Return Color.FromArgb(Convert.ToInt32(value.TrimStart("#"c), 16))
          ' Known colour names such as Red are accepted.
          If Color.FromName(value).IsKnownColor = True Then Return Color.FromName(value)
          reason = "is not a colour (AARRGGBB in hexadecimal, or a colour name)"
        Case ArgumentValueType.UserFontNameName, ArgumentValueType.UserFillNameName
          ' In .NET, \w also accepts letters outside ASCII.
          If Regex.IsMatch(value, "^\w+$") = True Then Return value
          reason = "is not a name (letters, digits and _)"
        Case ArgumentValueType.UserFontNameValue
          ' The Font object itself is stored in the values, so RunFunction needs no second lookup.
          If _userFonts.ContainsKey(value) = True Then Return _userFonts(value)
          reason = "is not a font name defined by CreateFont"
        Case ArgumentValueType.UserFillNameValue
          If _userFills.ContainsKey(value) = True Then Return _userFills(value)
          reason = "is not a fill name defined by CreateFillSolid or CreateFillLinearGradient"
        Case ArgumentValueType.FontStyleValue
          ' The spelling from this list is returned, which ParseLine compares exactly for
          ' CreateFont.
          names = New String() {"Regular", "Bold", "Italic", "BoldItalic"}
          For Each name As String In names
            If String.Compare(name, value, True) = 0 Then Return name
          Next
        Case Else
          ' The remaining types name the members of an enumeration.
          Dim enumType As Type = Nothing
          Select Case argument.ArgumentType
            Case ArgumentValueType.ImageFormatValue : enumType = GetType(ImageProcessor.SupportedImageFileFormat)
            Case ArgumentValueType.FlipMethodValue : enumType = GetType(ImageProcessor.Flip)
            Case ArgumentValueType.RotateMethodValue : enumType = GetType(ImageProcessor.Rotation)
            Case ArgumentValueType.ResolutionMeasurementValue : enumType = GetType(ImageProcessor.ResolutionMeasurement)
            Case ArgumentValueType.OrientationValue : enumType = GetType(ImageProcessor.Orientation)
            Case ArgumentValueType.PositionValue : enumType = GetType(ImageProcessor.Position)
            Case ArgumentValueType.AlignmentValue : enumType = GetType(ImageProcessor.Alignment)
            Case ArgumentValueType.OverlayTransparencyMethod : enumType = GetType(ImageProcessor.ImageOverlayTransparency)
            Case ArgumentValueType.InterpolationModeValue : enumType = GetType(InterpolationMode)
            Case ArgumentValueType.SmoothingModeValue : enumType = GetType(SmoothingMode)
            Case ArgumentValueType.TextRenderingModeValue : enumType = GetType(System.Drawing.Text.TextRenderingHint)
          End Select
          ' Members named Invalid and NotSupported are never accepted and never listed.
          names = Array.FindAll([Enum].GetNames(enumType), Function(name As String) name <> "Invalid" And name <> "NotSupported")
          ' Whether FreeImage is in use is checked while parsing, so the list of formats depends
          ' on the library state at that time.
          If argument.ArgumentType = ArgumentValueType.ImageFormatValue Then
            ' Only formats that can be saved now: natively, or through FreeImage when it is in use.
            names = Array.FindAll(names, Function(name As String) IsSaveableFormat([Enum].Parse(enumType, name)))
          End If
          For Each name As String In names
            ' The matching member is returned as a boxed enum value, found without regard to case.
            If String.Compare(name, value, True) = 0 Then Return [Enum].Parse(enumType, name)
          Next
      End Select
      ' The allowed names go into the message, after the filtering above, so unsaveable formats
      ' are not offered.
      If names Is Nothing = False Then reason = "is not one of " & String.Join(", ", names)
      ' The message shows the argument name, the value in quotes and the reason, for example
      ' Width: "0" is not a whole number of 1 or more.
      Throw New ImageProcessorException(argument.ArgumentName & ": """ & value & """ " & reason)
    End Function

    ''' <summary>
    ''' Tells whether images can be saved in the format natively or through FreeImage when it is in
    ''' use.
    ''' </summary>
    Private Shared Function IsSaveableFormat(ByVal format As ImageProcessor.SupportedImageFileFormat) As Boolean
      Dim saveFormat As ImageFormat = ImageProcessor.SupportedImageFormats.GetImageFormatFromSupportedImageFileFormat(format)
      ' Nothing from the lookup means that the format cannot be saved.
      Return saveFormat Is Nothing = False AndAlso (saveFormat.NativelyCanSave = True OrElse (saveFormat.FreeImageCanSave = True AndAlso ImageProcessor.UsingFreeImageLibrary = True))
    End Function

    ''' <summary>
    ''' Runs the parsed functions, in order, on each image named in the image list file (one path a
    ''' line); an image that fails is reported and the next one is processed.
    ''' </summary>
    Public Sub ProcessImageList(ByVal imageListFile As String)
      ' The whole list is read before the first image is processed; a missing list file raises an
      ' exception that leaves this method.
      For Each imageFileName As String In IO.File.ReadAllLines(imageListFile)
        If imageFileName.Trim = "" Then Continue For
        ' Stays 0 while the image loads, so a load failure has no script line in its message;
        ' after that it holds the line of the function that is running.
        Dim lineNumber As Integer = 0
        ' The processor is disposed after each image, whether it was processed or failed.
        Using processor As New ImageProcessor
          ' Any exception ends the work on this image, so its remaining functions, including later
          ' saves, are skipped, and the next image is processed.
          Try
            processor.Load(imageFileName.Trim)
            ' Functions run in script order; a save in the middle writes the image as it is at
            ' that point, and later functions go on changing it.
            For index As Integer = 0 To _parsedFunctions.Count - 1
              lineNumber = _parsedFunctions(index).Item1
              RunFunction(processor, index)
            Next
            ' Reported only when every function has run without an exception.
            Report(imageFileName.Trim & ": processed", ScriptProcessorOutputEventArgs.ScriptProcessorMessageType.ProcessingInformation)
          Catch ex As Exception
            Report(imageFileName.Trim & ": " & If(lineNumber > 0, "script line " & lineNumber & ": ", "") & ex.Message, ScriptProcessorOutputEventArgs.ScriptProcessorMessageType.ProcessingError)
          End Try
        End Using
      Next
    End Sub

    ''' <summary>
    ''' Runs one parsed function on the loaded image through the ImageProcessor method it maps to.
    ''' </summary>
    Private Sub RunFunction(ByVal processor As ImageProcessor, ByVal index As Integer)
      ' The values are in the order of the arguments in the constructor and already converted to
      ' their final types.
      Dim values() As Object = _parsedFunctions(index).Item3
      Select Case _parsedFunctions(index).Item2.FunctionType
        Case ScriptFunctionProcessingType.ProcessingInterpolationMode
          ' Object values are assigned and passed without casts, which depends on Option Strict
          ' being Off; their runtime types are the ones ConvertArgumentValue returned.
          processor.ProcessingInterpolationMode = values(0)
        Case ScriptFunctionProcessingType.ProcessingSmoothingMode
          processor.ProcessingSmoothingMode = values(0)
        Case ScriptFunctionProcessingType.ProcessingTextRenderHint
          processor.ProcessingTextRenderHint = values(0)
        Case ScriptFunctionProcessingType.Resize
          processor.Resize(New Size(values(0), values(1)))
        Case ScriptFunctionProcessingType.ResizePercentage
          processor.ResizePercentage(values(0))
        Case ScriptFunctionProcessingType.ResizeScaleToHeight
          processor.ResizeScaleToHeight(values(0))
        Case ScriptFunctionProcessingType.ResizeScaleToWidth
          processor.ResizeScaleToWidth(values(0))
        Case ScriptFunctionProcessingType.ResizeMaximumSize
          processor.ResizeMaximumSize(New Size(values(0), values(1)))
        Case ScriptFunctionProcessingType.ResizeWithinDimensions
          processor.ResizeWithinDimensions(New Size(values(0), values(1)))
        Case ScriptFunctionProcessingType.ResizeScaleByLargestDimension
          processor.ResizeScaleByLargestDimension(values(0))
        Case ScriptFunctionProcessingType.AddText
          ' If(values(6), Alignment.Left) takes the default only when the value is Nothing, and
          ' likewise for transparency; the angle is 0, and the last argument is the output path of
          ' the first save after this line, or "" if none follows.
          processor.AddText(values(0), values(1), values(2), values(3), New Point(values(4), values(5)), 0, If(values(6), ImageProcessor.Alignment.Left), If(values(7), 0), GetOutputPath(processor, index + 1))
        Case ScriptFunctionProcessingType.AddTextWithRotation
          ' The angle from position 3 is passed in the angle parameter, with
          ' Orientation.FreeAngle.
          processor.AddText(values(0), values(1), values(2), ImageProcessor.Orientation.FreeAngle, New Point(values(4), values(5)), values(3), If(values(6), ImageProcessor.Alignment.Left), If(values(7), 0), GetOutputPath(processor, index + 1))
        Case ScriptFunctionProcessingType.AddTextByPosition
          ' Position 3 is Orientation, 4 is Position, and 5 and 6 are the offsets; the optional
          ' values sit at 7 and 8.
          processor.AddTextByPosition(values(0), values(1), values(2), values(3), values(4), values(5), values(6), 0, If(values(7), ImageProcessor.Alignment.Left), If(values(8), 0), GetOutputPath(processor, index + 1))
        Case ScriptFunctionProcessingType.AddTextByPositionWithRotation
          processor.AddTextByPosition(values(0), values(1), values(2), ImageProcessor.Orientation.FreeAngle, values(4), values(5), values(6), values(3), If(values(7), ImageProcessor.Alignment.Left), If(values(8), 0), GetOutputPath(processor, index + 1))
        Case ScriptFunctionProcessingType.AddBorder
          processor.AddBorder(values(0), values(1), values(2), values(3), values(4))
        Case ScriptFunctionProcessingType.Flip
          ' Flip and Rotate both use FlipRotate, each with the other operation set to None.
          processor.FlipRotate(values(0), ImageProcessor.Rotation.None)
        Case ScriptFunctionProcessingType.Rotate
          processor.FlipRotate(ImageProcessor.Flip.None, values(0))
        Case ScriptFunctionProcessingType.Crop
          ' The values are X, Y, Width and Height, in the order of the Rectangle constructor.
          processor.Crop(New Rectangle(values(0), values(1), values(2), values(3)))
        Case ScriptFunctionProcessingType.OverlayImage
          processor.OverlayImage(values(0), values(1), values(2), New Point(values(3), values(4)))
        Case ScriptFunctionProcessingType.OverlayImageByPosition
          processor.OverlayImageByPosition(values(0), values(1), values(2), values(3), values(4), values(5))
        Case ScriptFunctionProcessingType.SetResolution
          processor.SetResolution(values(0), values(1))
        Case ScriptFunctionProcessingType.SetResolutionToOriginal
          processor.SetResolutionToOriginal()
        Case ScriptFunctionProcessingType.SaveToFolderJpeg, ScriptFunctionProcessingType.SaveToSubfolderJpeg
          ' GetOutputPath starts at this save itself, so the path comes from its own folder value;
          ' values(1) is the quality and values(2) is the flag for keeping meta information.
          processor.SaveJpeg(GetOutputPath(processor, index), values(1), values(2))
        Case ScriptFunctionProcessingType.SaveToFolderJpegWithTargetSize, ScriptFunctionProcessingType.SaveToSubfolderJpegWithTargetSize
          ' values(1) is the target size in KB.
          processor.SaveJpegWithTargetSize(GetOutputPath(processor, index), values(1), values(2))
        Case ScriptFunctionProcessingType.SaveToFolderTiff, ScriptFunctionProcessingType.SaveToSubfolderTiff
          processor.SaveTiff(GetOutputPath(processor, index), values(1))
        Case ScriptFunctionProcessingType.SaveToFolder, ScriptFunctionProcessingType.SaveToSubfolder
          ' values(1) is the format member checked by IsSaveableFormat while parsing.
          processor.Save(GetOutputPath(processor, index), values(1))
        Case Else
          ' CreateFont and CreateFill* took effect when the script was parsed.
          Return
      End Select
      ' Every save type's name starts with "Save", so each save is reported; the path is built
      ' again the same way it was for the save.
      If _parsedFunctions(index).Item2.FunctionName.StartsWith("Save") = True Then Report(processor.ProcessImageFile.FullPath & ": saved " & GetOutputPath(processor, index), ScriptProcessorOutputEventArgs.ScriptProcessorMessageType.ProcessingInformation)
    End Sub

    ''' <summary>
    ''' Gets the path the first save function at or after startIndex writes the image to: the folder
    ''' (or the subfolder of the image's folder), the image's name and the format's extension; "" if
    ''' none follows.
    ''' </summary>
    Private Function GetOutputPath(ByVal processor As ImageProcessor, ByVal startIndex As Integer) As String
      ' Non-save functions are skipped by Continue For, so the first save at or after startIndex
      ' decides the path.
      For index As Integer = startIndex To _parsedFunctions.Count - 1
        Dim saveFunction As ScriptFunction = _parsedFunctions(index).Item2
        Dim values() As Object = _parsedFunctions(index).Item3
        Dim format As ImageProcessor.SupportedImageFileFormat
        Select Case saveFunction.FunctionType
          Case ScriptFunctionProcessingType.SaveToFolderJpeg, ScriptFunctionProcessingType.SaveToSubfolderJpeg, ScriptFunctionProcessingType.SaveToFolderJpegWithTargetSize, ScriptFunctionProcessingType.SaveToSubfolderJpegWithTargetSize
            format = ImageProcessor.SupportedImageFileFormat.Jpeg
          Case ScriptFunctionProcessingType.SaveToFolderTiff, ScriptFunctionProcessingType.SaveToSubfolderTiff
            format = ImageProcessor.SupportedImageFileFormat.Tiff
          Case ScriptFunctionProcessingType.SaveToFolder, ScriptFunctionProcessingType.SaveToSubfolder
            ' The format that was converted while parsing.
            format = values(1)
          Case Else
            Continue For
        End Select
        Dim extension As String = ""
        ' The loop takes the first valid extension and exits; if there is none, the name gets no
        ' extension.
        For Each validExtension As String In ImageProcessor.SupportedImageFormats.GetImageFormatFromSupportedImageFileFormat(format).ValidExtensions
          extension = validExtension
          Exit For
        Next
        Dim folder As String = values(0)
        ' For an image in "C:\Photos" named "a.png", SaveToSubfolderJpeg("small", ...) writes to
        ' "C:\Photos\small\a" followed by the JPEG extension.
        If saveFunction.FunctionName.StartsWith("SaveToSubfolder") = True Then folder = IO.Path.Combine(processor.ProcessImageFile.Folder, folder)
        Return IO.Path.Combine(folder, IO.Path.GetFileNameWithoutExtension(processor.ProcessImageFile.Name) & extension)
      Next
      ' Reached when no save follows, which happens for text added after the last save.
      Return ""
    End Function

    ''' <summary>
    ''' Raises Output with the message and notes whether an error was reported.
    ''' </summary>
    Private Sub Report(ByVal message As String, ByVal messageType As ScriptProcessorOutputEventArgs.ScriptProcessorMessageType)
      ' Information messages leave the flag unchanged.
      If messageType = ScriptProcessorOutputEventArgs.ScriptProcessorMessageType.ParserError OrElse messageType = ScriptProcessorOutputEventArgs.ScriptProcessorMessageType.ProcessingError Then _errorReported = True
      ' Raised at once on the calling thread; with no handler attached, the message is lost.
      RaiseEvent Output(Me, New ScriptProcessorOutputEventArgs(message, messageType))
    End Sub

    ''' <summary>
    ''' Parses the script and, given an image list ("" for parse only), processes it, writing each
    ''' message to standard output; returns the exit code, 0 when no error was reported, else 1.
    ''' </summary>
    Public Shared Function RunFromCommandLine(ByVal scriptFile As String, ByVal imageListFile As String) As Integer
      Dim processor As New ScriptProcessor
      ' Parser and processing errors get the prefix "Error: ", and all other messages are written
      ' as they are.
      AddHandler processor.Output, Sub(sender As Object, e As ScriptProcessorOutputEventArgs) Console.WriteLine(If(e.MessageType = ScriptProcessorOutputEventArgs.ScriptProcessorMessageType.ParserError Or e.MessageType = ScriptProcessorOutputEventArgs.ScriptProcessorMessageType.ProcessingError, "Error: ", "") & e.Message)
      ' Images are processed only when the whole script parsed without errors; an empty image list
      ' name means parse only.
      If processor.ParseScript(scriptFile) = True Then
        If imageListFile <> "" Then processor.ProcessImageList(imageListFile)
      ElseIf imageListFile <> "" Then
        ' Reported as information, because the parse errors have already set _errorReported and so
        ' decide the exit code.
        processor.Report("Image list " & imageListFile & " not processed: the script has errors", ScriptProcessorOutputEventArgs.ScriptProcessorMessageType.ProcessingInformation)
      End If
      ' 1 if any error message was reported while parsing or processing, otherwise 0.
      Return If(processor._errorReported = True, 1, 0)
    End Function

  End Class

#End Region ' Class ScriptProcessor

End Namespace

#End Region ' Namespace DalvoRix.AcumenImageProcessor.Scripting
