Option Strict On
Option Explicit On

Imports System.Threading
Imports System.Globalization

''' <summary>
''' This form will show when MIR.NET application is started.
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class SplashScreenForm

#Region "Public Form Load"

  ''' <summary>
  ''' Sets the version and copyright information.
  ''' </summary>
  Private Sub SplashForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    'This code sets the current culture to the relevant language in MIR based upon what is selected in the configuration file and in the Language menu selection.
    Dim selectedCultureInfo As String = ""
    ' A key matching no Case leaves selectedCultureInfo at its initial value, so each new language
    ' menu item needs a Case here.
    Select Case DalvoRix.Helper.ConfigurationSettings.SelectedLanguageToolKey()
      Case "uiLanguageEnglishTool"
        selectedCultureInfo = "en"
      Case "uiLanguageSpanishTool"
        selectedCultureInfo = "es"
      Case "uiLanguageDutchTool"
        selectedCultureInfo = "nl"
      Case "uiLanguageDanishTool"
        selectedCultureInfo = "da"
      Case "uiLanguageFrenchTool"
        selectedCultureInfo = "fr"
      Case "uiLanguagePortugueseTool"
        selectedCultureInfo = "pt"
      Case "uiLanguageCzechTool"
        selectedCultureInfo = "cs"
      Case "uiLanguageGalicianTool"
        selectedCultureInfo = "gl"
      Case "uiLanguageGermanTool"
        selectedCultureInfo = "de"
    End Select
    ' The UI culture must be set before the resource strings below are read, or the labels show
    ' the previous language. Only CurrentUICulture changes, so number and date formats are
    ' untouched, and the setting stays for later forms on this thread.
    Dim culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo(selectedCultureInfo)
    'Set the CurrentUICulture value of the active thread to the selected culture.
    System.Threading.Thread.CurrentThread.CurrentUICulture = culture

    'Update the form text based on selected language in MIR based upon what is selected in the configuration file and in the Language menu selection.
    uiCopyrightLabel.Text = My.Resources.Resource.AboutForm_uiCopyrightLabel
    ' The version number comes from the assembly and is not translated.
    uiVersionLabel.Text = My.Resources.Resource.AboutForm_uiVersionLabel & " " & My.Application.Info.Version.ToString
  End Sub

#End Region

End Class
