' Stand-in for the System.Data.SQLite provider, whose NuGet build cannot open a connection with a
' password on Linux. It hands the SQL work on to Debian's Mono.Data.Sqlite. SetPassword keeps the
' password, but no cipher is applied: the database file is plain SQLite.
Imports Native = Mono.Data.Sqlite

Namespace Global.System.Data.SQLite

    Public Class SQLiteConnection
        Implements IDisposable
        Friend ReadOnly Inner As New Native.SqliteConnection
        Private Password As String

        Public Property ConnectionString As String
            Get
                Return Inner.ConnectionString
            End Get
            Set(value As String)
                ' The program names its files with Windows paths; Mono's SQLite takes them with "/".
                If IO.Path.DirectorySeparatorChar = "/"c Then value = value.Replace("\", "/")
                Inner.ConnectionString = value
            End Set
        End Property

        Public Sub SetPassword(password As String)
            Me.Password = password
        End Sub

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Function CreateCommand() As SQLiteCommand
            Return New SQLiteCommand(Inner.CreateCommand())
        End Function

        Public Function BeginTransaction() As SQLiteTransaction
            Return New SQLiteTransaction(Inner.BeginTransaction())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Unlike System.Data.SQLite's command, this class does not implement IDisposable, so it cannot
    ''' be used in a Using block.
    ''' </summary>
    Public Class SQLiteCommand
        Friend ReadOnly Inner As Native.SqliteCommand

        Public Sub New()
            Inner = New Native.SqliteCommand()
        End Sub

        Public Sub New(commandText As String, connection As SQLiteConnection)
            Inner = New Native.SqliteCommand(commandText, connection.Inner)
        End Sub

        Friend Sub New(inner As Native.SqliteCommand)
            Me.Inner = inner
        End Sub

        Public Property CommandText As String
            Get
                Return Inner.CommandText
            End Get
            Set(value As String)
                ' An ATTACH names its file with a Windows path too.
                If IO.Path.DirectorySeparatorChar = "/"c Then value = Text.RegularExpressions.Regex.Replace(value, "^(\s*ATTACH\s+')([^']*)", Function(m) m.Groups(1).Value & m.Groups(2).Value.Replace("\", "/"), Text.RegularExpressions.RegexOptions.IgnoreCase)
                Inner.CommandText = value
            End Set
        End Property

        ''' <summary>
        ''' Returns Mono.Data.Sqlite's collection, not a System.Data.SQLite type, so the parameters
        ''' added through it are Mono's SqliteParameter objects.
        ''' </summary>
        Public ReadOnly Property Parameters As Native.SqliteParameterCollection
            Get
                Return Inner.Parameters
            End Get
        End Property

        Public Function CreateParameter() As Native.SqliteParameter
            Return Inner.CreateParameter()
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As SQLiteDataReader
            Return New SQLiteDataReader(Inner.ExecuteReader())
        End Function

        Public Sub Dispose()
            Inner.Dispose()
        End Sub
    End Class

    Public Class SQLiteDataReader
        Private ReadOnly Inner As Native.SqliteDataReader

        Friend Sub New(inner As Native.SqliteDataReader)
            Me.Inner = inner
        End Sub

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return Inner(name)
            End Get
        End Property

        Public ReadOnly Property HasRows As Boolean
            Get
                Return Inner.HasRows
            End Get
        End Property

        Public Function Read() As Boolean
            Return Inner.Read()
        End Function

        Public Function GetString(index As Integer) As String
            Return Inner.GetString(index)
        End Function

        Public Function GetInt32(index As Integer) As Integer
            Return Inner.GetInt32(index)
        End Function

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

    ''' <summary>
    ''' Like the command, this adapter does not implement IDisposable, unlike the library's adapter.
    ''' </summary>
    Public Class SQLiteDataAdapter
        Private ReadOnly Inner As Native.SqliteDataAdapter

        Public Sub New(commandText As String, connection As SQLiteConnection)
            Me.New(New SQLiteCommand(commandText, connection))
        End Sub

        Public Sub New(command As SQLiteCommand)
            Inner = New Native.SqliteDataAdapter(command.Inner)
            SelectCommand = command
        End Sub

        Public ReadOnly Property SelectCommand As SQLiteCommand

        Public Property MissingSchemaAction As MissingSchemaAction
            Get
                Return Inner.MissingSchemaAction
            End Get
            Set(value As MissingSchemaAction)
                Inner.MissingSchemaAction = value
            End Set
        End Property

        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Return Inner.Fill(dataSet, srcTable)
        End Function

        Public Sub Dispose()
            Inner.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' This transaction has no Dispose, unlike the library's, which is IDisposable and rolls back
    ''' an uncommitted transaction when it is disposed.
    ''' </summary>
    Public Class SQLiteTransaction
        Friend ReadOnly Inner As Native.SqliteTransaction

        Friend Sub New(inner As Native.SqliteTransaction)
            Me.Inner = inner
        End Sub

        Public Sub Commit()
            Inner.Commit()
        End Sub

        Public Sub Rollback()
            Inner.Rollback()
        End Sub
    End Class
End Namespace
