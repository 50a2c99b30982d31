' Drives three study sections of the form: common course sentences from commcourse, vocabulary
' from enwords and dialogues from conversations. Each section runs through the same chain: a
' button fills a list with the distinct gride values, choosing a grade fills a list view with that
' grade's titles, and choosing a title loads every matching row into a DataSet and lists its main
' text in Listgrous. A start button then calls heighrecone or genmodel according to RadioButton1.
' Previous and next buttons walk the loaded rows through the shared recordno and recordcount,
' copying the row's text, link, id and times into controls and the IDD and times fields. Clicking
' a row's link writes times + 1 back to that row's table by IDD and opens the stored URL, with
' reader queries opening and closing the one shared MyConn around each use.
Option Explicit On
Imports System.Data.OleDb
Imports SpeechLib

Partial Public Class VIKImain
    Inherits System.Windows.Forms.Form

#Region " Commonly used courses"
    ' click listview1
    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        ' The clicked title is kept in GroupBox14 because the query below reads it back from
        ' there, paired with the grade text held in GroupBox4.
        GroupBox14.Text = ListView1.FocusedItem.Text
        Dim y As Integer = 0
        Try
            Dim sqlcom As String
            sqlcom = "select  * from commcourse where gride=? and title=?"
            ' Clearing the DataSet and Listgrous before querying means a failed query leaves both
            ' empty rather than showing the previous title's rows.
            Commcoursedataset.Clear()
            Listgrous.Items.Clear()
            MyDataAdapter = New OleDbDataAdapter(sqlcom, MyConn)
            ' OleDb ignores parameter names and binds "?" placeholders by position, so these two
            ' calls must stay in the order gride, then title.
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("?", Trim(GroupBox4.Text))
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("?", Trim(GroupBox14.Text))
            MyDataAdapter.Fill(Commcoursedataset, "commcourse")
            ' recordcount and recordno are the cursor walked by the next and previous buttons;
            ' each newly chosen title restarts it at row 0.
            recordcount = Commcoursedataset.Tables("commcourse").Rows.Count
            recordno = 0
            For y = 0 To Commcoursedataset.Tables("commcourse").Rows.Count - 1
                ' Listgrous receives every row's english text in table order, so list index y
                ' matches DataSet row index y.
                Listgrous.Items.Add(Commcoursedataset.Tables("commcourse").Rows(y).Item("english"))
            Next
            ' Hiding the title list and disabling navigation leaves Button7 as the only way
            ' forward; Next and Previous stay off until it is pressed.
            ListView1.Visible = False
            Button7.Enabled = True
            Buttpre.Enabled = False
            Buttnext.Enabled = False
            Labcommen.Text = ""
            Labcommch.Text = ""
            Textcomm.Text = ""
        Catch ex As Exception
            ' Any failure, such as a connection error, is only reported; the cleared DataSet and
            ' list stay empty.
            MsgBox(ex.Message)
        End Try
    End Sub

    'click button6 gride
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ListBox4.Visible = True
        Button7.Enabled = False
        Buttnext.Enabled = False
        Buttpre.Enabled = False
        Listgrous.Visible = False
        AdBrowser2.Visible = False
        ' The grade list is queried only while it is empty; once it has items, later clicks just
        ' show it again with navigation disabled.
        If ListBox4.Items.Count > 0 Then Exit Sub
        Try
            ' GROUP BY gride yields one row per distinct grade, sorted, to fill ListBox4.
            Dim myc As New OleDbCommand("select gride from commcourse group by gride order by gride", MyConn)
            Dim mycomdata As OleDbDataReader
            MyConn.Open()
            mycomdata = myc.ExecuteReader
            While mycomdata.Read
                ListBox4.Items.Add(mycomdata.Item("gride"))
            End While
            ' Pauses the UI thread for half a second with the reader still open before releasing
            ' it.
            System.Threading.Thread.Sleep(500)
            mycomdata.Close()
            MyConn.Close()
        Catch ex As Exception
            ' Close has no effect when the connection is not open, so this also runs when Open
            ' itself failed.
            MyConn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ' button10 listview1
    Private Sub Button10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Items exist only after a grade has been chosen, so an empty list means no book was
        ' picked yet and a message box asks for one.
        If ListView1.Items.Count > 0 Then
            ListView1.Visible = True
            Button7.Enabled = False
            Buttnext.Enabled = False
            Buttpre.Enabled = False
        Else
            MsgBox("请选书")
        End If
    End Sub

#End Region

#Region "word tast"

    'click button13
    Private Sub Button13_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Listgrous.Visible = False
        ' Unqualified, TabIndex here is the form's own TabIndex property.
        TabIndex = 1
        ' The vocabulary grade list is filled from enwords only while it is empty, the same
        ' load-once rule as ListBox4.
        If Not ListBox2.Items.Count > 0 Then
            Try
                MyConn.Open()
                Dim command1 As New OleDbCommand("select gride from enwords group by gride order by gride", MyConn)
                Dim mydata1 As OleDbDataReader
                mydata1 = command1.ExecuteReader
                While mydata1.Read
                    ListBox2.Items.Add(mydata1.Item("gride"))
                End While
                mydata1.Close()
                MyConn.Close()
            Catch ex As Exception
                MyConn.Close()
                MsgBox(ex.Message)
            End Try
        End If
        ' These run even when the query failed, so an empty ListBox2 may be shown.
        ListBox2.Visible = True
        Buwordpre.Enabled = False
        Buwordnext.Enabled = False
        AdBrowser1.Visible = False
    End Sub
    ' Button12 listview2
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Shows the word title list again without reloading it; word navigation stays off until a
        ' title is chosen and Button20 pressed.
        ListView2.Visible = True
        Buwordpre.Enabled = False
        Buwordnext.Enabled = False
    End Sub
    ' Button7
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Button7 starts a course once per loaded title; choosing a title in ListView1 enables it
        ' again.
        Button7.Enabled = False
        Buttnext.Enabled = True
        Buttpre.Enabled = True
        If RadioButton1.Checked Then
            heighrecone()
        Else : genmodel()
        End If
    End Sub

    ''' <summary>
    ''' The first press after a title is loaded shows row 1, because loading sets recordno to 0.
    ''' </summary>
    Private Sub Buttnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttnext.Click
        ' Stepping past the last row (recordcount - 1) is refused with a spoken message instead of
        ' moving on.
        If recordno >= recordcount - 1 Then
            Voice.Speak("At the end of course", SpeechVoiceSpeakFlags.SVSFlagsAsync)
        Else
            ' recordno moves before the Try, so if a field below fails, the cursor already points
            ' at the new row while some controls still show the old one.
            recordno += 1
            Try
                If RadioButton2.Checked Then
                    Labcommen.Text = Replace(Replace(Replace(Replace(CStr(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("english")), ",", " "), ".", " "), "?", " "), "!", " ")
                Else
                    Labcommen.Text = CStr(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("english"))
                End If
                Labcommch.Text = CStr(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("chinese"))
                ' A null gramer only raises a message box; Textcomm keeps its previous text and
                ' the remaining fields are still filled.
                If IsDBNull(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("gramer")) Then
                    MsgBox("数据为空")
                Else
                    Textcomm.Text = CStr(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("gramer"))
                End If
                ' CStr on a null adtext, or CInt on a null id or times, throws into the catch,
                ' leaving IDD and times from the previous row.
                comsoursli.Text = CStr(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("adtext"))
                ' LinkData carries the row's url to comsoursli_LinkClicked, which opens it.
                comsoursli.Links(0).LinkData = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("url")
                ' IDD and times identify the shown row for the link handlers, which write times +
                ' 1 back under this id.
                IDD = CInt(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("id"))
                times = CInt(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("times"))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub Buttpre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttpre.Click
        ' Previous stops at row 0 with a spoken message; otherwise it repeats Buttnext's field
        ' copying one row back.
        If recordno <= 0 Then
            Voice.Speak("At the begining of course", SpeechVoiceSpeakFlags.SVSFlagsAsync)
        Else
            recordno -= 1
            Try
                If RadioButton2.Checked Then
                    Labcommen.Text = Replace(Replace(Replace(Replace(CStr(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("english")), ",", " "), ".", " "), "?", " "), "!", " ")
                Else
                    Labcommen.Text = CStr(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("english"))
                End If
                Labcommch.Text = CStr(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("chinese"))
                If IsDBNull(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("gramer")) Then
                    MsgBox("数据为空")
                Else
                    Textcomm.Text = CStr(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("gramer"))
                End If
                comsoursli.Text = CStr(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("adtext"))
                comsoursli.Links(0).LinkData = Commcoursedataset.Tables("commcourse").Rows(recordno).Item("url")
                IDD = CInt(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("id"))
                times = CInt(Commcoursedataset.Tables("commcourse").Rows(recordno).Item("times"))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    'function
    Function results(ByVal shown As String, ByVal heard As String) As String
        Dim i As Short
        Dim words() As String
        ' Split on a single space gives the words indexed 0 to UBound(words), and the loop visits
        ' each one.
        words = Split(shown, " ")
        For i = 0 To UBound(words) ' 取得事先定义的下标数。
            ' InStr is a substring test, so "a" counts as found inside "cat"; an empty word from
            ' two adjacent spaces is kept whenever heard is not empty.
            If InStr(heard, Replace(words(i), " ", "")) Then
                results = results & " " & words(i)
            Else
                results = results & " " & "【" & words(i) & "】"
            End If
        Next i
        ' The value built up in results is what the function returns when it reaches End Function.
        Erase words
    End Function

    '--------------------------副Sub ---------------------------------
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Labcommch.Visible = True
        Labcommen.Visible = True
    End Sub
#End Region

    ''' <summary>
    ''' CheckBox1's caption, not its Checked state, records which language is visible: caption
    ''' "显示中文" hides the Chinese and shows the English, then the caption flips, so each change
    ''' alternates between the two labels.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Button3 is enabled on every toggle so both labels can be revealed again.
        Button3.Enabled = True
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

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Labcommch.Visible = True
        Labcommen.Visible = True
        ' Button3 stays disabled until the next CheckBox1 toggle.
        Button3.Enabled = False
    End Sub

    ' click button14
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click

        ' Visibility and button states change before the load-once check, so the conversation
        ' grade list reappears with navigation disabled even when no query runs.
        Try
            ListBox6.Visible = True
            Button7.Enabled = False
            Buttnext.Enabled = False
            Buttpre.Enabled = False
            AdBrowser6.Visible = False
            If ListBox6.Items.Count > 0 Then Exit Sub
            MyConn.Open()
            ' One row per distinct conversation grade, sorted.
            Dim command As New OleDbCommand("select gride from conversations group by gride order by gride", MyConn)
            Dim mydata As OleDbDataReader
            mydata = command.ExecuteReader
            While mydata.Read
                ListBox6.Items.Add(mydata.Item("gride"))
            End While
            mydata.Close()
            MyConn.Close()
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ' click listbox6   pracD
    Private Sub ListBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox6.SelectedIndexChanged
        ' Fires on any selection change, including one that clears the selection.
        Try
            ListView5.Items.Clear()
            ' GroupBox20 keeps the chosen grade for ListView5_MouseClick, which reads it back as
            ' its first query parameter.
            GroupBox20.Text = CStr(ListBox6.SelectedItem)
            AdBrowser6.Visible = True
            MyConn.Open()
            Dim mycomand2 As New OleDbCommand("select title from conversations where gride =? group by title order by title", MyConn)
            ' CStr of a null selection yields Nothing, so If substitutes an empty string and the
            ' query binds "" rather than a missing value.
            mycomand2.Parameters.AddWithValue("?", If(CStr(ListBox6.SelectedItem), ""))
            Dim mydata1 As OleDbDataReader
            mydata1 = mycomand2.ExecuteReader
            Do While mydata1.Read
                ' Each title is added with image index 0.
                ListView5.Items.Add(CStr(mydata1.Item("title")), 0)
            Loop
            mydata1.Close()
            MyConn.Close()
            ' The list swap happens only on success; a failed query leaves ListBox6 showing.
            ListView5.Visible = True
            ListBox6.Visible = False
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    'click button9
    Private Sub Button9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Reopens the conversation titles only if a grade has filled them; Button16 stays off
        ' until a title is chosen.
        If ListView5.Items.Count > 0 Then
            ListView5.Visible = True
            Button16.Enabled = False
        Else
            MsgBox("请选书")
        End If
    End Sub

    'click listview5
    Private Sub ListView5_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView5.MouseClick
        Dim sqlcom As String
        Dim y As Integer
        Try
            ' Clearing before the query means a failure leaves both the DataSet and Listgrous
            ' empty.
            conversationdataset.Clear()
            Listgrous.Items.Clear()
            ' The clicked title goes into GroupBox19 and the grade comes from GroupBox20, both
            ' trimmed and bound by position as gride, then title.
            GroupBox19.Text = ListView5.FocusedItem.Text
            sqlcom = "select  * from conversations where gride=? and title=?"
            y = 0
            MyDataAdapter = New OleDbDataAdapter(sqlcom, MyConn)
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("?", Trim(GroupBox20.Text))
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("?", Trim(GroupBox19.Text))
            MyDataAdapter.Fill(conversationdataset, "conversations")
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Exit Sub on failure skips the steps below, so the title list stays open and Button16
            ' stays disabled.
            Exit Sub
        End Try
        ' recordno and recordcount are not set here, so they keep the values from the last course
        ' or word title loaded.
        For y = 0 To conversationdataset.Tables("conversations").Rows.Count - 1
            ' Listgrous lists each conversation row's human line.
            Listgrous.Items.Add(conversationdataset.Tables("conversations").Rows(y).Item("human"))
        Next
        ListView5.Visible = False
        Button16.Enabled = True
        Labconversaviki.Text = ""
        Labconverhuman.Text = ""
    End Sub

    'click button16
    Private Sub Button16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' Button16 disables itself so a title starts once; ListView5 enables it again.
        Button16.Enabled = False
        If RadioButton1.Checked Then
            heighrecone()
        Else
            genmodel()
        End If
    End Sub

    ''' <summary>
    ''' The count is written before the URL opens; if the update fails, the catch runs and the URL
    ''' is not opened.
    ''' </summary>
    Private Sub comsoursli_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles comsoursli.LinkClicked
        Try
            ' Updates commcourse by IDD, so the count goes to whichever row a navigation handler
            ' last loaded into IDD and times.
            Dim comupdatecou As New OleDbCommand("update commcourse set times=? where ID=?", MyConn)
            ' The stored count is the value read when the row was shown plus one; times follows it
            ' in memory, so each click on the same row adds one more.
            comupdatecou.Parameters.AddWithValue("?", times + 1)
            comupdatecou.Parameters.AddWithValue("?", IDD)
            MyConn.Open()
            comupdatecou.ExecuteNonQuery()
            ' times rises only after ExecuteNonQuery succeeds, keeping the in-memory count equal
            ' to the stored one.
            times = times + 1
            MyConn.Close()
            ' Process.Start with a URL string hands it to the shell, which opens it with its
            ' default handler.
            Process.Start(e.Link.LinkData.ToString)

        Catch ex As Exception
            ' If Process.Start fails, the connection is already closed and this Close has no
            ' effect.
            MyConn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same update-then-open steps as comsoursli_LinkClicked against conversations, using whatever
    ''' IDD and times were last set.
    ''' </summary>
    Private Sub Link7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link7.LinkClicked
        Try
            Dim comupdatecou As New OleDbCommand("update conversations set times=? where ID=?", MyConn)
            comupdatecou.Parameters.AddWithValue("?", times + 1)
            comupdatecou.Parameters.AddWithValue("?", IDD)
            MyConn.Open()
            comupdatecou.ExecuteNonQuery()
            times = times + 1
            MyConn.Close()
            Process.Start(e.Link.LinkData.ToString)

        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the conversation loader, the list swap below runs even when the query fails, so an
    ''' empty ListView2 can replace ListBox2.
    ''' </summary>
    Private Sub ListBox2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox2.MouseClick
        Dim mydata3 As OleDbDataReader
        ListView2.Items.Clear()
        ' GroupBox12 keeps the grade for ListView2_MouseClick, which reads it back as its first
        ' parameter.
        GroupBox12.Text = CStr(ListBox2.SelectedItem)
        Try
            MyConn.Open()
            Dim command3 As New OleDbCommand("select title from enwords where gride =? group by title order by title", MyConn)
            ' An empty string stands in for a null selection, as in ListBox6_SelectedIndexChanged.
            command3.Parameters.AddWithValue("?", If(CStr(ListBox2.SelectedItem), ""))
            mydata3 = command3.ExecuteReader
            Do While mydata3.Read
                ListView2.Items.Add(CStr(mydata3.Item("title")), 0)
            Loop
            mydata3.Close()
            MyConn.Close()
        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try
        ListView2.Visible = True
        ListBox2.Visible = False
        AdBrowser1.Visible = True
    End Sub
    Private Sub ListView2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseClick
        Dim sqlcom As String
        Try
            ' The clicked title goes into GroupBox15 and is bound after the grade from GroupBox12,
            ' matching the placeholder order.
            GroupBox15.Text = ListView2.FocusedItem.Text
            sqlcom = "select  * from enwords where gride=? and title=?"
            Dim y As Integer = 0
            MywordDataset.Clear()
            Listgrous.Items.Clear()
            MyDataAdapter = New OleDbDataAdapter(sqlcom, MyConn)
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("?", Trim(GroupBox12.Text))
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("?", Trim(GroupBox15.Text))
            MyDataAdapter.Fill(MywordDataset, "enwords")
            ' Sets the cursor that Buwordnext and Buwordpre walk; since the sections share
            ' recordno and recordcount, this replaces any course position.
            recordcount = MywordDataset.Tables("enwords").Rows.Count
            recordno = 0
            For y = 0 To MywordDataset.Tables("enwords").Rows.Count - 1
                Listgrous.Items.Add(MywordDataset.Tables("enwords").Rows(y).Item("englishwords"))
            Next
            ListView2.Visible = False
            ' Button20 becomes the only way to start the loaded word list.
            Button20.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    'click button20
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ' Starts a word test once per title and turns on the word navigation buttons.
        Button20.Enabled = False
        Buwordpre.Enabled = True
        Buwordnext.Enabled = True
        If RadioButton1.Checked Then
            heighrecone()
        Else
            genmodel()
        End If
    End Sub
    'click buwordnext
    Private Sub Buwordnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buwordnext.Click
        ' Same bounds rule as the course buttons (the last row is recordcount - 1), using the
        ' shared recordno and recordcount.
        If recordno >= recordcount - 1 Then
            Voice.Speak("At the end of course", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            Exit Sub
        End If
        recordno += 1
        Try
            Lchinese.Text = CStr(MywordDataset.Tables("enwords").Rows(recordno).Item("chinese"))
            Lwords.Text = CStr(MywordDataset.Tables("enwords").Rows(recordno).Item("englishwords"))
            Link1.Text = CStr(MywordDataset.Tables("enwords").Rows(recordno).Item("adtext"))
            ' LinkData carries the row's url to Link1_LinkClicked.
            Link1.Links(0).LinkData = MywordDataset.Tables("enwords").Rows(recordno).Item("url")
            IDD = CInt(MywordDataset.Tables("enwords").Rows(recordno).Item("id"))
            times = CInt(MywordDataset.Tables("enwords").Rows(recordno).Item("times"))
            ' The caption shows the new row index, e.g. moving from row 2 to 3 sets "下一个(3)";
            ' Buwordpre's caption changes only in its own handler.
            Buwordnext.Text = "下一个(" & recordno & ")"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    'click buwordpre
    Private Sub Buwordpre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buwordpre.Click
        ' Stops at row 0 with a spoken message; otherwise it repeats Buwordnext's field copying
        ' one row back.
        If recordno <= 0 Then
            Voice.Speak("At the begining of course", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            Exit Sub
        End If
        recordno -= 1
        Try
            Lchinese.Text = CStr(MywordDataset.Tables("enwords").Rows(recordno).Item("chinese"))
            Lwords.Text = CStr(MywordDataset.Tables("enwords").Rows(recordno).Item("englishwords"))
            Link1.Text = CStr(MywordDataset.Tables("enwords").Rows(recordno).Item("adtext"))
            Link1.Links(0).LinkData = MywordDataset.Tables("enwords").Rows(recordno).Item("url")
            IDD = CInt(MywordDataset.Tables("enwords").Rows(recordno).Item("id"))
            times = CInt(MywordDataset.Tables("enwords").Rows(recordno).Item("times"))
            ' E.g. moving back from row 2 sets "前一个(1)".
            Buwordpre.Text = "前一个(" & recordno & ")"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same caption-driven toggle as CheckBox1, for the word labels; Button8 is enabled so both can
    ''' be shown again.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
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
    ''' Clicking the Chinese label speaks the English word from Lwords, and speech errors are
    ''' ignored.
    ''' </summary>
    Private Sub Lchinese_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lchinese.Click
        Try
            ' SVSFlagsAsync returns at once while speech plays, so repeated clicks queue further
            ' utterances.
            Voice.Speak(Lwords.Text, SpeechVoiceSpeakFlags.SVSFlagsAsync)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Lwords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lwords.Click
        Try
            Voice.Speak(Lwords.Text, SpeechVoiceSpeakFlags.SVSFlagsAsync)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Unlike Button3, Button8 stays enabled after revealing both labels.
        Button8.Enabled = True
        Lwords.Visible = True
        Lchinese.Visible = True
    End Sub

    ''' <summary>
    ''' Same update-then-open steps as comsoursli_LinkClicked against enwords, using the IDD and
    ''' times set by Buwordnext or Buwordpre.
    ''' </summary>
    Private Sub Link1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link1.LinkClicked
        Try
            Dim comupdatecou As New OleDbCommand("update enwords set times=? where ID=?", MyConn)
            comupdatecou.Parameters.AddWithValue("?", times + 1)
            comupdatecou.Parameters.AddWithValue("?", IDD)
            MyConn.Open()
            comupdatecou.ExecuteNonQuery()
            times = times + 1
            MyConn.Close()
            Process.Start(e.Link.LinkData.ToString)

        Catch ex As Exception
            MyConn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
