Imports System.Data.OleDb
Imports SpeechLib
Partial Public Class VIKImain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Id of the teachspeechs row currently shown; speechnext_Click sets it and Link4_LinkClicked
    ''' uses it to pick the row whose times is updated.
    ''' </summary>
    Public IDD As Integer
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' The form is hidden and NotifyIcon1 shown, so the application stays reachable from the
        ' notification area.
        Me.Hide()
        Me.NotifyIcon1.Visible = True
        NotifyIcon1.Text = "lorvorio"
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Hides AdBrowser5 and loads lesson titles only while ListBox5 is empty, keeping one copy
        ' across clicks; the three playback buttons stay disabled until a title is clicked and
        ' started.
        Me.AdBrowser5.Visible = False
        If ListBox5.Items.Count > 0 Then
        Else
            Try
                ' GROUP BY title gives one entry per lesson, however many sentence rows it has.
                Dim sqlcmtitle As New OleDb.OleDbCommand("select title from teachspeechs group by title order by title", MyConn)
                MyConn.Open()
                Dim Reader As OleDbDataReader = sqlcmtitle.ExecuteReader
                While Reader.Read
                    ListBox5.Items.Add(Reader("title"))
                End While
                Reader.Close()
                MyConn.Close()
            Catch ex As Exception
                ' Closing here too keeps MyConn from staying open after a failed read.
                MyConn.Close()
                MsgBox(ex.Message)
            End Try
        End If

        Button22.Enabled = False
        speechnext.Enabled = False
        Button25.Enabled = False

    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Dim sqlcmtitle As OleDb.OleDbCommand
        ' Reading titles load once; a non-empty Listbox3 shows a message and stops, so no
        ' duplicates are added.
        If Listbox3.Items.Count > 0 Then
            MsgBox("有数据")
            Exit Sub
        End If
        sqlcmtitle = New OleDb.OleDbCommand("select title from readings order by title", MyConn)

        Try
            MyConn.Open()


            Dim Reader As OleDbDataReader = sqlcmtitle.ExecuteReader
            While Reader.Read
                Listbox3.Items.Add(Reader("title"))
            End While
            Reader.Close()
            MyConn.Close()
            ' Holds the UI thread for one second after loading.
            Threading.Thread.Sleep(1000)
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ListBox5_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox5.MouseClick
        Dim sqlstrselect, Rtitle As String
        Dim i As Integer
        Try
            ' Loads the clicked title's sentences, ordered by id, into MyDataSet and lists their
            ' English text; recordno restarts at 0 so stepping begins with the first sentence.
            Me.AdBrowser5.Visible = True
            GroupBox18.Text = ListBox5.SelectedItem
            Rtitle = Trim(ListBox5.SelectedItem)
            sqlstrselect = "select  * from teachspeechs where title=? order by id"
            i = 0
            ' Fill appends to an existing table, so clearing first drops the previous title's
            ' rows.
            Me.MyDataSet.Clear()
            Listgrous.Items.Clear()
            Me.MyDataAdapter = New OleDb.OleDbDataAdapter(sqlstrselect, MyConn)
            ' OleDb ignores the parameter name and binds the value to the single ? by position.
            Me.MyDataAdapter.SelectCommand.Parameters.AddWithValue("@title", Rtitle)
            Me.MyDataAdapter.Fill(Me.MyDataSet, "teachspeechs")

            recordcount = MyDataSet.Tables("teachspeechs").Rows.Count
            recordno = 0

            ' For a title with 4 rows, i runs 0 to 3; an empty result gives an upper bound of -1,
            ' so nothing is added.
            For i = 0 To Me.MyDataSet.Tables("teachspeechs").Rows.Count - 1
                Listgrous.Items.Add(MyDataSet.Tables("teachspeechs").Rows(i).Item("english"))
            Next

            Me.Button22.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' Disabling itself means heighrecone runs once per loaded title before Next and replay
        ' become usable.
        Button22.Enabled = False
        Call heighrecone()

        speechnext.Enabled = True
        Button25.Enabled = True
    End Sub

    Private Sub speechnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles speechnext.Click
        ' Once recordno reaches recordcount, the end message is spoken asynchronously and no row
        ' is read; recordcount 2 means the third click ends.
        If recordno >= recordcount Then
            Voice.Speak("At the end of course", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            Exit Sub
        End If
        Try
            Labspeech.Text = MyDataSet.Tables("teachspeechs").Rows(recordno).Item("english")
            Labspeechinese.Text = MyDataSet.Tables("teachspeechs").Rows(recordno).Item("gramer")
            Link4.Text = MyDataSet.Tables("teachspeechs").Rows(recordno).Item("adtext")
            ' The url is stored on the link itself so Link4_LinkClicked can open it.
            Link4.Links(0).LinkData = MyDataSet.Tables("teachspeechs").Rows(recordno).Item("url")
            audio = MyDataSet.Tables("teachspeechs").Rows(recordno).Item("audio")
            wmp.URL = audio
            ' IDD and times identify the shown row for the counter update.
            IDD = MyDataSet.Tables("teachspeechs").Rows(recordno).Item("id")
            times = MyDataSet.Tables("teachspeechs").Rows(recordno).Item("times")
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
        ' The cursor advances even after an exception, so a row that fails to read is skipped
        ' rather than retried forever.
        recordno = recordno + 1

    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        ' Replays the audio of the row last shown; before any row is shown, audio holds whatever
        ' value it had before.
        wmp.URL = audio
        wmp.Ctlcontrols.play()

    End Sub
    Private Sub Link4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link4.LinkClicked
        Try
            ' times + 1 is written for row IDD before the url opens; the local count is raised
            ' only after the update succeeds.
            Dim sqlcmtxt As New OleDb.OleDbCommand("update teachspeechs set times=" & times + 1 & "where ID=" & IDD & "", MyConn)
            MyConn.Open()
            sqlcmtxt.ExecuteNonQuery()
            times = times + 1
            MyConn.Close()
            System.Diagnostics.Process.Start(e.Link.LinkData.ToString)
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Dim Sycard As String
        ' Single quotes are doubled because the name is placed inside a quoted literal; a name
        ' like O'Neil becomes O''Neil and the query still parses.
        Sycard = Replace(Trim(Textusername.Text), "'", "''")
        Dim sqlcmvip As New OleDb.OleDbCommand("select cardID from usertable where cardID='" & Sycard & "'", MyConn)
        Dim Reader As OleDbDataReader
        Try
            MyConn.Open()
            Reader = sqlcmvip.ExecuteReader
            If Reader.Read Then
                ' The comparison uses the doubled form; both branches reject the name, and adduser
                ' is reached only when no row is found.
                If Sycard = Reader("cardID") Then
                    MsgBox("此用户名已存在")
                    Reader.Close()
                    MyConn.Close()
                    Exit Sub
                Else
                    MsgBox("此用户名已存在")
                    Reader.Close()
                    MyConn.Close()
                End If
            Else
                ' Closed first because adduser reopens MyConn.
                Reader.Close()
                MyConn.Close()

                Call adduser()
            End If
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub adduser()
        Dim Syuserid As Integer
        Dim Sycard, Sycardpass, Syqq As String
        ' Name and QQ number get doubled quotes for the quoted literals in the insert;
        ' userinfor.mcardID and the label receive this doubled form.
        Sycard = Replace(Trim(Textusername.Text), "'", "''")
        Sycardpass = nettest.getMD5Hash(Replace(Trim(Textpassword.Text), "'", "''"))
        Syqq = Replace(Trim(Textqq.Text), "'", "''")
        Syuserid = 0
        Try
            MyConn.Open()
            Dim sqlcmusercount As New OleDb.OleDbCommand("select coalesce(max(id), 0) from usertable", MyConn)
            ' max(id) + 1, with coalesce returning 0 on an empty table, so the first user gets id
            ' 1.
            Syuserid = Int(sqlcmusercount.ExecuteScalar) + 1
            ' id goes in unquoted as a number; the text fields are single-quoted, and gread,
            ' logntimes and experience start at 1.
            Dim sqlcmuser As New OleDb.OleDbCommand("insert into usertable(id,cardID,cardpass,gread,logntimes,experience,qqno) values(" & Syuserid & ",'" & Sycard & "','" & Sycardpass & "',1,1,1, '" & Syqq & "')", MyConn)
            sqlcmuser.ExecuteNonQuery()
            MyConn.Close()
            userinfor.mcardID = Sycard
            Labuserexp.Text = userinfor.mcardID
            userinfor.mexperience = 1
            Labexpre.Text = userinfor.mexperience
            Panel3.Visible = False
            Panel1.Visible = False
        Catch ex As Exception
            MyConn.Close()
            ' A fixed message is shown here instead of the exception text.
            MsgBox("数据连中断")
        End Try
    End Sub

    Private Sub reguser_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles reguser.LinkClicked
        Panel3.Visible = True

    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim sqlcm As OleDb.OleDbCommand
        Dim Mreader As OleDbDataReader
        Dim Sycard, Sycardpass As String
        Try
            Sycard = Replace(Trim(UsernameTextBox.Text), "'", "''")
            ' The password is prepared exactly as in adduser, doubled quotes then hash, so the
            ' result can match the stored cardpass.
            Sycardpass = nettest.getMD5Hash(Replace(Trim(PasswordTextBox.Text), "'", "''"))
            MyConn.Open()
            sqlcm = New OleDb.OleDbCommand("select  * from usertable where cardID='" & Sycard & "'", MyConn)
            Mreader = sqlcm.ExecuteReader
            If Mreader.Read Then
                ' A matching name with the wrong password skips this block, leaving the connection
                ' to be closed below.
                If Sycard = Mreader("cardID") And Sycardpass = Mreader("cardpass") Then

                    userinfor.mcardID = Mreader("cardID")
                    userinfor.mexperience = Mreader("experience")
                    userinfor.logntimes = Mreader("logntimes")
                    Labuserexp.Text = userinfor.mcardID
                    Labexpre.Text = userinfor.mexperience

                    ' The reader must be closed before the update can use the same connection.
                    Mreader.Close()
                    ' The stored login count becomes the value just read plus one, for example 5
                    ' becomes 6.
                    Dim sqlcmtesxp As New OleDb.OleDbCommand("update usertable set logntimes=" & (userinfor.logntimes + 1) & "where cardID='" & userinfor.mcardID & "'", MyConn)
                    sqlcmtesxp.ExecuteNonQuery()
                    MyConn.Close()
                    Panel1.Visible = False

                End If
            Else
                Mreader.Close()
                MyConn.Close()
                Panel1.Visible = True
                MsgBox("请检查用户名或密码，区分大小写")
                Exit Sub
            End If

            MyConn.Close()
            ' An empty mcardID is treated as no successful login, so the login panel stays
            ' visible.
            If userinfor.mcardID = "" Then
                Panel1.Visible = True
                MsgBox("请检查用户名或密码，区分大小写")
            Else
                Panel1.Visible = False
            End If
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Holds the logged-in user's card id, experience and login count; registration and login both
    ''' fill it, and the labels read from it.
    ''' </summary>
    Private userinfor As nettest.information
End Class
