Imports System.Text
Public Class ClsConditionBuilder
    ''' <summary>
    ''' Holds the query text that GetQuery extends; it is read directly through the BaseQuery
    ''' property and never changed by the builder itself.
    ''' </summary>
    Private mBaseQuery As String
    ''' <summary>
    ''' One row per successful Add call, created empty by the constructor and filled only by Add;
    ''' GetQuery walks these rows in the order they were added.
    ''' </summary>
    Private mDTCriteria As DataTable
#Region " Enumeration "
    ''' <summary>
    ''' The numeric values 1 to 14 are what the operator column of the criteria table stores; only
    ''' Between and NotBetween accept a second value in Add.
    ''' </summary>
    Public Enum ComparisionOperator
        [Equals] = 1
        NotEquals = 2
        GreaterThan = 3
        LesserThan = 4
        [Between] = 5
        Contains = 6
        BeginsWith = 7
        EndsWith = 8
        GreaterThanEquals = 9
        LesserThanEquals = 10
        DoesNotContains = 11
        DoesNotBeginWith = 12
        DoesNotEndWith = 13
        NotBetween = 14
    End Enum
    ''' <summary>
    ''' Which types an operator accepts is decided only in IsComparable: BooleanType works only with
    ''' Equals and NotEquals, and StringType only with Equals, NotEquals and the six contains,
    ''' begins and ends operators.
    ''' </summary>
    Public Enum DataType
        StringType = 1
        NumericType = 2
        DateType = 3
        BooleanType = 4
        TimeType = 5
    End Enum
#End Region
#Region " Properties "
    Public Property BaseQuery() As String
        'This property takes a parametered or non-parametered query which are
        'either like the followings or without any WHERE clause
        'Example1: SELECT * FROM Employee WHERE
        'Example2: SELECT * FROM Employee Where EmployeeId <= ?
        Get
            Return mBaseQuery
        End Get
        Set(ByVal value As String)
            mBaseQuery = value
        End Set
    End Property
#End Region

    'This function is set to remove hash for sqlite
    Private Function IsHashReq(Optional ByVal IsHashRequired As Object = Nothing) As String
        ' Under the same state test used by BoolConversion, the text for key Str30 is returned
        ' whatever the flag says; otherwise the flag chooses between Str173 and Str30.
        ' IsComparable places the returned text on both sides of each date or time value.
        Dim str As String = ""
        If (AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4) Then
            Return EncDec.Dec(String_Array_Dic("Str30"))
        ElseIf IsHashRequired Then
            Return EncDec.Dec(String_Array_Dic("Str173"))
        Else
            Return EncDec.Dec(String_Array_Dic("Str30"))
        End If


    End Function
    ''' <summary>
    ''' Chooses the form of a Boolean value by the same AppState test as IsHashReq, so both helpers
    ''' always switch together: 1 or 0 when ValidationCode is 3 or SessionStatus is 4, otherwise
    ''' True or False. A value that does not compare equal to True gives 0 or False.
    ''' </summary>
    Private Function BoolConversion(IsBool As Object) As Object
        If (AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4) Then
            If IsBool = True Then
                Return 1
            Else
                Return 0
            End If
        Else
            If IsBool = True Then
                Return True
            Else
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' The criteria table must exist before Add is called, so it is built here rather than on first
    ''' use.
    ''' </summary>
    Public Sub New()
        InitializeFilterTable()
    End Sub

    ''' <summary>
    ''' Validates the operator and value combination first, then stores a row. Operator and type
    ''' support are not checked here, so an unsupported pair such as Contains with NumericType is
    ''' accepted now and fails only when GetQuery reaches it.
    ''' </summary>
    Public Sub Add(ByVal FieldName As String, ByVal comparisionoperator As ComparisionOperator, ByVal ConditonDatatype _
                   As DataType, ByVal condition1 As Object, Optional ByVal condition2 As Object = Nothing, _
                   Optional ByVal DateWithHash As Boolean = True)
        Dim dr As DataRow
        Try
            ' A second value is rejected for every operator other than Between and NotBetween.
            ' Only IsNothing is tested, so DBNull or an empty string counts as a supplied value.
            If (comparisionoperator <> comparisionoperator.Between AndAlso comparisionoperator _
                <> comparisionoperator.NotBetween) And Not IsNothing(condition2) Then
                Err.Raise(-1, "ClsConditionBuilder", _
                          EncDec.Dec(String_Array_Dic("Str919")) & comparisionoperator.ToString() & _
                          EncDec.Dec(String_Array_Dic("Str925")), Nothing, Nothing)
            ElseIf (comparisionoperator = comparisionoperator.Between Or _
                    comparisionoperator = comparisionoperator.NotBetween) And (IsNothing(condition1) Or _
                     IsNothing(condition2)) Then
                ' Between and NotBetween need both bounds; for example, Add("Age", Between,
                ' NumericType, 18) leaves condition2 as Nothing and raises error -1 with source
                ' "ClsConditionBuilder".
                Err.Raise(-1, "ClsConditionBuilder", _
                          EncDec.Dec(String_Array_Dic("Str887")) & comparisionoperator.ToString() & _
                           EncDec.Dec(String_Array_Dic("Str925")), Nothing, Nothing)
            End If
        Catch ex As Exception
            Throw ex
        End Try


        ' The row is created only after validation, so a rejected call leaves the criteria table
        ' unchanged.
        dr = mDTCriteria.NewRow()
        Try
            dr(EncDec.Dec(String_Array_Dic("Str981"))) = FieldName
            dr(EncDec.Dec(String_Array_Dic("Str1013"))) = comparisionoperator
            dr(EncDec.Dec(String_Array_Dic("Str1019"))) = ConditonDatatype
            dr(EncDec.Dec(String_Array_Dic("Str1063"))) = condition1
            dr(EncDec.Dec(String_Array_Dic("Str1085"))) = condition2
            dr(EncDec.Dec(String_Array_Dic("Str1113"))) = DateWithHash
            ' Adding the row assigns the next auto-increment key, giving 1, 2, 3 and so on in call
            ' order.
            mDTCriteria.Rows.Add(dr)
        Catch ex As Exception
            Throw ex
        Finally
            dr = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the schema Add and GetQuery depend on: an Int64 auto-increment primary key starting
    ''' at 1, a text field-name column, typed operator and data-type columns, and Object columns for
    ''' the two values and the hash flag.
    ''' </summary>
    Private Sub InitializeFilterTable()
        Try
            mDTCriteria = New DataTable()
            mDTCriteria.Columns.Add().ColumnName = EncDec.Dec(String_Array_Dic("Str1157"))
            mDTCriteria.Columns(EncDec.Dec(String_Array_Dic("Str1157"))).DataType = GetType(Int64)
            ' The key column is made the primary key, and the lines after it set auto-increment,
            ' so rows never need an explicit key value.
            mDTCriteria.PrimaryKey = New System.Data.DataColumn() {mDTCriteria.Columns(EncDec.Dec(String_Array_Dic("Str1157")))}
            mDTCriteria.Columns(EncDec.Dec(String_Array_Dic("Str1157"))).AutoIncrement = True
            mDTCriteria.Columns(EncDec.Dec(String_Array_Dic("Str1157"))).AutoIncrementSeed = 1
            mDTCriteria.Columns.Add().ColumnName = EncDec.Dec(String_Array_Dic("Str981"))
            mDTCriteria.Columns(EncDec.Dec(String_Array_Dic("Str981"))).DataType = GetType(System.String)
            mDTCriteria.Columns(EncDec.Dec(String_Array_Dic("Str981"))).DefaultValue = ""
            mDTCriteria.Columns.Add().ColumnName = EncDec.Dec(String_Array_Dic("Str1013"))
            mDTCriteria.Columns(EncDec.Dec(String_Array_Dic("Str1013"))).DataType = GetType(ComparisionOperator)
            mDTCriteria.Columns.Add().ColumnName = EncDec.Dec(String_Array_Dic("Str1019"))
            mDTCriteria.Columns(EncDec.Dec(String_Array_Dic("Str1019"))).DataType = GetType(DataType)
            ' The two value columns are typed Object, so numbers, dates and strings are stored as
            ' passed and converted only later, by CDate or string concatenation in IsComparable.
            mDTCriteria.Columns.Add().ColumnName = EncDec.Dec(String_Array_Dic("Str1063"))
            mDTCriteria.Columns(EncDec.Dec(String_Array_Dic("Str1063"))).DataType = GetType(System.Object)
            mDTCriteria.Columns(EncDec.Dec(String_Array_Dic("Str1063"))).DefaultValue = ""
            mDTCriteria.Columns.Add().ColumnName = EncDec.Dec(String_Array_Dic("Str1085"))
            mDTCriteria.Columns(EncDec.Dec(String_Array_Dic("Str1085"))).DataType = GetType(System.Object)
            mDTCriteria.Columns(EncDec.Dec(String_Array_Dic("Str1085"))).DefaultValue = ""
            ' The hash flag is stored as Object, which is why IsComparable receives it through an
            ' Object-to-Boolean conversion when the row is read back.
            mDTCriteria.Columns.Add().ColumnName = EncDec.Dec(String_Array_Dic("Str1113"))
            mDTCriteria.Columns(EncDec.Dec(String_Array_Dic("Str1113"))).DataType = GetType(System.Object)
            mDTCriteria.Columns(EncDec.Dec(String_Array_Dic("Str1113"))).DefaultValue = ""
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Combines BaseQuery with one fragment per stored row. Any error from IsComparable, such as an
    ''' unsupported operator and type pair, ends the whole call, so no partial query is returned.
    ''' </summary>
    Public Function GetQuery() As String
        Dim sb As New StringBuilder
        Dim Ul_parametersQuery As String = Nothing
        Try
            ' Each fragment is the Str1203 text, then the field name exactly as given, then the
            ' operator text from IsComparable.
            For Each dr As DataRow In mDTCriteria.Rows
                sb.Append(EncDec.Dec(String_Array_Dic("Str1203")) & dr(EncDec.Dec(String_Array_Dic("Str981"))) & _
                IsComparable(dr(EncDec.Dec(String_Array_Dic("Str1013"))), dr(EncDec.Dec(String_Array_Dic("Str1019"))), dr(EncDec.Dec(String_Array_Dic("Str1063"))), dr(EncDec.Dec(String_Array_Dic("Str1085"))), dr(EncDec.Dec(String_Array_Dic("Str1113")))))
            Next
            ' With no rows the string builder is empty, and BaseQuery comes back unchanged.
            If sb.ToString() <> "" Then
                ' In VB an unset BaseQuery of Nothing compares equal to "", so it also takes the
                ' empty-base branch below.
                If BaseQuery <> "" Then
                    ' A case-sensitive search: if BaseQuery already contains the Str1297 text, the
                    ' trimmed fragments are appended with their leading text kept, so the first
                    ' condition joins onto what the base query already holds.
                    If InStr(BaseQuery, EncDec.Dec(String_Array_Dic("Str1297")), CompareMethod.Binary) > 0 Then
                        Return BaseQuery & Trim(sb.ToString())
                    Else
                        ' Otherwise the Str1311 text is inserted and Mid(...,4) drops the first
                        ' three characters of the trimmed fragments; for a trimmed length of 20,
                        ' characters 4 to 20 remain, 17 in all.
                        Return BaseQuery & EncDec.Dec(String_Array_Dic("Str1311")) & Mid(Trim(sb.ToString()), 4)
                    End If

                Else
                    ' With no base query only the fragments are returned, stripped of their first
                    ' three characters in the same way.
                    Return BaseQuery & Mid(Trim(sb.ToString()), 4)
                End If
            Else
                Return BaseQuery
            End If

        Catch ex As Exception
            Throw ex
        Finally
            Dim dr As DataRow = Nothing
            ' The Finally block runs after every return or exception, so the criteria table is
            ' disposed at the end of each GetQuery call.
            mDTCriteria.Dispose()
        End Try
    End Function

    'And the function to build the condition on the basis of comparsion oeprator selected
    Private Function IsComparable(ByVal ComparisonBetween As ComparisionOperator, ByVal condType As DataType, ByVal cond1 As _
                                  Object, Optional ByVal cond2 As Object = Nothing, Optional ByVal DateWithHash As Boolean = True)
        ' Returns the text that follows the field name for one criterion. Any operator and type
        ' pair not handled below leaves the result empty, and that empty result becomes an error
        ' at the end.
        Try
            Dim strResult As String = ""

            ' Computed once per criterion, so the same text brackets each date or time value,
            ' including both bounds of a range.
            Dim HashToAdd As String = IsHashReq(DateWithHash)
            ' A quote in a text value is doubled, so the value stays inside its SQL literal.
            If condType = ClsConditionBuilder.DataType.StringType Then cond1 = (cond1 & "").Replace("'", "''")

            ' Operators that take a single value append cond1 after an operator text. String
            ' values sit between opening and closing texts, while numeric values are appended
            ' exactly as passed.
            Select Case ComparisonBetween
                Case ClsConditionBuilder.ComparisionOperator.Equals
                    Select Case condType
                        Case ClsConditionBuilder.DataType.StringType
                            strResult = EncDec.Dec(String_Array_Dic("Str1329")) & cond1 & EncDec.Dec(String_Array_Dic("Str30"))
                        Case ClsConditionBuilder.DataType.NumericType
                            strResult = EncDec.Dec(String_Array_Dic("Str1341")) & cond1
                        Case ClsConditionBuilder.DataType.DateType
                            ' DateType and TimeType differ only in the format text given to
                            ' Format, Str1351 or Str1375; CDate raises an error here if cond1
                            ' cannot be read as a date.
                            strResult = EncDec.Dec(String_Array_Dic("Str1341")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1351"))) & HashToAdd & EncDec.Dec(String_Array_Dic("Str898"))
                        Case ClsConditionBuilder.DataType.TimeType
                            strResult = EncDec.Dec(String_Array_Dic("Str1341")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1375"))) & HashToAdd & EncDec.Dec(String_Array_Dic("Str898"))
                        Case ClsConditionBuilder.DataType.BooleanType
                            ' The Boolean is written in the form chosen by BoolConversion, so the
                            ' same criterion produces different text depending on AppState.
                            strResult = EncDec.Dec(String_Array_Dic("Str1341")) & BoolConversion(cond1)
                    End Select
                Case ClsConditionBuilder.ComparisionOperator.NotEquals
                    Select Case condType
                        Case ClsConditionBuilder.DataType.StringType
                            strResult = EncDec.Dec(String_Array_Dic("Str1395")) & cond1 & EncDec.Dec(String_Array_Dic("Str30"))
                        Case ClsConditionBuilder.DataType.NumericType
                            strResult = EncDec.Dec(String_Array_Dic("Str1409")) & cond1
                        Case ClsConditionBuilder.DataType.DateType
                            strResult = EncDec.Dec(String_Array_Dic("Str1409")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1351"))) & HashToAdd & EncDec.Dec(String_Array_Dic("Str898"))
                        Case ClsConditionBuilder.DataType.TimeType
                            strResult = EncDec.Dec(String_Array_Dic("Str1409")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1375"))) & HashToAdd & EncDec.Dec(String_Array_Dic("Str898"))

                        Case ClsConditionBuilder.DataType.BooleanType
                            strResult = EncDec.Dec(String_Array_Dic("Str1409")) & BoolConversion(cond1)

                    End Select
                ' A range is written as the Str1421 text, then the lower value, a joining text,
                ' and the upper value. Numeric bounds use Str1203 as the joining text, the same
                ' text that starts every fragment in GetQuery, while date and time bounds use
                ' Str1443.
                Case ClsConditionBuilder.ComparisionOperator.Between
                    Select Case condType
                        Case ClsConditionBuilder.DataType.NumericType
                            strResult = EncDec.Dec(String_Array_Dic("Str1421")) & cond1 & EncDec.Dec(String_Array_Dic("Str1203")) & cond2

                        Case ClsConditionBuilder.DataType.DateType
                            strResult = EncDec.Dec(String_Array_Dic("Str1421")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1351"))) & HashToAdd & EncDec.Dec(String_Array_Dic("Str1443")) & HashToAdd & Format(CDate(cond2), EncDec.Dec(String_Array_Dic("Str1351"))) & HashToAdd & EncDec.Dec(String_Array_Dic("Str898"))
                        Case ClsConditionBuilder.DataType.TimeType
                            strResult = EncDec.Dec(String_Array_Dic("Str1421")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1375"))) & HashToAdd & EncDec.Dec(String_Array_Dic("Str1443")) & HashToAdd & Format(CDate(cond2), EncDec.Dec(String_Array_Dic("Str1375"))) & HashToAdd & EncDec.Dec(String_Array_Dic("Str898"))

                    End Select
                ' Contains, BeginsWith and EndsWith each pair one opening text with one closing
                ' text: Contains uses Str1452 and Str1470, BeginsWith uses Str1477 and Str1470,
                ' and EndsWith uses Str1452 with Str30.
                Case ClsConditionBuilder.ComparisionOperator.Contains
                    If condType = ClsConditionBuilder.DataType.StringType Then
                        strResult = EncDec.Dec(String_Array_Dic("Str1452")) & cond1 & EncDec.Dec(String_Array_Dic("Str1470"))
                    End If

                Case ClsConditionBuilder.ComparisionOperator.BeginsWith
                    If condType = ClsConditionBuilder.DataType.StringType Then
                        strResult = EncDec.Dec(String_Array_Dic("Str1477")) & cond1 & EncDec.Dec(String_Array_Dic("Str1470"))
                    End If
                Case ClsConditionBuilder.ComparisionOperator.EndsWith
                    If condType = ClsConditionBuilder.DataType.StringType Then
                        strResult = EncDec.Dec(String_Array_Dic("Str1452")) & cond1 & EncDec.Dec(String_Array_Dic("Str30"))
                    End If
                ' The four ordering operators close a date or time value with HashToAdd alone,
                ' whereas Equals, NotEquals and the range operators also append the Str898 text.
                Case ClsConditionBuilder.ComparisionOperator.GreaterThan
                    Select Case condType
                        Case ClsConditionBuilder.DataType.NumericType
                            strResult = EncDec.Dec(String_Array_Dic("Str1495")) & cond1

                        Case ClsConditionBuilder.DataType.DateType
                            strResult = EncDec.Dec(String_Array_Dic("Str1495")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1351"))) & HashToAdd & ""
                        Case ClsConditionBuilder.DataType.TimeType
                            strResult = EncDec.Dec(String_Array_Dic("Str1495")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1375"))) & HashToAdd & ""
                    End Select
                Case ClsConditionBuilder.ComparisionOperator.LesserThan
                    Select Case condType
                        Case ClsConditionBuilder.DataType.NumericType
                            strResult = EncDec.Dec(String_Array_Dic("Str1507")) & cond1

                        Case ClsConditionBuilder.DataType.DateType
                            strResult = EncDec.Dec(String_Array_Dic("Str1507")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1351"))) & HashToAdd & ""
                        Case ClsConditionBuilder.DataType.TimeType
                            strResult = EncDec.Dec(String_Array_Dic("Str1507")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1375"))) & HashToAdd & ""

                    End Select
                Case ClsConditionBuilder.ComparisionOperator.GreaterThanEquals
                    Select Case condType
                        Case ClsConditionBuilder.DataType.NumericType
                            strResult = EncDec.Dec(String_Array_Dic("Str1513")) & cond1

                        Case ClsConditionBuilder.DataType.DateType
                            strResult = EncDec.Dec(String_Array_Dic("Str1513")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1351"))) & HashToAdd & ""
                        Case ClsConditionBuilder.DataType.TimeType
                            strResult = EncDec.Dec(String_Array_Dic("Str1513")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1375"))) & HashToAdd & ""

                    End Select
                Case ClsConditionBuilder.ComparisionOperator.LesserThanEquals
                    Select Case condType
                        Case ClsConditionBuilder.DataType.NumericType
                            strResult = EncDec.Dec(String_Array_Dic("Str1519")) & cond1

                        Case ClsConditionBuilder.DataType.DateType
                            strResult = EncDec.Dec(String_Array_Dic("Str1519")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1351"))) & HashToAdd & ""
                        Case ClsConditionBuilder.DataType.TimeType
                            strResult = EncDec.Dec(String_Array_Dic("Str1519")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1375"))) & HashToAdd & ""

                    End Select

                ' The negative pattern operators mirror the positive ones. Str1523 opens both
                ' DoesNotContains and DoesNotEndWith, which differ only in their closing text.
                Case ClsConditionBuilder.ComparisionOperator.DoesNotContains
                    If condType = ClsConditionBuilder.DataType.StringType Then
                        strResult = EncDec.Dec(String_Array_Dic("Str1523")) & cond1 & EncDec.Dec(String_Array_Dic("Str1470"))
                    End If
                Case ClsConditionBuilder.ComparisionOperator.DoesNotBeginWith
                    If condType = ClsConditionBuilder.DataType.StringType Then
                        strResult = EncDec.Dec(String_Array_Dic("Str1543")) & cond1 & EncDec.Dec(String_Array_Dic("Str1470"))
                    End If
                Case ClsConditionBuilder.ComparisionOperator.DoesNotEndWith
                    If condType = ClsConditionBuilder.DataType.StringType Then
                        strResult = EncDec.Dec(String_Array_Dic("Str1523")) & cond1 & EncDec.Dec(String_Array_Dic("Str30"))
                    End If
                ' Built the same way as Between, but opened with the Str1561 text; Add has already
                ' ensured both bounds are present.
                Case ClsConditionBuilder.ComparisionOperator.NotBetween
                    Select Case condType
                        Case ClsConditionBuilder.DataType.NumericType
                            strResult = EncDec.Dec(String_Array_Dic("Str1561")) & cond1 & EncDec.Dec(String_Array_Dic("Str1203")) & cond2

                        Case ClsConditionBuilder.DataType.DateType
                            strResult = EncDec.Dec(String_Array_Dic("Str1561")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1351"))) & HashToAdd & EncDec.Dec(String_Array_Dic("Str1443")) & HashToAdd & Format(CDate(cond2), EncDec.Dec(String_Array_Dic("Str1351"))) & HashToAdd & EncDec.Dec(String_Array_Dic("Str898"))
                        Case ClsConditionBuilder.DataType.TimeType
                            strResult = EncDec.Dec(String_Array_Dic("Str1561")) & HashToAdd & Format(CDate(cond1), EncDec.Dec(String_Array_Dic("Str1375"))) & HashToAdd & EncDec.Dec(String_Array_Dic("Str1443")) & HashToAdd & Format(CDate(cond2), EncDec.Dec(String_Array_Dic("Str1375"))) & HashToAdd & EncDec.Dec(String_Array_Dic("Str898"))

                    End Select
            End Select
            ' Reached with an empty result for StringType or BooleanType ranges and ordering
            ' comparisons, for non-string pattern operators, and for any value outside the enums;
            ' it raises error -1 with source "ClsConditionBuilder".
            If strResult = "" Then
                Err.Raise(-1, "ClsConditionBuilder", EncDec.Dec(String_Array_Dic("Str1591")), Nothing, Nothing)
            End If
            Return strResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function


End Class
