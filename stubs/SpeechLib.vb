' Stand-in for SpeechLib, the SAPI 5 speech engine (not to be had here). It keeps the library's
' type names, with only the members the program uses. Speech output is standard output: SpVoice
' writes each text as one line between its StartStream and EndStream events. Audio input is
' standard input: each line read is one utterance, which the newest recognition context hears.
Imports System.Collections.Generic
Imports System.Threading

Namespace Global.SpeechLib

    Public Enum SpeechVoiceSpeakFlags
        SVSFDefault = 0
        SVSFlagsAsync = 1
    End Enum

    Public Enum SpeechRuleState
        SGDSInactive = 0
        SGDSActive = 1
    End Enum

    Public Enum SpeechRecoContextState
        SRCS_Disabled = 0
        SRCS_Enabled = 1
    End Enum

    Public Enum SpeechRuleAttributes
        SRATopLevel = 1
    End Enum

    Public Enum SpeechGrammarWordType
        SGDisplay = 0
        SGLexical = 1
    End Enum

    Public Enum SpeechRecognitionType
        SRTStandard = 0
    End Enum

    Public Class ISpeechObjectToken
        Private ReadOnly _id As String
        Private ReadOnly _description As String

        Friend Sub New(ByVal id As String, ByVal description As String)
            _id = id
            _description = description
        End Sub

        Public ReadOnly Property Id() As String
            Get
                Return _id
            End Get
        End Property

        Public Function GetDescription(Optional ByVal Locale As Integer = 0) As String
            Return _description
        End Function
    End Class

    Public Class ISpeechObjectTokenCategory
        Private _id As String = ""

        Public Sub SetId(ByVal Id As String, Optional ByVal CreateIfNotExist As Boolean = False)
            _id = Id
        End Sub

        ' The one audio input is standard input.
        Public Function EnumerateTokens(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As List(Of ISpeechObjectToken)
            Dim tokens As New List(Of ISpeechObjectToken)
            ' Only a category id ending in AudioInput yields a token, one fixed entry; the real
            ' category enumerates its registered tokens and honours the attribute filters.
            If _id.EndsWith("AudioInput") Then tokens.Add(New ISpeechObjectToken(_id & "\TokenEnums\StandardInput", "Standard input"))
            Return tokens
        End Function
    End Class

    Public Class SpObjectTokenCategory
        Inherits ISpeechObjectTokenCategory
    End Class

    Public Class ISpeechRecognizer
        Private Shared ReadOnly Recognizers As New List(Of ISpeechObjectToken) From {
            New ISpeechObjectToken("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Speech\Recognizers\Tokens\StandIn-1033", "Stand-in recognizer (English, 1033)")}

        Public Property AudioInput As ISpeechObjectToken
        Public Property Recognizer As ISpeechObjectToken = Recognizers(0)

        Public Function GetRecognizers(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As List(Of ISpeechObjectToken)
            Return New List(Of ISpeechObjectToken)(Recognizers)
        End Function

        Public Function CreateRecoContext() As SpInProcRecoContext
            Return New SpInProcRecoContext(Me)
        End Function

        ' The engine's dialogs are not rebuilt: the stand-in writes what would be shown.
        Public Sub DisplayUI(ByVal hWndParent As Integer, ByVal Title As String, ByVal TypeOfUI As String, Optional ByVal ExtraData As Object = Nothing)
            ' Writes a line to standard output where SAPI would show the engine's dialog.
            Console.WriteLine("DisplayUI " & Title & " " & TypeOfUI & " " & CStr(ExtraData))
        End Sub
    End Class

    Public Class SpInprocRecognizer
        Inherits ISpeechRecognizer
    End Class

    Public Class ISpeechGrammarRuleState
        Friend ReadOnly Phrases As New List(Of String)

        ' A transition to Nothing ends the rule, so Words is one whole phrase.
        Public Sub AddWordTransition(ByVal DestState As ISpeechGrammarRuleState, ByVal Words As String, Optional ByVal Separators As String = " ", Optional ByVal Type As SpeechGrammarWordType = SpeechGrammarWordType.SGLexical, Optional ByVal PropertyName As String = "", Optional ByVal PropertyId As Integer = 0)
            ' DestState is ignored, so every transition here ends the rule; SAPI would chain the
            ' words to DestState, allowing multi-step rules.
            Dim parts As String() = Words.Split(Separators.ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
            Phrases.Add(String.Join(" ", parts))
        End Sub
    End Class

    Public Class ISpeechGrammarRule
        Friend ReadOnly Name As String
        Private ReadOnly _initialState As New ISpeechGrammarRuleState()

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property InitialState() As ISpeechGrammarRuleState
            Get
                Return _initialState
            End Get
        End Property
    End Class

    Public Class ISpeechGrammarRules
        Private ReadOnly _rules As New List(Of ISpeechGrammarRule)

        Public Function Add(ByVal RuleName As String, ByVal Attributes As SpeechRuleAttributes, Optional ByVal RuleId As Integer = 0) As ISpeechGrammarRule
            Dim rule As New ISpeechGrammarRule(RuleName)
            _rules.Add(rule)
            Return rule
        End Function

        ' The saved grammar is each rule's name with its phrases.
        Public Function CommitAndSave(ByRef ErrorText As String) As Object
            Dim saved As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
            For Each rule As ISpeechGrammarRule In _rules
                saved(rule.Name) = New List(Of String)(rule.InitialState.Phrases)
            Next
            ErrorText = ""
            ' Returns this dictionary, which only CmdLoadFromMemory here understands, where SAPI
            ' returns the compiled grammar as a byte array.
            Return saved
        End Function
    End Class

    Public Class ISpeechRecoGrammar
        Private ReadOnly _rules As New ISpeechGrammarRules()
        Private _loaded As New Dictionary(Of String, List(Of String))
        Private ReadOnly _active As New List(Of String)
        Private _dictation As Boolean

        Public ReadOnly Property Rules() As ISpeechGrammarRules
            Get
                Return _rules
            End Get
        End Property

        Public Sub CmdLoadFromMemory(ByVal GrammarData As Object, Optional ByVal LoadOption As Integer = 0)
            _loaded = CType(GrammarData, Dictionary(Of String, List(Of String)))
            _active.Clear()
        End Sub

        Public Sub CmdSetRuleState(ByVal Name As String, ByVal State As SpeechRuleState)
            If Not _loaded.ContainsKey(Name) Then Throw New ArgumentException("No rule named " & Name)
            _active.Remove(Name)
            If State = SpeechRuleState.SGDSActive Then _active.Add(Name)
        End Sub

        Public Sub DictationSetState(ByVal State As SpeechRuleState)
            _dictation = (State = SpeechRuleState.SGDSActive)
        End Sub

        ' Dictation takes any line; an active rule only a line equal, ignoring case, to a phrase.
        Friend Function Accepts(ByVal line As String) As Boolean
            If _dictation Then Return True
            For Each name As String In _active
                For Each phrase As String In _loaded(name)
                    If String.Equals(phrase, line, StringComparison.OrdinalIgnoreCase) Then Return True
                Next
            Next
            Return False
        End Function
    End Class

    Public Class ISpeechPhraseInfo
        Private ReadOnly _text As String

        Friend Sub New(ByVal text As String)
            _text = text
        End Sub

        Public Function GetText(Optional ByVal StartElement As Integer = 0, Optional ByVal Elements As Integer = -1, Optional ByVal UseReplacements As Boolean = True) As String
            ' StartElement, Elements and UseReplacements are ignored: the whole line comes back,
            ' where SAPI returns only the chosen range of elements.
            Return _text
        End Function
    End Class

    Public Class ISpeechRecoResult
        Private ReadOnly _phraseInfo As ISpeechPhraseInfo

        Friend Sub New(ByVal text As String)
            _phraseInfo = New ISpeechPhraseInfo(text)
        End Sub

        Public ReadOnly Property PhraseInfo() As ISpeechPhraseInfo
            Get
                Return _phraseInfo
            End Get
        End Property
    End Class

    Public Class SpInProcRecoContext
        Public Event SoundStart(ByVal StreamNumber As Integer, ByVal StreamPosition As Object)
        Public Event Hypothesis(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal Result As ISpeechRecoResult)
        Public Event Recognition(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal RecognitionType As SpeechRecognitionType, ByVal Result As ISpeechRecoResult)

        Private Shared _newest As SpInProcRecoContext
        Private Shared _listener As Thread
        Private ReadOnly _recognizer As ISpeechRecognizer
        Private ReadOnly _thread As SynchronizationContext
        Private ReadOnly _grammars As New List(Of ISpeechRecoGrammar)
        Private _stream As Integer

        Public Property State As SpeechRecoContextState = SpeechRecoContextState.SRCS_Enabled
        ''' <summary>
        ''' EventInterests is stored but never read, so all three events fire whatever it holds,
        ''' unlike SAPI, which filters events by it.
        ''' </summary>
        Public Property EventInterests As Integer

        Public Sub New()
            Me.New(New SpInprocRecognizer())
        End Sub

        Friend Sub New(ByVal recognizer As ISpeechRecognizer)
            _recognizer = recognizer
            _thread = If(SynchronizationContext.Current, New SynchronizationContext())
            _newest = Me
            If _listener Is Nothing Then
                _listener = New Thread(AddressOf Listen) With {.IsBackground = True}
                _listener.Start()
            End If
        End Sub

        Public ReadOnly Property Recognizer() As ISpeechRecognizer
            Get
                Return _recognizer
            End Get
        End Property

        Public Function CreateGrammar(Optional ByVal GrammarId As Object = 0) As ISpeechRecoGrammar
            Dim grammar As New ISpeechRecoGrammar()
            _grammars.Add(grammar)
            Return grammar
        End Function

        Private Shared Sub Listen()
            Do
                Dim line As String = Console.In.ReadLine()
                If line Is Nothing Then Exit Do
                Dim context As SpInProcRecoContext = _newest
                context._thread.Post(AddressOf context.Hear, line.Trim())
            Loop
        End Sub

        Private Sub Hear(ByVal utterance As Object)
            Dim line As String = CStr(utterance)
            If State <> SpeechRecoContextState.SRCS_Enabled OrElse Not _grammars.Exists(Function(g) g.Accepts(line)) Then Exit Sub
            _stream += 1
            RaiseEvent SoundStart(_stream, 0)
            ' One Hypothesis carrying the whole line, with stream position 0, where SAPI may raise
            ' several partial hypotheses while audio arrives.
            RaiseEvent Hypothesis(_stream, 0, New ISpeechRecoResult(line))
            RaiseEvent Recognition(_stream, 0, SpeechRecognitionType.SRTStandard, New ISpeechRecoResult(line))
        End Sub
    End Class

    Public Class SpVoice
        Public Event StartStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object)
        Public Event EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object)

        Private Shared ReadOnly Voices As New List(Of ISpeechObjectToken) From {
            New ISpeechObjectToken("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Speech\Voices\Tokens\StandIn", "Stand-in voice (standard output)")}
        Private Shared ReadOnly Outputs As New List(Of ISpeechObjectToken) From {
            New ISpeechObjectToken("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Speech\AudioOutput\TokenEnums\StandardOutput", "Standard output")}
        Private _stream As Integer

        Public Property Voice As ISpeechObjectToken = Voices(0)
        Public Property AudioOutput As ISpeechObjectToken = Outputs(0)
        Public Property Rate As Integer
        Public Property Volume As Integer = 100

        Public Function GetVoices(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As List(Of ISpeechObjectToken)
            Return New List(Of ISpeechObjectToken)(Voices)
        End Function

        Public Function GetAudioOutputs(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As List(Of ISpeechObjectToken)
            Return New List(Of ISpeechObjectToken)(Outputs)
        End Function

        Public Function Speak(ByVal Text As String, Optional ByVal Flags As SpeechVoiceSpeakFlags = SpeechVoiceSpeakFlags.SVSFDefault) As Integer
            _stream += 1
            RaiseEvent StartStream(_stream, 0)
            ' Flags, Rate and Volume are ignored: speaking is synchronous and both events fire
            ' before Speak returns, even with SVSFlagsAsync, which in SAPI returns at once.
            Console.WriteLine(Text)
            RaiseEvent EndStream(_stream, 0)
            Return _stream
        End Function
    End Class

End Namespace
