''' <summary>
''' Shows a small always-available panel of countdowns and a time-based label. On each tick the
''' timer updates three labels: the time left to the next full hour, the time left to the next
''' five-minute mark, and a text picked by weekday and two-hour block. One set of mouse handlers is
''' wired to the form and its labels, so dragging anywhere moves the window; `bMove`, `lX` and `lY`
''' carry the drag state from MouseDown through MouseMove to MouseUp. Other controls set opacity and
''' topmost state, fold the window between two heights, and close it, and a tooltip appears when the
''' form is first shown.
''' </summary>
Public Class frmTime2

    Private Sub tmNow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmNow.Tick
        ' `tNow` feeds only the two countdowns below; the weekday table further down reads `Now`
        ' directly on each comparison.
        Dim tNow As Date = Now

        ' Both values count down to the next full hour. For example, 12:40:15 shows "19분 44초 남음".
        ' The timer keeps its default interval, so the text refreshes several times a second. One
        ' clock reading serves every label, so minutes and seconds agree across a minute boundary.
        lbRem.Text = 59 - tNow.Minute & "분 " & 59 - tNow.Second & "초 남음"
        ' The label pulses during the last six minutes of the hour, minutes 54 through 59, where
        ' `59 - Minute` is 5 down to 0. At 12:55 the value is 4, so `Pulse` becomes True; at 12:53
        ' it is 6, so `Pulse` is False.
        lbRem.Pulse = 59 - tNow.Minute <= 5
        ' This uses the same threshold as `Pulse`, so the red colour and the pulsing start and
        ' stop together. `IIf` returns an `Object`, so the chosen `Color` is boxed and then
        ' converted back when it is assigned to `ForeColor`.
        lbRem.ForeColor = IIf(59 - tNow.Minute <= 5, Color.Red, Color.White)
        ' `Minute Mod 5` gives the position inside the current five-minute block, and subtracting
        ' it from 4 gives the whole minutes left. At 12:42:30 this is 42 Mod 5 = 2, then 4 - 2 =
        ' 2, which shows "2분 29초 남음"; at 12:44:59 it shows "0분 0초 남음".
        gMAcha.Text = 4 - (tNow.Minute Mod 5) & "분 " & 59 - tNow.Second & "초 남음"

        ' The day is split into two-hour blocks that start on odd hours. The block from 23:00 to
        ' 01:00 crosses midnight, so hour 0 is handled under the new day's case. Every hour from 0
        ' to 23 matches exactly one branch, so `lbCamp` always receives a value.
        Select Case Now.DayOfWeek
            Case DayOfWeek.Sunday
                ' Six blocks use the same text every day: 3–5 지능, 5–7 의지, 9–11 힘, 11–13 민첩, 15–17
                ' 의지, 17–19 지능, 21–23 민첩 and 23–1 힘. Only the 1–3/7–9 pair and the 13–15/19–21
                ' pair change from day to day.
                If (1 <= Now.Hour And Now.Hour < 3) Then
                    lbCamp.Text = "방어력"
                ElseIf (3 <= Now.Hour And Now.Hour < 5) Then
                    lbCamp.Text = "지능"
                ElseIf (5 <= Now.Hour And Now.Hour < 7) Then
                    lbCamp.Text = "의지"
                ElseIf (7 <= Now.Hour And Now.Hour < 9) Then
                    lbCamp.Text = "방어력"
                ElseIf (9 <= Now.Hour And Now.Hour < 11) Then
                    lbCamp.Text = "힘"
                ElseIf (11 <= Now.Hour And Now.Hour < 13) Then
                    lbCamp.Text = "민첩"
                ElseIf (13 <= Now.Hour And Now.Hour < 15) Then
                    ' The value a day shows for 13–15 and 19–21 becomes the next day's value for
                    ' 1–3 and 7–9. For example, Sunday's 갑옷 보호 becomes Monday's early value, and
                    ' Saturday's 방어력 wraps around to Sunday's early value.
                    lbCamp.Text = "갑옷 보호"
                ElseIf (15 <= Now.Hour And Now.Hour < 17) Then
                    lbCamp.Text = "의지"
                ElseIf (17 <= Now.Hour And Now.Hour < 19) Then
                    lbCamp.Text = "지능"
                ElseIf (19 <= Now.Hour And Now.Hour < 21) Then
                    lbCamp.Text = "갑옷 보호"
                ElseIf (21 <= Now.Hour And Now.Hour < 23) Then
                    lbCamp.Text = "민첩"
                ElseIf (23 <= Now.Hour And Now.Hour < 24) Then
                    ' Hour 23 here and hour 0 in the next day's case both give "힘", so the label
                    ' does not change when the date rolls over at midnight.
                    lbCamp.Text = "힘"
                ElseIf (0 <= Now.Hour And Now.Hour < 1) Then
                    lbCamp.Text = "힘"
                End If

            Case DayOfWeek.Monday
                If (1 <= Now.Hour And Now.Hour < 3) Then
                    ' This repeats Sunday's 13–15 text, following the day-to-day rotation
                    ' described above.
                    lbCamp.Text = "갑옷 보호"
                ElseIf (3 <= Now.Hour And Now.Hour < 5) Then
                    lbCamp.Text = "지능"
                ElseIf (5 <= Now.Hour And Now.Hour < 7) Then
                    lbCamp.Text = "의지"
                ElseIf (7 <= Now.Hour And Now.Hour < 9) Then
                    lbCamp.Text = "갑옷 보호"
                ElseIf (9 <= Now.Hour And Now.Hour < 11) Then
                    lbCamp.Text = "힘"
                ElseIf (11 <= Now.Hour And Now.Hour < 13) Then
                    lbCamp.Text = "민첩"
                ElseIf (13 <= Now.Hour And Now.Hour < 15) Then
                    lbCamp.Text = "최대 HP"
                ElseIf (15 <= Now.Hour And Now.Hour < 17) Then
                    lbCamp.Text = "의지"
                ElseIf (17 <= Now.Hour And Now.Hour < 19) Then
                    lbCamp.Text = "지능"
                ElseIf (19 <= Now.Hour And Now.Hour < 21) Then
                    lbCamp.Text = "최대 HP"
                ElseIf (21 <= Now.Hour And Now.Hour < 23) Then
                    lbCamp.Text = "민첩"
                ElseIf (23 <= Now.Hour And Now.Hour < 24) Then
                    lbCamp.Text = "힘"
                ElseIf (0 <= Now.Hour And Now.Hour < 1) Then
                    lbCamp.Text = "힘"
                End If

            Case DayOfWeek.Tuesday
                If (1 <= Now.Hour And Now.Hour < 3) Then
                    lbCamp.Text = "최대 HP"
                ElseIf (3 <= Now.Hour And Now.Hour < 5) Then
                    lbCamp.Text = "지능"
                ElseIf (5 <= Now.Hour And Now.Hour < 7) Then
                    lbCamp.Text = "의지"
                ElseIf (7 <= Now.Hour And Now.Hour < 9) Then
                    lbCamp.Text = "최대 HP"
                ElseIf (9 <= Now.Hour And Now.Hour < 11) Then
                    lbCamp.Text = "힘"
                ElseIf (11 <= Now.Hour And Now.Hour < 13) Then
                    lbCamp.Text = "민첩"
                ElseIf (13 <= Now.Hour And Now.Hour < 15) Then
                    lbCamp.Text = "최대 스테미너"
                ElseIf (15 <= Now.Hour And Now.Hour < 17) Then
                    lbCamp.Text = "의지"
                ElseIf (17 <= Now.Hour And Now.Hour < 19) Then
                    lbCamp.Text = "지능"
                ElseIf (19 <= Now.Hour And Now.Hour < 21) Then
                    lbCamp.Text = "최대 스테미너"
                ElseIf (21 <= Now.Hour And Now.Hour < 23) Then
                    lbCamp.Text = "민첩"
                ElseIf (23 <= Now.Hour And Now.Hour < 24) Then
                    lbCamp.Text = "힘"
                ElseIf (0 <= Now.Hour And Now.Hour < 1) Then
                    lbCamp.Text = "힘"
                End If

            Case DayOfWeek.Wednesday
                If (1 <= Now.Hour And Now.Hour < 3) Then
                    lbCamp.Text = "최대 스테미너"
                ElseIf (3 <= Now.Hour And Now.Hour < 5) Then
                    lbCamp.Text = "지능"
                ElseIf (5 <= Now.Hour And Now.Hour < 7) Then
                    lbCamp.Text = "의지"
                ElseIf (7 <= Now.Hour And Now.Hour < 9) Then
                    lbCamp.Text = "최대 스테미너"
                ElseIf (9 <= Now.Hour And Now.Hour < 11) Then
                    lbCamp.Text = "힘"
                ElseIf (11 <= Now.Hour And Now.Hour < 13) Then
                    lbCamp.Text = "민첩"
                ElseIf (13 <= Now.Hour And Now.Hour < 15) Then
                    ' For example, on a Wednesday at 14:20, 13 <= 14 < 15 is true, so this branch
                    ' shows "SP 회복".
                    lbCamp.Text = "SP 회복"
                ElseIf (15 <= Now.Hour And Now.Hour < 17) Then
                    lbCamp.Text = "의지"
                ElseIf (17 <= Now.Hour And Now.Hour < 19) Then
                    lbCamp.Text = "지능"
                ElseIf (19 <= Now.Hour And Now.Hour < 21) Then
                    lbCamp.Text = "SP 회복"
                ElseIf (21 <= Now.Hour And Now.Hour < 23) Then
                    lbCamp.Text = "민첩"
                ElseIf (23 <= Now.Hour And Now.Hour < 24) Then
                    lbCamp.Text = "힘"
                ElseIf (0 <= Now.Hour And Now.Hour < 1) Then
                    lbCamp.Text = "힘"
                End If

            Case DayOfWeek.Thursday
                If (1 <= Now.Hour And Now.Hour < 3) Then
                    lbCamp.Text = "SP 회복"
                ElseIf (3 <= Now.Hour And Now.Hour < 5) Then
                    lbCamp.Text = "지능"
                ElseIf (5 <= Now.Hour And Now.Hour < 7) Then
                    lbCamp.Text = "의지"
                ElseIf (7 <= Now.Hour And Now.Hour < 9) Then
                    lbCamp.Text = "SP 회복"
                ElseIf (9 <= Now.Hour And Now.Hour < 11) Then
                    lbCamp.Text = "힘"
                ElseIf (11 <= Now.Hour And Now.Hour < 13) Then
                    lbCamp.Text = "민첩"
                ElseIf (13 <= Now.Hour And Now.Hour < 15) Then
                    lbCamp.Text = "생명력 회복"
                ElseIf (15 <= Now.Hour And Now.Hour < 17) Then
                    lbCamp.Text = "의지"
                ElseIf (17 <= Now.Hour And Now.Hour < 19) Then
                    lbCamp.Text = "지능"
                ElseIf (19 <= Now.Hour And Now.Hour < 21) Then
                    lbCamp.Text = "생명력 회복"
                ElseIf (21 <= Now.Hour And Now.Hour < 23) Then
                    lbCamp.Text = "민첩"
                ElseIf (23 <= Now.Hour And Now.Hour < 24) Then
                    lbCamp.Text = "힘"
                ElseIf (0 <= Now.Hour And Now.Hour < 1) Then
                    lbCamp.Text = "힘"
                End If

            Case DayOfWeek.Friday
                If (1 <= Now.Hour And Now.Hour < 3) Then
                    lbCamp.Text = "생명력 회복"
                ElseIf (3 <= Now.Hour And Now.Hour < 5) Then
                    lbCamp.Text = "지능"
                ElseIf (5 <= Now.Hour And Now.Hour < 7) Then
                    lbCamp.Text = "의지"
                ElseIf (7 <= Now.Hour And Now.Hour < 9) Then
                    lbCamp.Text = "생명력 회복"
                ElseIf (9 <= Now.Hour And Now.Hour < 11) Then
                    lbCamp.Text = "힘"
                ElseIf (11 <= Now.Hour And Now.Hour < 13) Then
                    lbCamp.Text = "민첩"
                ElseIf (13 <= Now.Hour And Now.Hour < 15) Then
                    lbCamp.Text = "공격력"
                ElseIf (15 <= Now.Hour And Now.Hour < 17) Then
                    lbCamp.Text = "의지"
                ElseIf (17 <= Now.Hour And Now.Hour < 19) Then
                    lbCamp.Text = "지능"
                ElseIf (19 <= Now.Hour And Now.Hour < 21) Then
                    lbCamp.Text = "공격력"
                ElseIf (21 <= Now.Hour And Now.Hour < 23) Then
                    lbCamp.Text = "민첩"
                ElseIf (23 <= Now.Hour And Now.Hour < 24) Then
                    lbCamp.Text = "힘"
                ElseIf (0 <= Now.Hour And Now.Hour < 1) Then
                    lbCamp.Text = "힘"
                End If

            Case DayOfWeek.Saturday
                If (1 <= Now.Hour And Now.Hour < 3) Then
                    lbCamp.Text = "공격력"
                ElseIf (3 <= Now.Hour And Now.Hour < 5) Then
                    lbCamp.Text = "지능"
                ElseIf (5 <= Now.Hour And Now.Hour < 7) Then
                    lbCamp.Text = "의지"
                ElseIf (7 <= Now.Hour And Now.Hour < 9) Then
                    lbCamp.Text = "공격력"
                ElseIf (9 <= Now.Hour And Now.Hour < 11) Then
                    lbCamp.Text = "힘"
                ElseIf (11 <= Now.Hour And Now.Hour < 13) Then
                    lbCamp.Text = "민첩"
                ElseIf (13 <= Now.Hour And Now.Hour < 15) Then
                    lbCamp.Text = "방어력"
                ElseIf (15 <= Now.Hour And Now.Hour < 17) Then
                    lbCamp.Text = "의지"
                ElseIf (17 <= Now.Hour And Now.Hour < 19) Then
                    lbCamp.Text = "지능"
                ElseIf (19 <= Now.Hour And Now.Hour < 21) Then
                    lbCamp.Text = "방어력"
                ElseIf (21 <= Now.Hour And Now.Hour < 23) Then
                    lbCamp.Text = "민첩"
                ElseIf (23 <= Now.Hour And Now.Hour < 24) Then
                    lbCamp.Text = "힘"
                ElseIf (0 <= Now.Hour And Now.Hour < 1) Then
                    lbCamp.Text = "힘"
                End If
        End Select

    End Sub

    Private Sub frmTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' `bMove` is True only between a MouseDown and the next MouseUp on any of the wired controls,
    ''' and it gates the movement in MouseMove.
    ''' </summary>
    Private bMove As Boolean
    ''' <summary>
    ''' `lX` and `lY` store the press point in the coordinates of whichever control received the
    ''' press, not in form or screen coordinates.
    ''' </summary>
    Private lX As Integer
    Private lY As Integer

    ''' <summary>
    ''' The handler is attached to the form and nine labels, so a press on any of them starts a drag
    ''' instead of being swallowed by the label.
    ''' </summary>
    Private Sub frmTime_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, lbRem.MouseDown, GLabel5.MouseDown, GLabel4.MouseDown, GLabel2.MouseDown, gMAcha.MouseDown, lbCamp.MouseDown, GLabel1.MouseDown, Label1.MouseDown, GLabel3.MouseDown
        bMove = True
        lX = e.X
        lY = e.Y
    End Sub

    Private Sub frmTime_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove, lbRem.MouseMove, GLabel5.MouseMove, GLabel4.MouseMove, GLabel2.MouseMove, gMAcha.MouseMove, lbCamp.MouseMove, GLabel1.MouseMove, Label1.MouseMove, GLabel3.MouseMove
        If bMove Then
            ' The form moves by the offset between the press point and the current pointer point,
            ' which keeps the grabbed spot under the cursor. If the press was at (10, 5) and the
            ' pointer is reported at (14, 5), `Left` increases by 4. Once the window has moved,
            ' the pointer's relative position returns toward the press point, so the next offset
            ' is small.
            Me.Top = Me.Top - (lY - e.Y)
            Me.Left = Me.Left - (lX - e.X)
        End If
    End Sub

    Private Sub frmTime_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp, lbRem.MouseUp, GLabel5.MouseUp, GLabel4.MouseUp, GLabel2.MouseUp, gMAcha.MouseUp, lbCamp.MouseUp, GLabel1.MouseUp, Label1.MouseUp, GLabel3.MouseUp
        ' The offsets are cleared here, so a later MouseMove with no button pressed leaves the
        ' window where it is.
        bMove = False
        lX = 0
        lY = 0
    End Sub

    Private Sub trkBar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkBar.Scroll
        ' A track bar value of 75 gives an opacity of 0.75, and 100 gives fully opaque. A value of
        ' 0 would make the whole window invisible, including the track bar itself.
        Me.Opacity = trkBar.Value * 0.01

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The checkbox state is copied straight to `TopMost` on every change, so the two cannot
        ' drift apart.
        Me.TopMost = CheckBox1.Checked
    End Sub

    Private Sub GLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GLabel1.Click
        ' Clicking this label toggles between a collapsed height of 30 and a full height of 94.
        ' Any height other than exactly 30, for example one left by a manual resize, is treated as
        ' expanded and collapses to 30.
        If Me.Height = 30 Then
            Me.Height = 94
        Else
            Me.Height = 30
        End If

    End Sub

    Private Sub GLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GLabel2.Click

    End Sub

    Private Sub lbRem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbRem.Click

    End Sub

    Private Sub GLabel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GLabel3.Click
        ' Closing this form ends its timer updates and drag handling; whether the whole
        ' application exits depends on how the form was opened.
        Me.Close()

    End Sub

    Private Sub gMAcha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gMAcha.Click

    End Sub

    Private Sub frmTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The tooltip is shown once, anchored to the form, when the form first appears. It warns
        ' (in Korean) that the displayed times may differ from the server time, because every
        ' value here comes from the local clock.
        tTip.Show("서버시간과 오차가 있으므로, 주의하세요.", Me)
    End Sub

    Private Sub lbCamp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbCamp.Click

    End Sub
End Class
