' Shows a small clock window with countdowns to the next hour and the next five-minute mark. It
' also picks a label text from a fixed weekly table keyed by weekday and two-hour block. The tick
' handler rebuilds all of these from the clock on every tick and keeps nothing between ticks. The
' mouse handlers on the form and its labels share the drag fields, so a press, then moves, then a
' release, in that order, drag the window. The other handlers set opacity, top-most state, a
' collapsed or expanded height and closing, and a tooltip appears once the form is shown.
Imports System
Imports System.Drawing

Public Class frmTime
    ''' <summary>
    ''' Every tick recomputes the texts from the current time, so they are only as fresh as the
    ''' timer interval. Worked example at 12:59:59: both countdowns read "0분 0초 남음". On the next
    ''' tick, at 13:00:00, they jump back to "59분 59초" and "4분 59초", and the warning colour switches
    ''' off because 59 - 0 is above 5.
    ''' </summary>
    Private Sub tmNow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmNow.Tick
        Dim tNow As Date = Now
        ' Worked example at 12:54:30: "5분 29초 남음" (59 - 54, 59 - 30). The departure label uses the
        ' same seconds with 4 - (Minute Mod 5), so at minute 7 it shows 2 minutes. They all use
        ' one clock reading, so minutes and seconds agree across a minute boundary.
        lbRem.Text = 59 - tNow.Minute & "분 " & 59 - tNow.Second & "초 남음"
        '5분을 남았을때 깜깜.
        lbRem.Pulse = 59 - tNow.Minute <= 5
        ' The warning starts when 59 - Minute <= 5, so it covers minutes 54 through 59.
        lbRem.ForeColor = IIf(59 - tNow.Minute <= 5, Color.Red, Color.White)
        '5분에 한번씩 변한다.
        gMAcha.Text = 4 - (tNow.Minute Mod 5) & "분 " & 59 - tNow.Second & "초 남음"

        ' The weekday table reads the clock again through Now instead of using tNow. Each day is
        ' split into two-hour blocks starting at odd hours, and 23:00 to 01:00 counts as one block
        ' that spans midnight. Eight blocks have the same text every day. The 01-03 and 07-09
        ' blocks share one text that depends on the day, and the 13-15 and 19-21 blocks share
        ' another. Each day's second text becomes the next day's first text, so keep that rotation
        ' when changing a day.
        Select Case Now.DayOfWeek
            Case DayOfWeek.Sunday
                '일요일
                If 1 <= Now.Hour And Now.Hour < 3 Then
                    ' Example: Sunday at 02:10 passes 1 <= 2 < 3 and gets this text, and 08:10
                    ' gets the same text through the 7-9 branch.
                    lbCamp.Text = "방어력"
                ElseIf 3 <= Now.Hour And Now.Hour < 5 Then
                    lbCamp.Text = "지능"
                ElseIf 5 <= Now.Hour And Now.Hour < 7 Then
                    lbCamp.Text = "의지"
                ElseIf 7 <= Now.Hour And Now.Hour < 9 Then
                    lbCamp.Text = "방어력"
                ElseIf 9 <= Now.Hour And Now.Hour < 11 Then
                    lbCamp.Text = "힘"
                ElseIf 11 <= Now.Hour And Now.Hour < 13 Then
                    lbCamp.Text = "민첩"
                ElseIf 13 <= Now.Hour And Now.Hour < 15 Then
                    lbCamp.Text = "갑옷 보호"
                ElseIf 15 <= Now.Hour And Now.Hour < 17 Then
                    lbCamp.Text = "의지"
                ElseIf 17 <= Now.Hour And Now.Hour < 19 Then
                    lbCamp.Text = "지능"
                ElseIf 19 <= Now.Hour And Now.Hour < 21 Then
                    lbCamp.Text = "갑옷 보호"
                ElseIf 21 <= Now.Hour And Now.Hour < 23 Then
                    lbCamp.Text = "민첩"
                ElseIf 23 <= Now.Hour And Now.Hour < 24 Then
                    lbCamp.Text = "힘"
                ElseIf 0 <= Now.Hour And Now.Hour < 1 Then
                    ' The hour-0 test comes last. Hour is always 0 to 23, so one branch always
                    ' matches and lbCamp is rewritten on every tick. The first hour of a day is
                    ' looked up under the new day, which gives the same text because this block
                    ' never changes between days.
                    lbCamp.Text = "힘"
                End If
            Case DayOfWeek.Monday
                '월요일
                If 1 <= Now.Hour And Now.Hour < 3 Then
                    ' Monday's first text is Sunday's 13-15 and 19-21 text, which shows the
                    ' day-to-day rotation.
                    lbCamp.Text = "갑옷 보호"
                ElseIf 3 <= Now.Hour And Now.Hour < 5 Then
                    lbCamp.Text = "지능"
                ElseIf 5 <= Now.Hour And Now.Hour < 7 Then
                    lbCamp.Text = "의지"
                ElseIf 7 <= Now.Hour And Now.Hour < 9 Then
                    lbCamp.Text = "갑옷 보호"
                ElseIf 9 <= Now.Hour And Now.Hour < 11 Then
                    lbCamp.Text = "힘"
                ElseIf 11 <= Now.Hour And Now.Hour < 13 Then
                    lbCamp.Text = "민첩"
                ElseIf 13 <= Now.Hour And Now.Hour < 15 Then
                    lbCamp.Text = "최대 HP"
                ElseIf 15 <= Now.Hour And Now.Hour < 17 Then
                    lbCamp.Text = "의지"
                ElseIf 17 <= Now.Hour And Now.Hour < 19 Then
                    lbCamp.Text = "지능"
                ElseIf 19 <= Now.Hour And Now.Hour < 21 Then
                    lbCamp.Text = "최대 HP"
                ElseIf 21 <= Now.Hour And Now.Hour < 23 Then
                    lbCamp.Text = "민첩"
                ElseIf 23 <= Now.Hour And Now.Hour < 24 Then
                    lbCamp.Text = "힘"
                ElseIf 0 <= Now.Hour And Now.Hour < 1 Then
                    lbCamp.Text = "힘"
                End If
            Case DayOfWeek.Tuesday
                '화요일
                If 1 <= Now.Hour And Now.Hour < 3 Then
                    lbCamp.Text = "최대 HP"
                ElseIf 3 <= Now.Hour And Now.Hour < 5 Then
                    lbCamp.Text = "지능"
                ElseIf 5 <= Now.Hour And Now.Hour < 7 Then
                    lbCamp.Text = "의지"
                ElseIf 7 <= Now.Hour And Now.Hour < 9 Then
                    lbCamp.Text = "최대 HP"
                ElseIf 9 <= Now.Hour And Now.Hour < 11 Then
                    lbCamp.Text = "힘"
                ElseIf 11 <= Now.Hour And Now.Hour < 13 Then
                    lbCamp.Text = "민첩"
                ElseIf 13 <= Now.Hour And Now.Hour < 15 Then
                    lbCamp.Text = "최대 스테미너"
                ElseIf 15 <= Now.Hour And Now.Hour < 17 Then
                    lbCamp.Text = "의지"
                ElseIf 17 <= Now.Hour And Now.Hour < 19 Then
                    lbCamp.Text = "지능"
                ElseIf 19 <= Now.Hour And Now.Hour < 21 Then
                    lbCamp.Text = "최대 스테미너"
                ElseIf 21 <= Now.Hour And Now.Hour < 23 Then
                    lbCamp.Text = "민첩"
                ElseIf 23 <= Now.Hour And Now.Hour < 24 Then
                    lbCamp.Text = "힘"
                ElseIf 0 <= Now.Hour And Now.Hour < 1 Then
                    lbCamp.Text = "힘"
                End If
            Case DayOfWeek.Wednesday
                '수요일
                If 1 <= Now.Hour And Now.Hour < 3 Then
                    lbCamp.Text = "최대 스테미너"
                ElseIf 3 <= Now.Hour And Now.Hour < 5 Then
                    lbCamp.Text = "지능"
                ElseIf 5 <= Now.Hour And Now.Hour < 7 Then
                    lbCamp.Text = "의지"
                ElseIf 7 <= Now.Hour And Now.Hour < 9 Then
                    lbCamp.Text = "최대 스테미너"
                ElseIf 9 <= Now.Hour And Now.Hour < 11 Then
                    lbCamp.Text = "힘"
                ElseIf 11 <= Now.Hour And Now.Hour < 13 Then
                    lbCamp.Text = "민첩"
                ElseIf 13 <= Now.Hour And Now.Hour < 15 Then
                    lbCamp.Text = "SP 회복"
                ElseIf 15 <= Now.Hour And Now.Hour < 17 Then
                    lbCamp.Text = "의지"
                ElseIf 17 <= Now.Hour And Now.Hour < 19 Then
                    lbCamp.Text = "지능"
                ElseIf 19 <= Now.Hour And Now.Hour < 21 Then
                    lbCamp.Text = "SP 회복"
                ElseIf 21 <= Now.Hour And Now.Hour < 23 Then
                    lbCamp.Text = "민첩"
                ElseIf 23 <= Now.Hour And Now.Hour < 24 Then
                    lbCamp.Text = "힘"
                ElseIf 0 <= Now.Hour And Now.Hour < 1 Then
                    lbCamp.Text = "힘"
                End If
            Case DayOfWeek.Thursday
                '목요일
                If 1 <= Now.Hour And Now.Hour < 3 Then
                    lbCamp.Text = "SP 회복"
                ElseIf 3 <= Now.Hour And Now.Hour < 5 Then
                    lbCamp.Text = "지능"
                ElseIf 5 <= Now.Hour And Now.Hour < 7 Then
                    lbCamp.Text = "의지"
                ElseIf 7 <= Now.Hour And Now.Hour < 9 Then
                    lbCamp.Text = "SP 회복"
                ElseIf 9 <= Now.Hour And Now.Hour < 11 Then
                    lbCamp.Text = "힘"
                ElseIf 11 <= Now.Hour And Now.Hour < 13 Then
                    lbCamp.Text = "민첩"
                ElseIf 13 <= Now.Hour And Now.Hour < 15 Then
                    lbCamp.Text = "생명력 회복"
                ElseIf 15 <= Now.Hour And Now.Hour < 17 Then
                    lbCamp.Text = "의지"
                ElseIf 17 <= Now.Hour And Now.Hour < 19 Then
                    lbCamp.Text = "지능"
                ElseIf 19 <= Now.Hour And Now.Hour < 21 Then
                    lbCamp.Text = "생명력 회복"
                ElseIf 21 <= Now.Hour And Now.Hour < 23 Then
                    lbCamp.Text = "민첩"
                ElseIf 23 <= Now.Hour And Now.Hour < 24 Then
                    lbCamp.Text = "힘"
                ElseIf 0 <= Now.Hour And Now.Hour < 1 Then
                    lbCamp.Text = "힘"
                End If
            Case DayOfWeek.Friday
                '금요일
                If 1 <= Now.Hour And Now.Hour < 3 Then
                    lbCamp.Text = "생명력 회복"
                ElseIf 3 <= Now.Hour And Now.Hour < 5 Then
                    lbCamp.Text = "지능"
                ElseIf 5 <= Now.Hour And Now.Hour < 7 Then
                    lbCamp.Text = "의지"
                ElseIf 7 <= Now.Hour And Now.Hour < 9 Then
                    lbCamp.Text = "생명력 회복"
                ElseIf 9 <= Now.Hour And Now.Hour < 11 Then
                    lbCamp.Text = "힘"
                ElseIf 11 <= Now.Hour And Now.Hour < 13 Then
                    lbCamp.Text = "민첩"
                ElseIf 13 <= Now.Hour And Now.Hour < 15 Then
                    lbCamp.Text = "공격력"
                ElseIf 15 <= Now.Hour And Now.Hour < 17 Then
                    lbCamp.Text = "의지"
                ElseIf 17 <= Now.Hour And Now.Hour < 19 Then
                    lbCamp.Text = "지능"
                ElseIf 19 <= Now.Hour And Now.Hour < 21 Then
                    lbCamp.Text = "공격력"
                ElseIf 21 <= Now.Hour And Now.Hour < 23 Then
                    lbCamp.Text = "민첩"
                ElseIf 23 <= Now.Hour And Now.Hour < 24 Then
                    lbCamp.Text = "힘"
                ElseIf 0 <= Now.Hour And Now.Hour < 1 Then
                    lbCamp.Text = "힘"
                End If
            Case DayOfWeek.Saturday
                '토요일
                If 1 <= Now.Hour And Now.Hour < 3 Then
                    lbCamp.Text = "공격력"
                ElseIf 3 <= Now.Hour And Now.Hour < 5 Then
                    lbCamp.Text = "지능"
                ElseIf 5 <= Now.Hour And Now.Hour < 7 Then
                    lbCamp.Text = "의지"
                ElseIf 7 <= Now.Hour And Now.Hour < 9 Then
                    lbCamp.Text = "공격력"
                ElseIf 9 <= Now.Hour And Now.Hour < 11 Then
                    lbCamp.Text = "힘"
                ElseIf 11 <= Now.Hour And Now.Hour < 13 Then
                    lbCamp.Text = "민첩"
                ElseIf 13 <= Now.Hour And Now.Hour < 15 Then
                    ' Saturday's second text is Sunday's first text, which closes the weekly cycle
                    ' from Saturday back to Sunday.
                    lbCamp.Text = "방어력"
                ElseIf 15 <= Now.Hour And Now.Hour < 17 Then
                    lbCamp.Text = "의지"
                ElseIf 17 <= Now.Hour And Now.Hour < 19 Then
                    lbCamp.Text = "지능"
                ElseIf 19 <= Now.Hour And Now.Hour < 21 Then
                    lbCamp.Text = "방어력"
                ElseIf 21 <= Now.Hour And Now.Hour < 23 Then
                    lbCamp.Text = "민첩"
                ElseIf 23 <= Now.Hour And Now.Hour < 24 Then
                    lbCamp.Text = "힘"
                ElseIf 0 <= Now.Hour And Now.Hour < 1 Then
                    lbCamp.Text = "힘"
                End If
        End Select


    End Sub

    Private Sub frmTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' True only between a mouse press and its release on the form or a listed label. MouseMove
    ''' does nothing while it is False.
    ''' </summary>
    Dim bMove As Boolean
    ''' <summary>
    ''' Where the press happened, in the coordinates of the control that was pressed. Every later
    ''' move is measured from this anchor.
    ''' </summary>
    Dim lX As Integer, lY As Integer
    Private Sub frmTime_MouseDown(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, lbRem.MouseDown, _
            GLabel2.MouseDown, Label1.MouseDown, GLabel1.MouseDown, GLabel3.MouseDown, _
            GLabel4.MouseDown, gMAcha.MouseDown, GLabel5.MouseDown, lbCamp.MouseDown

        ' The labels are in the Handles list so that a press on any of them starts a drag.
        ' Otherwise they would take the mouse events themselves, and the window could only be
        ' dragged from uncovered parts of the form.
        bMove = True
        lX = e.X
        lY = e.Y
    End Sub
    '
    Private Sub frmTime_MouseMove(ByVal sender As System.Object, _
       ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove, lbRem.MouseMove, _
            GLabel2.MouseMove, Label1.MouseMove, GLabel1.MouseMove, GLabel3.MouseMove, _
            GLabel4.MouseMove, gMAcha.MouseMove, GLabel5.MouseMove, lbCamp.MouseMove
        If bMove Then
            ' The form moves by however far the pointer has moved from the anchor. Example:
            ' pressed at (10, 5), the pointer reaches (14, 3), so Left grows by 4 and Top shrinks
            ' by 2. The control moves with the form, so the next event again reports a point near
            ' (10, 5), and the window follows the pointer without drifting.
            Me.Top = Me.Top - (lY - e.Y)
            Me.Left = Me.Left - (lX - e.X)
        End If
    End Sub
    '
    Private Sub frmTime_MouseUp(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp, Label1.MouseUp, _
            GLabel1.MouseUp, GLabel2.MouseUp, lbRem.MouseUp, GLabel3.MouseUp, _
            GLabel4.MouseUp, gMAcha.MouseUp, GLabel5.MouseUp, lbCamp.MouseUp
        ' This ends the drag. Clearing the anchor has no effect on later drags, because the next
        ' press always sets it again.
        bMove = False
        lX = 0
        lY = 0
    End Sub

    Private Sub trkBar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkBar.Scroll
        ' The track bar value is read as a percentage. Example: a value of 80 gives an opacity of
        ' 0.8, and 100 makes the window fully opaque.
        Me.Opacity = trkBar.Value * 0.01
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Following the check box keeps the window above other windows only while the box is
        ' checked.
        MyBase.TopMost = CheckBox1.Checked
    End Sub

    Private Sub GLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GLabel1.Click
        ' Acts as a toggle between a collapsed height of 74 and an expanded height of 163. The
        ' test is for exactly 74, so any other height, such as 100 after a manual resize,
        ' collapses to 74 on the next click.
        If Me.Height = 74 Then
            Me.Height = 163
        Else
            Me.Height = 74
        End If
    End Sub

    Private Sub GLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GLabel2.Click
    End Sub

    Private Sub lbRem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbRem.Click

    End Sub

    Private Sub GLabel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GLabel3.Click
        ' Closing the window ends the drag, opacity and timer behaviour, since all of it belongs
        ' to this instance.
        Me.Close()
    End Sub

    Private Sub gMAcha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gMAcha.Click

    End Sub

    Private Sub frmTime_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The tooltip warns that the displayed times may differ from the server's clock. This is
        ' because the countdowns and the weekday table are all computed from the local clock
        ' through Now.
        tTip.Show("서버시간과 오차가 있으므로, 주의하세요.", Me)
    End Sub
End Class
