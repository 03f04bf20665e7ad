''' <summary>
''' Builds SQL expression fragments as text for either Access or SQL Server, so one caller can write
''' queries that run on both. The dialect is read from one shared field that is set by the
''' constructor and can be changed later through Dbtype; every method checks it on each call and
''' joins the caller's field names or values, unchanged, into that dialect's function syntax for
''' null fallbacks, date and time formatting, date arithmetic, Boolean comparisons and casts.
''' DbDateAdd and DbDatePart first map the framework's DateInterval through IntervalOf, then through
''' ParseDateInterval, to get the interval code. The result is plain text for the caller to place in
''' a query.
''' </summary>
Public Class FieldParser

    Public Enum edbtype
        Access = 1
        Sql = 2
    End Enum

    ''' <summary>
    ''' Each name gives the order of day, month and year, with MMM the abbreviated month name;
    ''' FormatDateField and FormatDateValue map each value to one Access format pattern and one SQL
    ''' Server convert style.
    ''' </summary>
    Public Enum edateformat
        ddMMyyyy = 1
        ddMMyy = 2
        yyyyMMdd = 3
        yyMMdd = 4
        ddMMMyy = 5
        ddMMMyyyy = 6
    End Enum

    Public Enum eTimeFormat
        hhmmss = 1
        hhmm = 2
    End Enum

    Public Enum eComparisionOperator
        Equals = 1
        NotEquals = 2
    End Enum

    ''' <summary>
    ''' Numbered differently from the framework's DateInterval, which is why IntervalOf is needed to
    ''' translate between them.
    ''' </summary>
    Public Enum eDateInterval
        year = 1
        month = 2
        day = 3
        week = 4
        hour = 5
        minute = 6
        seconds = 7
    End Enum

    ''' <summary>
    ''' Methods that test for Access and then Sql return Nothing, or an empty string in DbDatePart,
    ''' for any other value here. Methods that test only for "not Access" write SQL Server syntax
    ''' for every other value.
    ''' </summary>
    Private mdbtype As edbtype

    Public Property Dbtype As edbtype
        Get
            Return mdbtype
        End Get
        Set(value As edbtype)
            mdbtype = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the field, or TrueCond when the field is null. TrueCond is pasted in as raw
    ''' expression text, so a string literal must arrive already quoted.
    ''' </summary>
    Public Function IfFieldIsNull(ByVal Fieldname As String, ByVal TrueCond As String) As String
        Dim ret As String = Nothing
        Try
            ' VB's = treats Nothing as equal to "", so a Nothing fallback also becomes 0.
            If TrueCond = "" Then
                TrueCond = "0"
            End If
            If mdbtype = edbtype.Access Then
                ' For Fieldname Qty and an empty TrueCond this gives iif(isnull(Qty),0,Qty) for
                ' Access and isnull(Qty,0) for SQL Server.
                ret = "iif(isnull(" + Fieldname + ")," + TrueCond + "," + Fieldname + ")"
            ElseIf mdbtype = edbtype.Sql Then
                ret = "isnull(" & Fieldname & "," & TrueCond & ")"
            End If
            Return ret
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The integer is turned into its digits by &amp;, so Qty with 5 gives iif(isnull(Qty),5,Qty)
    ''' or isnull(Qty,5).
    ''' </summary>
    Public Function IfFieldIsNull(ByVal Fieldname As String, ByVal TrueCond As Integer) As String
        Dim ret As String = Nothing
        Try
            If mdbtype = edbtype.Access Then
                ret = "iif(isnull(" & Fieldname & ")," & TrueCond & "," & Fieldname & ")"
            ElseIf mdbtype = edbtype.Sql Then
                ret = "isnull(" & Fieldname & "," & TrueCond & ")"
            End If
            Return ret
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function IfFieldIsNull(ByVal Fieldname As String, ByVal TrueCond As Boolean) As String
        Dim ret As String = Nothing
        Try
            If mdbtype = edbtype.Access Then
                TrueCond = (If(TrueCond = 0, 0, 1))

                ' After the line above, TrueCond keeps the same truth value, and & writes it as
                ' the text True or False, which Access reads as Boolean constants.
                ret = "iif(isnull(" & Fieldname & ")," & TrueCond & "," & Fieldname & ")"
            ElseIf mdbtype = edbtype.Sql Then
                ' SQL Server has no Boolean literal, so the fallback is written as 1 or 0.
                Dim TrueValue As Integer = If(TrueCond, 1, 0)
                ret = "isnull(" & Fieldname & "," & TrueValue & ")"
            End If
            Return ret
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Formats a date column as text. Access uses format with a pattern built around seperator. An
    ''' unlisted dateformat leaves the result as Nothing.
    ''' </summary>
    Public Function FormatDateField(ByVal Fieldname As String, ByVal dateformat As edateformat, ByVal seperator As String) As String
        Dim ret As String = Nothing
        Try
            If mdbtype = edbtype.Access Then
                Select Case dateformat
                    Case edateformat.ddMMyy
                        ' The doubled quotes put a quoted pattern in the output, so OrderDate with
                        ' "/" gives format(OrderDate,"dd/MM/yy").
                        ret = "format(" + Fieldname + ",""dd" + seperator + "MM" + seperator + "yy"")"
                    Case edateformat.ddMMyyyy
                        ret = "format(" + Fieldname + ",""dd" + seperator + "MM" + seperator + "yyyy"")"
                    Case edateformat.yyMMdd
                        ret = "format(" + Fieldname + ",""yy" + seperator + "MM" + seperator + "dd"")"
                    Case edateformat.yyyyMMdd
                        ret = "format(" + Fieldname + ",""yyyy" + seperator + "MM" + seperator + "dd"")"
                    Case edateformat.ddMMMyy
                        ret = "format(" + Fieldname + ",""dd" + seperator + "MMM" + seperator + "yy"")"
                    Case edateformat.ddMMMyyyy
                        ret = "format(" + Fieldname + ",""dd" + seperator + "MMM" + seperator + "yyyy"")"
                End Select
            ElseIf mdbtype = edbtype.Sql Then
                ' For SQL Server the layout, separator included, is chosen by the convert style
                ' number, so seperator is not used, and the result is cut to the layout's length.
                Select Case dateformat
                    Case edateformat.ddMMyy
                        ret = "convert(nvarchar(10)," & Fieldname & ",3)"
                    Case edateformat.ddMMyyyy
                        ret = "convert(nvarchar(10)," & Fieldname & ",103)"
                    Case edateformat.yyMMdd
                        ret = "convert(nvarchar(10)," & Fieldname & ",12)"
                    Case edateformat.yyyyMMdd
                        ret = "convert(nvarchar(10)," & Fieldname & ",111)"
                    Case edateformat.ddMMMyy
                        ret = "convert(nvarchar(10)," & Fieldname & ",6)"
                    Case edateformat.ddMMMyyyy
                        ' Style 106 writes dd mon yyyy, which is eleven characters, so this case
                        ' needs nvarchar(11) where the others fit in 10.
                        ret = "convert(nvarchar(11)," & Fieldname & ",106)"
                End Select
            End If

            Return ret
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same layouts as FormatDateField, but for a literal date given as text rather than a column.
    ''' </summary>
    Public Function FormatDateValue(ByVal Value As String, ByVal dateformat As edateformat, ByVal seperator As String) As String
        Dim ret As String = Nothing
        Try
            If mdbtype = edbtype.Access Then
                Select Case dateformat
                    Case edateformat.ddMMyy
                        ' Access date literals are written between # signs, so a value v becomes
                        ' format(#v#,"dd/MM/yy") with "/" as the separator.
                        ret = "format(#" + Value + "#,""dd" + seperator + "MM" + seperator + "yy"")"
                    Case edateformat.ddMMyyyy
                        ret = "format(#" + Value + "#,""dd" + seperator + "MM" + seperator + "yyyy"")"
                    Case edateformat.yyMMdd
                        ret = "format(#" + Value + "#,""yy" + seperator + "MM" + seperator + "dd"")"
                    Case edateformat.yyyyMMdd
                        ret = "format(#" + Value + "#,""yyyy" + seperator + "MM" + seperator + "dd"")"
                    Case edateformat.ddMMMyy
                        ret = "format(#" + Value + "#,""dd" + seperator + "MMM" + seperator + "yy"")"
                    Case edateformat.ddMMMyyyy
                        ret = "format(#" + Value + "#,""dd" + seperator + "MMM" + seperator + "yyyy"")"
                End Select
            ElseIf mdbtype = edbtype.Sql Then
                ' The text is made a datetime first, as a style formats only a date.
                Select Case dateformat
                    Case edateformat.ddMMyy
                        ' The value goes between single quotes as a string literal, and SQL Server
                        ' parses it into a datetime using its own date settings.
                        ret = "convert(nvarchar(10),convert(datetime,'" + Value + "'),3)"
                    Case edateformat.ddMMyyyy
                        ret = "convert(nvarchar(10),convert(datetime,'" + Value + "'),103)"
                    Case edateformat.yyMMdd
                        ret = "convert(nvarchar(10),convert(datetime,'" + Value + "'),12)"
                    Case edateformat.yyyyMMdd
                        ret = "convert(nvarchar(10),convert(datetime,'" + Value + "'),111)"
                    Case edateformat.ddMMMyy
                        ret = "convert(nvarchar(10),convert(datetime,'" + Value + "'),6)"
                    Case edateformat.ddMMMyyyy
                        ret = "convert(nvarchar(11),convert(datetime,'" + Value + "'),106)"
                End Select
            End If

            Return ret
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Formats a time column as text. Access uses a format pattern with seperator between the
    ''' parts, and SQL Server uses convert style 8.
    ''' </summary>
    Public Function FormatTimeField(ByVal Fieldname As String, ByVal timeformat As eTimeFormat, ByVal seperator As String) As String
        Dim ret As String = Nothing
        Try
            If mdbtype = edbtype.Access Then
                Select Case timeformat
                    Case eTimeFormat.hhmm
                        ret = "format(" + Fieldname + ",""hh" + seperator + "mm"")"
                    Case eTimeFormat.hhmmss
                        ret = "format(" + Fieldname + ",""hh" + seperator + "mm" + seperator + "ss"")"
                End Select
            ElseIf mdbtype = edbtype.Sql Then
                Select Case timeformat
                    ' Style 8 is hh:mi:ss; five characters keep hh:mi.
                    Case eTimeFormat.hhmm
                        ret = "convert(nvarchar(5)," & Fieldname & ",8)"
                    Case eTimeFormat.hhmmss
                        ' Ten characters hold all eight of hh:mi:ss.
                        ret = "convert(nvarchar(10)," & Fieldname & ",8)"
                End Select
            End If

            Return ret
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ' The framework's DateInterval values in order, each as the eDateInterval that names it, or 0
    ' where eDateInterval has none.
    Private Shared ReadOnly IntervalOf() As eDateInterval = {eDateInterval.year, 0, eDateInterval.month, 0, eDateInterval.day, eDateInterval.week, 0, eDateInterval.hour, eDateInterval.minute, eDateInterval.seconds}

    ''' <summary>
    ''' Adds number intervals to value. For example, DateInterval.Day has framework value 4;
    ''' IntervalOf(4) is eDateInterval.day, which ParseDateInterval turns into d. With 2.5 and
    ''' OrderDate the result is dateadd(d,2.5,OrderDate) for SQL Server, or
    ''' dateadd("d",2.5,OrderDate) for Access. A DateInterval outside 0 to 9 throws
    ''' IndexOutOfRangeException on the array lookup, and the exception is rethrown.
    ''' </summary>
    Public Function DbDateAdd(ByVal dateinterval As DateInterval, ByVal number As Double, ByVal value As String) As String
        Try

            If Not mdbtype = edbtype.Access Then
                ' The invariant culture writes the decimal point as "." whatever the thread
                ' culture, which the SQL text needs. Access gets the interval code in double
                ' quotes because its DateAdd takes it as a string, while SQL Server takes a bare
                ' keyword.
                Return "dateadd(" & ParseDateInterval(IntervalOf(dateinterval)) & "," & number.ToString(Globalization.CultureInfo.InvariantCulture) & "," & value & ")"
            Else
                Return "dateadd(""" & ParseDateInterval(IntervalOf(dateinterval)) & """," & number.ToString(Globalization.CultureInfo.InvariantCulture) & "," & value & ")"
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Extracts one part of value. Unlike most methods here, it returns an empty string rather than
    ''' Nothing when the database type is neither Access nor Sql.
    ''' </summary>
    Public Function DbDatePart(ByVal dateinterval As DateInterval, ByVal value As String) As String
        Dim ret As String = ""
        Try
            If mdbtype = edbtype.Access Then
                ret = "datepart(""" & ParseDateInterval(IntervalOf(dateinterval)) & """," & value & ")"
            ElseIf mdbtype = edbtype.Sql Then
                ret = "datepart(" & ParseDateInterval(IntervalOf(dateinterval)) & "," & value & ")"
            End If
            Return ret
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Maps only day, month and year, to d, m and yyyy. Every other eDateInterval, and the 0
    ''' entries of IntervalOf, get an empty string back.
    ''' </summary>
    Public Function ParseDateInterval(ByVal dateinterval As eDateInterval) As String
        Dim ret As String = ""
        Try
            Select Case dateinterval
                Case eDateInterval.day
                    ret = "d"
                Case eDateInterval.month
                    ret = "m"
                Case eDateInterval.year
                    ret = "yyyy"
            End Select
            Return ret
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetServerDate() As String
        If mdbtype = edbtype.Access Then
        Else

        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes a comparison of Fieldname with a Boolean. Any operator other than Equals is treated
    ''' as &lt;&gt;. SQL Server gets 0 or 1, so Active with True and NotEquals gives
    ''' Active&lt;&gt;1.
    ''' </summary>
    Public Function FieldIsBoolean(ByVal Fieldname As String, ByVal Condition As Boolean, ByVal comparisionoperator As eComparisionOperator) As String
        Dim ret As String = Nothing
        Try
            If Not mdbtype = edbtype.Access Then
                If Not comparisionoperator = eComparisionOperator.Equals Then
                    If Not Condition Then
                        Return Fieldname & "<>" & 0
                    Else
                        Return Fieldname & "<>" & 1
                    End If

                Else
                    If Not Condition Then
                        Return Fieldname & "=" & 0
                    Else
                        Return Fieldname & "=" & 1
                    End If
                End If
            Else
                If Not comparisionoperator = eComparisionOperator.Equals Then
                    ' For Access the Boolean is written as the text True or False, so the same
                    ' call gives Active<>True.
                    Return Fieldname & "<>" & Condition

                Else
                    Return Fieldname & "=" & Condition
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' SQL Server casts to nvarchar of convertsize characters, so Id with 20 gives Cast(Id as
    ''' nvarchar(20)). Access's Cstr takes no length, so convertsize is not used there.
    ''' </summary>
    Public Function ConvertToString(ByVal Fieldname As String, ByVal convertsize As Long) As String
        Dim ret As String = Nothing
        Try
            If Not mdbtype = edbtype.Access Then
                Return "Cast(" & Fieldname & " as nvarchar(" & convertsize & "))"
            Else
                Return "Cstr(" & Fieldname & ")"
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function ConvertToInteger(ByVal Fieldname As String) As String
        Dim ret As String = Nothing
        Try
            If Not mdbtype = edbtype.Access Then
                Return "Cast(" & Fieldname & " as int)"
            Else
                Return "CInt(" & Fieldname & ")"
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' SQL Server gets numeric(precision,scale), so Amt with 10 and 2 gives Cast(Amt as
    ''' numeric(10,2)). Access converts to a double and ignores both sizes.
    ''' </summary>
    Public Function ConvertToNumber(ByVal Fieldname As String, ByVal fldPrecision As Integer, ByVal fldScale As Integer) As String
        Dim ret As String = Nothing
        Try
            If Not mdbtype = edbtype.Access Then
                Return "Cast(" & Fieldname & " as numeric(" & fldPrecision & "," & fldScale & "))"
            Else
                Return "CDbl(" & Fieldname & ")"
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Counts interval boundaries crossed from dateField1 to dateField2, which is positive when
    ''' dateField2 is later. An interval not listed leaves the result as Nothing.
    ''' </summary>
    Public Function datediffformat(ByVal interval As eDateInterval, ByVal dateField1 As String, ByVal dateField2 As String) As String
        Dim ret As String = Nothing
        Try
            ' SQL Server takes the unquoted datepart abbreviations below, while Access takes its
            ' own codes as quoted strings, such as "yyyy" and "ww" where SQL Server uses yy and
            ' week.
            If Not mdbtype = edbtype.Access Then
                Select Case interval
                    Case eDateInterval.year

                        ret = "DateDiff(yy," & dateField1 & "," & dateField2 & ")"
                    Case eDateInterval.month

                        ret = "DateDiff(mm," & dateField1 & "," & dateField2 & ")"
                    Case eDateInterval.week

                        ret = "DateDiff(week," & dateField1 & "," & dateField2 & ")"
                    Case eDateInterval.day

                        ret = "DateDiff(dd," & dateField1 & "," & dateField2 & ")"
                    Case eDateInterval.hour

                        ret = "DateDiff(hh," & dateField1 & "," & dateField2 & ")"
                    Case eDateInterval.minute

                        ret = "DateDiff(n," & dateField1 & "," & dateField2 & ")"
                    Case eDateInterval.seconds

                        ret = "DateDiff(s," & dateField1 & "," & dateField2 & ")"
                End Select

            Else
                Select Case interval
                    Case eDateInterval.year
                        ret = "DateDiff(""yyyy""," & dateField1 & "," & dateField2 & ")"
                    Case eDateInterval.month
                        ret = "DateDiff(""m""," & dateField1 & "," & dateField2 & ")"
                    Case eDateInterval.week
                        ret = "DateDiff(""ww""," & dateField1 & "," & dateField2 & ")"
                    Case eDateInterval.day
                        ret = "DateDiff(""d""," & dateField1 & "," & dateField2 & ")"
                    Case eDateInterval.hour
                        ret = "DateDiff(""h""," & dateField1 & "," & dateField2 & ")"
                    Case eDateInterval.minute
                        ret = "DateDiff(""n""," & dateField1 & "," & dateField2 & ")"
                    Case eDateInterval.seconds
                        ret = "DateDiff(""s""," & dateField1 & "," & dateField2 & ")"
                End Select
            End If

            Return ret
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Sets the dialect that every later call uses until Dbtype is assigned again.
    ''' </summary>
    Public Sub New(ByVal dbtype As edbtype)
        Me.mdbtype = dbtype
    End Sub
End Class
