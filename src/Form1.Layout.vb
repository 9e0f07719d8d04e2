' Resets the form's editing tabs, keeps the option box arrays in step with typeParameter, resizes
' the window in fixed steps, and loads RTF content into the rich text boxes. cleanup finds each
' tab page by its Name, then blanks and unlocks its fields. For the options tab it calls
' doOptions, which grows or shrinks the RichTextBox and Label arrays passed ByRef, so the caller's
' arrays are replaced. The four move handlers share heightChange, widthChange and the starting
' sizes, which set how far each direction may go. resetPhoto builds a fixed picture string that
' resizePhoto rewrites before display, and the setText helpers place stored RTF, raw or
' decompressed, into boxes.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the form to an empty editing state: it hides the edit and save controls, then resets
    ''' each page currently in TabControl1. Any runtime error jumps to 888 and shows a message box
    ''' prefixed with "cleanup", and the remaining pages are left as they were.
    ''' </summary>
    Private Sub cleanup()
        On Error GoTo 888
        itemLabel.Text = "Item ID:"
        viewPlusButton.Visible = False
        ViewMinusButton.Visible = False
        saveButton.Visible = False
        saveAsButton.Visible = False
        editPanel.Visible = False

        ' Pages are matched by Name rather than by position, so their order in the control does
        ' not matter.
        For _currentIndex2 = 0 To TabControl1.TabPages.Count() - 1
            Select Case TabControl1.TabPages(_currentIndex2).Name
                Case TabItem.Name
                    itemRtf.Text = ""
                    itemLabel.Text = "Item ID:"
                    TabItem.Text = "Item"
                Case TabScenario.Name
                    scenarioRTF.Text = ""
                    scenariobgRTF.Text = ""
                    scenarioRTF.ReadOnly = False
                    scenariobgRTF.ReadOnly = False
                Case TabScenarioB.Name
                    linkedScenarioLabel.Text = "Linked Scenarios"
                    linkedScenarioRTF.Text = ""
                Case TabOptions.Name
                    optionsLabel.Text = "Options ID:"
                    ' UBound covers every box now in the array, including ones that an earlier
                    ' doOptions call added.
                    For _optionIndex = 0 To UBound(OptionsRTFs)
                        OptionsRTFs(_optionIndex).Text = ""
                        OptionsRTFs(_optionIndex).ReadOnly = False
                    Next _optionIndex
                    optionsQuestionrtf.Text = ""
                    optionsBgrtf.Text = ""
                    optionsQuestionrtf.ReadOnly = False
                    optionsBgrtf.ReadOnly = False
                    ' After the reset, doOptions sizes OptionsRTFs and OptionsLabels to indices 0
                    ' to typeParameter and makes them visible; no answer list is passed, so none
                    ' is filled here.
                    Call doOptions(OptionsRTFs, OptionsLabels, optionsPanel)
                Case TabTemplate.Name
                    templateRTF.Text = ""
                    templateBGRTF.Text = ""
                    templateLabel.Text = "Template ID:"
                    templateRTF.ReadOnly = False
                    templateBGRTF.ReadOnly = False
                Case TabATypeA.Name
                    ATypeScenarioLabel.Text = "Scenario:"
                    ATypeScenarioRTF.Text = ""
                    ATypeScenarioRTF.ReadOnly = False
                    ATypeQuestionRTF.Text = ""
                    ATypeQuestionRTF.ReadOnly = False
                Case TabATypeB.Name
                    ATypeOptionsLabel.Text = "Options:"
                    For _optionIndex = 0 To UBound(AtypeOptionsRTFs)
                        AtypeOptionsRTFs(_optionIndex).Text = ""
                        AtypeOptionsRTFs(_optionIndex).ReadOnly = False
                    Next _optionIndex
                    ATypeBGRTF.Text = ""
                    ATypeFBRTF.Text = ""
                    ATypeBGRTF.ReadOnly = False
                    ATypeFBRTF.ReadOnly = False
                    ' SelectedIndex -1 clears the chosen correct answer but keeps the listed
                    ' letters.
                    ATypeAnswerList.SelectedIndex = -1
                Case TabRTypeA.Name
                    RTypeOptionsLabel.Text = "Options:"
                    For _optionIndex = 0 To UBound(RtypeOptionsRTFs)
                        RtypeOptionsRTFs(_optionIndex).Text = ""
                        RtypeOptionsRTFs(_optionIndex).ReadOnly = False
                    Next _optionIndex
                    RTypeQuestionRTF.Text = ""
                    RTypeQuestionRTF.ReadOnly = False
                    RtypeAnswerList.SelectedIndex = -1
                Case TabRTypeB.Name
                    RTypeScenarioLabel.Text = "Scenario:"
                    RTypeScenarioRTF.Text = ""
                    RTypeScenarioRTF.ReadOnly = False
                    RTypeBGRTF.Text = ""
                    RTypeFBRTF.Text = ""
                    RTypeBGRTF.ReadOnly = False
                    RTypeFBRTF.ReadOnly = False
                Case TabEssayA.Name
                    EssayScenarioRTF.Text = ""
                    EssayScenarioLabel.Text = "Scenario:"
                    EssayScenarioRTF.ReadOnly = False
                    EssayQuestionRTF.Text = ""
                Case TabEssayB.Name
                    EssayAnswerRTF.Text = ""
                    EssayFBRTF.Text = ""
                    EssayBGRTF.Text = ""
                Case TabEssayAnswer.Name
                    studAnswerRTF.Text = ""
                    studAnswerRTF.ReadOnly = False
                    ' This tab also restores the upload button, the second label and the tab
                    ' caption, besides clearing its text.
                    uploadAnswerButton.Visible = True
                    EALabel.Text = "Answer for Essay Question"
                    EALabel2.Visible = True
                    TabEssayAnswer.Text = "EssayAnswer"
                Case TabReview.Name
                    reviewText.Text = ""
                Case TabPicture.Name
                    pictureRTF.Text = ""
                    programLabel.Text = "Program"
                Case TabEssayAnswer.Name
                    studAnswerRTF.Text = ""
                Case TabIRT.Name

            End Select
        Next _currentIndex2

        Exit Sub
888:
        MsgBox("cleanup" & Err.Description)
    End Sub
    ''' <summary>
    ''' Makes both option arrays end at index typeParameter. Because they are ByRef, ReDim Preserve
    ''' replaces the caller's variables. Example: if the arrays end at 3 and typeParameter is 5,
    ''' boxes 4 and 5 are created under box 3; if typeParameter is 2, box 3 leaves the panel and the
    ''' arrays are cut to 0..2. Errors jump to 888 and are shown in a message box.
    ''' </summary>
    Private Sub doOptions(ByRef tOptionsRTFs() As RichTextBox, ByRef tOptionslabels() As Label, ByRef tOptionsPanel As Panel, Optional ByVal AnswerList As ListBox = Nothing)
        On Error GoTo 888

        Dim j As Integer

        ' Growth path. Each new control copies its settings from the entry before it, and the name
        ' comes from entry 1, so entries up to n - 1 must already exist.
        If typeParameter > UBound(tOptionsRTFs) Then 'Then the number of options has increased
            Dim n As Integer
            n = UBound(tOptionsRTFs) + 1
            ReDim Preserve tOptionsRTFs(typeParameter), tOptionslabels(typeParameter)

            For j = n To typeParameter 'Create new options
                tOptionslabels(j) = New Label
                ' Chr(64 + j) letters by index: 1 gives "A" and 4 gives "D".
                tOptionslabels(j).Text = Chr(64 + j)
                tOptionsRTFs(j) = New RichTextBox
                ' Named as the designer's boxes, e.g. ATypeOptionsRTF3, which Clear tests for "Options".
                tOptionsRTFs(j).Name = tOptionsRTFs(1).Name.TrimEnd("1"c) & j
                tOptionslabels(j).Font = tOptionslabels(j - 1).Font
                tOptionslabels(j).Size = tOptionslabels(j - 1).Size
                tOptionsRTFs(j).Font = tOptionsRTFs(j - 1).Font
                tOptionsRTFs(j).Size = tOptionsRTFs(j - 1).Size
                tOptionsRTFs(j).Left = tOptionsRTFs(j - 1).Left
                tOptionslabels(j).Left = tOptionslabels(j - 1).Left
                ' New controls stack under the previous box: a box with Top 40 and Height 30 puts
                ' the next label and box at Top 70.
                tOptionslabels(j).Top = tOptionslabels(j - 1).Top + tOptionsRTFs(j - 1).Height
                tOptionsRTFs(j).Top = tOptionsRTFs(j - 1).Top + tOptionsRTFs(j - 1).Height 'New top = sum of top of previous rtf and its height
                tOptionsPanel.Controls.Add(tOptionsRTFs(j))
                tOptionsPanel.Controls.Add(tOptionslabels(j))
                ' Each created box sends its clicks to getRtfFocus.
                AddHandler tOptionsRTFs(j).Click, AddressOf getRtfFocus

            Next j
        ElseIf typeParameter < UBound(tOptionsRTFs) Then

            ' Shrink path: surplus boxes and labels leave the panel and their slots are set to
            ' Nothing before ReDim Preserve cuts the arrays.
            For j = typeParameter + 1 To UBound(tOptionsRTFs)
                tOptionsPanel.Controls.Remove(tOptionsRTFs(j)) 'Remove all Rtfboxes that exist in the Rtfbox array but are not active
                tOptionsPanel.Controls.Remove(tOptionslabels(j))
                tOptionsRTFs(j) = Nothing
                tOptionslabels(j) = Nothing
            Next j
            ReDim Preserve tOptionsRTFs(typeParameter), tOptionslabels(typeParameter)
        End If

        ' Both paths end here, and so does the case where the sizes already match: every remaining
        ' entry is made visible and editable.
        For j = 0 To UBound(tOptionsRTFs) 'Make all existing visible
            tOptionsRTFs(j).Visible = True
            tOptionsRTFs(j).ReadOnly = False
            tOptionslabels(j).Visible = True
        Next j
        ' With no answer list the method ends after the layout.
        If IsNothing(AnswerList) Then Exit Sub
        AnswerList.Items.Clear()

        ' Lists typeParameter letters from "A": a typeParameter of 4 gives A to D, matching labels
        ' 1 to 4.
        For j = 0 To typeParameter - 1 'populate options for correct answer
            AnswerList.Items.Add(Chr(65 + j))
        Next j

        Exit Sub
888:
        MsgBox(Err.Description)


    End Sub
    ''' <summary>
    ''' Grows the upper panel and web view and enlarges the form, pushing the lower panel down by
    ''' the same step. The test uses the height before the step. With an original height of 500 and
    ''' a step of 20, clicks work while the height is 760 or less, so the form can reach 780.
    ''' </summary>
    Private Sub moveDown_Click(sender As Object, e As EventArgs) Handles moveDown.Click
        If Me.Height <= _originalHeight + (13 * heightChange) Then
            UpperPanel.Height += heightChange
            WebView21.Height += heightChange
            lowerPanel.Top += heightChange
            Me.Height += heightChange
        End If
    End Sub

    ''' <summary>
    ''' Mirror of moveDown. With 500 and 20, clicks work while the height is at least 440, so the
    ''' form can shrink to 420.
    ''' </summary>
    Private Sub moveUp_Click(sender As Object, e As EventArgs) Handles moveUp.Click
        If Me.Height >= _originalHeight - (3 * heightChange) Then
            UpperPanel.Height -= heightChange
            WebView21.Height -= heightChange
            lowerPanel.Top -= heightChange
            Me.Height -= heightChange
        End If
    End Sub

    ''' <summary>
    ''' Widens the form, both panels, the tab control, each page and each direct child of each page
    ''' by widthChange; controls nested deeper are not widened here. Clicks work while the width is
    ''' at most owidth + 4 steps, so five steps past owidth are possible.
    ''' </summary>
    Private Sub moveRightButton_Click(sender As Object, e As EventArgs) Handles moveRightButton.Click
        If Me.Width <= owidth + (4 * widthChange) Then
            UpperPanel.Width += widthChange
            WebView21.Width += widthChange
            lowerPanel.Width += widthChange
            TabControl1.Width += widthChange
            For _currentIndex2 = 0 To Me.TabControl1.TabCount - 1
                Me.TabControl1.TabPages(_currentIndex2).Width += widthChange
                For _optionIndex = 0 To Me.TabControl1.TabPages(_currentIndex2).Controls.Count - 1
                    Me.TabControl1.TabPages(_currentIndex2).Controls(_optionIndex).Width += widthChange
                Next
            Next
            Me.Width += widthChange
        End If
    End Sub

    ''' <summary>
    ''' Clicks work while the width is at least owidth, so one step below owidth can still be taken.
    ''' </summary>
    Private Sub moveLeftButton_Click(sender As Object, e As EventArgs) Handles moveLeftButton.Click
        If Me.Width >= owidth Then
            UpperPanel.Width -= widthChange
            WebView21.Width -= widthChange
            lowerPanel.Width -= widthChange
            TabControl1.Width -= widthChange
            For _currentIndex2 = 0 To Me.TabControl1.TabCount - 1
                Me.TabControl1.TabPages(_currentIndex2).Width -= widthChange
                For _optionIndex = 0 To Me.TabControl1.TabPages(_currentIndex2).Controls.Count - 1
                    Me.TabControl1.TabPages(_currentIndex2).Controls(_optionIndex).Width -= widthChange
                Next
            Next
            Me.Width -= widthChange
        End If
    End Sub

    ''' <summary>
    ''' Loads a fixed embedded picture into pictureRTF. Its hex data is kept as is; resizePhoto only
    ''' rewrites the size keywords.
    ''' </summary>
    Public Sub resetPhoto()
        Dim photoStr, newPhotoStr As String
        photoStr = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17{\object\objemb{\*\objclass Paint.Picture}\objw2025\objh2625{\*\objdata 01050000" & vbCrLf
        photoStr = photoStr & "02000000" & vbCrLf
        photoStr = photoStr & "07000000" & vbCrLf
        photoStr = photoStr & "50427275736800" & vbCrLf
        photoStr = photoStr & "00000000" & vbCrLf
        photoStr = photoStr & "00000000" & vbCrLf
        photoStr = photoStr & "60000000" & vbCrLf
        photoStr = photoStr & "424d5a000000000000003600000028000000030000000300000001001800000000002400000000" & vbCrLf
        photoStr = photoStr & "000000000000000000000000000000c3c3c3c3c3c3c3c3c3000000c3c3c3c3c3c3c3c3c3000000" & vbCrLf
        photoStr = photoStr & "c3c3c3c3c3c3c3c3c3000000000000000000" & vbCrLf
        photoStr = photoStr & "01050000" & vbCrLf
        photoStr = photoStr & "00000000" & vbCrLf
        photoStr = photoStr & "}{\result{\pict\wmetafile8\picw3572\pich4630\picwgoal2025\pichgoal2625 0100090000034: a0000000000340000000000050000000b0200000000050000000c024f004f0034" & vbCrLf
        photoStr = photoStr & "000000430f2000cc00000003000300000000004f004f0000000000280000000300000003000000" & vbCrLf
        photoStr = photoStr & "010018000000000024000000c40e0000c40e00000000000000000000c3c3c3c3c3c3c3c3c30000" & vbCrLf
        photoStr = photoStr & "00c3c3c3c3c3c3c3c3c3000000c3c3c3c3c3c3c3c3c3000000030000000000" & vbCrLf
        photoStr = photoStr & "}}}\par }"
        newPhotoStr = resizePhoto(photoStr)
        pictureRTF.Rtf = newPhotoStr
    End Sub
    ''' <summary>
    ''' Two text replacements on the RTF. Because photoStr is ByRef, the caller's variable is
    ''' changed as well as returned. The first replaces the span from "\objw" to the next "{\" with
    ''' fixed object sizes; the second replaces the "\pict\" keyword run.
    ''' </summary>
    Private Function resizePhoto(ByRef photoStr As String) As String
        Dim i As Integer
        Dim j As Integer
        Dim s1 As String
        Dim s2 As String
        Dim mark As Boolean
        mark = False
        s1 = ""
        s2 = ""
        i = 0
        j = 0
        i = InStr(photoStr, "\objw", CompareMethod.Binary)
        If i > 0 Then
            ' Example: "\objw2025\objh2625{\*\objdata" becomes "\objw4799\objh6399{\*\objdata";
            ' everything between the two matches is dropped.
            j = InStr(i, photoStr, "{\", CompareMethod.Binary)
            If j > i Then
                s1 = Mid(photoStr, 1, i - 1)
                ' Skips the two characters "{\", which the replacement text puts back.
                s2 = Mid(photoStr, j + 2)
                photoStr = s1 & "\objw4799\objh6399{\" & s2

            End If
        End If
        i = InStr(photoStr, "\pict\", CompareMethod.Binary)
        If i > 0 Then

            ' The first space after "\pict\" ends the keyword run, so the picture data after it is
            ' kept.
            j = InStr(i, photoStr, " ", CompareMethod.Binary)
            If j > i Then
                mark = True
                s1 = Mid(photoStr, 1, i - 1)
                s2 = Mid(photoStr, j + 1)
                photoStr = s1 & "\pict\wmetafile8\picw4799\pich6399\picwgoal4799\pichgoal6399 " & s2
            End If

        End If
        ' Only the "\pict\" replacement sets mark. Without it, the input is discarded and this
        ' fixed string is returned, with new object sizes and the picture keywords unchanged.
        If mark = False Then
            photoStr = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17{\object\objemb{\*\objclass Paint.Picture}\objw4799\objh6399{\*\objdata 01050000" & vbCrLf
            photoStr = photoStr & "02000000" & vbCrLf
            photoStr = photoStr & "07000000" & vbCrLf
            photoStr = photoStr & "50427275736800" & vbCrLf
            photoStr = photoStr & "00000000" & vbCrLf
            photoStr = photoStr & "00000000" & vbCrLf
            photoStr = photoStr & "60000000" & vbCrLf
            photoStr = photoStr & "424d5a000000000000003600000028000000030000000300000001001800000000002400000000" & vbCrLf
            photoStr = photoStr & "000000000000000000000000000000c3c3c3c3c3c3c3c3c3000000c3c3c3c3c3c3c3c3c3000000" & vbCrLf
            photoStr = photoStr & "c3c3c3c3c3c3c3c3c3000000000000000000" & vbCrLf
            photoStr = photoStr & "01050000" & vbCrLf
            photoStr = photoStr & "00000000" & vbCrLf
            photoStr = photoStr & "}{\result{\pict\wmetafile8\picw3572\pich4630\picwgoal2025\pichgoal2625 0100090000034: a0000000000340000000000050000000b0200000000050000000c024f004f0034" & vbCrLf
            photoStr = photoStr & "000000430f2000cc00000003000300000000004f004f0000000000280000000300000003000000" & vbCrLf
            photoStr = photoStr & "010018000000000024000000c40e0000c40e00000000000000000000c3c3c3c3c3c3c3c3c30000" & vbCrLf
            photoStr = photoStr & "00c3c3c3c3c3c3c3c3c3000000c3c3c3c3c3c3c3c3c3000000030000000000" & vbCrLf
            photoStr = photoStr & "}}}\par }"

        End If
        Return photoStr

    End Function
    ''' <summary>
    ''' Hands the upload to getDataToWeb; the answer button below uses uploadAnswer instead.
    ''' </summary>
    Private Sub uploadButton_Click(sender As Object, e As EventArgs) Handles uploadButton.Click

        Call getDataToWeb()

    End Sub

    Private Sub uploadAnswerButton_Click(sender As Object, e As EventArgs) Handles uploadAnswerButton.Click

        Call uploadAnswer()

    End Sub
    ''' <summary>
    ''' Assigns the string as raw RTF; the RichTextBox raises ArgumentException if the text is not
    ''' valid RTF.
    ''' </summary>
    Public Sub setTextRTF(ByRef rtf As Windows.Forms.RichTextBox, ByRef s As String)
        rtf.Rtf = s
    End Sub
    ''' <summary>
    ''' Takes the string first, unlike setTextRTF, and passes it through RTFDecompress before
    ''' assigning it.
    ''' </summary>
    Public Sub setTextCRTF(ByRef s As String, ByRef rtf As Windows.Forms.RichTextBox)
        rtf.Rtf = RTFDecompress(s)
    End Sub
    ''' <summary>
    ''' Decompresses each element and joins them with " \pard " so each starts a new paragraph; ar
    ''' must hold at least one element because ar(0) is read first. For three elements, s is d0
    ''' \pard d1 \pard d2.
    ''' </summary>
    Public Sub setCombinedText(ByRef rtf As Windows.Forms.RichTextBox, ByRef ar() As String)
        Dim s As String
        Dim j As Integer
        s = RTFDecompress(ar(0))
        For j = 1 To ar.Count - 1
            s = s & " \pard " & RTFDecompress(ar(j))
        Next j
        ' Keeps the box's current RTF first and appends the joined text, wrapping both in a new
        ' outer rtf1 group.
        rtf.Rtf = "{\rtf1 " & rtf.Rtf & " \pard \" & s & " }"
    End Sub
End Class
