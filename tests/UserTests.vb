''' <summary>
''' Checks frmUser's lookups against character pages from the local web server: every field on a
''' hit, nickname colours by level, cleared fields on a miss or an unreachable server, and the
''' percent-encoding of names.
''' </summary>
Public Class UserTests
    ''' <summary>
    ''' Fills in the server and name, then calls srcUser directly instead of going through a button.
    ''' </summary>
    Private Shared Function Lookup(ByVal server As String, ByVal name As String) As telrafen.frmUser
        Dim f As New telrafen.frmUser
        f.Show()
        f.cmbServer.Text = server
        f.TextBox1.Text = name
        f.srcUser()
        Return f
    End Function

    <Fact>
    Public Sub Found_character_shows_every_field_and_the_ID()
        UseWeb()
        Dim f As telrafen.frmUser = Lookup("프리미어", "이비")
        Assert.Equal("불이 최고", f.lbMotto.Text)
        Assert.Equal("불꽃의 마법사", f.lbTitle.Text)
        Assert.Equal("Lv.27 이비", f.lbNicknLevel.Text)
        Assert.Equal("이비 / 여 / 17", f.lbTypeNSex.Text)
        Assert.Equal("<로체스트 마법단>", f.lbGuild.Text)
        Assert.Equal("http://blog.example.org/ibi", f.lbLink.Text)
        ' The window title carries the character's ID in brackets.
        Assert.Equal("유저 검색  [고유번호:1003]", f.Text)

        ' The same name on another server is a different character, with a new level, an empty
        ' guild and a different ID.
        f.cmbServer.Text = "XE"
        Raise(f, "Button1_Click")
        Assert.Equal("Lv.63 이비", f.lbNicknLevel.Text)
        Assert.Equal("", f.lbGuild.Text)
        Assert.Equal("유저 검색  [고유번호:2003]", f.Text)
        f.CheckBox1.Checked = True
        Assert.True(f.TopMost)
        f.Close()
    End Sub

    <Fact>
    Public Sub Level_colours_the_nickname_by_tier()
        UseWeb()
        For Each c In {("프리미어", "리시타", Color.FromArgb(190, 190, 190)), ("프리미어", "Fiona", Color.FromArgb(244, 199, 238)),
                       ("프리미어", "이비", Color.FromArgb(153, 213, 204)), ("프리미어", "카록", Color.FromArgb(218, 132, 193)),
                       ("XE", "Kai", Color.FromArgb(203, 251, 117)), ("XE", "벨라", Color.FromArgb(123, 179, 238)),
                       ("XE", "이비", Color.FromArgb(221, 102, 102)), ("XE", "델리아", Color.FromArgb(221, 102, 102))}
            ' Each tuple is a server, a name and the expected nickname colour. Two XE characters
            ' share one colour.
            Dim f As telrafen.frmUser = Lookup(c.Item1, c.Item2)
            Assert.Equal(c.Item3, f.lbNicknLevel.ForeColor)
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub Unknown_name_clears_the_fields_and_says_so()
        UseWeb()
        ' A hit first fills every field, so the miss below has to clear them.
        Dim f As telrafen.frmUser = Lookup("XE", "Kai")
        f.TextBox1.Text = "없는사람"
        Raise(f, "TextBox1_KeyPress", New KeyPressEventArgs(ChrW(Keys.Return)))
        Assert.Equal("캐릭터가 존재하지 않습니다", f.lbNicknLevel.Text)
        Assert.Equal("", f.lbMotto.Text & f.lbTitle.Text & f.lbTypeNSex.Text & f.lbGuild.Text & f.lbLink.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub No_server_reachable_reads_as_not_found()
        ' With nothing listening at the proxy port, the failed request gives the same not-found
        ' text as a missing character.
        NoWeb()
        Dim f As telrafen.frmUser = Lookup("XE", "Kai")
        Assert.Equal("캐릭터가 존재하지 않습니다", f.lbNicknLevel.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Nickname_search_before_any_lookup_reaches_the_browser_call()
        ' The form is never shown, and no character has been looked up.
        Dim f As New telrafen.frmUser
        Dim ex As Exception = Record.Exception(Sub() Raise(f, "Button2_Click"))
        ' Process.Start(url) throws Win32Exception under this Mono.
        Assert.True(ex Is Nothing OrElse TypeOf ex.InnerException Is ComponentModel.Win32Exception, ex?.ToString())
    End Sub

    <Fact>
    Public Sub Incoding_escapes_every_byte()
        ' Every UTF-8 byte is escaped, even ASCII: A becomes %41 and 가 becomes its three bytes.
        Assert.Equal("%41%EA%B0%80", New telrafen.frmUser().incoding("A가"))
    End Sub
End Class
