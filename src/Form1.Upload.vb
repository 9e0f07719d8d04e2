' Copies the student's work from the form into fields of the page in WebView21 by running one
' assignment script per field. getDataToWeb writes the compressed picture RTF to "photo", and
' setNewData sets "newData" to 1. uploadAnswer saves the current item's answer into essayAnswers
' and writes all answers and lengths as comma-joined strings. It then resets "newData" to 0 and
' clicks the page's updateB button. uploadCurrentAnswer writes only the open answer and its
' length.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Async Sub getDataToWeb()
        Dim con As String
        con = ""
        Dim namePart(), elementID(), valuePart() As String
        ReDim namePart(0), elementID(0), valuePart(0)
        valuePart(0) = sRTFModule1.RTFCompress(pictureRTF.Rtf)
        elementID(0) = "photo"
        ' The value goes into a single-quoted JavaScript string literal, so it is inserted as raw
        ' text.
        con = String.Format("document.getElementById('{0}').value = '{1}';", elementID(0), valuePart(0))
        Await WebView21.CoreWebView2.ExecuteScriptAsync(con)

    End Sub
    Private Async Sub setNewData()
        Dim namePart(), elementID(), valuePart() As String
        ReDim namePart(0), elementID(0), valuePart(0)
        ' The Integer 1 becomes "1" when stored, and uploadAnswer later sets this field back to
        ' "0".
        valuePart(0) = 1
        elementID(0) = "newData"

        namePart(0) = String.Format("document.getElementById('{0}').value = '{1}';", elementID(0), valuePart(0))
        Await WebView21.CoreWebView2.ExecuteScriptAsync(namePart(0))


    End Sub
    Private Async Sub uploadAnswer()
        Dim ansString As String = ""
        Dim lengthString As String = "0"
        Dim NamePart(), valuePart(), elementId() As String
        ReDim NamePart(2), valuePart(2), elementId(2)
        Dim tasks(3) As Task
        Dim itemParts() As String = Split(itemLabel.Text, ":")
        Dim itemIndex As Integer
        ' The part after the first ":" in itemLabel is the item index; when it is empty, no answer
        ' is stored before the upload.
        If Len(itemParts(1)) > 0 Then
            itemIndex = Int(itemParts(1))
            essayAnswers(itemIndex) = sRTFModule1.RTFCompress(studAnswerRTF.Rtf)
            essayAnswerLengths(itemIndex) = Len(Trim(studAnswerRTF.Text))
        End If
        ' Index 0 is skipped. With answers "a","b" and lengths 3,5, this gives ",a,b" and "0,3,5",
        ' so each string has a blank or zero first entry.
        For _currentIndex2 = 1 To UBound(essayAnswers)
            ansString &= "," & essayAnswers(_currentIndex2)
            lengthString &= "," & essayAnswerLengths(_currentIndex2)
        Next
        valuePart(0) = ansString
        elementId(0) = "answerStr"
        NamePart(0) = String.Format("document.getElementById('{0}').value = '{1}';", elementId(0), valuePart(0))

        valuePart(1) = lengthString
        elementId(1) = "answerLengthStr"
        NamePart(1) = String.Format("document.getElementById('{0}').value = '{1}';", elementId(1), valuePart(1))
        valuePart(2) = 0
        elementId(2) = "newData"
        NamePart(2) = String.Format("document.getElementById('{0}').value = '{1}';", elementId(2), valuePart(2))
        Dim cmd As String = "bufferForm.updateB.click();"
        tasks(0) = WebView21.CoreWebView2.ExecuteScriptAsync(NamePart(0))
        tasks(1) = WebView21.CoreWebView2.ExecuteScriptAsync(NamePart(1))
        tasks(2) = WebView21.CoreWebView2.ExecuteScriptAsync(NamePart(2))

        ' The three field writes must finish before the click, so the page sends the values just
        ' set.
        Await Task.WhenAll(tasks(0), tasks(1), tasks(2))
        Await WebView21.CoreWebView2.ExecuteScriptAsync(cmd)
    End Sub
    Private Async Sub uploadCurrentAnswer()

        Dim ansLength As Integer = 0
        Dim NamePart(), valuePart(), elementId() As String
        ReDim NamePart(1), valuePart(1), elementId(1)


        Dim theEssayId As Integer = params(2)
        Dim ans As String = sRTFModule1.RTFCompress(studAnswerRTF.Rtf)
        ' This length counts the untrimmed text, unlike uploadAnswer's trimmed length.
        ansLength = Len(studAnswerRTF.Text)

        valuePart(0) = ans
        elementId(0) = "currentAnswerStr"
        NamePart(0) = String.Format("document.getElementById('{0}').value = '{1}';", elementId(0), valuePart(0))
        valuePart(1) = ansLength
        elementId(1) = "currentAnswerLength"
        NamePart(1) = String.Format("document.getElementById('{0}').value = '{1}';", elementId(1), valuePart(1))
        Await WebView21.CoreWebView2.ExecuteScriptAsync(NamePart(0))

        Await WebView21.CoreWebView2.ExecuteScriptAsync(NamePart(1))
    End Sub

End Class
