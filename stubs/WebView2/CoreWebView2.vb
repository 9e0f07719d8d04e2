' Stand-in for Microsoft.Web.WebView2.Core, whose real browser core needs Edge's WebView2 runtime
' on Windows: the members that the project calls. With no script engine, ExecuteScriptAsync writes
' each script to standard output on one line (line breaks as \r and \n) and returns "null".
Namespace Microsoft.Web.WebView2.Core
    Public Class CoreWebView2
        Public Function ExecuteScriptAsync(javaScript As String) As Threading.Tasks.Task(Of String)
            Console.WriteLine("ExecuteScript: " & javaScript.Replace(vbCr, "\r").Replace(vbLf, "\n"))
            Return Threading.Tasks.Task.FromResult("null")
        End Function
    End Class

    Public Class CoreWebView2SourceChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class CoreWebView2WebMessageReceivedEventArgs
        Inherits EventArgs

        Public Sub New(json As String)
            WebMessageAsJson = json
        End Sub

        Public ReadOnly Property WebMessageAsJson As String
        Public ReadOnly Property AdditionalObjects As IReadOnlyList(Of Object) = New List(Of Object)()
    End Class
End Namespace
