' Runs the main form's speech, reading, movie-sentence and exit features. genmodel builds the
' shared recognition context RC, and the Voice stream handlers switch RC off while the synthesizer
' speaks, so genmodel must succeed before any speech or training call. Reading articles are stored
' in and loaded from the readings table through short-lived connections that each handler opens
' and closes. A movie is picked from Listmove, SRTFileAnalysis supplies the sentence count, and
' Bmovnext/Bmovpre step the shared index n through SRTtitle entries of the form "start^end^text"
' in milliseconds. play seeks to the start and Timer1 pauses at endtime.
Imports AxWMPLib
Imports SpeechLib
Imports System.Data.OleDb
Imports System.IO

Partial Public Class VIKImain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds an in-process recognizer on the first audio input token and creates RC with dictation
    ''' active. RC is cleared first, so if any step throws, RC stays Nothing and only a message box
    ''' is shown.
    ''' </summary>
    Private Sub genmodel()
        Dim i As Integer
        Try

            i = 0
            RC = Nothing

            Dim RC2 As New SpInprocRecognizer

            Dim ObjectTokens As New SpObjectTokenCategory
            ObjectTokens.SetId("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Speech\AudioInput", False)
            RC2.AudioInput = ObjectTokens.EnumerateTokens(, )(0)

            ' Relies on SREngines listing the recognizers in the same order as GetRecognizers().
            ' The loop does not stop at a match, so when several Ids contain "1033" the last one
            ' wins and becomes the selected item.
            For i = 0 To SREngines.Items.Count - 1
                If InStr(RC2.GetRecognizers()(i).Id, "1033") Then
                    RC2.Recognizer = RC2.GetRecognizers()(i)
                    SREngines.SelectedIndex = i
                End If
            Next

            RC = RC2.CreateRecoContext()
            myGrammar = RC.CreateGrammar
            myGrammar.DictationSetState(SpeechRuleState.SGDSActive)


            ' A bitmask that chooses which recognition events the context raises; it is set after
            ' the grammar so it applies to the finished context.
            RC.EventInterests = &H5FFFF

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Try
            Dim s As String
            ' The training text is trimmed and lower-cased before it goes to the recognizer's
            ' UserTraining dialog, which takes it as the text the user reads aloud.
            s = LCase(Trim(Richtrain.Text))
            If Richtrain.Text = "" Or Richtrain.Visible = False Then
                Voice.Speak("请选择文章", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            Else
                Threading.Thread.Sleep(1000)
                ' Passes the form's window handle, so the training dialog opens as a child of this
                ' form.
                RC.Recognizer.DisplayUI(Me.Handle.ToInt32, "朗读文章训练", "UserTraining", s)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The button caption holds the mode. "添加文章" switches to an empty editor, and any other caption
    ''' means save. After a save attempt, whether it succeeded or not, the form returns to the
    ''' article list.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If Button15.Text = "添加文章" Then
            Button15.Text = "保存返回"
            Richtrain.Visible = True
            Texttitle.Visible = True
            Listbox3.Visible = False
            Label11.Visible = True
            Label12.Visible = True
            Richtrain.Text = ""
            Texttitle.Text = ""
            AdBrowser3.Visible = False
        Else
            ' Each failed check shows its own message. An empty title with 600 characters of
            ' content shows two messages, and nothing is inserted.
            If Richtrain.Text = "" Or Texttitle.Text = "" Or Len(Richtrain.Text) > 500 Then
                If Richtrain.Text = "" Then
                    MsgBox("文章内容不能为空")
                End If
                If Texttitle.Text = "" Then
                    MsgBox("标题不能为空,文章添加不成功,请检查")
                End If
                If Len(Richtrain.Text) > 500 Then
                    MsgBox("文章长度不能超过500字,文章添加不成功,请检查")
                End If
            Else
                Dim ConnReadings As OleDbConnection
                ConnReadings = New OleDbConnection(ConnStr)
                Try
                    Dim st, sc As String
                    Dim I As Integer
                    st = Trim(Texttitle.Text)
                    sc = Trim(Richtrain.Text)
                    I = 0
                    Dim CmMaxId As OleDbCommand = New OleDbCommand("select coalesce(max(id), 0) from readings", ConnReadings)
                    ConnReadings.Open()

                    ' The new id is the highest id plus one, so with ids up to 13 the article gets
                    ' id 14, even after a deleted row.
                    I = Int(CmMaxId.ExecuteScalar()) + 1
                    ' A new article starts with a times count of 1, which
                    ' Listbox3_SelectedIndexChanged raises on each later reading.
                    Dim cmdInsert As OleDbCommand = New OleDbCommand("insert into readings(id,title,content,times) values(?,?,?,1)", ConnReadings)
                    cmdInsert.Parameters.AddWithValue("?", I)
                    cmdInsert.Parameters.AddWithValue("?", st)
                    cmdInsert.Parameters.AddWithValue("?", sc)
                    cmdInsert.ExecuteNonQuery()
                    ConnReadings.Close()
                    MsgBox("文章添加成功,下次启动时可用")

                Catch excpt As Exception
                    ' Closing here keeps the connection from staying open after a failed query or
                    ' insert.
                    ConnReadings.Close()
                    MsgBox(excpt.Message)

                End Try
            End If
            Button15.Text = "添加文章"
            Listbox3.Visible = True
            Richtrain.Visible = False
            Texttitle.Visible = False
            Label11.Visible = False
            Label12.Visible = False
            AdBrowser3.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Chooses the branch by the selected tab's caption, so renaming a tab in the designer silently
    ''' drops its branch. Most branches navigate one browser to a fixed adlist entry (0 to 5),
    ''' record the tab in TabIndex and clear the shared Listgrous and label text.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged


        Select Case TabControl1.SelectedTab.Text
            Case "单词记忆"
                AdBrowser1.Navigate(adlist.Items(0))
                TabIndex = 1
                Listgrous.Visible = False
                Listgrous.Items.Clear()
                L2.Text = ""
                Label1.Text = ""
                Lchinese.Text = ""
                Lwords.Text = ""
                Buwordpre.Enabled = False
                Buwordnext.Enabled = False
                AdBrowser1.IsWebBrowserContextMenuEnabled = False
            Case "综合课程"
                AdBrowser2.Navigate(adlist.Items(1))
                TabIndex = 2
                Listgrous.Visible = False
                Listgrous.Items.Clear()
                L2.Text = ""
                Label1.Text = ""
                Buttpre.Enabled = False
                Buttnext.Enabled = False
                AdBrowser2.IsWebBrowserContextMenuEnabled = False
            Case "短文阅读"
                AdBrowser3.Navigate(adlist.Items(2))
                TabIndex = 3
                Listgrous.Visible = False
                Listgrous.Items.Clear()
                L2.Text = ""
                Label1.Text = ""
                AdBrowser3.IsWebBrowserContextMenuEnabled = False

            Case "电影英语"
                AdBrowser4.Navigate(adlist.Items(3))
                TabIndex = 4
                Listgrous.Visible = False
                Listgrous.Items.Clear()
                L2.Text = ""
                Label1.Text = ""
                ListMovies()
                wmp.fullScreen = False


            Case "听说强化"
                AdBrowser5.Navigate(adlist.Items(4))
                ' Users with experience of 1000 or less are sent to the tab at index 6 before any
                ' reset is done. Setting SelectedIndex raises this handler again for that tab.
                If userinfor.mexperience <= 1000 Then
                    MsgBox("经验值大于1000时能进行学习阶段,请添加个人用户号信息")
                    TabControl1.SelectedIndex = 6
                    Exit Sub
                End If
                TabIndex = 5
                Listgrous.Visible = False
                Listgrous.Items.Clear()
                L2.Text = ""

            Case "听力练习"
                TabIndex = 6
                Listgrous.Visible = False
                Listgrous.Items.Clear()
                L2.Text = ""
                Label1.Text = ""
            Case "情境会话"
                AdBrowser6.Navigate(adlist.Items(5))
                TabIndex = 7
                Listgrous.Visible = True
                Listgrous.Items.Clear()
                L2.Text = ""
                Label1.Text = ""
            Case "语音百科"
                TabIndex = 8
                Listgrous.Visible = False
                Listgrous.Items.Clear()
                L2.Text = ""
                Label1.Text = ""
            Case "考试测式"
                TabIndex = 9
                Listgrous.Visible = False
                Listgrous.Items.Clear()
                L2.Text = ""
                Label1.Text = ""
            Case "系统设置"
                TabIndex = 10
                Listgrous.Visible = False
                Listgrous.Items.Clear()
                Voice.Speak("system settings", SpeechVoiceSpeakFlags.SVSFlagsAsync)
                L2.Visible = True
                Label1.Text = ""
                L2.Text = ""
                Label1.Text = ""
                wmp.Ctlcontrols.stop()
            Case "退出软件"
                Try

                    ' Saves the in-memory experience only when a card ID is set. Any database
                    ' error is swallowed so the farewell steps still run, and this branch does not
                    ' close the application.
                    If userinfor.mcardID <> "" Then
                        MyConn.Open()
                        Dim cmdUpdate4 As OleDbCommand = _
                                New OleDbCommand("update usertable set experience=? where cardID=?", MyConn)
                        cmdUpdate4.Parameters.AddWithValue("?", userinfor.mexperience)
                        cmdUpdate4.Parameters.AddWithValue("?", userinfor.mcardID)
                        cmdUpdate4.ExecuteNonQuery()
                        MyConn.Close()
                    Else

                    End If

                Catch ex As Exception

                End Try

                TabIndex = 11
                Listgrous.Visible = False
                Listgrous.Items.Clear()
                Voice.Speak("bye bye", SpeechVoiceSpeakFlags.SVSFlagsAsync)
                L2.Visible = True
                Label1.Text = ""
                L2.Text = ""
                Label1.Text = ""

                wmp.Ctlcontrols.stop()

        End Select
    End Sub



    ''' <summary>
    ''' Shows the selected article's text and raises its times count by one. A title that matches no
    ''' row makes the column reads throw, and the catch closes the connection and reports the error.
    ''' </summary>
    Private Sub Listbox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Listbox3.SelectedIndexChanged
        Try
            AdBrowser3.Visible = False
            Dim reader As OleDbDataReader
            Dim readCMD, updateCMD As OleDbCommand
            Dim count As Integer = 0
            Richtrain.Text = ""
            Texttitle.Visible = True
            Richtrain.Visible = True
            Label11.Visible = True
            Label12.Visible = True
            If Listbox3.SelectedItem = "" Then
                Voice.Speak("没有文章被选中", SpeechVoiceSpeakFlags.SVSFlagsAsync)
                Exit Sub
            Else
                Dim v As String
                v = Trim(Listbox3.SelectedItem)
                readCMD = New OleDbCommand("select content,times from readings where title=?", MyConn)
                readCMD.Parameters.AddWithValue("?", v)
                MyConn.Open()
                reader = readCMD.ExecuteReader()
                ' Only the first row is read. If several rows share a title, the update below
                ' still sets times on all of them from that first row's count.
                reader.Read()
                Richtrain.Text = reader("content")
                count = reader("times")
                reader.Close()
                updateCMD = New OleDbCommand("update readings set times=? where title=?", MyConn)
                updateCMD.Parameters.AddWithValue("?", count + 1)
                updateCMD.Parameters.AddWithValue("?", v)
                updateCMD.ExecuteNonQuery()
                MyConn.Close()
            End If


        Catch excpt As Exception
            MyConn.Close()
            MsgBox(excpt.Message)

        End Try
    End Sub

    Private Sub ListView3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Listbox3.Visible = False
    End Sub

    ''' <summary>
    ''' Sends the feedback text to a separate SQL Server database on the host given by
    ''' nettest.serverid, with a 15-second timeout. Every failure is reported with the same timeout
    ''' message.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim cn As OleDbConnection
        cn = New OleDbConnection("Provider=SQLOLEDB.1;Password=<password>;User ID=<user>;Initial Catalog=sqlspeechasr;Data Source=" & nettest.serverid & ";timeout=15")
        Dim S As String = Trim(Textopin.Text)

        If S = "" Then
            MsgBox("输入用户意见,让我们开发更实用的系统")
            Exit Sub
        End If

        Dim insertCMD As OleDbCommand = New OleDbCommand("INSERT INTO users (usersays) VALUES (?)", cn)
        insertCMD.Parameters.AddWithValue("?", S)
        Try
            cn.Open()
            insertCMD.ExecuteNonQuery()
            cn.Close()
        Catch xcpt As Exception
            cn.Close()
            MsgBox("服务器连接超时", MsgBoxStyle.OkOnly, "数据传输错误")
            Exit Sub
        End Try
        cn.Close()
        ' Called without the async flag, so the call returns only after the thank-you has been
        ' spoken; only then is the feedback box hidden.
        Voice.Speak("感谢你对VIKI系列软件的支持")
        Textopin.Visible = False
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Try
            ' Starts the speech profile manager from the application folder. A missing executable
            ' or failed launch is ignored.
            Shell(My.Application.Info.DirectoryPath & "\" & "SpProfileMgr.exe", AppWinStyle.NormalFocus)

        Catch ex As Exception

        End Try

    End Sub



    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Listbox3.Visible = True
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Shutdown()
    End Sub

    ''' <summary>
    ''' The tray icon is hidden before exiting so it is not left in the notification area after the
    ''' process ends.
    ''' </summary>
    Protected Sub Shutdown()
        ' Hide notify icon
        NotifyIcon1.Visible = False
        ' Exit application
        Application.[Exit]()
    End Sub

    ''' <summary>
    ''' Reverses Button26_Click: a click on the tray icon hides the icon again and shows the form.
    ''' </summary>
    Private Sub NotifyIcon1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        ' Set notify icon's visibility
        NotifyIcon1.Visible = False
        ' Show form
        Me.Show()
    End Sub

    ''' <summary>
    ''' Lists only the names of .rmvb files in the folder path. Listmove_SelectedIndexChanged puts
    ''' path back in front of each name, so path must end with a separator.
    ''' </summary>
    Private Sub ListMovies()
        Dim dirInfo As New DirectoryInfo(path)
        Dim movies As FileInfo()

        Dim i As Integer = 0

        movies = dirInfo.GetFiles("*.rmvb")

        Listmove.Items.Clear()
        ' For a folder with no matches, UBound of the empty array is -1, so the loop does not run
        ' and the list stays empty.
        For i = 0 To UBound(movies)
            Listmove.Items.Add(movies(i).Name)
        Next

    End Sub
    Private Sub Listmove_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Listmove.SelectedIndexChanged

        Dim src As String
        ' With path "D:\movies\" and item "film.rmvb", src is "D:\movies\film.rmvb".
        src = path + Listmove.SelectedItem.ToString
        Dim Srtsrc As String
        ' Only the file's extension is replaced, so "film.rmvb" becomes "film.srt".
        Srtsrc = System.IO.Path.ChangeExtension(src, "srt")

        TabIndex = 4
        AdBrowser4.Visible = False
        Try

            ' A count of zero means the subtitle file gave no sentences, and the player is left
            ' unchanged. Otherwise the count becomes moviecont, the upper bound that Bmovnext
            ' checks. heighrecone runs in both cases.
            If SRTFileAnalysis(Srtsrc) <> 0 Then
                wmp.URL = path + Listmove.SelectedItem.ToString
                Voice.Speak("this movie has" & Str(SRTFileAnalysis(Srtsrc)) & "setencese")
                moviecont = SRTFileAnalysis(Srtsrc)
                wmp.enableContextMenu = False
                wmp.Visible = True
            Else

            End If
            heighrecone()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Positions arrive in milliseconds and the player works in seconds, so 12500 becomes 12.5. The
    ''' stop point is enforced by Timer1 against the endtime field.
    ''' </summary>
    Sub play(ByVal s As Integer, ByVal en As Integer)
        Timer1.Enabled = True
        wmp.Ctlcontrols.currentPosition = s / 1000
        wmp.Ctlcontrols.play()
    End Sub

    ''' <summary>
    ''' If the position after seeking is already at or past the end, it pauses instead of playing.
    ''' With s = 5000 and en = 5000, 5.0 &gt;= 5.0 pauses at once.
    ''' </summary>
    Sub replay(ByVal s As Integer, ByVal en As Integer)
        Timer1.Enabled = True
        wmp.Ctlcontrols.currentPosition = s / 1000
        If (wmp.Ctlcontrols.currentPosition >= en / 1000) Then
            wmp.Ctlcontrols.pause()
            Exit Sub
        End If
        wmp.Ctlcontrols.play()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Compares in milliseconds. With endtime 12500 and the player at 12.6 s, 12600 >= 12500
        ' pauses and stops the timer until play or replay enables it again.
        If wmp.Ctlcontrols.currentPosition * 1000 >= endtime Then
            wmp.Ctlcontrols.pause()
            Timer1.Enabled = False
        Else

        End If
    End Sub

    Private Sub Bmovnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bmovnext.Click
        Try
            ' With moviecont 3, n = 2 moves to 3 and plays the last sentence, while n = 3 only
            ' speaks the finished prompt.
            If n < moviecont Then
                n = n + 1
                Dim buf As String()
                ' An entry with fewer than three "^" parts makes buf(1) or buf(2) throw. The catch
                ' reports it, and n has already been advanced.
                buf = Split(SRTtitle(n), "^")
                start = buf(0)
                endtime = buf(1)
                answers.Text = buf(2)
                play(start, endtime)
            Else
                Voice.Speak("已经学完了，重新选一部吧", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Bmovpre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bmovpre.Click
        Try
            ' The lower bound is 1, the first sentence, so the lowest entry read is SRTtitle(1).
            If n <= 1 Then
                Voice.Speak("再前面就没有了", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            Else
                ' Steps back first and then reads that entry, so from n = 2 the sentence
                ' SRTtitle(1) is played.
                n = n - 1
                Dim buf As String()
                buf = Split(SRTtitle(n), "^")
                start = buf(0)
                endtime = buf(1)
                answers.Text = buf(2)
                play(start, endtime)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Both stream handlers dereference RC, so any Speak call made before genmodel has built the
    ''' context, or after it failed, throws here.
    ''' </summary>
    Private Sub Voice_EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles Voice.EndStream
        RC.State = SpeechLib.SpeechRecoContextState.SRCS_Enabled '朗读完时sre激活
    End Sub

    Private Sub Voice_StartStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles Voice.StartStream
        RC.State = SpeechLib.SpeechRecoContextState.SRCS_Disabled '开始朗读时sre暂时禁止
    End Sub

    Private Sub Button18_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' Replays the current sentence from the start and endtime that the last Bmovnext or
        ' Bmovpre step stored.
        replay(start, endtime)
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        wmp.Ctlcontrols.stop()
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        ' Hides the window to the tray; NotifyIcon1_Click brings it back.
        Me.Hide()
        NotifyIcon1.Visible = True
        NotifyIcon1.Text = "lorvorio"

    End Sub
    ' 将字符串按系统默认编码转成%XX形式
    Public Function GBKEncode(ByVal sInput As String) As String
        ' Every byte is written as two uppercase hex digits after "%", ASCII included, so "A"
        ' (byte 0x41) gives "%41". An empty string returns "".
        Dim i As Integer

        GBKEncode = ""
        Dim bytes As Byte() = System.Text.Encoding.Default.GetBytes(sInput)
        For i = 0 To bytes.Length - 1
            GBKEncode = GBKEncode + "%" + bytes(i).ToString("X2")
        Next
        Return GBKEncode
    End Function

    ''' <summary>
    ''' Fills ListView1 with the distinct course titles for the selected grade, sorted by title,
    ''' each with image index 0. The list view is shown and the grade list hidden even when the
    ''' query fails.
    ''' </summary>
    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged
        ListView1.Items.Clear()
        GroupBox4.Text = ListBox4.SelectedItem
        Try

            MyConn.Open()
            Dim cmdSelect As OleDbCommand = _
                    New OleDbCommand("select title from commcourse where gride =? group by title order by title", MyConn)
            cmdSelect.Parameters.AddWithValue("?", Convert.ToString(ListBox4.SelectedItem))
            Dim recordReader As OleDbDataReader = cmdSelect.ExecuteReader()
            While recordReader.Read()
                ListView1.Items.Add(recordReader("title"), 0)
            End While
            recordReader.Close()
            MyConn.Close()

        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)

        End Try
        ListView1.Visible = True
        ListBox4.Visible = False
        AdBrowser2.Visible = True
    End Sub

End Class
