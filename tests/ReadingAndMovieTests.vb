Imports lorvorio.Tests.Harness

' Short readings and movie English.
<TestFixture, Order(4)>
Public Class ReadingAndMovieTests
    <Test>
    Public Sub ReadingsListShowCountAndTrainTheChosenArticle()
        Dim f As lorvorio.VIKImain = Main
        f.TabControl1.SelectedIndex = 2
        f.Button21.PerformClick()
        ' Has.Member tolerates other rows, such as articles added by another test.
        Assert.That(f.Listbox3.Items, Has.Member("My Day").And.Member("The Sea"))
        TakeMessages()
        ' The list is already filled, and this second press is expected to show only that message;
        ' the first press's messages were discarded just above.
        f.Button21.PerformClick()
        Assert.That(TakeMessages(), [Is].EqualTo("有数据"))
        ' Choosing a title loads its text and counts a view: readings row 3 reaches 5.
        f.Listbox3.SelectedItem = "The Sea"
        Assert.That(f.Richtrain.Text, [Is].EqualTo("The sea is blue."))
        Assert.That(Times("readings", 3), [Is].EqualTo(5))
        Spoken()
        f.Button11.PerformClick()
        ' The training command carries the article text in lower case after the two fixed words.
        Assert.That(Spoken(), [Is].EqualTo("DisplayUI 朗读文章训练 UserTraining the sea is blue." & Environment.NewLine))
    End Sub

    <Test>
    Public Sub AddArticleStoresItOrRefusesEachRule()
        Dim f As lorvorio.VIKImain = Main
        f.TabControl1.SelectedIndex = 2
        ' The three refusals are empty text, an empty title, and 501 characters, which is one over
        ' the 500-character limit.
        Dim refusals As New Dictionary(Of String, String()) From {
            {"文章内容不能为空", {"", "Title"}},
            {"标题不能为空,文章添加不成功,请检查", {"Some text.", ""}},
            {"文章长度不能超过500字,文章添加不成功,请检查", {New String("a"c, 501), "Title"}}}
        TakeMessages()
        For Each refusal In refusals
            ' Button15 is pressed once before the fields are filled and once after. Each attempt
            ' therefore starts the same way, whatever the previous refusal left open.
            f.Button15.PerformClick()
            f.Richtrain.Text = refusal.Value(0)
            f.Texttitle.Text = refusal.Value(1)
            f.Button15.PerformClick()
            Assert.That(TakeMessages(), [Is].EqualTo(refusal.Key))
        Next
        ' Row 2 has been deleted (lessons.sql), so the new id comes after the highest one.
        Dim last As Integer = CInt(Sql("select max(id) from readings"))
        f.Button15.PerformClick()
        f.Richtrain.Text = "A new text."
        f.Texttitle.Text = "New One"
        f.Button15.PerformClick()
        Assert.That(TakeMessages(), [Is].EqualTo("文章添加成功,下次启动时可用"))
        ' The stored title sits at the row just above the previous highest id.
        Assert.That(Sql("select title from readings where id=?", last + 1), [Is].EqualTo("New One"))
        ' The editor is closed and no article is shown.
        Spoken()
        f.Button11.PerformClick()
        ' With the editor closed and no article shown, Button11 asks for an article to be chosen
        ' instead of starting training.
        Assert.That(Spoken(), [Is].EqualTo("请选择文章" & Environment.NewLine))
    End Sub

    <Test>
    Public Sub MovieLoadsItsSubtitlesAndPlaysEachSentence()
        Dim movies As String = IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "movies")
        ' An empty movie file is enough here; only its name and the matching .srt file are used.
        IO.File.WriteAllText(IO.Path.Combine(movies, "film.rmvb"), "")
        ' Three cues: 0–0.3 s with two text lines, 0.5–1.0 s, and 1.0–1.5 s.
        IO.File.WriteAllText(IO.Path.Combine(movies, "film.srt"), String.Join(vbCrLf,
            "1", "00:00:00,000 --> 00:00:00,300", "Hello", "there", "",
            "2", "00:00:00,500 --> 00:00:01,000", "How are you", "",
            "3", "00:00:01,000 --> 00:00:01,500", "Good bye", ""))
        Dim f As lorvorio.VIKImain = Main
        Login("tom", "secret")
        Dim experience As Integer = CInt(f.Labexpre.Text)
        f.TabControl1.SelectedIndex = 3
        ' Tab 3 lists the movie files found in the movies folder.
        Assert.That(f.Listmove.Items, Has.Member("film.rmvb"))
        Spoken()
        f.Listmove.SelectedItem = "film.rmvb"
        Pump()
        ' The count is of subtitle cues, so three cues are counted even though the first has two
        ' lines.
        Assert.That(Spoken(), [Is].EqualTo("this movie has 3setencese" & Environment.NewLine))
        Assert.That(f.wmp.URL, [Does].EndWith("film.rmvb"))
        ' A subtitle of two lines is one sentence, its lines joined by a space.
        Assert.That(f.Listgrous.Items, Has.Member("Hello there").And.No.Member("Hello"))
        ' The first step goes to cue 1 and plays from its start.
        f.Bmovnext.PerformClick()
        Assert.That(f.answers.Text, [Is].EqualTo("Hello there"))
        Assert.That(Playing(f.wmp), [Is].True)
        Pump(600)
        ' Timer1 pauses at the sentence's end.
        Assert.That(Playing(f.wmp), [Is].False)
        ' The cue ends at 0.3 s and the next starts at 0.5 s, so a pause at the cue's end leaves
        ' the position in that range.
        Assert.That(f.wmp.Ctlcontrols.currentPosition, [Is].InRange(0.3, 0.5))
        Say("hello there")
        Assert.That(f.Label1.Text, [Is].EqualTo("hello there"))
        ' As with words, one recognised movie sentence adds one experience point.
        Assert.That(f.Labexpre.Text, [Is].EqualTo(CStr(experience + 1)))
        f.Bmovnext.PerformClick()
        f.Bmovnext.PerformClick()
        Assert.That(f.answers.Text, [Is].EqualTo("Good bye"))
        ' Two steps from cue 1 reach cue 3, which starts at 1.0 s; the range allows for seek
        ' slack.
        Assert.That(f.wmp.Ctlcontrols.currentPosition, [Is].InRange(1.0, 1.2))
        f.Button24.PerformClick()
        ' Button24 pauses playback, and Button18 resumes it from the same position.
        Assert.That(Playing(f.wmp), [Is].False)
        f.Button18.PerformClick()
        Assert.That(Playing(f.wmp), [Is].True)
        Assert.That(f.wmp.Ctlcontrols.currentPosition, [Is].InRange(1.0, 1.2))
        Spoken()
        ' Going past the last cue speaks the first message. From "Good bye", stepping back twice
        ' reaches "Hello there", and one more step speaks the second message.
        f.Bmovnext.PerformClick()
        f.Bmovpre.PerformClick()
        f.Bmovpre.PerformClick()
        Assert.That(f.answers.Text, [Is].EqualTo("Hello there"))
        f.Bmovpre.PerformClick()
        Assert.That(Spoken(), [Is].EqualTo("已经学完了，重新选一部吧" & Environment.NewLine & "再前面就没有了" & Environment.NewLine))
        Assert.That(TakeMessages(), [Is].Empty)
    End Sub

    <Test>
    Public Sub MovieWithoutSubtitlesLoadsNothing()
        IO.File.WriteAllText(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "movies", "bare.rmvb"), "")
        Dim f As lorvorio.VIKImain = Main
        f.TabControl1.SelectedIndex = 0
        ' Leaving tab 3 and coming back rebuilds the list, so the file written above now appears.
        f.TabControl1.SelectedIndex = 3
        ' Each visit lists the movies anew.
        Assert.That(f.Listmove.Items, [Is].EquivalentTo({"film.rmvb", "bare.rmvb"}))
        ' The URL is cleared so that an empty URL afterwards shows the bare movie was never
        ' loaded.
        f.wmp.URL = ""
        Spoken()
        f.Listmove.SelectedItem = "bare.rmvb"
        Pump()
        Assert.That(f.wmp.URL, [Is].Empty)
        Assert.That(Spoken(), [Is].Empty)
        Assert.That(f.Listgrous.Items, [Is].Empty)
    End Sub
End Class
