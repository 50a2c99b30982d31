''' <summary>
''' Holds one public string array that the whole project can reach.
''' </summary>
Module srt

''' <summary>
''' Declared without bounds, so it is Nothing until assigned or ReDim'd.
''' </summary>
Public SRTtitle() As String
End Module
