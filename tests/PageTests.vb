''' <summary>GoTo on a page, the page's name picking the tabs and its messages filling the window.</summary>
Public Class PageTests
    ''' <summary>
    ''' Posts one displayScenario message and expects each of its parts in its own box, the ID text
    ''' in the label, and Save As enabled.
    ''' </summary>
    <Fact>
    Public Sub GoToShowsThePageAndItsMessageFillsTheBoxes()
        Run(Sub()
                Dim main = OpenMain()
                ' The message has four #-separated fields: the page name, the data, a 0 and the
                ' action. The data joins with GS escapes the compressed scenario, the compressed
                ' background, the label text and an empty last part.
                ShowPage(main, "inputScenario", "inputScenario#" & String.Join(GS, C("Sheep in a field."), C("Counting unit."), "Scenario ID: 7", "") & "#0#displayScenario")
                Assert.Equal("inputScenario", main.programLabel.Text)
                ' inputScenario is expected to get two tabs;
                ' SeeAllScenarioJoinsTheLinkedScenariosWithTheCurrentOne shows the second one
                ' taking the linked scenarios.
                Assert.Equal("TabScenario,TabScenarioB", Tabs(main))
                Assert.Contains("Sheep in a field.", main.scenarioRTF.Text)
                Assert.Contains("Counting unit.", main.scenariobgRTF.Text)
                Assert.Equal("Scenario ID: 7", main.itemLabel.Text)
                ' With a scenario ID on show, Save As is expected to be enabled;
                ' NewScenarioEmptiesTheScenario expects it disabled once the scenario is emptied.
                Assert.True(main.saveAsButton.Enabled)
            End Sub)
    End Sub

    ''' <summary>
    ''' Each row pairs a page name with the comma-joined tab names expected. The somethingElse row,
    ''' matching none of the other names, expects the fallback TabItem.
    ''' </summary>
    <Theory>
    <InlineData("searchByID", "TabItem")>
    <InlineData("inputScenario", "TabScenario,TabScenarioB")>
    <InlineData("searchScenario", "TabScenario")>
    <InlineData("inputOptions", "TabOptions")>
    <InlineData("searchOptions", "TabOptions")>
    <InlineData("inputTemplate", "TabTemplate")>
    <InlineData("searchTemplate", "TabTemplate")>
    <InlineData("register", "TabPicture")>
    <InlineData("markAssignments2", "TabEssayAnswer")>
    <InlineData("seeAssignmentMark", "TabEssayAnswer")>
    <InlineData("Exam2Essay", "TabItem,TabEssayAnswer")>
    <InlineData("somethingElse", "TabItem")>
    Public Sub PageNamePicksTheTabs(page As String, tabNames As String)
        Run(Sub()
                Dim main = OpenMain()
                ' Every row starts from the TabTemplate set, so each row checks the change that
                ' its own page name makes from that set.
                ShowPage(main, "inputTemplate")
                ShowPage(main, page)
                Assert.Equal(tabNames, Tabs(main))
                ' The label is expected to carry the page name even for a name that picks no
                ' special tabs.
                Assert.Equal(page, main.programLabel.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ServerAndLocalNamesAndInputItemWithoutSetUpKeepTheTabs()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputTemplate")
                ' These names are expected to leave the previous page's tabs alone. inputItem does
                ' so here only because no setUp message is posted; with one, it shows the A-type
                ' tabs.
                For Each page In {"serverLoadItem", "localGetTheScenario", "inputItem"}
                    ShowPage(main, page)
                    Assert.Equal("TabTemplate", Tabs(main))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub OptionsPageOpenedAgainKeepsSaveShown()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputOptions", "inputOptions#6#0#setUp")
                ' The same setUp is posted on two openings in a row, to check that the second
                ' opening does not hide Save again.
                ShowPage(main, "inputOptions", "inputOptions#6#0#setUp")
                ' Save and the edit panel are expected to be shown, and Save As shown but
                ' disabled, since no ID has been set.
                Assert.Equal({True, True, False, True}, {main.saveButton.Visible, main.saveAsButton.Visible, main.saveAsButton.Enabled, main.editPanel.Visible})
            End Sub)
    End Sub

    <Fact>
    Public Sub ListTestDropsTheEssayAnswers()
        Run(Sub()
                Dim main = OpenMain()
                ' A setUp for 3 questions is expected to give essayAnswers 4 slots. The upload
                ' tests show slot 0 staying empty, so each question number indexes its own slot.
                ShowPage(main, "Exam2Essay", "Exam2Essay#3#0#setUp")
                Assert.Equal(4, essayAnswers.Length)
                ShowPage(main, "listTest")
                ' Moving to listTest is expected to set the answer slots back to Nothing.
                Assert.Null(essayAnswers)
            End Sub)
    End Sub

    <Fact>
    Public Sub DisplayItem8ShowsThePreviewWithLetteredOptionsAndAnswer()
        Run(Sub()
                Dim main = OpenMain()
                ' The displayItem8 data joins the ID, the scenario, the question, the options
                ' (lead-in first, then each option, joined by RSx), a 1, the answer numbers "1 3",
                ' the label text and an empty last part.
                ShowPage(main, "searchByID", "searchByID#" & String.Join(GS, "42", C("Tom has two apples."), C("How many now?"), String.Join(RSx, C("Choose one:"), C("three"), C("four"), C("five")), "1", "1 3", "ItemID: 42", "") & "#0#displayItem8")
                Dim text = main.itemRtf.Text
                ' The label is expected to read "Item ID:42", not the posted "ItemID: 42" text.
                Assert.Equal("Item ID:42", main.itemLabel.Text)
                ' Options take letters by position, so answer "1 3" is expected to print as "A C".
                For Each part In {"Tom has two apples.", "How many now?", "Choose one:", "A. three", "B. four", "C. five", "Answer: A C"}
                    Assert.Contains(part, text)
                Next
                ' Checks the order of the preview: scenario, then question, then options.
                Assert.True(text.IndexOf("Tom has") < text.IndexOf("How many") And text.IndexOf("How many") < text.IndexOf("A. three"))
                ' a part's own fonts and colours: Times already stands at 3, red at 2, and orange is new
                Dim own = "{\rtf1\ansi\deff0{\fonttbl{\f0\fnil Arial;}{\f1\fnil Georgia;}{\f2\fnil Verdana;}{\f3\fnil Times New Roman;}}{\colortbl ;\red255\green0\blue0;\red255\green165\blue0;}\viewkind4\uc1\pard\f3\fs20\cf1 Red\cf2 Orange\par}"
                ' This second item posts the RTF with its own tables as the question part, an
                ' empty options part and no answer numbers.
                ShowPage(main, "searchByID", "searchByID#" & String.Join(GS, "43", C("Tom."), RTFCompress(own), C(""), "1", "", "ItemID: 43", "") & "#0#displayItem8")
                ' Exactly one entry equal to the Times font is expected, so merging the part's
                ' font table must not add a font that is already listed.
                Assert.Single(printObject.fontNames, "fnil Times New Roman")
                For Each part In {"Red", "Orange"}
                    main.itemRtf.Select(main.itemRtf.Text.IndexOf(part), part.Length)
                    ' Each word must keep its colour after the colour tables merge; Color.FromName
                    ' turns the word itself into the expected colour.
                    Assert.Equal(Color.FromName(part).ToArgb(), main.itemRtf.SelectionColor.ToArgb())
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub DisplayItemShowsAShortAnswersTextAndTheQuestionNumber()
        Run(Sub()
                Dim main = OpenMain()
                ' This short displayItem message has only five data fields. The label is expected
                ' to show the first field as a question number.
                ShowPage(main, "searchByID", "searchByID#" & String.Join(GS, "3", C(""), C("Name the capital of France."), C(""), "6") & "#0#displayItem")
                Assert.Equal("Question #:3", main.itemLabel.Text)
                Assert.Contains("Name the capital of France.", main.itemRtf.Text)
                ' This item has 6 in the fifth field, where the earlier item had 1, and a
                ' compressed text in place of option numbers. That text is expected after
                ' "Answer:".
                ShowPage(main, "searchByID", "searchByID#" & String.Join(GS, "4", C(""), C("Name the capital of Spain."), C(""), "6", C("Madrid"), "ItemID: 4", "") & "#0#displayItem8")
                Assert.Contains("Answer:", main.itemRtf.Text)
                Assert.Contains("Madrid", main.itemRtf.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EvaluationCopyShowsItsNoticeForAnIdOver100()
        Run(Sub()
                Dim main = OpenMain()
                ' Run sets evaluationCopy to True, so an ID of 150 is expected to put the notice
                ' in place of the question.
                ShowPage(main, "searchByID", "searchByID#" & String.Join(GS, "150", C(""), C("Secret question"), String.Join(RSx, C(""), C("yes")), "1", "1", "ItemID: 150", "") & "#0#displayItem8")
                Assert.Contains("Evaluation copy", main.itemRtf.Text)
                Assert.DoesNotContain("Secret question", main.itemRtf.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub IrtPlotsTheCurvesAndPagesThroughThem()
        Run(Sub()
                Dim main = OpenMain()
                ' Colon-separated lists hold the IDs, the list 1,2,3, the difficulties, the
                ' discriminations, the guesses and the counts shown in brackets. The last field,
                ' 2, is how many graphs a page shows.
                ShowPage(main, "irt", "irt#11,12,13:1,2,3:0.5,1.2,1.5:0,0.8,0.3:0,0,0.2:30,25,40:2#0#IRT")
                Assert.Equal("TabIRT", Tabs(main))
                ' Item 11 shows only its difficulty, 12 adds discrimination, and 13 adds guess, in
                ' step with the 1PLM, 2PLM and 3PLM titles.
                Assert.Equal("ItemID:11 (30) Difficulty=0.5", main.itemLabel1.Text)
                Assert.Equal("ItemID:12 (25) Difficulty=1.2; Discrimination=0.8", main.itemLabel2.Text)
                Assert.Equal({"1PLM: Rasch Model", "2PLM"}, {main.graphTypeLabel1.Text, main.graphLabel2.Text})
                Dim bmp = CType(main.irtGraph.Image, Bitmap)
                Dim colours As New HashSet(Of Integer)
                ' Every second pixel in each direction is sampled; that is enough to find the red
                ' and dark green curves.
                For x = 0 To bmp.Width - 1 Step 2
                    For y = 0 To bmp.Height - 1 Step 2
                        colours.Add(bmp.GetPixel(x, y).ToArgb())
                    Next
                Next
                Assert.Contains(Color.Red.ToArgb(), colours)
                Assert.Contains(Color.DarkGreen.ToArgb(), colours)
                ' On the first page of two, only Next is expected to be enabled.
                Assert.True(main.nextButton.Enabled And Not main.previousButton.Enabled)
                main.nextButton.PerformClick()
                Assert.Equal("ItemID:13 (40) Difficulty=1.5; Discrimination=0.3; Guess=0.2", main.itemLabel1.Text)
                Assert.Equal("3PLM", main.graphTypeLabel1.Text)
                ' the 3PL curve is halfway between the guess and 1 at x = Difficulty
                bmp = CType(main.irtGraph.Image, Bitmap)
                ' The plot has 30-pixel margins, with x from -5 to 5 over width-60. So x=1.5 lands
                ' at 30+6.5*(W-60)/10, and y=(0.2+1)/2=0.6 rises 0.6*(H-60) above the bottom
                ' margin.
                Dim u = CInt(30 + (5 + 1.5) * (bmp.Width - 60) / 10), v = CInt(bmp.Height - 30 - 0.6 * (bmp.Height - 60))
                ' Allows three pixels either side of the computed height, for rounding and line
                ' width.
                Assert.Contains(Enumerable.Range(v - 3, 7), Function(y) bmp.GetPixel(u, y).ToArgb() = Color.Red.ToArgb())
                ' The second page holds one item only, so the second label is expected to hide.
                Assert.False(main.itemLabel2.Visible)
                main.previousButton.PerformClick()
                Assert.Equal("ItemID:11 (30) Difficulty=0.5", main.itemLabel1.Text)
                main.endButton.PerformClick()
                Assert.StartsWith("ItemID:13", main.itemLabel1.Text)
                main.topButton.PerformClick()
                Assert.StartsWith("ItemID:11", main.itemLabel1.Text)
                ' Four items with a per-page count of 4 are expected to be refused with this
                ' message.
                ShowPage(main, "irt", "irt#1,2,3,4:1,1,1,1:1,1,1,1:0,0,0,0:0,0,0,0:1,1,1,1:4#0#IRT")
                Assert.Equal("Max number of graphs to display concurrently is 3.", Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub SearchScenarioShowsItReadOnlyWithItsLinkedId()
        Run(Sub()
                Dim main = OpenMain()
                ' The searchScenario data is ESC-separated: the label text, the scenario, the
                ' background and a linked ID. The ID is expected to be appended to the label as "
                ' Linked:12".
                ShowPage(main, "searchScenario", "searchScenario#" & String.Join(ESC, "Scenario ID: 9", C("A river."), C("Geography."), "12") & "#0#searchScenario_JS")
                Assert.Equal("Scenario ID: 9  Linked:12", main.itemLabel.Text)
                Assert.Contains("A river.", main.scenarioRTF.Text)
                Assert.Contains("Geography.", main.scenariobgRTF.Text)
                Assert.True(main.scenarioRTF.ReadOnly)
            End Sub)
    End Sub

    <Fact>
    Public Sub DisplayScenarioJsAddsTheScenarioTabWithItsImportButton()
        Run(Sub()
                Dim main = OpenMain()
                ' One page posts a setUp whose data field is empty and whose third field is 1:1:3,
                ' then the scenario message. The scenario tab is expected to join the A-type tabs
                ' and take the selection.
                ShowPage(main, "inputItem", "inputItem##1:1:3#setUp", "inputItem#" & String.Join(ESC, "Scenario: 9", C("A river."), C("Geography.")) & "#0#displayScenario_JS")
                Assert.Equal("TabATypeA,TabATypeB,TabScenario", Tabs(main))
                Assert.Same(main.TabScenario, main.TabControl1.SelectedTab)
                Assert.True(main.importScenario.Visible)
                Assert.Equal("Scenario: 9", main.scenarioLabel.Text)
                Assert.Contains("A river.", main.scenarioRTF.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SeeAllScenarioJoinsTheLinkedScenariosWithTheCurrentOne()
        Run(Sub()
                Dim main = OpenMain()
                ' In the second message, the part "<currentScenario>!!" stands where the scenario
                ' already on show is expected to be joined in after the linked one.
                ShowPage(main, "inputScenario", "inputScenario#" & String.Join(GS, C("Current one."), C(""), "Scenario ID: 7", "") & "#0#displayScenario",
                         "inputScenario#" & String.Join(ESC, "Linked to 7", C("First linked."), "<currentScenario>!!") & "#0#seeAllScenario")
                Assert.Equal("Linked to 7", main.linkedScenarioLabel.Text)
                Assert.Contains("First linked.", main.linkedScenarioRTF.Text)
                Assert.Contains("Current one.", main.linkedScenarioRTF.Text)
                Assert.Same(main.TabScenarioB, main.TabControl1.SelectedTab)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewScenarioEmptiesTheScenario()
        Run(Sub()
                Dim main = OpenMain()
                ' newScenario has empty data and third fields. The label is expected to fall back
                ' to "Scenario ID:" with no number.
                ShowPage(main, "inputScenario", "inputScenario#" & String.Join(GS, C("Old."), C("Old bg."), "Scenario ID: 7", "") & "#0#displayScenario", "inputScenario###newScenario")
                Assert.Equal({"Scenario ID:", "", ""}, {main.itemLabel.Text, main.scenarioRTF.Text, main.scenariobgRTF.Text})
                Assert.False(main.saveAsButton.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub ProblemInProgramForAMessageWithFewerThanFourFields()
        Run(Sub()
                Dim main = OpenMain()
                ' "oops#1" has two fields, so it is refused, and the message names its first
                ' field.
                ShowPage(main, "searchByID", "oops#1")
                Assert.Equal("Problem in Program: oops", Messages.Last())
            End Sub)
    End Sub
End Class
