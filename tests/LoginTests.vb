Imports System.IO
Imports System.Reflection

Public Class LoginTests
    Private Shared Sub PressEnter(box As TextBox)
        ' OnKeyDown is protected on Control, so reflection calls it directly on the box. This
        ' feeds an Enter key to the box's key handling without a real keyboard message.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.Enter)})
    End Sub

    <Fact>
    Public Sub RightPasswordOpensMainWindowWithProfileUrlsAndFont()
        Run(Sub()
                Dim login = ShowLogin("http://127.0.0.1:8765/a.php", "http://127.0.0.1:8765/b.php")
                login.loginPWText.Text = "secret"
                login.loginButton.PerformClick()
                ' This is the VB default instance of Form1, the same object that a successful
                ' login shows.
                Dim main = Global.velneTro.My.MyProject.Forms.Form1
                Assert.True(main.Visible)
                Assert.False(login.Visible)
                Assert.Equal({"http://127.0.0.1:8765/a.php", "http://127.0.0.1:8765/b.php"}, main.urlCombo.Items.Cast(Of String)())
                Assert.Equal("Courier New", main.ATypeQuestionRTF.Font.OriginalFontName)
                Assert.Equal(11.0F, main.ATypeQuestionRTF.Font.Size)
                ' Messages keeps every message raised during the run, so this only checks that the
                ' license notice appeared at some point during login.
                Assert.Contains("Invalid License", Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub EnterInThePasswordBoxLogsIn()
        Run(Sub()
                Dim login = ShowLogin()
                login.loginPWText.Text = "secret"
                PressEnter(login.loginPWText)
                Assert.True(Global.velneTro.My.MyProject.Forms.Form1.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub EmptyOrWrongPasswordIsRefused()
        Run(Sub()
                Dim login = ShowLogin()
                Messages.Clear()
                login.loginButton.PerformClick()
                login.loginPWText.Text = "guess"
                PressEnter(login.loginPWText)
                Assert.Equal({"No password entered", "Wrong password"}, Messages)
                ' After both refusals the login form must still be showing.
                Assert.True(login.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub HintShowsThePassword()
        Run(Sub()
                ShowLogin().hintButton.PerformClick()
                ' Only the newest message is checked, so messages raised earlier while opening the
                ' form do not matter.
                Assert.Equal("Password is 'talmeren' unless changed.", Messages.Last())
            End Sub)
    End Sub
End Class
