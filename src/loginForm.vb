Imports System.IO

''' <summary>
''' Holds the settings read from the profile at startup and checks the two passwords that open the
''' user form and the admin form.
''' </summary>
Public Class loginForm
    Dim key As String = "YOUR_KEY_HERE"
    Dim decryptedText As String
    Dim strings() As String
    Dim strings2() As String
    Dim urls() As String
    Dim defaultFontSize As Integer
    Dim license As String
    Dim adminPassword As String
    Dim loginPassword As String
    Dim stringx As String = ""
    Dim temInteger As Integer
    Dim textReader As StreamReader
    Dim textWriter As StreamWriter

    Private Sub loginForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The connection check only reports through message boxes and the message label. Loading
        ' goes on whatever the result.
        CheckInternetConnection()
        ' The profile is read from the application's startup folder, so the form cannot load its
        ' settings without that file.
        textReader = New IO.StreamReader(Application.StartupPath & "\talmerenProfile.txt")
        decryptedText = textReader.ReadToEnd
        textReader.Close()
        decryptedText = decrypt(decryptedText)
        ' Each CRLF-separated line of the decrypted text is one setting.
        strings = Split(decryptedText, vbCrLf)

        ' urls starts with one empty entry, and its length shows whether any URL line has been
        ' stored yet.
        ReDim urls(0)
        urls(0) = ""
        For i = 0 To UBound(strings)
            strings(i) = Trim(strings(i))
            If Len(strings(i)) < 1 Then
                Continue For
            End If
            ' Each Mid offset is the prefix length plus one. For example, "Password:" has 9
            ' characters, so Mid(...,10) takes the rest of the line. This only works when the
            ' prefix starts the line. Only the first matching branch applies to a line.
            If InStr(strings(i), "Password:") > 0 Then
                adminPassword = Trim(Mid(strings(i), 10))
            ElseIf InStr(strings(i), "LoginPW:") > 0 Then
                loginPassword = Trim(Mid(strings(i), 9))
            ElseIf InStr(strings(i), "URLs:") > 0 Then
                ' The first URL line fills slot 0. Each later one grows the array by one, so two
                ' URL lines end up in urls(0) and urls(1).
                If Len(urls(0)) > 0 Then
                    ReDim Preserve urls(UBound(urls) + 1)
                End If
                urls(UBound(urls)) = (Mid(strings(i), 6))
            ElseIf InStr(strings(i), "Fontsizes:") > 0 Then
                defaultFontSize = Int(Mid(strings(i), 11))
            ElseIf InStr(strings(i), "FontName:") > 0 Then
                defaultFontName = (Mid(strings(i), 10))
            ElseIf InStr(strings(i), "License:") > 0 Then
                license = (Mid(strings(i), 9))
            End If
        Next i
        ' If the license fails, a message is shown and loading stops. The form stays open with the
        ' settings already read, and neither login button checks the license.
        If Not checkLicense(license) Then
            MsgBox("Invalid License")
            Exit Sub
        End If
        textReader.Close()
    End Sub


    Private Sub loginButton_click(sender As Object, e As EventArgs) Handles loginButton.Click
        If Len(Trim(loginPWText.Text)) < 1 Then
            MsgBox("No password entered")
            Exit Sub
        End If
        ' The typed text is trimmed, just as the stored password was trimmed during loading, so
        ' surrounding spaces do not matter.
        If loginPassword <> Trim(loginPWText.Text) Then
            MsgBox("Wrong password")
            Exit Sub
        Else

            ' Form1 gets the URLs and font size before it is shown. This form is hidden rather
            ' than closed, so its fields stay in memory.
            Form1.getData(urls, defaultFontSize)
            Form1.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub adminLoginButton_Click(sender As Object, e As EventArgs) Handles adminLoginButton.Click
        If Len(Trim(adminPasswordText.Text)) < 1 Then
            MsgBox("No password entered")
            Exit Sub
        End If
        If adminPassword <> Trim(adminPasswordText.Text) Then

            MsgBox("Wrong password")
            Exit Sub
        Else
            ' The admin form also gets both passwords and the license. ShowDialog keeps this form
            ' waiting until the admin form closes.
            adminForm.getData(urls, defaultFontSize, loginPassword, adminPassword, license)
            adminForm.ShowDialog()
        End If


    End Sub
    Private Sub CheckInternetConnection()
        If My.Computer.Network.IsAvailable Then
            Try
                Dim ping As New System.Net.NetworkInformation.Ping()
                ' The ping waits at most 1000 ms. Any reply other than Success counts as limited
                ' access.
                Dim reply As System.Net.NetworkInformation.PingReply = ping.Send("www.google.com", 1000)
                If reply.Status = System.Net.NetworkInformation.IPStatus.Success Then
                    message.Text = "Internet connection is needed.  It is checked OK."
                Else
                    MessageBox.Show("Network is available, but internet access is limited or unavailable.")
                    message.Text = "Network is available, but access is unavailable."
                End If
            Catch ex As Exception
                MessageBox.Show("An error occurred while checking internet connection: " & ex.Message)
                message.Text = "An error occurred while checking internet connection "
            End Try
        Else
            MessageBox.Show("No network connection available.")
            message.Text = "No network connection available."
        End If
    End Sub

    Private Sub exitButton_Click(sender As Object, e As EventArgs) Handles exitButton.Click
        Me.Close()
    End Sub


    Private Sub loginPWText_KeyDown(sender As Object, e As KeyEventArgs) Handles loginPWText.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in either password box acts like clicking its button, so the same empty and
            ' wrong password checks run.
            loginButton.PerformClick()
        End If
    End Sub

    Private Sub adminPasswordText_KeyDown(sender As Object, e As KeyEventArgs) Handles adminPasswordText.KeyDown
        If e.KeyCode = Keys.Enter Then
            adminLoginButton.PerformClick()
        End If
    End Sub

    Private Sub hintButton_Click(sender As Object, e As EventArgs) Handles hintButton.Click
        MsgBox("Password is 'talmeren' unless changed.")
    End Sub
End Class
