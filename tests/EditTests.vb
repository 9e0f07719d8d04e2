Imports System.Reflection

''' <summary>The editing tools of the main window and the enlarge view.</summary>
Public Class EditTests
    ''' <summary>A click on a box, which makes it the box the tools act on.</summary>
    Private Shared Sub ClickBox(box As Control)
        ' OnClick is protected on Control, so it is reached through reflection with NonPublic and
        ' Instance flags; this raises the box's Click event without a mouse or a visible window.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The scenario box is filled and fully selected but not clicked, so the toolbar has no target
    ''' box until a test calls ClickBox.
    ''' </summary>
    Private Shared Function OpenScenario() As Form1
        Dim main = OpenMain()
        ShowPage(main, "inputScenario", "inputScenario#" & String.Join(GS, C(""), C(""), "Scenario ID: 7", "") & "#0#displayScenario")
        main.scenarioRTF.Text = "Hello world"
        main.scenarioRTF.SelectAll()
        Return main
    End Function

    <Fact>
    Public Sub ToolbarWithNoBoxClickedSaysSo()
        Run(Sub()
                Dim main = OpenScenario()
                ' With no box clicked, allEdit shows its no-box message and returns, so the text
                ' stays whole.
                main.CutButton.PerformClick()
                Assert.Equal("No text box selected.", Messages.Last())
                Assert.Equal("Hello world", main.scenarioRTF.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ToolbarReachesTheTemplateBoxes()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputTemplate", "inputTemplate#" & String.Join(GS, "3", C("Old"), C("")) & "#0#displayTemplate_JS")
                For Each box In {main.templateRTF, main.templateBGRTF}
                    box.Text = "Hello world"
                    ClickBox(box)
                    ' Selecting the first six characters takes "Hello " with its space, so cutting
                    ' leaves "world" in each of the two template boxes.
                    box.Select(0, 6)
                    main.CutButton.PerformClick()
                    Assert.Equal("world", box.Text)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub FontColourOffsetsAndResetActOnTheClickedBox()
        Run(Sub()
                Dim main = OpenScenario()
                ClickBox(main.scenarioRTF)
                ' These are the font and colour the dialogs are set to hand back; the later check
                ' on Messages confirms that both dialogs were shown.
                DialogFont = New Font("Courier New", 12, FontStyle.Bold)
                DialogColor = Color.Red
                ' allEdit's format branch seeds the dialog from the selection and, unless it is
                ' cancelled, applies the returned font, which is bold at 12 pt here.
                main.formatButton.PerformClick()
                Assert.True(main.scenarioRTF.SelectionFont.Bold)
                Assert.Equal(12.0F, main.scenarioRTF.SelectionFont.Size)
                ' The colour branch passes the dialog's colour to changeColor, which sets
                ' SelectionColor.
                main.colorButton.PerformClick()
                Assert.Equal(Color.Red.ToArgb(), main.scenarioRTF.SelectionColor.ToArgb())
                Assert.Equal({"FontDialog", "ColorDialog"}, Messages.Skip(Messages.Count - 2))
                ' Mono's RichTextBox keeps no character offset, so superscript and subscript can
                ' only be seen to run without an error here.
                Dim shown = Messages.Count
                ' Superscript adds 3 to the character offset and subscript sets it to -3; only the
                ' absence of an error message can be checked here.
                main.superscriptButton.PerformClick()
                main.subScriptButton.PerformClick()
                main.resetFormatButton.PerformClick()
                ' Any error in allEdit ends in a MsgBox, so an unchanged message count means none
                ' of the three clicks failed.
                Assert.Equal(shown, Messages.Count)
                ' resetFormat finishes by setting the box's base font, which is not bold here,
                ' together with black text and offset 0.
                Assert.False(main.scenarioRTF.SelectionFont.Bold)
                Assert.Equal(Color.Black.ToArgb(), main.scenarioRTF.SelectionColor.ToArgb())
            End Sub)
    End Sub

    <Fact>
    Public Sub CutCopyPasteAndUndo()
        Run(Sub()
                Dim main = OpenScenario()
                ClickBox(main.scenarioRTF)
                main.scenarioRTF.Select(0, 6)
                main.CutButton.PerformClick()
                Assert.Equal("world", main.scenarioRTF.Text)
                ' Undo reverses the cut, so the full "Hello world" is back.
                main.undoButton.PerformClick()
                Assert.Equal("Hello world", main.scenarioRTF.Text)
                main.scenarioRTF.Select(0, 6)
                main.CopyButton.PerformClick()
                main.scenarioRTF.Select(main.scenarioRTF.TextLength, 0)
                main.PasteButton.PerformClick()
                ' The copy holds "Hello " and the paste goes at the end, giving "Hello worldHello
                ' " with a trailing space that TrimEnd removes.
                Assert.Equal("Hello worldHello", main.scenarioRTF.Text.TrimEnd())
            End Sub)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheClickedBoxAndDropsAnItemsScenario()
        Run(Sub()
                Dim main = OpenScenario()
                ' Clear with no clicked box gets the same no-box message as every other tool.
                main.clearButton.PerformClick()
                Assert.Equal("No text box selected.", Messages.Last())
                ClickBox(main.scenarioRTF)
                main.clearButton.PerformClick()
                Assert.Equal("", main.scenarioRTF.Text)
                ShowPage(main, "inputItem", "inputItem##1:1:3#setUp", "inputItem#" & String.Join(GS, "1", "1", "3", "Item ID: 42", "7", "5", C("A farm."), C("Q"), "0", String.Join(RSx, C(""), C("a"), C("b"), C("c")), C(""), C(""), "1") & "#0#loadItem",
                         "inputItem#" & String.Join(ESC, "Scenario ID: 58", C("A hill."), C("")) & "#0#displayScenario_JS")
                ClickBox(main.scenarioRTF)
                main.clearButton.PerformClick()
                ' On an item page, clearing the scenario box also resets the scenario label to its
                ' bare caption.
                Assert.Equal({"", "Scenario:"}, {main.scenarioRTF.Text, main.scenarioLabel.Text})
                main.importScenario.PerformClick()
                ' Once the scenario has been dropped, there is nothing left to import.
                Assert.Equal("No Scenario selected for import", Messages.Last())
                ' Boxes(...)(3) is the fourth slot of the A-type panel; like the first option box,
                ' it holds imported text that the toolbar's clear refuses to remove.
                For Each box In {main.ATypeOptionsRTF1, Boxes(main.ATypeOptionsPanel)(3)}
                    ClickBox(box)
                    main.clearButton.PerformClick()
                    Assert.Equal("To clear imported option set, you need to use clear button on Options Panel", Messages.Last())
                    Messages.Clear()
                Next
                ' Both refused clears leave the imported options a and c in place.
                Assert.Equal({"a", "c"}, {main.ATypeOptionsRTF1.Text.Trim(), Boxes(main.ATypeOptionsPanel)(3).Text.Trim()})
                ClickBox(main.ATypeScenarioRTF)
                main.clearButton.PerformClick()
                Assert.Equal("", main.ATypeScenarioRTF.Text)
                ' Clearing the item's scenario box empties it and also leaves it editable.
                Assert.False(main.ATypeScenarioRTF.ReadOnly)
                ' The label's parts are joined by ChrW(30), the RS separator; the item and options
                ' parts remain once the scenario is cleared.
                Assert.Equal({"Item ID: 42", " OptionsID:5"}, main.itemLabel.Text.Split(ChrW(30)))
            End Sub)
    End Sub

    <Fact>
    Public Sub EnlargeEditsTheClickedBoxWithItsOwnToolbar()
        Run(Sub()
                Dim main = OpenScenario()
                ClickBox(main.scenarioRTF)
                Dim copied As String = Nothing, cleared As String = Nothing, toolbar As Boolean
                OnShown("enlargeForm") = Sub(f)
                                             Dim big = CType(f, enlargeForm)
                                             ' The toolbar is expected to be visible because the
                                             ' clicked box is editable, unlike the read-only case
                                             ' further down.
                                             toolbar = big.toolStrip1.Visible
                                             big.RichTextBox1.Select(0, 5)
                                             big.copyButton.PerformClick()
                                             ' The first five characters, "Hello", reach the
                                             ' system clipboard through the enlarge form's own
                                             ' copy button.
                                             copied = Clipboard.GetText()
                                             big.clearButton.PerformClick()
                                             cleared = big.RichTextBox1.Text
                                             big.RichTextBox1.Text = "Bigger text"
                                             ' quitCmd sends the enlarged box's text back to the
                                             ' clicked box, so the main box ends up holding
                                             ' "Bigger text".
                                             big.quitCmd.PerformClick()
                                         End Sub
                main.enlargeButton.PerformClick()
                Assert.True(toolbar)
                Assert.Equal({"Hello", ""}, {copied, cleared})
                Assert.Equal("Bigger text", main.scenarioRTF.Text.TrimEnd())
            End Sub)
    End Sub

    <Fact>
    Public Sub EnlargeQuitWithNoEditsKeepsTheFormat()
        Run(Sub()
                Dim main = OpenScenario()
                ClickBox(main.scenarioRTF)
                For Each line In {"First", "Second"}
                    ' Each pass loads formatted RTF, then records the font of the first character
                    ' so that it can be compared after the round trip.
                    main.scenarioRTF.Rtf = RTFDecompress(C(line))
                    main.scenarioRTF.Select(0, 1)
                    Dim font = main.scenarioRTF.SelectionFont
                    Dim shown As String = Nothing
                    OnShown("enlargeForm") = Sub(f)
                                                 shown = CType(f, enlargeForm).RichTextBox1.Text
                                                 CType(f, enlargeForm).quitCmd.PerformClick()
                                             End Sub
                    main.enlargeButton.PerformClick()
                    main.scenarioRTF.Select(0, 1)
                    ' Quitting with no edits must keep the text, the font name and a 10 pt size in
                    ' the main box.
                    Assert.Equal({line, font.Name, "10"}, {shown.TrimEnd(), main.scenarioRTF.SelectionFont.Name, main.scenarioRTF.SelectionFont.Size.ToString()})
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub EnlargeShowsAReadOnlyBoxWithoutTheToolbarAndZooms()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "searchScenario", "searchScenario#" & String.Join(ESC, "Scenario ID: 9", C("A river."), C(""), "") & "#0#searchScenario_JS")
                main.editPanel.Visible = True
                ClickBox(main.scenarioRTF)
                Dim sizes As New List(Of Single), toolbar, locked As Boolean
                OnShown("enlargeForm") = Sub(f)
                                             Dim big = CType(f, enlargeForm)
                                             toolbar = big.toolStrip1.Visible
                                             ' A search page's box is shown read-only and without
                                             ' the toolbar, yet it can still be zoomed.
                                             locked = big.RichTextBox1.ReadOnly
                                             big.RichTextBox1.Select(0, 1)
                                             sizes.Add(big.RichTextBox1.SelectionFont.Size)
                                             ' Each zoom is measured on the first character; the
                                             ' assertions need only that plus enlarges and minus
                                             ' shrinks it again.
                                             big.viewPlusButton.PerformClick()
                                             big.RichTextBox1.Select(0, 1)
                                             sizes.Add(big.RichTextBox1.SelectionFont.Size)
                                             big.ViewMinusButton.PerformClick()
                                             big.RichTextBox1.Select(0, 1)
                                             sizes.Add(big.RichTextBox1.SelectionFont.Size)
                                             big.RichTextBox1.Text = "changed"
                                             ' Closing the form, rather than quitting, leaves the
                                             ' main box without "changed", so the original
                                             ' scenario text remains.
                                             big.Close()
                                         End Sub
                main.enlargeButton.PerformClick()
                Assert.False(toolbar)
                Assert.True(locked)
                Assert.True(sizes(1) > sizes(0))
                Assert.True(sizes(2) < sizes(1))
                Assert.Contains("A river.", main.scenarioRTF.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ZoomOnThePreview()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "searchByID", "searchByID#" & String.Join(GS, "42", C(""), C("Question"), String.Join(RSx, C(""), C("a")), "1", "1", "ItemID: 42", "") & "#0#displayItem8")
                Dim size = Function()
                               main.itemRtf.Select(main.itemRtf.Text.IndexOf("Question"), 1)
                               Return main.itemRtf.SelectionFont.Size
                           End Function
                main.viewPlusButton.PerformClick()
                ' One step up from \fs20 (10 pt) in the viewPlus ladder is \fs22, 11 pt, because
                ' \fs counts half-points.
                Assert.Equal(11.0F, size())
                main.ViewMinusButton.PerformClick()
                main.ViewMinusButton.PerformClick()
                ' Two steps down in the ViewMinus ladder go from \fs22 to \fs20 and then to \fs18,
                ' which is 9 pt.
                Assert.Equal(9.0F, size())
            End Sub)
    End Sub

    <Fact>
    Public Sub SortButtonsSortTheOptionsKeepingTheirFormat()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputItem", "inputItem##4:4:5#setUp")
                Dim options = Boxes(main.RtypeOptionsPanel)
                options(0).Text = "Intro"
                ' Slot 0 holds the intro, and slots 1 to 5 hold the options to be sorted.
                For i = 1 To 5
                    options(i).Text = {"pear", "apple", "fig", "kiwi", "date"}(i - 1)
                Next
                options(1).SelectAll()
                ' Colouring pear red shows whether formatting travels with the text when it moves.
                options(1).SelectionColor = Color.Red
                main.RtypeSortButton.PerformClick()
                ' As in generalSortOptions, slot 0 is left alone and the rest is sorted by plain
                ' text: apple, date, fig, kiwi, pear.
                Assert.Equal({"Intro", "apple", "date", "fig", "kiwi", "pear"}, Texts(options))
                options(5).Select(0, 1)
                ' Pear sorts last, so its red colour should now be found in slot 5, proving that
                ' the whole RTF was moved.
                Assert.Equal(Color.Red.ToArgb(), options(5).SelectionColor.ToArgb())
                ShowPage(main, "inputItem", "inputItem##1:1:3#setUp")
                main.ATypeOptionsRTF1.Text = "b"
                main.ATypeOptionsRTF2.Text = "c"
                Boxes(main.ATypeOptionsPanel)(3).Text = "a"
                main.TabControl1.SelectedTab = main.TabATypeB
                main.AtypeSortButton.PerformClick()
                ' The A-type panel has four slots here, which is enough for the sort to run; b, c
                ' and a come out as a, b and c.
                Assert.Equal({"a", "b", "c"}, Texts(Boxes(main.ATypeOptionsPanel).Skip(1)))
                ShowPage(main, "inputOptions", "inputOptions#6#0#setUp")
                main.optionsRTF1.Text = "z"
                main.optionsRTF2.Text = "y"
                main.sortCmd.PerformClick()
                ' Empty text compares lower than any letter, so the four blank options move ahead
                ' of y and z.
                Assert.Equal({"", "", "", "", "y", "z"}, Texts(Boxes(main.optionsPanel).Skip(1)))
            End Sub)
    End Sub

    <Fact>
    Public Sub OptionCountCombosAddAndRemoveOptions()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputItem", "inputItem##1:1:3#setUp")
                main.ATypeParamCombo.SelectedIndex = 2
                ' Index 2 gives five options, A to E, plus the leading slot, which makes six
                ' boxes.
                Assert.Equal(6, Boxes(main.ATypeOptionsPanel).Length)
                Assert.Equal("A,B,C,D,E", String.Join(",", main.ATypeAnswerList.Items.Cast(Of Object)))
                Assert.Contains(main.ATypeOptionsPanel.Controls.OfType(Of Label), Function(l) l.Text = "E")
                main.ATypeParamCombo.SelectedIndex = 0
                ' Index 0 shrinks the panel back to three options and four boxes.
                Assert.Equal(4, Boxes(main.ATypeOptionsPanel).Length)
                Assert.Equal("A,B,C", String.Join(",", main.ATypeAnswerList.Items.Cast(Of Object)))
                ShowPage(main, "inputItem", "inputItem##4:4:5#setUp")
                main.RTypeParamCombo.SelectedIndex = 3
                ' On the R-type panel, index 3 gives eight options, eight answers and nine boxes.
                Assert.Equal(9, Boxes(main.RtypeOptionsPanel).Length)
                Assert.Equal(8, main.RtypeAnswerList.Items.Count)
                ShowPage(main, "inputOptions", "inputOptions#6#0#setUp")
                main.OptionsTypeParamCombo.SelectedIndex = 1
                ' For the options page, index 1 gives seven options and index 0 gives six, each
                ' with the leading slot added.
                Assert.Equal(8, Boxes(main.optionsPanel).Length)
                main.OptionsTypeParamCombo.SelectedIndex = 0
                Assert.Equal(7, Boxes(main.optionsPanel).Length)
            End Sub)
    End Sub

    <Fact>
    Public Sub ImportTemplateIntoTheClickedBoxAfterYes()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputItem", "inputItem##1:1:3#setUp", "inputItem#" & String.Join(GS, "3", C("Template text"), C("")) & "#0#displayTemplate_JS")
                main.importTemplateButton.PerformClick()
                ' Without a clicked box, the import is refused with a message.
                Assert.StartsWith("No rtf box selected.", Messages.Last())
                ClickBox(main.ATypeQuestionRTF)
                Answers.Enqueue(DialogResult.No)
                main.importTemplateButton.PerformClick()
                ' Answering No leaves the question box empty.
                Assert.Equal("", main.ATypeQuestionRTF.Text)
                main.importTemplateButton.PerformClick()
                ' With no answer queued, the second click is expected to import the template text.
                Assert.Contains("Template text", main.ATypeQuestionRTF.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ImportScenarioAndOptionsIntoAnItem()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputItem", "inputItem##8:8:5#setUp", "inputItem#Item ID: 42#0#setItemID",
                         "inputItem#" & String.Join(ESC, "Scenario ID: 9", C("A river."), C("")) & "#0#displayScenario_JS",
                         "inputItem#" & String.Join(GS, "Options ID: 5", String.Join(RSx, C("Intro"), C("o1"), C("o2"), C("o3"), C("o4"), C("o5"), C("o6")), C("Lead-in."), C(""), "6", "0") & "#0#setOptions")
                main.TabControl1.SelectedTab = main.TabScenario
                main.importScenario.PerformClick()
                Assert.Contains("A river.", main.ATypeScenarioRTF.Text)
                ' An imported scenario is locked against editing in the item.
                Assert.True(main.ATypeScenarioRTF.ReadOnly)
                main.TabControl1.SelectedTab = main.TabOptions
                main.leadInCombo.SelectedIndex = 0
                main.importOptions.PerformClick()
                ' Each import appends its ID to the label, again separated by ChrW(30).
                Assert.Equal({"Item ID: 42", "Scenario ID: 9", "Options ID: 5"}, main.itemLabel.Text.Split(ChrW(30)))
                Assert.Equal({"Intro", "o1", "o2", "o3", "o4", "o5", "o6"}, Texts(Boxes(main.ATypeOptionsPanel)))
                ' With lead-in index 0, the options' lead-in text is placed in the question box.
                Assert.Contains("Lead-in.", main.ATypeQuestionRTF.Text)
                Answers.Enqueue(DialogResult.Yes)
                main.TabControl1.SelectedTab = main.TabATypeB
                main.clearAOptionsSetButton.PerformClick()
                ' Answering Yes drops the options part from the label and empties every option
                ' box.
                Assert.Equal({"Item ID: 42", "Scenario ID: 9"}, main.itemLabel.Text.Split(ChrW(30)))
                Assert.All(Boxes(main.ATypeOptionsPanel), Sub(b) Assert.Equal("", b.Text))
            End Sub)
    End Sub

    <Fact>
    Public Sub ImportOptionsIntoAnRTypeItemAndClearThem()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "inputItem", "inputItem##4:4:5#setUp", "inputItem#Item ID: 43#0#setItemID",
                         "inputItem#" & String.Join(GS, "Options ID: 6", String.Join(RSx, C("Intro"), C("o1"), C("o2"), C("o3"), C("o4"), C("o5"), C("o6"), C("o7")), C(""), C(""), "7", "1") & "#0#setOptions")
                main.TabControl1.SelectedTab = main.TabOptions
                main.importOptions.PerformClick()
                Assert.Equal({"Item ID: 43", "Options ID: 6"}, main.itemLabel.Text.Split(ChrW(30)))
                ' Seven imported options plus the leading slot resize the R-type panel to eight
                ' boxes.
                Assert.Equal(8, Boxes(main.RtypeOptionsPanel).Length)
                Assert.Equal("o7", Boxes(main.RtypeOptionsPanel)(7).Text.TrimEnd())
                Answers.Enqueue(DialogResult.No)
                main.TabControl1.SelectedTab = main.TabRTypeA
                main.clearROptionsSetButton.PerformClick()
                ' Answering No keeps the imported options untouched.
                Assert.Equal("o7", Boxes(main.RtypeOptionsPanel)(7).Text.TrimEnd())
                main.clearROptionsSetButton.PerformClick()
                Assert.Equal("Item ID: 43", main.itemLabel.Text)
                ' With no queued answer, the second click clears the options and leaves only the
                ' item ID on the label.
                Assert.Equal("", Boxes(main.RtypeOptionsPanel)(7).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ResizeButtonsStayWithinTheirLimits()
        Run(Sub()
                Dim main = OpenMain()
                Dim height = main.Height, width = main.Width
                For i = 1 To 20
                    main.moveDown.PerformClick()
                    main.moveRightButton.PerformClick()
                Next
                ' Height stops growing after 14 steps of 25 and width after 5 steps of 35, even
                ' though each button is clicked 20 times.
                Assert.Equal(height + 14 * 25, main.Height)
                Assert.Equal(width + 5 * 35, main.Width)
                For i = 1 To 40
                    main.moveUp.PerformClick()
                    main.moveLeftButton.PerformClick()
                Next
                Assert.Equal(height - 4 * 25, main.Height)
                ' Forty clicks back stop 4 steps of 25 below the start height and 1 step of 35
                ' below the start width, so height spans 18 steps and width spans 6.
                Assert.Equal(width - 35, main.Width)
            End Sub)
    End Sub

    <Fact>
    Public Sub PictureClearEmptiesThePhoto()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "register", "register#" & C("[photo]") & "#0#setPhoto")
                ' The picture clear button empties the photo box shown on the register page.
                main.removePicButton.PerformClick()
                Assert.Equal("", main.pictureRTF.Text)
            End Sub)
    End Sub
End Class
