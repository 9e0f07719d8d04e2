' Form1 turns encoded item, scenario and answer text into RTF for display, packs the contents of
' rich text boxes into RS-joined strings, and sets up the tab pages and edit buttons for each
' program page. setCombinedText builds a single RTF document from the vignette, question and
' option segments. It orders those parts by item type, appends the answer when one is given, and
' adds the font and color tables from printObject. setScenarioCRTF either builds scenario RTF from
' its segments or decompresses a stored string, and the getTextCRTF and getText overloads go the
' other way, from boxes to strings. selectTabs reads the shared params, action, previousPage and
' currentPage fields, and it writes currentPage and the type fields that setTabDetails and cleanup
' run with.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub setCombinedText(ByRef rtf As RichTextBox, ByRef vignette As String, ByRef question As String, ByRef options As String, typeID As Integer, Optional ByRef correctAnswer As String = "", Optional idMessage As String = "", Optional ByVal license As String = "")
        On Error GoTo 888
        Dim combined As String
        Dim vignetteRTFone As String
        Dim optionRTFone As String
        Dim s() As String
        Dim i As Integer
        Dim textStart As String
        Dim textOnly As String
        Dim itemTextOnly As String
        Dim pos As Integer
        Dim val2 As String
        Dim dePos As Integer
        Dim maxHeight As Integer
        Dim endString As String

        Me.viewPlusButton.Visible = True
        Me.irtGraph.Visible = False

        Me.irtPanel.Visible = False

        ' The "ItemID:" prefix is removed case-insensitively before Val reads the number. For
        ' example, "ItemID: 150" becomes "150", and 150 > 100 shows the evaluation notice when
        ' evaluationCopy is set. A blank ID gives 0.
        idMessage = Trim(Replace(idMessage, "ItemID:", "", , , CompareMethod.Text))
        If CInt(Val(idMessage)) > 100 And evaluationCopy Then
            RtfBoxes(0).Rtf = "{\rtf1 Evaluation copy , Max ID is 100. Sorry . Please update valid license  \par } "
            Exit Sub
        End If

        printObject.reset()

        s = Split(vignette, "\u001e", , CompareMethod.Binary)   'splitting the main vignette text

        For i = 0 To UBound(s)

            If i > 0 Then vignetteRTFone = vignetteRTFone & " \par "

            If InStr(s(i), "\u001f", CompareMethod.Binary) > 0 Then

                vignetteRTFone = vignetteRTFone & decodeString(Mid(s(i), 7), 1, 1, 0)

            Else
                vignetteRTFone = vignetteRTFone & decodeString(s(i), 1, 1, 0)

            End If


        Next

        ' HeaderRtf serves as a scratch box here. Loading the vignette into it shows whether any
        ' visible text remains, and if none does the vignette is dropped so the output does not
        ' start with an empty paragraph.
        HeaderRtf.Rtf = "{\rtf1 " & vignetteRTFone & " }"

        If Len(HeaderRtf.Text) = 0 Then
            vignetteRTFone = ""
        Else
            vignetteRTFone = vignetteRTFone & "\par "

        End If
        textOnly = decodeString(question, 1, 1, 0)

        itemTextOnly = ""
        s = Split(options, "\u001e", , CompareMethod.Binary)
        ' Segment 0 of the options is lead-in text. It is kept only when its trimmed visible text
        ' is non-blank, and the remaining segments are the lettered choices.
        optionRTFone = decodeString(Trim(s(0)), 1, 1, 0)

        HeaderRtf.Rtf = "{\rtf1 " & decodeString(Trim(s(0)), 1, 1, 0) & " }"

        If Len(Trim(HeaderRtf.Text)) > 0 Then
            itemTextOnly = optionRTFone

        End If

        For i = 1 To UBound(s)

            textStart = ""
            val2 = ""
            optionRTFone = decodeString(Trim(s(i)), 1, 1, 0)

            pos = InStr(optionRTFone, "\pict", CompareMethod.Binary)

            If pos > 0 Then
                ' Choices are lettered with Chr(64 + i), so i = 1 gives "A" and i = 3 gives "C".
                ' Only a choice that contains a picture gets a \par before its letter, so any
                ' other breaks between choices must come from the decoded text.
                itemTextOnly = itemTextOnly & "\par " & Chr(64 + i) & ". " & optionRTFone
            Else
                itemTextOnly = itemTextOnly & Chr(64 + i) & ". " & optionRTFone

            End If
            pos = 0

            If pos > 0 Then

                While pos > 0

                    pos = InStr(pos, optionRTFone, "\pich", CompareMethod.Binary)
                    dePos = InStr(pos + 1, optionRTFone, "\", CompareMethod.Binary)

                    If dePos > pos Then val2 = Mid(optionRTFone, pos, dePos - pos)

                    val2 = Replace(val2, "\pich", "", , , CompareMethod.Binary)
                    pos = Val(val2)

                    If pos > maxHeight Then

                        maxHeight = pos

                    End If
                    pos = InStr(dePos, optionRTFone, "\pict", CompareMethod.Binary)

                End While

                maxHeight = maxHeight * 0.035
                endString = "\up" & maxHeight & " "

                textStart = "\up0"
                If maxHeight > 20 Then

                    optionRTFone = Replace(optionRTFone, "\pict", textStart & "\pict", , , CompareMethod.Binary) & "\up0 "

                Else
                    textStart = ""
                End If

            End If

            If currentFontType = 1 Then



            End If

        Next

        optionRTFone = ""
        ' These types display the vignette, then the question, then the choices. rType and rPickN
        ' reverse that order, and every other type shows only the vignette and the question.
        If typeID = xType Or typeID = aType Or typeID = kType Or typeID = aType6 Or typeID = mXType Or typeID = aPickN Then

            combined = vignetteRTFone & textOnly & "\par " & itemTextOnly

        ElseIf typeID = rType Or typeID = rPickN Then

            combined = itemTextOnly & "\par " & textOnly & "\par " & vignetteRTFone

        Else
            combined = vignetteRTFone & textOnly

        End If

        If Len(correctAnswer) > 0 Then

            If typeID = shortAnswer Or typeID = shortAnswerNumeric Then
                combined = combined & " \par\f0 Answer: \par " & decodeString(correctAnswer, 1, 1, 0)


            Else
                ' A choice answer is a space-separated list of numbers turned into letters, so "1
                ' 3" becomes "A C ". correctAnswer is ByRef, so the caller's variable gets the
                ' lettered form.
                s = Split(correctAnswer, " ", , CompareMethod.Binary)
                correctAnswer = ""

                For i = 0 To UBound(s)
                    correctAnswer = correctAnswer & Chr(64 + Val(s(i))) & " "

                Next
                combined = combined & " \par\f0 Answer: " & correctAnswer

            End If
        End If

        printObject.getHeader()

        ' getHeader must run before fontTable and colorTable are read. The \f0 used in the answer
        ' line refers to the first font in that table.
        combined = "{\rtf1\fahang" & printObject.fontTable & printObject.colorTable & combined & " } "
        Me.itemRtf.Rtf = combined

        Exit Sub
888:

        ' After an error, itemRtf keeps whatever it held before the failure, because the
        ' assignment near the end is the only place it is set.
        MsgBox("RTFBox setcombined::" & Err.Description)


    End Sub

    Public Function setScenarioCRTF(ByRef s As String) As String
        On Error GoTo 888

        Dim scenarioRTFone As String
        Dim arrayS() As String
        Dim i As Integer

        printObject.reset()

        arrayS = Split(s, "\u001e", , CompareMethod.Binary)
        scenarioRTFone = ""
        If UBound(arrayS) > 0 Then


            For i = 0 To UBound(arrayS)
                If i > 0 Then scenarioRTFone = scenarioRTFone & " \par "

                If InStr(arrayS(i), "\u001f", CompareMethod.Binary) > 0 Then

                    scenarioRTFone = scenarioRTFone & italise(decodeString(Mid(arrayS(i), 7), 1, 1, 0))

                Else
                    scenarioRTFone = scenarioRTFone & decodeString(arrayS(i), 1, 1, 0)

                End If


            Next

            Return "{\rtf1 " & scenarioRTFone & " }"
        End If


        Return RTFDecompress(s)

        Exit Function
888:

        MsgBox(Err.Description)
    End Function

    Public Overloads Function getTextCRTF() As String
        ' This overload always reads the first box in RtfBoxes.
        getTextCRTF = RTFCompress(RtfBoxes(0).Rtf)

    End Function
    Public Overloads Function getTextCRTF(rtf As RichTextBox) As String

        getTextCRTF = RTFCompress(rtf.Rtf)
    End Function

    ''' <summary>
    ''' Compresses each box and joins the results with RS, the record-separator character.
    ''' rtfs must hold at least one box, because rtfs(0) is always read.
    ''' </summary>
    Public Overloads Function getTextCRTF(rtfs() As RichTextBox) As String

        Dim i As Integer
        Dim myText As String

        myText = RTFCompress(rtfs(0).Rtf)
        For i = 1 To UBound(rtfs)

            myText = myText & RS & RTFCompress(rtfs(i).Rtf)

        Next i
        getTextCRTF = myText

    End Function

    ''' <summary>
    ''' This works like the getTextCRTF array overload but joins the plain Text of each box rather
    ''' than compressed RTF, so formatting is lost. rtfs must contain at least one box.
    ''' </summary>
    Public Overloads Function getText(rtfs() As RichTextBox) As String
        Dim i As Integer
        Dim myText As String

        myText = rtfs(0).Text
        For i = 1 To UBound(rtfs)

            myText = myText & RS & rtfs(i).Text

        Next i
        getText = myText


    End Function
    Private Sub selectTabs(programPage As String)

        Dim tParams() As String

        ' This block applies only when previousPage equals currentPage. params(1) must exist
        ' whenever params is set, because Int reads it.
        If previousPage = currentPage Then

            If programPage = "inputOptions" Then

                If Not IsNothing(params) Then

                    typeParameter = Int(params(1))

                End If

                If typeParameter = UBound(OptionsRTFs) Then
                    ' cleanup hid these, and the lines below that show them again are skipped.
                    Me.editPanel.Visible = True
                    Me.saveButton.Visible = True
                    Me.saveAsButton.Visible = True
                    Me.saveAsButton.Enabled = False
                    Exit Sub

                End If

            ElseIf programPage = "inputItem" Then

                Call cleanup()


            End If
        End If

        ' The exact page "input" hides the edit panel. Every other page whose name starts with
        ' "input" shows it, with Save As disabled until a Case below enables it.
        If programPage = "input" Then

            Me.editPanel.Visible = False

        ElseIf InStr(programPage, "input", CompareMethod.Binary) = 1 Then

            Me.editPanel.Visible = True

            Me.saveButton.Visible = True
            Me.saveAsButton.Visible = True
            Me.saveAsButton.Enabled = False


        End If
        ' Most branches clear TabPages and then add the page's own tabs. "Exam", "Exam2" and the
        ' server and local names leave the tabs unchanged, and branches that never assign
        ' currentPage keep its previous value.
        Select Case programPage
            Case "Exam"

            Case "Exam2"


            Case "Exam2Essay"
                Me.TabControl1.TabPages.Clear()
                TabControl1.TabPages.Add(TabItem)
                TabControl1.TabPages.Add(TabEssayAnswer)
                Me.saveAsButton.Visible = False
                Me.saveButton.Visible = False
                Me.ViewMinusButton.Visible = True
                Me.viewPlusButton.Visible = True

                itemLabel.Text = "Question #:"
                ' The arrays get params(1)+1 entries and are built only once, from the exam's own
                ' setUp message, not from the previous page's message still in params on
                ' navigation. "listTest" clears essayAnswers so the next essay exam builds them again.
                If IsNothing(essayAnswers) AndAlso action = "setUp" AndAlso params(0) = programPage Then

                    ReDim essayAnswers(Int(params(1)))
                    ReDim essayAnswerLengths(Int(params(1)))

                    ReDim questions(Int(params(1)))
                    ' The loop counter is the field _currentIndex2, so it remains set afterwards.
                    ' For example, params(1) = "3" gives four entries, 0 to 3, and leaves
                    ' _currentIndex2 at 4.
                    For Me._currentIndex2 = 0 To UBound(essayAnswers)

                        questions(_currentIndex2) = ""
                        essayAnswers(_currentIndex2) = ""
                        essayAnswerLengths(_currentIndex2) = 0

                    Next
                End If

            Case "listTest"

                essayAnswers = Nothing

            Case "searchByID"
                Me.TabControl1.TabPages.Clear()
                Me.TabControl1.TabPages.Insert(0, Me.TabItem)
                currentPage = programPage
                Me.ViewMinusButton.Visible = True
                Me.viewPlusButton.Visible = True

            Case "inputScenario", "searchScenario"
                Me.TabControl1.TabPages.Clear()
                Me.TabControl1.TabPages.Add(Me.TabScenario)
                Me.templateRTF.ReadOnly = True
                Me.templateBGRTF.ReadOnly = True
                ' Read-only mode is chosen from programLabel.Text rather than programPage. The
                ' template boxes are locked for both scenario pages.
                If Me.programLabel.Text = "searchScenario" Then

                    Me.scenarioRTF.ReadOnly = True
                    Me.scenariobgRTF.ReadOnly = True
                    Me.saveAsButton.Enabled = False
                    Me.saveButton.Enabled = False

                Else

                    Me.TabControl1.TabPages.Add(TabScenarioB)
                    Me.scenarioRTF.ReadOnly = False
                    Me.scenariobgRTF.ReadOnly = False
                    ' itemLabel.Text must contain a colon. Save As is enabled only when non-blank
                    ' text follows the first colon, so "ID: 42" enables it and "ID:" does not.
                    If Len(Trim(Split(itemLabel.Text, ":")(1))) > 0 Then
                        Me.saveAsButton.Enabled = True

                    Else

                        Me.saveAsButton.Enabled = False
                    End If

                    Me.saveButton.Enabled = True

                End If
                currentPage = programPage

            Case "inputOptions", "searchOptions"
                Me.TabControl1.TabPages.Clear()
                Me.TabControl1.TabPages.Add(Me.TabOptions)
                If Not IsNothing(params) Then

                    typeParameter = Int(params(1))

                End If
                ' A typeParameter of 0 is treated as 6, and the combo index is typeParameter - 6.
                ' So 6 selects index 0 and 8 selects index 2.
                If typeParameter = 0 Then

                    typeParameter = 6

                End If
                Me.OptionsTypeParamCombo.SelectedIndex = typeParameter - 6
                currentPage = programPage

            Case "inputTemplate", "searchTemplate"
                Me.TabControl1.TabPages.Clear()
                Me.TabControl1.TabPages.Insert(0, Me.TabTemplate)

                If Me.programLabel.Text = "searchTemplate" Then

                    Me.templateRTF.ReadOnly = True
                    Me.templateBGRTF.ReadOnly = True
                    Me.saveButton.Enabled = False
                    Me.saveAsButton.Enabled = False


                Else
                    Me.templateRTF.ReadOnly = False
                    Me.templateBGRTF.ReadOnly = False
                    Me.saveButton.Enabled = True
                    If Len(Trim(Split(itemLabel.Text, ":")(1))) > 0 Then

                        Me.saveAsButton.Enabled = True

                    Else

                        Me.saveAsButton.Enabled = False

                    End If
                End If
                currentPage = programPage

            Case "inputItem"

                ' params(2) contains type fields separated by colons. For example, "3:1:7" sets
                ' typeID 3, genericTypeID 1 and typeParameter 7, and any missing field leaves the
                ' earlier value in place. Without a setUp message, only currentPage is recorded
                ' and setTabDetails is not called.
                If Not IsNothing(params) And action = "setUp" Then
                    tParams = Split(params(2), ":")
                    If tParams.Count > 0 Then typeID = Int(tParams(0))

                    If tParams.Count > 1 Then genericTypeID = Int(tParams(1))

                    If tParams.Count > 2 Then typeParameter = Int(tParams(2))

                Else

                    currentPage = programPage
                    Exit Sub

                End If

                currentPage = programPage
                Call setTabDetails()

            Case "register"
                Me.TabControl1.TabPages.Clear()
                Me.TabControl1.TabPages.Insert(0, Me.TabPicture)
                currentPage = programPage
                Me.saveAsButton.Visible = False
                Me.saveButton.Visible = True

            Case "markAssignments2"
                Me.TabControl1.TabPages.Clear()
                Me.TabControl1.TabPages.Add(Me.TabEssayAnswer)
                Me.EALabel.Text = "Comment on Assignment"
                Me.TabEssayAnswer.Text = "Assignment Marking"
                Me.EALabel2.Visible = False
                Me.uploadAnswerButton.Visible = False
                Me.saveAsButton.Visible = False
                currentPage = programPage
                Me.saveButton.Visible = True
            Case "seeAssignmentMark"
                Me.TabControl1.TabPages.Clear()
                Me.TabControl1.TabPages.Add(Me.TabEssayAnswer)

                Me.EALabel.Text = "Comment on Assignment"

                Me.EALabel2.Visible = False
                Me.studAnswerRTF.ReadOnly = True
                Me.uploadAnswerButton.Visible = False
                Me.saveAsButton.Visible = False

            ' These message pages deliberately match no branch body, so they skip the Case Else
            ' reset to the item tab and "defaultPage".
            Case "serverLoadItem", "serverInputItem", "serverInputScenario", "severInputOptions", "serverLoadTemplate", "localGetTheItem", "localGetTheTemplate", "localGetTemplate", "localGetTheScenario", "localGetTheOptions", "localSearchScenario", "localSetOptions"

            Case Else
                Me.TabControl1.TabPages.Clear()
                Me.TabControl1.TabPages.Add(TabItem)
                currentPage = "defaultPage"


        End Select
    End Sub


End Class
