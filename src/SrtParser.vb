''' <summary>
''' Parses an SRT subtitle file in two passes, first counting numeric index lines to size the shared
''' SRTtitle array, then turning each cue into a "startMs^endMs^text" entry. Each cue's text is also
''' added to VIKImain.Listgrous as it is parsed. The count is returned, or 0 when the file does not
''' exist.
''' </summary>
Module SrtParser
    ''' <summary>
    ''' Filled from index 1; index 0 is never written.
    ''' </summary>
    Public SRTtitle() As String
    Public Function SRTFileAnalysis(ByVal SrtFileName As String) As Integer
        Dim readline As String
        Dim isread As Boolean
        Dim arrow As Integer
        Dim p1, p2, i1, i2, i3 As Integer
        Dim srt As String
        Dim filenum As Integer
        Dim i As Integer

        readline = ""
        srt = ""
        Dim stamps(2) As String
        ' Any failing conversion or index from here on is skipped, and execution continues with
        ' the next statement.
        On Error Resume Next
        If Dir(SrtFileName) = "" Then
            SRTFileAnalysis = 0
            Exit Function
        End If
        filenum = FreeFile()
        ' Open the file.
        i = 1
        FileOpen(filenum, SrtFileName, OpenMode.Input, OpenAccess.Default, OpenShare.LockRead)

        ' Read the file until the end of the file.
        Do Until (EOF(filenum))
            readline = LineInput(filenum)
            If IsNumeric(readline) Then
                i = i + 1
            End If
        Loop
        FileClose(filenum)
        ' i starts at 1, so three numeric lines leave i at 4, returning 3 and sizing SRTtitle as 0
        ' to 3.
        SRTFileAnalysis = i - 1
        ReDim SRTtitle(0 To i - 1)
        filenum = FreeFile()
        ' Open the file.
        i = 1
        isread = False
        FileOpen(filenum, SrtFileName, OpenMode.Input, OpenAccess.Default, OpenShare.LockRead)
        ' Read the file until the end of the file.
        Do Until (EOF(filenum))
            ' Read the next line.
            readline = LineInput(filenum)
            readline = Trim(readline)
            ' After a timestamp line, non-blank text lines are joined with a "-CRLF-" marker until
            ' the next numeric line closes the cue.
            If isread = True Then
                If IsNumeric(readline) = False Then
                    If Len(readline) <> 0 Then
                        srt = srt & readline & "-CRLF-"
                    End If
                Else

                    isread = False
                    If Len(srt) = 0 Then
                        ' Ten spaces give the six-character trim below something to remove without
                        ' cutting into the timestamps.
                        srt = Space(10)
                    End If
                    SRTtitle(i) = stamps(1) & "^" & stamps(2) & "^" & srt
                    ' Drops the trailing six-character "-CRLF-" and turns the others into spaces:
                    ' "1000^2500^Hello-CRLF-World-CRLF-" becomes "1000^2500^Hello World".
                    SRTtitle(i) = Replace(Trim(Left(SRTtitle(i), Len(SRTtitle(i)) - 6)), "-CRLF-", " ")
                    VIKImain.Listgrous.Items.Add(Split(SRTtitle(i), "^")(2))

                    srt = ""
                    i = i + 1

                End If

            End If
            arrow = InStr(1, readline, "-->")
            If arrow > 0 Then
                stamps(1) = Trim(Left(readline, arrow - 1))
                p1 = InStr(1, stamps(1), ":")
                p2 = InStr(p1 + 1, stamps(1), ":")
                ' Each stamp becomes hours*3600000 plus minutes*60000 plus the integer CInt makes
                ' of the text after the second colon.
                i1 = CInt(Left(stamps(1), p1 - 1)) * 3600000
                i2 = CInt(Mid(stamps(1), p1 + 1, p2 - p1 - 1)) * 60000
                i3 = CInt(Mid(stamps(1), p2 + 1, Len(stamps(1)) - p2))
                stamps(1) = CStr(i1 + i2 + i3)


                ' Takes the part after the arrow, skipping the arrow and the one character that
                ' follows it.
                stamps(2) = Trim(Right(readline, Len(readline) - arrow - 3))
                p1 = InStr(1, stamps(2), ":")
                p2 = InStr(p1 + 1, stamps(2), ":")
                i1 = CInt(Left(stamps(2), p1 - 1)) * 3600000
                i2 = CInt(Mid(stamps(2), p1 + 1, p2 - p1 - 1)) * 60000
                i3 = CInt(Mid(stamps(2), p2 + 1, Len(stamps(2)) - p2))
                stamps(2) = CStr(i1 + i2 + i3)
                isread = True

            End If
            ' Lets the form keep processing messages while a long file is read.
            Application.DoEvents()

        Loop
        ' The last cue has no following index line to close it, so it is stored here after the
        ' loop.
        SRTtitle(i) = stamps(1) & "^" & stamps(2) & "^" & srt
        SRTtitle(i) = Replace(Trim(Left(SRTtitle(i), Len(SRTtitle(i)) - 6)), "-CRLF-", " ")
        VIKImain.Listgrous.Items.Add(Split(SRTtitle(i), "^")(2))

        FileClose(filenum)
        Return SRTFileAnalysis
    End Function

End Module
