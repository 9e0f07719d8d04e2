' Stand-in for Microsoft.Web.WebView2.WinForms.WebView2. The real control needs Edge's WebView2
' runtime on Windows and cannot run under Mono, so this one reads the page at Source (file or
' http), shows its text as plain text, and replays each chrome.webview.postMessage("...") call in
' the page as a WebMessageReceived event, in page order. It runs no script and renders nothing.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Net
Imports System.Text.RegularExpressions
Imports Microsoft.Web.WebView2.Core

Namespace Microsoft.Web.WebView2.WinForms
    Public Class WebView2
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly pageText As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}
        Private _source As Uri

        Public Sub New()
            Controls.Add(pageText)
        End Sub

        Public Property AllowExternalDrop As Boolean
        Public Property CreationProperties As Object
        Public Property DefaultBackgroundColor As Color
        Public Property ZoomFactor As Double
        Public ReadOnly Property CoreWebView2 As CoreWebView2

        Public Event SourceChanged As EventHandler(Of CoreWebView2SourceChangedEventArgs)
        Public Event WebMessageReceived As EventHandler(Of CoreWebView2WebMessageReceivedEventArgs)

        Public Property Source As Uri
            Get
                Return _source
            End Get
            Set(value As Uri)
                Dim page As String
                Try
                    Using client As New WebClient()
                        client.Encoding = System.Text.Encoding.UTF8
                        page = client.DownloadString(value)
                    End Using
                Catch ex As Exception
                    page = ex.Message
                End Try
                _source = value
                If _CoreWebView2 Is Nothing Then _CoreWebView2 = New CoreWebView2()
                pageText.Text = page
                Raise(Sub() RaiseEvent SourceChanged(Me, New CoreWebView2SourceChangedEventArgs()))
                For Each m As Match In Regex.Matches(page, "chrome\.webview\.postMessage\(\s*(""(?:[^""\\]|\\.)*"")\s*\)")
                    Raise(Sub() RaiseEvent WebMessageReceived(Me, New CoreWebView2WebMessageReceivedEventArgs(m.Groups(1).Value)))
                Next
            End Set
        End Property

        ' As with the real control, whose events come through the browser runtime, a handler's
        ' exception goes back to the browser and the page's later events still arrive; it is
        ' written to standard error here.
        Private Sub Raise(handler As Action)
            Try
                handler()
            Catch ex As Exception
                Console.Error.WriteLine("WebView2 event handler failed: " & ex.Message)
            End Try
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
