' Event handlers for a lesson-browsing form that reads three tables, commcourse, enwords and
' conversations, through the shared OLE DB connection MyConn. For commcourse and enwords the flow
' is: a button loads the distinct gride values into a list box, picking a gride fills a ListView
' with that gride's titles, and clicking a title loads the matching rows into a dataset and lists
' them in Listgrous. A start button then enables the previous/next buttons, which step through the
' loaded rows using the shared recordno and recordcount fields. The conversations table follows
' the same flow through picking a title. Link clicks add one to the row's times column before
' opening the row's url.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.Media
Imports System.Threading
Imports System.Threading.Thread
Imports WMPLib
Partial Public Class VIKImain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads every commcourse row for the chosen gride (GroupBox4 caption) and clicked title into
    ''' Commcoursedataset and lists their English text in Listgrous. recordno is reset to 0 so the
    ''' next/previous buttons start from the first row.
    ''' </summary>
    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        GroupBox14.Text = ListView1.FocusedItem.Text
        Dim gride As Integer = 0
        Try
            Dim SqlSelect = "select  * from commcourse where gride=? and title= ?"
            ' Fill appends to an existing table, so the old rows must be cleared first or the
            ' lessons of two titles would mix.
            Commcoursedataset.Clear()
            Listgrous.Items.Clear()
            MyDataAdapter = New OleDbDataAdapter(SqlSelect, MyConn)
            ' OLE DB binds "?" placeholders by position, not by name, so these two parameters must
            ' be added in the same order as gride and title appear in the SQL.
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("gride", Trim(GroupBox4.Text))
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("title", Trim(GroupBox14.Text))
            MyDataAdapter.Fill(Commcoursedataset, "commcourse")
            ' recordcount is the upper bound the next button checks; with 5 rows, valid recordno
            ' values are 0 to 4.
            recordcount = Commcoursedataset.Tables("commcourse").Rows.Count
            recordno = 0
            For gride = 0 To Commcoursedataset.Tables("commcourse").Rows.Count - 1 Step 1
                Listgrous.Items.Add(Commcoursedataset.Tables("commcourse").Rows(gride).Item("english"))
            Next
            ' Navigation stays disabled until Button7 starts the lesson, which enables Buttpre and
            ' Buttnext.
            ListView1.Visible = False
            Button7.Enabled = True
            Buttpre.Enabled = False
            Buttnext.Enabled = False

            Labcommen.Text = ""
            Labcommch.Text = ""
            Textcomm.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the gride list for commcourse and disables lesson navigation while the user picks a
    ''' gride.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ListBox4.Visible = True
        Button7.Enabled = False
        Buttnext.Enabled = False
        Buttpre.Enabled = False
        Listgrous.Visible = False
        ad2.Visible = False
        ' The gride list is queried only once; later clicks reuse the items already in ListBox4.
        If ListBox4.Items.Count > 0 Then
            Exit Sub
        End If

        Try
            ' GROUP BY returns each gride value once, ordered, so the list holds no duplicates.
            Dim MyCmd As New OleDbCommand("select gride from commcourse group by gride order by gride", MyConn)
            MyConn.Open()
            Dim MyReader As OleDbDataReader = MyCmd.ExecuteReader()
            While MyReader.Read
                ListBox4.Items.Add(MyReader.Item("gride"))
            End While
            ' The half-second pause runs on the UI thread with the reader still open, so the form
            ' does not respond during it.
            Thread.Sleep(500)
            MyReader.Close()
            MyConn.Close()
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reopens the title list only when a book's titles are already loaded; otherwise shows a
    ''' message box.
    ''' </summary>
    Private Sub Button10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ListView1.Items.Count > 0 Then
            ListView1.Visible = True
            Button7.Enabled = False
            Buttnext.Enabled = False
            Buttpre.Enabled = False
        Else
            MsgBox("请选书")
        End If
    End Sub

    ''' <summary>
    ''' Opens the enwords gride list, loading it from the database only on the first call while
    ''' ListBox2 is empty.
    ''' </summary>
    Private Sub Button13_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Listgrous.Visible = False
        ' Without a qualifier this sets the form's own TabIndex property.
        TabIndex = 1

        ' The empty Then branch means a filled list skips the query and goes straight to showing
        ' it.
        If ListBox2.Items.Count > 0 Then
        Else
            Try
                MyConn.Open()
                Dim MyCmd As New OleDbCommand("select gride from enwords group by gride order by gride", MyConn)
                Dim MyReader As OleDbDataReader = MyCmd.ExecuteReader()
                While MyReader.Read
                    ListBox2.Items.Add(MyReader.Item("gride"))
                End While
                MyReader.Close()
                MyConn.Close()
            Catch ex As Exception
                MyConn.Close()
                MsgBox(ex.Message)
            End Try
        End If
        ListBox2.Visible = True
        Buwordpre.Enabled = False
        Buwordnext.Enabled = False
        ad1.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the word-list titles again and disables word navigation until a title is reloaded.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ListView2.Visible = True
        Buwordpre.Enabled = False
        Buwordnext.Enabled = False
    End Sub

    ''' <summary>
    ''' Starts the commcourse lesson: nav buttons are enabled and RadioButton1 chooses between
    ''' heighrecone and genmodel.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button7.Enabled = False
        Buttnext.Enabled = True
        Buttpre.Enabled = True
        If RadioButton1.Checked = True Then
            heighrecone()
        Else
            genmodel()
        End If
    End Sub

    ''' <summary>
    ''' Moves to the next commcourse row and shows its text, grammar note and link, and records its
    ''' id and times for comsoursli_LinkClicked.
    ''' </summary>
    Private Sub Buttnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' With recordcount 5 and recordno 4, 4 >= 4 is true, so the end-of-course message is
        ' spoken and recordno stays at 4.
        If recordno >= recordcount - 1 Then
            Voice.Speak("At the end of course", SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync)
        Else
            recordno = recordno + 1
            Try
                ' With RadioButton2 checked, commas, periods, question and exclamation marks
                ' become spaces, so "Hi, Tom." is shown as "Hi  Tom ".
                If RadioButton2.Checked = True Then
                    Labcommen.Text = Replace(Replace(Replace(Replace(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("english"), ",", " "), ".", " "), "?", " "), "!", " ")
                Else
                    Labcommen.Text = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("english")
                End If
                Labcommch.Text = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("chinese")
                ' A DBNull gramer field shows a message box and leaves Textcomm holding the
                ' previous row's text.
                If IsDBNull(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("gramer")) = True Then
                    MsgBox("数据为空")
                Else
                    Textcomm.Text = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("gramer")
                End If
                comsoursli.Text = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("adtext")
                ' The url is stored on the link itself, so the click handler opens whatever row
                ' was shown last.
                comsoursli.Links(0).LinkData = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("url")
                ' DialogId and times are the form-wide fields that the link handlers use in their
                ' update statements.
                DialogId = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("id")
                times = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("times")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Mirror of Buttnext_Click moving one row back; at recordno 0 it speaks a message instead of
    ''' moving.
    ''' </summary>
    Private Sub Buttpre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If recordno <= 0 Then
            Voice.Speak("At the begining of course", SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync)
        Else
            recordno = recordno - 1
            Try
                If RadioButton2.Checked = True Then
                    Labcommen.Text = Replace(Replace(Replace(Replace(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("english"), ",", " "), ".", " "), "?", " "), "!", " ")
                Else
                    Labcommen.Text = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("english")
                End If
                Labcommch.Text = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("chinese")
                If IsDBNull(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("gramer")) = True Then
                    MsgBox("数据为空")
                Else
                    Textcomm.Text = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("gramer")
                End If
                comsoursli.Text = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("adtext")
                comsoursli.Links(0).LinkData = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("url")
                DialogId = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("id")
                times = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("times")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Returns the shown sentence with each word that does not occur in heard wrapped in 【】. The
    ''' check is a substring match, so a word also counts as heard when it only occurs inside a
    ''' longer word of heard.
    ''' </summary>
    Public Function results(ByVal shown As String, ByVal heard As String) As String    '判断错误的单词
        Dim words() As String
        Dim i As Short
        Dim str As String = ""
        ' Splitting on single spaces yields an empty entry for each extra space.
        words = Split(shown, " ")
        For i = 0 To UBound(words)
            ' InStr returns the 1-based position or 0, and a nonzero result counts as True here.
            If InStr(heard, Replace(words(i), " ", "")) Then
                str = str & " " & words(i)
            Else
                str = str & " 【" & words(i) & "】"
            End If
        Next
        Erase words
        Return str
    End Function

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Labcommch.Visible = True
        Labcommen.Visible = True
    End Sub

    ''' <summary>
    ''' Toggles between showing only the English label and only the Chinese label. The checkbox's
    ''' own caption records which state is current, so the comparison depends on the exact caption
    ''' string.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button3.Enabled = True
        ' Button3 is enabled on every toggle so both labels can be shown again.
        If CheckBox1.Text = "显示中文" Then
            Labcommch.Visible = False
            Labcommen.Visible = True
            CheckBox1.Text = "显示英文"
        Else
            Labcommch.Visible = True
            Labcommen.Visible = False
            CheckBox1.Text = "显示中文"
        End If
    End Sub

    ''' <summary>
    ''' Shows both sentence labels and disables itself until the next checkbox toggle.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Labcommch.Visible = True
        Labcommen.Visible = True
        Button3.Enabled = False
    End Sub

    ''' <summary>
    ''' Conversation counterpart of Button6_Click: it shows ListBox6 and queries the conversations
    ''' grides only while the list is empty.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ListBox6.Visible = True
        Button7.Enabled = False
        Buttnext.Enabled = False
        Buttpre.Enabled = False
        ad6.Visible = False
        If ListBox6.Items.Count > 0 Then
            Exit Sub
        End If
        Try
            MyConn.Open()
            Dim MyCmd As New OleDbCommand("select gride from conversations group by gride order by gride", MyConn)
            Dim MyReader As OleDbDataReader = MyCmd.ExecuteReader()
            While MyReader.Read
                ListBox6.Items.Add(MyReader.Item("gride"))
            End While
            MyReader.Close()
            MyConn.Close()
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills ListView5 with the distinct titles of the chosen conversations gride and swaps the
    ''' gride list for the title list.
    ''' </summary>
    Private Sub ListBox6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ListView5.Items.Clear()
            GroupBox20.Text = CStr(ListBox6.SelectedItem)
            ad6.Visible = True
            MyConn.Open()
            Dim MyCmd As New OleDbCommand("select title from conversations where gride =? group by title order by title", MyConn)
            ' The gride is passed as text via Convert.ToString, whatever type the list item holds.
            MyCmd.Parameters.AddWithValue("gride", Convert.ToString(ListBox6.SelectedItem))
            Dim MyReader As OleDbDataReader = MyCmd.ExecuteReader()
            While MyReader.Read
                ListView5.Items.Add(MyReader.Item("title"), 0)
            End While
            MyReader.Close()
            MyConn.Close()
            ' The lists are swapped only when the query succeeds; on error ListBox6 stays visible.
            ListView5.Visible = True
            ListBox6.Visible = False
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reopens the conversation title list and disables Button16, or shows a message box when no
    ''' titles are loaded.
    ''' </summary>
    Private Sub Button9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ListView5.Items.Count > 0 Then
            ListView5.Visible = True
            Button16.Enabled = False

        Else
            MsgBox("请选书")
        End If

    End Sub


    ''' <summary>
    ''' Loads the conversations rows for the chosen gride (GroupBox20) and title into
    ''' conversationdataset and lists their human lines. Unlike the other loaders it leaves recordno
    ''' and recordcount unchanged.
    ''' </summary>
    Private Sub ListView5_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim conversationgride As Integer
        Dim gride As Integer = 0
        Try
            conversationdataset.Clear()
            Listgrous.Items.Clear()
            GroupBox19.Text = ListView5.FocusedItem.Text
            Dim SqlSelect = "select  * from conversations where gride=? and title= ?"
            conversationgride = 0
            MyDataAdapter = New OleDbDataAdapter(SqlSelect, MyConn)
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("gride", Trim(GroupBox20.Text))
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("title", Trim(GroupBox19.Text))
            MyDataAdapter.Fill(conversationdataset, "conversations")
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Returning here keeps the title list open, because a failed query leaves nothing to
            ' list.
            Exit Sub
        End Try

        ' The loop variable gride is a row index here, not a gride value.
        For gride = 0 To conversationdataset.Tables("conversations").Rows.Count - 1 Step 1
            Listgrous.Items.Add(conversationdataset.Tables("conversations").Rows(gride).Item("human"))
        Next
        ListView5.Visible = False
        Button16.Enabled = True
        Labconversaviki.Text = ""
        Labconverhuman.Text = ""

    End Sub

    ''' <summary>
    ''' Starts the conversation lesson using the same recognition choice as Button7.
    ''' </summary>
    Private Sub Button16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button16.Enabled = False
        If RadioButton1.Checked = True Then
            heighrecone()
        Else
            genmodel()
        End If

    End Sub

    ''' <summary>
    ''' Adds one to the commcourse times column of the row last shown, then opens the row's url. If
    ''' the update throws, the url is not opened.
    ''' </summary>
    Private Sub comsoursli_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        Try
            ' The times value and the id are joined straight into the SQL text rather than passed
            ' as parameters.
            Dim MyCmd As New OleDbCommand("update commcourse set times=" & times + 1 & "where ID=" & DialogId & "", MyConn)
            MyConn.Open()
            MyCmd.ExecuteNonQuery()
            ' The in-memory count goes up only after the update, so it stays equal to the stored
            ' value on success.
            times = times + 1
            MyConn.Close()
            ' Process.Start hands LinkData to the shell, which opens a url in the default browser.
            System.Diagnostics.Process.Start(e.Link.LinkData.ToString)
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Link7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            ' IDD and times are set by queryconversations from the conversation row last answered.
            Dim MyCmd As New OleDbCommand("update conversations set times=" & times + 1 & "where ID=" & IDD & "", MyConn)
            MyConn.Open()
            MyCmd.ExecuteNonQuery()
            times = times + 1
            MyConn.Close()
            System.Diagnostics.Process.Start(e.Link.LinkData.ToString)
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills ListView2 with the distinct enwords titles for the clicked gride. The list swap runs
    ''' after the Try, so it happens even when the query fails.
    ''' </summary>
    Private Sub ListBox2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ListView2.Items.Clear()
        GroupBox12.Text = CStr(ListBox2.SelectedItem)
        Try
            MyConn.Open()
            Dim MyCmd As New OleDbCommand("select title from enwords where gride =? group by title order by title", MyConn)
            MyCmd.Parameters.AddWithValue("gride", Convert.ToString(ListBox2.SelectedItem))
            Dim MyReader As OleDbDataReader = MyCmd.ExecuteReader()
            While MyReader.Read
                ListView2.Items.Add(MyReader.Item("title"), 0)
            End While
            MyReader.Close()
            MyConn.Close()
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try
        ListView2.Visible = True
        ListBox2.Visible = False
        ad1.Visible = True
    End Sub

    ''' <summary>
    ''' Loads the enwords rows for the chosen gride (GroupBox12) and title into MywordDataset and
    ''' lists their English words. It shares recordno and recordcount with the commcourse lessons,
    ''' so loading words resets the sentence position.
    ''' </summary>
    Private Sub ListView2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim SqlSelect As String
        Dim gride As Integer
        Try
            GroupBox15.Text = ListView2.FocusedItem.Text
            SqlSelect = "select  * from enwords where gride=? and title= ?"
            gride = 0
            MywordDataset.Clear()
            Listgrous.Items.Clear()
            MyDataAdapter = New OleDbDataAdapter(SqlSelect, MyConn)
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("gride", Trim(GroupBox12.Text))
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("title", Trim(GroupBox15.Text))
            MyDataAdapter.Fill(MywordDataset, "enwords")

            ' Buwordnext and Buwordpre check against this count.
            recordcount = MywordDataset.Tables("enwords").Rows.Count
            recordno = 0
            For gride = 0 To MywordDataset.Tables("enwords").Rows.Count - 1 Step 1
                Listgrous.Items.Add(MywordDataset.Tables("enwords").Rows(gride).Item("englishwords"))
            Next
            ListView2.Visible = False
            Button20.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub


    ''' <summary>
    ''' Starts the word lesson and enables the word navigation buttons; RadioButton1 chooses the
    ''' mode as in Button7_Click.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button20.Enabled = False
        Buwordpre.Enabled = True
        Buwordnext.Enabled = True
        If RadioButton1.Checked = True Then
            heighrecone()
        Else
            genmodel()
        End If

    End Sub

    ''' <summary>
    ''' Advances to the next enwords row and shows its word, meaning and link, and stores its id and
    ''' times for Link1_LinkClicked.
    ''' </summary>
    Private Sub Buwordnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If recordno >= recordcount - 1 Then

            Voice.Speak("At the end of course", SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync)

        Else
            recordno = recordno + 1
            Try

                Lchinese.Text = MywordDataset.Tables("enwords").Rows(recordno).Item("chinese")
                Lwords.Text = MywordDataset.Tables("enwords").Rows(recordno).Item("englishwords")

                Link1.Text = MywordDataset.Tables("enwords").Rows(recordno).Item("adtext")
                Link1.Links(0).LinkData = MywordDataset.Tables("enwords").Rows(recordno).Item("url")
                DialogId = MywordDataset.Tables("enwords").Rows(recordno).Item("id")
                times = MywordDataset.Tables("enwords").Rows(recordno).Item("times")
                ' The caption shows the zero-based index, so the second word displays 1.
                Buwordnext.Text = "下一个(" & recordno & ")"

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Steps back one word; at recordno 0 it speaks a message and leaves the position unchanged.
    ''' </summary>
    Private Sub Buwordpre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If recordno <= 0 Then

            Voice.Speak("At the begining of course", SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync)

        Else

            recordno = recordno - 1
            Try

                Lchinese.Text = MywordDataset.Tables("enwords").Rows(recordno).Item("chinese")
                Lwords.Text = MywordDataset.Tables("enwords").Rows(recordno).Item("englishwords")

                Link1.Text = MywordDataset.Tables("enwords").Rows(recordno).Item("adtext")
                Link1.Links(0).LinkData = MywordDataset.Tables("enwords").Rows(recordno).Item("url")
                DialogId = MywordDataset.Tables("enwords").Rows(recordno).Item("id")
                times = MywordDataset.Tables("enwords").Rows(recordno).Item("times")
                Buwordpre.Text = "前一个(" & recordno & ")"

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same caption-driven toggle as CheckBox1_CheckedChanged, applied to the word labels Lwords
    ''' and Lchinese.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button8.Enabled = True
        If CheckBox2.Text = "显示中文" Then
            Lchinese.Visible = False
            Lwords.Visible = True
            CheckBox2.Text = "显示英文"
        Else

            Lchinese.Visible = True
            Lwords.Visible = False
            CheckBox2.Text = "显示中文"
        End If
    End Sub

    ''' <summary>
    ''' Speaks the English word asynchronously; any speech error is caught and ignored.
    ''' </summary>
    Private Sub Lchinese_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Voice.Speak(Lwords.Text, SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync)
        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Same asynchronous speech as Lchinese_Click, ignoring errors.
    ''' </summary>
    Private Sub Lwords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Voice.Speak(Lwords.Text, SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync)
        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Makes both the word and the meaning visible together.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button8.Enabled = True
        Lwords.Visible = True

        Lchinese.Visible = True
    End Sub

    ''' <summary>
    ''' Adds one to the enwords times column for the word last shown (DialogId), then opens its url.
    ''' Because DialogId is shared, a commcourse row shown later would change which id is updated.
    ''' </summary>
    Private Sub Link1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim MyCmd As OleDbCommand
        Try
            ' As in the other link handlers, the update fails before the url opens if the SQL text
            ' is not accepted.
            MyCmd = New OleDbCommand("update enwords set times=" & times + 1 & "where ID=" & DialogId & "", MyConn)
            MyConn.Open()
            MyCmd.ExecuteNonQuery()
            times = times + 1
            MyConn.Close()
            System.Diagnostics.Process.Start(e.Link.LinkData.ToString)
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the form and leaves only the tray icon visible; the icon's handlers decide how the
    ''' form comes back.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Hide()
        NotifyIcon1.Visible = True
        NotifyIcon1.Text = "lorvorio"
    End Sub

End Class
