''' <summary>
''' Startup form that loads a list of database servers from server.dat beside the executable, builds
''' an OLE DB connection string for whichever one is selected, and hands control to VIKImain once
''' nettest reports a working connection. Choosing a server updates nettest's shared serverid and
''' ConnStr, and the connect routine runs the test that relies on them. A link label also drives an
''' update check: its text decides whether a click starts downloading update.txt, does nothing, or
''' exits and launches update.exe. The download-completed handler rewrites that text after comparing
''' the first downloaded line with the running version.
''' </summary>
Public NotInheritable Class SplashScreen1

    ' The SplashScreen class is used as the splash screen for the application.
    ' It displays the application title, the current version number and the copyright
    ' information on the splash screen.
    '
    ' The Application Title, Version and Copyright information can be viewed and modified
    ' using the Application tab on the Project Properties dialog.

    Private WithEvents down As New Net.WebClient
    ''' <summary>
    ''' Major.Minor of the running assembly as a number (version 2.5 gives 2.5), set just before the
    ''' download starts and compared with the downloaded version when it completes.
    ''' </summary>
    Dim theversion As Double
    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim filename As String = My.Application.Info.DirectoryPath & "\server.dat"
        Dim aline As String
        ' File number 1 is fixed here; each line of server.dat becomes one entry in the server
        ' list.
        FileOpen(1, filename, OpenMode.Input, OpenAccess.Default)
        While (Not EOF(1))
            aline = LineInput(1)
            serverip.Items.Add(aline)
        End While
        FileClose(1)
        ' Setting the index raises serverip_SelectedIndexChanged, so the first server already
        ' fills nettest's connection string before any button is pressed; an empty file leaves it
        ' unset.
        If serverip.Items.Count > 0 Then serverip.SelectedIndex = 0

        ' Set up the dialog text at runtime according to the application's assembly information and version number.
        If My.Application.Info.Title <> "" Then

            ApplicationTitle.Text = My.Application.Info.Title

        Else

            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)

        End If

        ' Format the version information using the text set into the Version control at design time as the
        '  formatting string.  This allows for effective localization if desired.
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        ' Copyright info
        Copyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub serverip_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles serverip.SelectedIndexChanged
        nettest.serverid = CType(serverip.SelectedItem, String)
        ' The selected entry becomes the Data Source, and the 15-second timeout bounds how long
        ' the test in connetion can wait.
        nettest.ConnStr = "Provider=SQLOLEDB.1;Password=<password>;User ID=speechasr;Initial Catalog=sqlspeechasr;Data Source=" & nettest.serverid & ";timeout=15"
    End Sub
    ''' <summary>
    ''' Locks the buttons and server list while testing; AndAlso means ShowOleDbException runs only
    ''' after nettests succeeds, and both must return True to hide this form and open VIKImain.
    ''' </summary>
    Private Sub connetion()
        Button1.Enabled = False
        Button2.Enabled = False
        serverip.Enabled = False
        Version.Text = "服务器连接中..."
        If nettest.nettests() AndAlso nettest.ShowOleDbException() Then
            Version.Text = "服务器连接成功"
            Me.Visible = False
            Try
                VIKImain.Show()
            Catch ex As Exception
                MsgBox("服务器连接失败")
            End Try
        Else
            ' On failure the buttons and server list are unlocked again so another server can be
            ' picked and tried.
            Version.Text = "服务器连接失败"
            Button1.Visible = True
            Button2.Visible = True
            Button1.Enabled = True
            Button2.Enabled = True
            serverip.Enabled = True
        End If

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only reveals the server list; Button2 is what starts the connection attempt.
        serverip.Visible = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        connetion()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Application.Exit()
    End Sub

    Private Sub SplashScreen1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        nettest.ReleaseCapture()
        ' Mouse capture is released before the message is sent to this form's own handle.
        nettest.SendMessage(Me.Handle, &H112, &HF012, 0)
    End Sub

    Private Sub Version_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Version.Click

    End Sub

    Private Sub down_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles down.DownloadFileCompleted
        Try
            ' Rethrowing a download error sends it to the catch below, where its message is shown.
            If e.Error IsNot Nothing Then Throw e.Error
            Dim aline As String
            Using sr As New System.IO.StreamReader("update.txt")
                Do
                    aline = sr.ReadLine()
                    If aline Is Nothing Then Exit Do
                    ListUpdate.Items.Add(aline)
                Loop Until aline Is Nothing
                sr.Close()
            End Using
            ' The first line is read as the newest version; for example "3.1" against a running
            ' 2.5 sets the prompt text, which the next Linknew click treats as the signal to run
            ' update.exe. An empty file makes Items(0) throw, which is reported by the catch.
            If CDbl(ListUpdate.Items(0)) > theversion Then
                Linknew.Text = "正准备升级到最新系统" & ListUpdate.Items(0).ToString
            Else
                Linknew.Text = "本系统目前已是最新版"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The link text acts as state: the initial text starts the download, the up-to-date text is
    ''' ignored, and any other text exits the application and starts the updater.
    ''' </summary>
    Private Sub Linknew_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Linknew.LinkClicked
        Try
            If Linknew.Text = "升级系统" Then
                theversion = CDbl(My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor)
                Dim uri As New Uri("http://www.lorvorio.com/speech/new/update.txt")
                down.DownloadFileAsync(uri, "update.txt")
            ElseIf Linknew.Text = "本系统目前已是最新版" Then

            Else
                Application.Exit()
                ' Application.Exit returns to this handler, so Shell still runs; passing False
                ' means it does not wait for update.exe.
                Call Shell(My.Application.Info.DirectoryPath & "\update.exe", AppWinStyle.NormalFocus, False)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
