Imports System.Reflection

''' <summary>The editing tools of the main window and the enlarge view.</summary>
Public Class EditTests
    ''' <summary>A click on a box, which makes it the box the tools act on.</summary>
    Private Shared Sub ClickBox(box As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    Private Shared Function OpenScenario() As Form1
        Dim main = OpenMain()
        ShowPage(main, "inputScenario", "inputScenario#" & J(GS, C(""), C(""), "Scenario ID: 7", "") & "#0#displayScenario")
        main.scenarioRTF.Text = "Hello world"
        main.scenarioRTF.SelectAll()
        Return main
    End Function

    <Fact>
    Public Sub ToolbarWithNoBoxClickedSaysSo()
        Run(Sub()
                Dim main = OpenScenario()
                main.CutButton.PerformClick()
                Assert.Equal("No text box selected.", Messages.Last())
                Assert.Equal("Hello world", main.scenarioRTF.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub FontColourOffsetsAndResetActOnTheClickedBox()
        Run(Sub()
                Dim main = OpenScenario()
                ClickBox(main.scenarioRTF)
                DialogFont = New Font("Courier New", 12, FontStyle.Bold)
                DialogColor = Color.Red
                main.formatButton.PerformClick()
                Assert.True(main.scenarioRTF.SelectionFont.Bold)
                Assert.Equal(12.0F, main.scenarioRTF.SelectionFont.Size)
                main.colorButton.PerformClick()
                Assert.Equal(Color.Red.ToArgb(), main.scenarioRTF.SelectionColor.ToArgb())
                Assert.Equal({"FontDialog", "ColorDialog"}, Messages.Skip(Messages.Count - 2))
                ' Mono's RichTextBox keeps no character offset, so superscript and subscript can
                ' only be seen to run without an error here.
                Dim shown = Messages.Count
                main.superscriptButton.PerformClick()
                main.subScriptButton.PerformClick()
                main.resetFormatButton.PerformClick()
                Assert.Equal(shown, Messages.Count)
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
                main.undoButton.PerformClick()
                Assert.Equal("Hello world", main.scenarioRTF.Text)
                main.scenarioRTF.Select(0, 6)
                main.CopyButton.PerformClick()
                main.scenarioRTF.Select(main.scenarioRTF.TextLength, 0)
                main.PasteButton.PerformClick()
                Assert.Equal("Hello worldHello", main.scenarioRTF.Text.TrimEnd())
            End Sub)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheClickedBoxAndDropsAnItemsScenario()
        Run(Sub()
                Dim main = OpenScenario()
                main.clearButton.PerformClick()
                Assert.Equal("No text box selected.", Messages.Last())
                ClickBox(main.scenarioRTF)
                main.clearButton.PerformClick()
                Assert.Equal("", main.scenarioRTF.Text)
                ShowPage(main, "inputItem", "inputItem##1:1:3#setUp", "inputItem#" & J(GS, "1", "1", "3", "Item ID: 42", "7", "5", C("A farm."), C("Q"), "0", J(RSx, C(""), C("a"), C("b"), C("c")), C(""), C(""), "1") & "#0#loadItem")
                ClickBox(main.ATypeOptionsRTF1)
                main.clearButton.PerformClick()
                Assert.Equal("To clear imported option set, you need to use clear button on Options Panel", Messages.Last())
                Assert.Equal("a", main.ATypeOptionsRTF1.Text.Trim())
                ClickBox(main.ATypeScenarioRTF)
                main.clearButton.PerformClick()
                Assert.Equal("", main.ATypeScenarioRTF.Text)
                Assert.False(main.ATypeScenarioRTF.ReadOnly)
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
                                             toolbar = big.toolStrip1.Visible
                                             big.RichTextBox1.Select(0, 5)
                                             big.copyButton.PerformClick()
                                             copied = Clipboard.GetText()
                                             big.clearButton.PerformClick()
                                             cleared = big.RichTextBox1.Text
                                             big.RichTextBox1.Text = "Bigger text"
                                             big.quitCmd.PerformClick()
                                         End Sub
                main.enlargeButton.PerformClick()
                Assert.True(toolbar)
                Assert.Equal({"Hello", ""}, {copied, cleared})
                Assert.Equal("Bigger text", main.scenarioRTF.Text.TrimEnd())
            End Sub)
    End Sub

    <Fact>
    Public Sub EnlargeShowsAReadOnlyBoxWithoutTheToolbarAndZooms()
        Run(Sub()
                Dim main = OpenMain()
                ShowPage(main, "searchScenario", "searchScenario#" & J(ESC, "Scenario ID: 9", C("A river."), C(""), "") & "#0#searchScenario_JS")
                main.editPanel.Visible = True
                ClickBox(main.scenarioRTF)
                Dim sizes As New List(Of Single), toolbar, locked As Boolean
                OnShown("enlargeForm") = Sub(f)
                                             Dim big = CType(f, enlargeForm)
                                             toolbar = big.toolStrip1.Visible
                                             locked = big.RichTextBox1.ReadOnly
                                             big.RichTextBox1.Select(0, 1)
                                             sizes.Add(big.RichTextBox1.SelectionFont.Size)
                                             big.viewPlusButton.PerformClick()
                                             big.RichTextBox1.Select(0, 1)
                                             sizes.Add(big.RichTextBox1.SelectionFont.Size)
                                             big.ViewMinusButton.PerformClick()
                                             big.RichTextBox1.Select(0, 1)
                                             sizes.Add(big.RichTextBox1.SelectionFont.Size)
                                             big.RichTextBox1.Text = "changed"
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
                ShowPage(main, "searchByID", "searchByID#" & J(GS, "42", C(""), C("Question"), J(RSx, C(""), C("a")), "1", "1", "ItemID: 42", "") & "#0#displayItem8")
                Dim size = Function()
                               main.itemRtf.Select(main.itemRtf.Text.IndexOf("Question"), 1)
                               Return main.itemRtf.SelectionFont.Size
                           End Function
                main.viewPlusButton.PerformClick()
                Assert.Equal(11.0F, size())
                main.ViewMinusButton.PerformClick()
                main.ViewMinusButton.PerformClick()
                Assert.Equal(9.0F, size())
            End Sub)
    End Sub
End Class
