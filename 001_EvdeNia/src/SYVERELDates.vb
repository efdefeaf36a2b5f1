' Groups shared date helpers with a delayed balloon notification. StartTimer builds a fresh
' instance for each call, stores the message, form and position on it, and starts that instance's
' timer; its first Tick shows the balloon, then stops and disposes the timer. The other shared
' functions compute spans between dates and format dates and times as strings, without touching
' instance state.
Imports System.data
Imports System.Data.SqlClient
Imports System.xml
Imports System.Windows.Forms

Public Class SYVERELDates

    ' Uses a timer to show a balloon tooltip on a form after a delay.
    Dim WithEvents TimerTest As New Timer()
    ''' <summary>
    ''' Per instance, so each pending timer keeps the title, form and point it was started with.
    ''' </summary>
    Private mForm As Form
    Private mNotificationTitle As String
    Private mPoint As Point

    Private Sub mStartTimer(ByVal Minutes As Integer, ByVal Seconds As Integer, ByVal NotificationTitle As String)

        'Define the interval
        TimerTest.Interval = ((Minutes * 60) + Seconds) * 1000
        'Enable the timer
        TimerTest.Enabled = True

    End Sub

    Public Shared Sub StartTimer(ByVal Minutes As Integer, ByVal Seconds As Integer, ByVal NotificationTitle As String, ByVal Form As Form, ByVal Point As Point)

        Dim lSYVERELDates As New SYVERELDates

        lSYVERELDates.mForm = Form
        lSYVERELDates.mNotificationTitle = NotificationTitle
        lSYVERELDates.mPoint = Point


        lSYVERELDates.mStartTimer(Minutes, Seconds, NotificationTitle)


    End Sub

    Private Sub TickedTimer() Handles TimerTest.Tick
        ' Creates a balloon tooltip.
        Dim Temptip As New ToolTip
        TempTip.IsBalloon = True
        TempTip.Show(mNotificationTitle, mForm, mPoint.X, mPoint.Y)
        ' The tooltip is disposed only when the form it was shown on is disposed.
        AddHandler mForm.Disposed, Sub(sender As Object, e As EventArgs) Temptip.Dispose()

        ' Stopping and disposing here makes each StartTimer call show its balloon only once.
        TimerTest.Enabled = False
        TimerTest.Dispose()

    End Sub


    Public Shared Function CalculateWeeksBetweenTwoDates(ByVal Date1 As Date, ByVal Date2 As Date) As Integer


        Dim Span As New TimeSpan

        ' The later date is always subtracted from the earlier one, so argument order does not
        ' matter and the span is never negative.
        If Date1 > Date2 Then

            Span = Date1 - Date2

        Else

            Span = Date2 - Date1

        End If

        ' The division gives a Double that is rounded to the nearest integer on return: 10 days
        ' gives 1.43 and returns 1, while 11 days gives 1.57 and returns 2.
        Return Span.Days / 7

    End Function

    Public Shared Function CalculateDaysBetweenTwoDates(ByVal Date1 As Date, ByVal Date2 As Date) As Integer


        Dim Span As New TimeSpan

        If Date1 > Date2 Then

            Span = Date1 - Date2

        Else

            Span = Date2 - Date1

        End If


        ' Days counts whole days only, so a span of 1 day 23 hours returns 1.
        Return Span.Days

    End Function

    Public Shared Function FullDate(ByVal Day As Integer, ByVal Month As Integer, ByVal Year As Integer) As String

        Dim lDateTime As New Date(Year, Month, Day)


        ' Day 22 gives "22nd"; building the Date throws if the three arguments form no valid date.
        Return lDateTime.DayOfWeek.ToString & ", " & Day & GetDaySuffix(Day) & " " & GetMonthName(lDateTime) & " " & Year

    End Function

    Public Shared Function GetMonthName(ByVal DateIn As Date) As String

        ' Gives the full month name in the current culture.
        Return DateIn.ToString("MMMM")


    End Function

    Public Shared Function GetDaySuffix(ByVal DayIn As Integer) As String

        Dim lReturnString As String = "th"

        ' 11, 12 and 13 are not listed, so like every other unlisted day they get "th".
        Select Case DayIn

            Case 1, 21, 31

                lReturnString = "st"
            Case 2, 22

                lReturnString = "nd"

            Case 3, 23

                lReturnString = "rd"

            Case Else

                lReturnString = "th"

        End Select

        Return lReturnString

    End Function

    Public Shared Function GetBritishDate(ByVal DateStringIn As String, ByVal Seperators As String) As String

        ' Swaps the first two dash-separated parts, so "a-b-c" with "/" becomes "b/a/c"; input
        ' with fewer than three parts throws.
        Dim lDatEArray As String() = Split(DateStringIn, "-")

        Return lDatEArray(1) & Seperators & lDatEArray(0) & Seperators & lDatEArray(2)

    End Function


    Public Shared Function GetHourAndMinute(ByVal TimeStringIn As String, ByVal Seperators As String) As String

        ' Keeps the first two colon-separated parts, so "14:30:00" with "h" gives "14h30".
        Dim lDatEArray As String() = Split(TimeStringIn, ":")

        Return lDatEArray(0) & Seperators & lDatEArray(1)

    End Function

End Class
