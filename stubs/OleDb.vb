' Stand-in for the Microsoft Jet OLE DB engine, which does not exist here. These classes take the
' place of System.Data.OleDb's for the program and hand the work on to SQLite through
' Mono.Data.Sqlite, so Investor.mdb is a SQLite file.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>What a statement that the database refuses throws.</summary>
    Public Class OleDbException
        Inherits DbException

        ''' <summary>
        ''' Unlike System.Data.OleDb, whose OleDbException has no public constructor, this one is
        ''' public and only carries the SQLite message and inner exception; it has no Errors
        ''' collection or Jet error codes, and Translated wraps only a SqliteException.
        ''' </summary>
        Public Sub New(ByVal ex As Exception)
            MyBase.New(ex.Message, ex)
        End Sub

        ''' <summary>Does the work, and throws what SQLite refuses as Jet would.</summary>
        Friend Shared Function Translated(Of T)(ByVal work As Func(Of T)) As T
            Try
                Return work()
            Catch ex As SqliteException
                Throw New OleDbException(ex)
            End Try
        End Function
    End Class

    Public Class OleDbConnection
        Private ReadOnly sConnection As String
        Friend ReadOnly Sqlite As SqliteConnection

        ''' <summary>Opens the file named by Data Source, the backslash read as the path separator.</summary>
        Public Sub New(ByVal connectionString As String)
            sConnection = connectionString
            Dim b As New DbConnectionStringBuilder()
            b.ConnectionString = connectionString
            ' Only Data Source is read from the string, so Provider, password and the other keys
            ' are ignored, unlike OleDb, which loads the named provider and passes them to it.
            Dim file As String = CStr(b("Data Source")).Replace("\", "/")
            Sqlite = New SqliteConnection("Data Source=" & file & ";Version=3;FailIfMissing=True")
        End Sub

        Public ReadOnly Property ConnectionString() As String
            Get
                Return sConnection
            End Get
        End Property

        Public Sub Open()
            Try
                Sqlite.Open()
            Catch ex As SqliteException
                Throw New OleDbException(ex)
            End Try
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        ''' <summary>A deferred transaction, so the other connections to the file are not locked out.</summary>
        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Sqlite.BeginTransaction(True))
        End Function
    End Class

    Public Class OleDbTransaction
        Friend ReadOnly tran As SqliteTransaction

        Friend Sub New(ByVal t As SqliteTransaction)
            tran = t
        End Sub

        Public Sub Commit()
            tran.Commit()
        End Sub

        Public Sub Rollback()
            tran.Rollback()
        End Sub
    End Class

    ''' <summary>A value for a ? placeholder; placeholders bind by position, so names are not kept.</summary>
    Public Class OleDbParameter
        Public Value As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.Generic.List(Of OleDbParameter)

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.Value = value}
            Add(p)
            Return p
        End Function

        ''' <summary>SQLite takes the type from the value.</summary>
        Public Overloads Function Add(ByVal name As String, ByVal type As OleDbType) As OleDbParameter
            Return AddWithValue(name, Nothing)
        End Function
    End Class

    Public Class OleDbCommand
        Public Connection As OleDbConnection
        Public Transaction As OleDbTransaction
        ''' <summary>
        ''' CommandType is never read, so StoredProcedure or TableDirect run the text as plain SQL
        ''' here, unlike OleDb.
        ''' </summary>
        Public CommandType As CommandType = CommandType.Text
        Public CommandText As String
        Public ReadOnly Parameters As New OleDbParameterCollection()
        ''' <summary>The SQLite command; a command builder's is used as it is.</summary>
        Friend ReadOnly Sqlite As SqliteCommand
        Private ReadOnly built As Boolean

        Public Sub New()
            Sqlite = New SqliteCommand()
        End Sub

        Friend Sub New(ByVal text As String, ByVal conn As OleDbConnection)
            Me.New()
            CommandText = text
            Connection = conn
        End Sub

        Friend Sub New(ByVal builderCommand As SqliteCommand)
            Sqlite = builderCommand
            built = True
        End Sub

        ''' <summary>
        ''' Brings the SQLite command up to date: a connection and transaction given to it are used, and
        ''' the parameters bind by position to the ? placeholders.
        ''' </summary>
        Friend Function Prepare() As SqliteCommand
            If Connection IsNot Nothing Then Sqlite.Connection = Connection.Sqlite
            If Transaction IsNot Nothing Then Sqlite.Transaction = Transaction.tran
            ' A command made by the command builder keeps the SQL and parameters SQLite generated,
            ' so setting CommandText or Parameters on it has no effect here, unlike OleDb, where
            ' the changed text and values are what run.
            If built Then Return Sqlite
            Sqlite.CommandText = CommandText
            Sqlite.Parameters.Clear()
            For Each p As OleDbParameter In Parameters
                Dim sp As New SqliteParameter()
                sp.Value = p.Value
                Sqlite.Parameters.Add(sp)
            Next
            Return Sqlite
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return OleDbException.Translated(Function() Prepare().ExecuteNonQuery())
        End Function
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Friend ReadOnly Sqlite As New SqliteDataAdapter()
        Public SelectCommand, InsertCommand, UpdateCommand, DeleteCommand As OleDbCommand

        Public Event FillError As FillErrorEventHandler

        Public Sub New()
            AddHandler Sqlite.FillError, Sub(sender As Object, e As FillErrorEventArgs) RaiseEvent FillError(Me, e)
        End Sub

        ''' <summary>Each adapter opens its own connection to the file.</summary>
        Public Sub New(ByVal selectText As String, ByVal connectionString As String)
            Me.New()
            SelectCommand = New OleDbCommand(selectText, New OleDbConnection(connectionString))
        End Sub

        Public Property ContinueUpdateOnError() As Boolean
            Get
                Return Sqlite.ContinueUpdateOnError
            End Get
            Set(ByVal value As Boolean)
                Sqlite.ContinueUpdateOnError = value
            End Set
        End Property

        Public Property AcceptChangesDuringUpdate() As Boolean
            Get
                Return Sqlite.AcceptChangesDuringUpdate
            End Get
            Set(ByVal value As Boolean)
                Sqlite.AcceptChangesDuringUpdate = value
            End Set
        End Property

        Friend Sub PrepareSelect()
            Sqlite.SelectCommand = SelectCommand.Prepare()
        End Sub

        Public Function Fill(ByVal ds As DataSet, ByVal table As String) As Integer
            PrepareSelect()
            Return OleDbException.Translated(Function() Sqlite.Fill(ds, table))
        End Function

        Public Function FillSchema(ByVal ds As DataSet, ByVal type As SchemaType, ByVal table As String) As DataTable()
            PrepareSelect()
            Return OleDbException.Translated(Function() Sqlite.FillSchema(ds, type, table))
        End Function

        Private Sub PrepareChanges()
            PrepareSelect()
            Sqlite.InsertCommand = If(InsertCommand Is Nothing, Nothing, InsertCommand.Prepare())
            Sqlite.UpdateCommand = If(UpdateCommand Is Nothing, Nothing, UpdateCommand.Prepare())
            Sqlite.DeleteCommand = If(DeleteCommand Is Nothing, Nothing, DeleteCommand.Prepare())
        End Sub

        Public Function Update(ByVal ds As DataSet, ByVal table As String) As Integer
            Return Update(ds.Tables(table))
        End Function

        Public Function Update(ByVal table As DataTable) As Integer
            PrepareChanges()
            Return OleDbException.Translated(Function() Sqlite.Update(table))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    Public Class OleDbCommandBuilder
        Implements IDisposable

        Private ReadOnly adapter As OleDbDataAdapter
        Private ReadOnly builder As SqliteCommandBuilder

        Public Sub New(ByVal da As OleDbDataAdapter)
            adapter = da
            builder = New SqliteCommandBuilder(da.Sqlite)
        End Sub

        Public Property QuotePrefix() As String
            Get
                Return builder.QuotePrefix
            End Get
            Set(ByVal value As String)
                builder.QuotePrefix = value
            End Set
        End Property

        Public Property QuoteSuffix() As String
            Get
                Return builder.QuoteSuffix
            End Get
            Set(ByVal value As String)
                builder.QuoteSuffix = value
            End Set
        End Property

        Public Function GetInsertCommand() As OleDbCommand
            adapter.PrepareSelect()
            Return New OleDbCommand(builder.GetInsertCommand())
        End Function

        Public Function GetUpdateCommand() As OleDbCommand
            adapter.PrepareSelect()
            Return New OleDbCommand(builder.GetUpdateCommand())
        End Function

        Public Function GetDeleteCommand() As OleDbCommand
            adapter.PrepareSelect()
            Return New OleDbCommand(builder.GetDeleteCommand())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            builder.Dispose()
        End Sub
    End Class

End Namespace
