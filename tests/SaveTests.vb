Imports System.Text.RegularExpressions

''' <summary>Save, Save As and the uploads: the fields that reach the page's form, then the click.</summary>
Public Class SaveTests
    ''' <summary>Each field's id and value, in order; the last script is the click.</summary>
    Private Shared Function Fields(sent As String()) As Dictionary(Of String, String)
        ' Keeps only the lines that set an element's value, as id to value; the click line fails
        ' the pattern and drops out. ToDictionary throws on a repeated id, so a field set twice
        ' fails the test.
        Return sent.Select(Function(l) Regex.Match(l, "^document\.getElementById\('(\w+)'\)\.value = '(.*)';$")).Where(Function(m) m.Success).
            ToDictionary(Function(m) m.Groups(1).Value, Function(m) m.Groups(2).Value)
    End Function

    Private Shared Function Save(main As Form1, Optional asNew As Boolean = False) As String()
        Dim button = If(asNew, main.saveAsButton, main.saveButton)
        ' An empty result means the save was refused before any script was sent.
        Return Scripts(Sub() button.PerformClick())
    End Function

    <Fact>
    Public Sub SaveBeforeAnyPageIsOpenIsRefused()
        Run(Sub()
                Dim main = OpenMain()
                ' PerformClick does nothing on a hidden button, so Save is shown by hand. No page
                ' has been navigated to, so the web view has no core yet.
                main.saveButton.Visible = True
                Assert.Empty(Save(main))
                Assert.Equal("WebView2 Is Not yet initialized.", Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub ScenarioSendsCompressedAndPlainText()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputScenario", "inputScenario#" & String.Join(GS, C("x"), C(""), "Scenario ID: 7", "") & "#0#displayScenario")
                ' Tests the quotes in the plain field: the apostrophe is expected as a space and
                ' the double quotes dropped, giving "It s a big farm".
                main.scenarioRTF.Text = "It's a ""big"" farm"
                main.scenariobgRTF.Text = "Notes"
                Dim sent = Save(main)
                Dim f = Fields(sent)
                ' Key order follows the order the scripts set the fields in.
                Assert.Equal({"compressedText", "compressedBackInfo", "plainText", "plainBackInfo"}, f.Keys)
                Assert.Equal("It s a big farm", f("plainText"))
                Assert.Equal("Notes", f("plainBackInfo"))
                Assert.Contains("big", RTFDecompress(f("compressedText")))
                ' Save and Save As call the page's script functions instead of clicking a form
                ' button.
                Assert.Equal("saveItem();", sent.Last())
                Assert.Equal("saveAsItem();", Save(main, True).Last())
                ' Text that is only whitespace counts as an empty scenario.
                main.scenarioRTF.Text = " "
                Assert.Empty(Save(main))
                Assert.Equal("Empty Scenario detected. ", Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub OptionSetSendsItsFieldsAndTheAction()
        Run(Sub()
                Dim main = OpenMain()
                ' The setUp data 6 comes back as oTypeParameter. newOptions starts a set with no
                ' ID, so postAction2 is expected to be insert.
                ShowPage(main, "inputOptions", "inputOptions#6#0#setUp", "inputOptions###newOptions")
                main.optionsRTF1.Text = "Red"
                main.optionsRTF2.Text = "Blue"
                main.optionsQuestionrtf.Text = "Which colour?"
                main.leadInCombo.SelectedIndex = 1
                Dim sent = Save(main)
                Dim f = Fields(sent)
                ' The compressed parts are joined by ChrW(30); seven parts are expected, with
                ' option 1 at index 1.
                Dim parts = f("optionsText").Split(ChrW(30))
                Assert.Equal(7, parts.Length)
                Assert.Contains("Red", RTFDecompress(parts(1)))
                ' Each of the six option texts follows a space: " Red" and " Blue", then four
                ' empty boxes each adding one space.
                Assert.Equal(" Red Blue    ", f("optionsPText"))
                ' noleadIn carries the combo's selected index as text.
                Assert.Equal({"Which colour?", "6", "1", "insert"}, {f("leadInPText"), f("oTypeParameter"), f("noleadIn"), f("postAction2")})
                Assert.Equal("optionsForm.submitB.click();", sent.Last())
                ' Giving the set an ID after navigation turns Save into update and Save As into
                ' saveAs.
                Post(main, "inputOptions#Options ID: 5#0#setItemID")
                Assert.Equal("update", Fields(Save(main))("postAction2"))
                Assert.Equal("saveAs", Fields(Save(main, True))("postAction2"))
                main.optionsRTF1.Text = """"
                main.optionsRTF2.Text = ""
                ' A box holding only a double quote passes the per-option check. The whole set is
                ' expected to count as empty, since quotes are dropped from the text.
                Assert.Empty(Save(main))
                Assert.Equal("Option set is empty.", Messages.Last())
                main.optionsRTF1.Text = ""
                Assert.Empty(Save(main))
                Assert.Equal("Empty Option 1 detected. ", Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub TemplateSendsItsFieldsAndTheAction()
        Run(Sub()
                Dim main = OpenMain()
                ' The data is the 3, the old template and an empty background. After editing, Save
                ' is expected to send insert.
                ShowPage(main, "inputTemplate", "inputTemplate#" & String.Join(GS, "3", C("Old"), C("")) & "#0#displayTemplate_JS")
                main.templateRTF.Text = "Which is ""right""?"
                main.templateBGRTF.Text = "Lead-in"
                Dim sent = Save(main)
                Dim f = Fields(sent)
                Assert.Equal({"quizTemplate", "tInternalComment", "quizTemplatePText", "backInfoPText", "postAction2"}, f.Keys)
                Assert.Equal({"Which is right?", "Lead-in", "insert"}, {f("quizTemplatePText"), f("backInfoPText"), f("postAction2")})
                Assert.Equal("templateForm.submitB.click();", sent.Last())
                Assert.Equal("saveAs", Fields(Save(main, True))("postAction2"))
                main.templateRTF.Text = ""
                Assert.Empty(Save(main))
                Assert.Equal("Empty template detected. ", Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub ATypeItemSendsItsPartsIdsAndAnswer()
        Run(Sub()
                Dim main = OpenMain()
                ' The setItemID label joins the item, scenario and option-set IDs with ChrW(30).
                ' Those IDs are expected back as scenarioID, optionsID and update.
                ShowPage(main, "inputItem", "inputItem##1:1:3#setUp", "inputItem#Item ID: 42" & ChrW(30) & " Scenario ID: 7" & ChrW(30) & " OptionsID:5#0#setItemID")
                main.ATypeQuestionRTF.Text = "How many?"
                main.ATypeOptionsRTF1.Text = "three"
                main.ATypeOptionsRTF2.Text = "four"
                main.ATypeAnswerList.SelectedIndex = 1
                Dim sent = Save(main)
                Dim f = Fields(sent)
                Assert.Equal(18, f.Count)
                ' typeParameter 3 is the last number of the 1:1:3 setUp. correctAnswer is the
                ' selected index plus one (1 gives 2), and the chosen option's text follows a
                ' space.
                Assert.Equal({"How many?", "3", "7", "5", "2", " four", "update"}, {f("questionPText"), f("typeParameter"), f("scenarioID"), f("optionsID"), f("correctAnswer"), f("optionsAnswerPText"), f("postAction2")})
                Assert.Contains("How many?", RTFDecompress(f("questionText")))
                Assert.Equal("bufferForm.submitB.click();", sent.Last())
                Assert.Equal("saveAs", Fields(Save(main, True))("postAction2"))
                ' a new item: its label has no scenario or option set, and no ID
                Post(main, "inputItem###newItem")
                main.ATypeQuestionRTF.Text = "Which?"
                main.ATypeOptionsRTF1.Text = "one"
                main.ATypeAnswerList.SelectedIndex = 0
                f = Fields(Save(main))
                ' Without those IDs in the label, scenarioID and optionsID are expected as 0.
                Assert.Equal({"Which?", "0", "0", "insert"}, {f("questionPText"), f("scenarioID"), f("optionsID"), f("postAction2")})
            End Sub)
    End Sub

    <Fact>
    Public Sub PickNItemSendsEachSelectedAnswer()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputItem", "inputItem##8:8:5#setUp")
                main.ATypeQuestionRTF.Text = "Pick two."
                ' Boxes are ordered by Top. The topmost is left alone, and the next five take o1
                ' to o5.
                Dim boxes = main.ATypeOptionsPanel.Controls.OfType(Of RichTextBox).OrderBy(Function(b) b.Top).ToArray()
                For i = 1 To 5
                    boxes(i).Text = "o" & i
                Next
                main.ATypeAnswerList.SetSelected(0, True)
                main.ATypeAnswerList.SetSelected(2, True)
                Dim f = Fields(Save(main))
                ' Indices 0 and 2 are expected as answers "1 3" and texts " o1 o3".
                Assert.Equal({"1 3", " o1 o3", "insert"}, {f("correctAnswer"), f("optionsAnswerPText"), f("postAction2")})
            End Sub)
    End Sub

    <Fact>
    Public Sub RTypeItemSendsItsAnswer()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputItem", "inputItem##4:4:5#setUp")
                main.RTypeQuestionRTF.Text = "Match it."
                main.RTypeOptionsRTF1.Text = "first"
                main.RTypeOptionsRTF4.Text = "fourth"
                main.RtypeAnswerList.SelectedIndex = 3
                Dim f = Fields(Save(main))
                ' Index 3 is expected as answer 4, and 5 is the last number of the 4:4:5 setUp.
                Assert.Equal({"Match it.", "4", " fourth", "5"}, {f("questionPText"), f("correctAnswer"), f("optionsAnswerPText"), f("typeParameter")})
            End Sub)
    End Sub

    ''' <summary>
    ''' Each row gives a setUp, the typed answer and the refusal message expected, or "" when the
    ''' save should go through. 9:9:0 takes a number or "low to high".
    ''' </summary>
    <Theory>
    <InlineData("6:6:0", "Rivers shape valleys.", "")>
    <InlineData("6:6:0", "It's wet.", "")>
    <InlineData("9:9:0", "3.5 to 4", "")>
    <InlineData("9:9:0", "7", "")>
    <InlineData("9:9:0", "abc", "Not numeric input detected.")>
    <InlineData("9:9:0", "3 to x", "Not numeric input detected. Correct formar: lower limit to upperlimit")>
    Public Sub EssayAndNumericItemsSendTheTypedAnswer(setUp As String, answer As String, refusal As String)
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputItem", "inputItem##" & setUp & "#setUp")
                main.EssayQuestionRTF.Text = "Explain."
                main.EssayAnswerRTF.Text = answer
                Dim sent = Save(main)
                If refusal <> "" Then
                    Assert.Empty(sent)
                    Assert.Equal(refusal, Messages.Last())
                Else
                    Dim f = Fields(sent)
                    Dim plain = answer.Replace("'", " ") ' an apostrophe would end the script's quoted value
                    ' The essay answer is expected as the same plain text in three fields.
                    Assert.Equal({plain, plain, plain, "Explain."}, {f("correctAnswer"), f("optionsAnswerPText"), f("optionsPText"), f("questionPText")})
                End If
            End Sub)
    End Sub

    <Fact>
    Public Sub ItemsWithAMissingPartAreRefused()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputItem", "inputItem##1:1:3#setUp")
                Assert.Empty(Save(main))
                main.ATypeQuestionRTF.Text = "Q"
                Assert.Empty(Save(main))
                main.ATypeAnswerList.SelectedIndex = 0
                Assert.Empty(Save(main))
                ShowPage(main, "inputItem", "inputItem##10:10:3#setUp")
                ' Shown by hand so that PerformClick reaches the handler.
                main.saveButton.Visible = True
                Assert.Empty(Save(main))
                ' The checks run in order: question, then answer, then option 1. The last save,
                ' with the 10:10:3 setUp, expects a separate "No answer selected".
                Assert.Equal({"Empty Question detected. ", "No answer detected. ", "Empty Option 1 detected. ", "No answer selected"}, Messages.Skip(Messages.Count - 4))
            End Sub)
    End Sub

    <Fact>
    Public Sub CommentAndPhotoAreSent()
        Run(Sub()
                Dim main = OpenMain()
                ' These pages post nothing; each is expected to send its box compressed and to
                ' click its own form.
                ShowPage(main, "markAssignments2")
                main.studAnswerRTF.Text = "Good work."
                Dim sent = Save(main)
                Assert.Contains("Good work.", RTFDecompress(Fields(sent)("details")))
                Assert.Equal("markForm.submitB.click();", sent.Last())
                ShowPage(main, "register")
                main.pictureRTF.Text = "[photo]"
                sent = Save(main)
                Assert.Contains("[photo]", RTFDecompress(Fields(sent)("photo")))
                Assert.Equal("applicationForm.submitB.click();", sent.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub EssayAnswerUploadSendsAllAnswersSoFar()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "Exam2Essay", "Exam2Essay#2#0#setUp", "Exam2Essay#" & String.Join(GS, "2", C(""), C("Q2"), C(""), "6", "0") & "#0#displayEssay4")
                ' Slot 1 is filled by hand as if question 1 had been answered before, 4 characters
                ' long.
                essayAnswers(1) = "A1"
                essayAnswerLengths(1) = 4
                ' The surrounding spaces are expected to be trimmed, so "Answer two" gives the
                ' length 10.
                main.studAnswerRTF.Text = " Answer two "
                main.TabControl1.SelectedTab = main.TabEssayAnswer
                Dim sent = Scripts(Sub() main.uploadAnswerButton.PerformClick())
                Dim f = Fields(sent)
                ' Slots are joined by commas; slot 0 is empty, hence the leading comma.
                Assert.Equal(",A1," & essayAnswers(2), f("answerStr"))
                Assert.Contains("Answer two", RTFDecompress(essayAnswers(2)))
                Assert.Equal({"0,4,10", "0"}, {f("answerLengthStr"), f("newData")})
                Assert.Equal("bufferForm.updateB.click();", sent.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub EssayExamAfterAnotherPageHasASlotForEachQuestion()
        Run(Sub()
                Dim main = OpenMain()
                ' A page posting passToWeb before the exam checks that the slots are sized by the
                ' new setUp. Three questions give four lengths, and only slot 3 holds "Third", of
                ' length 5.
                ShowPage(main, "searchByID", "searchByID#2#0#passToWeb")
                ShowPage(main, "Exam2Essay", "Exam2Essay#3#0#setUp", "Exam2Essay#" & String.Join(GS, "3", C(""), C("Q3"), C(""), "6", "0") & "#0#displayEssay4")
                main.studAnswerRTF.Text = "Third"
                main.TabControl1.SelectedTab = main.TabEssayAnswer
                Dim f = Fields(Scripts(Sub() main.uploadAnswerButton.PerformClick()))
                Assert.Equal({"Question #:3", "0,0,0,5"}, {main.itemLabel.Text, f("answerLengthStr")})
            End Sub)
    End Sub
End Class
