Public Class TimerTests
    ''' <summary>
    ''' The camp buff table: fixed two-hour slots, and the day's own buff at 13 and 19 o'clock,
    ''' which is the next day's buff at 1 and 7 o'clock.
    ''' </summary>
    Private Shared Function Camp(ByVal day As DayOfWeek, ByVal hour As Integer) As String
        Dim own As String() = {"갑옷 보호", "최대 HP", "최대 스테미너", "SP 회복", "생명력 회복", "공격력", "방어력"}
        Select Case hour
            Case 1, 2, 7, 8 : Return own((day + 6) Mod 7)
            Case 13, 14, 19, 20 : Return own(day)
            Case 3, 4, 17, 18 : Return "지능"
            Case 5, 6, 15, 16 : Return "의지"
            Case 11, 12, 21, 22 : Return "민첩"
            Case Else : Return "힘"
        End Select
    End Function

    ''' <summary>
    ''' Runs the form's tick within one second of the clock and checks every label against it.
    ''' </summary>
    Private Shared Sub CheckTick(ByVal form As Form)
        Dim t As Date
        Do
            t = Now
            Raise(form, "tmNow_Tick")
        Loop Until Now.Second = t.Second
        Dim lbRem As gdip32.gLabel = form.Controls("lbRem")
        Dim warn As Boolean = t.Minute >= 54
        Assert.Equal(59 - t.Minute & "분 " & 59 - t.Second & "초 남음", lbRem.Text)
        Assert.Equal(warn, lbRem.Pulse)
        Assert.Equal(If(warn, Color.Red, Color.White), lbRem.ForeColor)
        Assert.Equal(4 - t.Minute Mod 5 & "분 " & 59 - t.Second & "초 남음", form.Controls("gMAcha").Text)
        Assert.Equal(Camp(t.DayOfWeek, t.Hour), form.Controls("lbCamp").Text)
    End Sub

    <Fact>
    Public Sub Overlay_counts_down_and_shows_the_camp_buff()
        Dim f As New telrafen.frmTime
        f.Show()
        Assert.True(Pump(Function() f.lbCamp.Text <> "없음"))
        CheckTick(f)
        f.Close()
    End Sub

    <Fact>
    Public Sub Strip_layout_counts_down_and_shows_the_camp_buff()
        Dim f As New telrafen.frmTime2
        f.Show()
        CheckTick(f)
        f.Close()
    End Sub

    <Fact>
    Public Sub Plus_expands_and_collapses_the_overlay()
        Dim f As New telrafen.frmTime
        f.Show()
        ' Mono's font scaling opens the overlay taller than the designer's 74.
        f.Height = 74
        Raise(f, "GLabel1_Click")
        Assert.Equal(163, f.Height)
        Raise(f, "GLabel1_Click")
        Assert.Equal(74, f.Height)
        Raise(f, "GLabel3_Click")
        Assert.True(f.IsDisposed)
    End Sub
End Class
