' Stand-in for the WebBrowser control, which has no browser engine under Mono; compiled only off
' Windows. Navigate fetches the page with WebClient, raising DocumentCompleted on the caller's
' thread as the real control does, and the page is parsed with HtmlAgilityPack.
Namespace Global.System.Windows.Forms
    Public Class WebBrowser
        Inherits Control
        Public Event DocumentCompleted As WebBrowserDocumentCompletedEventHandler
        Public ReadOnly Property ReadyState As WebBrowserReadyState
        Public ReadOnly Property Document As HtmlDocument

        Public Sub Navigate(ByVal urlString As String)
            Dim client As New System.Net.WebClient()
            _ReadyState = WebBrowserReadyState.Loading
            AddHandler client.DownloadStringCompleted,
                Sub(sender As Object, e As System.Net.DownloadStringCompletedEventArgs)
                    ' A page that fails to load completes empty, as the real control's error page holds no story.
                    Dim page As New HtmlAgilityPack.HtmlDocument()
                    page.LoadHtml(If(e.Error Is Nothing, e.Result, ""))
                    _Document = New HtmlDocument(page)
                    _ReadyState = WebBrowserReadyState.Complete
                    RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(New Uri(urlString)))
                End Sub
            client.DownloadStringAsync(New Uri(urlString))
        End Sub
    End Class

    Public Class HtmlDocument
        Private ReadOnly page As HtmlAgilityPack.HtmlDocument

        Friend Sub New(ByVal page As HtmlAgilityPack.HtmlDocument)
            Me.page = page
        End Sub

        Public Function GetElementsByTagName(ByVal tagName As String) As IEnumerable(Of HtmlElement)
            Return page.DocumentNode.Descendants(tagName).Select(Function(node) New HtmlElement(node))
        End Function
    End Class

    Public Class HtmlElement
        Private ReadOnly node As HtmlAgilityPack.HtmlNode

        Friend Sub New(ByVal node As HtmlAgilityPack.HtmlNode)
            Me.node = node
        End Sub

        Public Function GetAttribute(ByVal attributeName As String) As String
            Return node.GetAttributeValue(attributeName, "")
        End Function

        Public ReadOnly Property InnerText As String
            Get
                Return HtmlAgilityPack.HtmlEntity.DeEntitize(node.InnerText)
            End Get
        End Property
    End Class
End Namespace
