' Replacement for the WinHttp COM library, which can't be had here (no COM). It holds only what
' telrafen calls, written from those callers: a synchronous request through System.Net, which
' honours the http_proxy setting. A failed request raises an error, as WinHttp does.

Public Interface WinHttpRequest
    Sub Open(ByVal Method As String, ByVal Url As String)
    Sub Send()
    Function WaitForResponse() As Boolean
    ReadOnly Property ResponseText As String
End Interface

Public Class WinHttpRequestClass
    Implements WinHttpRequest

    Private sMethod, sUrl, sText As String

    Public Sub Open(ByVal Method As String, ByVal Url As String) Implements WinHttpRequest.Open
        sMethod = Method
        sUrl = Url
        sText = ""
    End Sub

    ''' <summary>
    ''' The body is decoded by the charset the response names, else as UTF-8.
    ''' </summary>
    Public Sub Send() Implements WinHttpRequest.Send
        Dim request As HttpWebRequest = CType(WebRequest.Create(sUrl), HttpWebRequest)
        request.Method = sMethod
        Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
            Dim charset As String = RegularExpressions.Regex.Match(response.ContentType, "charset=""?([\w-]+)").Groups(1).Value
            Using reader As New StreamReader(response.GetResponseStream(), If(charset = "", Encoding.UTF8, Encoding.GetEncoding(charset)))
                sText = reader.ReadToEnd()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Send has already waited for the whole response.
    ''' </summary>
    Public Function WaitForResponse() As Boolean Implements WinHttpRequest.WaitForResponse
        Return True
    End Function

    Public ReadOnly Property ResponseText As String Implements WinHttpRequest.ResponseText
        Get
            Return sText
        End Get
    End Property
End Class
