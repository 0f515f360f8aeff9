''' <summary>
''' Start-up form whose timer acts once: the first tick disables the timer, enables
''' frmMain.tmrThread and hides frmMain.
''' </summary>
Public Class frmLoad

    Private Sub frmLoad_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub frmLoad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        frmMain.tmrThread.Enabled = True
        frmMain.Visible = False
    End Sub
End Class
