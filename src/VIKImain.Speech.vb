' Runs the form's speech side: it loads speech engines, voices, audio outputs and ad lines at
' startup, then reacts to recognizer events. The form's TabIndex picks the mode: for values 1, 2,
' 4 and 5 the heard text is compared with that mode's target label, and for 7 it is looked up in
' the conversations table and answered aloud. RC and Voice are shared by all handlers, and the
' combo boxes index straight into the engine, voice and output lists, so they must keep the order
' in which VIKImain_Load filled them. heighrecone swaps in a grammar built from Listgrous.
Imports System
Imports System.Runtime.InteropServices
Imports System.Media
Imports System.Threading
Imports System.Net.Sockets
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.VisualBasic


Partial Public Class VIKImain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Textpassword As System.Windows.Forms.TextBox
    Friend WithEvents Textusername As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents reguser As System.Windows.Forms.LinkLabel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Textqq As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents adlist As System.Windows.Forms.ListBox

#Region "public links"
    Public WithEvents RC As SpeechLib.SpInProcRecoContext
    Private WithEvents MyConn As OleDb.OleDbConnection
    Private WithEvents MyDataAdapter As OleDb.OleDbDataAdapter
    Public WithEvents Voice As SpeechLib.SpVoice
#End Region

#Region "public access database"


    Private Sub VIKImain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        ' Created before the Try so the Catch can close it whatever step failed.
        MyConn = New OleDb.OleDbConnection(ConnStr)
        Try

            NotifyIcon1.Visible = False

            RC = New SpeechLib.SpInProcRecoContext


            'add the speech recogine sources to the combo

            Dim sre As SpeechLib.ISpeechObjectToken

            ' Each installed recognizer's description goes into SREngines in the engine's own
            ' order; SREngines_SelectedIndexChanged depends on that order.
            For Each sre In RC.Recognizer.GetRecognizers


                SREngines.Items.Add(sre.GetDescription)


            Next


            ' Setting the index from -1 to 0 raises SREngines_SelectedIndexChanged, which replaces
            ' RC. With no engines this line throws, and the Catch ends the load early.
            SREngines.SelectedIndex = 0


            Voice = New SpeechLib.SpVoice

            Dim token As SpeechLib.ISpeechObjectToken

            For Each token In Voice.GetVoices
                VoiceCB.Items.Add(token.GetDescription)

            Next
            ' Voice must already exist here, because this raises VoiceCB_SelectedIndexChanged,
            ' which sets Voice.Voice.
            VoiceCB.SelectedIndex = 0


            'audio output devises

            If Voice.GetAudioOutputs.Count > 0 Then
                Dim sao As SpeechLib.ISpeechObjectToken

                For Each sao In Voice.GetAudioOutputs
                    AudioOutputCB.Items.Add(sao.GetDescription)

                Next
            Else
                ' A placeholder entry keeps the list non-empty so the index assignment below stays
                ' in range; the box is disabled so it cannot be chosen again.
                AudioOutputCB.Items.Add("没有音频输出接口激活")
                AudioOutputCB.Enabled = False

            End If

            AudioOutputCB.SelectedIndex = 0


            'load background images
            Me.BackgroundImageLayout = ImageLayout.Stretch

            Me.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, "background", "back2.png"))

            ' Each row whose type is 'ade' adds its ad column value to adlist.
            Dim mycomm As New OleDbCommand("select * from ad where type='ade'", Me.MyConn)

            MyConn.Open()

            Dim mydata As OleDbDataReader = mycomm.ExecuteReader()

            While mydata.Read()

                Me.adlist.Items.Add(mydata("ad"))

            End While
            mydata.Close()
            Me.MyConn.Close()


        Catch ex As Exception
            ' Any failure above shows its message and exits, so the navigation below only runs
            ' after a complete load.
            MyConn.Close()

            MsgBox(ex.Message)
            Exit Sub

        End Try

        Web2.Navigate("http://www.voicetutor.example")
    End Sub

    ''' <summary>
    ''' Hypothesis events arrive while an utterance is still being recognized. The partial text and
    ''' the current mode's target, both trimmed and lowercased, are passed to results, and its
    ''' return is shown in Label1. Mode 7 only echoes the partial text into L2.
    ''' </summary>
    Private Sub RC_Hypothesis(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal Result As SpeechLib.ISpeechRecoResult) Handles RC.Hypothesis
        Try

            If Me.TabIndex = 1 Then

                Me.Label1.Text = results(LCase(Trim(Lwords.Text)), LCase(Trim(Result.PhraseInfo.GetText)))

            End If

            If Me.TabIndex = 2 Then


                Me.Label1.Text = results(LCase(Trim(Labcommen.Text)), LCase(Trim(Result.PhraseInfo.GetText)))

            End If

            If Me.TabIndex = 4 Then


                Me.Label1.Text = results(LCase(Trim(answers.Text)), LCase(Trim(Result.PhraseInfo.GetText)))

            End If

            If Me.TabIndex = 5 Then


                Me.Label1.Text = results(LCase(Trim(Labspeech.Text)), LCase(Trim(Result.PhraseInfo.GetText)))

            End If
            If Me.TabIndex = 7 Then

                L2.Text = LCase(Trim(Result.PhraseInfo.GetText))


            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Public Sub queryconversations()

        ' Lets pending window messages run before the lookup, so the label updates made by the
        ' caller are painted first.
        My.Application.DoEvents()
        ' Single quotes are doubled so the text cannot break out of the quoted LIKE pattern in the
        ' filter below.
        Dim con As String = Replace(Trim(Label1.Text), "'", "''")
        Try
            Dim dr() As DataRow

            ' Takes rows whose human column contains the heard text anywhere. Only the first match
            ' is used. With no match, dr(0) throws and the Catch shows the message.
            dr = conversationdataset.Tables("conversations").Select("human like'%" & con & "%'")

            ' A null prompt or reply writes "-" into the cached row, so that row is changed in the
            ' dataset and nothing is spoken.
            If IsDBNull(dr(0)("human")) Or IsDBNull(dr(0)("viki")) Then
                dr(0)("human") = "-"
                dr(0)("viki") = "-"

            Else


                ' The matched human line and its Chinese column go to Labconversaviki, and the
                ' reply with its Chinese column goes to Labconverhuman.
                Labconversaviki.Text = dr(0)("human") & vbCrLf & dr(0)("chinesehuman")

                Labconverhuman.Text = dr(0)("viki") & vbCrLf & dr(0)("Chineseviki")

                'speak response
                Voice.Speak(dr(0)("viki"), SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync)

                ' The row also carries an ad text and URL for the link label, plus its id and
                ' times, which are kept in IDD and times.
                Link7.Text = dr(0)("adtext")
                Link7.Links(0).LinkData = dr(0)("url")


                '广告定时
                IDD = dr(0)("id")

                times = dr(0)("times")

            End If
        Catch ex As Exception

            MsgBox(ex.Message)

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Final recognition. Label1 first gets the trimmed, lowercased text. In modes 1, 2, 4 and 5,
    ''' and only when userinfor.mcardID is non-empty, an exact case-insensitive match with the
    ''' target adds one experience point. For example, hearing "Hello" against a target of "hello"
    ''' raises mexperience from 3 to 4.
    ''' </summary>
    Private Sub RC_Recognition(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal RecognitionType As SpeechLib.SpeechRecognitionType, ByVal Result As SpeechLib.ISpeechRecoResult) Handles RC.Recognition
        'listen speech
        Label1.Text = LCase(Trim(Result.PhraseInfo.GetText))
        '對話訓練中聽到後轉向下一道題
        If Me.TabIndex = 1 And userinfor.mcardID <> "" Then


            ' This comparison does not trim the recognized text, unlike the hypothesis path, so
            ' stray spaces make the match fail.
            If LCase(Result.PhraseInfo.GetText) = LCase(Lwords.Text) Then
                userinfor.mexperience = userinfor.mexperience + 1
                Labexpre.Text = userinfor.mexperience
                ' Overwrites the lowercased text with the engine's original casing.
                Label1.Text = Result.PhraseInfo.GetText

            End If
        End If

        If Me.TabIndex = 2 And userinfor.mcardID <> "" Then


            If LCase(Result.PhraseInfo.GetText) = LCase(Labcommen.Text) Then
                userinfor.mexperience = userinfor.mexperience + 1
                Labexpre.Text = userinfor.mexperience
                Label1.Text = Result.PhraseInfo.GetText

            End If

        End If

        If Me.TabIndex = 4 And userinfor.mcardID <> "" Then


            If LCase(Result.PhraseInfo.GetText) = LCase(answers.Text) Then
                userinfor.mexperience = userinfor.mexperience + 1
                Labexpre.Text = userinfor.mexperience
                Label1.Text = Result.PhraseInfo.GetText

            End If

        End If

        If Me.TabIndex = 5 And userinfor.mcardID <> "" Then


            If LCase(Result.PhraseInfo.GetText) = LCase(Labspeech.Text) Then
                userinfor.mexperience = userinfor.mexperience + 1
                Labexpre.Text = userinfor.mexperience
                Label1.Text = Result.PhraseInfo.GetText

            End If

        End If

        If Me.TabIndex = 7 Then
            L2.Text = LCase(Trim(Result.PhraseInfo.GetText))
            Label1.Text = LCase(Trim(Result.PhraseInfo.GetText))

            ' Mode 7 answers through queryconversations, which speaks asynchronously.
            queryconversations()
        End If


        Try
            If Me.TabIndex = 7 Then
            Else

                ' Other modes echo the heard text. Without the async flag this call returns only
                ' when speaking has finished, and any speech error is swallowed.
                Voice.Speak(Label1.Text)

            End If
        Catch ex As Exception

        End Try

        ' Keeps the last final result in RecoResult for use by other code.
        RecoResult = Result

    End Sub

    Private Sub RC_SoundStart(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles RC.SoundStart
        ' Clears the display at the start of each utterance, so hypotheses never add onto old
        ' text.
        Label1.Text = ""
    End Sub

    Private Sub VIKImain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' Mouse capture is released before the message is sent, so the window system can take over
        ' the press that began on the form.
        nettest.ReleaseCapture()
        nettest.SendMessage(Me.Handle, &H112, &HF012, 0)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' End stops the whole process, not only this form.
        Me.Dispose()
        Me.Close()
        End
    End Sub

    Private Sub SREngines_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SREngines.SelectedIndexChanged

        Try


            Dim i As Integer = 0


            ' Dropping the old context before the new one is assigned lets the WithEvents field
            ' rewire the Recognition, Hypothesis and SoundStart handlers to the new context.
            RC = Nothing


            Dim cp As SpeechLib.ISpeechRecognizer
            Dim src As SpeechLib.ISpeechObjectTokenCategory

            cp = New SpeechLib.SpInprocRecognizer

            src = New SpeechLib.SpObjectTokenCategory

            'set audio input


            src.SetId("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Speech\AudioInput", False)
            ' Always takes the first audio input token in that registry category.
            cp.AudioInput = src.EnumerateTokens.Item(0)

            'match recognizer and engine
            For i = 0 To SREngines.Items.Count - 1
                ' Assumes SREngines lists recognizers in the same order and count as
                ' GetRecognizers. Every recognizer whose Id contains "1033" is applied in turn, so
                ' the last such match wins. Setting SelectedIndex to a new value inside this
                ' handler raises the handler again.
                If InStr(cp.GetRecognizers.Item(i).Id, "1033") Then
                    cp.Recognizer = cp.GetRecognizers.Item(i)
                    SREngines.SelectedIndex = i
                End If
            Next i
            'create in-proce recognition context
            RC = cp.CreateRecoContext()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reports the legacy Err object's description and number, then End stops the application.
    ''' </summary>
    Private Sub ShowErrMsg()
        Dim sMsg As String

        sMsg = "Desc: " & Err.Description & vbCrLf
        sMsg = sMsg & "Err #: " & Err.Number
        MsgBox(sMsg, MsgBoxStyle.Exclamation, "Run-Time Error")
        End

    End Sub

#Region " Speech Recognition Event Handling "

#Region " Recognition Events "

    Private Sub Command13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command13.Click

        'VI training
        Try

            ' Opens the engine's own voice training dialog, owned by this form's window.
            RC.Recognizer.DisplayUI(Me.Handle.ToInt32, "开始语音特征数据训练", "UserTraining", "")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub addwords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addwords.Click
        Dim w As String
        Try

            w = LCase(Trim(modifywords.Text))

            ' Opens the engine's add/remove word dialog, prefilled with the trimmed, lowercased
            ' word from modifywords.
            RC.Recognizer.DisplayUI(Me.Handle.ToInt32, "添加或删除词典", "AddRemoveWord", w)

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub RateSldr_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RateSldr.Scroll
        ' The slider value is passed on unchanged, so the slider's range must stay within what
        ' SpVoice accepts for Rate; the same holds for Volume below.
        Voice.Rate = RateSldr.Value
    End Sub

    Private Sub VolumeSldr_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VolumeSldr.Scroll
        Voice.Volume = VolumeSldr.Value
    End Sub

    Private Sub test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles test.Click
        Voice.Speak(Testtxt.Text, SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync)
    End Sub

    Private Sub VoiceCB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VoiceCB.SelectedIndexChanged
        ' The combo index selects the voice token directly, which relies on VoiceCB having been
        ' filled from GetVoices in the same order.
        Voice.Voice = Voice.GetVoices(, ).Item(VoiceCB.SelectedIndex)
    End Sub

    Private Sub AudioOutputCB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AudioOutputCB.SelectedIndexChanged
        Try

            Voice.AudioOutput = Voice.GetAudioOutputs(, ).Item(AudioOutputCB.SelectedIndex)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return

        End Try
    End Sub


#End Region

#End Region

#Region "high accuracy recognition"
    ''' <summary>
    ''' Replaces free dictation with a grammar that accepts only the phrases in Listgrous, one
    ''' top-level rule named "greeting" with one word transition per item. The first grammar is used
    ''' only to compile the rules into gData. A second grammar then loads those bytes and activates
    ''' the rule. An empty list asks the user to pick a course instead.
    ''' </summary>
    Private Sub heighrecone()
        Dim i As Integer = 0
        If Listgrous.Items.Count > 0 Then

            Try
                ' Blocks the UI thread for one second before the grammar is built.
                System.Threading.Thread.Sleep(1000)

                grammar2 = RC.CreateGrammar(0)
                gRules = grammar2.Rules
                gRule = gRules.Add("greeting", SpeechLib.SpeechRuleAttributes.SRATopLevel, 1)
                state = gRule.InitialState

                For i = 0 To Listgrous.Items.Count - 1
                    ' A Nothing destination makes each phrase go straight from the initial state
                    ' to the rule's end, so each whole item is one alternative.
                    state.AddWordTransition(Nothing, Listgrous.Items(i).ToString, " ", SpeechLib.SpeechGrammarWordType.SGLexical, "", 0)

                Next
                gData = grammar2.Rules.CommitAndSave(buffer)
                grammar2 = RC.CreateGrammar(0)
                grammar2.CmdLoadFromMemory(gData)
                grammar2.CmdSetRuleState("greeting", SpeechLib.SpeechRuleState.SGDSActive)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            MsgBox("请选择相应课程")
        End If
    End Sub

#End Region


End Class
