' Stand-in for the game's web site (character page) and the trade board, which can't be reached
' here. It listens on 127.0.0.1 and is reached as the HTTP proxy (http_proxy), so every request
' arrives with its whole URL. It answers from characters.txt and board.txt beside it, read anew on
' every request. Written from its callers: frmUser.srcUser and frmMain's polling.
'   mono web.exe [port]     (8080 when no port is given)

Public Module Server
    Private ReadOnly sFolder As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)

    Sub Main(ByVal args As String())
        Dim listener As TcpListener = Start(If(args.Length > 0, CInt(args(0)), 8080))
        Console.WriteLine("web stand-in on " & listener.LocalEndpoint.ToString())
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Serves on a background thread until the listener is stopped. Port 0 takes a free port.
    ''' </summary>
    Public Function Start(ByVal port As Integer) As TcpListener
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim worker As New Thread(Sub() Serve(listener))
        worker.IsBackground = True
        worker.Start()
        Return listener
    End Function

    Private Sub Serve(ByVal listener As TcpListener)
        Do
            Dim client As TcpClient
            Try
                client = listener.AcceptTcpClient()
            Catch ex As SocketException
                Exit Sub
            End Try
            Using client
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim sUrl As String = reader.ReadLine().Split(" "c)(1)
                Do While reader.ReadLine() <> ""
                Loop
                Dim sPage As String = Page(sUrl)
                Dim body As Byte() = Encoding.UTF8.GetBytes(If(sPage, "Not Found"))
                Dim head As Byte() = Encoding.ASCII.GetBytes(If(sPage Is Nothing, "HTTP/1.1 404 Not Found", "HTTP/1.1 200 OK") & vbCrLf &
                    "Content-Type: text/html; charset=utf-8" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub

    ''' <summary>
    ''' The page for a URL, or Nothing where the stand-in has none.
    ''' </summary>
    Function Page(ByVal sUrl As String) As String
        Dim parts As String() = sUrl.Split("?"c)
        Dim query As New Dictionary(Of String, String)
        For Each pair As String In If(parts.Length > 1, parts(1), "").Split("&"c)
            Dim kv As String() = pair.Split("="c)
            If kv.Length = 2 Then query(kv(0)) = Unescape(kv(1))
        Next
        If parts(0).EndsWith("heroes.nexon.com/Common/Achievement/CharacterInfo.aspx") Then
            Return CharacterPage(query("ServerName"), query("GameID"))
        ElseIf parts(0).EndsWith("www.inven.co.kr/board/powerbbs.php") Then
            Return BoardPage()
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Undoes %uXXXX escapes, whose % System.Net may have escaped again as %25, then UTF-8 ones.
    ''' </summary>
    Function Unescape(ByVal value As String) As String
        value = Regex.Replace(value.Replace("%25u", "%u"), "%u([0-9A-Fa-f]{4})", Function(m) ChrW(Convert.ToInt32(m.Groups(1).Value, 16)))
        Return Uri.UnescapeDataString(value)
    End Function

    Private Function Rows(ByVal sFile As String) As IEnumerable(Of String())
        Return From line In File.ReadAllLines(Path.Combine(sFolder, sFile), Encoding.UTF8)
               Where line <> "" AndAlso Not line.StartsWith("#")
               Select line.Split(ControlChars.Tab)
    End Function

    ''' <summary>
    ''' The character page holds each field behind the marker that srcUser cuts at, and the
    ''' avatar URL whose fifth piece starts with the ID.
    ''' </summary>
    Private Function CharacterPage(ByVal sServer As String, ByVal sNick As String) As String
        Dim c As String() = Rows("characters.txt").FirstOrDefault(Function(r) r(0) = sServer AndAlso r(1) = sNick)
        If c Is Nothing Then
            Return "<html><body><p class=""error"">캐릭터가 존재하지 않습니다.</p></body></html>"
        End If
        Dim sLink As String = If(c(8) = "", "", "<a href=""" & c(8) & """>" & c(8) & "</a>")
        Return "<html><body>" & vbCrLf &
            "<p class=""motto"">" & c(9) & "</p>" & vbCrLf &
            "<div class=""name""><span>플레이어</span>" & c(4) & "<b>" & c(1) & "</b></div>" & vbCrLf &
            "<div class=""avatar"" style=""background:url('http://avatar.heroes.nexon.com/character/" & c(5) & "/full/" & c(2) & "_full.png');""></div>" & vbCrLf &
            "<ul>" & vbCrLf &
            "<li><span>캐릭터 타입</span>" & c(5) & "</li>" & vbCrLf &
            "<li><span>캐릭터 레벨</span>" & c(3) & "</li>" & vbCrLf &
            "<li><span>성별 / 나이</span> " & c(6) & "</li>" & vbCrLf &
            "<li><span>소속 길드명</span><a href=""#guild"">" & c(7) & "</a></li>" & vbCrLf &
            "<li><span>블로그/홈피</span>" & sLink & "<!-- 주소가 없을때는 비워 둔다 --></li>" & vbCrLf &
            "</ul>" & vbCrLf & "</body></html>"
    End Function

    Private Function BoardPage() As String
        Dim sPage As String = "<html><body><table>" & vbCrLf
        For Each post As String() In Rows("board.txt").Reverse()
            sPage &= "<tr><td>" & post(0) & "</td><td><a href=""powerbbs.php?come_idx=2093&l=" & post(0) & """>" & post(1) & "</a></td></tr>" & vbCrLf
        Next
        Return sPage & "</table></body></html>"
    End Function
End Module
