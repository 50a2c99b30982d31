Imports lorvorio.Tests.Harness

' Settings, the exit tab and the public calls.
<TestFixture, Order(5)>
Public Class SettingsAndExitTests
    <Test>
    Public Sub SettingsApplyEngineVoiceOutputRateVolumeAndOpenDialogs()
        Dim f As lorvorio.VIKImain = Main
        f.TabControl1.SelectedIndex = 6
        Dim old As SpeechLib.SpInProcRecoContext = f.RC
        NewContext()
        ' Choosing the engine again replaces the recognition context object.
        Assert.That(f.RC, [Is].Not.SameAs(old))
        ' Clearing voice and output shows that the two change handlers set them again from the
        ' combo boxes' choices.
        f.Voice.Voice = Nothing
        f.Voice.AudioOutput = Nothing
        Raise(f.VoiceCB, "OnSelectedIndexChanged", EventArgs.Empty)
        Raise(f.AudioOutputCB, "OnSelectedIndexChanged", EventArgs.Empty)
        Assert.That(f.Voice.Voice.GetDescription() & "|" & f.Voice.AudioOutput.GetDescription(), [Is].EqualTo(f.VoiceCB.Text & "|" & f.AudioOutputCB.Text))
        f.RateSldr.Value = 3
        ' Slider values reach the voice only through the Scroll handlers raised here.
        Raise(f.RateSldr, "OnScroll", EventArgs.Empty)
        f.VolumeSldr.Value = 40
        Raise(f.VolumeSldr, "OnScroll", EventArgs.Empty)
        Assert.That({f.Voice.Rate, f.Voice.Volume}, [Is].EqualTo({3, 40}))
        Spoken()
        f.test.PerformClick()
        f.Command13.PerformClick()
        f.modifywords.Text = " Hello "
        ' The word " Hello " is trimmed and lower-cased to "hello" before it is passed to the
        ' dictionary command.
        f.addwords.PerformClick()
        Assert.That(Spoken(), [Is].EqualTo(f.Testtxt.Text & Environment.NewLine &
            "DisplayUI 开始语音特征数据训练 UserTraining " & Environment.NewLine &
            "DisplayUI 添加或删除词典 AddRemoveWord hello" & Environment.NewLine))
    End Sub

    <Test>
    Public Sub FeedbackIsStoredOrRefused()
        Dim f As lorvorio.VIKImain = Main
        f.TabControl1.SelectedIndex = 7
        TakeMessages()
        f.Textopin.Text = ""
        f.Button2.PerformClick()
        ' An empty opinion is refused before any connection is made.
        Assert.That(TakeMessages(), [Is].EqualTo("输入用户意见,让我们开发更实用的系统"))
        ' The connection string is kept so the end of the test can show that the feedback send did
        ' not change it.
        Dim connStr As String = lorvorio.nettest.ConnStr
        ' The server is down.
        lorvorio.nettest.serverid = "127.0.0.2"
        f.Textopin.Text = "more lessons"
        f.Button2.PerformClick()
        Assert.That(TakeMessages(), [Is].EqualTo("服务器连接超时"))
        Assert.That(f.Textopin.Visible, [Is].True)
        Assert.That(Sql("select count(*) from users"), [Is].EqualTo(0))
        lorvorio.nettest.serverid = "127.0.0.1"
        Spoken()
        ' The same text is sent again after the server is restored: it is stored, thanked and
        ' hidden.
        f.Button2.PerformClick()
        Assert.That(Sql("select usersays from users"), [Is].EqualTo("more lessons"))
        Assert.That(Spoken(), [Is].EqualTo("感谢你对VIKI系列软件的支持" & Environment.NewLine))
        Assert.That(f.Textopin.Visible, [Is].False)
        ' The lessons' connection is left as it was.
        Assert.That(lorvorio.nettest.ConnStr, [Is].EqualTo(connStr))
    End Sub

    <Test>
    Public Sub MinimizeHidesToTheTrayIconWhoseClickBringsTheFormBack()
        Dim f As lorvorio.VIKImain = Main
        f.TabControl1.SelectedIndex = 7
        For Each hide As Button In {f.Button26, f.Button19}
            hide.PerformClick()
            Assert.That(f.Visible Or Not f.NotifyIcon1.Visible, [Is].False)
            ' NotifyIcon is not a Control, so its protected OnClick is invoked directly instead of
            ' through Raise.
            f.NotifyIcon1.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.NotifyIcon1, {EventArgs.Empty})
            Pump()
            Assert.That(f.Visible And Not f.NotifyIcon1.Visible, [Is].True)
        Next
    End Sub

    <Test>
    Public Sub BackupStartsTheProfileManager()
        Dim f As lorvorio.VIKImain = Main
        f.TabControl1.SelectedIndex = 7
        ' ChildOutput captures the started program's standard output, which begins with the name
        ' it was started under.
        Assert.That(ChildOutput(AddressOf f.Button17.PerformClick, "SpProfileMgr.exe"), Does.StartWith("SpProfileMgr.exe (stand-in)"))
    End Sub

    <Test>
    Public Sub DraggingEitherFormRunsWithoutError()
        Raise(Main, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Raise(Splash, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.That(TakeMessages(), [Is].Empty)
    End Sub

    <Test>
    Public Sub GBKEncodeGivesEachByteAsHex()
        ' Trace: "A b" becomes the bytes 0x41 0x20 0x62, each written as % and two upper-case hex
        ' digits. An empty string gives no output.
        Assert.That(Main.GBKEncode("A b"), [Is].EqualTo("%41%20%62"))
        Assert.That(Main.GBKEncode(""), [Is].Empty)
    End Sub
End Class
