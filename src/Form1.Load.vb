' Form startup and page tracking: getData must run before the form loads so Form1_Load can fill
' the URL list and size the fonts, while each WebView navigation turns the new address into a page
' name that drives cleanup and tab selection.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Public Sub getData(_urls() As String, _defaultFontSize As Integer)
        urls = _urls
        defaultFontSize = _defaultFontSize
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        MinimizeBox = True
        MaximizeBox = False

        ' urls must hold at least one entry, because index 0 is selected right after the loop.
        For _currentIndex2 = 0 To UBound(urls, 1)
            urlCombo.Items.Add(urls(_currentIndex2))
        Next

        urlCombo.SelectedIndex = 0

        ' ReDim gives typeParameter plus one slots, and slot 0 is reserved for itemRtf.
        ReDim RtfBoxes(typeParameter)
        RtfBoxes(0) = itemRtf
        RtfBoxes(0).Name = 0 'This should be the itemRtf.
        AddHandler WebView21.WebMessageReceived, AddressOf OnWebMessageReceived
        otherinit()

        Dim fontToUse As Font
        Dim rchTexts() As RichTextBox = {scenarioRTF, scenariobgRTF, scenarioRTF, ATypeScenarioRTF, ATypeQuestionRTF, ATypeFBRTF, ATypeBGRTF, RTypeScenarioRTF, RTypeQuestionRTF, RTypeFBRTF, RTypeBGRTF,
            EssayScenarioRTF, EssayQuestionRTF, EssayAnswerRTF, EssayBGRTF, EssayFBRTF, optionsQuestionrtf, optionsBgrtf, optionsIntroRTF, optionsRTF1, optionsRTF2, optionsRTF3,
            optionsRTF4, optionsRTF5, ATypeOptionsIntroRTF, ATypeOptionsRTF1, ATypeOptionsRTF2, RTypeOptionsIntroRTF, RTypeOptionsRTF1, RTypeOptionsRTF2, RTypeOptionsRTF3, RTypeOptionsRTF4, RTypeOptionsRTF5, studAnswerRTF, templateRTF, templateBGRTF}

        fontToUse = New Font(defaultFontName, Int(defaultFontSize))
        For _currentIndex2 = 0 To UBound(rchTexts, 1)
            ' Clicking any listed box stores it in onfocusRTF, so later code acts on the last
            ' clicked box.
            AddHandler rchTexts(_currentIndex2).Click, AddressOf getRtfFocus
            rchTexts(_currentIndex2).Font = fontToUse
        Next

    End Sub

    Private Sub getRtfFocus(sender As System.Object, e As System.EventArgs)
        onfocusRTF = sender

    End Sub
    Private Sub WebView21_SourceChanged(sender As Object, e As EventArgs) Handles WebView21.SourceChanged
        ' A source ending in /quiz.php yields quiz, but any query text after .php is kept.
        Dim b() As String = Split(WebView21.Source.ToString, "/")
        Dim c As String = Replace(b(UBound(b, 1)), ".php", "")
        cleanup()
        ' previousPage must be read before the label is overwritten.
        previousPage = programLabel.Text
        programLabel.Text = c
        currentPage = programLabel.Text
        selectTabs(programLabel.Text)

    End Sub

End Class
