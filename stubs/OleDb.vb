' Stand-in for the Jet OLE DB provider (System.Data.OleDb with "Provider=Microsoft.Jet.OLEDB.4.0").
' That provider is Windows-only, and Mono's own System.Data.OleDb needs libgda, which Debian lacks.
' This file replaces the OleDb classes that jdic calls, with only the members it calls, and hands
' the work to SQLite through Mono.Data.Sqlite: the .mdb files beside jdic.exe are SQLite databases.
' The Jet SQL in the program is run as written, after three rewrites outside string literals:
' & joins strings (||), Left(s, n) is substr(s, 1, n), chr(n) is char(n). The password in the
' connection string is not checked (SQLite has none).
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend Inner As SqliteConnection
        Private ReadOnly Path As String

        Public Sub New(ByVal connectionString As String)
            For Each part As String In connectionString.Split(";"c)
                Dim pair() As String = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso pair(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    Path = pair(1).Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Like Jet, a missing file is an error: no empty database is created in its place.
        ''' </summary>
        Public Sub Open()
            If Path Is Nothing OrElse Not IO.File.Exists(Path) Then
                Throw New IO.FileNotFoundException("Could not find file '" & Path & "'.", Path)
            End If
            Inner = New SqliteConnection("Data Source=" & Path)
            Inner.Open()
        End Sub

        Public Sub Close()
            If Inner IsNot Nothing Then Inner.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Friend ReadOnly Inner As SqliteCommand
        Public ReadOnly Parameters As OleDbParameterCollection

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            Inner = New SqliteCommand(ToSqlite(sql), connection.Inner)
            Parameters = New OleDbParameterCollection(Inner)
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Inner.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

        Private Shared Function ToSqlite(ByVal sql As String) As String
            ' Split on quotes, the even pieces lie outside string literals ('' inside one gives an
            ' empty even piece).
            Dim pieces() As String = sql.Split("'"c)
            For n As Integer = 0 To pieces.Length - 1 Step 2
                Dim s As String = pieces(n).Replace("&", "||")
                s = Regex.Replace(s, "\bLeft\s*\(([^,()]*),", "substr($1, 1,", RegexOptions.IgnoreCase)
                pieces(n) = Regex.Replace(s, "\bchr\s*\(", "char(", RegexOptions.IgnoreCase)
            Next
            Return String.Join("'", pieces)
        End Function
    End Class

    ''' <summary>
    ''' OLE DB binds ? marks by position, so the names given are dropped: SQLite then binds the
    ''' values to the ? marks in order.
    ''' </summary>
    Public Class OleDbParameterCollection
        Private ReadOnly Command As SqliteCommand

        Friend Sub New(ByVal command As SqliteCommand)
            Me.Command = command
        End Sub

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Command.Parameters.Add(New SqliteParameter With {.Value = value})
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Inner As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Inner = reader
        End Sub

        Public Function Read() As Boolean
            Return Inner.Read()
        End Function

        Public ReadOnly Property HasRows() As Boolean
            Get
                Return Inner.HasRows
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Inner(name)
            End Get
        End Property

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public ReadOnly SelectCommand As OleDbCommand

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            SelectCommand = New OleDbCommand(sql, connection)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return New SqliteDataAdapter(SelectCommand.Inner).Fill(dataSet)
        End Function

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return New SqliteDataAdapter(SelectCommand.Inner).Fill(dataSet, srcTable)
        End Function
    End Class

End Namespace
