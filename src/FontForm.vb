Imports DalvoRix.My.Resources
Imports DalvoRix.AcumenImageProcessor

''' <summary>
''' Dialog that edits a Font, offering only the styles and effects the chosen typeface can be built
''' with. Callers read HasCanceled and SelectedFont after it closes.
''' </summary>
Friend Class FontForm

    Private Enum SelectableFontStyle
        Regular = 0
        Bold = 1
        Italic = 2
        BoldItalic = 3
    End Enum

    Private _font As New Font
    ''' <summary>
    ''' Starts True so that closing the form any way other than OK counts as a cancel.
    ''' </summary>
    Private _hasCanceled As Boolean = True
    Private _isLoading As Boolean = False

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Property SelectedFont() As Font
        Get
            Return _font
        End Get
        Set(ByVal v As Font)
            If v IsNot Nothing Then
                ' Nothing is ignored and the previous font is kept.
                _font = v.CreateCopy
            End If
        End Set
    End Property
    ''' <summary>
    ''' Returns bool indicating whether user canceled form or not, Keyword: CancelStatus
    ''' </summary>
    ReadOnly Property HasCanceled() As Boolean
        Get
            Return _hasCanceled
        End Get
    End Property
    Private Sub FontForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _isLoading = True

        'Resource Form
        ResourceForm()

        ' Select combobox font name
        Dim selectedFontName As Boolean = False
        If _font.FontName <> "" Then

            Dim valuelistItem As Infragistics.Win.ValueListItem
            For Each valuelistItem In uiFontNameEditor.Items
                ' Exact, case-sensitive match on the name. If nothing matches, the first typeface
                ' in the list is selected instead.
                If CStr(valuelistItem.DataValue) = _font.FontName Then
                    uiFontNameEditor.SelectedItem = valuelistItem
                    selectedFontName = True
                    Exit For
                End If
            Next
        End If
        ' Select first in list if font-name not specified
        If selectedFontName = False AndAlso uiFontNameEditor.Items.Count > 0 Then uiFontNameEditor.SelectedIndex = 0

        ' Set Font Style
        ' Select first font style and preferredFontStyle to regular insures a font style is selected.
        Dim preferredFontStyle As SelectableFontStyle
        ' Later checks override earlier ones, so BoldItalic wins if several flags are set. With no
        ' flag set, the value stays 0, which is Regular.
        If _font.FontStyleRegular Then preferredFontStyle = SelectableFontStyle.Regular
        If _font.FontStyleBold Then preferredFontStyle = SelectableFontStyle.Bold
        If _font.FontStyleItalic Then preferredFontStyle = SelectableFontStyle.Italic
        If _font.FontStyleBoldItalic Then preferredFontStyle = SelectableFontStyle.BoldItalic
        LoadFontStyleCombo(CStr(uiFontNameEditor.SelectedItem.DataValue), preferredFontStyle)

        ' Set checkboxes
        uiFontEffectsStrikeoutCheckbox.Checked = _font.FontEffectStrikeout
        uiFontEffectsUnderlineCheckbox.Checked = _font.FontEffectUnderline

        ' Select font size (select font size if in range, or first item in list)
        Dim i As Integer = 0
        Dim SelectedIndex As Integer = 0
        ' Adds sizes 4 to 500 (497 items). A FontSize outside that range leaves index 0 selected,
        ' which is size 4.
        For i = 4 To 500
            Dim position As Integer = uiFontSizeListbox.Items.Add(i)
            If _font.FontSize = i Then
                SelectedIndex = position
            End If
        Next
        uiFontSizeListbox.SelectedIndex = SelectedIndex

        _isLoading = False
    End Sub

    Private Sub uiOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOkButton.Click


        ' Error check -> Font Name was selected
        If uiFontNameEditor.SelectedItem Is Nothing Then

            ' Tell the user to check form.
            MessageBox.Show(Me, FontForm_SelectFont_Message, FontForm_SelectFont_Title, _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Returns without closing, so the dialog stays open and _hasCanceled stays True.
            Exit Sub
        End If

        ' Save values from form
        _font.FontName = CStr(uiFontNameEditor.SelectedItem.DataValue)

        ' Font style, I use an enum but I didn't write the Font Class so I need to do something scurvy.
        _font.FontStyleRegular = False
        _font.FontStyleBold = False
        _font.FontStyleBoldItalic = False
        _font.FontStyleItalic = False

        ' Matches the combo text against the same resource strings LoadFontStyleCombo adds. With
        ' no style selected, CStr gives "" and no flag is set.
        Select Case CStr(uiFontStyleCombobox.SelectedItem)
            Case FontForm_FontStyle_Regular : _font.FontStyleRegular = True
            Case FontForm_FontStyle_Bold : _font.FontStyleBold = True
            Case FontForm_FontStyle_Italic : _font.FontStyleItalic = True
            Case FontForm_FontStyle_BoldItalic : _font.FontStyleBoldItalic = True
        End Select

        ' Effects
        If uiFontEffectsStrikeoutCheckbox.Enabled = True Then
            _font.FontEffectStrikeout = uiFontEffectsStrikeoutCheckbox.Checked
        Else
            _font.FontEffectStrikeout = False
        End If

        If uiFontEffectsUnderlineCheckbox.Enabled = True Then
            _font.FontEffectUnderline = uiFontEffectsUnderlineCheckbox.Checked
        Else
            _font.FontEffectUnderline = False
        End If

        ' Font Size
        _font.FontSize = Convert.ToInt32(uiFontSizeListbox.SelectedItem, _
                                          System.Globalization.CultureInfo.InvariantCulture())
        ' User saves and doesn't cancel
        _hasCanceled = False

        ' Close form
        Me.Close()
    End Sub

    Private Sub uiCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiCancelButton.Click
        _hasCanceled = True
        Me.Close() ' Close form.
    End Sub

    ''' <summary>
    ''' Guarded by _isLoading so that selecting the saved name during Load does not reset the style
    ''' to Regular.
    ''' </summary>
    Private Sub uiFontNameEditor_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles uiFontNameEditor.SelectionChanged
        ' Make sure that code is not triggered during form loading, nor while a typed name that
        ' matches no typeface leaves nothing selected.
        If _isLoading = False AndAlso uiFontNameEditor.SelectedItem IsNot Nothing Then
            ' A new typeface prefers Regular. If Regular is unavailable, the first available style
            ' is selected.
            LoadFontStyleCombo(CStr(uiFontNameEditor.SelectedItem.DataValue), SelectableFontStyle.Regular)
        End If
    End Sub

    Private Sub ResourceForm()
        Me.Text = FontForm_Text
        uiFontGroupbox.Text = FontForm_uiFontGroupbox
        uiFontStyleGroupbox.Text = FontForm_uiFontStyleGroupbox
        uiFontEffectsGroupbox.Text = FontForm_uiFontEffectsGroupbox
        uiFontEffectsStrikeoutCheckbox.Text = FontForm_uiFontEffectsStrikeoutCheckbox
        uiFontEffectsUnderlineCheckbox.Text = FontForm_uiFontEffectsUnderlineCheckbox
        uiFontSizeGroupbox.Text = FontForm_uiFontSizeGroupbox

        uiOkButton.Text = Resource.StandardButtonText_OK
        uiCancelButton.Text = Resource.StandardButtonText_Cancel
    End Sub

    ''' <summary>
    ''' Probes each style by building a 12 pt Drawing.Font. An ArgumentException means the typeface
    ''' cannot take that style. The effect checkboxes are enabled or disabled the same way.
    ''' </summary>
    Private Sub LoadFontStyleCombo(ByVal fontFamily As String, _
                                   ByVal preferredFontStyle As SelectableFontStyle)
        ' Loop through and see what options are available for the font style comobo.
        Dim testCreateFont As Drawing.Font
        Dim regularCreated As Boolean = True
        Dim boldCreated As Boolean = True
        Dim itCreated As Boolean = True
        Dim biCreated As Boolean = True
        testCreateFont = Nothing
        Try
            testCreateFont = New Drawing.Font(fontFamily, 12, Drawing.FontStyle.Regular)
            testCreateFont.Dispose()
        Catch ex As ArgumentException
            regularCreated = False
        End Try
        Try
            testCreateFont = New Drawing.Font(fontFamily, 12, Drawing.FontStyle.Bold)
            testCreateFont.Dispose()
        Catch ex As ArgumentException
            boldCreated = False
        End Try
        Try
            testCreateFont = New Drawing.Font(fontFamily, 12, Drawing.FontStyle.Italic)
            testCreateFont.Dispose()
        Catch ex As ArgumentException
            itCreated = False
        End Try
        Try
            testCreateFont = New Drawing.Font(fontFamily, 12, Drawing.FontStyle.Bold Or Drawing.FontStyle.Italic)
            testCreateFont.Dispose()
        Catch ex As ArgumentException
            biCreated = False
        End Try
        Try
            testCreateFont = New Drawing.Font(fontFamily, 12, Drawing.FontStyle.Underline)
            testCreateFont.Dispose()
            uiFontEffectsUnderlineCheckbox.Enabled = True 'Duh, enable underline checkbox
        Catch ex As ArgumentException
            uiFontEffectsUnderlineCheckbox.Enabled = False 'Duh, disable underline checkbox
        End Try
        Try
            testCreateFont = New Drawing.Font(fontFamily, 12, Drawing.FontStyle.Strikeout)
            testCreateFont.Dispose()
            uiFontEffectsStrikeoutCheckbox.Enabled = True ' Duh, enable strikeout checkbox
        Catch ex As ArgumentException
            uiFontEffectsStrikeoutCheckbox.Enabled = False 'Duh, disable strikeout checkbox
        End Try

        ' Load Styles
        uiFontStyleCombobox.Items.Clear()
        ' Stays 0 when the preferred style is unavailable, so the first listed style is chosen.
        Dim selectedPosition As Integer = 0
        Dim itemPosition As Integer = -1
        If regularCreated Then
            itemPosition = uiFontStyleCombobox.Items.Add(FontForm_FontStyle_Regular)
            If preferredFontStyle = SelectableFontStyle.Regular Then selectedPosition = itemPosition
        End If
        If boldCreated Then
            itemPosition = uiFontStyleCombobox.Items.Add(FontForm_FontStyle_Bold)
            If preferredFontStyle = SelectableFontStyle.Bold Then selectedPosition = itemPosition
        End If
        If itCreated Then
            itemPosition = uiFontStyleCombobox.Items.Add(FontForm_FontStyle_Italic)
            If preferredFontStyle = SelectableFontStyle.Italic Then selectedPosition = itemPosition
        End If
        If biCreated Then
            itemPosition = uiFontStyleCombobox.Items.Add(FontForm_FontStyle_BoldItalic)
            If preferredFontStyle = SelectableFontStyle.BoldItalic Then selectedPosition = itemPosition
        End If

        ' Select the preferred font style.
        If uiFontStyleCombobox.Items.Count > 0 Then
            uiFontStyleCombobox.SelectedIndex() = selectedPosition
        Else
            ' No style could be built. OK will then save the font with all style flags False.
            uiFontStyleCombobox.SelectedIndex() = -1 'Select nothing
        End If

    End Sub


End Class
