' Stand-in for the ADODB and ADOX COM libraries (no COM here), for ModAccessDB.CreatedNewDB: the
' catalog creates the "Access" file and appends its table, through the System.Data.OleDb stand-in.

Namespace Global.ADODB
    Public Class Connection
        Friend ConnectionString As String

        ''' <summary>
        ''' Unlike ADODB, Open here only keeps the connection string for Tables.Append to use and
        ''' opens no connection.
        ''' </summary>
        Public Sub Open(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>
        ''' Close does nothing in this stub.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class
End Namespace

Namespace Global.ADOX
    Public Enum DataTypeEnum
        adInteger = 3
        adDouble = 5
        adVarWChar = 202
    End Enum

    Public Class Catalog
        Public Property ActiveConnection As ADODB.Connection
        Public ReadOnly Property Tables As New Tables(Me)

        ''' <summary>Creates the empty database file named in the connection string.</summary>
        Public Sub Create(connectionString As String)
            Using Connection As New Data.OleDb.OleDbConnection(connectionString)
                Connection.Open()
            End Using
        End Sub
    End Class

    Public Class Tables
        Private ReadOnly Catalog As Catalog

        Friend Sub New(catalog As Catalog)
            Me.Catalog = catalog
        End Sub

        Public Sub Append(table As Table)
            Dim Columns = table.Columns.Select(Function(c) "[" & c.Name & "] " & c.SqlType)
            Using Connection As New Data.OleDb.OleDbConnection(Catalog.ActiveConnection.ConnectionString)
                Connection.Open()
                Dim Command As New Data.OleDb.OleDbCommand("CREATE TABLE [" & table.Name & "] (" & String.Join(", ", Columns) & ")", Connection)
                Command.ExecuteNonQuery()
            End Using
        End Sub
    End Class

    Public Class Table
        Public Property Name As String
        Public Property ParentCatalog As Catalog
        Public ReadOnly Property Columns As New Columns
    End Class

    Public Class Index
    End Class

    Public Class Columns
        Inherits ObjectModel.KeyedCollection(Of String, Column)

        Protected Overrides Function GetKeyForItem(item As Column) As String
            Return item.Name
        End Function

        Public Overloads Sub Append(name As String, type As DataTypeEnum, Optional definedSize As Integer = 0)
            ' Every type except adVarWChar and adInteger is written as DOUBLE here, unlike ADOX,
            ' which keeps the type it is given.
            Add(New Column With {.Name = name, .SqlType = If(type = DataTypeEnum.adVarWChar, "VARCHAR(" & definedSize & ")", If(type = DataTypeEnum.adInteger, "INTEGER", "DOUBLE"))})
        End Sub
    End Class

    Public Class Column
        Public Property Name As String
        Friend SqlType As String
        Public ReadOnly Property Properties As New Properties
    End Class

    Public Class Properties
        Private ReadOnly Items As New Dictionary(Of String, [Property])(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(name As String) As [Property]
            Get
                If Not Items.ContainsKey(name) Then Items(name) = New [Property]
                Return Items(name)
            End Get
        End Property
    End Class

    Public Class [Property]
        Public Property Value As Object = False
    End Class
End Namespace
