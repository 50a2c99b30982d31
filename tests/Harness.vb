Imports System.Collections.Concurrent
Imports System.Threading
Imports MySqlConnector

' Runs the program in this process as its users run it: the splash form that the program makes its
' main form, the speech stand-in's standard input and output, message boxes read and closed, and
' the lesson rows of lessons.sql in the MariaDB stand-in.
<SetUpFixture>
Public Class Harness
    Public Shared ReadOnly Messages As New List(Of String)
    Private Shared ReadOnly Speech As New IO.StringWriter()
    Private Shared ReadOnly Heard As New Utterances()
    Private Shared _closer As System.Windows.Forms.Timer

    <OneTimeSetUp>
    Public Sub Start()
        Console.SetIn(Heard)
        Console.SetOut(Speech)
        Sql(IO.File.ReadAllText(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "lessons.sql")))
        IO.Directory.CreateDirectory(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "movies"))
        _closer = New System.Windows.Forms.Timer() With {.Interval = 50}
        AddHandler _closer.Tick, AddressOf CloseMessageBoxes
        _closer.Start()
        Splash.Show()
        Pump()
    End Sub

    <OneTimeTearDown>
    Public Sub [Stop]()
        _closer.Stop()
    End Sub

    Public Shared ReadOnly Property Splash As lorvorio.SplashScreen1
        Get
            Return lorvorio.My.MyProject.Forms.SplashScreen1
        End Get
    End Property

    ' The main form, once the splash form has connected to the first server of server.dat.
    Public Shared ReadOnly Property Main As lorvorio.VIKImain
        Get
            If Not lorvorio.My.MyProject.Forms.VIKImain.Visible Then
                Splash.serverip.SelectedIndex = 0
                Splash.Button2.PerformClick()
                Pump()
            End If
            Return lorvorio.My.MyProject.Forms.VIKImain
        End Get
    End Property

    ' Logs in on the settings tab's login panel.
    Public Shared Sub Login(ByVal name As String, ByVal password As String)
        Main.TabControl1.SelectedIndex = 6
        Main.UsernameTextBox.Text = name
        Main.PasswordTextBox.Text = password
        Raise(Main.OK, "OnClick", EventArgs.Empty)
    End Sub

    ' Chooses the speech engine again, which makes a new recognition context with no grammar.
    Public Shared Sub NewContext()
        Raise(Main.SREngines, "OnSelectedIndexChanged", EventArgs.Empty)
    End Sub

    Public Shared Function Times(ByVal table As String, ByVal id As Integer) As Integer
        Return CInt(Sql("select times from " & table & " where id=?", id))
    End Function

    ' Whether the player's position moves on.
    Public Shared Function Playing(ByVal player As AxWMPLib.AxWindowsMediaPlayer) As Boolean
        Dim position As Double = player.Ctlcontrols.currentPosition
        Pump(50)
        Return player.Ctlcontrols.currentPosition > position
    End Function

    ' Lets the form handle what is waiting (speech events, timers, message boxes).
    Public Shared Sub Pump(Optional ByVal milliseconds As Integer = 300)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Date.Now < until
    End Sub

    ' One utterance into the speech stand-in's audio input.
    Public Shared Sub Say(ByVal line As String)
        Heard.Add(line)
        Pump()
    End Sub

    ' What the program said since the last call, one line a sentence.
    Public Shared Function Spoken() As String
        Dim text As String = Speech.ToString()
        Speech.GetStringBuilder().Clear()
        Return text
    End Function

    Public Shared Function TakeMessages() As String
        Dim text As String = String.Join(vbLf, Messages)
        Messages.Clear()
        Return text
    End Function

    Public Shared Function Sql(ByVal text As String, ParamArray values As Object()) As Object
        Using cn As New MySqlConnection("Server=127.0.0.1;User ID=speechasr;Password=<password>;Database=sqlspeechasr")
            cn.Open()
            Using cmd As New MySqlCommand(text, cn)
                For Each v As Object In values
                    cmd.Parameters.Add(New MySqlParameter() With {.Value = v})
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' Raises a control's protected event method, as a click on it does.
    Public Shared Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {e})
        Pump()
    End Sub

    Public Shared Sub Click(ByVal target As Control)
        Raise(target, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
    End Sub

    Public Shared Sub ClickLink(ByVal link As LinkLabel)
        Raise(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
    End Sub

    Public Shared Sub ChooseItem(ByVal list As ListView, ByVal text As String)
        list.FocusedItem = list.FindItemWithText(text)
        Click(list)
    End Sub

    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function dup(ByVal fd As Integer) As Integer
    End Function

    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function dup2(ByVal oldfd As Integer, ByVal newfd As Integer) As Integer
    End Function

    ' What the programs started by action write to standard output (file descriptor 1, which they
    ' inherit), once it holds expected or ten seconds have passed.
    Public Shared Function ChildOutput(ByVal action As Action, ByVal expected As String) As String
        Dim file As String = IO.Path.GetTempFileName()
        Using fs As New IO.FileStream(file, IO.FileMode.Create)
            Dim saved As Integer = dup(1)
            dup2(CInt(fs.SafeFileHandle.DangerousGetHandle()), 1)
            Try
                action()
            Finally
                dup2(saved, 1)
            End Try
        End Using
        Dim until As Date = Date.Now.AddSeconds(10)
        Do While Not IO.File.ReadAllText(file).Contains(expected) AndAlso Date.Now < until
            Pump(100)
        Loop
        Return IO.File.ReadAllText(file)
    End Function

    Private Shared Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)))
                f.Close()
            End If
        Next
    End Sub

    Private Class Utterances
        Inherits IO.TextReader
        Private ReadOnly _lines As New BlockingCollection(Of String)

        Public Sub Add(ByVal line As String)
            _lines.Add(line)
        End Sub

        Public Overrides Function ReadLine() As String
            Return _lines.Take()
        End Function
    End Class
End Class
