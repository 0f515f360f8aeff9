Imports System.Net
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the message loop, the forms' private handlers, the web stand-in as the
''' proxy (as http_proxy makes it for the program), and the game window stand-in.
''' </summary>
Module Common
    Private web As Sockets.TcpListener
    Private game As Process

    Function Forms() As telrafen.My.MyProject.MyForms
        Return telrafen.My.MyProject.Forms
    End Function

    Function Pump(ByVal done As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim until As Date = Date.UtcNow.AddMilliseconds(ms)
        Do Until done() OrElse Date.UtcNow > until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return done()
    End Function

    ''' <summary>
    ''' Calls a form's private event handler, as the event it handles would.
    ''' </summary>
    Sub Raise(ByVal form As Form, ByVal handler As String, Optional ByVal e As EventArgs = Nothing)
        form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, If(e, EventArgs.Empty)})
    End Sub

    Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    Sub UseWeb()
        If web Is Nothing Then web = global.web.Server.Start(0)
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", CType(web.LocalEndpoint, IPEndPoint).Port)
    End Sub

    ''' <summary>
    ''' Points the proxy at a port where nothing listens.
    ''' </summary>
    Sub NoWeb()
        Dim closed As New Sockets.TcpListener(IPAddress.Loopback, 0)
        closed.Start()
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", CType(closed.LocalEndpoint, IPEndPoint).Port)
        closed.Stop()
    End Sub

    Function Xdotool(ByVal args As String) As String
        Dim info As New ProcessStartInfo("xdotool", args)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Using p As Process = Process.Start(info)
            Dim text As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return text.Trim()
        End Using
    End Function

    ''' <summary>
    ''' Opens the game window stand-in once, at 640x400+100+50, and returns its X window id.
    ''' </summary>
    Function GameWindow() As String
        If game Is Nothing Then
            game = Process.Start("xmessage", "-name Valve001 -title ""Mabinogi: Heroes"" -bw 0 -geometry 640x400+100+50 game")
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() game.Kill()
        End If
        Dim id As String = ""
        Pump(Function()
                 id = Xdotool("search --name ""Mabinogi: Heroes""")
                 Return id <> ""
             End Function)
        Return id
    End Function

    Sub CloseNotices()
        For Each notice As telrafen.frmGuGae In Application.OpenForms.OfType(Of telrafen.frmGuGae)().ToArray()
            notice.Close()
        Next
    End Sub
End Module
