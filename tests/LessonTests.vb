Imports lorvorio.Tests.Harness

' Word memory, course sentences, listening and speaking, conversation and speech scoring.
<TestFixture, Order(3)>
Public Class LessonTests
    <Test>
    Public Sub WordMemoryStepsWordsAndScoresTheSpokenWord()
        Dim f As lorvorio.VIKImain = Main
        Login("tom", "secret")
        ' The baseline is read from the label after logging in, so the later check for exactly one
        ' more point holds whatever experience tom already had.
        Dim experience As Integer = CInt(f.Labexpre.Text)
        ' A fresh recognition context with no grammar comes before the lesson is loaded, so the
        ' grammar that follows holds only this lesson's words; that is why "dog" is ignored
        ' further down.
        NewContext()
        ' RadioButton1 is chosen before the lesson starts, because with RadioButton2 any line is
        ' heard (see the conversation test) and "dog" would then change Label1.
        f.RadioButton1.Checked = True
        f.TabControl1.SelectedIndex = 0
        f.Button13.PerformClick()
        Assert.That(f.ListBox2.Items, [Is].EqualTo({"Grade 1", "Grade 2"}))
        f.ListBox2.SelectedIndex = 0
        Click(f.ListBox2)
        ChooseItem(f.ListView2, "Lesson 1")
        Assert.That(f.Listgrous.Items, [Is].EqualTo({"apple", "book", "cat"}))
        f.Button20.PerformClick()
        ' Discards what starting the lesson showed, so the empty check at the end covers only the
        ' stepping and speaking below.
        TakeMessages()
        f.Buwordnext.PerformClick()
        Assert.That(f.Lwords.Text & f.Lchinese.Text, [Is].EqualTo("book书"))
        ' Clears earlier speech so the next check sees only the echo of the recognised word.
        Spoken()
        Say("book")
        Assert.That(f.Label1.Text, [Is].EqualTo("book"))
        Assert.That(Spoken(), [Is].EqualTo("book" & Environment.NewLine))
        ' One recognised word adds exactly one experience point, shown on the label straight away.
        Assert.That(f.Labexpre.Text, [Is].EqualTo(CStr(experience + 1)))
        ' Not in the lesson's grammar: not heard.
        Say("dog")
        Assert.That(f.Label1.Text, [Is].EqualTo("book"))
        ' Trace from "book": the first step shows "cat", and the second goes past the last word,
        ' which speaks "At the end of course" and leaves "cat" shown. Back twice reaches "apple",
        ' and one more step back speaks "At the begining of course".
        f.Buwordnext.PerformClick()
        f.Buwordnext.PerformClick()
        Assert.That(f.Lwords.Text, [Is].EqualTo("cat"))
        f.Buwordpre.PerformClick()
        f.Buwordpre.PerformClick()
        Assert.That(f.Lwords.Text, [Is].EqualTo("apple"))
        f.Buwordpre.PerformClick()
        Assert.That(Spoken(), [Is].EqualTo("At the end of course" & Environment.NewLine & "At the begining of course" & Environment.NewLine))
        ' Going past either end only speaks; it shows no message box.
        Assert.That(TakeMessages(), [Is].Empty)
        ClickLink(f.Link1)
        ' One click on the ad link raises the view count of enwords row 1 to the expected 1.
        Assert.That(Times("enwords", 1), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub WordLabelsToggleShowAllAndSpeak()
        Dim f As lorvorio.VIKImain = Main
        f.TabControl1.SelectedIndex = 0
        ' The word is set directly, so the click on the label later has a known word to speak,
        ' whatever the previous test left.
        f.Lwords.Text = "cat"
        ' Flipping CheckBox2 either way leaves exactly one of the word and its Chinese visible.
        ' The second flip restores the box to its earlier state.
        f.CheckBox2.Checked = Not f.CheckBox2.Checked
        Assert.That(f.Lwords.Visible Xor f.Lchinese.Visible, [Is].True)
        f.CheckBox2.Checked = Not f.CheckBox2.Checked
        Assert.That(f.Lwords.Visible Xor f.Lchinese.Visible, [Is].True)
        ' Button8 shows both labels together, whatever the check box hides.
        f.Button8.PerformClick()
        Assert.That(f.Lwords.Visible And f.Lchinese.Visible, [Is].True)
        Spoken()
        Raise(f.Lwords, "OnClick", EventArgs.Empty)
        Assert.That(Spoken(), [Is].EqualTo("cat" & Environment.NewLine))
    End Sub

    <Test>
    Public Sub CourseSentencesShowPunctuationAsSpacesAndMarkUnheardWords()
        Dim f As lorvorio.VIKImain = Main
        ' With RadioButton2 any utterance is heard, so a partial "how are" still gives a
        ' hypothesis for the sentence.
        f.RadioButton2.Checked = True
        f.TabControl1.SelectedIndex = 1
        f.Button6.PerformClick()
        f.ListBox4.SelectedIndex = 0
        ChooseItem(f.ListView1, "Unit 1")
        Assert.That(f.Listgrous.Items.Count, [Is].EqualTo(3))
        f.Button7.PerformClick()
        Dim hypothesis As String = ""
        ' The handler keeps the label's text at each hypothesis. The marked line exists only then,
        ' because Label1 ends up holding just the recognised words.
        AddHandler f.RC.Hypothesis, Sub(n As Integer, p As Object, r As SpeechLib.ISpeechRecoResult) hypothesis = f.Label1.Text
        TakeMessages()
        f.Buttnext.PerformClick()
        ' Row 2 has no grammar note: the message, and the rest of the row still shows.
        Assert.That(TakeMessages(), [Is].EqualTo("数据为空"))
        ' The trailing space is where the sentence's punctuation was replaced by a space.
        Assert.That(f.Labcommen.Text, [Is].EqualTo("How are you "))
        Assert.That(f.Labcommch.Text & f.comsoursli.Text, [Is].EqualTo("你好吗？ad c2"))
        Spoken()
        Say("how are")
        ' Each word is preceded by a space, and words not heard are wrapped in 【】. So "how are"
        ' heard against "How are you" gives " how are 【you】".
        Assert.That(hypothesis, [Is].EqualTo(" how are 【you】"))
        Assert.That(f.Label1.Text, [Is].EqualTo("how are"))
        Assert.That(Spoken(), [Is].EqualTo("how are" & Environment.NewLine))
        ClickLink(f.comsoursli)
        ' A click on the course's ad link is expected to raise commcourse row 2's view count to 3.
        Assert.That(Times("commcourse", 2), [Is].EqualTo(3))
        f.Buttnext.PerformClick()
        Assert.That(f.Textcomm.Text, [Is].EqualTo("reply"))
        f.Buttnext.PerformClick()
        Assert.That(Spoken(), [Is].EqualTo("At the end of course" & Environment.NewLine))
        ' Restores the recognition mode that the other tests expect.
        f.RadioButton1.Checked = True
    End Sub

    <Test>
    Public Sub ListeningNeedsExperienceThenStepsSentencesWithAudio()
        Dim f As lorvorio.VIKImain = Main
        Login("tom", "secret")
        TakeMessages()
        f.TabControl1.SelectedIndex = 4
        ' tom lacks the experience for tab 4, so choosing it shows the message and moves the
        ' selection to the login tab (6).
        Assert.That(TakeMessages(), [Is].EqualTo("经验值大于1000时能进行学习阶段,请添加个人用户号信息"))
        Assert.That(f.TabControl1.SelectedIndex, [Is].EqualTo(6))
        ' ann is expected to pass the experience check, since choosing tab 4 then stays there and
        ' Button5 loads the list.
        Login("ann", "secret")
        f.TabControl1.SelectedIndex = 4
        f.Button5.PerformClick()
        f.ListBox5.SelectedIndex = 0
        Click(f.ListBox5)
        Assert.That(f.Listgrous.Items, [Is].EqualTo({"good morning", "good night"}))
        f.Button22.PerformClick()
        f.speechnext.PerformClick()
        Assert.That(f.Labspeech.Text & f.Labspeechinese.Text & f.Link4.Text, [Is].EqualTo("good morning早上好ad s1"))
        Assert.That(f.wmp.URL, [Is].EqualTo("morning.mp3"))
        f.Button25.PerformClick()
        ' Playing compares the position 50 ms apart, so this shows that Button25 really started
        ' playback.
        Assert.That(Playing(f.wmp), [Is].True)
        ClickLink(f.Link4)
        Assert.That(Times("teachspeechs", 1), [Is].EqualTo(1))
        f.speechnext.PerformClick()
        Spoken()
        ' The first step showed "good night"; this step goes past the last sentence, speaks the
        ' end message and leaves "good night" shown.
        f.speechnext.PerformClick()
        Assert.That(f.Labspeech.Text, [Is].EqualTo("good night"))
        Assert.That(Spoken(), [Is].EqualTo("At the end of course" & Environment.NewLine))
    End Sub

    <Test>
    Public Sub ConversationAnswersASpokenLineAndRefusesAnUnknownOne()
        Dim f As lorvorio.VIKImain = Main
        ' A new context again, so the grammar holds the dialogue lines of the chosen topic.
        NewContext()
        f.RadioButton1.Checked = True
        f.TabControl1.SelectedIndex = 5
        f.Button14.PerformClick()
        f.ListBox6.SelectedIndex = 0
        ChooseItem(f.ListView5, "At the shop")
        Assert.That(f.Listgrous.Items, [Is].EqualTo({"how much is it", "i will take it"}))
        f.Button16.PerformClick()
        Spoken()
        Say("how much is it")
        Assert.That(f.Labconversaviki.Text, [Is].EqualTo("how much is it" & vbCrLf & "多少钱"))
        Assert.That(f.Labconverhuman.Text, [Is].EqualTo("it is ten yuan" & vbCrLf & "十元"))
        ' Only the reply is spoken, not the recognised line.
        Assert.That(Spoken(), [Is].EqualTo("it is ten yuan" & Environment.NewLine))
        ClickLink(f.Link7)
        Assert.That(Times("conversations", 1), [Is].EqualTo(1))
        ' Dictation hears any line; one that matches no row is an error and nothing is spoken.
        f.RadioButton2.Checked = True
        ' The topic is chosen again after switching to dictation, so Button16 sets up recognition
        ' in the new mode.
        ChooseItem(f.ListView5, "At the shop")
        f.Button16.PerformClick()
        TakeMessages()
        Say("good bye")
        ' Only the presence of an error message is checked, not its wording.
        Assert.That(TakeMessages(), [Is].Not.Empty)
        Assert.That(Spoken(), [Is].Empty)
        f.RadioButton1.Checked = True
    End Sub
End Class
