''' <summary>
''' Exercises frmBox and frmGuGae on a live display. Enter feeds commands through the box's private
''' key handler, xdotool sends keys and reads focus, and an xmessage window at a fixed geometry
''' gives notices a known window to sit on.
''' </summary>
Public Class BoxTests
    ''' <summary>
    ''' Fills the input, then invokes txtInput_KeyPress with an Enter character, as a real keypress
    ''' would.
    ''' </summary>
    Private Shared Sub Enter(ByVal box As telrafen.frmBox, ByVal text As String)
        box.txtInput.Text = text
        Raise(box, "txtInput_KeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
    End Sub

    <Fact>
    Public Sub Insert_hotkey_widens_the_box_and_focuses_it()
        Dim box As telrafen.frmBox = Forms.frmBox
        box.Show()
        ' The test starts with the box collapsed. After the Insert key it expects a width of 351,
        ' and Pump keeps the message loop running until then.
        box.Size = New Size(18, 21)
        Xdotool("key Insert")
        Assert.True(Pump(Function() box.Width = 351))
        Assert.True(Pump(Function() box.txtInput.Focused))
    End Sub

    <Fact>
    Public Sub Commands_toggle_the_timer_and_look_players_up()
        UseWeb()
        Dim box As telrafen.frmBox = Forms.frmBox
        box.Show()
        Enter(box, "clock")
        Dim timer As telrafen.frmTime = Forms.frmTime
        Assert.True(timer.Visible)
        ' This word also toggles the timer, closing and disposing the open frmTime.
        Enter(box, "시간")
        Assert.True(timer.IsDisposed)

        ' The first letter picks the server and the rest is the name. A lookup collapses the box
        ' to 18 and clears the input.
        Enter(box, "pFiona")
        Dim user As telrafen.frmUser = Forms.frmUser
        Assert.Equal("프리미어", user.cmbServer.Text)
        Assert.Equal("Lv.15 Fiona", user.lbNicknLevel.Text)
        Assert.Equal(18, box.Width)
        Assert.Equal("", box.txtInput.Text)

        box.Width = 351
        Enter(box, "ㅌKai")
        Assert.Equal("XE", user.cmbServer.Text)
        Assert.Equal("Lv.44 Kai", user.lbNicknLevel.Text)
        Assert.Equal(18, box.Width)
    End Sub

    <Fact>
    Public Sub Other_text_brings_the_game_window_forward()
        Dim game As String = GameWindow()
        Dim box As telrafen.frmBox = Forms.frmBox
        box.Show()
        box.Width = 351
        Enter(box, "hello")
        Assert.Equal(game, Xdotool("getwindowfocus"))
        Assert.Equal(18, box.Width)
        Assert.Equal("", box.txtInput.Text)
    End Sub

    ''' <summary>
    ''' Notices sit centred on the game window's bottom edge, the newest lowest; closing one moves
    ''' those above it down; each closes itself after 3 s.
    ''' </summary>
    <Fact>
    Public Sub Notices_stack_on_the_game_window_bottom_edge()
        GameWindow()
        CloseNotices()
        Dim first As New telrafen.frmGuGae("first", "http://example.org/1")
        first.Show()
        ' The game window is 640x400 at (100, 50). So x is its centre, 420, minus half the notice
        ' width, and y is its bottom, 450, minus the notice height.
        Dim bottom As Integer = 50 + 400 - first.Height
        Assert.Equal(New Point(100 + 320 - first.Width \ 2, bottom), first.Location)

        Dim second As New telrafen.frmGuGae("second", "http://example.org/2")
        second.Show()
        Assert.Equal(bottom, second.Top)
        Assert.Equal(bottom - second.Height, first.Top)

        second.Close()
        Assert.Equal(bottom, first.Top)
        ' Each notice closes itself after 3 s, which is inside Pump's 5 s limit.
        Assert.True(Pump(Function() first.IsDisposed))
    End Sub

    <Fact>
    Public Sub RECT_converts_and_compares_by_edges()
        Dim r As New telrafen.frmGuGae.RECT(10, 20, 110, 70)
        ' RECT takes edges, so the Rectangle is 100 wide (110 - 10) and 50 high (70 - 20).
        Dim rc As Rectangle = r
        Assert.Equal(New Rectangle(10, 20, 100, 50), rc)
        Assert.True(CType(rc, telrafen.frmGuGae.RECT) = r)
        Assert.True(r.Equals(rc))
        Assert.True(r <> New telrafen.frmGuGae.RECT(10, 20, 110, 71))
        ' Setting Width keeps Left and moves Right to 10 + 300.
        r.Width = 300
        Assert.Equal(310, r.Right)
        r.Size = New Size(5, 5)
        Assert.Equal("{Left: 10; Top: 20; Right: 15; Bottom: 25}", r.ToString())
    End Sub
End Class
