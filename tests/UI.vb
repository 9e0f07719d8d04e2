Imports System.IO
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test's body on a thread of its own, so that the program's default form instances
''' (one set per thread) start afresh, and answers its message boxes and dialogs from a timer.
''' </summary>
Public Module UI
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>What to do, once, when a modal window of the named class opens.</summary>
    Public ReadOnly OnShown As New Dictionary(Of String, Action(Of Form))
    Public DialogFont As Font
    Public DialogColor As Color
    Public ReadOnly PageDir As String = Path.Combine(Path.GetTempPath(), "velneTroPages")

    Public Sub Run(body As Action, Optional keepProfile As Boolean = False)
        Dim failure As Exception = Nothing
        Messages.Clear()
        Answers.Clear()
        OnShown.Clear()
        ' the program's module state, as it is at its start
        params = Nothing
        essayAnswers = Nothing
        onfocusRTF = Nothing
        currentPage = ""
        previousPage = ""
        evaluationCopy = True
        Dim t As New Thread(Sub()
                                Dim timer As New Windows.Forms.Timer With {.Interval = 20}
                                AddHandler timer.Tick, AddressOf Answer
                                timer.Start()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    timer.Stop()
                                    For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) Not x.InvokeRequired).ToList()
                                        f.Hide()
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        ' the profile is written beside the test host; it goes once the test is done with it
        If Not keepProfile Then File.Delete(ProfilePath)
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f.InvokeRequired OrElse Not f.Visible Then Continue For
            Select Case f.GetType().Name
                Case "MessageBoxForm"
                    Messages.Add(Field(f, "msgbox_text"))
                    If CType(Field(f, "msgbox_buttons"), MessageBoxButtons) = MessageBoxButtons.YesNo Then
                        f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Yes)
                    Else
                        f.DialogResult = DialogResult.OK
                    End If
                Case "DialogForm"
                    Dim dialog = Field(f, "owner")
                    Messages.Add(dialog.GetType().Name)
                    If TypeOf dialog Is FontDialog Then CType(dialog, FontDialog).Font = DialogFont
                    If TypeOf dialog Is ColorDialog Then CType(dialog, ColorDialog).Color = DialogColor
                    f.DialogResult = DialogResult.OK
                Case Else
                    Dim act As Action(Of Form) = Nothing
                    If f.Modal AndAlso OnShown.TryGetValue(f.GetType().Name, act) Then
                        OnShown.Remove(f.GetType().Name)
                        Dim shown = f
                        f.BeginInvoke(Sub() act(shown)) ' outside the tick, so that the timer answers its message boxes

                    End If
            End Select
        Next
    End Sub

    Private Function Field(o As Object, name As String) As Object
        Return o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    ''' <summary>Writes the profile that loginForm reads, encrypted by the program's own encrypt.</summary>
    Public Sub WriteProfile(loginPassword As String, adminPassword As String, fontSize As Integer, fontName As String, ParamArray urls() As String)
        Dim lines = {"Password:" & adminPassword, "LoginPW:" & loginPassword}.Concat(urls.Select(Function(u) "URLs:" & u)).Concat({"Fontsizes:" & fontSize, "FontName:" & fontName, "License:"})
        File.WriteAllText(ProfilePath, encrypt(String.Join(vbCrLf, lines)))
    End Sub

    Public ReadOnly Property ProfilePath As String
        Get
            Return Path.Combine(Application.StartupPath, "talmerenProfile.txt")
        End Get
    End Property

    ''' <summary>Shows loginForm as the program makes it, on a profile with the given URLs.</summary>
    Public Function ShowLogin(ParamArray urls() As String) As loginForm
        If urls.Length = 0 Then urls = {"http://127.0.0.1:8765/searchByID.php"}
        WriteProfile("secret", "boss", 11, "Courier New", urls)
        Return StartLogin()
    End Function

    ''' <summary>Shows loginForm on the profile as it stands.</summary>
    Public Function StartLogin() As loginForm
        Dim login = Global.velneTro.My.MyProject.Forms.loginForm
        login.Show()
        Return login
    End Function

    ''' <summary>Logs in and returns the main window that loginForm opens.</summary>
    Public Function OpenMain() As Form1
        Dim login = ShowLogin()
        login.loginPWText.Text = "secret"
        login.loginButton.PerformClick()
        Return Global.velneTro.My.MyProject.Forms.Form1
    End Function

    ''' <summary>Writes a page that posts the given messages, adds it to urlCombo and clicks GoTo.</summary>
    Public Sub ShowPage(main As Form1, name As String, ParamArray posts() As String)
        Directory.CreateDirectory(PageDir)
        Dim file = Path.Combine(PageDir, name & ".php")
        IO.File.WriteAllText(file, "<html><body><script>" & String.Concat(posts.Select(Function(p) "chrome.webview.postMessage(""" & p & """);" & vbLf)) & "</script></body></html>")
        main.urlCombo.SelectedIndex = main.urlCombo.Items.Add(New Uri(file).AbsoluteUri)
        main.gotoButton.PerformClick()
    End Sub

    ''' <summary>A message that the open page posts later, with no new navigation.</summary>
    Public Sub Post(main As Form1, message As String)
        main.OnWebMessageReceived(main.WebView21, New Microsoft.Web.WebView2.Core.CoreWebView2WebMessageReceivedEventArgs("""" & message & """"))
    End Sub

    ''' <summary>RTF for a line of text, compressed by the program's own RTFCompress.</summary>
    Public Function C(text As String) As String
        Return RTFCompress("{\rtf1\ansi\deff0{\fonttbl{\f0\fnil Times New Roman;}}\viewkind4\uc1\pard\f0\fs20 " & text & "\par}")
    End Function

    ''' <summary>The separators as a page's JSON message carries them: escape text.</summary>
    Public Const GS As String = "\u001d", RSx As String = "\u001e", ESC As String = "\u001b"

    ''' <summary>The boxes' texts, less the line end that Mono's RichTextBox leaves after RTF.</summary>
    Public Function Texts(boxes As IEnumerable(Of RichTextBox)) As String()
        Return boxes.Select(Function(b) b.Text.TrimEnd()).ToArray()
    End Function

    ''' <summary>A panel's option boxes, top to bottom.</summary>
    Public Function Boxes(panel As Panel) As RichTextBox()
        Return panel.Controls.OfType(Of RichTextBox).OrderBy(Function(b) b.Top).ToArray()
    End Function

    ''' <summary>The names of the tabs on show.</summary>
    Public Function Tabs(main As Form1) As String
        Return String.Join(",", main.TabControl1.TabPages.Cast(Of TabPage).Select(Function(t) t.Name))
    End Function

    ''' <summary>Runs click and returns the scripts that reached ExecuteScriptAsync.</summary>
    Public Function Scripts(click As Action) As String()
        Dim saved = Console.Out
        Dim sw As New StringWriter()
        Console.SetOut(sw)
        Try
            click()
        Finally
            Console.SetOut(saved)
        End Try
        Return sw.ToString().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Replace("ExecuteScript: ", "")).ToArray()
    End Function
End Module
