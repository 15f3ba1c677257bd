' Stand-in for System.Data.OleDb with the Jet 4.0 provider, which Mono does not run. Compiled into
' the program, it is taken before System.Data's own classes. Each "Access" file is kept as an SQLite
' file at the same path, through the System.Data.SQLite stand-in. It takes the Jet connection
' string, binds "?" and "@name" parameters in their order, as Jet does, and accepts the Jet SQL the
' program sends (a table-qualified column in UPDATE ... SET).
Imports System.Data.SQLite
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable
        Friend ReadOnly Inner As New SQLiteConnection
        Private Jet As String

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>Takes the file from "Data Source=" of a Jet connection string.</summary>
        Public Property ConnectionString As String
            Get
                Return Jet
            End Get
            Set(value As String)
                Jet = value
                Dim Source = Regex.Match(value, "Data Source\s*=\s*('[^']*'|[^;]*)", RegexOptions.IgnoreCase).Groups(1).Value.Trim("'"c)
                Inner.ConnectionString = "Data Source=" & Source
            End Set
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits ObjectModel.Collection(Of OleDbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim Parameter As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
            Add(Parameter)
            Return Parameter
        End Function
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(commandText As String, connection As OleDbConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Function CreateParameter() As OleDbParameter
            Return New OleDbParameter
        End Function

        ''' <summary>
        ''' The SQL in SQLite's words: each "?" or "@name" outside quotes becomes the next of
        ''' @p1, @p2, ..., bound to the parameters in their order.
        ''' </summary>
        Friend Function ToSQLite() As SQLiteCommand
            Dim Sql As String = CommandText
            Dim Target = Regex.Match(Sql, "^\s*UPDATE\s+\[?(\w+)\]?", RegexOptions.IgnoreCase)
            If Target.Success Then Sql = Regex.Replace(Sql, "\b" & Target.Groups(1).Value & "\.", "", RegexOptions.IgnoreCase)
            Dim Count As Integer = 0
            Sql = Regex.Replace(Sql, "'(?:[^']|'')*'|\?|@\w+", Function(m) If(m.Value.StartsWith("'"), m.Value, "@p" & Threading.Interlocked.Increment(Count)))
            Dim Command As New SQLiteCommand(Sql, Connection.Inner)
            For i As Integer = 0 To Math.Min(Count, Parameters.Count) - 1
                Command.Parameters.AddWithValue("@p" & (i + 1), If(Parameters(i).Value, DBNull.Value))
            Next
            Return Command
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return ToSQLite().ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(ToSQLite().ExecuteReader())
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Inner As SQLiteDataReader

        Friend Sub New(inner As SQLiteDataReader)
            Me.Inner = inner
        End Sub

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return Inner(name)
            End Get
        End Property

        Public Function Read() As Boolean
            Return Inner.Read()
        End Function

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly Command As OleDbCommand

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            Command = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Return New SQLiteDataAdapter(Command.ToSQLite()).Fill(dataSet, srcTable)
        End Function
    End Class
End Namespace
