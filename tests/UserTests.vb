Imports lorvorio.Tests.Harness

' Register and log in, before any other test logs in.
<TestFixture, Order(2)>
Public Class UserTests
    <Test, Order(1)>
    Public Sub LoginRefusesAWrongPasswordOrAnUnknownName()
        ' Order(1) makes this run before any successful login in the fixture.
        Dim f As lorvorio.VIKImain = Main
        TakeMessages()
        Login("tom", "wrong")
        ' A wrong password and an unknown name give the same message.
        Assert.That(TakeMessages(), [Is].EqualTo("请检查用户名或密码，区分大小写"))
        Login("nobody", "secret")
        Assert.That(TakeMessages(), [Is].EqualTo("请检查用户名或密码，区分大小写"))
        ' The login panel stays open after a refused login.
        Assert.That(f.Panel1.Visible, [Is].True)
    End Sub

    <Test, Order(2)>
    Public Sub RegisterStoresANewUserAndRefusesAnExistingName()
        Dim f As lorvorio.VIKImain = Main
        f.TabControl1.SelectedIndex = 6
        ClickLink(f.reguser)
        Assert.That(f.Panel3.Visible, [Is].True)
        TakeMessages()
        ' The name check ignores case, so "TOM" is refused as "tom".
        For Each taken As String In {"tom", "TOM"}
            f.Textusername.Text = taken
            ClickLink(f.LinkLabel4)
            Assert.That(TakeMessages(), [Is].EqualTo("此用户名已存在"))
        Next
        ' User 2 has been deleted (lessons.sql), so the new id comes after the highest one.
        Dim last As Integer = CInt(Sql("select max(id) from usertable"))
        f.Textusername.Text = "newbie"
        f.Textpassword.Text = "pass123"
        f.Textqq.Text = "42"
        ClickLink(f.LinkLabel4)
        ' The password is stored as getMD5Hash of the typed text, not as the text itself.
        Assert.That(Sql("select concat(cardID, ' ', cardpass, ' ', qqno) from usertable where id=?", last + 1),
                    [Is].EqualTo("newbie " & lorvorio.nettest.getMD5Hash("pass123") & " 42"))
        ' Registering logs the new user in with 1 experience.
        Assert.That(f.Labuserexp.Text & " " & f.Labexpre.Text, [Is].EqualTo("newbie 1"))
    End Sub

    <Test, Order(3)>
    Public Sub LoginShowsTheUserCountsTheLoginAndTheExitTabSavesExperience()
        Dim f As lorvorio.VIKImain = Main
        Login("tom", "secret")
        Assert.That(f.Labuserexp.Text & " " & f.Labexpre.Text, [Is].EqualTo("tom 10"))
        ' Each login is counted, and this one brings tom's count to 2.
        Assert.That(Sql("select logntimes from usertable where cardID='tom'"), [Is].EqualTo(2))
        ' Zeroing the stored value shows that leaving for the exit tab writes the label's 10 back
        ' and says goodbye.
        Sql("update usertable set experience=0 where cardID='tom'")
        Spoken()
        f.TabControl1.SelectedIndex = 7
        Assert.That(Sql("select experience from usertable where cardID='tom'"), [Is].EqualTo(10))
        Assert.That(Spoken(), [Is].EqualTo("bye bye" & Environment.NewLine))
    End Sub
End Class
