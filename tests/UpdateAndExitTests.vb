Imports lorvorio.Tests.Harness

' The splash form's update check and the ways out of the program, last, since each way out closes
' every form.
<TestFixture, Order(9)>
Public Class UpdateAndExitTests
    ' A new splash form checks for an update, with update.txt (first line given) served on loopback
    ' as the proxy of every web request, or with nothing listening there when firstLine is Nothing.
    Private Shared Function CheckForUpdate(ByVal firstLine As String) As lorvorio.SplashScreen1
        ' The file is read from the current directory; deleting it first means the check must
        ' download a fresh copy.
        IO.File.Delete("update.txt")
        ' Port 0 lets the system choose a free port; the proxy then sends every web request there.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", CType(listener.LocalEndpoint, Net.IPEndPoint).Port)
        If firstLine Is Nothing Then
            ' The port is closed at once, so the request fails and the splash form shows its
            ' error.
            listener.Stop()
        Else
            Dim server As New Threading.Thread(
                Sub()
                    Using client As Net.Sockets.TcpClient = listener.AcceptTcpClient(), stream As Net.Sockets.NetworkStream = client.GetStream()
                        Dim request As New IO.StreamReader(stream)
                        ' The request's headers are read up to the blank line and ignored.
                        Do While request.ReadLine() <> ""
                        Loop
                        ' The body's first line is the version to compare; the rest are notes.
                        Dim body As Byte() = Text.Encoding.ASCII.GetBytes(firstLine & vbCrLf & "notes" & vbCrLf)
                        Dim head As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                        stream.Write(head, 0, head.Length)
                        stream.Write(body, 0, body.Length)
                    End Using
                    ' Only one request is served before the listener stops.
                    listener.Stop()
                End Sub)
            server.Start()
        End If
        Dim splash As New lorvorio.SplashScreen1()
        splash.Show()
        TakeMessages()
        ClickLink(splash.Linknew)
        Dim until As Date = Date.Now.AddSeconds(10)
        ' The wait ends when the link text changes, a message appears, or ten seconds pass.
        Do While splash.Linknew.Text = "升级系统" AndAlso Messages.Count = 0 AndAlso Date.Now < until
            Pump(100)
        Loop
        Return splash
    End Function

    <Test, Order(1)>
    Public Sub UpdateCheckSaysAnEqualVersionIsTheLatest()
        Dim splash As lorvorio.SplashScreen1 = CheckForUpdate("1.0")
        ' A served version equal to the program's own version counts as the latest.
        Assert.That(splash.Linknew.Text, [Is].EqualTo("本系统目前已是最新版"))
        splash.Close()
    End Sub

    <Test, Order(2)>
    Public Sub UpdateCheckWithNoServerShowsTheError()
        Dim splash As lorvorio.SplashScreen1 = CheckForUpdate(Nothing)
        Assert.That(TakeMessages(), [Is].Not.Empty)
        ' After the error the link keeps its original text.
        Assert.That(splash.Linknew.Text, [Is].EqualTo("升级系统"))
        splash.Close()
    End Sub

    <Test, Order(3)>
    Public Sub SplashExitEndsTheProgram()
        Dim f As lorvorio.VIKImain = Main
        ' Order(3): this closes every form, which is why the update and exit tests come last.
        ClickLink(Splash.LinkLabel1)
        Assert.That(Application.OpenForms.Count, [Is].EqualTo(0))
    End Sub

    <Test, Order(4)>
    Public Sub ExitSystemEndsTheProgram()
        ' The form is shown directly, because Main would go through the splash form's connect
        ' button again.
        Dim f As lorvorio.VIKImain = lorvorio.My.MyProject.Forms.VIKImain
        f.Show()
        Pump()
        f.TabControl1.SelectedIndex = 7
        f.Button1.PerformClick()
        Pump()
        Assert.That(Application.OpenForms.Count, [Is].EqualTo(0))
    End Sub

    <Test, Order(5)>
    Public Sub UpdateCheckFindsANewerVersionThenEndsAndStartsTheUpdater()
        Dim splash As lorvorio.SplashScreen1 = CheckForUpdate("9.5")
        ' The newer version's number appears in the link text.
        Assert.That(splash.Linknew.Text, [Is].EqualTo("正准备升级到最新系统9.5"))
        ' Clicking the link closes every form and starts update.exe; its output is captured on
        ' standard output.
        Assert.That(ChildOutput(Sub() ClickLink(splash.Linknew), "update.exe"), Does.StartWith("update.exe (stand-in)"))
        Assert.That(Application.OpenForms.Count, [Is].EqualTo(0))
    End Sub
End Class
