' Replacement for the Jet OLEDB provider, which does not run here: the classes that
' AccessDatabase.vb uses, working on the SQLite file named by the connection string's Data Source.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Friend Database As SqliteConnection

        ''' <summary>
        ''' Like Jet, a missing file is an error rather than a new empty database.
        ''' </summary>
        Public Sub Open()
            Dim file As String = Regex.Match(ConnectionString, "Data Source=([^;]*)").Groups(1).Value
            If Not IO.File.Exists(file) Then
                Throw New IO.FileNotFoundException("Could not find file '" & IO.Path.GetFullPath(file) & "'.", file)
            End If
            Database = New SqliteConnection("Data Source=" & file)
            Database.Open()
        End Sub

        Public Sub Close()
            If Database IsNot Nothing Then
                Database.Close()
                Database = Nothing
            End If
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public Property CommandType As CommandType
        Public Property CommandText As String

        ''' <summary>
        ''' The SQL runs as given, but for Jet's #date# literals, which become quoted text.
        ''' </summary>
        Private Function Prepare() As SqliteCommand
            Dim command As SqliteCommand = Connection.Database.CreateCommand()
            command.CommandText = Regex.Replace(CommandText, "#(\d[\d/:\-. APMapm]*)#", "'$1'")
            Return command
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Prepare().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Prepare().ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly reader As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Me.reader = reader
        End Sub

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        Public Function IsDBNull(ByVal i As Integer) As Boolean
            Return reader.IsDBNull(i)
        End Function

        Public Function GetValue(ByVal i As Integer) As Object
            Return reader.GetValue(i)
        End Function

        Public Sub Close()
            reader.Close()
        End Sub
    End Class

End Namespace
