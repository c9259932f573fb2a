' Stand-in for the Jet OLE DB provider (System.Data.OleDb on smartstock.mdb), which Mono does not
' implement: the members Smartstock calls, compiled into it, handing on to SQLite through
' Mono.Data.Sqlite. The given SQL runs unchanged, "?" values bind by position in AddWithValue
' order, and a missing database file is made from the schema file of the same name with .sql.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbException
        Inherits Common.DbException

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class OleDbConnection
        Implements IDisposable
        Friend Sqlite As SqliteConnection
        Public Property ConnectionString As String = ""

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(Sqlite Is Nothing, ConnectionState.Closed, Sqlite.State)
            End Get
        End Property

        ''' <summary>Opens the file that Data Source names; a new one is filled from its .sql schema.</summary>
        Public Sub Open()
            Dim file As String = ConnectionString.Split(";"c).First(Function(p) p.Trim.StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase)).Split("="c)(1).Trim.Replace("\"c, IO.Path.DirectorySeparatorChar)
            Dim isNew As Boolean = Not IO.File.Exists(file)
            Sqlite = New SqliteConnection("Data Source=" & file)
            Sqlite.Open()
            If isNew Then
                Using schema As New SqliteCommand(IO.File.ReadAllText(IO.Path.ChangeExtension(file, ".sql")), Sqlite)
                    schema.ExecuteNonQuery()
                End Using
            End If
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Add(value)
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Public Property Connection As OleDbConnection
        Public Property CommandText As String
        Public ReadOnly Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        ''' <summary>The SQLite command for this text, its values bound by position.</summary>
        Friend Function ToSqlite() As SqliteCommand
            If Connection Is Nothing Then Throw New InvalidOperationException("ExecuteReader: Connection property has not been initialized.")
            Dim command As New SqliteCommand(CommandText, Connection.Sqlite)
            For Each value As Object In Parameters
                command.Parameters.Add(New SqliteParameter With {.Value = If(value, DBNull.Value)})
            Next
            Return command
        End Function

        ''' <summary>Reads the whole result, so the reader holds no lock on the file.</summary>
        Public Function ExecuteReader() As OleDbDataReader
            Dim table As New DataTable
            Using command As SqliteCommand = ToSqlite(), reader As SqliteDataReader = command.ExecuteReader
                table.Load(reader)
            End Using
            Return New OleDbDataReader(table)
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = ToSqlite()
                Return command.ExecuteNonQuery
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>The rows of a result, read one at a time; it also passes as its DataTable.</summary>
    Public Class OleDbDataReader
        Private ReadOnly table As DataTable
        Private position As Integer = -1
        Public ReadOnly Property IsClosed As Boolean

        Friend Sub New(ByVal table As DataTable)
            Me.table = table
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return table.Rows.Count > 0
            End Get
        End Property

        Public Function Read() As Boolean
            position += 1
            Return position < table.Rows.Count
        End Function

        Default Public ReadOnly Property Item(ByVal column As Object) As Object
            Get
                Return If(TypeOf column Is String, table.Rows(position)(CStr(column)), table.Rows(position)(CInt(column)))
            End Get
        End Property

        Public Sub Close()
            _IsClosed = True
        End Sub

        Public Shared Widening Operator CType(ByVal reader As OleDbDataReader) As DataTable
            Return reader.table
        End Operator
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand
        Friend Builder As OleDbCommandBuilder

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Using command As SqliteCommand = SelectCommand.ToSqlite, adapter As New SqliteDataAdapter(command)
                Return adapter.Fill(dataSet, srcTable)
            End Using
        End Function

        ''' <summary>Writes the table's changes with the statements that the command builder gives.</summary>
        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Using command As SqliteCommand = SelectCommand.ToSqlite, adapter As New SqliteDataAdapter(command)
                If Builder IsNot Nothing Then adapter.InsertCommand = New SqliteCommandBuilder(adapter).GetInsertCommand
                Return adapter.Update(dataSet, srcTable)
            End Using
        End Function
    End Class

    Public Class OleDbCommandBuilder
        Public Sub New(ByVal adapter As OleDbDataAdapter)
            adapter.Builder = Me
        End Sub
    End Class
End Namespace
