Imports System.IO

Public Class adminForm

    ''' <summary>
    ''' Fills the boxes with the profile that loginForm has read.
    ''' </summary>
    Public Sub getData(_urls() As String, _defaultFontSize As Integer, _loginPassword As String, _adminPassword As String, _license As String)
        urlsText.Text = Join(_urls, vbCrLf)
        fontSizeText.Text = _defaultFontSize
        fontNameText.Text = defaultFontName
        loginPWText.Text = _loginPassword
        adminPasswordText.Text = _adminPassword
        licenseText.Text = _license
    End Sub

    Private Sub saveButton_Click(sender As Object, e As EventArgs) Handles saveButton.Click
        Dim fontSize As Integer
        ' An empty password would lock the next start out, and a font size that is not a whole
        ' number would make loginForm's Int() fail, so neither is written.
        If Len(Trim(loginPWText.Text)) < 1 Or Len(Trim(adminPasswordText.Text)) < 1 Then
            MsgBox("No password entered")
            Exit Sub
        End If
        If Not Integer.TryParse(Trim(fontSizeText.Text), fontSize) Then
            MsgBox("Font size must be a whole number")
            Exit Sub
        End If
        Dim lines As New List(Of String) From {"Password:" & Trim(adminPasswordText.Text), "LoginPW:" & Trim(loginPWText.Text)}
        For Each url In urlsText.Lines
            If Len(Trim(url)) > 0 Then lines.Add("URLs:" & Trim(url))
        Next
        lines.Add("Fontsizes:" & fontSize)
        lines.Add("FontName:" & Trim(fontNameText.Text))
        lines.Add("License:" & Trim(licenseText.Text))
        File.WriteAllText(Application.StartupPath & "\talmerenProfile.txt", encrypt(Join(lines.ToArray(), vbCrLf)))
        Me.Close()
    End Sub

    Private Sub exitButton_Click(sender As Object, e As EventArgs) Handles exitButton.Click
        Me.Close()
    End Sub
End Class
