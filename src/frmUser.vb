' Looks up a game character by nickname or by unique number, scrapes its profile page, and shows
' the fields in the form's labels. srcUser builds the query URL from the two combo boxes and the
' text box, fetches it synchronously through a shared WinHttpRequest, and cuts each field out of
' the HTML by searching for fixed marker text. It stores the nickname and unique number in fields,
' and Button2 and Button3 read them to open board searches in the default browser. On the Enter
' key or a Button1 click, a new search runs and replaces that stored state.
Imports WinHttp
Imports System.Text
Public Class frmUser

    Private wnHttp As WinHttpRequest = New WinHttp.WinHttpRequestClass()
    ''' <summary>
    ''' Search results that persist between searches; sNick and oID are the values the two
    ''' board-search buttons read.
    ''' </summary>
    Private sMotto, sTitle, sNick, sType, sLevel, sGuild, sAgeNSex, sLink, oID As String 

    Private Sub frmUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These defaults match the strings srcUser compares against, so a search before any
        ' selection takes the first branch of each test.
        cmbServer.Text = "프리미어"
        cmbType.Text = "닉네임"

    End Sub
    Private Sub cmbServer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbServer.SelectedIndexChanged

    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Only Enter starts a search; other keys just edit the text.
        If e.KeyChar = Chr(Keys.Return) Then
            srcUser()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Sub srcUser()
        On Error GoTo Err
        Dim eID, sHTML As String
        ' The three Korean words are placeholders, and Replace swaps every occurrence. The text
        ' box value goes in unescaped.
        sHTML = "http://heroes.nexon.com/Common/Achievement/CharacterInfo.aspx?ServerName=서버&nxOid=고유번호&GameID=닉네임"
        If cmbServer.Text = "프리미어" Then
            sHTML = Replace(sHTML, "서버", "%uD504%uB9AC%uBBF8%uC5B4")
        Else
            sHTML = Replace(sHTML, "서버", "XE")
        End If
        ' In nickname mode the unique-number parameter is left empty, and in number mode it is the
        ' other way round.
        If cmbType.Text = "닉네임" Then
            sHTML = Replace(sHTML, "닉네임", TextBox1.Text)
            sHTML = Replace(sHTML, "고유번호", "")
        Else
            sHTML = Replace(sHTML, "닉네임", "")
            sHTML = Replace(sHTML, "고유번호", TextBox1.Text)
        End If
        ' Send and WaitForResponse block the UI thread until the whole page has arrived.
        wnHttp.Open("GET", sHTML)
        wnHttp.Send()
        wnHttp.WaitForResponse()
        sHTML = wnHttp.ResponseText
        If InStr(sHTML, "캐릭터가 존재하지 않습니다") <> 0 Then
            lbMotto.Text = ""
            lbTitle.Text = ""
            lbNicknLevel.Text = "캐릭터가 존재하지 않습니다"
            lbTypeNSex.Text = ""
            lbGuild.Text = ""
            lbLink.Text = ""
            sNick = ""
            oID = ""
            Me.Text = "유저 검색"
            Exit Sub
        End If


        ' Each field is cut out in two steps: Mid starts just past the marker (for "캐릭터
        ' 타입</span>", 13 characters), and then everything before the end marker is kept. If an end
        ' marker is missing, InStr gives 0, the length becomes -1, Mid raises an error, and
        ' control jumps to Err.
        sMotto = Mid(sHTML, InStr(sHTML, "motto") + 7)
        sMotto = Mid(sMotto, 1, InStr(sMotto, "</p>") - 1)
        sTitle = Mid(sHTML, InStr(sHTML, "플레이어</span>") + 11)
        sTitle = Mid(sTitle, 1, InStr(sTitle, "<b>") - 1)
        sNick = Mid(sHTML, InStr(sHTML, "<b>") + 3)
        sNick = Mid(sNick, 1, InStr(sNick, "</b>") - 1)
        sType = Mid(sHTML, InStr(sHTML, "캐릭터 타입</span>") + 13)
        sType = Mid(sType, 1, InStr(sType, "</li>") - 1)
        sLevel = Mid(sHTML, InStr(sHTML, "캐릭터 레벨</span>") + 13)
        sLevel = Mid(sLevel, 1, InStr(sLevel, "</li>") - 1)
        sGuild = Mid(sHTML, InStr(sHTML, "소속 길드명</span>") + 13)
        sGuild = Mid(sGuild, 1, InStr(sGuild, "</li>") - 1)
        sGuild = StripTags(sGuild)
        sAgeNSex = Mid(sHTML, InStr(sHTML, "성별 / 나이</span>") + 14)
        sAgeNSex = Mid(sAgeNSex, 1, InStr(sAgeNSex, "</li>") - 1)
        sLink = Mid(sHTML, InStr(sHTML, "블로그/홈피</span>") + 13)
        sLink = Mid(sLink, 1, InStr(sLink, "<!-- 주소가 없을때는") - 1)
        sLink = StripTags(sLink)
        ' The slice runs from the avatar host up to two characters before ");".
        oID = Mid(sHTML, InStr(sHTML, "avatar.heroes.nexon.com/"))
        oID = Mid(oID, 1, InStr(oID, ");") - 2)
        ' Splitting on "/" makes the host index 0, so index 4 is the fifth segment. For example,
        ' "12345_a.png" yields oID "12345".
        eID = Split(oID, "/")(4)
        oID = Mid(eID, 1, InStr(eID, "_") - 1)
        Me.Text = "유저 검색  [고유번호:" & oID & "]"

        '본문
        lbMotto.Text = StripTags(sMotto)
        lbTitle.Text = sTitle
        lbNicknLevel.Text = sLevel & " " & sNick
        lbTypeNSex.Text = sType & " /" & Replace(sAgeNSex, "/", " / ")
        lbGuild.Text = IIf(sGuild = "", "", "<" & sGuild & ">")
        lbLink.Text = sLink

        '숙련
        If 0 <= Int(Replace(sLevel, "Lv.", "")) Then lbNicknLevel.ForeColor = Color.FromArgb(190, 190, 190)
        '중급
        If 10 <= Int(Replace(sLevel, "Lv.", "")) Then lbNicknLevel.ForeColor = Color.FromArgb(244, 199, 238)
        '고급
        If 20 <= Int(Replace(sLevel, "Lv.", "")) Then lbNicknLevel.ForeColor = Color.FromArgb(153, 213, 204)
        '희귀
        If 30 <= Int(Replace(sLevel, "Lv.", "")) Then lbNicknLevel.ForeColor = Color.FromArgb(218, 132, 193)
        '전설
        If 40 <= Int(Replace(sLevel, "Lv.", "")) Then lbNicknLevel.ForeColor = Color.FromArgb(203, 251, 117)
        '영웅
        If 50 <= Int(Replace(sLevel, "Lv.", "")) Then lbNicknLevel.ForeColor = Color.FromArgb(123, 179, 238)
        '불멸
        If 60 <= Int(Replace(sLevel, "Lv.", "")) Then lbNicknLevel.ForeColor = Color.FromArgb(221, 102, 102)
        '만랩
        If 70 <= Int(Replace(sLevel, "Lv.", "")) Then lbNicknLevel.ForeColor = Color.FromArgb(221, 102, 102)

        Exit Sub

' Unlike the not-found branch, this handler leaves sNick, oID and the window title as they were,
' so the search buttons keep the previous result.
Err:    lbMotto.Text = ""
        lbTitle.Text = ""
        lbNicknLevel.Text = "캐릭터가 존재하지 않습니다"
        lbTypeNSex.Text = ""
        lbGuild.Text = ""
        lbLink.Text = ""
    End Sub

    ''' <summary>
    ''' Each byte becomes "%" plus its hex value, so the bytes 65 and 66 produce "%41%42".
    ''' </summary>
    Public Function incoding(strVar As String) As String
        Dim chars() As Byte
        Dim k As Integer
        Dim tempStr As String

        tempStr = ""
        ' Bytes come from the system ANSI code page, so the escapes depend on that setting. Every
        ' byte, ASCII included, is escaped. Nothing counts as an empty string.
        chars = System.Text.Encoding.Default.GetBytes(If(strVar, ""))

        For k = 0 To UBound(chars)
            tempStr = tempStr & "%" & Hex(chars(k))
        Next

        incoding = tempStr
    End Function

    ''' <summary>
    ''' The lazy pattern removes each tag separately, so "&lt;b&gt;x&lt;/b&gt;" becomes "x" instead
    ''' of the whole span being dropped.
    ''' </summary>
    Function StripTags(html As String) As String
        Return System.Text.RegularExpressions.Regex.Replace(html, "<.*?>", "")
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        srcUser()
    End Sub

    Private Sub cmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType.SelectedIndexChanged

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The window stays above other windows exactly while the box is checked.
        Me.TopMost = CheckBox1.Checked
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' sNick and oID hold what the last search found; before any search and after a not-found
        ' page they are empty.
        Dim sURL As String =
                "http://www.inven.co.kr/board/powerbbs.php?name=subjcont&keyword=" & incoding(sNick) & "&x=0&y=0&come_idx=2093&iskin=&p=1&query=list&my=&category=&sort=PID&orderby=&sterm="
        System.Diagnostics.Process.Start(sURL)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' oID is inserted as it is, without incoding.
        Dim sURL As String =
                "http://www.inven.co.kr/board/powerbbs.php?name=subjcont&keyword=" & oID & "&x=0&y=0&come_idx=2093&iskin=&p=1&query=list&my=&category=&sort=PID&orderby=&sterm="
        System.Diagnostics.Process.Start(sURL)
    End Sub

    Private Sub lbTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbTitle.Click

    End Sub

    Private Sub lbGuild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbGuild.Click

    End Sub
End Class
