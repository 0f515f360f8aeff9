''' <summary>
''' The hidden main window. It shows the splash; frmLoad's timer then hands over to tmrThread,
''' whose first tick closes the splash and shows the command box. Every tick polls the trade
''' board and shows a frmGuGae notice for each post newer than the newest already seen.
''' </summary>
Public Class frmMain
    Private Const sBoard As String = "http://www.inven.co.kr/board/powerbbs.php?come_idx=2093"

    Private wnHttp As WinHttp.WinHttpRequest = New WinHttp.WinHttpRequestClass()
    Private bStarted As Boolean
    ' The newest post number seen; -1 until a poll has read the board.
    Private lLast As Long = -1

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmLoad.Show()
    End Sub

    Private Sub tmrThread_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrThread.Tick
        If Not bStarted Then
            bStarted = True
            frmLoad.Close()
            frmBox.Show()
        End If
        pollBoard()
    End Sub

    ''' <summary>
    ''' The first poll only notes the newest post, so old posts do not flood the screen. A failed
    ''' fetch skips the tick.
    ''' </summary>
    Sub pollBoard()
        On Error GoTo Err
        Dim posts As New SortedList(Of Long, String)
        Dim lSeen As Long = lLast
        wnHttp.Open("GET", sBoard)
        wnHttp.Send()
        wnHttp.WaitForResponse()
        For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(wnHttp.ResponseText, "powerbbs\.php\?come_idx=2093&l=(\d+)"">(.*?)</a>")
            posts(CLng(m.Groups(1).Value)) = m.Groups(2).Value
        Next
        For Each post As KeyValuePair(Of Long, String) In posts
            If lSeen >= 0 And post.Key > lSeen Then
                Dim notice As New frmGuGae(post.Value, sBoard & "&l=" & post.Key)
                notice.Show()
            End If
            lLast = Math.Max(lLast, post.Key)
        Next
Err:
    End Sub
End Class
