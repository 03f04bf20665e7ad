' Stand-in for System.Data.OleDb, which Mono does not implement. Compiled into the program, these
' types are the ones that the code's OleDb names bind to. They open the file named by the Data
' Source of the OLE DB connection string as a SQLite database through Mono.Data.Sqlite, and take
' the two pieces of Access SQL that the code sends and SQLite does not read as written.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb
Public NotInheritable Class OleDbFactory
    Inherits DbProviderFactory
    ''' <summary>
    ''' CreateParameter and CreateCommandBuilder are not overridden, so the base DbProviderFactory
    ''' gives null for them, unlike the OleDb factory, which creates an OleDbParameter and an
    ''' OleDbCommandBuilder.
    ''' </summary>
    Public Shared ReadOnly Instance As New OleDbFactory

    Public Overrides Function CreateConnection() As DbConnection
        Return New OleDbConnection()
    End Function
    Public Overrides Function CreateCommand() As DbCommand
        Return New OleDbCommand()
    End Function
    Public Overrides Function CreateDataAdapter() As DbDataAdapter
        Return New OleDbDataAdapter()
    End Function
End Class

Public Class OleDbConnection
    Inherits DbConnection
    Friend ReadOnly Inner As New SqliteConnection()
    Private _connectionString As String = ""

    Public Sub New()
    End Sub
    Public Sub New(ByVal connectionString As String)
        Me.ConnectionString = connectionString
    End Sub

    ''' <summary>
    ''' Only the Data Source is handed on; backslashes in it become this system's separator.
    ''' </summary>
    Public Overrides Property ConnectionString As String
        Get
            Return _connectionString
        End Get
        Set(ByVal value As String)
            _connectionString = value
            Dim keys As New DbConnectionStringBuilder()
            keys.ConnectionString = value
            Dim source As Object = Nothing
            keys.TryGetValue("Data Source", source)
            Dim file As String = CStr(source)
            If file IsNot Nothing AndAlso IO.Path.DirectorySeparatorChar = "/"c Then file = file.Replace("\"c, "/"c)
            Inner.ConnectionString = If(file Is Nothing, "", "Data Source=" & file)
        End Set
    End Property
    Public Overrides ReadOnly Property Database As String
        Get
            Return Inner.Database
        End Get
    End Property
    Public Overrides ReadOnly Property DataSource As String
        Get
            Return Inner.DataSource
        End Get
    End Property
    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return Inner.ServerVersion
        End Get
    End Property
    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return Inner.State
        End Get
    End Property
    Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
        Inner.ChangeDatabase(databaseName)
    End Sub
    Public Overrides Sub Open()
        Inner.Open()
    End Sub
    Public Overrides Sub Close()
        Inner.Close()
    End Sub
    Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
        ' The requested isolation level is ignored and the transaction is begun with no level
        ' given, unlike OleDb, which passes the level on to the provider.
        Return New OleDbTransaction(Me, Inner.BeginTransaction())
    End Function
    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New OleDbCommand(Nothing, Me)
    End Function
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then Inner.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

Public Class OleDbTransaction
    Inherits DbTransaction
    Friend ReadOnly Inner As SqliteTransaction
    Private ReadOnly _connection As OleDbConnection

    Friend Sub New(ByVal connection As OleDbConnection, ByVal inner As SqliteTransaction)
        _connection = connection
        Me.Inner = inner
    End Sub
    Protected Overrides ReadOnly Property DbConnection As DbConnection
        Get
            Return _connection
        End Get
    End Property
    Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
        Get
            Return Inner.IsolationLevel
        End Get
    End Property
    Public Overrides Sub Commit()
        Inner.Commit()
    End Sub
    Public Overrides Sub Rollback()
        Inner.Rollback()
    End Sub
End Class

Public Class OleDbCommand
    Inherits DbCommand
    Private ReadOnly Inner As New SqliteCommand()
    Private _connection As OleDbConnection
    Private _transaction As OleDbTransaction

    Public Sub New()
    End Sub
    Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
        Me.CommandText = commandText
        Me.Connection = connection
    End Sub

    ''' <summary>
    ''' Access SQL that SQLite does not take is rewritten here: SELECT @@IDENTITY reads the last
    ''' inserted row's key, and "SET Table.Column =" in an UPDATE loses its table name. Text inside
    ''' quotes is left alone.
    ''' </summary>
    Public Overrides Property CommandText As String
        Get
            Return Inner.CommandText
        End Get
        Set(ByVal value As String)
            If value IsNot Nothing Then
                If value.Trim().Equals("SELECT @@IDENTITY", StringComparison.OrdinalIgnoreCase) Then value = "SELECT last_insert_rowid()"
                If value.TrimStart().StartsWith("UPDATE", StringComparison.OrdinalIgnoreCase) Then
                    Dim parts As String() = value.Split("'"c)
                    For i As Integer = 0 To parts.Length - 1 Step 2
                        ' Unlike OleDb, which sends the text unchanged, this rewrites it.
                        ' Splitting on quotes puts the quoted text at the odd indexes, so only the
                        ' even ones are rewritten. For example, "UPDATE Items SET Items.Qty = 1,
                        ' [Items].Price = 2" becomes "UPDATE Items SET Qty = 1, Price = 2".
                        parts(i) = Regex.Replace(parts(i), "(?i)(\bSET\s+|,\s*)\[?\w+\]?\s*\.\s*(\[?\w+\]?\s*=)", "$1$2")
                    Next
                    value = String.Join("'", parts)
                End If
            End If
            Inner.CommandText = value
        End Set
    End Property
    Public Overrides Property CommandTimeout As Integer
        Get
            Return Inner.CommandTimeout
        End Get
        Set(ByVal value As Integer)
            Inner.CommandTimeout = value
        End Set
    End Property
    Public Overrides Property CommandType As CommandType
        Get
            Return Inner.CommandType
        End Get
        Set(ByVal value As CommandType)
            Inner.CommandType = value
        End Set
    End Property
    Public Overrides Property UpdatedRowSource As UpdateRowSource
        Get
            Return Inner.UpdatedRowSource
        End Get
        Set(ByVal value As UpdateRowSource)
            Inner.UpdatedRowSource = value
        End Set
    End Property
    Public Overrides Property DesignTimeVisible As Boolean
    Public Shadows Property Connection As OleDbConnection
        Get
            Return _connection
        End Get
        Set(ByVal value As OleDbConnection)
            _connection = value
            Inner.Connection = If(value Is Nothing, Nothing, value.Inner)
        End Set
    End Property
    Protected Overrides Property DbConnection As DbConnection
        Get
            Return _connection
        End Get
        Set(ByVal value As DbConnection)
            Connection = DirectCast(value, OleDbConnection)
        End Set
    End Property
    Protected Overrides Property DbTransaction As DbTransaction
        Get
            Return _transaction
        End Get
        Set(ByVal value As DbTransaction)
            _transaction = DirectCast(value, OleDbTransaction)
            ' SQLite's command takes no empty transaction before it has a connection.
            If _transaction IsNot Nothing Then
                Inner.Transaction = _transaction.Inner
            ElseIf Inner.Connection IsNot Nothing Then
                Inner.Transaction = Nothing
            End If
        End Set
    End Property
    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return Inner.Parameters
        End Get
    End Property
    Public Overrides Sub Cancel()
        Inner.Cancel()
    End Sub
    Public Overrides Sub Prepare()
        Inner.Prepare()
    End Sub
    Public Overrides Function ExecuteNonQuery() As Integer
        Return Inner.ExecuteNonQuery()
    End Function
    Public Overrides Function ExecuteScalar() As Object
        Return Inner.ExecuteScalar()
    End Function
    Protected Overrides Function CreateDbParameter() As DbParameter
        Return Inner.CreateParameter()
    End Function
    Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
        Return Inner.ExecuteReader(behavior)
    End Function
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then Inner.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

''' <summary>
''' Only the parameterless constructor exists here, unlike the OleDb adapter, which can also be
''' built from a select command or from select text with a connection. Its commands have to be set
''' through the inherited properties.
''' </summary>
Public Class OleDbDataAdapter
    Inherits DbDataAdapter
End Class
End Namespace
