''' <summary>The messages that a page posts for option sets, templates, items, essays and photos.</summary>
Public Class MessageTests
    Private Shared Function Options(count As Integer) As String
        Return String.Join(RSx, {C("Intro")}.Concat(Enumerable.Range(1, count).Select(Function(i) C("Option " & i))).ToArray())
    End Function

    <Fact>
    Public Sub InputOptionsTakesTheCountFromSetUpAndShowsTheSet()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputOptions", "inputOptions#8#0#setUp",
                         "inputOptions#" & String.Join(GS, "Options ID: 5", Options(8), C("Which one?"), C("Background."), "8", "1") & "#0#displayOptions_JS")
                Assert.Equal("8 H", main.OptionsTypeParamCombo.Text)
                Assert.Equal("Options ID: 5", main.itemLabel.Text)
                Assert.Equal({"Intro", "Option 1", "Option 2", "Option 3", "Option 4", "Option 5", "Option 6", "Option 7", "Option 8"}, Texts(Boxes(main.optionsPanel)))
                Assert.Contains("Which one?", main.optionsQuestionrtf.Text)
                Assert.Contains("Background.", main.optionsBgrtf.Text)
                Assert.Equal(1, main.leadInCombo.SelectedIndex)
                ' On the inputOptions page the loaded set stays editable, unlike the same set
                ' shown on inputItem or searchOptions.
                Assert.False(main.optionsRTF1.ReadOnly)
                ' newOptions resets the page: the label loses its number and every option box is
                ' emptied.
                ShowPage(main, "inputOptions", "inputOptions###newOptions")
                Assert.Equal("Options ID:", main.itemLabel.Text)
                Assert.All(Boxes(main.optionsPanel), Sub(b) Assert.Equal("", b.Text))
            End Sub)
    End Sub

    <Fact>
    Public Sub SetOptionsOnInputItemAndSearchOptionsAreReadOnly()
        Run(Sub()
                Dim main = OpenMain()
                ' The same two messages are kept in one array so that the page can be loaded twice
                ' with identical input.
                Dim item = {"inputItem##1:1:3#setUp", "inputItem#" & String.Join(GS, "Options ID: 5", Options(6), C("Lead-in."), C(""), "6", "0") & "#0#setOptions"}
                ShowPage(main, "inputItem", item)
                ' setOptions moves the main window to the Options tab and shows the import
                ' control.
                Assert.Same(main.TabOptions, main.TabControl1.SelectedTab)
                Assert.True(main.importOptions.Visible)
                Assert.Equal("Options ID: 5", main.optionsLabel.Text)
                Assert.True(main.optionsRTF1.ReadOnly And main.optionsQuestionrtf.ReadOnly)
                ' five options for the item: the next page's cleanup fits the set's boxes to five
                main.ATypeParamCombo.SelectedIndex = 2
                ShowPage(main, "inputItem", item)
                ' The second load of the same messages must not record any message starting with
                ' "onwebmessage".
                Assert.DoesNotContain(Messages, Function(m) m.StartsWith("onwebmessage"))
                ' After the reload, the last option box must hold the sixth option's text.
                Assert.Equal("Option 6", Texts(Boxes(main.optionsPanel)).Last())
                ' searchOptions uses the same displayOptions_JS action as inputOptions, but the
                ' result must come out read-only, and the label must carry the new ID 6.
                ShowPage(main, "searchOptions", "searchOptions#" & String.Join(GS, "Options ID: 6", Options(6), C("Lead-in."), C(""), "6", "1") & "#0#displayOptions_JS")
                Assert.Equal("Options ID: 6", main.itemLabel.Text)
                Assert.True(main.optionsRTF1.ReadOnly And main.optionsQuestionrtf.ReadOnly)
            End Sub)
    End Sub

    <Fact>
    Public Sub DisplayTemplateShowsImportOnInputPagesOnly()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputItem", "inputItem##1:1:3#setUp", "inputItem#" & String.Join(GS, "3", C("Which is right?"), C("Lead-in.")) & "#0#displayTemplate_JS")
                Assert.Equal("Template ID: 3", main.templateLabel.Text)
                Assert.Contains("Which is right?", main.templateRTF.Text)
                Assert.Same(main.TabTemplate, main.TabControl1.SelectedTab)
                Assert.True(main.importTemplateButton.Visible)
                ' The same display action on searchTemplate must hide the import button that
                ' inputItem showed.
                ShowPage(main, "searchTemplate", "searchTemplate#" & String.Join(GS, "4", C("Other."), C("")) & "#0#displayTemplate_JS")
                Assert.False(main.importTemplateButton.Visible)
                ' newTemplate arrives after the display message and must blank the item label, the
                ' template label and the template text.
                ShowPage(main, "inputTemplate", "inputTemplate#" & String.Join(GS, "4", C("Other."), C("")) & "#0#displayTemplate_JS", "inputTemplate###newTemplate")
                Assert.Equal({"Template ID:", "Template:", ""}, {main.itemLabel.Text, main.templateLabel.Text, main.templateRTF.Text})
            End Sub)
    End Sub

    ''' <summary>
    ''' setUp is colon-separated, and in every row its last number equals the expected option count.
    ''' Rows 1:1:4, 0:0:2 and 2:2:5 use single selection. Row 8:8:7 uses MultiSimple selection. Row
    ''' 4:4:6 switches to the RType tabs, and rows 6:6:0 and 9:9:0 use the essay tabs. The bare "0"
    ''' row expects the same layout as 0:0:2.
    ''' </summary>
    <Theory>
    <InlineData("1:1:4", "TabATypeA,TabATypeB", 4, "A,B,C,D", "One")>
    <InlineData("0:0:2", "TabATypeA,TabATypeB", 2, "A,B", "One")>
    <InlineData("2:2:5", "TabATypeA,TabATypeB", 5, "A,B,C,D,E", "One")>
    <InlineData("8:8:7", "TabATypeA,TabATypeB", 7, "A,B,C,D,E,F,G", "MultiSimple")>
    <InlineData("4:4:6", "TabRTypeA,TabRTypeB", 6, "A,B,C,D,E,F", "One")>
    <InlineData("6:6:0", "TabEssayA,TabEssayB", 0, "", "")>
    <InlineData("9:9:0", "TabEssayA,TabEssayB", 0, "", "")>
    <InlineData("0", "TabATypeA,TabATypeB", 2, "A,B", "One")>
    Public Sub SetUpOnInputItemLaysOutEachItemType(setUp As String, tabNames As String, options As Integer, letters As String, selection As String)
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputItem", "inputItem##" & setUp & "#setUp")
                Assert.Equal(tabNames, Tabs(main))
                ' Essay layouts have no answer list or option boxes, so those rows stop after the
                ' tab check.
                If options = 0 Then Return
                Dim rType = tabNames.Contains("RType")
                Dim list = If(rType, main.RtypeAnswerList, main.ATypeAnswerList)
                Assert.Equal(letters, String.Join(",", list.Items.Cast(Of Object)))
                Assert.Equal(selection, list.SelectionMode.ToString())
                ' There is one more box than options because of the intro box. For 1:1:4 that
                ' means four letters, A to D, and five boxes.
                Assert.Equal(options + 1, Boxes(If(rType, main.RtypeOptionsPanel, main.ATypeOptionsPanel)).Length)
                ' The two-option layout comes prefilled with True and False.
                If setUp = "0:0:2" Then Assert.Equal({"True", "False"}, {main.ATypeOptionsRTF1.Text, main.ATypeOptionsRTF2.Text})
                ' Index 5 is the fifth option, since index 0 is the intro box; the 2:2:5 layout
                ' prefills it.
                If setUp = "2:2:5" Then Assert.Equal("All 4 are correct", Boxes(main.ATypeOptionsPanel)(5).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub LoadItemFillsAnATypeItemWithItsScenarioAndOptionSet()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputItem", "inputItem##1:1:4#setUp",
                         "inputItem#" & String.Join(GS, "1", "1", "4", "Item ID: 42", "7", "5", C("Tom has apples."), C("How many?"), "1", Options(4), C("Background."), C("Feedback."), "3") & "#0#loadItem")
                Assert.Equal({"Item ID: 42", " Scenario ID: 7", " OptionsID:5"}, main.itemLabel.Text.Split(ChrW(30)))
                Assert.Contains("Tom has apples.", main.ATypeScenarioRTF.Text)
                Assert.True(main.ATypeScenarioRTF.ReadOnly And main.ATypeQuestionRTF.ReadOnly And main.ATypeOptionsRTF1.ReadOnly)
                Assert.Equal({"Intro", "Option 1", "Option 2", "Option 3", "Option 4"}, Texts(Boxes(main.ATypeOptionsPanel)))
                Assert.Contains("Background.", main.ATypeBGRTF.Text)
                Assert.Contains("Feedback.", main.ATypeFBRTF.Text)
                Assert.Equal("C", main.ATypeAnswerList.SelectedItem)
                Assert.True(main.saveAsButton.Enabled)
                ' newItem clears the loaded item, makes the scenario box editable again and leaves
                ' no answer selected.
                ShowPage(main, "inputItem", "inputItem###newItem")
                Assert.Equal({"Item ID:", "", ""}, {main.itemLabel.Text, main.ATypeQuestionRTF.Text, main.ATypeOptionsRTF1.Text})
                Assert.False(main.ATypeScenarioRTF.ReadOnly)
                Assert.Equal(-1, main.ATypeAnswerList.SelectedIndex)
            End Sub)
    End Sub

    <Fact>
    Public Sub LoadItemFillsAnRTypeItem()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputItem", "inputItem##4:4:6#setUp",
                         "inputItem#" & String.Join(GS, "4", "4", "6", "Item ID: 43", "0", "5", C(""), C("Pick one."), "0", Options(6), C(""), C(""), "2") & "#0#loadItem")
                Assert.Equal({"Item ID: 43", " OptionsID:5"}, main.itemLabel.Text.Split(ChrW(30)))
                Assert.Equal("Options ID: 5", main.RTypeOptionsLabel.Text)
                Assert.Equal({"Intro", "Option 1", "Option 2", "Option 3", "Option 4", "Option 5", "Option 6"}, Texts(Boxes(main.RtypeOptionsPanel)))
                Assert.True(main.RTypeQuestionRTF.ReadOnly And main.RTypeOptionsRTF1.ReadOnly)
                Assert.Equal("B", main.RtypeAnswerList.SelectedItem)
            End Sub)
    End Sub

    <Fact>
    Public Sub LoadItemFillsAnEssayItem()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputItem", "inputItem##6:6:0#setUp",
                         "inputItem#" & String.Join(GS, "6", "6", "0", "Item ID: 44", "0", "0", C("A passage."), C("Discuss."), "", String.Join(RSx, C("Model answer."), C("unused")), C("Bg."), C("Fb."), "") & "#0#loadItem")
                Assert.Contains("A passage.", main.EssayScenarioRTF.Text)
                Assert.Contains("Discuss.", main.EssayQuestionRTF.Text)
                Assert.Contains("Model answer.", main.EssayAnswerRTF.Text)
                Assert.Contains("Bg.", main.EssayBGRTF.Text)
                Assert.Contains("Fb.", main.EssayFBRTF.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SetItemIdAndCleanUp()
        Run(Sub()
                Dim main = OpenMain()
                ' The data holds "&nbsp;", while the label is expected to read "Scenario ID: 8".
                ShowPage(main, "inputScenario", "inputScenario#Scenario ID:&nbsp;8#0#setItemID")
                Assert.Equal("Scenario ID: 8", main.itemLabel.Text)
                Assert.True(main.saveAsButton.Enabled)
                main.scenarioRTF.Text = "typed"
                ' cleanUp must restore the bare "Item ID:" label and clear the text typed into the
                ' scenario box.
                ShowPage(main, "inputScenario", "inputScenario###cleanUp")
                Assert.Equal({"Item ID:", ""}, {main.itemLabel.Text, main.scenarioRTF.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub EssayExamKeepsEachAnswerAndShowsTheNextQuestion()
        Run(Sub()
                Dim main = OpenMain()
                ' Builds a displayEssay4 message for question n. Its last field is the answer that
                ' the page already holds for that question, where "0" stands for none.
                Dim q = Function(n As Integer, answer As String) "Exam2Essay#" & String.Join(GS, n.ToString(), C(""), C("Question " & n), C(""), "6", answer) & "#0#displayEssay4"
                ' Scripts collects the scripts sent to the page while the given action runs, in
                ' order.
                Dim sent = Scripts(Sub() ShowPage(main, "Exam2Essay", "Exam2Essay#3#0#setUp", q(1, "0")))
                Assert.Equal({"Question #:1", ""}, {main.itemLabel.Text, main.studAnswerRTF.Text})
                Assert.Contains("Question 1", main.itemRtf.Text)
                Assert.Equal({"document.getElementById('newData').value = '1';"}, sent)
                main.studAnswerRTF.Text = "My first answer"
                ' Moving to question 2 stores the text typed for question 1 and shows the answer
                ' the page kept for question 2.
                sent = Scripts(Sub() Post(main, q(2, C("Kept answer"))))
                Assert.Equal("Question #:2", main.itemLabel.Text)
                Assert.Contains("Kept answer", main.studAnswerRTF.Text)
                Assert.Contains("My first answer", RTFDecompress(essayAnswers(1)))
                ' 15 is the length of "My first answer".
                Assert.Equal(15, essayAnswerLengths(1))
                ' The length list has four slots for a three-question exam, with slot 0 first.
                ' After question 1 it reads 0,15,0,0.
                Assert.Equal("document.getElementById('answerLengthStr').value = '0,15,0,0';", sent(1))
                ' The first script sent is not checked here; only the order from the third script
                ' on is fixed.
                Assert.Equal({"document.getElementById('newData').value = '0';", "bufferForm.updateB.click();", "document.getElementById('newData').value = '1';"}, sent.Skip(2))
                main.studAnswerRTF.Text = "Second"
                sent = Scripts(Sub()
                                   Post(main, "Exam2Essay###uploadEA")
                                   Post(main, "Exam2Essay###displayEssay")
                               End Sub)
                ' Uploading and then displaying sends eight scripts. In sent(5), the six-character
                ' answer "Second" fills slot 2, giving 0,15,6,0.
                Assert.Equal(8, sent.Length)
                Assert.Equal("document.getElementById('answerLengthStr').value = '0,15,6,0';", sent(5))
            End Sub)
    End Sub

    <Fact>
    Public Sub ReviewNoTurningBackInBothModes()
        Run(Sub()
                Dim main = OpenMain()
                ' Mode "0" carries plain summary lines. The expected text shows each line after
                ' the header, separated by real CRLF breaks.
                ShowPage(main, "Exam2Essay", "0#Q1: rivers\r\nQ2: hills\n#0#reviewNTB")
                Assert.Same(main.TabReview, main.TabControl1.SelectedTab)
                Assert.Equal("Summary of previous answers for 'No Turning Back' " & vbCrLf & "Q1: rivers" & vbCrLf & "Q2: hills", main.reviewText.Text)
                ' setUp with 3 comes first, and then the three stored answers are filled in at
                ' indexes 1 to 3.
                ShowPage(main, "Exam2Essay", "Exam2Essay#3#0#setUp")
                essayAnswers(1) = RTFCompress("{\rtf1 first\par}")
                essayAnswers(2) = RTFCompress("{\rtf1 second\par}")
                essayAnswers(3) = RTFCompress("{\rtf1 third\par}")
                ' Mode "1" carries RSx-separated questions, and each one must be followed by "Your
                ' answer:" and the stored answer with the same index.
                ShowPage(main, "Exam2Essay", "1#Q1" & RSx & "Q2" & RSx & "Q3#0#reviewNTB")
                ' The Replace calls even out line-break runs, so these checks do not depend on the
                ' exact breaks between a question and its answer.
                Assert.Contains("Q1Your answer: first", main.reviewText.Text.Replace(vbLf, ""))
                Assert.Contains("Q2" & vbCrLf & "Your answer: second", main.reviewText.Text.Replace(vbLf & vbCrLf, vbCrLf))
                Assert.Contains("Q3" & vbCrLf & "Your answer: third", main.reviewText.Text.Replace(vbLf & vbCrLf, vbCrLf))
            End Sub)
    End Sub

    <Fact>
    Public Sub ReadOnlyAssignmentCommentPhotoAndTest()
        Run(Sub()
                Dim main = OpenMain()
                ' The comment fills the student answer box, and the second message, with "True",
                ' then locks that box.
                ShowPage(main, "seeAssignmentMark", "markAssignments2#" & C("Well done.") & "#0#assignmentComment", "studAnswerRTF##True#readOnly")
                Assert.Contains("Well done.", main.studAnswerRTF.Text)
                Assert.True(main.studAnswerRTF.ReadOnly)
                ShowPage(main, "register", "register#" & C("[photo]") & "#0#setPhoto")
                Assert.Contains("[photo]", main.pictureRTF.Text)
                ' Unlike the other payloads, the test action is given RTFCompress output directly.
                ShowPage(main, "searchByID", "x#" & RTFCompress("{\rtf1 test text\par}") & "#0#test")
                Assert.Contains("test text", main.itemRtf.Text)
            End Sub)
    End Sub
End Class
