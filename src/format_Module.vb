''' <summary>
''' Applies formatting and editing commands to RichTextBox controls. allEdit reads the clicked
''' control's name, then either opens a font or color dialog, changes the character offset, or calls
''' this module's clipboard, case, reset, undo and clear actions on the box passed in. The bold,
''' italic and underline toggles each rebuild the selection font, flipping one style while keeping
''' the other two. Other helpers rewrite whole boxes: viewPlus and ViewMinus edit font-size words in
''' the raw RTF, resetAllFont rebuilds each box as plain text in one chosen font, and
''' generalSortOptions reorders the boxes' contents by text.
''' </summary>
Module format_Module
    ''' <summary>
    ''' sender is an Object, so .name is looked up at run time and must match a button name exactly.
    ''' A name that matches no branch does nothing. Any runtime error, such as a sender without a
    ''' name property, jumps to err0.
    ''' </summary>
    Sub allEdit(ByRef onFocusRTF As RichTextBox, ByRef sender As Object, e As System.EventArgs)
        Dim fontx As FontDialog
        Dim colorx As ColorDialog
        fontx = New FontDialog
        Dim result As DialogResult
        On Error GoTo err0
        If onFocusRTF Is Nothing Then

            MsgBox("No text box selected.")

        Else
            If sender.name = "formatButton" Then
                fontx.MinSize = minFontSize
                fontx.MaxSize = maxFontSize
                ' SelectionFont is Nothing when the selection mixes fonts, so the dialog then
                ' opens without a preset font.
                fontx.Font = onFocusRTF.SelectionFont
                fontx.Color = onFocusRTF.SelectionColor
                result = fontx.ShowDialog()
                If result = DialogResult.Cancel Then
                    Exit Sub
                Else

                onFocusRTF.SelectionFont = fontx.Font
                End If
            ElseIf sender.name = "superscriptButton" Then
                ' Adds 3 on every click, so repeated clicks raise text further, for example 0 to 3
                ' to 6. Subscript below sets -3 outright, so repeating it changes nothing.
                onFocusRTF.SelectionCharOffset += 3
            ElseIf sender.name = "subScriptButton" Then
                onFocusRTF.SelectionCharOffset = -3
            ElseIf sender.name = "CutButton" Then
                cut(onFocusRTF)
            ElseIf sender.name = "CopyButton" Then
                copy(onFocusRTF)
            ElseIf sender.name = "PasteButton" Then
                paste(onFocusRTF)
            ElseIf sender.name = "ucaseButton" Then
                setUcase(onFocusRTF)
            ElseIf sender.name = "lcaseButton" Then
                setlcase(onFocusRTF)

            ElseIf sender.name = "colorButton" Then
                colorx = New ColorDialog
                result = colorx.ShowDialog()
                ' Cancel leaves the selection color unchanged.
                If result = DialogResult.Cancel Then Exit Sub
                changeColor(onFocusRTF, colorx.Color)
            ElseIf sender.name = "resetFormatButton" Then
                resetFormat(onFocusRTF)
            ElseIf sender.name = "undoButton" Then
                onFocusRTF.Undo()
            ElseIf sender.name = "clearButton" Then
                onFocusRTF.Clear()

            End If
        End If
        Exit Sub
err0:
        MsgBox("allEdit:" & System.Reflection.MethodInfo.GetCurrentMethod.Name & "::" & Err.Description)
        ' Resume clears the error state and jumps to the end of the sub.
        Resume doNothing
doNothing:
    End Sub
    ''' <summary>
    ''' Toggles bold: bold text starts from Regular, otherwise from Bold, and then italic and
    ''' underline are added back. For example, bold plus italic becomes italic only. A mixed
    ''' selection with a Nothing font is left unchanged.
    ''' </summary>
    Sub bold(ByVal rtf As RichTextBox)
        If rtf.SelectionFont Is Nothing = False Then
            With rtf.SelectionFont
                Dim tFontStyle As FontStyle
                If rtf.SelectionFont.Bold = True Then tFontStyle = FontStyle.Regular Else tFontStyle = FontStyle.Bold
                If rtf.SelectionFont.Italic = True Then tFontStyle = tFontStyle Or FontStyle.Italic
                If rtf.SelectionFont.Underline = True Then tFontStyle = tFontStyle Or FontStyle.Underline
                rtf.SelectionFont = New Font(.FontFamily, .Size, tFontStyle)
            End With
        End If

    End Sub
    ''' <summary>
    ''' Inserts \i after every \pard. Because stringx is ByRef, the caller's variable is changed as
    ''' well as returned.
    ''' </summary>
    Function italise(ByRef stringx As String) As String
        stringx = Replace(stringx, "\pard", "\pard\i")
        Return stringx
    End Function
    Sub italicise(ByVal rtf As RichTextBox)

        Dim tFontStyle As FontStyle
        If rtf.SelectionFont Is Nothing = False Then
            With rtf.SelectionFont
                If rtf.SelectionFont.Italic Then
                    tFontStyle = FontStyle.Regular
                Else
                    tFontStyle = FontStyle.Italic
                End If
                If rtf.SelectionFont.Bold Then tFontStyle = tFontStyle Or FontStyle.Bold
                If rtf.SelectionFont.Underline Then tFontStyle = tFontStyle Or FontStyle.Underline
                rtf.SelectionFont = New Font(.FontFamily, .Size, tFontStyle)
            End With
        End If

    End Sub
    Sub underLine(ByVal rtf As RichTextBox)
        If rtf.SelectionFont Is Nothing = False Then
            With rtf.SelectionFont
                Dim tFontStyle As FontStyle
                If rtf.SelectionFont.Underline = True Then tFontStyle = FontStyle.Regular Else tFontStyle = FontStyle.Underline
                If rtf.SelectionFont.Bold = True Then tFontStyle = tFontStyle Or FontStyle.Bold
                If rtf.SelectionFont.Italic = True Then tFontStyle = tFontStyle Or FontStyle.Italic
                rtf.SelectionFont = New Font(.FontFamily, .Size, tFontStyle)
            End With
        End If

    End Sub
    Sub resetFormat(ByVal rtf As RichTextBox)
        rtf.SelectionFont = New Font("Courier New", Int(defaultFontSize), FontStyle.Regular)
        ' The selection ends up with the box's own Font, black color and no offset.
        rtf.SelectionFont = rtf.Font
        rtf.SelectionColor = Color.Black
        rtf.SelectionCharOffset = 0
    End Sub
    ''' <summary>
    ''' Each non-empty slot gets only its plain Text, passed through a temporary box whose Font is
    ''' the chosen one. The resulting Rtf therefore keeps just that font and drops images, colors
    ''' and offsets. Answering No or cancelling the dialog leaves every box untouched.
    ''' </summary>
    Sub resetAllFont(ByRef rtfs() As RichTextBox)
        Dim fontx As FontDialog
        Dim rtfTemp As RichTextBox
        Dim i As Short
        rtfTemp = New RichTextBox
        fontx = New FontDialog
        If MsgBox("Warning, all images, if any, will be deleteded and all format Subscript, etc will be removed. Proceed? (Y/N)", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        fontx.MinSize = minFontSize
        fontx.MaxSize = maxFontSize
        If fontx.ShowDialog() = DialogResult.Cancel Then Exit Sub
        rtfTemp.Font = fontx.Font
        For i = 0 To UBound(rtfs)
            If rtfs(i) Is Nothing Then GoTo skip
            rtfTemp.Text = rtfs(i).Text
            rtfs(i).Rtf = rtfTemp.Rtf
skip:
        Next

        rtfTemp.Dispose()
        rtfTemp = Nothing
    End Sub
    Sub subScript(ByVal rtf As RichTextBox)

    End Sub
    Sub superScript(ByVal rtf As RichTextBox)

    End Sub
    Sub upperCase(ByVal rtf As RichTextBox)

    End Sub
    Sub lowerCase(ByVal rtf As RichTextBox)

    End Sub

    Sub find(ByRef rtf As RichTextBox)


        ' Shows the index of the first case-sensitive "t" in characters 0 to 40, or -1 if none is
        ' found.
        MessageBox.Show(rtf.Find("t", 0, 40, RichTextBoxFinds.MatchCase).ToString)
    End Sub
    Sub cut(ByRef rtf As RichTextBox)
        rtf.Cut()

    End Sub
    Sub copy(ByRef rtf As RichTextBox)
        rtf.Copy()

    End Sub
    Sub paste(ByRef rtf As RichTextBox)
        rtf.Paste()

    End Sub
    Sub changeColor(ByRef rtf As RichTextBox, ByVal Colorx As Color)
        rtf.SelectionColor = Colorx

    End Sub
    Sub setUcase(ByRef rtf As RichTextBox)
        ' Writing SelectedText back replaces the selection with its uppercased copy.
        rtf.SelectedText = UCase(rtf.SelectedText)
    End Sub
    Sub setlcase(ByRef rtf As RichTextBox)
        rtf.SelectedText = LCase(rtf.SelectedText)
    End Sub
    ''' <summary>
    ''' \fsN gives the size in half-points. Replacements run from the largest size down, so each
    ''' size moves up only one step: \fs20 becomes \fs22 once. Running 16 to 18 first would let the
    ''' 18 to 20 step catch it again. \fs32 is not enlarged further.
    ''' </summary>
    Sub viewPlus(ByRef trtf As RichTextBox)
        trtf.Rtf = Replace(trtf.Rtf, "\fs28", "\fs32")
        trtf.Rtf = Replace(trtf.Rtf, "\fs24", "\fs28")
        trtf.Rtf = Replace(trtf.Rtf, "\fs22", "\fs24")
        trtf.Rtf = Replace(trtf.Rtf, "\fs20", "\fs22")
        trtf.Rtf = Replace(trtf.Rtf, "\fs18", "\fs20")
        trtf.Rtf = Replace(trtf.Rtf, "\fs16", "\fs18")

    End Sub
    ''' <summary>
    ''' Runs from the smallest size up, for the same one-step reason as viewPlus. \fs16 is not
    ''' reduced further.
    ''' </summary>
    Sub ViewMinus(ByRef tRTF As RichTextBox)
        tRTF.Rtf = Replace(tRTF.Rtf, "\fs18", "\fs16")
        tRTF.Rtf = Replace(tRTF.Rtf, "\fs20", "\fs18")
        tRTF.Rtf = Replace(tRTF.Rtf, "\fs22", "\fs20")
        tRTF.Rtf = Replace(tRTF.Rtf, "\fs24", "\fs22")
        tRTF.Rtf = Replace(tRTF.Rtf, "\fs28", "\fs24")
        tRTF.Rtf = Replace(tRTF.Rtf, "\fs32", "\fs28")
    End Sub
    ''' <summary>
    ''' Exchange sort over indexes 1 to UBound. Index 0 is never touched, and the sort runs only
    ''' when UBound exceeds 2. Whole Rtf values are swapped, so formatting moves with the text. For
    ''' example, texts "c","a","b" become "a","c","b" and then "a","b","c".
    ''' </summary>
    Sub generalSortOptions(ByRef rtfs() As RichTextBox)
        Dim i, j As Integer
        Dim tRtf As String
        If UBound(rtfs) > 2 Then
            For i = 1 To UBound(rtfs) - 1
                For j = i + 1 To UBound(rtfs)
                    If rtfs(i).Text > rtfs(j).Text Then
                        tRtf = rtfs(i).Rtf
                        rtfs(i).Rtf = rtfs(j).Rtf
                        rtfs(j).Rtf = tRtf
                    End If
                Next
            Next
        End If

    End Sub

End Module
