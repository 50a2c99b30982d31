' Stand-in for System.Data.OleDb, which Mono does not implement ("OleDb is not implemented").
' It holds only the members the program calls and hands everything on to MySqlConnector, so
' MariaDB stands for the SQL Server named in ConnStr (see README).
Imports MySqlConnector
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Inner As MySqlConnection

        ' Data Source, User ID, Password, Initial Catalog and timeout become MySqlConnector's
        ' keys; Provider and any other OLE DB key are left out.
        Public Sub New(ByVal connectionString As String)
            Dim given As New Common.DbConnectionStringBuilder()
            given.ConnectionString = connectionString
            Dim b As New MySqlConnectionStringBuilder()
            For Each key As String In given.Keys
                Select Case key.ToLowerInvariant()
                    Case "data source" : b.Server = CStr(given(key))
                    Case "user id" : b.UserID = CStr(given(key))
                    Case "password" : b.Password = CStr(given(key))
                    Case "initial catalog" : b.Database = CStr(given(key))
                    Case "timeout", "connect timeout" : b.ConnectionTimeout = CUInt(given(key))
                End Select
            Next
            Inner = New MySqlConnection(b.ConnectionString)
        End Sub

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Inner As MySqlParameterCollection

        Friend Sub New(ByVal inner As MySqlParameterCollection)
            Me.Inner = inner
        End Sub

        ' OLE DB binds by position, as MySqlConnector does for ? markers; the name is not used.
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Inner.Add(New MySqlParameter() With {.Value = value})
        End Sub
    End Class

    Public Class OleDbCommand
        Friend ReadOnly Inner As MySqlCommand
        Private ReadOnly _parameters As OleDbParameterCollection

        ' A number followed at once by a word, as in "set times=6where ID=3": SQL Server ends the
        ' number where its digits end, MariaDB does not. Quoted strings are passed over.
        Private Shared ReadOnly NumberThenWord As New Regex("('[^']*')|\b(\d+)(?=[A-Za-z_])")

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Dim sql As String = NumberThenWord.Replace(commandText, Function(m) If(m.Groups(1).Success, m.Value, m.Value & " "))
            Inner = New MySqlCommand(sql, connection.Inner)
            _parameters = New OleDbParameterCollection(Inner.Parameters)
        End Sub

        Public ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Inner.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return Inner.ExecuteScalar()
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly _inner As MySqlDataReader

        Friend Sub New(ByVal inner As MySqlDataReader)
            _inner = inner
        End Sub

        Public Function Read() As Boolean
            Return _inner.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return _inner(name)
            End Get
        End Property

        Public Sub Close()
            _inner.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly _selectCommand As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            _selectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public ReadOnly Property SelectCommand() As OleDbCommand
            Get
                Return _selectCommand
            End Get
        End Property

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return New MySqlDataAdapter(_selectCommand.Inner).Fill(dataSet, srcTable)
        End Function
    End Class

End Namespace
