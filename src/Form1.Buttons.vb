' Handles the form's buttons and combo boxes that page through items, switch rich-text boxes
' between read-only and editable, and copy an options set or a scenario from the source panels
' into the A-type or R-type tabs. Each import or clear action changes the rich-text boxes and also
' rewrites itemLabel.Text, a string of segments joined by RS. Its first segment is kept, and later
' segments are found by whether they contain "Options" or "Scenario". Combo handlers turn the
' selected index into typeParameter before calling doOptions, so that value must be set first.
' Many handlers reuse the shared field _currentIndex2 as both the MsgBox result and a loop
' counter, overwriting what it held.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "vButton"

    ''' <summary>
    ''' If urlCombo has no selection, or its text is not an absolute URI, the Uri construction fails
    ''' and control jumps to 888, which shows the form name, method name and error.
    ''' </summary>
    Private Sub gotoButton_Click(sender As Object, e As EventArgs) Handles gotoButton.Click
        On Error GoTo 888

        WebView21.Source = New Uri(urlCombo.SelectedItem.ToString)
        Exit Sub

888:    MsgBox(Me.Name & System.Reflection.MethodBase.GetCurrentMethod().Name & Err.Description)

    End Sub
    ''' <summary>
    ''' Previous and top enable only once nextIndex exceeds numConcurrent, and next and end only
    ''' while nextIndex is still within aParams. For example, with numConcurrent 10 and aParams 0 to
    ''' 24, nextIndex 10 disables previous and top but enables next and end, and nextIndex 25 does
    ''' the reverse.
    ''' </summary>
    Private Sub checkChangeButtons()

        If nextIndex > numConcurrent Then
            previousButton.Enabled = True
            topButton.Enabled = True
        Else
            previousButton.Enabled = False
            topButton.Enabled = False
        End If
        If nextIndex <= UBound(aParams) Then
            nextButton.Enabled = True
            endButton.Enabled = True
        Else
            nextButton.Enabled = False
            endButton.Enabled = False

        End If

    End Sub

#End Region

#Region "set-up"

#Region "pagebuilder"


    ''' <summary>
    ''' editPanel is shown only while the boxes are editable, and every entry in RtfBoxes gets the
    ''' same ReadOnly value.
    ''' </summary>
    Public Sub setBoxReadOnly(_readOnly As Boolean)
        Dim x As Integer

        If _readOnly Then
            editPanel.Visible = False

            For x = 0 To UBound(RtfBoxes)
                RtfBoxes(x).ReadOnly = True
            Next

        Else
            editPanel.Visible = True

            For x = 0 To UBound(RtfBoxes)
                RtfBoxes(x).ReadOnly = False
            Next
        End If

    End Sub
    ''' <summary>
    ''' Text that is not valid RTF makes the Rtf assignment throw, which is caught and reported
    ''' instead of propagating.
    ''' </summary>
    Public Sub checkRTF(ByRef x As String)
        On Error GoTo 888

        HeaderRtf.Rtf = x
        Exit Sub

888:    MsgBox("CheckRTF " & Err.Description)

    End Sub
    Private Sub programLabel_TextChanged(sender As Object, e As EventArgs) Handles programLabel.TextChanged

        ' The view plus and minus buttons appear only when programLabel's text equals
        ' "searchByID".
        If programLabel.Text = "searchByID" Then
            viewPlusButton.Visible = True
            ViewMinusButton.Visible = True

        Else
            viewPlusButton.Visible = False
            ViewMinusButton.Visible = False
        End If
    End Sub
    Private Sub OptionsTypeParamCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles OptionsTypeParamCombo.SelectedIndexChanged

        ' The item index is offset by 6, so the first item gives typeParameter 6, and a cleared
        ' selection (-1) gives 5.
        typeParameter = CShort(OptionsTypeParamCombo.SelectedIndex + 6)
        doOptions(OptionsRTFs, OptionsLabels, optionsPanel, Nothing)
    End Sub
    Private Sub ATypeParamCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ATypeParamCombo.SelectedIndexChanged

        ' The offset depends on genericTypeID. gKType and gXType ignore the selection and use
        ' fixed values, and any other type maps index 0 to 3. For example, gAPickN with index 2
        ' gives 7.
        If genericTypeID = gAType6 Then
            typeParameter = CShort(ATypeParamCombo.SelectedIndex + 6)

        ElseIf genericTypeID = gAPickN Then
            typeParameter = CShort(ATypeParamCombo.SelectedIndex + 5)

        ElseIf genericTypeID = gKType Then
            typeParameter = 5

        ElseIf genericTypeID = gXType Then
            typeParameter = 2

        Else
            typeParameter = CShort(ATypeParamCombo.SelectedIndex + 3)

        End If
        doOptions(AtypeOptionsRTFs, AtypeOptionsLabels, ATypeOptionsPanel, ATypeAnswerList)

    End Sub
    Private Sub RTypeParamCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RTypeParamCombo.SelectedIndexChanged

        ' The offset is 5, so index 0 gives typeParameter 5.
        typeParameter = CShort(RTypeParamCombo.SelectedIndex + 5)
        doOptions(RtypeOptionsRTFs, RtypeOptionsLabels, RtypeOptionsPanel, RtypeAnswerList)

    End Sub

#End Region

    Private Sub exitButton_Click(sender As Object, e As EventArgs) Handles exitButton.Click
        _currentIndex2 = MsgBox("Are you sure ?", MsgBoxStyle.YesNo)
        ' MsgBox returns MsgBoxResult.No only for No, so any other result goes ahead. End then
        ' stops the process at once, and no further form events run.
        If _currentIndex2 <> MsgBoxResult.No Then
            loginForm.Close()
            End
        End If
    End Sub
    ''' <summary>
    ''' Closing the form has the same effect as exitButton, but with no confirmation.
    ''' </summary>
    Private Sub me_close(sender As Object, e As EventArgs) Handles Me.Closed
        loginForm.Close()
        End
    End Sub
    ''' <summary>
    ''' Removes the Options segment from itemLabel and empties every A-type option box. The boxes
    ''' are unlocked so they can be typed into or imported again.
    ''' </summary>
    Private Sub clearAOptionsSetButton_Click(sender As Object, e As EventArgs) Handles clearAOptionsSetButton.Click

        'label separator is character \u001E

        _currentIndex2 = MsgBox("Are you sure ?", MsgBoxStyle.YesNo)
        If _currentIndex2 <> MsgBoxResult.No Then

            Dim a() As String

            Dim s1 As String
            ' itemLabel holds segments split by RS. a(0) is always kept, and any later
            ' segment containing "Options" is dropped. For example, "Item␞Scenario: 4␞Options: 7"
            ' becomes "Item␞Scenario: 4".
            a = Split(itemLabel.Text, RS)

            s1 = a(0)
            For _currentIndex2 = 1 To UBound(a)

                If InStr(a(_currentIndex2), "Options") < 1 Then s1 = s1 & RS & a(_currentIndex2)

            Next _currentIndex2

            itemLabel.Text = s1

            For _currentIndex2 = 0 To UBound(AtypeOptionsRTFs)

                AtypeOptionsRTFs(_currentIndex2).Text = ""
                ' Resets the read-only lock that importOptions sets on copied boxes.
                AtypeOptionsRTFs(_currentIndex2).ReadOnly = False

            Next
            ATypeOptionsLabel.Text = "Options"

        End If
    End Sub
    ''' <summary>
    ''' Mirrors the A-type clear for the R-type tab, using the same segment filtering of itemLabel.
    ''' </summary>
    Private Sub clearROptionsSetButton_Click(sender As Object, e As EventArgs) Handles clearROptionsSetButton.Click

        'label separator is character \u001E

        _currentIndex2 = MsgBox("Are you sure ?", MsgBoxStyle.YesNo)
        If _currentIndex2 <> MsgBoxResult.No Then

            Dim a() As String
            Dim s1 As String
            a = Split(itemLabel.Text, RS)

            s1 = a(0)
            For _currentIndex2 = 1 To UBound(a)

                If InStr(a(_currentIndex2), "Options") < 1 Then s1 = s1 & RS & a(_currentIndex2)

            Next _currentIndex2

            itemLabel.Text = s1

            For _currentIndex2 = 0 To UBound(RtypeOptionsRTFs)

                RtypeOptionsRTFs(_currentIndex2).Text = ""
                RtypeOptionsRTFs(_currentIndex2).ReadOnly = False

            Next
            RTypeOptionsLabel.Text = "Options"

        End If
    End Sub
    ''' <summary>
    ''' Copies OptionsRTFs into whichever type tab TabControl1 currently holds and locks the copies.
    ''' It then records optionsLabel's text in itemLabel.
    ''' </summary>
    Private Sub importOptions_Click(sender As Object, e As EventArgs) Handles importOptions.Click
        Dim a() As String
        Dim opFound As Boolean

        If TabControl1.Contains(TabATypeB) Then
            ' When both combos have the same item count, the index carries across directly;
            ' otherwise it is shifted by one. If setting SelectedIndex changes it, the A-type
            ' handler and doOptions run before the boxes below are copied.
            If ATypeParamCombo.Items.Count = OptionsTypeParamCombo.Items.Count Then
                ATypeParamCombo.SelectedIndex = OptionsTypeParamCombo.SelectedIndex
            Else
                ATypeParamCombo.SelectedIndex = OptionsTypeParamCombo.SelectedIndex + 1
            End If

            ' The loop is bounded by the A-type array, so OptionsRTFs needs at least as many
            ' boxes.
            For _currentIndex2 = 0 To UBound(AtypeOptionsRTFs)
                AtypeOptionsRTFs(_currentIndex2).Rtf = OptionsRTFs(_currentIndex2).Rtf
                AtypeOptionsRTFs(_currentIndex2).ReadOnly = True
            Next


            ' The question text is copied only when leadInCombo's first item is selected.
            If leadInCombo.SelectedIndex = 0 Then
                ATypeQuestionRTF.Rtf = optionsQuestionrtf.Rtf
                ATypeQuestionRTF.ReadOnly = True

            End If

        ElseIf TabControl1.Contains(TabRTypeA) Then

            RTypeParamCombo.SelectedIndex = OptionsTypeParamCombo.SelectedIndex + 1

            For _currentIndex2 = 0 To UBound(RtypeOptionsRTFs)
                RtypeOptionsRTFs(_currentIndex2).Rtf = OptionsRTFs(_currentIndex2).Rtf
                RtypeOptionsRTFs(_currentIndex2).ReadOnly = True
            Next

            If leadInCombo.SelectedIndex = 0 Then
                RTypeQuestionRTF.Rtf = optionsQuestionrtf.Rtf
                RTypeQuestionRTF.ReadOnly = True
            End If

        Else

            ' With neither tab present, nothing is copied and itemLabel is left unchanged.
            GoTo T2

        End If

        a = Split(itemLabel.Text, RS)


        ' Each later segment that contains "Options" is replaced, and a(0) is never touched. For
        ' example, "Item␞Options: 3" with optionsLabel "Options: 7" becomes "Item␞Options: 7". If
        ' no such segment exists, the label is appended instead.
        For _currentIndex2 = 1 To UBound(a)

            If InStr(a(_currentIndex2), "Options") > 0 Then
                a(_currentIndex2) = optionsLabel.Text
                opFound = True
            End If

        Next _currentIndex2


        If opFound Then
            itemLabel.Text = Join(a, RS)

        Else
            itemLabel.Text &= RS & optionsLabel.Text

        End If

T2:
    End Sub
    Private Sub importScenario_Click(sender As Object, e As EventArgs) Handles importScenario.Click
        Dim a() As String
        Dim scenarioFound As Boolean = False

        If (MsgBox("Are you sure to overwrite scenario ? " & vbCrLf & "You can also use copy And paste to insert. ", MsgBoxStyle.YesNo) = MsgBoxResult.No) Then GoTo T2

        ' Any blank part after a colon means no scenario was chosen. For example, "Scenario:"
        ' splits into "Scenario" and "", so the method stops.
        a = Split(scenarioLabel.Text, ":")


        For _currentIndex2 = 1 To UBound(a)
            If Len(Trim(a(_currentIndex2))) <= 0 Then
                MsgBox("No Scenario selected for import")
                Exit Sub
            End If
        Next


        ' The copied scenario is locked so it is not edited by accident, and clearButton unlocks
        ' it again.
        If TabControl1.Contains(TabATypeA) Then
            ATypeScenarioRTF.Rtf = scenarioRTF.Rtf
            ATypeScenarioRTF.ReadOnly = True

        ElseIf TabControl1.Contains(TabRTypeA) Then
            RTypeScenarioRTF.Rtf = scenarioRTF.Rtf
            RTypeScenarioRTF.ReadOnly = True

        Else

            GoTo T2

        End If

        a = Split(itemLabel.Text, RS)

        ' Works like importOptions: an existing Scenario segment is replaced, or a new one is
        ' appended.
        For _currentIndex2 = 1 To UBound(a)

            If InStr(a(_currentIndex2), "Scenario") > 0 Then
                a(_currentIndex2) = scenarioLabel.Text
                scenarioFound = True
            End If

        Next _currentIndex2

        If scenarioFound = True Then
            itemLabel.Text = Join(a, RS)

        Else
            itemLabel.Text &= RS & scenarioLabel.Text

        End If

T2:
    End Sub
    ''' <summary>
    ''' onfocusRTF is the box the user last clicked. It is cleared only after a confirmed import, so
    ''' another import needs a box to be chosen again.
    ''' </summary>
    Private Sub importTemplateButton_Click(sender As Object, e As EventArgs) Handles importTemplateButton.Click

        If IsNothing(onfocusRTF) Then
            MsgBox("No rtf box selected.  Click on the rtf box then click 'import' ")
            Exit Sub
        End If
        If (MsgBox("Are you sure to overwrite " & onfocusRTF.Name & " with template ? " & vbCrLf & "You can also use copy and paste to insert. ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
            onfocusRTF.Rtf = templateRTF.Rtf
            onfocusRTF = Nothing
        End If
    End Sub
    Private Sub clearButton_Click(sender As Object, e As EventArgs) Handles clearButton.Click

        If onfocusRTF Is Nothing Then
            MsgBox("No text box selected.")
            Exit Sub
        End If

        Dim rtf As RichTextBox
        Dim e_name As String
        Dim a() As String
        Dim s1 As String
        rtf = onfocusRTF
        e_name = rtf.Name

        ' The name match is case-insensitive. Every segment containing "Scenario" is left out of
        ' s1, while a(0) is kept.
        If InStr(e_name, "Scenario", CompareMethod.Text) > 0 Then

            'parse item label
            a = Split(itemLabel.Text, RS)

            s1 = a(0)
            For _currentIndex2 = 1 To UBound(a)

                If InStr(a(_currentIndex2), "Scenario") > 0 Then
                    a(_currentIndex2) = ""
                Else
                    s1 &= RS & a(_currentIndex2)
                End If

            Next _currentIndex2

            ' Only the type-tab scenario boxes write s1 back to itemLabel. The source scenarioRTF
            ' resets just its own label.
            If e_name = ATypeScenarioRTF.Name Then

                ATypeScenarioLabel.Text = "Scenario:"
                itemLabel.Text = s1

            ElseIf e_name = RTypeScenarioRTF.Name Then

                RTypeScenarioLabel.Text = "Scenario:"
                itemLabel.Text = s1

            ElseIf e_name = scenarioRTF.Name Then

                scenarioLabel.Text = "Scenario:"

            End If

        ElseIf (InStr(e_name, "Options") > 0 And rtf.ReadOnly) Then

            ' Read-only option boxes hold an imported set, so they are refused here to keep
            ' itemLabel and the boxes in step.
            MsgBox("To clear imported option set, you need to use clear button on Options Panel")
            Exit Sub

        End If

        ' Reached by scenario boxes and by any other box that is not a locked options box. The box
        ' is emptied and made editable.
        rtf.Clear()
        rtf.ReadOnly = False

    End Sub
    Private Sub getNamesButton_Click(sender As Object, e As EventArgs)

    End Sub

#End Region

End Class
