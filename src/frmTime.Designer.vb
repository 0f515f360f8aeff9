<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTime
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim CBLItem1 As gdip32.cBlendItems = New gdip32.cBlendItems
        Dim CBLItem2 As gdip32.cBlendItems = New gdip32.cBlendItems
        Dim CBLItem7 As gdip32.cBlendItems = New gdip32.cBlendItems
        Dim CBLItem10 As gdip32.cBlendItems = New gdip32.cBlendItems
        Dim CBLItem13 As gdip32.cBlendItems = New gdip32.cBlendItems
        Dim CBLItem17 As gdip32.cBlendItems = New gdip32.cBlendItems
        Dim CBLItem22 As gdip32.cBlendItems = New gdip32.cBlendItems
        Dim CBLItem26 As gdip32.cBlendItems = New gdip32.cBlendItems
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTime))
        Me.tmNow = New System.Windows.Forms.Timer(Me.components)
        Me.lbRem = New gdip32.gLabel
        Me.GLabel2 = New gdip32.gLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.trkBar = New System.Windows.Forms.TrackBar
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.GLabel1 = New gdip32.gLabel
        Me.GLabel3 = New gdip32.gLabel
        Me.GLabel4 = New gdip32.gLabel
        Me.gMAcha = New gdip32.gLabel
        Me.GLabel5 = New gdip32.gLabel
        Me.lbCamp = New gdip32.gLabel
        Me.tTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.trkBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmNow
        '
        Me.tmNow.Enabled = True
        '
        'lbRem
        '
        Me.lbRem.BackColor = System.Drawing.Color.Transparent
        Me.lbRem.BorderWidth = 255.0!
        Me.lbRem.Feather = 255
        Me.lbRem.FeatherState = False
        Me.lbRem.FillType = gdip32.gLabel.eFillType.Gradient
        Me.lbRem.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.lbRem.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbRem.ForeColor = System.Drawing.Color.White
        CBLItem1.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBLItem1.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.lbRem.ForeColorBlend = CBLItem1
        Me.lbRem.Glow = 3
        Me.lbRem.GlowColor = System.Drawing.Color.Black
        Me.lbRem.Location = New System.Drawing.Point(107, 1)
        Me.lbRem.MouseOver = False
        Me.lbRem.Name = "lbRem"
        Me.lbRem.PulseSpeed = 50
        Me.lbRem.Size = New System.Drawing.Size(114, 27)
        Me.lbRem.TabIndex = 3
        Me.lbRem.Text = "0분"
        Me.lbRem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GLabel2
        '
        Me.GLabel2.BackColor = System.Drawing.Color.Transparent
        Me.GLabel2.BorderWidth = 1.0!
        Me.GLabel2.Feather = 255
        Me.GLabel2.FeatherState = False
        Me.GLabel2.FillType = gdip32.gLabel.eFillType.Gradient
        Me.GLabel2.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.GLabel2.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GLabel2.ForeColor = System.Drawing.Color.White
        CBLItem2.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBLItem2.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.GLabel2.ForeColorBlend = CBLItem2
        Me.GLabel2.Glow = 2
        Me.GLabel2.GlowColor = System.Drawing.Color.Black
        Me.GLabel2.Location = New System.Drawing.Point(12, 1)
        Me.GLabel2.MouseOver = False
        Me.GLabel2.Name = "GLabel2"
        Me.GLabel2.PulseSpeed = 20
        Me.GLabel2.Size = New System.Drawing.Size(89, 27)
        Me.GLabel2.TabIndex = 4
        Me.GLabel2.Text = "변신 리셋   :  "
        Me.GLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "[투명도 설정]"
        '
        'trkBar
        '
        Me.trkBar.Location = New System.Drawing.Point(11, 124)
        Me.trkBar.Maximum = 100
        Me.trkBar.Minimum = 10
        Me.trkBar.Name = "trkBar"
        Me.trkBar.Size = New System.Drawing.Size(216, 45)
        Me.trkBar.TabIndex = 7
        Me.trkBar.TickFrequency = 10
        Me.trkBar.Value = 70
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(163, 102)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(64, 16)
        Me.CheckBox1.TabIndex = 8
        Me.CheckBox1.Text = "항상 위"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GLabel1
        '
        Me.GLabel1.BorderWidth = 255.0!
        Me.GLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GLabel1.Feather = 20
        Me.GLabel1.FeatherState = False
        Me.GLabel1.FillType = gdip32.gLabel.eFillType.Gradient
        Me.GLabel1.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.GLabel1.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GLabel1.ForeColor = System.Drawing.Color.Black
        CBLItem7.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBLItem7.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.GLabel1.ForeColorBlend = CBLItem7
        Me.GLabel1.Glow = 5
        Me.GLabel1.GlowColor = System.Drawing.Color.Black
        Me.GLabel1.Location = New System.Drawing.Point(2, -4)
        Me.GLabel1.MouseOver = True
        Me.GLabel1.Name = "GLabel1"
        Me.GLabel1.PulseSpeed = 20
        Me.GLabel1.Size = New System.Drawing.Size(10, 37)
        Me.GLabel1.TabIndex = 9
        Me.GLabel1.Text = "+"
        Me.GLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GLabel3
        '
        Me.GLabel3.BorderWidth = 255.0!
        Me.GLabel3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GLabel3.Feather = 20
        Me.GLabel3.FeatherState = False
        Me.GLabel3.FillType = gdip32.gLabel.eFillType.Gradient
        Me.GLabel3.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.GLabel3.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GLabel3.ForeColor = System.Drawing.Color.Black
        CBLItem10.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBLItem10.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.GLabel3.ForeColorBlend = CBLItem10
        Me.GLabel3.Glow = 5
        Me.GLabel3.GlowColor = System.Drawing.Color.Black
        Me.GLabel3.Location = New System.Drawing.Point(228, -4)
        Me.GLabel3.MouseOver = True
        Me.GLabel3.Name = "GLabel3"
        Me.GLabel3.PulseSpeed = 20
        Me.GLabel3.Size = New System.Drawing.Size(10, 63)
        Me.GLabel3.TabIndex = 10
        Me.GLabel3.Text = "X"
        Me.GLabel3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GLabel4
        '
        Me.GLabel4.BackColor = System.Drawing.Color.Transparent
        Me.GLabel4.BorderWidth = 1.0!
        Me.GLabel4.Feather = 255
        Me.GLabel4.FeatherState = False
        Me.GLabel4.FillType = gdip32.gLabel.eFillType.Gradient
        Me.GLabel4.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.GLabel4.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GLabel4.ForeColor = System.Drawing.Color.White
        CBLItem13.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBLItem13.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.GLabel4.ForeColorBlend = CBLItem13
        Me.GLabel4.Glow = 2
        Me.GLabel4.GlowColor = System.Drawing.Color.Black
        Me.GLabel4.Location = New System.Drawing.Point(11, 28)
        Me.GLabel4.MouseOver = False
        Me.GLabel4.Name = "GLabel4"
        Me.GLabel4.PulseSpeed = 20
        Me.GLabel4.Size = New System.Drawing.Size(90, 22)
        Me.GLabel4.TabIndex = 12
        Me.GLabel4.Text = "마차 출발   :  "
        Me.GLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gMAcha
        '
        Me.gMAcha.BackColor = System.Drawing.Color.Transparent
        Me.gMAcha.BorderWidth = 255.0!
        Me.gMAcha.Feather = 255
        Me.gMAcha.FeatherState = False
        Me.gMAcha.FillType = gdip32.gLabel.eFillType.Gradient
        Me.gMAcha.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.gMAcha.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gMAcha.ForeColor = System.Drawing.Color.White
        CBLItem17.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBLItem17.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.gMAcha.ForeColorBlend = CBLItem17
        Me.gMAcha.Glow = 3
        Me.gMAcha.GlowColor = System.Drawing.Color.Black
        Me.gMAcha.Location = New System.Drawing.Point(107, 28)
        Me.gMAcha.MouseOver = False
        Me.gMAcha.Name = "gMAcha"
        Me.gMAcha.PulseSpeed = 50
        Me.gMAcha.Size = New System.Drawing.Size(114, 22)
        Me.gMAcha.TabIndex = 11
        Me.gMAcha.Text = "0분"
        Me.gMAcha.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GLabel5
        '
        Me.GLabel5.BackColor = System.Drawing.Color.Transparent
        Me.GLabel5.BorderWidth = 1.0!
        Me.GLabel5.Feather = 255
        Me.GLabel5.FeatherState = False
        Me.GLabel5.FillType = gdip32.gLabel.eFillType.Gradient
        Me.GLabel5.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.GLabel5.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GLabel5.ForeColor = System.Drawing.Color.White
        CBLItem22.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBLItem22.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.GLabel5.ForeColorBlend = CBLItem22
        Me.GLabel5.Glow = 2
        Me.GLabel5.GlowColor = System.Drawing.Color.Black
        Me.GLabel5.Location = New System.Drawing.Point(12, 49)
        Me.GLabel5.MouseOver = False
        Me.GLabel5.Name = "GLabel5"
        Me.GLabel5.PulseSpeed = 20
        Me.GLabel5.Size = New System.Drawing.Size(90, 23)
        Me.GLabel5.TabIndex = 14
        Me.GLabel5.Text = "캠파 버프   :  "
        Me.GLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbCamp
        '
        Me.lbCamp.BackColor = System.Drawing.Color.Transparent
        Me.lbCamp.BorderWidth = 255.0!
        Me.lbCamp.Feather = 255
        Me.lbCamp.FeatherState = False
        Me.lbCamp.FillType = gdip32.gLabel.eFillType.Gradient
        Me.lbCamp.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.lbCamp.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbCamp.ForeColor = System.Drawing.Color.White
        CBLItem26.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBLItem26.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.lbCamp.ForeColorBlend = CBLItem26
        Me.lbCamp.Glow = 3
        Me.lbCamp.GlowColor = System.Drawing.Color.Black
        Me.lbCamp.Location = New System.Drawing.Point(108, 50)
        Me.lbCamp.MouseOver = False
        Me.lbCamp.Name = "lbCamp"
        Me.lbCamp.PulseSpeed = 50
        Me.lbCamp.Size = New System.Drawing.Size(114, 22)
        Me.lbCamp.TabIndex = 13
        Me.lbCamp.Text = "없음"
        Me.lbCamp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tTip
        '
        Me.tTip.AutoPopDelay = 2000
        Me.tTip.InitialDelay = 500
        Me.tTip.IsBalloon = True
        Me.tTip.ReshowDelay = 100
        Me.tTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tTip.ToolTipTitle = "마영전 서버 시간과 컴퓨터시간은 차이가 있습니다. "
        '
        'frmTime
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(239, 74)
        Me.Controls.Add(Me.GLabel5)
        Me.Controls.Add(Me.lbCamp)
        Me.Controls.Add(Me.GLabel4)
        Me.Controls.Add(Me.gMAcha)
        Me.Controls.Add(Me.GLabel3)
        Me.Controls.Add(Me.GLabel1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.trkBar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GLabel2)
        Me.Controls.Add(Me.lbRem)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTime"
        Me.Opacity = 0.7
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "시간"
        Me.TopMost = True
        CType(Me.trkBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tmNow As System.Windows.Forms.Timer
    Friend WithEvents lbRem As gdip32.gLabel
    Friend WithEvents GLabel2 As gdip32.gLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents trkBar As System.Windows.Forms.TrackBar
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GLabel1 As gdip32.gLabel
    Friend WithEvents GLabel3 As gdip32.gLabel
    Friend WithEvents GLabel4 As gdip32.gLabel
    Friend WithEvents gMAcha As gdip32.gLabel
    Friend WithEvents GLabel5 As gdip32.gLabel
    Friend WithEvents lbCamp As gdip32.gLabel
    Friend WithEvents tTip As System.Windows.Forms.ToolTip
End Class
