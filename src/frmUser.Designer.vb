<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUser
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
        Dim iBlend1 As gdip32.cBlendItems = New gdip32.cBlendItems
        Dim iBlend2 As gdip32.cBlendItems = New gdip32.cBlendItems
        Dim iBlend3 As gdip32.cBlendItems = New gdip32.cBlendItems
        Dim iBlend4 As gdip32.cBlendItems = New gdip32.cBlendItems
        Dim iBlend5 As gdip32.cBlendItems = New gdip32.cBlendItems
        Dim iBlend6 As gdip32.cBlendItems = New gdip32.cBlendItems
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUser))
        Me.cmbServer = New System.Windows.Forms.ComboBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.lbNicknLevel = New gdip32.gLabel
        Me.lbTitle = New gdip32.gLabel
        Me.lbGuild = New gdip32.gLabel
        Me.lbTypeNSex = New gdip32.gLabel
        Me.lbLink = New gdip32.gLabel
        Me.lbMotto = New gdip32.gLabel
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.tT = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbServer
        '
        Me.cmbServer.DisplayMember = "프리미어"
        Me.cmbServer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbServer.Items.AddRange(New Object() {"프리미어", "XE"})
        Me.cmbServer.Location = New System.Drawing.Point(6, 6)
        Me.cmbServer.Name = "cmbServer"
        Me.cmbServer.Size = New System.Drawing.Size(72, 20)
        Me.cmbServer.TabIndex = 1
        '
        'TextBox1
        '
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox1.Location = New System.Drawing.Point(159, 6)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(127, 21)
        Me.TextBox1.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(289, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(58, 21)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "검색"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.Items.AddRange(New Object() {"닉네임"})
        Me.cmbType.Location = New System.Drawing.Point(83, 6)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(72, 20)
        Me.cmbType.TabIndex = 2
        '
        'lbNicknLevel
        '
        Me.lbNicknLevel.BackColor = System.Drawing.Color.Transparent
        Me.lbNicknLevel.BorderWidth = 1.0!
        Me.lbNicknLevel.Feather = CType(255, Short)
        Me.lbNicknLevel.FeatherState = False
        Me.lbNicknLevel.FillType = gdip32.gLabel.eFillType.TypeLinear
        Me.lbNicknLevel.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.lbNicknLevel.Font = New System.Drawing.Font("맑은 고딕", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbNicknLevel.ForeColor = System.Drawing.Color.White
        iBlend1.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        iBlend1.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.lbNicknLevel.ForeColorBlend = iBlend1
        Me.lbNicknLevel.Glow = CType(3, Short)
        Me.lbNicknLevel.GlowColor = System.Drawing.Color.Black
        Me.lbNicknLevel.Location = New System.Drawing.Point(11, 99)
        Me.lbNicknLevel.MouseOver = False
        Me.lbNicknLevel.Name = "lbNicknLevel"
        Me.lbNicknLevel.PulseSpeed = CType(20, Short)
        Me.lbNicknLevel.Size = New System.Drawing.Size(335, 30)
        Me.lbNicknLevel.TabIndex = 5
        Me.lbNicknLevel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbTitle
        '
        Me.lbTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbTitle.BorderWidth = 1.0!
        Me.lbTitle.Feather = CType(180, Short)
        Me.lbTitle.FeatherState = False
        Me.lbTitle.FillType = gdip32.gLabel.eFillType.TypeLinear
        Me.lbTitle.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.lbTitle.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTitle.ForeColor = System.Drawing.Color.White
        iBlend2.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        iBlend2.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.lbTitle.ForeColorBlend = iBlend2
        Me.lbTitle.Glow = CType(3, Short)
        Me.lbTitle.GlowColor = System.Drawing.Color.Black
        Me.lbTitle.Location = New System.Drawing.Point(12, 43)
        Me.lbTitle.MouseOver = False
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.PulseSpeed = CType(20, Short)
        Me.lbTitle.Size = New System.Drawing.Size(335, 30)
        Me.lbTitle.TabIndex = 6
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbGuild
        '
        Me.lbGuild.BackColor = System.Drawing.Color.Transparent
        Me.lbGuild.BorderWidth = 1.0!
        Me.lbGuild.Feather = CType(180, Short)
        Me.lbGuild.FeatherState = False
        Me.lbGuild.FillType = gdip32.gLabel.eFillType.TypeLinear
        Me.lbGuild.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.lbGuild.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbGuild.ForeColor = System.Drawing.Color.White
        iBlend3.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        iBlend3.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.lbGuild.ForeColorBlend = iBlend3
        Me.lbGuild.Glow = CType(3, Short)
        Me.lbGuild.GlowColor = System.Drawing.Color.Black
        Me.lbGuild.Location = New System.Drawing.Point(11, 128)
        Me.lbGuild.MouseOver = False
        Me.lbGuild.Name = "lbGuild"
        Me.lbGuild.PulseSpeed = CType(20, Short)
        Me.lbGuild.Size = New System.Drawing.Size(335, 30)
        Me.lbGuild.TabIndex = 7
        Me.lbGuild.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbTypeNSex
        '
        Me.lbTypeNSex.BackColor = System.Drawing.Color.Transparent
        Me.lbTypeNSex.BorderWidth = 1.0!
        Me.lbTypeNSex.Feather = CType(180, Short)
        Me.lbTypeNSex.FeatherState = False
        Me.lbTypeNSex.FillType = gdip32.gLabel.eFillType.TypeLinear
        Me.lbTypeNSex.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.lbTypeNSex.Font = New System.Drawing.Font("돋움체", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTypeNSex.ForeColor = System.Drawing.Color.White
        iBlend4.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        iBlend4.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.lbTypeNSex.ForeColorBlend = iBlend4
        Me.lbTypeNSex.Glow = CType(3, Short)
        Me.lbTypeNSex.GlowColor = System.Drawing.Color.Black
        Me.lbTypeNSex.Location = New System.Drawing.Point(11, 364)
        Me.lbTypeNSex.MouseOver = False
        Me.lbTypeNSex.Name = "lbTypeNSex"
        Me.lbTypeNSex.PulseSpeed = CType(20, Short)
        Me.lbTypeNSex.Size = New System.Drawing.Size(335, 30)
        Me.lbTypeNSex.TabIndex = 10
        Me.lbTypeNSex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbLink
        '
        Me.lbLink.BackColor = System.Drawing.Color.Transparent
        Me.lbLink.BorderWidth = 1.0!
        Me.lbLink.Feather = CType(0, Short)
        Me.lbLink.FeatherState = False
        Me.lbLink.FillType = gdip32.gLabel.eFillType.TypeLinear
        Me.lbLink.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.lbLink.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbLink.ForeColor = System.Drawing.Color.Blue
        iBlend5.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        iBlend5.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.lbLink.ForeColorBlend = iBlend5
        Me.lbLink.Glow = CType(3, Short)
        Me.lbLink.GlowColor = System.Drawing.Color.Black
        Me.lbLink.Location = New System.Drawing.Point(12, 393)
        Me.lbLink.MouseOver = True
        Me.lbLink.Name = "lbLink"
        Me.lbLink.PulseSpeed = CType(20, Short)
        Me.lbLink.Size = New System.Drawing.Size(335, 30)
        Me.lbLink.TabIndex = 11
        Me.lbLink.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbMotto
        '
        Me.lbMotto.BackColor = System.Drawing.Color.Transparent
        Me.lbMotto.BorderWidth = 1.0!
        Me.lbMotto.Feather = CType(180, Short)
        Me.lbMotto.FeatherState = False
        Me.lbMotto.FillType = gdip32.gLabel.eFillType.TypeLinear
        Me.lbMotto.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.lbMotto.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbMotto.ForeColor = System.Drawing.Color.White
        iBlend6.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        iBlend6.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.lbMotto.ForeColorBlend = iBlend6
        Me.lbMotto.Glow = CType(3, Short)
        Me.lbMotto.GlowColor = System.Drawing.Color.Black
        Me.lbMotto.Location = New System.Drawing.Point(11, 72)
        Me.lbMotto.MouseOver = False
        Me.lbMotto.Name = "lbMotto"
        Me.lbMotto.PulseSpeed = CType(20, Short)
        Me.lbMotto.Size = New System.Drawing.Size(335, 27)
        Me.lbMotto.TabIndex = 12
        Me.lbMotto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(6, 438)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(64, 16)
        Me.CheckBox1.TabIndex = 13
        Me.CheckBox1.Text = "항상 위"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'tT
        '
        Me.tT.AutomaticDelay = 1
        Me.tT.AutoPopDelay = 3000
        Me.tT.InitialDelay = 1
        Me.tT.ReshowDelay = 0
        Me.tT.ShowAlways = True
        Me.tT.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(238, 435)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(108, 21)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "닉네임으로 검색"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(124, 435)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(108, 21)
        Me.Button3.TabIndex = 15
        Me.Button3.Text = "고유번호로 검색"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(178, 159)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 200)
        Me.PictureBox2.TabIndex = 9
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(78, 159)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 200)
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'frmUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(351, 462)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.lbMotto)
        Me.Controls.Add(Me.lbLink)
        Me.Controls.Add(Me.lbTypeNSex)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lbGuild)
        Me.Controls.Add(Me.lbTitle)
        Me.Controls.Add(Me.lbNicknLevel)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.cmbServer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "유저 검색"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbServer As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents lbNicknLevel As gdip32.gLabel
    Friend WithEvents lbTitle As gdip32.gLabel
    Friend WithEvents lbGuild As gdip32.gLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lbTypeNSex As gdip32.gLabel
    Friend WithEvents lbLink As gdip32.gLabel
    Friend WithEvents lbMotto As gdip32.gLabel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents tT As System.Windows.Forms.ToolTip
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
