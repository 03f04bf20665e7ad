''' <summary>
''' Builds query-expression text for field handling in one of two SQL dialects, and every method
''' except ParseDateInterval picks the dialect again on each call from AppState.AppState2. When
''' ValidationCode is 3 or SessionStatus is 4, the IIF, ISNULL, Format and CSTR forms are produced;
''' otherwise the CASE and CONVERT forms are produced. All members are shared functions that splice
''' caller-supplied field names and expressions into the returned string as given, so callers must
''' pass text that is already valid in the target dialect. The enums choose the layout, time format,
''' interval and comparison, and ParseDateInterval supplies the interval keyword for DbDateAdd and
''' DbDatePart. Each method catches any exception and throws it again, so failures reach the caller.
''' </summary>
Public Class ClsFieldParser
    ''' <summary>
    ''' Each name gives the order of day, month and year. MMM is the month shown by name: 'mmm' in
    ''' the Format branch and CONVERT styles 6 and 106 in the other.
    ''' </summary>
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
    ''' <summary>
    ''' ParseDateInterval and datediffformat each map these members to their own keywords, so a new
    ''' member needs a case in both.
    ''' </summary>
    Public Enum DateInterval
        year = 1
        month = 2
        day = 3
        week = 4
        hour = 5
        minute = 6
        seconds = 7
    End Enum
    ''' <summary>
    ''' FieldIsBoolean treats any value other than Equals as NotEquals.
    ''' </summary>
    Public Enum ComparisionOperator
        Equals = 1
        NotEquals = 2
    End Enum
    Public Shared Function FieldIsNull(ByVal Fieldname As String, ByVal TrueCond As String) As String
        Dim filter As String = Nothing
        Try
            ' Nothing also compares equal to "" in Visual Basic, so a missing TrueCond gets the
            ' same fixed bracketed text. Any other TrueCond is inserted as it is, so a text value
            ' must arrive already quoted, e.g. "'n/a'".
            If TrueCond = "" Then
                TrueCond = "['' OR '   ']"
            End If
            ' For example, FieldIsNull("Name", "'n/a'") gives "IIF(ISNULL(Name),'n/a',Name)" here,
            ' and "CASE WHEN  Name IS NULL THEN 'n/a' ELSE Name END" (two spaces after WHEN) in
            ' the other branch.
            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then

                filter = "IIF(ISNULL(" + Fieldname + ")," + TrueCond + "," + Fieldname + ")"
            Else
                filter = "CASE WHEN  " + Fieldname + " IS NULL THEN " + TrueCond + " ELSE " + Fieldname + " END"

            End If
        Catch ex As Exception
            Throw (ex)
        End Try
        Return filter
    End Function
    ''' <summary>
    ''' The number is joined with &amp;, which writes its plain decimal text, so TrueCond 0 with
    ''' field Qty gives "CASE WHEN Qty IS NULL THEN 0 ELSE Qty END" and -1 gives "-1".
    ''' </summary>
    Public Shared Function FieldIsNull(ByVal Fieldname As String, ByVal TrueCond As Int32) As String
        Dim filter As String = Nothing
        Try

            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then
                filter = "IIF(ISNULL(" + Fieldname + ")," & TrueCond & "," + Fieldname + ")"
            Else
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


                ' Joining a Boolean with & writes "True" or "False", so FieldIsNull("Active",
                ' True) gives "IIF(ISNULL(Active),True,Active)".
                filter = "IIF(ISNULL(" + Fieldname + ")," & TrueCond & "," + Fieldname + ")"
            Else
                ' This dialect takes 1 or 0 for a Boolean.
                Dim TrueValue As Integer = If(TrueCond, 1, 0)
                filter = "CASE WHEN " + Fieldname + " IS NULL THEN " & TrueValue & " ELSE " + Fieldname + " END"

            End If
        Catch ex As Exception
            Throw (ex)
        End Try
        Return filter
    End Function

    Public Shared Function FormatDateField(ByVal Fieldname As String, ByVal dateformat As dateformat, ByVal seperator As String) As String
        Dim formatstring As String

        Try
            ' This test is the exact negation of the one used in FieldIsNull, so it makes the same
            ' split between dialects with the two branches in the opposite order.
            If AppState.AppState2.ValidationCode <> 3 And AppState.AppState2.SessionStatus <> 4 Then


                ' The CONVERT style numbers pair up: 3/103, 12/112 and 6/106 are the same layout
                ' without and with the century. The style fixes the separator, so seperator is not
                ' used here. An enum value not listed leaves formatstring as Nothing, and Nothing is
                ' returned.
                Select Case dateformat
                    ' CONVERT with a style reads the field as text in that layout and yields a
                    ' DATETIME value, whereas the Format branch below turns a date into text.
                    Case dateformat.ddMMyy
                        formatstring = "CONVERT(DATETIME," + Fieldname + ",3)"

                    Case dateformat.ddMMyyyy
                        formatstring = "CONVERT(DATETIME," + Fieldname + ",103)"

                    Case dateformat.yyMMdd
                        formatstring = "CONVERT(DATETIME," + Fieldname + ",12)"

                    Case dateformat.yyyyMMdd
                        formatstring = "CONVERT(DATETIME," + Fieldname + ",112)"

                    Case dateformat.ddMMMyy
                        formatstring = "CONVERT(DATETIME," + Fieldname + ",6)"

                    Case dateformat.ddMMMyyyy
                        formatstring = "CONVERT(DATETIME," + Fieldname + ",106)"

                End Select
            Else
                ' Format codes follow Visual Basic, where mm is the month number and mmm the short
                ' month name. seperator sits between & operators, so it must itself be an
                ' expression, e.g. "'/'" gives Format(d,'dd' & '/' & 'mm' & '/' & 'yy').
                Select Case dateformat
                    Case dateformat.ddMMyy
                        formatstring = "Format(" + Fieldname + ",'dd' & " + seperator + " & 'mm' & " + seperator + " & 'yy')"

                    Case dateformat.ddMMyyyy
                        formatstring = "Format(" + Fieldname + ",'dd' & " + seperator + " & 'mm' & " + seperator + " & 'yyyy')"

                    Case dateformat.yyMMdd
                        formatstring = "Format(" + Fieldname + ",'yy' & " + seperator + " & 'mm' & " + seperator + " & 'dd')"

                    Case dateformat.yyyyMMdd
                        formatstring = "Format(" + Fieldname + ",'yyyy' & " + seperator + " & 'mm' & " + seperator + " & 'dd')"

                    Case dateformat.ddMMMyy
                        formatstring = "Format(" + Fieldname + ",'dd' & " + seperator + " & 'mmm' & " + seperator + " & 'yy')"

                    Case dateformat.ddMMMyyyy
                        formatstring = "Format(" + Fieldname + ",'dd' & " + seperator + " & 'mmm' & " + seperator + " & 'yyyy')"

                End Select
            End If
            ' In this branch too, an enum value not listed leaves formatstring as Nothing, and
            ' Nothing is what is returned.
            Return formatstring

        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    Public Shared Function ConvertToString(ByVal Fieldname As String) As String
        Dim formatstring As String
        Try
            ' For a field Code this gives "CSTR(Code)" or "CONVERT(VARCHAR(MAX),Code)". The second
            ' form has no length cap.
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
            ' This is the same dialect split as in FormatDateField, written as the negated test.
            If AppState.AppState2.ValidationCode <> 3 And AppState.AppState2.SessionStatus <> 4 Then


                ' Style 108 is hh:mi:ss, and the text is cut to the requested parts before it becomes
                ' a time; seperator is not used here. A format value not listed leaves formatstring
                ' as Nothing, and Nothing is returned.
                Select Case timeformat
                    Case timeformat.hhmm
                        ' A value of 14:05:30 becomes "14:05" after the cut to five characters,
                        ' which then converts to the time 14:05:00.
                        formatstring = "CONVERT(TIME,CONVERT(VARCHAR(5)," + Fieldname + ",108))"

                    Case timeformat.hhmmss
                        formatstring = "CONVERT(TIME,CONVERT(VARCHAR(8)," + Fieldname + ",108))"

                End Select
            Else
                ' nn is the Format code for minutes, because mm means month. seperator must be an
                ' expression as in FormatDateField, and TIMEVALUE turns the built text back into a
                ' time value.
                Select Case timeformat
                    Case timeformat.hhmm
                        formatstring = "TIMEVALUE(Format(" + Fieldname + ",'hh' & " + seperator + " & 'nn'))"

                    Case timeformat.hhmmss
                        formatstring = "TIMEVALUE(Format(" + Fieldname + ",'hh' & " + seperator + " & 'nn' & " + seperator + " & 'ss'))"
                End Select

            End If
            Return formatstring

        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    ''' <summary>
    ''' value is any date expression and is inserted as it is. number may be fractional or negative
    ''' to go back in time.
    ''' </summary>
    Public Shared Function DbDateAdd(ByVal dateinterval As DateInterval, ByVal number As Double, ByVal value As String) As String
        Dim formatstring As String = ""

        Try
            ' Both branches emit identical text. The number is written with a point whatever the
            ' culture. For example, -1.5 with day and "d" gives "dateadd(DAY,-1.5,d)".
            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then


                ' ParseDateInterval returns "" for a value it does not list, which would leave
                ' "dateadd(,1,d)".
                formatstring = "dateadd(" + ParseDateInterval(dateinterval) + "," & number.ToString(Globalization.CultureInfo.InvariantCulture) & "," + value + ")"

            Else

                formatstring = "dateadd(" + ParseDateInterval(dateinterval) + "," & number.ToString(Globalization.CultureInfo.InvariantCulture) & "," + value + ")"

            End If
            Return formatstring

        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    Public Shared Function DbDatePart(ByVal dateinterval As DateInterval, ByVal value As String) As String
        Dim formatstring As String = ""

        Try
            ' Both branches emit identical text, e.g. DbDatePart(DateInterval.month, "d") gives
            ' "datepart(MONTH,d)".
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
    ''' Each interval maps to its keyword.
    ''' </summary>
    Public Shared Function ParseDateInterval(ByVal dateinterval As DateInterval) As String
        ' Starting from "" means an unlisted interval returns an empty string rather than Nothing.
        ' seconds maps to the singular keyword SECOND.
        Dim formatstring As String = ""

        Try
            Select Case dateinterval
                Case dateinterval.day
                    formatstring = "DAY"
                Case dateinterval.month
                    formatstring = "MONTH"
                Case dateinterval.year
                    formatstring = "YEAR"
                Case dateinterval.week
                    formatstring = "WEEK"
                Case dateinterval.hour
                    formatstring = "HOUR"
                Case dateinterval.minute
                    formatstring = "MINUTE"
                Case dateinterval.seconds
                    formatstring = "SECOND"


            End Select
            Return formatstring

        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    ''' <summary>
    ''' There is no As clause on the return, so callers receive an Object holding the string, e.g.
    ''' "monthname(d)" or "datename(month,d)" for field d.
    ''' </summary>
    Public Shared Function GetMonthname(ByVal Fieldname As String, Optional ByVal Shortname As Boolean = False)
        Dim formatstring As String = Nothing

        Try
            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then

                formatstring = "monthname(" + Fieldname + ")"

            Else
                ' Both branches give the full month name; Shortname is not used.
                formatstring = "datename(month," + Fieldname + ")"

            End If
        Catch ex As Exception
            Throw (ex)
        End Try
        Return formatstring
    End Function
    Public Shared Function FieldIsBoolean(ByVal Fieldname As String, ByVal Condition As Boolean, ByVal comparisionoperator As ComparisionOperator) As String
        Dim formatstring As String = Nothing
        Try

            ' Both branches give the same text, with no space before the operator. For example,
            ' ("Flag", False, NotEquals) gives "Flag<> 0" and ("Flag", True, Equals) gives "Flag=
            ' 1".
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
                ' This dialect has no True or False literal, so the condition is written as 1 or 0.
                If comparisionoperator = ClsFieldParser.ComparisionOperator.Equals Then
                    formatstring = Fieldname + "= " & If(Condition, 1, 0)
                Else
                    formatstring = Fieldname + "<> " & If(Condition, 1, 0)


                End If
            End If

        Catch ex As Exception
            Throw (ex)
        End Try
        Return formatstring
    End Function
    ''' <summary>
    ''' This overload builds the same text as the single-argument ConvertToString.
    ''' </summary>
    Public Shared Function ConvertToString(ByVal Fieldname As String, ByVal convertsize As Long) As String
        Dim formatstring As String
        Try
            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then
                ' CSTR has no length, so convertsize is not used here either.
                formatstring = "CSTR(" + Fieldname + ")"

            Else
                ' The width stays MAX whatever convertsize holds.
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
            ' The IIF branch converts to INT and the other branch to the wider BIGINT, so the same
            ' field can overflow in one dialect and not in the other.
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
                ' CDBL converts to a Double, which has no precision or scale.
                formatstring = "CDBL(" + Fieldname + ")"

            Else
                ' fldPrecision and fldScale are written as plain integers, e.g.
                ' ConvertToNumber("amt", 18, 2) gives "CONVERT(NUMERIC(18,2),amt)".
                formatstring = "CONVERT(NUMERIC(" & fldPrecision & "," & fldScale & ")," + Fieldname + ")"

            End If
            Return formatstring
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    ''' <summary>
    ''' DATEDIFF counts interval boundaries from dateField1 to dateField2, so a later second date
    ''' gives a positive count. These abbreviations are chosen here, not taken from
    ''' ParseDateInterval, and an unlisted interval returns Nothing.
    ''' </summary>
    Public Shared Function datediffformat(ByVal interval As DateInterval, ByVal dateField1 As String, ByVal dateField2 As String) As String
        Dim formatstring As String = Nothing
        Try
            If AppState.AppState2.ValidationCode <> 3 And AppState.AppState2.SessionStatus <> 4 Then
                ' For example, day with fields a and b gives "DATEDIFF( DD, a,b)".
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
                ' This list matches the one above except for minute, which is written NN here and
                ' MI there.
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
