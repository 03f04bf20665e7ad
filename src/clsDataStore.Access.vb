' Runs SQL text against a provider chosen at call time: _GetInstance picks the SQL Server client
' factory or the OLE DB factory from two AppState.AppState2 values, and every connection, command
' and adapter here comes from that factory. The shared Access methods each open their own
' connection, run one statement or batch, and release it in Finally. Most use
' Paths.AppPaths.GetDataFilePath() as the connection string; FillStatement_Temp uses
' GetConfigName() instead. The nested Transaction class keeps one connection and transaction
' across calls from BeginTransaction until CommitTransaction or RollbackTransaction, and without
' that each call opens and closes its own connection. Stored procedures are run by queuing
' parameters with SpAddParameters and then calling SpFill.
Imports System.Data.OleDb

Partial Public Class clsDataStore

    ''' <summary>
    ''' Evaluated again on each call, so a change to either AppState value affects the next object
    ''' created. VB's Or is not short-circuit, so both values are read every time. For example,
    ''' ValidationCode 3 with any SessionStatus gives SqlClient, and ValidationCode 1 with
    ''' SessionStatus 2 gives OLE DB.
    ''' </summary>
    Private Shared Function _GetInstance() As System.Data.Common.DbProviderFactory
        If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then
            Return System.Data.SqlClient.SqlClientFactory.Instance
        Else
            Return System.Data.OleDb.OleDbFactory.Instance
        End If
    End Function
    ''' <summary>
    ''' Each shared method opens its own connection, so statements run by separate calls are never
    ''' part of one transaction.
    ''' </summary>
    Public Class Access

        ''' <summary>
        ''' Runs the statement, then returns the identity read back on the same connection. The
        ''' value passes through an Integer local before widening to the Long result.
        ''' </summary>
        Public Shared Function InsertStatement(ByVal sqlQuery As String) As Long
            Dim objConnection As System.Data.Common.DbConnection = _GetInstance.CreateConnection()
            Dim objCommand As System.Data.Common.DbCommand = _GetInstance.CreateCommand()
            Dim temp As Integer
            Try
                ' The data-file path is used as the whole connection string, so it must be a
                ' string the chosen provider accepts.
                objConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                objCommand.Connection = objConnection
                objCommand.ExecuteNonQuery()

                ' This reuses the same command and the still-open connection. @@IDENTITY is tied
                ' to the connection's session, so a new connection would not see the value from
                ' the insert above.
                objCommand.CommandText = "SELECT @@IDENTITY"
                temp = objCommand.ExecuteScalar()

                Return (temp)

            Catch ex As Exception
                Throw ex
            Finally
                ' This runs after success and after failure alike, so the connection is released
                ' even when Open or the SQL throws.
                objCommand.Dispose()
                objConnection.Close()
                objConnection.Dispose()
                objConnection = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Returns ExecuteNonQuery's affected-row count, for example 3 when the UPDATE matches
        ''' three rows. Assigning to the function name sets the value that is returned once Finally
        ''' has run.
        ''' </summary>
        Public Shared Function UpdateStatement(ByVal sqlQuery As String) As Integer
            Dim objConnection As System.Data.Common.DbConnection = _GetInstance.CreateConnection()
            Dim objCommand As System.Data.Common.DbCommand = _GetInstance.CreateCommand()
            Try
                objConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                objCommand.Connection = objConnection
                UpdateStatement = objCommand.ExecuteNonQuery()
            Catch ex As Exception
                Throw ex
            Finally
                objConnection.Close()
                objCommand.Dispose()
                objConnection.Dispose()
                objConnection = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Follows the same flow as UpdateStatement; the count is the number of rows the DELETE
        ''' removed, and 0 when nothing matched.
        ''' </summary>
        Public Shared Function DeleteStatement(ByVal sqlQuery As String) As Integer

            Dim objConnection As System.Data.Common.DbConnection = _GetInstance.CreateConnection()
            Dim objCommand As System.Data.Common.DbCommand = _GetInstance.CreateCommand()
            Try
                objConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                objCommand.Connection = objConnection
                DeleteStatement = objCommand.ExecuteNonQuery()
            Catch ex As Exception
                Throw ex
            Finally
                objConnection.Close()
                objCommand.Dispose()
                objConnection.Dispose()
                objConnection = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Returns a new table filled with the query's rows, so nothing from earlier calls carries
        ''' over.
        ''' </summary>
        Public Overloads Shared Function FillStatement(ByVal sqlQuery As String) As DataTable

            Dim tempTable As DataTable = New DataTable
            Dim objConnection As System.Data.Common.DbConnection = _GetInstance.CreateConnection()
            Dim objDataAdapter As System.Data.Common.DbDataAdapter = _GetInstance.CreateDataAdapter()
            Dim objCommand As System.Data.Common.DbCommand = _GetInstance.CreateCommand()
            Try
                objConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                ' The connection is opened explicitly. DbDataAdapter.Fill leaves a connection that
                ' is already open as it found it, so the Finally block is what releases it.
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                objCommand.Connection = objConnection
                objDataAdapter.SelectCommand = objCommand
                objDataAdapter.Fill(tempTable)
                Return tempTable
            Catch ex As Exception
                Throw ex
            Finally
                objConnection.Dispose()
                objCommand.Dispose()
                objDataAdapter.Dispose()
                objConnection = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Fills a table the caller supplies, so rows are added to any rows already in it. If that
        ''' table has a primary key, the adapter updates rows with matching keys instead of adding
        ''' duplicates.
        ''' </summary>
        Public Overloads Shared Sub FillStatement(ByVal sqlQuery As String, ByRef Filltable As DataTable)

            Dim objConnection As System.Data.Common.DbConnection = _GetInstance.CreateConnection()
            Dim objDataAdapter As System.Data.Common.DbDataAdapter = _GetInstance.CreateDataAdapter()
            Dim objCommand As System.Data.Common.DbCommand = _GetInstance.CreateCommand()

            Try
                objConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                objCommand.Connection = objConnection
                objDataAdapter.SelectCommand = objCommand
                objDataAdapter.Fill(Filltable)
            Catch ex As Exception
                Throw ex
            Finally
                objDataAdapter.Dispose()
                objConnection.Dispose()
                objCommand.Dispose()
                objConnection = Nothing

            End Try
        End Sub


        ''' <summary>
        ''' Identical to the two-argument FillStatement except that the connection string comes from
        ''' Paths.AppPaths.GetConfigName() rather than GetDataFilePath().
        ''' </summary>
        Public Overloads Shared Sub FillStatement_Temp(ByVal sqlQuery As String, ByRef Filltable As DataTable)

            Dim objConnection As System.Data.Common.DbConnection = _GetInstance.CreateConnection()
            Dim objDataAdapter As System.Data.Common.DbDataAdapter = _GetInstance.CreateDataAdapter()
            Dim objCommand As System.Data.Common.DbCommand = _GetInstance.CreateCommand()

            Try
                objConnection.ConnectionString = Paths.AppPaths.GetConfigName()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                objCommand.Connection = objConnection
                objDataAdapter.SelectCommand = objCommand
                objDataAdapter.Fill(Filltable)
            Catch ex As Exception
                Throw ex
            Finally
                objDataAdapter.Dispose()
                objConnection.Dispose()
                objCommand.Dispose()
                objConnection = Nothing

            End Try
        End Sub

        ''' <summary>
        ''' Each query in the collection is expected to return a single count. The first count above
        ''' 0 returns False at once, and True comes only when every query gives 0 or less. An empty
        ''' collection returns True. For example, counts 0, 2 and 5 return False after the second
        ''' query, and the third query never runs.
        ''' </summary>
        Public Shared Function CanDeleteStatements(ByVal colsqlQueries As Collection) As Boolean

            Dim objConnection As System.Data.Common.DbConnection = _GetInstance.CreateConnection()
            Dim objCommand As System.Data.Common.DbCommand = _GetInstance.CreateCommand()
            Dim sql As String
            Dim temp As Integer
            Try
                objConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                objConnection.Open()
                objCommand.Connection = objConnection
                For Each sql In colsqlQueries
                    objCommand.CommandText = sql
                    ' Only the first column of the first row of each result is compared, after it
                    ' is converted to Integer.
                    temp = objCommand.ExecuteScalar()
                    If temp > 0 Then Return False
                Next
                Return True
            Catch ex As Exception
                Throw ex
            Finally
                objConnection.Close()
                objCommand.Dispose()
                objConnection.Dispose()
                objConnection = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Returns the first column of the first row. It returns Nothing when the query yields no
        ''' rows and DBNull.Value when that cell is a database NULL, so callers must check for both.
        ''' </summary>
        Public Shared Function GetSingleValue(ByVal sqlQuery As String) As Object
            Dim objConnection As System.Data.Common.DbConnection = _GetInstance.CreateConnection()
            Dim objCommand As System.Data.Common.DbCommand = _GetInstance.CreateCommand()
            Try
                objConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                objCommand.Connection = objConnection
                GetSingleValue = objCommand.ExecuteScalar()
            Catch ex As Exception
                Throw ex
            Finally
                objConnection.Close()
                objConnection.Dispose()
                objCommand.Dispose()
                objConnection = Nothing
            End Try
            Return GetSingleValue
        End Function

        ''' <summary>
        ''' This is the instance counterpart of Access. Whether ObjConnection is Nothing decides, in
        ''' every statement method, between a short-lived connection for the call and the shared one
        ''' opened by BeginTransaction.
        ''' </summary>
        Public Class Transaction

            ''' <summary>
            ''' BeginTransaction sets both fields and CommitTransaction or RollbackTransaction
            ''' clears them. Outside a transaction, a method sets ObjConnection only for the length
            ''' of its own call and leaves ObjTransaction as Nothing.
            ''' </summary>
            Private ObjConnection As System.Data.Common.DbConnection
            Private ObjTransaction As System.Data.Common.DbTransaction

            ''' <summary>
            ''' Queued stored-procedure parameters as Name/Value rows. SpAddParameters adds to it,
            ''' and SpFill reads and then drops it.
            ''' </summary>
            Private ObjDatatable As DataTable

            ''' <summary>
            ''' The name SpFill runs. It is not cleared after SpFill, so later SpFill calls reuse it
            ''' until it is set again.
            ''' </summary>
            Private _SpName As String
            Property SpName() As String
                Get
                    Return _SpName
                End Get
                Set(ByVal value As String)
                    _SpName = value
                End Set
            End Property

            ''' <summary>
            ''' Must run before the statement methods if they are to join one transaction. Each call
            ''' must be matched by CommitTransaction or RollbackTransaction before the next one,
            ''' because a second call overwrites both fields.
            ''' </summary>
            Public Sub BeginTransaction()
                Try
                    ObjConnection = _GetInstance.CreateConnection()
                    ObjConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                    ObjConnection.Open()
                    ObjTransaction = ObjConnection.BeginTransaction()
                Catch ex As Exception
                    Throw ex
                End Try
            End Sub

            ''' <summary>
            ''' Commits every statement run on this instance since BeginTransaction, and clears both
            ''' fields as RollbackTransaction does.
            ''' </summary>
            Public Sub CommitTransaction()

                Try
                    ' If Commit throws, the Dispose and clearing lines below are skipped, so both
                    ' fields stay set.
                    ObjTransaction.Commit()
                    ObjTransaction.Dispose()
                    ' Disposing the connection also closes it, so no separate Close is needed
                    ' here.
                    ObjConnection.Dispose()
                    ObjConnection = Nothing
                    ObjTransaction = Nothing
                Catch ex As Exception
                    Throw ex
                End Try

            End Sub

            ''' <summary>
            ''' Discards every statement run through this instance since BeginTransaction, then
            ''' clears both fields so later calls fall back to their own connections. ObjTransaction
            ''' is used without a Nothing check, so BeginTransaction must have run first.
            ''' </summary>
            Public Sub RollbackTransaction()
                Try
                    ObjTransaction.Rollback()
                    ObjTransaction.Dispose()
                    ObjConnection.Dispose()
                    ObjConnection = Nothing
                    ObjTransaction = Nothing
                Catch ex As Exception
                    Throw ex
                End Try
            End Sub

            ''' <summary>
            ''' With no open transaction, this call opens ObjConnection for itself (LocalTransaction
            ''' is True) and releases it in Finally. Inside a transaction, the command is enlisted
            ''' through its Transaction property, which providers require when the connection has a
            ''' pending local transaction, and the connection stays open.
            ''' </summary>
            Public Function InsertStatement(ByVal sqlQuery As String) As Long

                Dim LocalTransaction As Boolean = False
                Dim objCommand As System.Data.Common.DbCommand = _GetInstance.CreateCommand()
                Dim temp As Integer
                Try

                    If IsNothing(ObjConnection) Then
                        LocalTransaction = True
                        ObjConnection = _GetInstance.CreateConnection()
                        ObjConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                        ObjConnection.Open()
                    Else
                        objCommand.Transaction = ObjTransaction
                    End If

                    objCommand.CommandText = sqlQuery
                    objCommand.Connection = ObjConnection
                    objCommand.ExecuteNonQuery()
                    ' The same command still carries the connection and transaction the insert
                    ' used, so the identity is read in that session.
                    objCommand.CommandText = "SELECT @@IDENTITY"
                    temp = objCommand.ExecuteScalar()
                    Return (temp)
                Catch ex As Exception
                    Throw ex
                Finally
                    ' Only a connection opened by this call is closed here. A transaction's
                    ' connection stays open for later calls until Commit or Rollback.
                    If LocalTransaction Then
                        ObjConnection.Close()
                        ObjConnection.Dispose()
                        ObjConnection = Nothing
                    End If
                    objCommand.Dispose()
                End Try

            End Function

            ''' <summary>
            ''' Chooses the connection the same way InsertStatement does and returns the
            ''' affected-row count. Inside a transaction, those changes are final only after
            ''' CommitTransaction.
            ''' </summary>
            Public Function UpdateStatement(ByVal sqlQuery As String) As Integer
                Dim LocalTransaction As Boolean = False
                Dim objCommand As System.Data.Common.DbCommand = _GetInstance.CreateCommand()
                Try

                    If IsNothing(ObjConnection) Then
                        LocalTransaction = True
                        ObjConnection = _GetInstance.CreateConnection()
                        ObjConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                        ObjConnection.Open()
                    Else
                        objCommand.Transaction = ObjTransaction
                    End If

                    objCommand.CommandText = sqlQuery
                    objCommand.Connection = ObjConnection
                    UpdateStatement = objCommand.ExecuteNonQuery()
                Catch ex As Exception
                    Throw ex
                Finally
                    If LocalTransaction Then
                        ObjConnection.Close()
                        ObjConnection.Dispose()
                        ObjConnection = Nothing
                    End If
                    objCommand.Dispose()
                End Try

            End Function

            ''' <summary>
            ''' Works the same way as UpdateStatement. Inside a transaction, a later
            ''' RollbackTransaction restores the rows counted here.
            ''' </summary>
            Public Function DeleteStatement(ByVal sqlQuery As String) As Integer
                Dim LocalTransaction As Boolean = False
                Dim objCommand As System.Data.Common.DbCommand = _GetInstance.CreateCommand()
                Try
                    If IsNothing(ObjConnection) Then
                        LocalTransaction = True
                        ObjConnection = _GetInstance.CreateConnection()
                        ObjConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                        ObjConnection.Open()
                    Else
                        objCommand.Transaction = ObjTransaction
                    End If

                    objCommand.CommandText = sqlQuery
                    objCommand.Connection = ObjConnection
                    DeleteStatement = objCommand.ExecuteNonQuery()
                Catch ex As Exception
                    Throw ex
                Finally
                    If LocalTransaction Then
                        ObjConnection.Close()
                        ObjConnection.Dispose()
                        ObjConnection = Nothing
                    End If
                    objCommand.Dispose()
                End Try

            End Function

            ''' <summary>
            ''' objCommand is attached to the adapter first, so setting the transaction, text and
            ''' connection through SelectCommand configures that same object.
            ''' </summary>
            Public Overloads Function FillStatement(ByVal sqlQuery As String) As DataTable
                Dim LocalTransaction As Boolean = False
                Dim objDataAdapter As System.Data.Common.DbDataAdapter = _GetInstance.CreateDataAdapter()
                Dim objCommand As System.Data.Common.DbCommand = _GetInstance.CreateCommand()
                Try
                    Dim tempTable As DataTable = New DataTable
                    objDataAdapter.SelectCommand = objCommand
                    If IsNothing(ObjConnection) Then
                        LocalTransaction = True
                        ObjConnection = _GetInstance.CreateConnection()
                        ObjConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                        ObjConnection.Open()
                    Else
                        objDataAdapter.SelectCommand.Transaction = ObjTransaction
                    End If

                    objDataAdapter.SelectCommand.CommandText = sqlQuery
                    objDataAdapter.SelectCommand.Connection = ObjConnection
                    ' Inside a transaction the connection is already open, so Fill leaves it open.
                    ' Outside one, Finally closes the connection this call opened.
                    objDataAdapter.Fill(tempTable)
                    Return tempTable
                Catch ex As Exception
                    Throw ex
                Finally
                    If LocalTransaction Then
                        ObjConnection.Close()
                        ObjConnection.Dispose()
                        ObjConnection = Nothing
                    End If
                    objDataAdapter.Dispose()
                End Try
            End Function

            ''' <summary>
            ''' Adds rows to the caller's table just as the shared two-argument FillStatement does,
            ''' but it reads through the open transaction when there is one.
            ''' </summary>
            Public Overloads Sub FillStatement(ByVal sqlQuery As String, ByRef FillTable As DataTable)
                Dim LocalTransaction As Boolean = False
                Dim objDataAdapter As System.Data.Common.DbDataAdapter = _GetInstance.CreateDataAdapter()

                Try
                    objDataAdapter.SelectCommand = _GetInstance.CreateCommand()
                    If IsNothing(ObjConnection) Then
                        LocalTransaction = True
                        ObjConnection = _GetInstance.CreateConnection()
                        ObjConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                        ObjConnection.Open()
                    Else
                        objDataAdapter.SelectCommand.Transaction = ObjTransaction
                    End If

                    objDataAdapter.SelectCommand.CommandText = sqlQuery
                    objDataAdapter.SelectCommand.Connection = ObjConnection
                    objDataAdapter.Fill(FillTable)

                Catch ex As Exception
                    Throw ex
                Finally
                    If LocalTransaction Then
                        ObjConnection.Close()
                        ObjConnection.Dispose()
                        ObjConnection = Nothing
                    End If
                    objDataAdapter.Dispose()

                End Try

            End Sub

            ''' <summary>
            ''' Runs the count queries one after another on a single command. Inside a transaction
            ''' they see that transaction's own uncommitted changes, so a row deleted earlier in the
            ''' same transaction no longer counts.
            ''' </summary>
            Public Function CanDeleteStatements(ByVal colsqlQueries As Collection) As Boolean
                Dim LocalTransaction As Boolean = False
                Dim objCommand As System.Data.Common.DbCommand = _GetInstance.CreateCommand()
                Dim sql As String
                Dim temp As Integer
                Try

                    If IsNothing(ObjConnection) Then
                        LocalTransaction = True
                        ObjConnection = _GetInstance.CreateConnection()
                        ObjConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                        ObjConnection.Open()
                    Else
                        objCommand.Transaction = ObjTransaction
                    End If

                    objCommand.Connection = ObjConnection
                    For Each sql In colsqlQueries
                        objCommand.CommandText = sql

                        temp = objCommand.ExecuteScalar()

                        If temp > 0 Then Return False
                    Next
                    Return True
                Catch ex As Exception
                    Throw ex
                Finally
                    If LocalTransaction Then
                        ObjConnection.Close()
                        ObjConnection.Dispose()
                        ObjConnection = Nothing
                    End If
                    objCommand.Dispose()

                End Try
            End Function

            ''' <summary>
            ''' Returns Nothing for no rows and DBNull.Value for a NULL first cell, like the shared
            ''' version. Inside a transaction it reads through that transaction.
            ''' </summary>
            Public Function GetSingleValue(ByVal sqlQuery As String) As Object
                Dim LocalTransaction As Boolean = False
                Dim objCommand As System.Data.Common.DbCommand = _GetInstance.CreateCommand()
                Try
                    If IsNothing(ObjConnection) Then
                        LocalTransaction = True
                        ObjConnection = _GetInstance.CreateConnection()
                        ObjConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                        ObjConnection.Open()
                    Else
                        objCommand.Transaction = ObjTransaction
                    End If
                    objCommand.CommandText = sqlQuery
                    objCommand.Connection = ObjConnection
                    GetSingleValue = objCommand.ExecuteScalar()

                Catch ex As Exception
                    Throw ex
                Finally
                    If LocalTransaction Then
                        ObjConnection.Close()
                        ObjConnection.Dispose()
                        ObjConnection = Nothing
                    End If
                    objCommand.Dispose()
                End Try
                Return GetSingleValue
            End Function
            ''' <summary>
            ''' Queues one parameter for the next SpFill and creates the two-column Name/Value table
            ''' on first use. Rows keep the order they were added in. A name added twice gives two
            ''' rows, so SpFill then adds two parameters with that name.
            ''' </summary>
            Public Sub SpAddParameters(ByVal ParameterName As String, ByVal ParameterValue As Object)
                Try
                    If IsNothing(ObjDatatable) Then
                        ObjDatatable = New DataTable
                        ObjDatatable.Columns.Add("Name")
                        ObjDatatable.Columns.Add("Value")
                    End If

                    Dim _TempRow As DataRow
                    _TempRow = ObjDatatable.NewRow()
                    _TempRow("Name") = ParameterName
                    _TempRow("Value") = ParameterValue
                    ObjDatatable.Rows.Add(_TempRow)

                Catch ex As Exception
                    Throw ex
                End Try

            End Sub

            ''' <summary>
            ''' Runs the stored procedure named by SpName with the queued parameters and returns its
            ''' result rows in a new table. Finally clears the parameter queue whether the call
            ''' succeeds or fails, so parameters must be added again before each SpFill, while
            ''' SpName stays set.
            ''' </summary>
            Public Function SpFill() As DataTable
                Dim LocalTransaction As Boolean = False
                Dim objCommand As System.Data.Common.DbCommand = _GetInstance.CreateCommand()
                Dim objDataAdapter As System.Data.Common.DbDataAdapter = _GetInstance.CreateDataAdapter()
                Try
                    Dim _Return_Datatable As DataTable = New DataTable
                    If IsNothing(ObjConnection) Then
                        LocalTransaction = True
                        ObjConnection = _GetInstance.CreateConnection()
                        ObjConnection.ConnectionString = Paths.AppPaths.GetDataFilePath()
                        ObjConnection.Open()
                    Else
                        objCommand.Transaction = ObjTransaction
                    End If
                    objCommand.CommandText = _SpName
                    ' With CommandType.StoredProcedure, the provider treats CommandText as a
                    ' procedure name rather than SQL text.
                    objCommand.CommandType = CommandType.StoredProcedure
                    objCommand.Connection = ObjConnection


                    If Not IsNothing(ObjDatatable) Then
                        For Each Rows As DataRow In ObjDatatable.Rows
                            ' The command creates each parameter, so it matches the command's
                            ' provider. Only the name and value are set, so the type is inferred
                            ' from the value and the direction stays Input.
                            Dim _Parameter As System.Data.Common.DbParameter = objCommand.CreateParameter()
                            _Parameter.ParameterName = CStr(Rows("Name"))
                            _Parameter.Value = Rows("Value")
                            objCommand.Parameters.Add(_Parameter)
                        Next
                    End If

                    objDataAdapter.SelectCommand = objCommand
                    objDataAdapter.Fill(_Return_Datatable)
                    Return _Return_Datatable
                Catch ex As Exception
                    Throw ex
                Finally
                    If LocalTransaction Then
                        ObjConnection.Close()
                        ObjConnection.Dispose()
                        ObjConnection = Nothing
                    End If
                    objDataAdapter.Dispose()
                    objCommand.Dispose()
                    If Not IsNothing(ObjDatatable) Then ObjDatatable.Dispose()
                    ObjDatatable = Nothing

                End Try

            End Function

        End Class

    End Class

End Class
