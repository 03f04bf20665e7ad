Imports System.Text.RegularExpressions
Imports AppState
Imports App.Core
Imports P = ClsFieldParser

Public Class CallsTests
    ''' <summary>
    ''' Sets the two shared AppState2 values that decide which fragment form the parser methods
    ''' return; tests run one at a time, so each test sets them first and puts back (0, 1) before it
    ''' ends.
    ''' </summary>
    Private Shared Sub UseDialect(ByVal validationCode As Long, ByVal sessionStatus As Long)
        AppState2.ValidationCode = validationCode
        AppState2.SessionStatus = sessionStatus
    End Sub

    <Fact>
    Public Sub FieldParserNullAndBooleanFragmentsInBothDialects()
        ' With (0, 1) a null test comes out as a CASE expression: a text default keeps the extra
        ' space after WHEN, while number and Boolean defaults do not, and True is written as 1.
        UseDialect(0, 1)
        Assert.Equal("CASE WHEN  a IS NULL THEN 'x' ELSE a END", P.FieldIsNull("a", "'x'"))
        ' An empty text default is not left empty; the fragment carries the bracketed text shown
        ' here in its place.
        Assert.Equal("CASE WHEN  a IS NULL THEN ['' OR '   '] ELSE a END", P.FieldIsNull("a", ""))
        Assert.Equal("CASE WHEN a IS NULL THEN 0 ELSE a END", P.FieldIsNull("a", 0))
        Assert.Equal("CASE WHEN a IS NULL THEN 1 ELSE a END", P.FieldIsNull("a", True))
        ' FieldIsBoolean writes True as 1 and gives the same text under (0, 1) and (3, 1), so the
        ' Boolean form does not follow ValidationCode.
        Assert.Equal("Active<> 1", P.FieldIsBoolean("Active", True, P.ComparisionOperator.NotEquals))
        UseDialect(3, 1)
        ' With (3, 1) the same calls give IIF(ISNULL(...)) forms with no spaces, and a True
        ' default stays the word True instead of 1.
        Assert.Equal("IIF(ISNULL(a),'x',a)", P.FieldIsNull("a", "'x'"))
        Assert.Equal("IIF(ISNULL(a),0,a)", P.FieldIsNull("a", 0))
        Assert.Equal("IIF(ISNULL(a),True,a)", P.FieldIsNull("a", True))
        Assert.Equal("Active<> 1", P.FieldIsBoolean("Active", True, P.ComparisionOperator.NotEquals))
        UseDialect(0, 4)
        ' SessionStatus 4 with ValidationCode 0 still writes False as 0.
        Assert.Equal("Active= 0", P.FieldIsBoolean("Active", False, P.ComparisionOperator.Equals))
        UseDialect(0, 1)
    End Sub

    <Fact>
    Public Sub FieldParserDateAndConversionFragmentsInBothDialects()
        UseDialect(0, 1)
        ' Under (0, 1) the separator argument does not appear in the output; the format is carried
        ' by the CONVERT style number alone.
        Assert.Equal("CONVERT(DATETIME,d,103)", P.FormatDateField("d", P.dateformat.ddMMyyyy, "'/'"))
        ' A dateformat value outside the named ones, here 0, gives Nothing instead of a fragment.
        Assert.Null(P.FormatDateField("d", CType(0, P.dateformat), "'/'"))
        ' Both time formats go through the same style and differ only in the VARCHAR length: 5
        ' characters keep hours and minutes, 8 keep seconds too.
        Assert.Equal("CONVERT(TIME,CONVERT(VARCHAR(5),t,108))", P.FormatTimeField("t", P.TimeFormat.hhmm, "':'"))
        Assert.Equal("CONVERT(TIME,CONVERT(VARCHAR(8),t,108))", P.FormatTimeField("t", P.TimeFormat.hhmmss, "':'"))
        Assert.Equal("dateadd(DAY,2,d)", P.DbDateAdd(P.DateInterval.day, 2, "d"))
        Assert.Equal("datepart(WEEK,d)", P.DbDatePart(P.DateInterval.week, "d"))
        Assert.Equal("datename(month,f)", P.GetMonthname("f"))
        Assert.Equal("CONVERT(VARCHAR(MAX),f)", P.ConvertToString("f"))
        ' The length argument has no effect here: 10 gives the same VARCHAR(MAX) as no length at
        ' all.
        Assert.Equal("CONVERT(VARCHAR(MAX),f)", P.ConvertToString("f", 10))
        Assert.Equal("CONVERT(BIGINT,f)", P.ConvertToInteger("f"))
        Assert.Equal("CONVERT(NUMERIC(10,2),f)", P.ConvertToNumber("f", 10, 2))
        ' The minute interval is written MI here and NN under (3, 1), so datediffformat maps each
        ' interval per dialect.
        Assert.Equal("DATEDIFF( MI, a,b)", P.datediffformat(P.DateInterval.minute, "a", "b"))
        UseDialect(3, 1)
        ' Under (3, 1) a date format becomes a Format call whose parts are joined with &, the
        ' separator placed between each pair; yyMMdd simply reverses the order of the parts.
        Assert.Equal("Format(d,'dd' & '/' & 'mm' & '/' & 'yyyy')", P.FormatDateField("d", P.dateformat.ddMMyyyy, "'/'"))
        Assert.Equal("Format(d,'yy' & '/' & 'mm' & '/' & 'dd')", P.FormatDateField("d", P.dateformat.yyMMdd, "'/'"))
        ' Minutes are written nn, not mm, in these Format patterns, and TIMEVALUE wraps the
        ' formatted text.
        Assert.Equal("TIMEVALUE(Format(t,'hh' & ':' & 'nn' & ':' & 'ss'))", P.FormatTimeField("t", P.TimeFormat.hhmmss, "':'"))
        Assert.Equal("TIMEVALUE(Format(t,'hh' & ':' & 'nn'))", P.FormatTimeField("t", P.TimeFormat.hhmm, "':'"))
        Assert.Equal("datepart(MONTH,d)", P.DbDatePart(P.DateInterval.month, "d"))
        ' With the second argument True under (3, 1) the month name comes from monthname(f)
        ' instead of datename.
        Assert.Equal("monthname(f)", P.GetMonthname("f", True))
        Assert.Equal("CSTR(f)", P.ConvertToString("f"))
        ' As under (0, 1), the length has no effect: CSTR takes none.
        Assert.Equal("CSTR(f)", P.ConvertToString("f", 10))
        Assert.Equal("CONVERT(INT, f)", P.ConvertToInteger("f"))
        ' Precision and scale are dropped, since CDBL takes the field alone.
        Assert.Equal("CDBL(f)", P.ConvertToNumber("f", 10, 2))
        Assert.Equal("DATEDIFF( NN, a,b)", P.datediffformat(P.DateInterval.minute, "a", "b"))
        ' ParseDateInterval returns the interval keyword by itself, in the same upper case that
        ' the datepart fragments above use.
        Assert.Equal("YEAR", P.ParseDateInterval(P.DateInterval.year))
        UseDialect(0, 1)
    End Sub

    <Fact>
    Public Sub InstanceFieldParserForAccessAndSql()
        ' Unlike the shared ClsFieldParser, FieldParser takes its dialect from the edbtype given
        ' to its constructor, so both forms can be checked side by side without touching
        ' AppState2.
        Dim access As New FieldParser(FieldParser.edbtype.Access)
        Dim sql As New FieldParser(FieldParser.edbtype.Sql)
        ' An empty default becomes 0 in both forms, while a number default such as 5 is written as
        ' given.
        Assert.Equal("iif(isnull(Qty),0,Qty)", access.IfFieldIsNull("Qty", ""))
        Assert.Equal("isnull(Qty,0)", sql.IfFieldIsNull("Qty", ""))
        Assert.Equal("isnull(Qty,5)", sql.IfFieldIsNull("Qty", 5))
        ' An edbtype value that is neither Access nor Sql makes IfFieldIsNull return Nothing.
        Assert.Null(New FieldParser(CType(0, FieldParser.edbtype)).IfFieldIsNull("Qty", ""))
        Assert.Equal("format(F,""dd/MM/yyyy"")", access.FormatDateField("F", FieldParser.edateformat.ddMMyyyy, "/"))
        ' FormatDateValue wraps a literal date: the Access form puts it between # signs, while the
        ' Sql form converts it to datetime first and then to a 10-character string.
        Assert.Equal("format(#2024-01-31#,""dd/MM/yyyy"")", access.FormatDateValue("2024-01-31", FieldParser.edateformat.ddMMyyyy, "/"))
        Assert.Equal("convert(nvarchar(10),convert(datetime,'2024-01-31'),103)", sql.FormatDateValue("2024-01-31", FieldParser.edateformat.ddMMyyyy, "/"))
        ' The Sql form picks the style number and string length from the format: ddMMyy gives 3
        ' and 10, ddMMMyyyy gives 106 and 11, and hhmm gives 8 and 5.
        Assert.Equal("convert(nvarchar(10),F,3)", sql.FormatDateField("F", FieldParser.edateformat.ddMMyy, "/"))
        Assert.Equal("convert(nvarchar(11),F,106)", sql.FormatDateField("F", FieldParser.edateformat.ddMMMyyyy, " "))
        Assert.Equal("convert(nvarchar(5),T,8)", sql.FormatTimeField("T", FieldParser.eTimeFormat.hhmm, ":"))
        Assert.Equal("isnull(Flag,1)", sql.IfFieldIsNull("Flag", True))
        Assert.Equal("format(T,""hh:mm"")", access.FormatTimeField("T", FieldParser.eTimeFormat.hhmm, ":"))
        ' The Access form quotes the interval code inside the call; the Sql form writes it bare.
        Assert.Equal("datepart(""yyyy"",D)", access.DbDatePart(DateInterval.Year, "D"))
        Assert.Equal("datepart(yyyy,D)", sql.DbDatePart(DateInterval.Year, "D"))
        Assert.Equal("dateadd(""m"",2,D)", access.DbDateAdd(DateInterval.Month, 2, "D"))
        Assert.Equal("dateadd(d,2,D)", sql.DbDateAdd(DateInterval.Day, 2, "D"))
        Assert.Equal("Active<>1", sql.FieldIsBoolean("Active", True, FieldParser.eComparisionOperator.NotEquals))
        ' GetServerDate returns Nothing for both forms.
        Assert.Null(access.GetServerDate())
        Assert.Null(sql.GetServerDate())
    End Sub

    <Fact>
    Public Sub InstanceFieldParserConversions()
        Dim access As New FieldParser(FieldParser.edbtype.Access)
        Dim sql As New FieldParser(FieldParser.edbtype.Sql)
        ' The Access form uses the C-prefixed conversion functions and drops length, precision and
        ' scale; the Sql form casts and keeps them.
        Assert.Equal("Cstr(f)", access.ConvertToString("f", 10))
        Assert.Equal("Cast(f as nvarchar(10))", sql.ConvertToString("f", 10))
        Assert.Equal("CInt(f)", access.ConvertToInteger("f"))
        Assert.Equal("Cast(f as int)", sql.ConvertToInteger("f"))
        Assert.Equal("CDbl(f)", access.ConvertToNumber("f", 10, 2))
        Assert.Equal("Cast(f as numeric(10,2))", sql.ConvertToNumber("f", 10, 2))
        Assert.Equal("DateDiff(""n"",a,b)", access.datediffformat(FieldParser.eDateInterval.minute, "a", "b"))
        Assert.Equal("DateDiff(n,a,b)", sql.datediffformat(FieldParser.eDateInterval.minute, "a", "b"))
        ' Access compares against the word True and Sql against 0 or 1, and this FieldIsBoolean
        ' writes no space before the value, unlike the shared parser's "Active<> 1".
        Assert.Equal("Active=True", access.FieldIsBoolean("Active", True, FieldParser.eComparisionOperator.Equals))
        Assert.Equal("Active=0", sql.FieldIsBoolean("Active", False, FieldParser.eComparisionOperator.Equals))
    End Sub

    <Fact>
    Public Sub ConditionBuilderGetsNoColumnNames()
        ' Its column names come through the hidden strings, which are empty here.
        Assert.ThrowsAny(Of Exception)(Function() New ClsConditionBuilder())
        ' A quote in a text value is doubled, so the value stays inside its SQL literal.
        Dim builder As Object = Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(ClsConditionBuilder))
        ' GetUninitializedObject skips the constructor that throws above, so the private
        ' IsComparable can be called through reflection with all fields unset; the arguments
        ' follow its parameter order.
        Dim condition As Object = GetType(ClsConditionBuilder).GetMethod("IsComparable", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(builder, {ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.StringType, "O'Brien", Nothing, True})
        Assert.Equal("O''Brien", condition)
    End Sub

    <Fact>
    Public Sub DateRangesStartAndEndOnTheirDays()
        Dim first As Date, last As Date
        ' DayOfWeek counts Sunday as 0, so subtracting it gives the Sunday that starts the current
        ' week; on a Wednesday (3) it goes back three days.
        Dim sunday As Date = Today.AddDays(-Today.DayOfWeek)
        AppState2.GetThisWeekRange(first, last)
        ' Weeks run from Sunday to the Saturday six days later.
        Assert.Equal({sunday, sunday.AddDays(6)}, {first, last})
        AppState2.GetLastWeekRange(first, last)
        ' Last week is the seven days before this Sunday, ending on the Saturday just before it.
        Assert.Equal({sunday.AddDays(-7), sunday.AddDays(-1)}, {first, last})
        Dim month As New Date(Today.Year, Today.Month, 1)
        AppState2.GetThisMonthRange(first, last)
        ' The last day of the month is the first of next month minus one day, which copes with
        ' months of 28 to 31 days: in a 30-day month it lands on the 30th.
        Assert.Equal({month, month.AddMonths(1).AddDays(-1)}, {first, last})
        AppState2.GetLastMonthRange(first, last)
        ' Last month ends on the day before this month's first day.
        Assert.Equal({month.AddMonths(-1), month.AddDays(-1)}, {first, last})
        AppState2.GetThisYearDateRange(first, last)
        Assert.Equal({New Date(Today.Year, 1, 1), New Date(Today.Year, 12, 31)}, {first, last})
        AppState2.GetLastYearDateRange(first, last)
        Assert.Equal({New Date(Today.Year - 1, 1, 1), New Date(Today.Year - 1, 12, 31)}, {first, last})
        AppState2.GetLast3MonthsRange(first, last)
        ' The three- and six-month ranges start on the first of the month that many months back
        ' and end today, so they include the current partial month.
        Assert.Equal({month.AddMonths(-3), Today}, {first, last})
        AppState2.GetLast6MonthsRange(first, last)
        Assert.Equal({month.AddMonths(-6), Today}, {first, last})
    End Sub

    <Fact>
    Public Sub RandomCodeIsTenDigitsOrCapitals()
        ' Each of twenty generated codes is checked, so a single lucky match is not enough to
        ' pass.
        Dim codes = Enumerable.Range(0, 20).Select(Function(i) AppState2.GetRandomCode()).ToList()
        ' A code must be exactly ten characters, each a digit or an upper-case letter; lower case
        ' or any other length fails.
        Assert.All(codes, Sub(code) Assert.Matches("^[0-9A-Z]{10}$", code))
    End Sub

    <Fact>
    Public Sub ProductKeyHoldsTheDiskNumber()
        Dim keys As New clsPKey()
        Dim key As String = keys.getPKey("WD-WCC4N1234567")
        ' The key is seven digit groups sized 5-5-5-3-5-5-5, which makes 33 digits joined by six
        ' dashes.
        Assert.Matches("^\d{5}-\d{5}-\d{5}-\d{3}-\d{5}-\d{5}-\d{5}$", key)
        ' GetHDDNo reads back only the first 11 characters of the 15-character disk number given
        ' to getPKey.
        Assert.Equal("WD-WCC4N123", keys.GetHDDNo(key))
        ' A five-character disk number makes getPKey throw ArgumentOutOfRangeException instead of
        ' returning a key.
        Assert.ThrowsAny(Of ArgumentOutOfRangeException)(Function() keys.getPKey("short"))
    End Sub

    <Fact>
    Public Sub EmailChecks()
        ' A single address needs a dotted domain after exactly one @.
        Assert.True(ClsValidation.IsValidEmail("ann@example.com"))
        ' Several addresses may be joined with >, and each must pass on its own: a good second
        ' address does not save a bad first one.
        Assert.True(ClsValidation.IsValidEmail("ann@example.com>bob@example.org"))
        Assert.False(ClsValidation.IsValidEmail("ann@example"))
        Assert.False(ClsValidation.IsValidEmail("ann@example>bob@example.org"))
        Assert.False(ClsValidation.IsValidEmail("ann@@example.com"))
        ' The display-name form with angle brackets is rejected, as is empty text.
        Assert.False(ClsValidation.IsValidEmail("Ann <ann@example.com>"))
        Assert.False(ClsValidation.IsValidEmail(""))
        ' IsVaildEmailSeperator accepts one address or several joined by >, but not addresses
        ' joined by a space.
        Assert.True(ClsValidation.IsVaildEmailSeperator("ann@example.com"))
        Assert.True(ClsValidation.IsVaildEmailSeperator("ann@example.com>bob@example.org"))
        Assert.False(ClsValidation.IsVaildEmailSeperator("ann@example.com bob@example.org"))
    End Sub

    <Fact>
    Public Sub ValueParserInBothDialects()
        UseDialect(0, 1)
        ' Under (0, 1) BooleanValue returns Boolean values, with DBNull becoming False; under (3,
        ' 1) it returns 0 or 1, with DBNull becoming 0.
        Assert.Equal(False, ClsValueParser.BooleanValue(DBNull.Value))
        Assert.Equal(True, ClsValueParser.BooleanValue(1))
        ' Both date queries end with a comma after the column alias; only the function name
        ' changes with the dialect.
        Assert.Equal("SELECT SYSDATE() AS Date_time,", ClsValueParser.GetdbDate())
        UseDialect(3, 1)
        Assert.Equal(0, ClsValueParser.BooleanValue(DBNull.Value))
        Assert.Equal(1, ClsValueParser.BooleanValue(True))
        Assert.Equal("SELECT GETDATE() AS Date_time,", ClsValueParser.GetdbDate())
        UseDialect(0, 1)
        ' IsTerminalServices is false for the session the tests run in.
        Assert.False(ClsTerminalServices.IsTerminalServices())
    End Sub

    <Fact>
    Public Sub ZillerKeepsRecordsInTextFiles()
        Dim before As String = Environment.CurrentDirectory
        ' The asserts open the text files by bare name, so the current directory is pointed at the
        ' startup folder and put back in Finally, even when an assert fails.
        Environment.CurrentDirectory = Application.StartupPath
        Try
            Dim zill As New welneRix.aaa.Ziller()
            ' The first record and the first track make their files.
            Assert.True(zill.veriisle2("k1;a;1;2;3;4;5;6;7;8;9", "False"))
            Assert.Equal("k1;a;1;2;3;4;5;6;7;8;9", File.ReadAllLines("kayit.txt")(0))
            ' With "False" the file is rewritten to hold only the new record, so k2 replaces k1 on
            ' the first line.
            Assert.True(zill.veriisle2("k2;b;1;2;3;4;5;6;7;8;9", "False"))
            Assert.Equal("k2;b;1;2;3;4;5;6;7;8;9", File.ReadAllLines("kayit.txt")(0))
            Assert.True(zill.veriisle2("k1;a;new;2;3;4;5;6;7;8;9", "True"))
            Assert.Equal("k1;a;new;2;3;4;5;6;7;8;9", File.ReadAllLines("kayit.txt")(1))

            ' Eleven columns, one for each ;-separated field of a record: a key, a name and nine
            ' values.
            Dim record As New DataTable()
            For i As Integer = 0 To 10
                record.Columns.Add()
            Next
            ' verial2 puts the one record whose key matches into the table; field 2 holds "new"
            ' from the appended line.
            zill.verial2("k1", record)
            Assert.Equal("new", record.Rows.Cast(Of DataRow).Single()(2))
            ' verial2 clears the table first, so an empty key that matches nothing leaves no rows.
            zill.verial2("", record)
            Assert.Empty(record.Rows)

            ' Deleting by the first two fields removes k2 and leaves k1 as the only line.
            Assert.True(zill.verisil("k2;b"))
            Assert.Equal("k1;a;new;2;3;4;5;6;7;8;9", File.ReadAllLines("kayit.txt")(0))
            ' verisiltumu empties kayit.txt to zero bytes instead of deleting it.
            Assert.True(zill.verisiltumu(""))
            Assert.Equal(0L, New FileInfo("kayit.txt").Length)

            Assert.True(zill.veriislesettings("volume;5"))
            Assert.Equal("volume;5", File.ReadAllLines("settings.txt")(0))

            Assert.True(zill.musicekle("song;/x/song.mp3"))
            Dim tracks As New DataTable()
            tracks.Columns.Add()
            tracks.Columns.Add()
            ' musicliste splits each name;path line into the two columns.
            zill.musicliste(tracks)
            Assert.Equal("/x/song.mp3", tracks.Rows.Cast(Of DataRow).Single()(1))
            Assert.True(zill.musicsil("song"))
            ' A second listing after the delete shows no rows, so musicliste clears the table
            ' before it fills it.
            zill.musicliste(tracks)
            Assert.Empty(tracks.Rows)
        Finally
            ' The files are removed so each run starts without records; File.Delete does nothing
            ' when a file is absent.
            For Each name As String In {"kayit.txt", "settings.txt", "music.txt"}
                File.Delete(name)
            Next
            Environment.CurrentDirectory = before
        End Try
    End Sub

    <Fact>
    Public Sub HourCheckNeedsTwoDigitsInRange()
        Dim zill As New welneRix.aaa.Ziller()
        ' The hour needs two digits and must be in range: 8 without a leading zero fails, and so
        ' does 25.
        Assert.True(zill.hour_kontrol("08:30:15"))
        Assert.False(zill.hour_kontrol("8:30:15"))
        Assert.False(zill.hour_kontrol("25:00:00"))
    End Sub

    <Fact>
    Public Sub StartupHelpersOpenFormsAndReadHiddenStrings()
        ' OpenMainForm picks the form from MainFormKind and records it as ActiveForm: Normal gives
        ' frmMain and Login gives frmLogin.
        StartupHelpers.OpenMainForm(StartupHelpers.MainFormKind.Normal)
        Assert.Same(My.Forms.frmMain, StartupHelpers.ActiveForm)
        StartupHelpers.OpenMainForm(StartupHelpers.MainFormKind.Login)
        Assert.Same(My.Forms.frmLogin, StartupHelpers.ActiveForm)
        ' Every hidden string is empty, and InStr finds an empty string in any text.
        Assert.True(StartupHelpers.ContainsBlockedText("text"))
        ' With empty text as the input, the check is false.
        Assert.False(StartupHelpers.ContainsBlockedText(""))
        Assert.True(StartupHelpers.ContainsRestrictedText("text", True))
        ' GetLateBoundText throws MissingMemberException when given a plain string.
        Assert.ThrowsAny(Of MissingMemberException)(Function() StartupHelpers.GetLateBoundText("text"))
        ' A file that does not exist is passed in, and the test only needs the call to return
        ' without an exception.
        StartupHelpers.OpenFileExternally("missing-file")
        TestDb.Fresh()
        StartupHelpers.Currency = "EUR"
        Using dialogs As New Dialogs()
            ' Loading the currency shows exactly one message box, which Dialogs answers, and
            ' Currency keeps the EUR set before the call.
            StartupHelpers.LoadCurrencyFromDb()
            Assert.Single(dialogs.Messages)
        End Using
        Assert.Equal("EUR", StartupHelpers.Currency)
    End Sub
End Class
