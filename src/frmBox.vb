''' <summary>
''' A small draggable strip form that registers the Insert key as a global hotkey at load, and
''' widens from 18x21 to 351x21 when WndProc receives that hotkey so its text box can take input.
''' Pressing Enter in the box runs the typed command: it toggles frmTime, starts a user search in
''' frmUser, ends the program, or otherwise brings a fixed external window to the foreground.
''' Handled commands shrink the form back to 18x21 and clear the box. The three mouse handlers share
''' bMove, lX and lY to drag the form.
''' </summary>
Public Class frmBox
    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    Private Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hwnd As Long, ByVal wMsg As Long, ByVal wParam As Long, ByVal lParam As Long) As Long
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Long, ByVal wMsg As Long, ByVal wParam As Long, ByVal lParam As Long) As Long
    Private Declare Function SetParent Lib "user32" (ByVal hWndChild As Long, ByVal hWndNewParent As Long) As Long
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer

    '핫키 사용
    Declare Function RegisterHotKey Lib "user32" (ByVal hWnd As Integer, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Integer
    Declare Function UnregisterHotKey Lib "user32" (ByVal hWnd As Integer, ByVal id As Integer) As Integer

    ' 핫키설정
    Public Const MOD_ALT = &H1
    Public Const MOD_CONTROL = &H2
    Public Const MOD_SHIFT = &H4
    Public Const MOD_WIN = &H8

    '메세지용 상수
    Public Const WM_HOTKEY = &H312
    Public Const WM_KEYDOWN = &H100
    Public Const WM_KEYUP = &H101
    Public Const WM_CHAR As Long = &H102

    ''' <summary>
    ''' Only hotkey id 1, the id registered in frmBox_Load, is acted on. Every message, hotkey or
    ''' not, is still passed to the base WndProc.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_HOTKEY Then
            If m.WParam = CType(1, IntPtr) Then
                SetForegroundWindow(Me.Handle)
                ' The 351 width exposes the text box, while the 18 width set elsewhere leaves only
                ' a small handle visible.
                Me.Size = New Size(351, 21)
                Me.Focus()
                txtInput.Focus()
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' bMove is true between MouseDown and MouseUp. lX and lY hold the cursor position inside the
    ''' form at the moment of the press.
    ''' </summary>
    Private bMove As Boolean
    Private lX As Integer
    Private lY As Integer

    Private Sub frmBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Modifier 0 means Insert alone fires the hotkey from any application, and id 1 is the
        ' value WndProc checks.
        RegisterHotKey(CInt(Me.Handle), 1, 0, Keys.Insert)
        Me.Size = New Size(18, 21)
    End Sub

    Private Sub txtInput_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput.KeyPress
        Dim bFind As Boolean
        Dim hFound As IntPtr
        If e.KeyChar = ChrW(Keys.Enter) Then
            Dim ClassName, WindowName As String

            ' The time form is toggled: it is closed if its handle already exists, otherwise
            ' shown. The three Latin keywords are lowercased before comparison, while the others
            ' must match exactly.
            If txtInput.Text = "시간" Or txtInput.Text = "변신" Or txtInput.Text = "변탐" Or LCase(txtInput.Text) = "tlrks" Or LCase(txtInput.Text) = "qusxka" Or LCase(txtInput.Text) = "clock" Then
                If My.Forms.frmTime.IsHandleCreated = True Then
                    My.Forms.frmTime.Close()
                Else
                    My.Forms.frmTime.Show()
                End If
            End If

            ' The first character chooses the server, and the rest of the text is the name
            ' searched, so "pabc" searches "abc". bFind skips the window fallback below.
            If Mid(txtInput.Text, 1, 1) = "ㅔ" Or Mid(txtInput.Text, 1, 1) = "P" Or Mid(txtInput.Text, 1, 1) = "프" Or Mid(txtInput.Text, 1, 1) = "ㅍ" Or Mid(txtInput.Text, 1, 1) = "p" Then
                My.Forms.frmUser.Show()
                My.Forms.frmUser.TextBox1.Text = Mid(txtInput.Text, 2)
                My.Forms.frmUser.cmbServer.Text = "프리미어"
                My.Forms.frmUser.srcUser()
                Me.Size = New Size(18, 21)
                bFind = True
            End If

            ' This works the same way as the block above, but uses another set of leading
            ' characters and another server name.
            If Mid(txtInput.Text, 1, 1) = "x" Or Mid(txtInput.Text, 1, 1) = "X" Or Mid(txtInput.Text, 1, 1) = "ㅌ" Or Mid(txtInput.Text, 1, 1) = "ㅈ" Or Mid(txtInput.Text, 1, 1) = "ㅉ" Then
                My.Forms.frmUser.Show()
                My.Forms.frmUser.TextBox1.Text = Mid(txtInput.Text, 2)
                My.Forms.frmUser.cmbServer.Text = "XE"
                My.Forms.frmUser.srcUser()
                Me.Size = New Size(18, 21)
                bFind = True
            End If

            ' A match ends the application at once, so the text box is never cleared.
            If txtInput.Text = "끗" Or txtInput.Text = "종료" Or txtInput.Text = "끝" Or txtInput.Text = "나가기" Or txtInput.Text = "ㅂㅂ" Or txtInput.Text = "ㅂ" Or txtInput.Text = "ㅂ2" Or txtInput.Text = "사라져!" Or txtInput.Text = "사라져" Or txtInput.Text = "뿅" Then
                End
            End If

            ' The time toggle does not set bFind, so a time keyword also falls through to this
            ' window switch.
            If bFind = False Then
                ClassName = "Valve001"
                WindowName = "Mabinogi: Heroes"
                hFound = FindWindow(ClassName, WindowName)
                Me.Size = New Size(18, 21)

                ' FindWindow returns zero when no window matches both the class and the title, and
                ' in that case nothing is brought forward.
                If hFound <> IntPtr.Zero Then
                    SetForegroundWindow(hFound)
                End If
            End If
            txtInput.Text = ""
        End If
    End Sub

    Private Sub txtInput_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInput.TextChanged

    End Sub

    Private Sub frmBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown
        bMove = True
        lX = e.X
        lY = e.Y
    End Sub

    Private Sub frmBox_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseMove
        If bMove Then
            ' For example, with a press at lX=10 and the cursor now at e.X=15, Left grows by 5,
            ' which keeps the grab point under the cursor.
            Top -= lY - e.Y
            Left -= lX - e.X
        End If
    End Sub

    Private Sub frmBox_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseUp
        bMove = False
        ' Resetting the offsets means a stray MouseMove without a press cannot carry old values.
        lX = 0
        lY = 0
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Clicking Label1 closes this form.
        Me.Close()
    End Sub
End Class
