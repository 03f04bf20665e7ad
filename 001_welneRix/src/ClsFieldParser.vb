''' <summary>
''' Builds SQL text fragments for two dialects. Every method tests the same pair of AppState2
''' values, and either match selects the IIF/ISNULL style output. Field names and values are spliced
''' in as raw SQL text, so callers must pass expressions that are already valid in the target
''' dialect.
''' </summary>
Public Class ClsFieldParser
    Public Enum dateformat
        ddMMyyyy = 1
        ddMMyy = 2
        yyyyMMdd = 3
        yyMMdd = 4
        ddMMMyy = 5
        ddMMMyyyy = 6
    End Enum

    Public Enum TimeFormat
        hhmmss = 1
        hhmm = 2
    End Enum
    Public Enum DateInterval
        year = 1
        month = 2
        day = 3
        week = 4
        hour = 5
        minute = 6
        seconds = 7
    End Enum
    Public Enum ComparisionOperator
        Equals = 1
        NotEquals = 2
    End Enum
    Public Shared Function FieldIsNull(ByVal Fieldname As String, ByVal TrueCond As String) As String
        Dim filter As String = Nothing
        Try
            ' An empty TrueCond is replaced by a fixed literal so the expression never ends with a
            ' missing value. A non-empty TrueCond is inserted as-is, so string values must carry
            ' their own quotes.
            If TrueCond = "" Then
                TrueCond = "['' OR '   ']"
            End If
            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then

                filter = "IIF(ISNULL(" + Fieldname + ")," + TrueCond + ")"
            Else
                filter = "CASE WHEN  " + Fieldname + " IS NULL THEN " + TrueCond + " ELSE " + Fieldname + " END"

            End If
        Catch ex As Exception
            Throw (ex)
        End Try
        Return filter
    End Function
    Public Shared Function FieldIsNull(ByVal Fieldname As String, ByVal TrueCond As Int32) As String
        Dim filter As String = Nothing
        Try

            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then
                filter = "IIF(ISNULL(" + Fieldname + ")," & TrueCond & ")"
            Else
                ' The integer is turned into text by &. For example, field "qty" with 0 gives
                ' "CASE WHEN qty IS NULL THEN 0 ELSE qty END".
                filter = "CASE WHEN " + Fieldname + " IS NULL THEN " & TrueCond & " ELSE " + Fieldname + " END"

            End If
        Catch ex As Exception
            Throw (ex)
        End Try
        Return filter
    End Function
    Public Shared Function FieldIsNull(ByVal Fieldname As String, ByVal TrueCond As Boolean) As String
        Dim filter As String = Nothing
        Try

            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then
                TrueCond = CBool(TrueCond)


                filter = "IIF(ISNULL(" + Fieldname + ")," & TrueCond & ")"
            Else
                TrueCond = CInt(TrueCond)
                filter = "CASE WHEN " + Fieldname + " IS NULL THEN " & TrueCond & " ELSE " + Fieldname + " END"

            End If
        Catch ex As Exception
            Throw (ex)
        End Try
        Return filter
    End Function

    Public Shared Function FormatDateField(ByVal Fieldname As String, ByVal dateformat As dateformat, ByVal seperator As String) As String
        Dim formatstring As String

        Try
            ' This test is the negation of the one used elsewhere, so here the first branch is the
            ' CONVERT style rather than the IIF style. Both sides must change together or the
            ' dialects swap.
            If AppState.AppState2.ValidationCode <> 3 And AppState.AppState2.SessionStatus <> 4 Then


                ' The CONVERT style numbers pair up: 3/103, 12/112 and 6/106 are the same layout
                ' without and with the century. An enum value not listed leaves formatstring as
                ' Nothing, and Nothing is returned.
                Select Case dateformat
                    Case dateformat.ddMMyy
                        formatstring = "CONVERT(DATETIME," + Fieldname + ",isnull(" + seperator + ",'') + isnull(" + seperator + ",'') + 3)"

                    Case dateformat.ddMMyyyy
                        formatstring = "CONVERT(DATETIME," + Fieldname + ",isnull(" + seperator + ",'') + isnull(" + seperator + ",'') + 103)"

                    Case dateformat.yyMMdd
                        formatstring = "CONVERT(DATETIME," + Fieldname + ",isnull(" + seperator + ",'') + isnull(" + seperator + ",'') + 12)"

                    Case dateformat.yyyyMMdd
                        formatstring = "CONVERT(DATETIME," + Fieldname + ",isnull(" + seperator + ",'') + isnull(" + seperator + ",'') + 112)"

                    Case dateformat.ddMMMyy
                        formatstring = "CONVERT(DATETIME," + Fieldname + ",isnull(" + seperator + ",'') + isnull(" + seperator + ",'') + 6)"

                    Case dateformat.ddMMMyyyy
                        formatstring = "CONVERT(DATETIME," + Fieldname + ",isnull(" + seperator + ",'') + isnull(" + seperator + ",'') + 106)"

                End Select
            Else
                Select Case dateformat
                    Case dateformat.ddMMyy
                        formatstring = "" + Fieldname + "" + seperator + ",''))"

                    Case dateformat.ddMMyyyy
                        formatstring = "" + Fieldname + "" + seperator + ",''))"

                    Case dateformat.yyMMdd
                        formatstring = "" + Fieldname + "" + seperator + ",''))"

                    Case dateformat.yyyyMMdd
                        formatstring = "" + Fieldname + "" + seperator + ",''))"

                    Case dateformat.ddMMMyy
                        formatstring = "" + Fieldname + "" + seperator + ",''))"

                    Case dateformat.ddMMMyyyy
                        formatstring = "" + Fieldname + "" + seperator + ",''))"

                End Select
            End If
            Return formatstring

        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    Public Shared Function ConvertToString(ByVal Fieldname As String) As String
        Dim formatstring As String
        Try
            ' CSTR and VARCHAR(MAX) both convert without a length limit, so no size is needed.
            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then
                formatstring = "CSTR(" + Fieldname + ")"
            Else
                formatstring = "CONVERT(VARCHAR(MAX)," + Fieldname + ")"

            End If
            Return formatstring
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Shared Function FormatTimeField(ByVal Fieldname As String, ByVal timeformat As TimeFormat, ByVal seperator As String) As String
        Dim formatstring As String

        Try
            If AppState.AppState2.ValidationCode <> 3 And AppState.AppState2.SessionStatus <> 4 Then


                ' A format value not listed leaves formatstring as Nothing, and Nothing is
                ' returned.
                Select Case timeformat
                    Case timeformat.hhmm
                        formatstring = "CONVERT(TIME," + Fieldname + ",isnull(" + seperator + ",''))"

                    Case timeformat.hhmmss
                        formatstring = "CONVERT(TIME," + Fieldname + ",isnull(" + seperator + ",'') + isnull(" + seperator + ",'')"

                End Select
            Else
                Select Case timeformat
                    Case timeformat.hhmm
                        formatstring = "TIMEVALUE(Format(" + Fieldname + ",isnull(" + seperator + ",''))"

                    Case timeformat.hhmmss
                        formatstring = "TIMEVALUE(Format(" + Fieldname + ", 'dd'" + seperator + "'yyyy'))"
                End Select

            End If
            Return formatstring

        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    Public Shared Function DbDateAdd(ByVal dateinterval As DateInterval, ByVal number As Double, ByVal value As String) As String
        Dim formatstring As String = ""

        Try
            ' Both branches emit identical text. The number goes in through &, so it uses the
            ' current culture's format. For example, -1.5 with day and "d" gives
            ' "dateadd(DAY,-1.5,d)".
            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then


                formatstring = "dateadd(" + ParseDateInterval(dateinterval) + "," & number & "," + value + ")"

            Else

                formatstring = "dateadd(" + ParseDateInterval(dateinterval) + "," & number & "," + value + ")"

            End If
            Return formatstring

        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    Public Shared Function DbDatePart(ByVal dateinterval As DateInterval, ByVal value As String) As String
        Dim formatstring As String = ""

        Try
            ' Both branches emit identical text.
            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then


                formatstring = "datepart(" + ParseDateInterval(dateinterval) + "," + value + ")"

            Else

                formatstring = "datepart(" + ParseDateInterval(dateinterval) + "," + value + ")"

            End If
            Return formatstring

        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    ''' <summary>
    ''' Only year, month and day map to a keyword. Week, hour, minute and seconds return "", so
    ''' DbDateAdd and DbDatePart then emit an empty first argument.
    ''' </summary>
    Public Shared Function ParseDateInterval(ByVal dateinterval As DateInterval) As String
        Dim formatstring As String = ""

        Try
            Select Case dateinterval
                Case dateinterval.day
                    formatstring = "DAY"
                Case dateinterval.month
                    formatstring = "MONTH"
                Case dateinterval.year
                    formatstring = "YEAR"


            End Select
            Return formatstring

        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    ''' <summary>
    ''' No return type is declared, so this returns Object holding the built string.
    ''' </summary>
    Public Shared Function GetMonthname(ByVal Fieldname As String, Optional ByVal Shortname As Boolean = False)
        Dim formatstring As String = Nothing

        Try
            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then

                formatstring = "monthname(" + Fieldname + ")"

            Else
                ' Shortname only reaches this branch. The monthname branch ignores it.
                formatstring = "datename(month," + Fieldname + ",default," & Shortname & ")"

            End If
        Catch ex As Exception
            Throw (ex)
        End Try
        Return formatstring
    End Function
    ''' <summary>
    ''' Any operator other than Equals is treated as not-equals.
    ''' </summary>
    Public Shared Function FieldIsBoolean(ByVal Fieldname As String, ByVal Condition As Boolean, ByVal comparisionoperator As ComparisionOperator) As String
        Dim formatstring As String = Nothing
        Try

            ' This branch compares against the digits 1 or 0. For example, ("Active", True,
            ' NotEquals) gives "Active<> 1".
            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then
                If comparisionoperator = ClsFieldParser.ComparisionOperator.Equals Then
                    If Condition = True Then
                        formatstring = Fieldname + "= " & 1
                    Else
                        formatstring = Fieldname + "= " & 0
                    End If

                Else
                    If Condition = True Then
                        formatstring = Fieldname + "<> " & 1
                    Else
                        formatstring = Fieldname + "<> " & 0

                    End If

                End If
            Else
                ' Here the Boolean is concatenated directly, so the text ends in True or False
                ' rather than a digit.
                If comparisionoperator = ClsFieldParser.ComparisionOperator.Equals Then
                    formatstring = Fieldname + "= " & Condition
                Else
                    formatstring = Fieldname + "<> " & Condition


                End If
            End If

        Catch ex As Exception
            Throw (ex)
        End Try
        Return formatstring
    End Function
    Public Shared Function ConvertToString(ByVal Fieldname As String, ByVal convertsize As Long) As String
        Dim formatstring As String
        Try
            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then
                formatstring = "CONVERT(VARCHAR(" + Fieldname + "), IIF(ISNULL(" & convertsize & "))"

            Else
                ' convertsize is not used in this branch; the result is always VARCHAR(MAX).
                formatstring = "CONVERT(VARCHAR(MAX)," + Fieldname + ")"

            End If
            Return formatstring
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    Public Shared Function ConvertToInteger(ByVal Fieldname As String) As String
        Dim formatstring As String
        Try
            ' The two dialects differ in width: INT in the first branch and BIGINT in the second.
            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then
                formatstring = "CONVERT(INT, " + Fieldname + ")"

            Else
                formatstring = "CONVERT(BIGINT," + Fieldname + ")"

            End If
            Return formatstring
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    Public Shared Function ConvertToNumber(ByVal Fieldname As String, ByVal fldPrecision As Integer, ByVal fldScale As Integer) As String
        Dim formatstring As String
        Try
            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then
                formatstring = "CONVERT(NUMERIC( " + Fieldname + "), IIF(ISNULL(" & fldPrecision & "," & fldScale & "))"

            Else
                ' Precision and scale are ignored here. SQL Server's plain NUMERIC defaults to
                ' scale 0, so no fractional digits are kept.
                formatstring = "CONVERT(NUMERIC," + Fieldname + ")"

            End If
            Return formatstring
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    Public Shared Function datediffformat(ByVal interval As DateInterval, ByVal dateField1 As String, ByVal dateField2 As String) As String
        Dim formatstring As String = Nothing
        Try
            ' The two branches differ only in the minute code, MI here and NN below. Keep that
            ' split when editing. The count runs from dateField1 to dateField2 and is positive
            ' when dateField2 is later. An interval not listed returns Nothing.
            If AppState.AppState2.ValidationCode <> 3 And AppState.AppState2.SessionStatus <> 4 Then
                Select Case interval
                    Case DateInterval.year
                        formatstring = "DATEDIFF( YY, " + dateField1 + "," + dateField2 + ")"
                    Case DateInterval.month
                        formatstring = "DATEDIFF( MM, " + dateField1 + "," + dateField2 + ")"
                    Case DateInterval.week
                        formatstring = "DATEDIFF( WW, " + dateField1 + "," + dateField2 + ")"
                    Case DateInterval.day
                        formatstring = "DATEDIFF( DD, " + dateField1 + "," + dateField2 + ")"
                    Case DateInterval.hour
                        formatstring = "DATEDIFF( HH, " + dateField1 + "," + dateField2 + ")"
                    Case DateInterval.minute
                        formatstring = "DATEDIFF( MI, " + dateField1 + "," + dateField2 + ")"
                    Case DateInterval.seconds
                        formatstring = "DATEDIFF( SS, " + dateField1 + "," + dateField2 + ")"
                End Select
            Else
                Select Case interval
                    Case DateInterval.year
                        formatstring = "DATEDIFF( YY, " + dateField1 + "," + dateField2 + ")"
                    Case DateInterval.month
                        formatstring = "DATEDIFF( MM, " + dateField1 + "," + dateField2 + ")"
                    Case DateInterval.week
                        formatstring = "DATEDIFF( WW, " + dateField1 + "," + dateField2 + ")"
                    Case DateInterval.day
                        formatstring = "DATEDIFF( DD, " + dateField1 + "," + dateField2 + ")"
                    Case DateInterval.hour
                        formatstring = "DATEDIFF( HH, " + dateField1 + "," + dateField2 + ")"
                    Case DateInterval.minute
                        formatstring = "DATEDIFF( NN, " + dateField1 + "," + dateField2 + ")"
                    Case DateInterval.seconds
                        formatstring = "DATEDIFF( SS, " + dateField1 + "," + dateField2 + ")"
                End Select
            End If
            Return formatstring

        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

End Class
