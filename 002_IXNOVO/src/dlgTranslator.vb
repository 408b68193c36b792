' Machine-translates one input string between Polish and English and hands the composed text back
' through IsTranslated and TranslationResult on frmZALVINIA.ZALVINIA. The constructor stores the
' text and a mode. Load then scales fonts, restores the window size and fills the controls, either
' from the current user's registry (mode "Append") or from fixed defaults (mode "Replace").
' Filling the controls fires their change handlers, which copy each choice into the sel fields and
' refresh which options are enabled. Translate reads only the sel fields, packs them into a
' four-digit code that picks one output layout, then both buttons optionally save the choices and
' close the form.
Imports Microsoft.Win32

Public Class dlgTranslator

    ''' <summary>
    ''' Stays True from the start of the constructor until the end of dlgTranslator_Load, so it
    ''' marks the span in which the controls are filled by code rather than by the user.
    ''' </summary>
    Public flagLoadingData As Boolean = False

    ''' <summary>
    ''' Compared against "Append" and "Replace" in procRegistryLoad; any other value leaves the
    ''' direction, location and checkbox controls as the designer set them.
    ''' </summary>
    Dim flagTranslationMode As String

    ''' <summary>
    ''' The text to translate; the append layouts also copy it unchanged into the result beside the
    ''' translation.
    ''' </summary>
    Dim strInputString As String
    ''' <summary>
    ''' Holds whatever clsGTranslator.TranslateSingle returned for strInputString.
    ''' </summary>
    Dim strOutputString As String

    'Selected fields
    Dim selTranslationDirection As String
    ''' <summary>
    ''' The sel fields are written only by the change handlers below. procSetUpButtons and
    ''' cbtTranslate_Click read these fields, not the controls, so a control that never raised its
    ''' change event leaves its field at Nothing or False.
    ''' </summary>
    Dim selTranslationTextLocation As String
    Dim selEncloseSeparatorLine As Boolean
    Dim selEncloseLanguageAbbreviation As Boolean

    ''' <summary>
    ''' Only stores the arguments; nothing is read from the registry or shown until Load runs.
    ''' </summary>
    Public Sub New(ByVal nInputString As String, ByVal nTranslationMode As String)
        flagLoadingData = True

        InitializeComponent()

        strInputString = nInputString

        flagTranslationMode = nTranslationMode

    End Sub

    Private Sub dlgTranslator_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim objGraphics As Drawing.Graphics = Me.CreateGraphics     'Current monitor DPI settings
        ' At exactly 96 DPI the designer fonts are kept. At any other DPI each listed font is
        ' multiplied by 100 / DpiX, e.g. a 10 pt font at 120 DPI becomes 10 * 100 / 120 = 8.33 pt.
        ' Controls not listed here keep their own font.
        If objGraphics.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100.0F / objGraphics.DpiX)
            Me.gboxX.Font = New Font(Me.gboxX.Font.FontFamily, Me.gboxX.Font.Size * 100.0F / objGraphics.DpiX)
            Me.cbtTranslate.Font = New Font(Me.cbtTranslate.Font.FontFamily, Me.cbtTranslate.Font.Size * 100.0F / objGraphics.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100.0F / objGraphics.DpiX)
            Me.chkEncloseSeparatorLine.Font = New Font(Me.chkEncloseSeparatorLine.Font.FontFamily, Me.chkEncloseSeparatorLine.Font.Size * 100.0F / objGraphics.DpiX)
            Me.chkEncloseLanguageAbbreviation.Font = New Font(Me.chkEncloseLanguageAbbreviation.Font.FontFamily, Me.chkEncloseLanguageAbbreviation.Font.Size * 100.0F / objGraphics.DpiX)
            Me.chkSaveAsDefault.Font = New Font(Me.chkSaveAsDefault.Font.FontFamily, Me.chkSaveAsDefault.Font.Size * 100.0F / objGraphics.DpiX)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        ' The Graphics object from CreateGraphics is needed only for DpiX, so it is released
        ' straight away.
        objGraphics.Dispose()

        'Load window size from Registry
        GetFormSize(Me, True)

        'Load data from Registry
        procRegistryLoad()

        'Enable or disable options
        procSetUpButtons()

        ' Cleared last, after procRegistryLoad and procSetUpButtons have run and every triggered
        ' change handler has finished.
        flagLoadingData = False

    End Sub

    ''' <summary>
    ''' Stores the window size on every close, whichever button or route closed the form.
    ''' </summary>
    Private Sub dlgTranslator_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        'Save window size
        SaveFormSize(Me, Nothing)

    End Sub

#Region "Registry"

    ''' <summary>
    ''' Assigning Text and Checked here raises the change handlers, which is the only way the sel
    ''' fields get their starting values. Only "Append" mode consults the registry. A mode other
    ''' than the two cases sets nothing.
    ''' </summary>
    Private Sub procRegistryLoad()

        Select Case flagTranslationMode
            Case "Append"
                RegistryCheck()

                ' OpenSubKey opens the key read-only and returns Nothing when it does not exist,
                ' which selects the default branch below.
                Dim keyLocations As Microsoft.Win32.RegistryKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\Translations")
                If Not IsNothing(keyLocations) Then
                    Me.cmbTranslationDirection.Text = keyLocations.GetValue("TranslationDirection", "Polish > English")
                    Me.cmbTranslationTextLocation.Text = keyLocations.GetValue("TranslationTextLocation", "Replace")
                    ' SetValue writes a Boolean as its string form, "True" or "False". VB converts
                    ' that string back to Boolean on assignment, and the False default covers a
                    ' missing value.
                    Me.chkEncloseSeparatorLine.Checked = keyLocations.GetValue("EncloseSeparatorLine", False)
                    Me.chkEncloseLanguageAbbreviation.Checked = keyLocations.GetValue("EncloseLanguageAbbreviation", False)
                    keyLocations.Close()
                Else
                    'No Registry entries - use defaults
                    Me.cmbTranslationDirection.Text = "Polish > English"
                    Me.cmbTranslationTextLocation.Text = "Replace"
                    Me.chkEncloseSeparatorLine.Checked = False
                    Me.chkEncloseLanguageAbbreviation.Checked = False
                End If
            ' Replace mode always starts from these fixed choices and ignores anything saved in
            ' the registry.
            Case "Replace"
                Me.cmbTranslationDirection.Text = "Polish > English"
                Me.cmbTranslationTextLocation.Text = "Replace"
                Me.chkEncloseSeparatorLine.Checked = False
                Me.chkEncloseLanguageAbbreviation.Checked = False
        End Select

    End Sub

    ''' <summary>
    ''' CreateSubKey opens the key for writing, creating it if absent, so each call overwrites all
    ''' four values with the current control states.
    ''' </summary>
    Private Sub procRegistrySave()
        Dim keyLocations As Microsoft.Win32.RegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Translations")
        keyLocations.SetValue("TranslationDirection", Me.cmbTranslationDirection.Text)
        keyLocations.SetValue("TranslationTextLocation", Me.cmbTranslationTextLocation.Text)
        keyLocations.SetValue("EncloseSeparatorLine", Me.chkEncloseSeparatorLine.Checked)
        keyLocations.SetValue("EncloseLanguageAbbreviation", Me.chkEncloseLanguageAbbreviation.Checked)
        keyLocations.Close()
    End Sub

#End Region

#Region "User input"

    'Enable or disable options
    Private Sub procSetUpButtons()

        ' Only these three exact strings change anything; Nothing or any other text leaves the
        ' three checkboxes enabled or disabled as they were. Replace disables Save as default as
        ' well as both enclosing options.
        Select Case selTranslationTextLocation
            Case "Append before text", "Append after text"
                Me.chkEncloseSeparatorLine.Enabled = True
                Me.chkEncloseLanguageAbbreviation.Enabled = True
                Me.chkSaveAsDefault.Enabled = True
            Case "Replace"
                Me.chkEncloseSeparatorLine.Enabled = False
                Me.chkEncloseLanguageAbbreviation.Enabled = False
                Me.chkSaveAsDefault.Enabled = False
        End Select

    End Sub

    Private Sub cmbTranslationDirection_TextChanged(sender As Object, e As EventArgs) Handles cmbTranslationDirection.TextChanged
        ' The EditValue text is later matched character for character against the Case strings in
        ' cbtTranslate_Click, so the combo items must spell those strings exactly.
        selTranslationDirection = cmbTranslationDirection.EditValue.ToString
        procSetUpButtons()
    End Sub
    Private Sub cmbTranslationTextLocation_TextChanged(sender As Object, e As EventArgs) Handles cmbTranslationTextLocation.TextChanged
        selTranslationTextLocation = cmbTranslationTextLocation.EditValue.ToString
        procSetUpButtons()
    End Sub
    ''' <summary>
    ''' procSetUpButtons depends only on the text location, so calling it here changes nothing
    ''' visible.
    ''' </summary>
    Private Sub chkEncloseSeparatorLine_CheckedChanged(sender As Object, e As EventArgs) Handles chkEncloseSeparatorLine.CheckedChanged
        selEncloseSeparatorLine = chkEncloseSeparatorLine.Checked
        procSetUpButtons()
    End Sub
    Private Sub chkEncloseLanguageAbbreviation_CheckedChanged(sender As Object, e As EventArgs) Handles chkEncloseLanguageAbbreviation.CheckedChanged
        selEncloseLanguageAbbreviation = chkEncloseLanguageAbbreviation.Checked
        procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Cancel reports no translation and an empty result to the caller, but it still saves the
    ''' current choices when Save as default is ticked.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click

        frmZALVINIA.ZALVINIA.IsTranslated = False
        frmZALVINIA.ZALVINIA.TranslationResult = ""

        If chkSaveAsDefault.Checked Then
            procRegistrySave()
        End If

        Me.Close()

    End Sub

    Private Sub cbtTranslate_Click(sender As Object, e As EventArgs) Handles cbtTranslate.Click

        ' Used as the Case value below, so a Select Case on a Boolean field matches when that
        ' checkbox was ticked.
        Dim flagCheckboxOn As Boolean = True

        Dim GT As New clsGTranslator
        Dim cnt As Integer = 0

        ' cnt encodes every choice as one number. The thousands digit is direction (1 = PL>EN, 2 =
        ' EN>PL), the hundreds is location (1 before, 2 after, 3 replace), the tens is the
        ' separator and the units is the abbreviations. Example: EN>PL, append after text,
        ' separator on, abbreviations off gives 2000 + 200 + 10 + 0 = 2210.
        Select Case selTranslationDirection
            Case "Polish > English"
                GT.InputLanguage = "pl"
                GT.OutputLanguage = "en"
                GT.InputString = strInputString
                cnt += 1000
            Case "English > Polish"
                GT.InputLanguage = "en"
                GT.OutputLanguage = "pl"
                GT.InputString = strInputString
                cnt += 2000
        End Select
        ' Runs even when no direction matched; in that case GT's languages and input are unset and
        ' cnt stays below 1000.
        strOutputString = GT.TranslateSingle
        ' IsTranslated is set True before the layout is chosen, so it is True even when the code
        ' later reaches Case Else.
        If GT.IsTranslated Then
            frmZALVINIA.ZALVINIA.IsTranslated = True

            Select Case selTranslationTextLocation
                Case "Append before text"
                    cnt += 100
                Case "Append after text"
                    cnt += 200
                Case "Replace"
                    cnt += 300
            End Select

            ' Each checkbox adds to its own digit, so the tens and units digits are each only 0 or
            ' 1.
            Select Case selEncloseSeparatorLine
                Case flagCheckboxOn
                    cnt += 10
                Case Else
                    cnt += 0
            End Select

            Select Case selEncloseLanguageAbbreviation
                Case flagCheckboxOn
                    cnt += 1
                Case Else
                    cnt += 0
            End Select

            ' Only the codes listed here assign TranslationResult; any other code reaches Case
            ' Else and assigns nothing.
            Select Case cnt

                ' In "before text" layouts the header and the translation come first and the
                ' original follows. The separator line sits between the two texts, and each
                ' abbreviation tag precedes the text in that language.
                Case 1100 'Polish > English + Append before text
                    frmZALVINIA.ZALVINIA.TranslationResult = "(MACHINE AUTOMATIC TRANSLATION - verification required)" & vbCrLf _
                                                & strOutputString & vbCrLf _
                                                & strInputString
                Case 1101 'Polish > English + Append before text + enclose Language abbreviation lines
                    frmZALVINIA.ZALVINIA.TranslationResult = "(MACHINE AUTOMATIC TRANSLATION - verification required)" & vbCrLf _
                                                & "---ENG---" & vbCrLf _
                                                & strOutputString & vbCrLf _
                                                & "---POL---" & vbCrLf _
                                                & strInputString
                Case 1110 'Polish > English + Append before text + enclose Separator Line in converted text
                    frmZALVINIA.ZALVINIA.TranslationResult = "(MACHINE AUTOMATIC TRANSLATION - verification required)" & vbCrLf _
                                                & strOutputString & vbCrLf _
                                                & "------------------------------" & vbCrLf _
                                                & strInputString
                Case 1111 'Polish > English + Append before text + enclose Language abbreviation lines + enclose Separator Line in converted text
                    frmZALVINIA.ZALVINIA.TranslationResult = "(MACHINE AUTOMATIC TRANSLATION - verification required)" & vbCrLf _
                                                & "---ENG---" & vbCrLf _
                                                & strOutputString & vbCrLf _
                                                & "------------------------------" & vbCrLf _
                                                & "---POL---" & vbCrLf _
                                                & strInputString

                ' In "after text" layouts the original comes first. The separator and then the
                ' header precede the translation, so the header always sits directly above the
                ' machine text.
                Case 1200 'Polish > English + Append after text
                    frmZALVINIA.ZALVINIA.TranslationResult = strInputString & vbCrLf _
                                                & "(MACHINE AUTOMATIC TRANSLATION - verification required)" & vbCrLf _
                                                & strOutputString
                Case 1201 'Polish > English + Append after text + enclose Language abbreviation lines
                    frmZALVINIA.ZALVINIA.TranslationResult = "---POL---" & vbCrLf _
                                                & strInputString & vbCrLf _
                                                & "(MACHINE AUTOMATIC TRANSLATION - verification required)" & vbCrLf _
                                                & "---ENG---" & vbCrLf _
                                                & strOutputString
                Case 1210 'Polish > English + Append after text + enclose Separator Line in converted text
                    frmZALVINIA.ZALVINIA.TranslationResult = strInputString & vbCrLf _
                                                & "------------------------------" & vbCrLf _
                                                & "(MACHINE AUTOMATIC TRANSLATION - verification required)" & vbCrLf _
                                                & strOutputString
                Case 1211 'Polish > English + Append after text + enclose Language abbreviation lines + enclose Separator Line in converted text
                    frmZALVINIA.ZALVINIA.TranslationResult = "---POL---" & vbCrLf _
                                                & strInputString & vbCrLf _
                                                & "------------------------------" & vbCrLf _
                                                & "(MACHINE AUTOMATIC TRANSLATION - verification required)" & vbCrLf _
                                                & "---ENG---" & vbCrLf _
                                                & strOutputString

                ' Replace returns only the translation, so the separator and abbreviation digits
                ' are ignored and all four codes give the same result.
                Case 1300, 1301, 1310, 1311 'Polish > English + Replace
                    frmZALVINIA.ZALVINIA.TranslationResult = strOutputString


                ' The EN>PL cases mirror the PL>EN ones with a Polish header line. Here the output
                ' is Polish, so "---POL---" labels strOutputString and "---ENG---" labels
                ' strInputString.
                Case 2100 'English > Polish + Append before text
                    frmZALVINIA.ZALVINIA.TranslationResult = "(TEKST TŁUMACZONY MASZYNOWO - wymagana weryfikacja)" & vbCrLf _
                                                & strOutputString & vbCrLf _
                                                & strInputString
                Case 2101 'English > Polish + Append before text + enclose Language abbreviation lines
                    frmZALVINIA.ZALVINIA.TranslationResult = "(TEKST TŁUMACZONY MASZYNOWO - wymagana weryfikacja)" & vbCrLf _
                                                & "---POL---" & vbCrLf _
                                                & strOutputString & vbCrLf _
                                                & "---ENG---" & vbCrLf _
                                                & strInputString
                Case 2110 'English > Polish + Append before text + enclose Separator Line in converted text
                    frmZALVINIA.ZALVINIA.TranslationResult = "(TEKST TŁUMACZONY MASZYNOWO - wymagana weryfikacja)" & vbCrLf _
                                                & strOutputString & vbCrLf _
                                                & "------------------------------" & vbCrLf _
                                                & strInputString
                Case 2111 'English > Polish + Append before text + enclose Language abbreviation lines + enclose Separator Line in converted text
                    frmZALVINIA.ZALVINIA.TranslationResult = "(TEKST TŁUMACZONY MASZYNOWO - wymagana weryfikacja)" & vbCrLf _
                                                & "---POL---" & vbCrLf _
                                                & strOutputString & vbCrLf _
                                                & "------------------------------" & vbCrLf _
                                                & "---ENG---" & vbCrLf _
                                                & strInputString

                Case 2200 'English > Polish + Append after text
                    frmZALVINIA.ZALVINIA.TranslationResult = strInputString & vbCrLf _
                                                & "(TEKST TŁUMACZONY MASZYNOWO - wymagana weryfikacja)" & vbCrLf _
                                                & strOutputString
                Case 2201 'English > Polish + Append after text + enclose Language abbreviation lines
                    frmZALVINIA.ZALVINIA.TranslationResult = "---ENG---" & vbCrLf _
                                                & strInputString & vbCrLf _
                                                & "(TEKST TŁUMACZONY MASZYNOWO - wymagana weryfikacja)" & vbCrLf _
                                                & "---POL---" & vbCrLf _
                                                & strOutputString
                Case 2210 'English > Polish + Append after text + enclose Separator Line in converted text
                    frmZALVINIA.ZALVINIA.TranslationResult = strInputString & vbCrLf _
                                                & "------------------------------" & vbCrLf _
                                                & "(TEKST TŁUMACZONY MASZYNOWO - wymagana weryfikacja)" & vbCrLf _
                                                & strOutputString
                Case 2211 'English > Polish + Append after text + enclose Language abbreviation lines + enclose Separator Line in converted text
                    frmZALVINIA.ZALVINIA.TranslationResult = "---ENG---" & vbCrLf _
                                                & strInputString & vbCrLf _
                                                & "------------------------------" & vbCrLf _
                                                & "(TEKST TŁUMACZONY MASZYNOWO - wymagana weryfikacja)" & vbCrLf _
                                                & "---POL---" & vbCrLf _
                                                & strOutputString

                Case 2300, 2301, 2310, 2311 'English > Polish + Replace
                    frmZALVINIA.ZALVINIA.TranslationResult = strOutputString

                ' Reached for any code not listed, e.g. 0 to 311 when no direction matched;
                ' TranslationResult keeps its previous value.
                Case Else
            End Select
        Else
            'Can't convert string
            XtraMessageBox.Show("Not translated.", "Translator", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If

        ' Runs whether or not the translation succeeded, so choices are saved even after the "Not
        ' translated." warning. After that warning IsTranslated is left as it was before this
        ' click.
        If chkSaveAsDefault.Checked Then
            procRegistrySave()
        End If

        Me.Close()
    End Sub

#End Region

End Class
