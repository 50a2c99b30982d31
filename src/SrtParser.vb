Module SrtParser
    Public SRTtitle() As String
    Public Function SRTFileAnalysis(ByVal SrtFileName As String) As Integer
        Dim readline As String
        Dim isread As Boolean
        Dim anumber As Integer
        Dim p1, p2, i1, i2, i3 As Integer
        Dim srt As String
        Dim FileSoundName As String
        Dim resultas As Integer
        Dim i As Integer
        FileSoundName = ""

        readline = ""
        srt = ""
        Dim stagimsg(2) As String
        On Error Resume Next
        If Dir(SrtFileName) = "" Then
            SRTFileAnalysis = 0
            Exit Function
        End If
        resultas = FreeFile()
        ' Open the file.
        i = 1
        FileOpen(resultas, SrtFileName, OpenMode.Input, OpenAccess.Default, OpenShare.LockRead)

        ' Read the file until the end of the file.
        Do Until (EOF(resultas))
            readline = LineInput(resultas)
            If IsNumeric(readline) Then
                i = i + 1
            End If
        Loop
        FileClose(resultas)
        SRTFileAnalysis = i - 1
        ReDim SRTtitle(0 To i - 1)
        resultas = FreeFile()
        ' Open the file.
        i = 1
        isread = False
        FileOpen(resultas, SrtFileName, OpenMode.Input, OpenAccess.Default, OpenShare.LockRead)
        ' Read the file until the end of the file.
        Do Until (EOF(resultas))
            ' Read the next line.
            readline = LineInput(resultas)
            readline = Trim(readline)
            If isread = True Then
                If IsNumeric(readline) = False Then
                    If Len(readline) <> 0 Then
                        srt = srt & readline & "-CRLF-"
                    End If
                Else

                    isread = False
                    If Len(srt) = 0 Then
                        srt = Space(10)
                    End If
                    SRTtitle(i) = stagimsg(1) & "^" & stagimsg(2) & "^" & srt
                    SRTtitle(i) = Replace(Trim(Left(SRTtitle(i), Len(SRTtitle(i)) - 6)), "-CRLF-", " ")
                    VIKImain.Listgrous.Items.Add(Split(SRTtitle(i), "^")(2))

                    srt = ""
                    i = i + 1

                End If

            End If
            anumber = InStr(1, readline, "-->")
            If anumber > 0 Then
                stagimsg(1) = Trim(Left(readline, anumber - 1))
                p1 = InStr(1, stagimsg(1), ":")
                p2 = InStr(p1 + 1, stagimsg(1), ":")
                i1 = CInt(Left(stagimsg(1), p1 - 1)) * 3600000
                i2 = CInt(Mid(stagimsg(1), p1 + 1, p2 - p1 - 1)) * 60000
                i3 = CInt(Mid(stagimsg(1), p2 + 1, Len(stagimsg(1)) - p2))
                stagimsg(1) = CStr(i1 + i2 + i3)


                stagimsg(2) = Trim(Right(readline, Len(readline) - anumber - 3))
                p1 = InStr(1, stagimsg(2), ":")
                p2 = InStr(p1 + 1, stagimsg(2), ":")
                i1 = CInt(Left(stagimsg(2), p1 - 1)) * 3600000
                i2 = CInt(Mid(stagimsg(2), p1 + 1, p2 - p1 - 1)) * 60000
                i3 = CInt(Mid(stagimsg(2), p2 + 1, Len(stagimsg(2)) - p2))
                stagimsg(2) = CStr(i1 + i2 + i3)
                isread = True

            End If
            Application.DoEvents()

        Loop
        SRTtitle(i) = stagimsg(1) & "^" & stagimsg(2) & "^" & srt
        SRTtitle(i) = Replace(Trim(Left(SRTtitle(i), Len(SRTtitle(i)) - 6)), "-CRLF-", " ")
        VIKImain.Listgrous.Items.Add(Split(SRTtitle(i), "^")(2))

        FileClose(resultas)
        Return SRTFileAnalysis
    End Function

End Module
