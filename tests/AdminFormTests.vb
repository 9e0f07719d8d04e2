Imports System.IO

''' <summary>
''' In each test the handler given to OnShown receives the adminForm once it is shown, and the
''' checks after the click rely on that handler having already run.
''' </summary>
Public Class AdminFormTests
    <Fact>
    Public Sub AdminPasswordOpensTheSettingsWithTheProfile()
        Run(Sub()
                Dim login = ShowLogin("http://127.0.0.1:8765/a.php", "http://127.0.0.1:8765/b.php")
                Dim seen As adminForm = Nothing
                OnShown("adminForm") = Sub(f)
                                           seen = f
                                           f.Close()
                                       End Sub
                login.adminPasswordText.Text = "boss"
                login.adminLoginButton.PerformClick()
                ' getData joins the profile's URLs with vbCrLf, so two URLs read back as one
                ' string with a CR LF between them.
                Assert.Equal("http://127.0.0.1:8765/a.php" & vbCrLf & "http://127.0.0.1:8765/b.php", seen.urlsText.Text)
                ' The font name box is filled from defaultFontName rather than from a getData
                ' argument, and the licence box is empty for this profile.
                Assert.Equal({"11", "Courier New", "secret", "boss", ""}, {seen.fontSizeText.Text, seen.fontNameText.Text, seen.loginPWText.Text, seen.adminPasswordText.Text, seen.licenseText.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub SavedChangesAreReadAtTheNextStart()
        Run(Sub()
                Dim login = ShowLogin("http://127.0.0.1:8765/a.php")
                OnShown("adminForm") = Sub(f)
                                           Dim admin = CType(f, adminForm)
                                           admin.loginPWText.Text = "newpass"
                                           ' the box joins typed lines with a bare line feed
                                           admin.urlsText.Text = "http://127.0.0.1:8765/a.php" & vbLf & "http://127.0.0.1:8765/c.php" & vbLf
                                           ' Save trims each entry of urlsText.Lines; the empty
                                           ' line after the trailing line feed has length 0 and is
                                           ' dropped, so exactly two URLs: lines are written
                                           ' before Save closes the form.
                                           admin.saveButton.PerformClick()
                                       End Sub
                login.adminPasswordText.Text = "boss"
                login.adminLoginButton.PerformClick()
            End Sub, keepProfile:=True)
        ' This second run starts the login afresh and only passes if the profile written by the
        ' first run, which asked to keep it, is read back.
        Run(Sub()
                Dim login = StartLogin()
                login.loginPWText.Text = "newpass"
                login.loginButton.PerformClick()
                Dim main = Global.velneTro.My.MyProject.Forms.Form1
                Assert.True(main.Visible)
                ' The combo receives the URLs in the order they were saved, with the blank line
                ' gone.
                Assert.Equal({"http://127.0.0.1:8765/a.php", "http://127.0.0.1:8765/c.php"}, main.urlCombo.Items.Cast(Of String)())
            End Sub)
    End Sub

    <Fact>
    Public Sub EmptyPasswordOrBadFontSizeIsNotSaved()
        Run(Sub()
                Dim login = ShowLogin()
                Dim before = File.ReadAllText(ProfilePath)
                OnShown("adminForm") = Sub(f)
                                           Dim admin = CType(f, adminForm)
                                           ' A single space trims to length 0, so Save stops at
                                           ' the password check before anything is written.
                                           admin.adminPasswordText.Text = " "
                                           admin.saveButton.PerformClick()
                                           admin.adminPasswordText.Text = "boss"
                                           ' Integer.TryParse rejects 10.5, so this save also
                                           ' returns before File.WriteAllText; exit then closes
                                           ' the form without saving.
                                           admin.fontSizeText.Text = "10.5"
                                           admin.saveButton.PerformClick()
                                           admin.exitButton.PerformClick()
                                       End Sub
                login.adminPasswordText.Text = "boss"
                login.adminLoginButton.PerformClick()
                Assert.Equal({"No password entered", "Font size must be a whole number"}, Messages.Skip(Messages.Count - 2))
                ' Both refused saves must leave the profile file exactly as it was read before the
                ' form opened.
                Assert.Equal(before, File.ReadAllText(ProfilePath))
            End Sub)
    End Sub

    <Fact>
    Public Sub EmptyOrWrongAdminPasswordIsRefused()
        Run(Sub()
                Dim login = ShowLogin()
                ' Clearing first leaves Messages holding only the two refusals below.
                Messages.Clear()
                login.adminLoginButton.PerformClick()
                ' secret is this profile's login password, not its admin password, so here it
                ' counts as wrong.
                login.adminPasswordText.Text = "secret"
                login.adminLoginButton.PerformClick()
                Assert.Equal({"No password entered", "Wrong password"}, Messages)
            End Sub)
    End Sub
End Class
