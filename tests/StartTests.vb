Imports lorvorio.Tests.Harness

' Start, connect and the main form's Load.
<TestFixture, Order(1)>
Public Class StartTests
    <Test, Order(2)>
    Public Sub StartListsServersAndConnects()
        ' Order(2) runs after the refused-server test, which put the selection back on the first
        ' server.
        Assert.That(Splash.serverip.Items, Has.Member("127.0.0.1"))
        Assert.That(lorvorio.nettest.ConnStr, Does.Contain("Data Source=127.0.0.1;"))
        ' Reading Main connects to the first server, then shows the main form and hides the splash
        ' form.
        Dim form As lorvorio.VIKImain = Main
        Assert.That(form.Visible, [Is].True)
        Assert.That(Splash.Visible, [Is].False)
        Assert.That(TakeMessages(), [Is].Empty)
    End Sub

    ' Before the splash form has connected: a refused server (one that answers a ping) and one
    ' that answers no ping.
    <Test, Order(1)>
    Public Sub RefusedServerShowsFailureAndButtonsComeBack()
        Splash.Button1.PerformClick()
        Assert.That(Splash.serverip.Visible, [Is].True)
        For Each server As String In {"127.0.0.2", "nohost.invalid"}
            Splash.serverip.Items.Add(server)
            Splash.serverip.SelectedItem = server
            ' The connection string follows the server chosen in the list.
            Assert.That(lorvorio.nettest.ConnStr, Does.Contain("Data Source=" & server & ";"))
            Splash.Button2.PerformClick()
            Pump()
            Assert.That(Splash.Version.Text, [Is].EqualTo("服务器连接失败"))
            ' After a failure, the buttons and the list are enabled again so that another server
            ' can be tried.
            Assert.That(Splash.Button2.Enabled And Splash.Button1.Enabled And Splash.serverip.Enabled, [Is].True)
            Assert.That(TakeMessages(), [Is].Not.Empty)
            ' The added server is removed so the first-server index that Main uses stays the same.
            Splash.serverip.Items.Remove(server)
        Next
        Splash.serverip.SelectedIndex = 0
    End Sub

    <Test>
    Public Sub LoadFillsEnginesVoicesOutputsAndAds()
        Dim form As lorvorio.VIKImain = Main
        Assert.That(form.SREngines.Items.Count, [Is].EqualTo(1))
        Assert.That(form.VoiceCB.SelectedIndex, [Is].EqualTo(0))
        Assert.That(form.AudioOutputCB.Enabled, [Is].True)
        Assert.That(form.BackgroundImage, [Is].Not.Null)
        Assert.That(form.adlist.Items, [Is].EqualTo({"about:blank", "about:blank", "about:blank", "about:blank", "about:blank", "about:blank"}))
        Assert.That(form.RC, [Is].Not.Null)
    End Sub

    <Test>
    Public Sub EveryTabCanBeChosen()
        Dim form As lorvorio.VIKImain = Main
        TakeMessages()
        For i As Integer = 0 To form.TabControl1.TabCount - 1
            form.TabControl1.SelectedIndex = i
            ' Each tab gets 100 ms so the message-box timer can record anything the tab shows.
            Pump(100)
        Next
        ' Only 听说强化 speaks up, for a user below 1001 experience.
        Assert.That(TakeMessages(), [Is].EqualTo("经验值大于1000时能进行学习阶段,请添加个人用户号信息"))
    End Sub
End Class
