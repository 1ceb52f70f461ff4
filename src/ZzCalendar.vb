Imports System.Globalization
Namespace Global.calendar
    ''' <summary>
    ''' Month grid for picking a day (the framework's MonthCalendar draws no days under Mono), with
    ''' the lunar date conversions and the holiday arrangement of holiday.ini (one section per year,
    ''' key MM/dd, value 休 for a day off or 班 for a make-up workday).
    ''' Lunar dates come in two forms: the display form "2026年冬月初八" (闰 before a leap month) and
    ''' the numeric form "2026/11/08", where a leap month takes the number of the month it repeats.
    ''' </summary>
    Public Class ZzCalendar
        Inherits UserControl

        ''' <summary>
        ''' This is raised only when a day label is clicked, with start and end both set to that
        ''' date. Paging between months raises nothing.
        ''' </summary>
        Public Event DateSelected As DateRangeEventHandler
        ''' <summary>
        ''' Holds the first day of the shown month, which both arrow labels page from.
        ''' </summary>
        Private Month As Date
        Private WithEvents LblPrevious As New Label With {.Text = "<", .Size = New Size(26, 20), .TextAlign = ContentAlignment.MiddleCenter}
        Private WithEvents LblNext As New Label With {.Text = ">", .Size = New Size(26, 20), .Location = New Point(156, 0), .TextAlign = ContentAlignment.MiddleCenter}
        Private LblMonth As New Label With {.Size = New Size(130, 20), .Location = New Point(26, 0), .TextAlign = ContentAlignment.MiddleCenter}
        ''' <summary>
        ''' Six weeks of seven labels cover any month whatever weekday it starts on: at most 6
        ''' leading days plus 31 days is 37 of the 42 cells.
        ''' </summary>
        Private Days(41) As Label

        Public Sub New()
            Size = New Size(182, 140)
            BackColor = SystemColors.Window
            Controls.AddRange({LblPrevious, LblMonth, LblNext})
            For i As Integer = 0 To 41
                ' Cell i sits at column i Mod 7 and row i \ 7, below the 20-pixel header. For
                ' example, index 9 lands at (52, 40).
                Days(i) = New Label With {.Size = New Size(26, 20), .Location = New Point((i Mod 7) * 26, 20 + (i \ 7) * 20), .TextAlign = ContentAlignment.MiddleCenter}
                AddHandler Days(i).Click, AddressOf Day_Click
                Controls.Add(Days(i))
            Next
            ' The grid opens on today's month, with today highlighted.
            SetCalendar(Today)
        End Sub

        '显示 d 所在的月，选中 d
        Public Sub SetCalendar(ByVal d As Date)
            Month = New Date(d.Year, d.Month, 1)
            LblMonth.Text = Month.ToString("yyyy年M月")
            ' The grid backs up to the Sunday on or before the 1st, since DayOfWeek counts Sunday
            ' as 0. A month that starts on a Wednesday (3) begins three days earlier.
            Dim first As Date = Month.AddDays(-Month.DayOfWeek)
            For i As Integer = 0 To 41
                ' The Tag keeps the full date, which Day_Click reads back. Days from the
                ' neighbouring months are greyed but can still be clicked.
                Days(i).Tag = first.AddDays(i)
                Days(i).Text = first.AddDays(i).Day
                Days(i).ForeColor = If(first.AddDays(i).Month = Month.Month, SystemColors.WindowText, SystemColors.GrayText)
                ' Only the cell equal to d's date is highlighted. Paging passes the 1st of a
                ' month, so after a page the 1st is the highlighted day.
                Days(i).BackColor = If(first.AddDays(i) = d.Date, SystemColors.Highlight, SystemColors.Window)
            Next
        End Sub

        Private Sub LblPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LblPrevious.Click
            SetCalendar(Month.AddMonths(-1))
        End Sub

        Private Sub LblNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LblNext.Click
            SetCalendar(Month.AddMonths(1))
        End Sub

        Private Sub Day_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The grid is redrawn on the clicked date before the event fires, so a greyed day from
            ' a neighbouring month switches to that month. Tag is read late-bound from sender.
            SetCalendar(sender.Tag)
            RaiseEvent DateSelected(Me, New DateRangeEventArgs(sender.Tag, sender.Tag))
        End Sub

        Private Shared Lunar As New ChineseLunisolarCalendar
        ''' <summary>
        ''' Index 0 is empty so that month numbers 1 to 12 index directly. ParseChinese's
        ''' Array.IndexOf relies on these same positions.
        ''' </summary>
        Private Shared MonthNames() As String = {"", "正", "二", "三", "四", "五", "六", "七", "八", "九", "十", "冬", "腊"}
        Private Shared DayNames() As String = {"初", "十", "廿"}
        Private Shared Digits() As String = {"", "一", "二", "三", "四", "五", "六", "七", "八", "九"}

        Private Shared Function DayName(ByVal day As Integer) As String
            ' Choose is 1-based, so days 10, 20 and 30 pick the first, second and third name. All
            ' other days join a tens prefix to a unit digit, so 8 gives 初八 and 21 gives 廿一.
            If day Mod 10 = 0 Then Return Choose(day \ 10, "初十", "二十", "三十")
            Return DayNames(day \ 10) & Digits(day Mod 10)
        End Function

        '农历年、月（闰月为重复之月）、日，是否闰月
        Private Shared Sub ToLunar(ByVal d As Date, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef isleap As Boolean)
            year = Lunar.GetYear(d)
            ' GetMonth counts a leap month as a month of its own, so every month from the leap
            ' position onward is numbered one higher than its name.
            month = Lunar.GetMonth(d)
            day = Lunar.GetDayOfMonth(d)
            Dim leap As Integer = Lunar.GetLeapMonth(year)
            ' The leap flag is taken before the shift below; afterwards the leap month and the
            ' month it repeats share one number.
            isleap = (month = leap)
            ' Example for 2025, where the leap position is 7: month 7 becomes 6 with isleap True,
            ' and month 8 becomes 7. A year with no leap month has leap 0 and is left as is.
            If leap > 0 And month >= leap Then month -= 1
        End Sub

        '农历日期转公历
        Private Shared Function ToGregorian(ByVal year As Integer, ByVal month As Integer, ByVal day As Integer, ByVal isleap As Boolean) As Date
            Dim leap As Integer = Lunar.GetLeapMonth(year)
            ' This undoes ToLunar's shift. With leap 7, regular month 6 stays 6, leap month 6
            ' becomes 7, and month 7 becomes 8.
            If leap > 0 And (month >= leap Or (isleap And month = leap - 1)) Then month += 1
            ' The day is clamped to the month's real length, so asking for the 30th of a 29-day
            ' month gives its 29th.
            Return Lunar.ToDateTime(year, month, Math.Min(day, Lunar.GetDaysInMonth(year, month)), 0, 0, 0, 0)
        End Function

        ''' <summary>
        ''' mode 0: display form; 1: lunar year; 6: lunar day without a leading zero; 7: "MM/dd".
        ''' </summary>
        Public Function GetChineseDateTime(ByVal d As Date, ByVal mode As Integer) As String
            Dim year, month, day As Integer, isleap As Boolean
            ToLunar(d, year, month, day, isleap)
            Select Case mode
                Case 1
                    Return year.ToString
                Case 6
                    Return day.ToString
                Case 7
                    ' Mode 7 carries no leap marker, so a day in a leap month gives the same text
                    ' as that day in the month it repeats.
                    Return month.ToString("00") & "/" & day.ToString("00")
                Case Else
                    ' Every mode other than 1, 6 and 7 falls through to the display form, mode 0
                    ' included.
                    Return year & "年" & If(isleap, "闰", "") & MonthNames(month) & "月" & DayName(day)
            End Select
        End Function

        ''' <summary>
        ''' mode 0: display form to numeric form; 1: numeric form to display form.
        ''' </summary>
        Public Function ChineseDayNumberorNormal(ByVal text As String, ByVal mode As Integer) As String
            If mode = 0 Then
                Dim year, month, day As Integer, isleap As Boolean
                ParseChinese(text, year, month, day, isleap)
                ' The numeric form has no place for the leap flag that ParseChinese read, so it is
                ' dropped here.
                Return year & "/" & month.ToString("00") & "/" & day.ToString("00")
            Else
                Dim parts() As String = text.Split("/")
                ' CInt throws on a part that is not a number, and a text with fewer than three
                ' parts fails on the index.
                Return parts(0) & "年" & MonthNames(CInt(parts(1))) & "月" & DayName(CInt(parts(2)))
            End If
        End Function

        Private Shared Sub ParseChinese(ByVal text As String, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef isleap As Boolean)
            ' The text is expected to contain 年 and then 月, as GetChineseDateTime writes them. The
            ' year is everything before 年.
            year = CInt(text.Substring(0, text.IndexOf("年")))
            Dim monthtext As String = text.Substring(text.IndexOf("年") + 1, text.IndexOf("月") - text.IndexOf("年") - 1)
            isleap = monthtext.StartsWith("闰")
            ' A month name that is not in MonthNames gives -1.
            month = Array.IndexOf(MonthNames, monthtext.Replace("闰", ""))
            day = 1
            ' Days 1 to 30 are tried against the text after 月. When none matches, the loop stops
            ' at 30, so an unrecognised day reads as the 30th.
            Do Until DayName(day) = text.Substring(text.IndexOf("月") + 1) Or day = 30
                day += 1
            Loop
        End Sub

        '农历（显示形式）转公历
        Public Function CtoGDay(ByVal text As String) As Date
            Dim year, month, day As Integer, isleap As Boolean
            ParseChinese(text, year, month, day, isleap)
            ' Unlike CtoGDay2, this keeps the leap flag, so a display form with 闰 lands in the
            ' leap month.
            Return ToGregorian(year, month, day, isleap)
        End Function

        '农历（数字形式 yyyy/MM/dd）转公历
        Public Function CtoGDay2(ByVal text As String) As Date
            Dim parts() As String = text.Split("/")
            ' The numeric form cannot mark a leap month, so the day always resolves to the regular
            ' month: 2025/06/01 gives 2025-06-25, not the leap month's day.
            Return ToGregorian(CInt(parts(0)), CInt(parts(1)), CInt(parts(2)), False)
        End Function

        Public Function isWeekends(ByVal d As Date) As Boolean
            ' Only Saturday and Sunday count here; holiday.ini is not consulted.
            Return d.DayOfWeek = DayOfWeek.Saturday Or d.DayOfWeek = DayOfWeek.Sunday
        End Function

        '法定节假日（休）或调休上班日（班）
        Private Function Arrangement(ByVal d As Date) As String
            ' For 2026-10-01 the lookup is section 2026, key 10/01, in holiday.ini in the program
            ' folder. An absent entry gives the empty default, which matches neither mark.
            Return Easyintimer.GetINI(d.Year.ToString, d.ToString("MM/dd"), "", Application.StartupPath & "\holiday.ini")
        End Function

        Public Function isLawHoliday(ByVal d As Date) As Boolean
            Return Arrangement(d) = "休"
        End Function

        Public Function isExtraWorkday(ByVal d As Date) As Boolean
            Return Arrangement(d) = "班"
        End Function

        Public Function isWorkday(ByVal d As Date) As Boolean
            ' A make-up workday wins over everything else; otherwise any weekday without a day-off
            ' mark counts. So a Saturday marked 班 is a workday, and a Thursday marked 休 is not.
            Return (Not isWeekends(d) And Not isLawHoliday(d)) Or isExtraWorkday(d)
        End Function
    End Class
End Namespace
