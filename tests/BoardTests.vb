''' <summary>
''' Drives frmMain.pollBoard through the local web server, rewriting board.txt between polls because
''' the server re-reads it on each request, and checks that only posts newer than the last one seen
''' open frmGuGae notices.
''' </summary>
Public Class BoardTests
    Private Shared Sub Board(ByVal ParamArray posts As String())
        IO.File.WriteAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "board.txt"), posts)
    End Sub

    Private Shared Function Notices() As telrafen.frmGuGae()
        Return Application.OpenForms.OfType(Of telrafen.frmGuGae)().ToArray()
    End Function

    <Fact>
    Public Sub New_post_after_the_first_poll_shows_one_notice()
        UseWeb()
        CloseNotices()
        ' On the first poll lLast is -1, so nothing is shown and lLast becomes 8.
        Board("8" & vbTab & "older", "7" & vbTab & "old")
        Dim main As New telrafen.frmMain
        main.pollBoard()
        Assert.Empty(Notices())

        Board("9" & vbTab & "[팝니다] 새 글", "8" & vbTab & "older", "7" & vbTab & "old")
        main.pollBoard()
        Dim notice As telrafen.frmGuGae = Assert.Single(Notices())
        Assert.Equal("[팝니다] 새 글", notice.Controls("messageLabel").Text)
        Assert.Equal("http://www.inven.co.kr/board/powerbbs.php?come_idx=2093&l=9", Field(notice, "cURL"))

        CloseNotices()
        ' Both 10 and 11 exceed 9, and the SortedList walks its keys in ascending order, so "new"
        ' opens before "newer".
        Board("11" & vbTab & "newer", "10" & vbTab & "new", "9" & vbTab & "[팝니다] 새 글")
        main.pollBoard()
        Assert.Equal({"new", "newer"}, Notices().Select(Function(n) n.Controls("messageLabel").Text))
        CloseNotices()
    End Sub

    <Fact>
    Public Sub Failed_fetch_shows_nothing()
        NoWeb()
        CloseNotices()
        Dim main As New telrafen.frmMain
        main.pollBoard()
        UseWeb()
        ' The failed fetch left lLast at -1, so this poll counts as the first and only records
        ' post numbers.
        main.pollBoard()
        Assert.Empty(Notices())
    End Sub
End Class
