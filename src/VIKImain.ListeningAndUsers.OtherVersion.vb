Imports System.Data.OleDb
Imports System.Threading
Imports SpeechLib
Partial Public Class VIKImain
    Inherits System.Windows.Forms.Form

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Resets the listening section: hides ad5, fills ListBox5 with lesson titles only while it
        ' is empty, then disables Button22, speechnext and Button25 until a title is clicked and
        ' started.
        Me.ad5.Visible = False

        If Me.ListBox5.Items.Count <= 0 Then

            Try
                ' GROUP BY title folds every sentence row of a lesson into one entry, so each
                ' title is listed once, sorted by name.
                Dim mycmd As New OleDbCommand("select title from teachspeechs group by title order by title", MyConn)
                MyConn.Open()
                Dim myrder As OleDbDataReader = mycmd.ExecuteReader
                Do While myrder.Read
                    Me.ListBox5.Items.Add(myrder("title"))

                Loop
                myrder.Close()
                MyConn.Close()

            Catch ex As Exception
                ' The connection is closed in the catch as well, so the shared MyConn is not left
                ' open when the next handler calls Open.
                MyConn.Close()
                MsgBox(ex.Message)
            End Try
        End If
        Me.Button22.Enabled = False
        speechnext.Enabled = False
        Button25.Enabled = False

    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Reading titles load only once; if Listbox3 already has items, a message is shown and the
        ' handler returns, so repeated clicks never add duplicates.
        If Me.Listbox3.Items.Count > 0 Then

            MsgBox("有数据")
            Exit Sub
        End If
        Dim mycmd As New OleDbCommand("select title from readings order by title", MyConn)
        Try
            MyConn.Open()
            Dim myrder As OleDbDataReader = mycmd.ExecuteReader
            Do While myrder.Read


                Me.Listbox3.Items.Add(myrder("title"))

            Loop
            myrder.Close()
            MyConn.Close()
            ' Blocks the UI thread for one second after the load finishes.
            Thread.Sleep(1000)


        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)

        End Try

    End Sub
    Private Sub ListBox5_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)


        Try
            ' Loads every sentence of the clicked title, ordered by id, into MyDataSet and lists
            ' their English text in Listgrous; recordcount and recordno form the cursor that
            ' speechnext_Click walks by row index.
            ad5.Visible = True

            Me.GroupBox18.Text = Me.ListBox5.SelectedItem
            Dim mystring As String
            mystring = "select  * from teachspeechs where title=? order by id"
            Dim i As Integer = 0
            ' Fill adds rows to an existing table, so clearing first keeps sentences of the
            ' previously chosen title out of the list.
            MyDataSet.Clear()
            Me.Listgrous.Items.Clear()
            MyDataAdapter = New OleDbDataAdapter(mystring, MyConn)
            ' OleDb binds ? placeholders by position, so the parameter name here does not matter
            ' and only the order does.
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("title", Trim(Me.ListBox5.SelectedItem))
            MyDataAdapter.Fill(MyDataSet, "teachspeechs")
            recordcount = MyDataSet.Tables("teachspeechs").Rows.Count
            recordno = 0

            ' For a title with 3 sentences, i runs 0 to 2; with no rows, Count - 1 is -1 and the
            ' loop body never runs.
            For i = 0 To MyDataSet.Tables("teachspeechs").Rows.Count - 1
                Me.Listgrous.Items.Add(MyDataSet.Tables("teachspeechs").Rows(i).Item("english"))
            Next
            ' Starting is only allowed once a load has succeeded.
            Me.Button22.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Button22 disables itself so heighrecone runs once per loaded title, after which stepping
        ' and replay are enabled.
        Me.Button22.Enabled = False
        heighrecone()
        speechnext.Enabled = True
        Button25.Enabled = True
    End Sub
    Private Sub speechnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' recordno counts rows already shown. With recordcount 3, clicks show rows 0, 1 and 2, and
        ' the fourth click speaks the end message without advancing.
        If recordno >= recordcount Then
            Voice.Speak("At the end of course", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            Exit Sub
        End If
        Try
            Labspeech.Text = MyDataSet.Tables("teachspeechs").Rows(recordno).Item("english")
            Labspeechinese.Text = MyDataSet.Tables("teachspeechs").Rows(recordno).Item("gramer")
            Link4.Text = MyDataSet.Tables("teachspeechs").Rows(recordno).Item("adtext")
            ' The row's url is stored in Link4's first link so Link4_LinkClicked can open it
            ' later.
            Link4.Links(0).LinkData = MyDataSet.Tables("teachspeechs").Rows(recordno).Item("url")
            Me.audio = MyDataSet.Tables("teachspeechs").Rows(recordno).Item("audio")
            Me.wmp.URL = audio
            ' DialogId and times remember the shown row so its click counter can be updated.
            Me.DialogId = MyDataSet.Tables("teachspeechs").Rows(recordno).Item("id")
            Me.times = MyDataSet.Tables("teachspeechs").Rows(recordno).Item("times")


        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
        ' The cursor advances even when reading a column threw, so a bad row is skipped instead of
        ' failing on every click.
        recordno += 1
    End Sub
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Replays whatever audio speechnext_Click stored for the row last shown.
        Me.wmp.URL = audio
        Me.wmp.Ctlcontrols.play()

    End Sub

    Private Sub Link4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            ' Writes times + 1 for the row in DialogId, keeps the in-memory count in step, then
            ' opens the row's url with the system's default handler; if the update throws, the url
            ' is not opened.
            Dim mycmd As New OleDbCommand("update teachspeechs set times=" & (Me.times + 1) & "where ID=" & Me.DialogId & "", MyConn)
            MyConn.Open()
            mycmd.ExecuteNonQuery()
            Me.times = Me.times + 1
            MyConn.Close()
            System.Diagnostics.Process.Start(e.Link.LinkData.ToString)
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Registration check: any row returned for the trimmed name means the name is taken; only
        ' when no row comes back does adduser run.
        Dim cardID As String = Trim(Me.Textusername.Text)
        Dim mycmd As New OleDbCommand("select cardID from usertable where cardID=?", MyConn)
        mycmd.Parameters.AddWithValue("cardID", cardID)
        Try
            MyConn.Open()
            Dim myrder As OleDbDataReader = mycmd.ExecuteReader
            If myrder.Read() Then
                ' Both branches show the same message, so a returned row rejects the name either
                ' way.
                If cardID = myrder("cardID") Then

                    MsgBox("此用户名已存在")
                    myrder.Close()
                    MyConn.Close()

                    Exit Sub
                Else
                    MsgBox("此用户名已存在")
                    myrder.Close()
                    MyConn.Close()
                End If

            Else
                ' The reader and connection must be closed here because adduser opens MyConn
                ' again.
                myrder.Close()
                MyConn.Close()
                adduser()

            End If
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub adduser()
        Dim cardID As String = Trim(Me.Textusername.Text)
        ' The password is trimmed, single quotes are doubled, then it is hashed; OK_Click hashes
        ' the same way, so both must change together or stored hashes stop matching.
        Dim cardpass As String = nettest.getMD5Hash(Replace(Trim(Me.Textpassword.Text), "'", "''"))
        Dim QQNO As String = Trim(Me.Textqq.Text)
        Dim Id As Integer = 0
        Try
            MyConn.Open()
            ' The new id is max(id) + 1, with coalesce giving 0 on an empty table, so the first
            ' user gets id 1.
            Dim mycmd1 As New OleDbCommand("select coalesce(max(id), 0) from usertable", MyConn)
            Id = Int(mycmd1.ExecuteScalar) + 1

            ' New users start with gread, logntimes and experience set to 1.
            Dim mycmd As New OleDbCommand("insert into usertable(id,cardID,cardpass,gread,logntimes,experience,qqno) values(" & Id & ",?,?,1,1,1, ?)", MyConn)
            mycmd.Parameters.AddWithValue("cardID", cardID)
            mycmd.Parameters.AddWithValue("cardpass", cardpass)
            mycmd.Parameters.AddWithValue("qqno", QQNO)
            mycmd.ExecuteNonQuery()
            MyConn.Close()
            ' On success the new user is treated as logged in: userinfor and the labels are set
            ' and both panels hidden. Any failure shows a fixed message instead of the exception
            ' text.
            userinfor.mcardID = cardID
            Me.Labuserexp.Text = userinfor.mcardID
            userinfor.mexperience = 1
            Me.Labexpre.Text = userinfor.mexperience
            Me.Panel3.Visible = False
            Me.Panel1.Visible = False
        Catch ex As Exception
            MyConn.Close()
            MsgBox("数据连中断")

        End Try

    End Sub
    Private Sub reguser_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Me.Panel3.Visible = True

    End Sub


    Private Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            ' Login: the row for the trimmed name is read, name and hashed password are compared
            ' with the stored values, and on a match experience and login count are loaded, shown,
            ' and logntimes + 1 is stored.
            Dim CardID As String = Trim(Me.UsernameTextBox.Text)
            Dim Cardpass As String = nettest.getMD5Hash(Replace(Trim(Me.PasswordTextBox.Text), "'", "''"))

            MyConn.Open()
            Dim mycmd As New OleDbCommand("select  * from usertable where cardID=?", MyConn)
            mycmd.Parameters.AddWithValue("cardID", CardID)

            Dim myrder As OleDbDataReader = mycmd.ExecuteReader

            If myrder.Read Then
                ' And evaluates both comparisons; a wrong password skips this block with the
                ' reader still open, and MyConn is closed further down.
                If CardID = myrder("cardID") And Cardpass = myrder("cardpass") Then
                    userinfor.mcardID = myrder("cardID")
                    userinfor.mexperience = myrder("experience")
                    userinfor.logntimes = myrder("logntimes")
                    Me.Labuserexp.Text = userinfor.mcardID
                    Me.Labexpre.Text = userinfor.mexperience
                    ' The reader holds the connection, so it must be closed before the update can
                    ' run on MyConn.
                    myrder.Close()


                    Dim mycmd1 As New OleDbCommand("update usertable set logntimes=" & (userinfor.logntimes + 1) & _
                                                   "where cardID=?", MyConn)
                    mycmd1.Parameters.AddWithValue("cardID", userinfor.mcardID)
                    mycmd1.ExecuteNonQuery()
                    MyConn.Close()
                    Me.Panel1.Visible = False

                End If
            Else

                ' No row for the name: the login panel stays visible, a message is shown and the
                ' handler returns.
                myrder.Close()
                MyConn.Close()
                Me.Panel1.Visible = True
                MsgBox("请检查用户名或密码，区分大小写")
                Exit Sub

            End If

            MyConn.Close()
            ' An empty mcardID is taken as no successful login, which keeps the login panel shown.
            If userinfor.mcardID = "" Then
                Me.Panel1.Visible = True
                MsgBox("请检查用户名或密码，区分大小写")
            Else
                Me.Panel1.Visible = False
            End If

        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)

        End Try
    End Sub
End Class
