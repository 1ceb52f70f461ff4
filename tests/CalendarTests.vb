Imports Easyintimer
Imports System.Reflection

''' <summary>
''' The lunar calendar pop-up, the conversions, the holiday rules and the day filters.
''' </summary>
Public Class CalendarTests
    Inherits ProgramTest

    Private Shared Sub Raise(ByVal target As Windows.Forms.Control, ByVal method As String, ByVal e As EventArgs)
        ' Control's protected handler, such as OnClick or OnMouseDown, is invoked by reflection
        ' and raises the same event a real click would. Invoke dispatches virtually, so an
        ' override in the target still runs.
        GetType(Windows.Forms.Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    <Fact>
    Public Sub LunarDayPickedInThePopupIsSavedInNumericFormAndReadBack()
        StartProgram()
        Main.BtnNew.PerformClick()
        Setform.ChkChineseDate.Checked = True
        ' A left press on the lunar day box is what should bring up the calendar pop-up.
        Raise(Setform.CBChineseDay, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Dim popup As FrmCalendar = Easyintimer.My.MyProject.Forms.FrmCalendar
        Assert.True(popup.Visible)
        ' The 15th of next month is always inside the month shown after one press of >, so its
        ' label exists and is not greyed.
        Dim picked As New Date(Today.AddMonths(1).Year, Today.AddMonths(1).Month, 15)
        Raise(popup.Cdr.Controls.OfType(Of Label).First(Function(l) l.Text = ">"), "OnClick", EventArgs.Empty)
        ' The day label is found by the Date in its Tag, as set by SetCalendar. Clicking it raises
        ' DateSelected, after which the pop-up should be hidden.
        Raise(popup.Cdr.Controls.OfType(Of Label).First(Function(l) picked.Equals(l.Tag)), "OnClick", EventArgs.Empty)

        Assert.False(popup.Visible)
        Assert.Equal(popup.Cdr.GetChineseDateTime(picked, 0), Setform.CBChineseDay.Text)
        Setform.Txtname.Text = "农历"
        Setform.CBmusic.SelectedIndex = 0
        Setform.Btnok.PerformClick()
        ' The saved time is the numeric lunar form of the picked day, followed by a space and
        ' HH:mm.
        Dim numeric As String = popup.Cdr.ChineseDayNumberorNormal(popup.Cdr.GetChineseDateTime(picked, 0), 0)
        Assert.Equal(numeric & " " & Setform.DTTime.Value.ToString("HH:mm"), Ini("tips1", "tipstime"))
        Assert.Equal("1", Ini("tips1", "isLunarCalendar"))

        ' Reloading item 0 into the form should turn the saved lunar text back into the picked
        ' Gregorian day.
        setfrmset.SetFrmsetSetting(0)
        Assert.Equal(picked, Setform.DTDate.Value.Date)
        Assert.Equal("有效", Main.Lvw.Items(0).SubItems(3).Text)
    End Sub

    <Fact>
    Public Sub EditsOfLunarItemsReadTheirDatesAsLunar()
        Dim soon As Date = Today.AddDays(2)
        WriteRemind("tipssort=1|name=改农历|tipstext=|tipstime=" & soon.ToString("yyyy/MM/dd") & " 08:00|isvalid=有效|tipstype=1|tipsmusic=一生所爱.mp3|tipsmusictype=2",
                    "tipssort=1|name=二月三十|tipstext=|tipstime=每年02/30 08:00|isvalid=有效|tipstype=5|isLunarCalendar=1|tipsmusic=一生所爱.mp3|tipsmusictype=2")
        StartProgram()
        ' 农历 ticked on a dated reminder: the date saved is read as lunar (二月三十 is no Gregorian day).
        Main.Lvw.Items(0).Selected = True
        Main.BtnChange.PerformClick()
        Setform.ChkChineseDate.Checked = True
        ' Mode 1 gives the current lunar year as text, so CInt plus one builds next year's date,
        ' which cannot already have passed.
        Setform.CBChineseDay.Text = CInt(Easyintimer.My.MyProject.Forms.FrmCalendar.Cdr.GetChineseDateTime(Today, 1)) + 1 & "年二月三十"
        Setform.Btnok.PerformClick()
        ' The edited item must stay valid and be flagged as lunar.
        Assert.Equal({"有效", "1"}, {Ini("tips1", "isvalid"), Ini("tips1", "isLunarCalendar")})
        ' A yearly lunar day with no Gregorian twin (二月三十) opens with its time.
        setfrmset.SetFrmsetSetting(1)
        ' Only the time is checked here, since this lunar day may not exist in a given year.
        Assert.Equal("08:00", Setform.DTTime.Value.ToString("HH:mm"))
    End Sub

    ''' <summary>
    ''' Each row gives a Gregorian day, its display form and its numeric form. 2027-02-05 falls
    ''' before the lunar new year, so its lunar year is still 2026, and the last row lies in 2025's
    ''' leap sixth month.
    ''' </summary>
    <Theory>
    <InlineData("2026-12-16", "2026年冬月初八", "2026/11/08")>
    <InlineData("2026-12-18", "2026年冬月初十", "2026/11/10")>
    <InlineData("2027-02-05", "2026年腊月廿九", "2026/12/29")>
    <InlineData("2027-02-06", "2027年正月初一", "2027/01/01")>
    <InlineData("2025-07-25", "2025年闰六月初一", "2025/06/01")>
    Public Sub LunarConversionsGoBothWays(ByVal day As String, ByVal display As String, ByVal numeric As String)
        Dim cdr As calendar.ZzCalendar = Easyintimer.My.MyProject.Forms.FrmCalendar.Cdr
        Assert.Equal(display, cdr.GetChineseDateTime(CDate(day), 0))
        Assert.Equal(numeric, cdr.ChineseDayNumberorNormal(display, 0))
        Assert.Equal(CDate(day), cdr.CtoGDay(display))
        ' Going from numeric back to display cannot restore 闰, so only the text without the marker
        ' can come back.
        Assert.Equal(display.Replace("闰", ""), cdr.ChineseDayNumberorNormal(numeric, 1))
        ' The numeric form of a leap month's day resolves to the regular month.
        Assert.Equal(If(display.Contains("闰"), CDate("2025-06-25"), CDate(day)), cdr.CtoGDay2(numeric))
    End Sub

    <Fact>
    Public Sub ModesGiveTheYearTheDayAndTheMonthDayThatTheSchedulesMatch()
        Dim cdr As calendar.ZzCalendar = Easyintimer.My.MyProject.Forms.FrmCalendar.Cdr
        Assert.Equal("2026", cdr.GetChineseDateTime(CDate("2026-12-16"), 1))
        ' Mode 6 gives 8 without padding, while mode 7 pads both the month and the day to two
        ' digits.
        Assert.Equal("8", cdr.GetChineseDateTime(CDate("2026-12-16"), 6))
        Assert.Equal("11/08", cdr.GetChineseDateTime(CDate("2026-12-16"), 7))
    End Sub

    <Fact>
    Public Sub HolidayArrangementDecidesWorkdaysAndDaysOff()
        Dim cdr As calendar.ZzCalendar = Easyintimer.My.MyProject.Forms.FrmCalendar.Cdr
        ' 2026-02-14 is a Saturday and 2026-03-01 a Sunday. The assertions need a 休 entry for
        ' 10/01 and a 班 entry for 02/14 under section 2026 in holiday.ini.
        Dim dayOff As Date = CDate("2026-10-01"), makeUp As Date = CDate("2026-02-14"), sunday As Date = CDate("2026-03-01")
        Assert.Equal({True, False, False, False}, {cdr.isLawHoliday(dayOff), cdr.isWorkday(dayOff), cdr.isWeekends(dayOff), cdr.isExtraWorkday(dayOff)})
        ' A Saturday marked 班 is at once a weekend, a make-up day and a workday.
        Assert.Equal({False, True, True, True}, {cdr.isLawHoliday(makeUp), cdr.isWorkday(makeUp), cdr.isWeekends(makeUp), cdr.isExtraWorkday(makeUp)})
        ' An unmarked Sunday is a weekend and not a workday.
        Assert.Equal({False, False, True, False}, {cdr.isLawHoliday(sunday), cdr.isWorkday(sunday), cdr.isWeekends(sunday), cdr.isExtraWorkday(sunday)})
    End Sub
End Class
