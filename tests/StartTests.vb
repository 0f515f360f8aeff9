Public Class StartTests
    ''' <summary>
    ''' frmMain shows the splash; frmLoad's tick starts tmrThread and hides frmMain; tmrThread's
    ''' first tick closes the splash and shows the command box.
    ''' </summary>
    <Fact>
    Public Sub Splash_hands_over_to_the_polling_and_the_command_box()
        UseWeb()
        Dim main As telrafen.frmMain = Forms.frmMain
        main.Show()
        Dim splash As telrafen.frmLoad = Forms.frmLoad
        Assert.True(splash.Visible)
        Assert.NotNull(splash.BackgroundImage)

        Assert.True(Pump(Function() main.tmrThread.Enabled))
        Assert.False(main.Visible)
        Assert.True(splash.Visible)

        Assert.True(Pump(Function() splash.IsDisposed))
        main.tmrThread.Enabled = False
        Assert.False(main.Visible)
        Assert.True(Forms.frmBox.Visible)
    End Sub
End Class
