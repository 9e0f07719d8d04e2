' Shows an enlarged copy of a caller's RichTextBox and copies edits back when closed. setRTF must
' hand over the source box before Load copies its RTF and mirrors its ReadOnly state, hiding the
' toolbar when read-only. Toolbar buttons pass the inner box to the shared helpers allEdit,
' viewPlus and ViewMinus.
Imports System.Reflection
Public Class enlargeForm
    ''' <summary>
    ''' The caller's own control, kept by reference, so the write-back on close changes the caller's
    ''' box directly.
    ''' </summary>
    Dim callRTF As RichTextBox

    ''' <summary>
    ''' Must be called before the form loads, because Load fills the view from callRTF and reads
    ''' its ReadOnly, and fails while it is Nothing.
    ''' </summary>
    Sub setRTF(ByRef _rtf As RichTextBox)
        callRTF = _rtf


    End Sub

    Private Sub enlargeForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.RichTextBox1.Rtf = callRTF.Rtf
        If callRTF.ReadOnly Then
            RichTextBox1.ReadOnly = True
            toolStrip1.Visible = False

        Else
            RichTextBox1.ReadOnly = False
            toolStrip1.Visible = True
        End If
    End Sub

    Private Sub allEditButton_Click(sender As Object, e As EventArgs) Handles superscriptButton.Click, formatButton.Click, copyButton.Click, clearButton.Click, undoButton.Click, subScriptButton.Click, resetFormatButton.Click, PasteButton.Click, colorButton.Click, CutButton.Click
        ' Any error from allEdit is shown as a message naming the form, method and error text
        ' rather than thrown.
        On Error GoTo 888
        allEdit(RichTextBox1, sender, e)
        Exit Sub
888:
        MsgBox(Me.Name & ":" & MethodBase.GetCurrentMethod.Name & "::" & Err.Description)
    End Sub

    Private Sub viewPlusButton_Click(sender As Object, e As EventArgs) Handles viewPlusButton.Click
        viewPlus(RichTextBox1)
    End Sub

    Private Sub ViewMinusButton_Click(sender As Object, e As EventArgs) Handles ViewMinusButton.Click
        ViewMinus(RichTextBox1)
    End Sub

    Sub setTemplate(ByRef rtfString As String)

        ' Puts the current RTF and rtfString inside a new outer rtf1 group, so the existing
        ' document becomes nested in it.
        RichTextBox1.Rtf = "{\rtf1 " & RichTextBox1.Rtf & rtfString & " }"
    End Sub

    Private Sub enlargeForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs however the form closes, so an editable view always overwrites the caller's
        ' content; a read-only view leaves it untouched.
        If RichTextBox1.ReadOnly = False Then
            Me.callRTF.Rtf = Me.RichTextBox1.Rtf

        End If
    End Sub

    Private Sub quitCmd_Click(sender As Object, e As EventArgs) Handles quitCmd.Click
        Me.Close()
    End Sub
End Class
