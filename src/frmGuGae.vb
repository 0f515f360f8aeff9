' Shows a small always-on-top notice with a message and a link. All open notices are stacked along
' the bottom edge of a target window, or of the primary screen's working area when that window
' cannot be measured. On load, each form reads the target window's rectangle through the Win32
' calls declared here, places itself at the bottom centre, pushes every notice already open up by
' its own height and joins the shared openForms list. On close it lowers the notices listed before
' it and removes itself. Clicking the label opens the stored URL, while the picture box or the
' lifetime timer closes the form.
Imports System.Runtime.InteropServices
Public Class frmGuGae
    Private cURL As String

#Region "구조체"
    ''' <summary>
    ''' Holds four integer edges in the field order Left, Top, Right, Bottom, so GetWindowRect can
    ''' fill it by reference; Width and Height are derived from the edges rather than stored.
    ''' </summary>
    Public Structure RECT

#Region "생성자"

        ''' <summary>
        ''' Converts a location-and-size rectangle into edges, so Rectangle(10, 20, 100, 50) becomes
        ''' Left 10, Top 20, Right 110, Bottom 70.
        ''' </summary>
        Public Sub New(ByVal Rectangle As Rectangle)
            Me.New(Rectangle.Left, Rectangle.Top, Rectangle.Right, Rectangle.Bottom)
        End Sub

        Public Sub New(ByVal Left As Integer, ByVal Top As Integer, ByVal Right As Integer, ByVal Bottom As Integer)
            _Left = Left
            _Top = Top
            _Right = Right
            _Bottom = Bottom
        End Sub

#End Region

#Region "속성"

        ''' <summary>
        ''' X and Y are aliases of Left and Top and share the same fields.
        ''' </summary>
        Public Property X() As Integer
            Get
                Return _Left
            End Get
            Set(ByVal value As Integer)
                _Left = value
            End Set
        End Property

        Public Property Y() As Integer
            Get
                Return _Top
            End Get
            Set(ByVal value As Integer)
                _Top = value
            End Set
        End Property

        Public Property Left() As Integer
            Get
                Return _Left
            End Get
            Set(ByVal value As Integer)
                _Left = value
            End Set
        End Property

        Public Property Top() As Integer
            Get
                Return _Top
            End Get
            Set(ByVal value As Integer)
                _Top = value
            End Set
        End Property

        Public Property Right() As Integer
            Get
                Return _Right
            End Get
            Set(ByVal value As Integer)
                _Right = value
            End Set
        End Property

        Public Property Bottom() As Integer
            Get
                Return _Bottom
            End Get
            Set(ByVal value As Integer)
                _Bottom = value
            End Set
        End Property

        ''' <summary>
        ''' Setting Height keeps Top and moves Bottom; with Top 20, setting 50 gives Bottom 70.
        ''' </summary>
        Public Property Height() As Integer
            Get
                Return _Bottom - _Top
            End Get
            Set(ByVal value As Integer)
                _Bottom = value + _Top
            End Set
        End Property

        ''' <summary>
        ''' Setting Width keeps Left and moves Right, in the same way as Height.
        ''' </summary>
        Public Property Width() As Integer
            Get
                Return _Right - _Left
            End Get
            Set(ByVal value As Integer)
                _Right = value + _Left
            End Set
        End Property

        Public Property Location() As Point
            Get
                Return New Point(Left, Top)
            End Get
            Set(ByVal value As Point)
                _Left = value.X
                _Top = value.Y
            End Set
        End Property

        ''' <summary>
        ''' Setting Size keeps the location and moves only Right and Bottom.
        ''' </summary>
        Public Property Size() As Size
            Get
                Return New Size(Width, Height)
            End Get
            Set(ByVal value As Size)
                _Right = value.Width + _Left
                _Bottom = value.Height + _Top
            End Set
        End Property

#End Region

#Region "변환"

        ''' <summary>
        ''' Turns the edges back into location plus size, the inverse of the Rectangle constructor
        ''' above.
        ''' </summary>
        Public Shared Widening Operator CType(ByVal Rectangle As RECT) As Rectangle
            Return New Rectangle(Rectangle.Left, Rectangle.Top, Rectangle.Width, Rectangle.Height)
        End Operator

        Public Shared Widening Operator CType(ByVal Rectangle As Rectangle) As RECT
            Return New RECT(Rectangle.Left, Rectangle.Top, Rectangle.Right, Rectangle.Bottom)
        End Operator

#End Region

#Region "연산자"

        Public Shared Operator =(ByVal Rectangle1 As RECT, ByVal Rectangle2 As RECT) As Boolean
            Return Rectangle1.Equals(Rectangle2)
        End Operator

        Public Shared Operator <>(ByVal Rectangle1 As RECT, ByVal Rectangle2 As RECT) As Boolean
            Return Not Rectangle1.Equals(Rectangle2)
        End Operator

#End Region

#Region "Public 함수"

        Public Overrides Function ToString() As String
            Return "{Left: " & _Left & "; Top: " & _Top & "; Right: " & _Right & "; Bottom: " & _Bottom & "}"
        End Function

        Public Overloads Function Equals(ByVal Rectangle As RECT) As Boolean
            Return Rectangle.Left = _Left AndAlso Rectangle.Top = _Top AndAlso Rectangle.Right = _Right AndAlso Rectangle.Bottom = _Bottom
        End Function

        Public Overrides Function Equals(ByVal [Object] As Object) As Boolean
            ' A boxed Rectangle compares equal when its converted edges match; any other object,
            ' including Nothing, is unequal.
            Return If(TypeOf [Object] Is RECT, Equals(CType([Object], RECT)), If(TypeOf [Object] Is Rectangle, Equals(New RECT(CType([Object], Rectangle))), False))
        End Function

#End Region

#Region "변수"

        Private _Left As Integer
        Private _Top As Integer
        Private _Right As Integer
        Private _Bottom As Integer

#End Region

    End Structure
#End Region

    ''' <summary>
    ''' 현재 열려 있는 거래전광판 창들의 리스트. 가장 위에서부터 순서대로 들어감.
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared openForms As List(Of frmGuGae) = New List(Of frmGuGae)

    ''' <summary>
    ''' Used by frmGuGae_Load to measure the target window and to hand the focus back to whichever
    ''' window held it before this form appeared.
    ''' </summary>
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer
    Private Declare Function GetForegroundWindow Lib "user32" () As IntPtr
    Private Declare Function FindWindow Lib "user32" _
    Alias "FindWindowA" (ByVal lpClassName As String, _
    ByVal lpWindowName As String) As IntPtr
    ''' <summary>
    ''' Returns zero when the call fails, for instance when FindWindow found no window and passed a
    ''' zero handle; the Load handler relies on this to fall back.
    ''' </summary>
    Private Declare Function GetWindowRect Lib "user32" (ByVal hwnd As IntPtr, ByRef lpRect As RECT) As IntPtr

    ''' <summary>
    ''' message becomes the label text and xUrl is kept in cURL for messageLabel_Click; neither
    ''' value is checked.
    ''' </summary>
    Public Sub New(ByVal message As String, ByVal xUrl As String)

        MyBase.New()

        ' 이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        cURL = xUrl
        messageLabel.Text = message

    End Sub

    Public Overloads Sub Show()
        MyBase.Show()
    End Sub

    Private Sub frmGuGae_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Only notices earlier in the list, which sit above this one, move down by its height to
        ' close the gap; the loop stops at this form, so newer notices below it stay where they
        ' are.
        For Each form As frmGuGae In openForms
            If form Is Me Then Exit For
            form.Top += Me.Height
        Next

        ' Removal happens after the loop, since changing the list inside the For Each would break
        ' the enumeration.
        openForms.Remove(Me)
    End Sub

    Private Sub frmGuGae_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim hWnd As IntPtr
        Dim wndRect As RECT

        ' Captured before this form takes the focus, so the same window can be reactivated at the
        ' end.
        hWnd = GetForegroundWindow

        ' The working area converts through the widening operator, so its Right and Bottom become
        ' the edges used below.
        If GetWindowRect(FindWindow("Valve001", "Mabinogi: Heroes"), wndRect) = IntPtr.Zero Then wndRect = Screen.PrimaryScreen.WorkingArea
        ' Centers the notice on the bottom edge of the game window, or of the screen's working area
        ' while the game window is not open. For example, Left 0, Width 1024 and form width 312
        ' give X 356.
        Me.Location = New Point(wndRect.Left + (wndRect.Width / 2 - Me.Width / 2), _
                                 wndRect.Top + wndRect.Height - Me.Height) ' 위치를 항상 정해준다.

        ' Each earlier notice rises by this form's height, so the newest notice always takes the
        ' bottom slot and the older ones stack upward.
        For Each form As frmGuGae In openForms
            form.Top -= Me.Height
        Next

        ' Appended last, so list order runs from the highest notice to the lowest, which the close
        ' handler depends on.
        openForms.Add(Me)

        Me.TopMost = True                   ' 혹시 포커스를 잃더라도 가장 위에 있도록 해본다.
        SetForegroundWindow(hWnd)           ' 포커스를 마비노기로
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' 닫기 버튼이 눌러졌다면 바로 닫는다.
        Me.Close()
    End Sub

    Private Sub messageLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles messageLabel.Click
        ' 이앙 링크 클릭 이벤트. 시스템의 기본 브라우저 실행해서 열어준다.
        System.Diagnostics.Process.Start(cURL)
    End Sub

    ''' <summary>
    ''' The first tick closes the form, so the timer interval limits how long the notice stays
    ''' unless it is closed earlier.
    ''' </summary>
    Private Sub lifeTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lifeTimer.Tick
        ' 타이머 끝!
        Me.Close()
    End Sub
End Class
