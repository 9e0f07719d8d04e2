' Rebuilds the form's tab pages for the current item according to genericTypeID: the option-list
' types, the R-type pair, the essay/numeric pair, or a single default page. For option types it
' cuts the arrays of option text boxes and labels back to the fixed designer controls and clears
' them. It then fills the parameter combo and answer letters from typeParameter and sets single or
' multiple answer selection. genericTypeID and typeParameter must be set before the call, and the
' loop counter _currentIndex2 is shared form state. Dispose frees the designer components before
' the base form.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each branch first clears the tab control and then inserts its pages at 0 and 1, so only that
    ''' pair remains, in that order, whatever was showing before.
    ''' </summary>
    Private Sub setTabDetails()
        'used to initialise tab parameters for a new item
        'select case type

        Select Case genericTypeID
            Case gAType, gXType, gKType, gAType6, gMXType, gAPickN, gAType6, gKType
                TabControl1.TabPages.Clear()
                TabControl1.TabPages.Insert(0, TabATypeA)
                TabControl1.TabPages.Insert(1, TabATypeB)
                ' Entries above index 2 are taken off the panel before ReDim Preserve drops them
                ' from the arrays, so no stray controls remain; when the arrays already end at 2
                ' the loop body never runs.
                For _currentIndex2 = 3 To UBound(AtypeOptionsRTFs)
                    ATypeOptionsPanel.Controls.Remove(AtypeOptionsRTFs(_currentIndex2))
                    ATypeOptionsPanel.Controls.Remove(AtypeOptionsLabels(_currentIndex2))
                Next
                ReDim Preserve AtypeOptionsRTFs(2)
                ReDim Preserve AtypeOptionsLabels(2)
                ' Slots 0 to 2 are pointed back at the fixed intro box and two option boxes, so
                ' the arrays match the designer controls whatever they held before.
                AtypeOptionsLabels(0) = ATypeOptionsLabel
                AtypeOptionsLabels(1) = ATypeOptionsLabel1
                AtypeOptionsLabels(2) = ATypeOptionsLabel2
                AtypeOptionsRTFs(0) = ATypeOptionsIntroRTF
                AtypeOptionsRTFs(1) = ATypeOptionsRTF1
                AtypeOptionsRTFs(2) = ATypeOptionsRTF2
                For _currentIndex2 = 0 To 2
                    AtypeOptionsRTFs(_currentIndex2).Visible = True
                    AtypeOptionsRTFs(_currentIndex2).Text = ""
                    AtypeOptionsLabels(_currentIndex2).Visible = True

                Next
                ATypeParamCombo.Visible = True
                ' The X type fixes typeParameter at 2 before doOptions is called, then fills and
                ' locks the two answers as True and False; only the intro stays editable.
                If genericTypeID = gXType Then
                    ATypeParamCombo.Visible = False
                    typeParameter = 2
                    doOptions(AtypeOptionsRTFs, AtypeOptionsLabels, ATypeOptionsPanel, Nothing)
                    ATypeOptionsRTF1.Text = "True"
                    ATypeOptionsRTF2.Text = "False"
                    ATypeOptionsIntroRTF.ReadOnly = False
                    ATypeOptionsRTF1.ReadOnly = True
                    ATypeOptionsRTF2.ReadOnly = True
                ElseIf genericTypeID = gAType Or genericTypeID = gMXType Or genericTypeID = gKType Then
                    ATypeParamCombo.Items.Clear()
                    For _currentIndex2 = 3 To 5
                        ' Items read "3C", "4D", "5E" with no space, because Chr(64 + n) is the
                        ' nth capital letter. Index 0 is 3, so typeParameter 4 selects index 1,
                        ' "4D".
                        ATypeParamCombo.Items.Add(_currentIndex2 & Chr(64 + _currentIndex2))
                    Next
                    ATypeParamCombo.SelectedIndex = typeParameter - 3
                    If genericTypeID = gKType Then
                        ATypeParamCombo.Visible = False
                        ATypeOptionsRTF1.Text = "1, 2 & 3 correct"
                        ATypeOptionsRTF2.Text = "1 & 3 Correct"
                        AtypeOptionsRTFs(3).Text = "2 & 4 Correct"
                        AtypeOptionsRTFs(4).Text = "only 4 is correct"
                        AtypeOptionsRTFs(5).Text = "All 4 are correct"
                    End If
                    AtypeOptionsRTFs(0).ReadOnly = False
                    ' The intro box is always editable. Boxes 1 to typeParameter are locked for
                    ' the K type, which uses preset answer text, and editable for the other types.
                    For _currentIndex2 = 1 To typeParameter
                        If genericTypeID = gKType Then
                            AtypeOptionsRTFs(_currentIndex2).ReadOnly = True
                        Else
                            AtypeOptionsRTFs(_currentIndex2).ReadOnly = False
                        End If
                    Next
                ElseIf genericTypeID = gAPickN Or genericTypeID = gAType6 Then
                    ATypeParamCombo.Items.Clear()
                    If genericTypeID = gAPickN Then
                        ' PickN offers "5 E" through "26 Z", so the index is typeParameter minus
                        ' 5. The A6 list starts at 6, so typeParameter 8 gives index 2, "8 H".
                        For _currentIndex2 = 5 To 26
                            ATypeParamCombo.Items.Add(_currentIndex2 & " " & Chr(64 + _currentIndex2))
                        Next
                        ATypeParamCombo.SelectedIndex = typeParameter - 5
                    Else
                        For _currentIndex2 = 6 To 26
                            ATypeParamCombo.Items.Add(_currentIndex2 & " " & Chr(64 + _currentIndex2))
                        Next
                        ATypeParamCombo.SelectedIndex = typeParameter - 6
                    End If
                End If
                ATypeAnswerList.Items.Clear()
                ' One letter per option, from Chr(65 + i): typeParameter 4 gives A, B, C, D.
                For _currentIndex2 = 0 To typeParameter - 1
                    ATypeAnswerList.Items.Add(Chr(65 + _currentIndex2))
                Next
                ' PickN and MX allow several keyed answers, each toggled by a click; the others
                ' allow only one.
                If genericTypeID = gAPickN Or genericTypeID = gMXType Then
                    ATypeAnswerList.SelectionMode = SelectionMode.MultiSimple
                Else
                    ATypeAnswerList.SelectionMode = SelectionMode.One
                End If

            Case gRType, gRPickN
                TabControl1.TabPages.Clear()
                TabControl1.TabPages.Insert(0, TabRTypeA)
                TabControl1.TabPages.Insert(1, TabRTypeB)
                ' The R branch keeps six fixed controls, indices 0 to 5, trimming anything above
                ' them in the same way as the option-list branch.
                RtypeOptionsRTFs(0).Text = ""
                For _currentIndex2 = 6 To UBound(RtypeOptionsRTFs)
                    RtypeOptionsPanel.Controls.Remove(RtypeOptionsRTFs(_currentIndex2))
                    RtypeOptionsPanel.Controls.Remove(RtypeOptionsLabels(_currentIndex2))
                Next
                ReDim Preserve RtypeOptionsRTFs(5)
                ReDim Preserve RtypeOptionsLabels(5)
                RtypeOptionsLabels(0) = RTypeOptionsLabel
                RtypeOptionsLabels(1) = RTypeOptionsLabel1
                RtypeOptionsLabels(2) = RTypeOptionsLabel2
                RtypeOptionsLabels(3) = RTypeOptionsLabel3
                RtypeOptionsLabels(4) = RTypeOptionsLabel4
                RtypeOptionsLabels(5) = RTypeOptionsLabel5
                RtypeOptionsRTFs(0) = RTypeOptionsIntroRTF
                RtypeOptionsRTFs(1) = RTypeOptionsRTF1
                RtypeOptionsRTFs(2) = RTypeOptionsRTF2
                RtypeOptionsRTFs(3) = RTypeOptionsRTF3
                RtypeOptionsRTFs(4) = RTypeOptionsRTF4
                RtypeOptionsRTFs(5) = RTypeOptionsRTF5
                For _currentIndex2 = 0 To 5
                    RtypeOptionsRTFs(_currentIndex2).Visible = True
                    RtypeOptionsRTFs(_currentIndex2).Text = ""
                    RtypeOptionsLabels(_currentIndex2).Visible = True

                Next
                RTypeParamCombo.Items.Clear()
                ' As with PickN, the combo starts at 5, so typeParameter 7 selects index 2, "7 G".
                For _currentIndex2 = 5 To 26
                    RTypeParamCombo.Items.Add(_currentIndex2 & " " & Chr(64 + _currentIndex2))
                Next
                RTypeParamCombo.Visible = True
                RTypeParamCombo.SelectedIndex = typeParameter - 5
                RtypeAnswerList.Items.Clear()
                For _currentIndex2 = 0 To typeParameter - 1
                    RtypeAnswerList.Items.Add(Chr(65 + _currentIndex2))
                Next
                ' Only RPickN accepts multiple answers; the plain R type takes a single letter.
                If genericTypeID = gRPickN Then
                    RtypeAnswerList.SelectionMode = SelectionMode.MultiSimple
                Else
                    RtypeAnswerList.SelectionMode = SelectionMode.One
                End If
            ' Essay and numeric items only swap pages; the option arrays and combos are left
            ' untouched.
            Case gEssay, gSNumeric
                TabControl1.TabPages.Clear()
                TabControl1.TabPages.Insert(0, TabEssayA)
                TabControl1.TabPages.Insert(1, TabEssayB)

            Case Else
                TabControl1.TabPages.Clear()
                TabControl1.TabPages.Insert(0, TabItem)
                ' Only this branch sets currentPage, marking that the single default page is
                ' showing.
                currentPage = "defaultPage"
        End Select

    End Sub

    ''' <summary>
    ''' The Finally block makes sure the base form is always disposed, even if releasing components
    ''' throws. components is released only when disposing is True.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
