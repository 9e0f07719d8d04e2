' Handles messages posted from the WebView2 page and applies each one to the form's tabs, labels
' and rich-text boxes. A message's JSON text has its quotes stripped and is split on "#" into four
' or more fields, the fourth naming the action. Most actions then split their payload field again
' on a control-character separator into positional sub-fields. Several actions read the shared
' page state (programLabel, currentPage, the tab set) to choose which tabs to show or lock. Any
' runtime error in a handler ends the message at one error box, leaving whatever was already
' changed in place.
Imports Microsoft.Web.WebView2.Core


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field 0 carries a target name or flag, field 1 the payload, field 2 a value (read only by
    ''' "readOnly"), and field 3 the action name.
    ''' </summary>
    Public Sub OnWebMessageReceived(ByVal sender As Object, ByVal e As CoreWebView2WebMessageReceivedEventArgs)
        ' Every failure below, including an out-of-range sub-field index or a failed numeric
        ' conversion, lands at label 888.
        On Error GoTo 888
        Dim sParam = e.WebMessageAsJson
        If Not IsNothing(e.AdditionalObjects) Then
            ' Only the count of extra objects is kept in mode; the objects themselves are not read
            ' here.
            mode = e.AdditionalObjects.Count
        End If
        ' The reset runs for every message, including ones rejected by the field check below.
        printObject.reset()
        ' Removing every double quote strips the JSON string delimiters, so any quote inside a
        ' payload is lost too.
        params = Split(Replace(sParam, """", ""), "#")
        ' At least four fields are needed; with fewer, field 0 is shown as the problem and nothing
        ' else changes.
        If UBound(params) < 3 Then
            MsgBox("Problem in Program: " & params(0))
            Exit Sub
        End If

        action = Trim(params(3))
        Select Case action
            Case "test"
                setTextRTF(itemRtf, RTFDecompress(params(1)))
            Case "setUp"
                ' Only the three exam names switch programs; previousPage keeps the old program
                ' name before the label is overwritten.
                If params(0) = "Exam" Or params(0) = "Exam2" Or params(0) = "Exam2Essay" Then
                    cleanup()
                    previousPage = programLabel.Text
                    programLabel.Text = params(0)
                    currentPage = programLabel.Text
                End If
                ' Runs for any name, so a setUp with another name just reselects the current
                ' program's tabs.
                selectTabs(programLabel.Text)
            Case "readOnly"
                Select Case params(0)
                    Case "studAnswerRTF"
                        ' The text field is converted implicitly to Boolean, so it must read
                        ' True/False or be numeric, or the error handler runs.
                        studAnswerRTF.ReadOnly = params(2)
                End Select
            Case "assignmentComment"
                setTextCRTF(params(1), studAnswerRTF)
            Case "displayItem"
                If currentPage <> "searchByID" Then
                    selectTabs("searchByID")
                End If
                Dim sMultiParam As String()
                ' Sub-fields: 0 question number, 1 to 3 text passed to setCombinedText, 4 an
                ' integer; at least five are needed.
                sMultiParam = Split(params(1), "\u001d")
                setCombinedText(itemRtf, sMultiParam(1), sMultiParam(2), sMultiParam(3), CInt(sMultiParam(4)), "")
                itemLabel.Text = "Question #:" & sMultiParam(0)
            Case "displayItem8", "displayItem8_JS"
                If currentPage <> "searchByID" Then
                    selectTabs("searchByID")
                End If
                Dim sMultiParam As String()
                sMultiParam = Split(params(1), "\u001d")
                ' This variant needs eight sub-fields and labels the item by ID instead of
                ' question number.
                setCombinedText(itemRtf, sMultiParam(1), sMultiParam(2), sMultiParam(3), CInt(sMultiParam(4)), sMultiParam(5), sMultiParam(6), sMultiParam(7))
                itemLabel.Text = "Item ID:" & sMultiParam(0)
            Case "IRT"
                ' All other tab pages are removed, leaving the IRT page as the only tab.
                TabControl1.TabPages.Clear()
                TabControl1.TabPages.Add(TabIRT)
                currentPage = "SearchByID-IRT"
                ViewMinusButton.Visible = False
                viewPlusButton.Visible = False
                Dim multiParam As String()
                ' The payload uses ":" between its seven values; the last is passed through Int,
                ' so "2.7" becomes 2.
                multiParam = Split(params(1), ":")
                plotGraph(multiParam(0), multiParam(1), multiParam(2), multiParam(3), multiParam(4), multiParam(5), Int(multiParam(6)))
                TabControl1.SelectedTab = TabIRT
                itemLabel.Text = "Item ID:"
            Case "displayScenario"
                If currentPage <> "inputScenario" Then
                    selectTabs("inputScenario")
                End If
                Dim multiParam As String()
                ' Sub-fields 0 and 1 are required; the label (2) and linked ID (3) are optional
                ' and checked by count.
                multiParam = Split(params(1), "\u001d")
                setTextCRTF(multiParam(0), scenarioRTF)
                setTextCRTF(multiParam(1), scenariobgRTF)
                If multiParam.Count > 2 Then
                    itemLabel.Text = multiParam(2)
                End If
                If multiParam.Count > 3 Then
                    If Len(Trim(multiParam(3))) > 0 Then
                        itemLabel.Text &= "  Linked:" & multiParam(3)
                    End If
                End If
                ' Saving is enabled when text follows the label's first colon: "Scenario ID: 42"
                ' splits into "Scenario ID" and " 42", enabling it, while "Scenario ID:" leaves an
                ' empty part and disables it. A label with no colon makes index 1 fail and goes to
                ' the error handler.
                multiParam = Split(itemLabel.Text, ":")
                If Len(Trim(multiParam(1))) > 0 Then
                    saveAsButton.Enabled = True
                Else
                    saveAsButton.Enabled = False
                End If
            Case "searchScenario_JS"
                If currentPage <> "searchScenario" Then
                    selectTabs("searchScenario")
                End If
                Dim multiParam As String()
                ' This action uses the ESC escape as separator and needs all four sub-fields, the
                ' linked ID included, even when that ID is empty.
                multiParam = Split(params(1), "\u001b")
                scenarioRTF.Rtf = setScenarioCRTF(multiParam(1))
                scenariobgRTF.Rtf = decodeString(multiParam(2), 1, 0, 0)
                itemLabel.Text = multiParam(0)
                If Len(multiParam(3)) > 0 Then
                    itemLabel.Text &= "  Linked:" & multiParam(3)
                End If
            Case "displayScenario_JS"
                Dim multiParam As String()
                multiParam = Split(params(1), "\u001b")
                ' Color and selection are set only when the tab is added; if it is already present
                ' the current selection is kept.
                If Not TabControl1.TabPages.Contains(TabScenario) Then
                    TabControl1.TabPages.Add(TabScenario)
                    TabScenario.BackColor = Color.LightBlue
                    TabControl1.SelectedTab = TabScenario
                End If
                importScenario.Visible = True
                scenarioLabel.Text = multiParam(0)
                scenarioRTF.Rtf = setScenarioCRTF(multiParam(1))
                scenariobgRTF.Rtf = decodeString(multiParam(2), 1, 0, 0)
            Case "seeAllScenario"
                If currentPage <> "inputScenario" Then
                    selectTabs("inputScenario")
                End If
                Dim sFull As String = ""
                Dim multiParam As String()
                multiParam = Split(params(1), "\u001b")
                linkedScenarioLabel.Text = multiParam(0)
                ' Sub-field 0 is the label text; every later entry is decoded and joined with "
                ' \par " so each scenario starts a new RTF paragraph. For entries A and the
                ' marker, sFull becomes decoded A, " \par ", then the decoded current scenario.
                For j = 1 To multiParam.Count - 1
                    If j > 1 Then sFull &= " \par "
                    ' This marker stands for the scenario already in scenarioRTF, which is decoded
                    ' from its RTF with different flags than the payload entries.
                    If multiParam(j) = "<currentScenario>!!" Then
                        sFull &= decodeString(scenarioRTF.Rtf, 0, 1, 0)
                    Else
                        sFull &= decodeString(multiParam(j), 1, 1, 0)
                    End If
                Next
                ' The joined fragments are wrapped in one RTF group so the box receives a single
                ' document.
                linkedScenarioRTF.Rtf = "{\rtf1 " & sFull & " } "
                TabControl1.SelectedTab = TabScenarioB
            Case "displayOptions_JS", "setOptions"
                Dim multiParam As String()
                multiParam = Split(params(1), "\u001d")
                If programLabel.Text = "searchOptions" Or programLabel.Text = "inputOptions" Then
                    itemLabel.Text = multiParam(0)
                End If
                setTextCRTF(multiParam(2), optionsQuestionrtf)
                setTextCRTF(multiParam(3), optionsBgrtf)
                ' An empty lead-in field keeps noleadin from the previous message instead of
                ' resetting it.
                If Len(multiParam(5)) > 0 Then
                    noleadin = Int(multiParam(5))
                End If
                leadInCombo.SelectedIndex = noleadin
                ' Type parameter 6 maps to combo index 0, 7 to 1, and so on.
                typeParameter = CShort(multiParam(4))
                OptionsTypeParamCombo.SelectedIndex = typeParameter - 6
                ' An unchanged index runs no SelectedIndexChanged, so the boxes are fitted here.
                doOptions(OptionsRTFs, OptionsLabels, optionsPanel)
                Dim sOptionsArray As String()
                sOptionsArray = Split(multiParam(1), "\u001e")

                ' The options count must not exceed OptionsRTFs, or indexing fails and the error
                ' handler runs.
                For j = 0 To sOptionsArray.Count - 1
                    setTextCRTF(sOptionsArray(j), OptionsRTFs(j))
                Next

                ' In these programs the options are shown as an importable, locked set.
                If programLabel.Text = "inputItem" Or programLabel.Text = "delete" Then
                    If Not TabControl1.TabPages.Contains(TabOptions) Then
                        TabControl1.TabPages.Add(TabOptions)
                        TabOptions.BackColor = Color.LightGreen
                    End If
                    TabControl1.SelectedTab = TabOptions
                    importOptions.Visible = True

                    For j = 0 To sOptionsArray.Count - 1
                        OptionsRTFs(j).ReadOnly = True
                    Next
                    ' Sub-field 5 must be numeric here, since Int on an empty field raises an
                    ' error; a zero lead-in count also locks the question.
                    If Int(multiParam(5)) = 0 Then
                        optionsQuestionrtf.ReadOnly = True
                    End If
                    If programLabel.Text = "inputItem" Then
                        optionsLabel.Text = multiParam(0)
                    End If
                End If
                If programLabel.Text = "searchOptions" Then
                    For j = 0 To sOptionsArray.Count - 1
                        OptionsRTFs(j).ReadOnly = True
                    Next
                    optionsQuestionrtf.ReadOnly = True
                End If

            Case "displayTemplate_JS"
                Dim multiParam As String()
                multiParam = Split(params(1), "\u001d")
                templateLabel.Text = "Template ID: " & multiParam(0)
                setTextCRTF(multiParam(1), templateRTF)
                setTextCRTF(multiParam(2), templateBGRTF)
                ' Both branches show and select the template tab; only input programs show the
                ' import button.
                Select Case programLabel.Text
                    Case "inputScenario", "inputOptions", "inputItem"
                        If Not TabControl1.TabPages.Contains(TabTemplate) Then
                            TabControl1.TabPages.Add(TabTemplate)
                            TabTemplate.BackColor = Color.LightBlue
                        End If
                        TabControl1.SelectedTab = TabTemplate
                        importTemplateButton.Visible = True
                    Case Else
                        If Not TabControl1.TabPages.Contains(TabTemplate) Then
                            TabControl1.TabPages.Add(TabTemplate)
                            TabTemplate.BackColor = Color.LightBlue
                        End If
                        TabControl1.SelectedTab = TabTemplate
                        importTemplateButton.Visible = False
                End Select
                If Len(Trim(multiParam(0))) > 0 Then
                    saveAsButton.Enabled = True
                Else
                    saveAsButton.Enabled = False
                End If
            Case "displayEssay"
                ' Uploads with no check, unlike "uploadEA", which needs a value after the label's
                ' colon.
                uploadAnswer()
            Case "uploadEA"
                Dim multiParam As String()
                multiParam = Split(itemLabel.Text, ":")
                If Len(multiParam(1)) > 0 Then
                    uploadAnswer()
                End If
            Case "displayEssay4"
                Dim multiParam As String()
                ' The answer currently shown is uploaded first, while itemLabel still names the
                ' previous question, before the new one replaces it.
                multiParam = Split(itemLabel.Text, ":")
                If Len(multiParam(1)) > 0 Then uploadAnswer()
                ' Sub-fields: 0 question number, 1 to 4 for setCombinedText, 5 the compressed
                ' student answer or a number.
                multiParam = Split(params(1), "\u001d")
                setCombinedText(itemRtf, multiParam(1), multiParam(2), multiParam(3), CInt(multiParam(4)), "")
                ' questions is indexed by the question number, which must fall within its bounds.
                questions(Int(multiParam(0))) = itemRtf.Rtf

                questions(Int(multiParam(0))) = itemRtf.Text
                ' A numeric sub-field 5 means there is no stored answer, so the answer box is
                ' cleared instead of decompressed.
                If Not IsNumeric(multiParam(5)) Then
                    studAnswerRTF.Rtf = RTFDecompress(multiParam(5))
                Else
                    studAnswerRTF.Text = ""
                End If
                itemLabel.Text = "Question #:" & multiParam(0)
                setNewData()
            Case "reviewNTB"
                If Not TabControl1.TabPages.Contains(TabReview) Then
                    TabControl1.TabPages.Add(TabReview)
                    TabReview.BackColor = Color.LightBlue
                End If
                TabControl1.SelectedTab = TabReview
                ' Field 0 chooses the mode: 0 sends a ready-made plain summary, any other number
                ' sends prompt sections to pair with stored answers.
                If Int(params(0)) = 0 Then
                    ' "\r\n" is converted before lone "\n" is removed; in the other order the "\n"
                    ' inside each "\r\n" pair would be deleted and the line breaks lost.
                    params(1) = Replace(Replace(params(1), "\r\n", vbCrLf), "\u0000", " ")
                    params(1) = Replace(params(1), "\n", "")
                    reviewText.Text = "Summary of previous answers for 'No Turning Back' " & vbCrLf & params(1)
                Else
                    Dim sA As String()
                    sA = Split(params(1), "\u001e")
                    Dim sReview As String = ""
                    ' Answers start at essayAnswers(1), and at least three entries are needed;
                    ' with fewer the summary body stays empty.
                    If UBound(essayAnswers) > 1 Then
                        HeaderRtf.Rtf = RTFDecompress(essayAnswers(1))
                        ' HeaderRtf serves as a converter: loading decompressed RTF and reading
                        ' Text yields the plain answer.
                        sReview = Replace(sA(0), "\r\n", vbCrLf) & "Your answer: " & HeaderRtf.Text & vbCrLf
                        For j = 1 To UBound(sA)
                            ' Section j pairs with essayAnswers(j + 1), so three sections need
                            ' essayAnswers(1) to (3).
                            HeaderRtf.Rtf = RTFDecompress(essayAnswers(j + 1))

                            sReview &= sA(j) & vbCrLf & "Your answer: " & HeaderRtf.Text & vbCrLf
                        Next
                    End If
                    reviewText.Text = "Summary of previous answers for 'No Turning Back' " & vbCrLf & sReview
                End If

                ' Puts the caret at the start of the summary.
                reviewText.SelectionStart = 0
            Case "setItemID"
                ' Spaces written as "&nbsp;" in the page arrive as that text and are turned back
                ' into spaces.
                params(1) = Replace(params(1), "&nbsp;", " ")
                params(1) = Trim(Replace(params(1), """", ""))
                itemLabel.Text = params(1)
                saveAsButton.Enabled = True
            Case "loadItem"
                Dim sParams As String()
                sParams = Split(params(1), "\u001d")
                genericTypeID = Int(sParams(0))
                typeID = Int(sParams(1))
                typeParameter = Int(sParams(2))
                itemLabel.Text = sParams(3)
                saveAsButton.Enabled = True
                Select Case genericTypeID
                    Case gXType, gKType, gAType, gMXType, gAType6, gAPickN
                        setTabDetails()
                        ' The combo offset depends on the type: 6 for gAType6, 5 for gAPickN, 3
                        ' for aType; other types in this group leave the combo as it is.
                        If genericTypeID = gAType6 Then
                            ATypeParamCombo.SelectedIndex = typeParameter - 6
                        ElseIf genericTypeID = gAPickN Then
                            ATypeParamCombo.SelectedIndex = typeParameter - 5
                        ElseIf genericTypeID = aType Then
                            ATypeParamCombo.SelectedIndex = typeParameter - 3
                        End If
                        ' A nonzero scenario ID is appended to the label after an RS
                        ' separator and makes the scenario read-only. The ID field must be
                        ' numeric, because Int on an empty field goes to the error handler.
                        If Int(Trim(sParams(4))) > 0 Then
                            itemLabel.Text &= RS & " Scenario ID: " & sParams(4)
                            ATypeScenarioRTF.ReadOnly = True
                        End If
                        ATypeScenarioRTF.Rtf = setScenarioCRTF(sParams(6))
                        ' A nonzero options ID is appended the same way and locks every option
                        ' box.
                        If Int(Trim(sParams(5))) > 0 Then
                            itemLabel.Text &= RS & " OptionsID:" & sParams(5)
                            For j = 0 To UBound(AtypeOptionsRTFs)
                                AtypeOptionsRTFs(j).ReadOnly = True
                            Next
                        End If

                        setTextCRTF(sParams(7), ATypeQuestionRTF)
                        ATypeQuestionRTF.ReadOnly = False
                        ' An empty flag leaves the question editable; for this group a flag of 1
                        ' locks it.
                        If Len(Trim(sParams(8))) > 0 Then
                            If Int(sParams(8)) = 1 Then
                                ATypeQuestionRTF.ReadOnly = True
                            End If
                        End If
                        Dim sOptionsArray As String()
                        sOptionsArray = Split(sParams(9), "\u001e")

                        For j = 0 To sOptionsArray.Count - 1
                            setTextCRTF(sOptionsArray(j), AtypeOptionsRTFs(j))
                        Next
                        setTextCRTF(sParams(10), ATypeBGRTF)
                        setTextCRTF(sParams(11), ATypeFBRTF)
                        correctAnswer = Trim(sParams(12))
                        Dim sCorrectArray As String()
                        sCorrectArray = Split(correctAnswer, " ")
                        ' Each numeric token selects its one-based position, so "2 4" sets index 1
                        ' and then 3; empty tokens from extra spaces are skipped.
                        For j = 0 To sCorrectArray.Count - 1
                            If IsNumeric(Trim(sCorrectArray(j))) Then
                                ATypeAnswerList.SelectedIndex = Int(sCorrectArray(j)) - 1
                            End If
                        Next
                    Case gRType, gRPickN ' RtypeA
                        setTabDetails()
                        If Int(Trim(sParams(4))) > 0 Then
                            itemLabel.Text &= RS & " Scenario ID: " & sParams(4)
                            RTypeScenarioRTF.ReadOnly = True
                        End If
                        RTypeScenarioRTF.Rtf = setScenarioCRTF(sParams(6))
                        If Int(Trim(sParams(5))) > 0 Then
                            itemLabel.Text &= RS & " OptionsID:" & sParams(5)
                            RTypeOptionsLabel.Text = "Options ID: " & sParams(5)
                            For j = 0 To UBound(RtypeOptionsRTFs)
                                RtypeOptionsRTFs(j).ReadOnly = True
                            Next
                        End If
                        ' Parameter 5 maps to index 0 for this type.
                        RTypeParamCombo.SelectedIndex = typeParameter - 5
                        setTextCRTF(sParams(7), RTypeQuestionRTF)
                        RTypeQuestionRTF.ReadOnly = False
                        If Len(Trim(sParams(8))) > 0 Then
                            ' For this group a flag of 0 locks the question.
                            If Int(sParams(8)) = 0 Then
                                RTypeQuestionRTF.ReadOnly = True
                            End If
                        End If
                        Dim sOptionsArray As String()
                        sOptionsArray = Split(sParams(9), "\u001e")
                        For j = 0 To sOptionsArray.Count - 1
                            setTextCRTF(sOptionsArray(j), RtypeOptionsRTFs(j))
                        Next
                        setTextCRTF(sParams(10), RTypeBGRTF)
                        setTextCRTF(sParams(11), RTypeFBRTF)
                        correctAnswer = Trim(sParams(12))
                        Dim sCorrectArray As String()
                        sCorrectArray = Split(correctAnswer, " ")
                        For j = 0 To sCorrectArray.Count - 1
                            ' No numeric check here, so every token must be numeric; the single
                            ' empty token a blank answer field yields makes CDbl fail and go to
                            ' the error handler.
                            RtypeAnswerList.SelectedIndex = CDbl(sCorrectArray(j)) - 1
                        Next
                    ' Sub-fields 4, 5, 8 and 12 are not read for these types.
                    Case gEssay, gSNumeric ' EssayA or SNumericA 
                        setTabDetails()
                        EssayScenarioRTF.Rtf = setScenarioCRTF(sParams(6))
                        setTextCRTF(sParams(7), EssayQuestionRTF)
                        setTextCRTF(sParams(10), EssayBGRTF)
                        setTextCRTF(sParams(11), EssayFBRTF)
                        Dim sEssayAnswer As String()
                        sEssayAnswer = Split(sParams(9), "\u001e")
                        setTextCRTF(sEssayAnswer(0), EssayAnswerRTF)

                End Select

            Case "newOptions"

                ' Each "new" action resets its editor to blank, editable fields and disables
                ' saving until an ID is set again.
                optionsLabel.Text = "Options:"
                itemLabel.Text = "Options ID:"
                optionsBgrtf.Text = ""
                optionsBgrtf.ReadOnly = False
                optionsQuestionrtf.Text = ""
                optionsQuestionrtf.ReadOnly = False
                For j = 0 To UBound(OptionsRTFs)
                    OptionsRTFs(j).Text = ""
                    OptionsRTFs(j).ReadOnly = False
                Next
                saveAsButton.Enabled = False
            Case "newTemplate"
                templateLabel.Text = "Template:"
                itemLabel.Text = "Template ID:"
                templateRTF.Text = ""
                templateBGRTF.Text = ""
                saveAsButton.Enabled = False
            Case "newScenario"
                scenarioLabel.Text = "Scenario:"
                itemLabel.Text = "Scenario ID:"
                scenarioRTF.Text = ""
                scenariobgRTF.Text = ""
                saveAsButton.Enabled = False
                scenarioRTF.ReadOnly = False
                scenariobgRTF.ReadOnly = False
                scenariobgRTF.ReadOnly = False
                linkedScenarioRTF.Text = ""
                linkedScenarioLabel.Text = "For Linked Scenario:"
            Case "newItem"
                itemLabel.Text = "Item ID:"
                itemRtf.Text = ""

                saveAsButton.Enabled = False
                ' The type tabs are checked in order A, R, then Essay, and only the first one
                ' present is reset.
                If TabControl1.Contains(TabATypeA) Then
                    ATypeScenarioRTF.Text = ""
                    ATypeScenarioLabel.Text = "Scenario:"
                    ATypeScenarioRTF.ReadOnly = False
                    ATypeQuestionRTF.Text = ""
                    ATypeFBRTF.Text = ""
                    ATypeFBRTF.ReadOnly = False
                    ATypeBGRTF.Text = ""
                    ATypeBGRTF.ReadOnly = False

                    ATypeOptionsLabel.Text = "Options:"
                    For j = 0 To UBound(AtypeOptionsRTFs)
                        AtypeOptionsRTFs(j).Text = ""
                        AtypeOptionsRTFs(j).ReadOnly = False
                    Next
                    ATypeAnswerList.SelectedIndex = -1
                ElseIf TabControl1.Contains(TabRTypeA) Then
                    RTypeScenarioRTF.Text = ""
                    RTypeScenarioLabel.Text = "Scenario:"
                    RTypeScenarioRTF.ReadOnly = False
                    RTypeQuestionRTF.Text = ""
                    RTypeFBRTF.Text = ""
                    RTypeFBRTF.ReadOnly = False
                    RTypeBGRTF.Text = ""
                    RTypeBGRTF.ReadOnly = False
                    RTypeOptionsLabel.Text = "Options:"
                    For j = 0 To UBound(RtypeOptionsRTFs)
                        RtypeOptionsRTFs(j).Text = ""
                        RtypeOptionsRTFs(j).ReadOnly = False
                    Next
                    RtypeAnswerList.SelectedIndex = -1
                ElseIf TabControl1.Contains(TabEssayA) Then
                    EssayScenarioRTF.Text = ""
                    EssayScenarioLabel.Text = "Scenario:"
                    EssayScenarioRTF.ReadOnly = False
                    EssayQuestionRTF.Text = ""
                    EssayQuestionRTF.ReadOnly = False
                    EssayAnswerRTF.Text = ""
                    EssayAnswerRTF.ReadOnly = False
                    EssayBGRTF.Text = ""
                    EssayBGRTF.ReadOnly = False
                    EssayFBRTF.Text = ""
                    EssayFBRTF.ReadOnly = False


                End If
            Case "cleanUp"
                cleanup()
            Case "setPhoto"
                setTextCRTF(params(1), pictureRTF)
            ' Accepted with no action, like any action name not listed.
            Case "passToWeb"

        End Select

        ' Keeps normal completion from falling into the error handler.
        Exit Sub
888:
        ' One message box reports the error; changes made before it stay in place.
        MsgBox("onwebmessage " & Err.Description)

    End Sub

End Class
