' Runs SQL text and stored procedures against either an OLE DB (Access) or a SQL Server database,
' choosing the ADO.NET provider and connection string from Dbtype and the connection properties.
' Every statement method shares one rule: if DbConnection is already set by BeginTransaction, it
' runs on that connection inside Transaction; otherwise it opens its own connection and closes it
' in Finally. Dbtype and the connection properties must be set before any call that connects. For
' stored procedures, set SpName and queue parameters with SpAddParameters; SpFill then runs the
' procedure and discards the queued parameters. For a transaction, call BeginTransaction, then the
' statements, then CommitTransaction or RollbackTransaction.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Common

Partial Public Class clsDataStore

    ''' <summary>
    ''' Shared by every statement method: when it is not Nothing, they reuse it and never close it;
    ''' when it is Nothing, each call opens and disposes its own connection.
    ''' </summary>
    Private DbConnection As System.Data.Common.DbConnection
    ''' <summary>
    ''' Set by BeginTransaction and cleared by CommitTransaction or RollbackTransaction; statement
    ''' methods attach it to their command only when DbConnection is already set.
    ''' </summary>
    Private Transaction As System.Data.Common.DbTransaction
    ''' <summary>
    ''' Queued stored-procedure parameters, one row each, with the name in column 0 and the value in
    ''' column 1; SpFill consumes and then drops the table.
    ''' </summary>
    Private _SpParamsTable As DataTable
    Private _SpName As String
    ''' <summary>
    ''' Kept as Integer, so its default of 0 matches neither edbtype value until Dbtype is set.
    ''' </summary>
    Private _Dbtype As Integer
    Private _DbName As String
    Private _DbServer As String
    Private _Dblogin As String
    Private _Dbpassword As String


    Public Property Dbtype() As edbtype
        Get
            Return CType(_Dbtype, edbtype)
        End Get
        Set(ByVal value As edbtype)
            _Dbtype = value
        End Set
    End Property

    Public Property Dbname() As String
        Get
            Return _DbName
        End Get
        Set(ByVal value As String)
            _DbName = value
        End Set
    End Property

    Public Property DbServer() As String
        Get
            Return _DbServer
        End Get
        Set(ByVal value As String)
            _DbServer = value
        End Set
    End Property

    Public Property Dblogin() As String
        Get
            Return _Dblogin
        End Get
        Set(ByVal value As String)
            _Dblogin = value
        End Set
    End Property

    Public Property Dbpassword() As String
        Get
            Return _Dbpassword
        End Get
        Set(ByVal value As String)
            _Dbpassword = value
        End Set
    End Property

    Public Property SpName() As String
        Get
            Return _SpName
        End Get
        Set(ByVal value As String)
            _SpName = value
        End Set
    End Property
    ''' <summary>
    ''' Values start at 1, so an unset _Dbtype of 0 selects no provider and no connection string.
    ''' </summary>
    Public Enum edbtype
        Access = 1
        Sql = 2
    End Enum

    ''' <summary>
    ''' For any _Dbtype other than Access or Sql this returns Nothing, and the caller's
    ''' CreateConnection or CreateCommand then fails with a NullReferenceException.
    ''' </summary>
    Private Function GetProvider() As DbProviderFactory
        Dim provider As DbProviderFactory = Nothing

        Select Case _Dbtype
            Case edbtype.Access
                provider = OleDbFactory.Instance
            Case edbtype.Sql
                provider = SqlClientFactory.Instance
        End Select

        Return provider
    End Function


    ''' <summary>
    ''' Access uses only _DbName, while Sql combines login, password, database and server; any other
    ''' type returns Nothing.
    ''' </summary>
    Private Function GetConnectionString() As String
        Select Case _Dbtype
            Case edbtype.Access
                Return "" + _DbName + ""
            Case edbtype.Sql
                Return "" + _Dblogin + "" + _Dbpassword + "" + _DbName + "" + _DbServer

        End Select

        Return Nothing
    End Function


    ''' <summary>
    ''' The opened connection stays in DbConnection until commit or rollback, so every statement
    ''' called in between runs on it inside this transaction.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            DbConnection = GetProvider.CreateConnection()
            DbConnection.ConnectionString = GetConnectionString()
            DbConnection.Open()
            Transaction = DbConnection.BeginTransaction
        Catch ex As Exception
            ' A connection that did not open is not kept, so later calls open their own.
            If Not IsNothing(DbConnection) Then DbConnection.Dispose()
            DbConnection = Nothing
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Needs an earlier BeginTransaction; otherwise Transaction is Nothing and the first line
    ''' throws. Both fields are cleared only after success, so later statements open their own
    ''' connections again.
    ''' </summary>
    Public Sub CommitTransaction()
        Try
            Transaction.Commit()

            Transaction.Dispose()
            DbConnection.Dispose()

            DbConnection = Nothing
            Transaction = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Like CommitTransaction, it needs an open transaction, and it leaves both fields set if
    ''' Rollback throws.
    ''' </summary>
    Public Sub RollbackTransaction()
        Try
            Transaction.Rollback()

            Transaction.Dispose()
            DbConnection.Dispose()

            DbConnection = Nothing
            Transaction = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' The probe uses the shared DbConnection field, and Finally always sets it back to Nothing.
    ''' </summary>
    Public Function IsDBServerConnected() As Boolean
        Try
            DbConnection = GetProvider.CreateConnection()
            DbConnection.ConnectionString = GetConnectionString()
            DbConnection.Open()

            ' Any state other than Closed counts as connected. Any exception,
            ' including a bad connection string, returns False. The test connection is not kept.
            Return DbConnection.State <> ConnectionState.Closed
        Catch ex As Exception
            Return False
        Finally
            If Not IsNothing(DbConnection) Then DbConnection.Dispose()
            DbConnection = Nothing
        End Try
    End Function


    ''' <summary>
    ''' Runs the insert, then asks the same connection for the last identity value, so the new key
    ''' of an identity table comes back, for example 42 when the insert generated 42.
    ''' </summary>
    Public Function InsertStatement(ByVal sqlQuery As String) As Long
        Dim newConnection As Boolean = False

        Dim DbCommand As DbCommand = GetProvider.CreateCommand()

        Try

            ' newConnection records that this call owns the connection, so Finally closes only a
            ' connection opened here and leaves a transaction's connection open.
            If IsNothing(DbConnection) Then
                newConnection = True
                DbConnection = GetProvider.CreateConnection()
                DbConnection.ConnectionString = GetConnectionString()
                DbConnection.Open()
            Else
                ' With SqlClient, a command on a connection that has a pending local transaction
                ' must carry that transaction or ExecuteNonQuery throws.
                DbCommand.Transaction = Transaction
            End If


            DbCommand.CommandText = sqlQuery
            DbCommand.Connection = DbConnection
            DbCommand.ExecuteNonQuery()

            ' The command is reused, so the identity query runs on the same connection and, when
            ' one is open, in the same transaction as the insert.
            DbCommand.CommandText = "SELECT @@IDENTITY"
            Dim newId As Long = CInt(DbCommand.ExecuteScalar())

            Return newId

        Catch ex As Exception
            Throw ex
        Finally

            ' Runs on success and on failure, so a connection opened by this call never outlives
            ' it.
            If newConnection Then
                DbConnection.Close()
                DbConnection.Dispose()
                DbConnection = Nothing
            End If

            DbCommand.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Returns the count of rows affected reported by ExecuteNonQuery.
    ''' </summary>
    Public Function UpdateStatement(ByVal sqlQuery As String) As Integer
        Dim newConnection As Boolean = False

        Dim DbCommand As DbCommand = GetProvider.CreateCommand()

        Try

            If IsNothing(DbConnection) Then
                newConnection = True
                DbConnection = GetProvider.CreateConnection()
                DbConnection.ConnectionString = GetConnectionString()
                DbConnection.Open()
            Else
                DbCommand.Transaction = Transaction
            End If


            DbCommand.CommandText = sqlQuery
            DbCommand.Connection = DbConnection

            Return DbCommand.ExecuteNonQuery()

        Catch ex As Exception
            Throw ex
        Finally

            If newConnection Then
                DbConnection.Close()
                DbConnection.Dispose()
                DbConnection = Nothing
            End If

            DbCommand.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Same flow as UpdateStatement; the result is the number of rows the delete affected.
    ''' </summary>
    Public Function DeleteStatement(ByVal sqlQuery As String) As Integer
        Dim newConnection As Boolean = False

        Dim DbCommand As DbCommand = GetProvider.CreateCommand()

        Try

            If IsNothing(DbConnection) Then
                newConnection = True
                DbConnection = GetProvider.CreateConnection()
                DbConnection.ConnectionString = GetConnectionString()
                DbConnection.Open()
            Else
                DbCommand.Transaction = Transaction
            End If


            DbCommand.CommandText = sqlQuery
            DbCommand.Connection = DbConnection

            Return DbCommand.ExecuteNonQuery()

        Catch ex As Exception
            Throw ex
        Finally

            If newConnection Then
                DbConnection.Close()
                DbConnection.Dispose()
                DbConnection = Nothing
            End If

            DbCommand.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Returns a new table for each call; because the connection is already open, Fill leaves it
    ''' open and the Finally block decides whether to close it.
    ''' </summary>
    Public Function FillStatement(ByVal sqlQuery As String) As DataTable
        Dim newConnection As Boolean = False

        Dim DbAdapter As DbDataAdapter = GetProvider.CreateDataAdapter()
        Dim DbCommand As DbCommand = GetProvider.CreateCommand()

        Dim DTab As DataTable

        Try
            DTab = New DataTable()

            If IsNothing(DbConnection) Then
                newConnection = True
                DbConnection = GetProvider.CreateConnection()
                DbConnection.ConnectionString = GetConnectionString()
                DbConnection.Open()
            Else
                DbCommand.Transaction = Transaction
            End If

            DbCommand.CommandText = sqlQuery
            DbCommand.Connection = DbConnection
            DbAdapter.SelectCommand = DbCommand

            DbAdapter.Fill(DTab)
            Return DTab
        Catch ex As Exception
            Throw ex
        Finally

            If newConnection Then
                DbConnection.Close()
                DbConnection.Dispose()
                DbConnection = Nothing
            End If

            DbAdapter.Dispose()
            DbCommand.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Fills the caller's table instead of creating one, so its rows are added to any rows the
    ''' table already holds.
    ''' </summary>
    Public Sub FillStatement(ByVal sqlQuery As String, ByRef FillTable As DataTable)
        Dim newConnection As Boolean = False
        Dim DbAdapter As DbDataAdapter = GetProvider.CreateDataAdapter()
        DbAdapter.SelectCommand = GetProvider.CreateCommand()

        Try
            If IsNothing(DbConnection) Then
                newConnection = True
                DbConnection = GetProvider.CreateConnection()
                DbConnection.ConnectionString = GetConnectionString()
                DbConnection.Open()
            Else
                DbAdapter.SelectCommand.Transaction = Transaction
            End If

            DbAdapter.SelectCommand.CommandText = sqlQuery
            DbAdapter.SelectCommand.Connection = DbConnection

            DbAdapter.Fill(FillTable)

        Catch ex As Exception
            Throw ex
        Finally

            If newConnection Then
                DbConnection.Close()
                DbConnection.Dispose()
                DbConnection = Nothing
            End If

            DbAdapter.Dispose()


        End Try
    End Sub


    ''' <summary>
    ''' Each query is expected to return a count. The first count above 0 returns False at once and
    ''' skips the rest, so counts 0 then 3 give False after the second query. An empty collection
    ''' returns True.
    ''' </summary>
    Public Function CanDeleteStatements(ByVal colsqlQueries As Collection) As Boolean
        Dim newConnection As Boolean = False
        Dim DbCommand As DbCommand = GetProvider.CreateCommand()
        Dim ParamValue As Integer

        Try
            If IsNothing(DbConnection) Then
                newConnection = True
                DbConnection = GetProvider.CreateConnection()
                DbConnection.ConnectionString = GetConnectionString()
                DbConnection.Open()
            Else
                DbCommand.Transaction = Transaction
            End If

            DbCommand.Connection = DbConnection

            For Each sqlQuery As String In colsqlQueries
                DbCommand.CommandText = sqlQuery

                ' A query that returns no rows gives Nothing, which CInt turns into 0, so it does
                ' not block; a DBNull result throws instead.
                ParamValue = CInt(DbCommand.ExecuteScalar())

                If ParamValue > 0 Then Return False
            Next

            Return True
        Catch ex As Exception
            Throw ex

        Finally

            If newConnection Then
                DbConnection.Close()
                DbConnection.Dispose()
                DbConnection = Nothing
            End If

            DbCommand.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Returns the first column of the first row as an untyped Object, or Nothing when the query
    ''' returns no rows.
    ''' </summary>
    Public Function GetSingleValue(ByVal sqlQuery As String) As Object
        Dim newConnection As Boolean = False

        Dim DbCommand As DbCommand = GetProvider.CreateCommand()

        Try

            If IsNothing(DbConnection) Then
                newConnection = True
                DbConnection = GetProvider.CreateConnection()
                DbConnection.ConnectionString = GetConnectionString()
                DbConnection.Open()
            Else
                DbCommand.Transaction = Transaction
            End If


            DbCommand.CommandText = sqlQuery
            DbCommand.Connection = DbConnection
            Return DbCommand.ExecuteScalar()
        Catch ex As Exception
            Throw ex
        Finally
            If newConnection Then
                DbConnection.Close()
                DbConnection.Dispose()
                DbConnection = Nothing
            End If

            DbCommand.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Parameters pile up across calls until SpFill runs, and each name is passed to the provider
    ''' exactly as given.
    ''' </summary>
    Public Sub SpAddParameters(ByVal ParameterName As String, ByVal ParameterValue As Object)
        Dim newRow As DataRow = Nothing
        Try
            If IsNothing(_SpParamsTable) Then
                _SpParamsTable = New DataTable()

                _SpParamsTable.Columns.Add("")
                _SpParamsTable.Columns.Add("")
            End If
            newRow = _SpParamsTable.NewRow()
            ' The two columns are set and read by position, as SpFill reads them.
            newRow(0) = ParameterName
            newRow(1) = ParameterValue
            _SpParamsTable.Rows.Add(newRow)
        Catch ex As Exception
            Throw ex
        Finally
            newRow = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Runs _SpName as a stored procedure with the queued parameters. _SpName is kept after the
    ''' call, but the parameters are not, so each call must queue them again.
    ''' </summary>
    Public Function SpFill() As DataTable
        Dim newConnection As Boolean = False
        Dim DbCommand As DbCommand = GetProvider.CreateCommand()
        Dim DbAdapter As DbDataAdapter = GetProvider.CreateDataAdapter()

        Dim DTab As DataTable

        Try
            DTab = New DataTable()

            If IsNothing(DbConnection) Then
                newConnection = True
                DbConnection = GetProvider.CreateConnection()
                DbConnection.ConnectionString = GetConnectionString()
                DbConnection.Open()
            Else
                DbCommand.Transaction = Transaction
            End If

            DbCommand.CommandText = _SpName
            DbCommand.CommandType = CommandType.StoredProcedure

            ' With no parameters queued, the procedure is called without any.
            If Not IsNothing(_SpParamsTable) Then
                For Each paramRow As DataRow In _SpParamsTable.Rows
                    Dim SpParam As DbParameter = DbCommand.CreateParameter()
                    SpParam.ParameterName = CStr(paramRow(0))
                    SpParam.Value = paramRow(1)
                    DbCommand.Parameters.Add(SpParam)
                Next
            End If

            DbCommand.Connection = DbConnection

            DbAdapter.SelectCommand = DbCommand

            DbAdapter.Fill(DTab)

            Return DTab
        Catch ex As Exception
            Throw ex
        Finally

            ' The temporary connection is closed whether the call succeeds or fails.
            If newConnection Then
                DbConnection.Close()
                DbConnection.Dispose()
                DbConnection = Nothing
            End If

            DbAdapter.Dispose()
            DbCommand.Dispose()

            ' The queue is cleared even when the call fails, so a failed call cannot leave
            ' parameters behind for the next one.
            If Not IsNothing(_SpParamsTable) Then _SpParamsTable.Dispose()
            _SpParamsTable = Nothing
        End Try
    End Function


    ''' <summary>
    ''' The command text is chosen by _Dbtype, and the scalar result is converted with CDate, which
    ''' throws if the value cannot be read as a date.
    ''' </summary>
    Public Function GetServerDate() As Date
        Dim newConnection As Boolean = False

        Dim DbCommand As DbCommand = GetProvider.CreateCommand()


        Try

            If IsNothing(DbConnection) Then
                newConnection = True
                DbConnection = GetProvider.CreateConnection()
                DbConnection.ConnectionString = GetConnectionString()
                DbConnection.Open()
            Else
                DbCommand.Transaction = Transaction
            End If

            If _Dbtype = edbtype.Access Then
                DbCommand.CommandText = ""
            ElseIf _Dbtype = edbtype.Sql Then
                DbCommand.CommandText = ""
            End If

            DbCommand.Connection = DbConnection

            Return CDate(DbCommand.ExecuteScalar())

        Catch ex As Exception
            Throw ex
        Finally

            If newConnection Then
                DbConnection.Close()
                DbConnection.Dispose()
                DbConnection = Nothing
            End If

            DbCommand.Dispose()
        End Try
    End Function
End Class
