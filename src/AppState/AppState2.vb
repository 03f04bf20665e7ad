' Holds application-wide public state and shared helpers. UpdateUserStatus, ResetUserFlag and
' GetUserValue all work on the KeyValidNumber column of the one Activation row whose ID is
' GlobalState.StartTicks: the first writes StartupHelpers._reportHeader, the second writes 1, and
' the third reads the value back as text. GetRandomCode makes a ten-character code, and the
' remaining routines return begin and end dates through ByRef arguments.
Imports System.Text
Imports App.Core
Imports Globals
Namespace AppState
Module AppState2

    Public LastInsertId As Long
    Public CurrentUser As String
    Public RecordCount As Long
    Public SelectedItem As Object
    Public SessionStatus As Long
    ''' <summary>
    ''' When this is nonzero, the splash form asks the current license to validate itself; zero
    ''' skips that check.
    ''' </summary>
    Public ValidationCode As Long
    Public ShowWarnings As Boolean
    Public gnTeacherMaxImageDisplayWidth As Integer = 50
    Public RetryDelay As Integer = 5
    Public EnableLogging As Boolean = True
    Public gIsVersionUpdated As Boolean
    Public ReportTitle As String
    Public ReportFooter As String
    Public ElapsedTicks As Long = 0

    Public Property LoginUserName As String

    ''' <summary>
    ''' Row IDs of the settings tables; General keeps the backup path at ID 3.
    ''' </summary>
    Public Enum RecordKind
        Backup = 3
    End Enum


    Public Sub UpdateUserStatus()
        Try
            ' The value is concatenated into the SQL text as is, so StartupHelpers._reportHeader
            ' must already be a literal the database accepts for this column.
            Dim strSQL As String = "UPDATE Activation SET KeyValidNumber = " & StartupHelpers._reportHeader & " WHERE ID = " & CStr(GlobalState.StartTicks)
            clsDataStore.Access.UpdateStatement(strSQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    Public Function GetRandomCode() As String
        Dim BrowseKey As String = ""
        Try
            Try
                ' An exception from CreateString reaches the caller, unlike the other public
                ' routines here, which show errors in a message box.
                BrowseKey = CreateString(10)
            Catch ex As Exception
                Throw ex
            End Try
        Finally

        End Try
        Return BrowseKey
    End Function
    Public Sub ResetUserFlag()
        Try
            Dim KeyValidNumber As String = ""
            Dim strSQL As String = "UPDATE Activation SET KeyValidNumber = 1 WHERE ID = " & CStr(GlobalState.StartTicks)
            clsDataStore.Access.UpdateStatement(strSQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    Public Function GetUserValue() As Object
        Dim KeyValidNumber As String = ""
        Try
            Dim strSQL = "SELECT " & ClsFieldParser.FieldIsNull("KeyValidNumber", "") & " FROM Activation WHERE ID = " & CStr(GlobalState.StartTicks)
            ' If the query fails, the error is shown and the empty string set above is returned.
            KeyValidNumber = CStr(clsDataStore.Access.GetSingleValue(strSQL))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        Return KeyValidNumber
    End Function

    Private Function CreateString(ByVal intLen As Long) As String

        Dim builder As System.Text.StringBuilder
        builder = New System.Text.StringBuilder()

        'To randomly add characters
        Dim random As Random
        random = New Random()

        Dim i As Integer

        For i = 0 To CInt(intLen - 1)
            Dim b As Boolean
            ' Upper bounds of Random.Next are exclusive: Next(0, 2) gives 0 or 1, so each position
            ' is either a digit from Next(0, 10) or one of the capital letters A to Z from
            ' Next(65, 91).
            b = random.Next(0, 2) = 0

            If b Then
                'add a number
                builder.Append(random.Next(0, 10))
            Else
                'add a letter
                builder.Append(Chr(random.Next(65, 91)))
            End If
        Next

        Randomize()
        Return builder.ToString()
    End Function


    Public Sub GetThisWeekRange(ByRef dtBeginDateRange As Date, ByRef dtEndDateRange As Date)
        Try
            ' With Sunday as the first day, Weekday returns 1 for Sunday through 7 for Saturday,
            ' and less one it counts the days since Sunday. On a Wednesday it gives 4, then 3, so
            ' the range runs from the Sunday three days back to the Saturday six days later.
            Dim nDayofWeek As Long = Weekday(Today, FirstDayOfWeek.Sunday)

            nDayofWeek = nDayofWeek - 1
            dtBeginDateRange = Today.AddDays(-nDayofWeek)
            dtEndDateRange = dtBeginDateRange.AddDays(6)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        Return
    End Sub
    Public Sub GetLastWeekRange(ByRef dtBeginDateRange As Date, ByRef dtEndDateRange As Date)
        Try
            Dim nDayofWeek As Long = Weekday(Today, FirstDayOfWeek.Sunday)
            nDayofWeek = nDayofWeek - 1
            nDayofWeek = Weekday(Today, FirstDayOfWeek.Sunday)
            nDayofWeek = nDayofWeek - 1
            dtBeginDateRange = Today.AddDays(-nDayofWeek)
            ' This is the same Sunday-to-Saturday week as GetThisWeekRange, moved back seven days
            ' to the previous week.
            dtBeginDateRange = dtBeginDateRange.AddDays(-7)
            dtEndDateRange = dtBeginDateRange.AddDays(6)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        Return
    End Sub

    Public Sub GetThisMonthRange(ByRef dtBeginDateRange As Date, ByRef dtEndDateRange As Date)
        Try
            Dim nMonth As Long = DateAndTime.Today.Month
            Dim nYear As Long = DateAndTime.Today.Year
            ' Begin and end are built as year/month/day text and converted with CDate, so both
            ' fall at midnight.
            dtBeginDateRange = CDate(nYear & "/" & nMonth & "/1")

            Dim Days As Long = DateTime.DaysInMonth(CInt(nYear), CInt(nMonth))
            dtEndDateRange = CDate(nYear & "/" & nMonth & "/" & Days)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        Return
    End Sub
    Public Sub GetLastMonthRange(ByRef dtBeginDateRange As Date, ByRef dtEndDateRange As Date)
        Try
            ' AddMonths(-1) handles the year change: in January it lands in December of the
            ' previous year, so the range runs from that December's 1st to its 31st.
            Dim dateX As Date = DateAndTime.Today.AddMonths(-1)
            Dim nMonth As Long = dateX.Month
            Dim nYear As Long = dateX.Year
            dtBeginDateRange = CDate(nYear & "/" & nMonth & "/1")

            Dim nDay As Long = DateTime.DaysInMonth(CInt(nYear), CInt(nMonth))
            dtEndDateRange = CDate(nYear & "/" & nMonth & "/" & nDay)
            dateX = dtEndDateRange
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        Return
    End Sub
    Public Sub GetThisYearDateRange(ByRef dtBeginDateRange As Date, ByRef dtEndDateRange As Date)
        Try
            Dim nYear As Long = DateAndTime.Today.Year
            dtBeginDateRange = CDate(nYear & "/" & "1/1")
            dtEndDateRange = CDate(nYear & "/" & "12/31")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        Return
    End Sub
    Public Sub GetLastYearDateRange(ByRef dtBeginDateRange As Date, ByRef dtEndDateRange As Date)
        Try
            Dim dateX As Date = DateAndTime.Today.AddYears(-1)
            Dim nYear As Long = dateX.Year
            dtBeginDateRange = CDate(nYear & "/" & "1/1")
            dtEndDateRange = CDate(nYear & "/" & "12/31")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        Return
    End Sub
    Public Sub GetLast3MonthsRange(ByRef dtBeginDateRange As Date, ByRef dtEndDateRange As Date)
        Try
            ' The begin date is the first of the month three months back, and the end is today, so
            ' the span also takes in the days already passed this month; in mid-May it runs from
            ' February 1 to today.
            Dim dateX As Date = DateAndTime.Today.AddMonths(-3)
            Dim nMonth As Long = dateX.Month
            Dim nYear As Long = dateX.Year
            Dim nDay As Long = dateX.Date.Day
            dtBeginDateRange = CDate(nYear & "/" & nMonth & "/" & "1")
            dtEndDateRange = DateAndTime.Today
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        Return
    End Sub
    Public Sub GetLast6MonthsRange(ByRef dtBeginDateRange As Date, ByRef dtEndDateRange As Date)
        Try
            ' This works like GetLast3MonthsRange with a six-month step: in mid-May the begin is
            ' November 1 of the previous year.
            Dim dateX As Date = DateAndTime.Today.AddMonths(-6)
            Dim nMonth As Long = dateX.Month
            Dim nYear As Long = dateX.Year
            Dim nDay As Long = dateX.Date.Day
            dtBeginDateRange = CDate(nYear & "/" & nMonth & "/" & "1")
            dtEndDateRange = DateAndTime.Today
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        Return
    End Sub
End Module
End Namespace
