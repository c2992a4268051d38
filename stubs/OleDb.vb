' Stand-in for the Microsoft Access (Jet/ACE) OLE DB provider, which does not exist on Linux
' (Mono's System.Data.OleDb throws "OleDb is not implemented"). It holds only the members of
' System.Data.OleDb that stockMN calls and hands the work on to SQLite through Mono.Data.Sqlite:
' the .mdb files beside the program are SQLite databases made from src/*.sql by the build.
' Kept from Jet: "DELETE * FROM", positional ? parameters, errors raised as exceptions (VB's
' Err.Number 5), and table.column names for a column that a result holds twice.
Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Double]
        VarWChar
    End Enum

    Public Class OleDbConnection
        Inherits Global.System.ComponentModel.Component

        Public Property ConnectionString As String
        Friend engine As Global.Mono.Data.Sqlite.SqliteConnection

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(engine Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Sub Open()
            If engine IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim keys As New Common.DbConnectionStringBuilder()
            keys.ConnectionString = ConnectionString
            ' The code names the file beside the program with a "\" (Application.StartupPath & "\x.mdb").
            Dim file As String = CStr(keys("data source")).Replace("\"c, Global.System.IO.Path.DirectorySeparatorChar)
            Dim opening As New Global.Mono.Data.Sqlite.SqliteConnection("Data Source=" & file & ";FailIfMissing=True")
            opening.Open()
            engine = opening
        End Sub

        ' Jet lets Close be called on a closed connection; the file is left free for copying.
        Public Sub Close()
            If engine Is Nothing Then Return
            engine.Dispose()
            engine = Nothing
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Me)
        End Function
    End Class

    ' Commands on the connection take part without being told; closing the connection before
    ' Commit rolls the work back, as with Jet.
    Public Class OleDbTransaction
        Public Property Connection As OleDbConnection

        Friend Sub New(connection As OleDbConnection)
            Me.Connection = connection
            Run("BEGIN")
        End Sub

        Public Sub Commit()
            Run("COMMIT")
            Connection = Nothing
        End Sub

        Public Sub Rollback()
            Run("ROLLBACK")
            Connection = Nothing
        End Sub

        Private Sub Run(sql As String)
            If Connection Is Nothing Then Throw New InvalidOperationException("The transaction has completed.")
            Call New OleDbCommand(sql, Connection).ExecuteNonQuery()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property Value As Object

        Public Sub New(name As String, value As Object)
            Me.Value = value
        End Sub

        Public Sub New(name As String, dataType As OleDbType, size As Integer, sourceColumn As String)
        End Sub

        Public Sub New(name As String, dataType As OleDbType, size As Integer, direction As ParameterDirection, isNullable As Boolean, precision As Byte, scale As Byte, sourceColumn As String, sourceVersion As DataRowVersion, value As Object)
            Me.Value = value
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits Global.System.Collections.Generic.List(Of OleDbParameter)

        Public Shadows Function Add(value As OleDbParameter) As OleDbParameter
            MyBase.Add(value)
            Return value
        End Function

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function
    End Class

    Public Class OleDbCommand
        Inherits Global.System.ComponentModel.Component

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection, transaction As OleDbTransaction)
            Me.New(cmdText, connection)
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using command = ToEngine()
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ' SQLite has no "DELETE *" and binds each ? to the parameters in their order, whatever their names.
        Friend Function ToEngine() As Global.Mono.Data.Sqlite.SqliteCommand
            If Connection Is Nothing OrElse Connection.engine Is Nothing Then Throw New InvalidOperationException("The command needs an open connection.")
            Dim sql As String = Global.System.Text.RegularExpressions.Regex.Replace(CommandText, "^\s*DELETE\s+\*\s+FROM\b", "DELETE FROM", Global.System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Dim command As New Global.Mono.Data.Sqlite.SqliteCommand(sql, Connection.engine)
            For Each p As OleDbParameter In Parameters
                command.Parameters.Add(New Global.Mono.Data.Sqlite.SqliteParameter With {.Value = If(p.Value, DBNull.Value)})
            Next
            Return command
        End Function
    End Class

    Public Class OleDbDataAdapter
        Inherits Common.DataAdapter

        Public Property SelectCommand As OleDbCommand
        Public Property InsertCommand As OleDbCommand
        Public Property UpdateCommand As OleDbCommand
        Public Property DeleteCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ' Like Jet's adapter: opens a closed connection and closes it again, and appends to the
        ' table of that name, typed or not, adding the columns it lacks.
        Public Overloads Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Dim connection As OleDbConnection = SelectCommand.Connection
            Dim opened As Boolean = connection.State = ConnectionState.Closed
            If opened Then connection.Open()
            Try
                Dim result As New DataTable()
                Using command = SelectCommand.ToEngine(), reader = command.ExecuteReader()
                    Dim schema As DataTable = reader.GetSchemaTable()
                    Dim names As New Global.System.Collections.Generic.List(Of String)
                    For i As Integer = 0 To reader.FieldCount - 1
                        names.Add(reader.GetName(i).ToLowerInvariant())
                    Next
                    For i As Integer = 0 To reader.FieldCount - 1
                        Dim name As String = reader.GetName(i)
                        If names.IndexOf(names(i)) <> names.LastIndexOf(names(i)) Then name = schema.Rows(i)("BaseTableName") & "." & name
                        result.Columns.Add(If(result.Columns.Contains(name), Nothing, name), reader.GetFieldType(i))
                    Next
                    Dim values(reader.FieldCount - 1) As Object
                    While reader.Read()
                        reader.GetValues(values)
                        result.Rows.Add(values)
                    End While
                End Using
                Return Fill(dataSet, srcTable, result.CreateDataReader(), 0, 0)
            Finally
                If opened Then connection.Close()
            End Try
        End Function
    End Class

End Namespace
