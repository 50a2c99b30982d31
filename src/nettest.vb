Imports System.Data.OleDb

Module nettest
    ''' <summary>
    ''' Host that nettests pings; set it before calling nettests.
    ''' </summary>
    Public serverid As String = ""
    Public ConnStr As String = ""

    Public Structure information
        Public mcardID As String
        Public mexperience As Integer
        Public logntimes As Integer
    End Structure

    Public Declare Function ReleaseCapture Lib "user32" () As Boolean
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ' True when the chosen server answers a ping.
    Public Function nettests() As Boolean
        Try
            ' An exception from Ping, such as an unresolvable name, is swallowed and ends in the
            ' same message and False as no reply.
            If My.Computer.Network.Ping(serverid) Then Return True
        Catch ex As Exception
        End Try
        MsgBox("服务器 " & serverid & " 没有响应")
        Return False
    End Function

    ' True when a connection on ConnStr opens.
    Public Function ShowOleDbException() As Boolean
        Dim cn As New OleDbConnection(ConnStr)
        Try
            ' Opens and at once closes, only to test ConnStr; any failure shows its message and
            ' returns False instead of throwing.
            cn.Open()
            cn.Close()
            Return True
        Catch ex As Exception
            cn.Close()
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ' The MD5 of s as lower-case hex.
    Public Function getMD5Hash(ByVal s As String) As String
        Dim hash As Byte() = System.Security.Cryptography.MD5.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes(s))
        Dim sb As New System.Text.StringBuilder()
        For Each b As Byte In hash
            ' 'x2' pads each byte to two lower-case hex digits, so 10 gives '0a' and the 16-byte
            ' digest gives 32 characters.
            sb.Append(b.ToString("x2"))
        Next
        Return sb.ToString()
    End Function
End Module
