' Replacement for the gdip32 label control library, which can't be had here. It holds only the
' members telrafen's forms set or call, written from those callers: a Label that paints its Text
' with a glow, fills it by FillType, lights up under the mouse and blinks while Pulse is True.

''' <summary>
''' Colours and their positions (0 to 1) along the fill, as a ColorBlend takes them.
''' </summary>
Public Class cBlendItems
    Public Property iColor As Color()
    Public Property iPoint As Single()
End Class

Public Class gLabel
    Inherits Label

    Public Enum eFillType
        Solid
        Gradient
        TypeLinear
    End Enum

    Public Property BorderWidth As Single = 1
    Public Property Feather As Short = 255
    Public Property FeatherState As Boolean
    Public Property FillType As eFillType = eFillType.Solid
    Public Property FillTypeLinear As LinearGradientMode = LinearGradientMode.Horizontal
    Public Property ForeColorBlend As cBlendItems = New cBlendItems
    Public Property Glow As Short = 2
    Public Property GlowColor As Color = Color.Black
    Public Property MouseOver As Boolean
    Public Property PulseSpeed As Short = 20

    Private bLit As Boolean
    Private iAlpha As Integer = 255
    Private iStep As Integer = -20
    Private WithEvents tmPulse As New Timer

    ''' <summary>
    ''' While True the text fades out and in again, one step every PulseSpeed milliseconds.
    ''' </summary>
    Public Property Pulse As Boolean
        Get
            Return tmPulse.Enabled
        End Get
        Set(ByVal value As Boolean)
            If value = tmPulse.Enabled Then Exit Property
            tmPulse.Interval = Math.Max(1, CInt(PulseSpeed))
            tmPulse.Enabled = value
            iAlpha = 255
            Invalidate()
        End Set
    End Property

    Private Sub tmPulse_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmPulse.Tick
        iAlpha += iStep
        If iAlpha <= 55 Or iAlpha >= 255 Then iStep = -iStep
        iAlpha = Math.Min(255, Math.Max(55, iAlpha))
        Invalidate()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        tmPulse.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        bLit = MouseOver
        Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        bLit = False
        Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim rc As Rectangle = ClientRectangle
        Dim fmt As New StringFormat
        Dim iAlign As Integer = CInt(Math.Log(TextAlign, 2))
        fmt.LineAlignment = CType(iAlign \ 4, StringAlignment)
        fmt.Alignment = CType(iAlign Mod 4, StringAlignment)
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias

        Using path As New GraphicsPath
            path.AddString(Text, Font.FontFamily, Font.Style, e.Graphics.DpiY * Font.SizeInPoints / 72, rc, fmt)
            For i As Integer = Glow To 1 Step -1
                Using pen As New Pen(Color.FromArgb(iAlpha * 60 \ 255, If(bLit, SystemColors.Highlight, GlowColor)), i * 2)
                    pen.LineJoin = LineJoin.Round
                    e.Graphics.DrawPath(pen, path)
                End Using
            Next
            Using brush As Brush = FillBrush(rc)
                e.Graphics.FillPath(brush, path)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Solid fills with ForeColor, Gradient with ForeColorBlend's colours and TypeLinear with
    ''' ForeColor fading to its lighter shade, both along FillTypeLinear.
    ''' </summary>
    Private Function FillBrush(ByVal rc As Rectangle) As Brush
        Dim cFore As Color = Color.FromArgb(iAlpha, ForeColor)
        If FillType = eFillType.Solid Or rc.Width = 0 Or rc.Height = 0 Then Return New SolidBrush(cFore)
        Dim brush As New LinearGradientBrush(rc, cFore, Color.FromArgb(iAlpha, ControlPaint.Light(ForeColor)), FillTypeLinear)
        If FillType = eFillType.Gradient AndAlso ForeColorBlend.iColor IsNot Nothing Then
            Dim blend As New ColorBlend
            blend.Colors = Array.ConvertAll(ForeColorBlend.iColor, Function(c) Color.FromArgb(iAlpha, c))
            blend.Positions = ForeColorBlend.iPoint
            brush.InterpolationColors = blend
        End If
        Return brush
    End Function
End Class
