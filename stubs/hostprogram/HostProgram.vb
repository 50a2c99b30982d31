' Stand-in for the host programs lorvorio starts and that are not to be had here: SAPI's profile
' manager (SpProfileMgr.exe, started by 备份用户数据) and the updater (update.exe, started when an
' update check found a newer version). The build places it beside lorvorio.exe under both names;
' it writes which program it stands for and the arguments it was given.
Module HostProgram
    Sub Main(ByVal args As String())
        Console.WriteLine(IO.Path.GetFileName(Reflection.Assembly.GetEntryAssembly().Location) & " (stand-in) " & String.Join(" ", args))
    End Sub
End Module
