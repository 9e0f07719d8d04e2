' Collects the content of the editing page named by programLabel, writes it into the page shown in
' the WebView2 control, and submits that page's form. One handler serves both the save and save-as
' buttons, and tells them apart by the sender's name when choosing saveAs, update or insert. Each
' branch fills parallel arrays: typeArray holds element IDs, and scriptStrArray holds the value
' for the ID at the same index. A shared answer check and a numeric-range check follow. Each
' assignment script is awaited in turn, and the submit script runs last.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' sender is typed Object, so sender.Name is resolved at run time. The name is the only thing
    ''' that separates a save click from a save-as click further down.
    ''' </summary>
    Private Async Sub saveAsButton_Click(sender As Object, e As EventArgs) Handles saveButton.Click, saveAsButton.Click
        Dim scriptStrArray(), assignScriptArray(), typeArray(),
            extractArray(), javaScript, catScript() As String

        javaScript = ""
        ' Each array starts with one element, so the final loops still have an array to walk when
        ' a branch does not resize them.
        ReDim scriptStrArray(0), assignScriptArray(0), typeArray(0)
        ' CoreWebView2 is Nothing until the control finishes initializing. Returning here sends no
        ' scripts at all.
        If IsNothing(WebView21.CoreWebView2) Then
            MessageBox.Show("WebView2 Is Not yet initialized.")
            Exit Sub
        End If

        ' Each label value matches one page. A branch sets the field IDs, their values and the
        ' script that submits that page's form.
        Select Case programLabel.Text
            Case "Exam2Essay"
                ' This branch fills no fields of its own. It calls uploadAnswer and only sets the
                ' script that clicks the form's submit button.
                uploadAnswer()
                javaScript = "saveAnswerForm.submitB.click();"
            Case "inputScenario"
                If Len(Trim(scenarioRTF.Text)) < 1 Then
                    MsgBox("Empty Scenario detected. ")
                    Exit Sub
                End If
                ' Four fields: indexes 0 and 1 take getTextCRTF of the two editors, and indexes 2
                ' and 3 take their plain text after cleaning.
                ReDim scriptStrArray(3), assignScriptArray(3), typeArray(3)
                typeArray(0) = "compressedText"
                typeArray(1) = "compressedBackInfo"
                typeArray(2) = "plainText"
                typeArray(3) = "plainBackInfo"
                scriptStrArray(0) = getTextCRTF(scenarioRTF)
                scriptStrArray(1) = getTextCRTF(scenariobgRTF)
                scriptStrArray(2) = scenarioRTF.Text
                scriptStrArray(3) = scenariobgRTF.Text
                ' In the plain text, RS becomes a space, DQ is removed and SQ becomes a space.
                scriptStrArray(2) = Replace(Replace(Replace(scriptStrArray(2), RS, " "), DQ, ""), SQ, " ")
                scriptStrArray(3) = Replace(Replace(Replace(scriptStrArray(3), RS, " "), DQ, ""), SQ, " ")
                ' The split result is not read again in this branch. Save or save-as here is
                ' chosen only by calling a different page function.
                catScript = Split(itemLabel.Text, ":") 'extract itemID
                If sender.Name = "saveButton" Then
                    javaScript = "saveItem();"
                Else
                    javaScript = "saveAsItem();"
                End If
            Case "inputOptions"
                If Len(Trim(optionsRTF1.Text)) < 1 Then
                    MsgBox("Empty Option 1 detected. ")
                    Exit Sub
                End If
                ' Nine fields. Index 7 (postAction2) is decided below from the button and the item
                ' label.
                ReDim scriptStrArray(8), assignScriptArray(8), typeArray(8)
                typeArray(0) = "optionsText"
                typeArray(1) = "leadInText"
                typeArray(2) = "backInfo"
                typeArray(3) = "optionsPText"
                typeArray(4) = "leadInPText"
                typeArray(5) = "backInfoPText"
                typeArray(6) = "oTypeParameter"
                typeArray(7) = "postAction2"
                typeArray(8) = "noleadIn"
                scriptStrArray(0) = getTextCRTF(OptionsRTFs)
                scriptStrArray(1) = getTextCRTF(optionsQuestionrtf)
                scriptStrArray(2) = getTextCRTF(optionsBgrtf)
                scriptStrArray(3) = getText(OptionsRTFs)
                scriptStrArray(4) = optionsQuestionrtf.Text
                scriptStrArray(5) = optionsBgrtf.Text
                ' An Integer stored in a String array element is converted to text, so
                ' SelectedIndex 2 is sent as "8".
                scriptStrArray(6) = OptionsTypeParamCombo.SelectedIndex + 6
                scriptStrArray(8) = leadInCombo.SelectedIndex
                scriptStrArray(3) = Replace(Replace(Replace(scriptStrArray(3), RS, " "), DQ, ""), SQ, " ")
                scriptStrArray(4) = Replace(Replace(Replace(scriptStrArray(4), RS, " "), DQ, ""), SQ, " ")
                scriptStrArray(5) = Replace(Replace(Replace(scriptStrArray(5), RS, " "), DQ, ""), SQ, " ")
                ' The test runs on the cleaned text. An option set made only of RS or SQ
                ' characters becomes spaces, trims to empty and stops the save.
                If Len(Trim(scriptStrArray(3))) < 1 Then
                    MsgBox("Option set is empty.")
                    Exit Sub
                End If
                ' The label must contain a colon, because element 1 is read below. For example,
                ' "Item: 42" gives " 42", which is not blank and leads to update, while "Item:"
                ' gives an empty string and leads to insert.
                catScript = Split(itemLabel.Text, ":")
                ' Save-as always wins, even when the label already holds an ID.
                If sender.Name = "saveAsButton" Then 'if save as button clicked
                    scriptStrArray(7) = "saveAs"
                ElseIf Len(Trim(catScript(1))) > 0 Then
                    scriptStrArray(7) = "update"
                Else
                    scriptStrArray(7) = "insert"
                End If

                javaScript = "optionsForm.submitB.click();"
            Case "inputTemplate"
                If Len(Trim(templateRTF.Text)) < 1 Then
                    MsgBox("Empty template detected. ")
                    Exit Sub
                End If

                ' Five fields. Index 4 carries postAction2, chosen by the same button-then-label
                ' rule as the options page.
                ReDim scriptStrArray(4), assignScriptArray(4), typeArray(4)
                typeArray(0) = "quizTemplate"
                typeArray(1) = "tInternalComment"
                typeArray(2) = "quizTemplatePText"
                typeArray(3) = "backInfoPText"
                typeArray(4) = "postAction2"
                scriptStrArray(0) = getTextCRTF(templateRTF)
                scriptStrArray(1) = getTextCRTF(templateBGRTF)
                scriptStrArray(2) = templateRTF.Text
                scriptStrArray(3) = templateBGRTF.Text
                scriptStrArray(2) = Replace(Replace(Replace(scriptStrArray(2), RS, " "), DQ, ""), SQ, " ")
                scriptStrArray(3) = Replace(Replace(Replace(scriptStrArray(3), RS, " "), DQ, ""), SQ, " ")
                catScript = Split(itemLabel.Text, ":")
                If sender.Name = "saveAsButton" Then
                    scriptStrArray(4) = "saveAs"
                ElseIf Len(Trim(catScript(1))) > 0 Then
                    scriptStrArray(4) = "update"
                Else
                    scriptStrArray(4) = "insert"
                End If
                javaScript = "templateForm.submitB.click();"
            Case "markAssignments2"
                ReDim scriptStrArray(0), assignScriptArray(0), typeArray(0)
                ' The whole Rtf of the editor is passed through RTFCompress, not its plain text.
                scriptStrArray(0) = RTFCompress(studAnswerRTF.Rtf)
                typeArray(0) = "details"
                ' The loop near the end writes this element again, from the same ID and value with
                ' line breaks escaped.
                assignScriptArray(0) = String.Format("document.getElementById('{0}').value = '{1}';", typeArray(0), scriptStrArray(0))
                javaScript = "markForm.submitB.click();"
            Case "register"
                ReDim scriptStrArray(0), assignScriptArray(0), typeArray(0)
                scriptStrArray(0) = RTFCompress(pictureRTF.Rtf)
                typeArray(0) = "photo"
                assignScriptArray(0) = String.Format("document.getElementById('{0}').value = '{1}';", typeArray(0), scriptStrArray(0))
                javaScript = "applicationForm.submitB.click();"
            Case "inputItem"
                ' Eighteen fields, laid out as five getTextCRTF values, five cleaned plain texts,
                ' then parameters, IDs, answer data and the postAction2 mode.
                ReDim scriptStrArray(17), assignScriptArray(17), typeArray(17)
                ' These variables are not declared in this method, so they keep their values
                ' between clicks. Clearing them here stops an earlier answer from carrying over.
                correctAnswer = ""
                optionsAnswerPText = ""
                typeArray(0) = "scenarioText"
                typeArray(1) = "optionsText"
                typeArray(2) = "questionText"
                typeArray(3) = "feedBackText"
                typeArray(4) = "backInfoText"
                typeArray(5) = "scenarioPText"
                typeArray(6) = "optionsPText"
                typeArray(7) = "questionPText"
                typeArray(8) = "feedBackPText"
                typeArray(9) = "backInfoPText"
                typeArray(10) = "typeParameter"
                typeArray(11) = "oTypeParameter"
                typeArray(12) = "noleadIn"
                typeArray(13) = "scenarioID"
                typeArray(14) = "optionsID"
                typeArray(15) = "correctAnswer"
                typeArray(16) = "optionsAnswerPText"
                typeArray(17) = "postAction2"
                ' Segments are tested for "Item" first, then "Options", then "Scenario". A segment
                ' containing more than one keyword is read only by the first match. A non-numeric
                ' item ID becomes 0, which leads to insert. A missing or non-numeric options or
                ' scenario ID is sent as 0. Int truncates, so "12.7" gives 12.
                scenarioID = 0
                ' Resetting both IDs means a label with no Options or Scenario segment sends 0,
                ' not an ID left from an earlier item.
                optionsID = 0
                catScript = Split(itemLabel.Text, RS) 'extract itemID to decide save as(insert), save as(save as), or save(update)
                For _currentIndex2 = 0 To UBound(catScript)
                    If InStr(catScript(_currentIndex2), "Item") > 0 Then
                        extractArray = Split(catScript(_currentIndex2), ":")
                        extractArray(1) = Trim(extractArray(1))
                        If IsNumeric(extractArray(1)) Then
                            itemID = Int(extractArray(1))
                        Else
                            itemID = 0
                        End If
                    ElseIf InStr(catScript(_currentIndex2), "Options") > 0 Then
                        extractArray = Split(catScript(_currentIndex2), ":")
                        If IsNumeric(extractArray(1)) Then
                            optionsID = Int(extractArray(1))
                        End If
                    ElseIf InStr(catScript(_currentIndex2), "Scenario") > 0 Then
                        extractArray = Split(catScript(_currentIndex2), ":")
                        If IsNumeric(extractArray(1)) Then scenarioID = Int(extractArray(1))
                    End If
                Next
                ' These come from state outside this method. At this point correctAnswer is still
                ' the empty string from the reset above; index 15 is overwritten once the answer
                ' has been built.
                scriptStrArray(10) = typeParameter
                scriptStrArray(11) = oTypeParameter
                scriptStrArray(12) = noleadin
                scriptStrArray(13) = scenarioID
                scriptStrArray(14) = optionsID
                scriptStrArray(15) = correctAnswer
                ' An item ID above 0 means an existing record, so plain save updates it. Save-as
                ' always sends saveAs.
                If sender.Name = "saveAsButton" Then
                    scriptStrArray(17) = "saveAs"
                ElseIf itemID > 0 Then
                    scriptStrArray(17) = "update"
                Else
                    scriptStrArray(17) = "insert"
                End If
                javaScript = "bufferForm.submitB.click();"

                ' If genericTypeID matches none of these cases, no content is filled and
                ' correctAnswer stays empty, so the answer check below stops the save.
                Select Case genericTypeID
                    Case gAType, gAPickN, gXType, gKType, gAType6, gMXType
                        If Len(Trim(ATypeQuestionRTF.Text)) < 1 Then
                            MsgBox("Empty Question detected. ")
                            Exit Sub
                        End If

                        ' SelectedIndex is -1 when nothing in the list is selected.
                        If ATypeAnswerList.SelectedIndex < 0 Then
                            MsgBox("No answer detected. ")
                            Exit Sub
                        End If
                        If Len(Trim(ATypeOptionsRTF1.Text)) < 1 Then
                            MsgBox("Empty Option 1 detected. ")
                            Exit Sub
                        End If

                        scriptStrArray(0) = getTextCRTF(ATypeScenarioRTF)
                        scriptStrArray(1) = getTextCRTF(AtypeOptionsRTFs)
                        scriptStrArray(2) = getTextCRTF(ATypeQuestionRTF)
                        scriptStrArray(3) = getTextCRTF(ATypeFBRTF)
                        scriptStrArray(4) = getTextCRTF(ATypeBGRTF)
                        scriptStrArray(5) = ATypeScenarioRTF.Text
                        scriptStrArray(6) = getText(AtypeOptionsRTFs)
                        scriptStrArray(7) = ATypeQuestionRTF.Text
                        scriptStrArray(8) = ATypeFBRTF.Text
                        scriptStrArray(9) = ATypeBGRTF.Text
                        For _currentIndex2 = 5 To 9
                            scriptStrArray(_currentIndex2) = Replace(Replace(Replace(scriptStrArray(_currentIndex2), RS, " "), DQ, ""), SQ, " ")
                        Next
                        ' SelectedIndices are zero-based, so one is added. Selecting the first and
                        ' third entries gives correctAnswer "1 3". optionsAnswerPText gets the
                        ' text of option-collection elements 1 and 3, each with a leading space.
                        For _currentIndex2 = 0 To ATypeAnswerList.SelectedIndices.Count - 1
                            If Len(correctAnswer) > 0 Then correctAnswer &= " "
                            correctAnswer &= ATypeAnswerList.SelectedIndices(_currentIndex2) + 1
                            optionsAnswerPText &= " " & AtypeOptionsRTFs(ATypeAnswerList.SelectedIndices(_currentIndex2) + 1).Text
                        Next
                    Case gRType, gRPickN
                        If Len(Trim(RTypeQuestionRTF.Text)) < 1 Then
                            MsgBox("Empty Question detected. ")
                            Exit Sub
                        End If
                        If RtypeAnswerList.SelectedIndex < 0 Then
                            MsgBox("No answer detected. ")
                            Exit Sub
                        End If
                        If Len(Trim(RTypeOptionsRTF1.Text)) < 1 Then
                            MsgBox("Empty Option 1 detected. ")
                            Exit Sub
                        End If

                        scriptStrArray(0) = getTextCRTF(RTypeScenarioRTF)
                        scriptStrArray(1) = getTextCRTF(RtypeOptionsRTFs)
                        scriptStrArray(2) = getTextCRTF(RTypeQuestionRTF)
                        scriptStrArray(3) = getTextCRTF(RTypeFBRTF)
                        scriptStrArray(4) = getTextCRTF(RTypeBGRTF)
                        scriptStrArray(5) = RTypeScenarioRTF.Text
                        scriptStrArray(6) = getText(RtypeOptionsRTFs)
                        scriptStrArray(7) = RTypeQuestionRTF.Text
                        scriptStrArray(8) = RTypeFBRTF.Text
                        scriptStrArray(9) = RTypeBGRTF.Text
                        For _currentIndex2 = 5 To 9
                            scriptStrArray(_currentIndex2) = Replace(Replace(Replace(scriptStrArray(_currentIndex2), RS, " "), DQ, ""), SQ, " ")
                        Next
                        ' Same numbering as the A-type lists. The selected positions plus one give
                        ' both the answer numbers and the option elements whose text is collected.
                        For _currentIndex2 = 0 To RtypeAnswerList.SelectedIndices.Count - 1
                            If Len(correctAnswer) > 0 Then correctAnswer &= " "
                            correctAnswer &= RtypeAnswerList.SelectedIndices(_currentIndex2) + 1
                            optionsAnswerPText &= " " & RtypeOptionsRTFs(RtypeAnswerList.SelectedIndices(_currentIndex2) + 1).Text
                        Next
                    Case gEssay, gSNumeric
                        If Len(Trim(EssayQuestionRTF.Text)) < 1 Then
                            MsgBox("Empty Question detected. ")
                            Exit Sub
                        End If

                        If Len(Trim(EssayAnswerRTF.Text)) < 1 Then
                            MsgBox("No answer Question detected. ")
                            Exit Sub
                        End If

                        scriptStrArray(0) = getTextCRTF(EssayScenarioRTF)
                        scriptStrArray(1) = getTextCRTF(EssayAnswerRTF)
                        scriptStrArray(2) = getTextCRTF(EssayQuestionRTF)
                        scriptStrArray(3) = getTextCRTF(EssayFBRTF)
                        scriptStrArray(4) = getTextCRTF(EssayBGRTF)
                        scriptStrArray(5) = EssayScenarioRTF.Text
                        scriptStrArray(6) = EssayAnswerRTF.Text
                        scriptStrArray(7) = EssayQuestionRTF.Text
                        scriptStrArray(8) = EssayFBRTF.Text
                        scriptStrArray(9) = EssayBGRTF.Text
                        For _currentIndex2 = 5 To 9
                            scriptStrArray(_currentIndex2) = Replace(Replace(Replace(scriptStrArray(_currentIndex2), RS, " "), DQ, ""), SQ, " ")
                        Next
                        ' The answer text itself is the correct answer. For a numeric item it is
                        ' the range checked after the answer check.
                        correctAnswer = EssayAnswerRTF.Text
                        optionsAnswerPText = correctAnswer 'essay answer cannot be compressed, otherwise, keywork search does not work
                End Select

        End Select

        ' Every label not listed here, including inputItem, must provide an answer. Indexes 15 and
        ' 16 match correctAnswer and optionsAnswerPText in the inputItem layout.
        Select Case programLabel.Text
            Case "inputOptions", "inputScenario", "inputTemplate", "localSetOptions", "markAssignments2", "register", "Exam2Essay"
                'setting is fixed, there is no optionsAnswerPText
            Case Else
                'setting is flexible, you need to know the answer
                If Len(correctAnswer) = 0 Then
                    ' This also catches inputItem when the list selection produced nothing or the
                    ' item type matched no case.
                    MsgBox("No answer selected")
                    Exit Sub
                Else
                    scriptStrArray(15) = Replace(Replace(Replace(correctAnswer, RS, " "), DQ, ""), SQ, " ")
                    scriptStrArray(16) = Replace(Replace(Replace(optionsAnswerPText, RS, " "), DQ, ""), SQ, " ")
                End If
        End Select
        ' This depends only on genericTypeID, not on the page label. The answer is split
        ' case-insensitively on " to ", so "3.5 TO 7" gives "3.5" and "7". A single value with no
        ' " to " passes once it is numeric.
        If genericTypeID = gSNumeric Then
            catScript = Split(correctAnswer, " to ", -1, CompareMethod.Text)
            catScript(0) = Trim(catScript(0))
            If Not IsNumeric(catScript(0)) Then
                MsgBox("Not numeric input detected.")
                Exit Sub
            Else
                ' Only the first two parts are tested. Trimming first means spaces around either
                ' bound do not fail IsNumeric.
                If UBound(catScript) > 0 Then
                    catScript(1) = Trim(catScript(1))
                    If Not IsNumeric(catScript(1)) Then
                        MsgBox("Not numeric input detected. Correct formar: lower limit to upperlimit")
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' Each field gets one assignment built from its ID and value at the same index. A quoted
        ' script value cannot hold a raw line break, so line breaks go as \r and \n escapes.
        For _currentIndex2 = 0 To typeArray.Count - 1
            assignScriptArray(_currentIndex2) = String.Format("document.getElementById('{0}').value = '{1}';", typeArray(_currentIndex2), Replace(Replace(scriptStrArray(_currentIndex2), vbCr, "\r"), vbLf, "\n"))
        Next
        'post CRTF and question strings and their parameters
        'although the following code block can be accommodated under above code block, however,
        'executing document.getElementById().value= stirng won't generate Click_Event on Submit_Button; therefore, ExecuteScripAsysnc cannot be accompanied as a javascript
        For _currentIndex2 = 0 To typeArray.Count - 1
            ' Each assignment is awaited before the next one starts, so every field holds its
            ' value before the submit script below runs.
            Await WebView21.CoreWebView2.ExecuteScriptAsync(assignScriptArray(_currentIndex2))
        Next
        'click on submit button
        Await WebView21.CoreWebView2.ExecuteScriptAsync(javaScript)

    End Sub

End Class
