Option Compare Text
Imports calendar
Imports System.IO
Imports calendar.Calendar
''' <summary>
''' Keeps the reminder list in memory and mirrors it to the INI-format file remind.eit in the
''' startup folder, and loads display options from setting.ini. Creation (AddNewTip,
''' AddNewOperation) and import (Loadtips) write numbered tipsN sections and the tipstotal count
''' straight into the file, then call readini, which rebuilds the shared tipsclass array from the
''' file and refills the two list views on Frmmain. Saving runs the other way: WriteINI() and
''' writeini2 treat the rows still shown in the list views as the survivors, renumber them and
''' rewrite the file. The scheduling helpers parse the stored time strings of types 6 and 7 into
''' next or previous fire times, and ShowTipsToday filters reminders by the kind of day.
''' </summary>
Module base
    Public Const SoftwareVer As Integer = 1001
    '导入配置文件
    Public tipsclass() As tips
    Public frmtip() As Frmtips
    Public frmOperation() As FrmTipsEarly
    ''' <summary>
    ''' Text of the rule step most recently processed by GetType7Time or GetType7LastTime. Both
    ''' functions write it as a side effect, and GetType7Time also copies it into the reminder.
    ''' </summary>
    Public Type7tiptext As String
    Public type6time As Date
    Public type7time As Date
    Public isnew As Boolean = False
    Public isnewop As Boolean = False
    ''' <summary>
    ''' Set from the flag field of the last type 7 rule step processed: False when that field is
    ''' "0", True for any other value.
    ''' </summary>
    Public isType7tip As Boolean = True
    Public istipsLvwChoose As Boolean = True
    Public Lvwnum As Integer = -1
    Public lvwopnum As Integer = -1
    Public tipnum() As Integer
    Public Operationsnum() As Integer
    Public OperationNowsnum() As Integer
    ''' <summary>
    ''' Receives the button pressed in readini's missing-program warning; since only OK is offered,
    ''' it carries no real choice.
    ''' </summary>
    Private result As DialogResult
    ''' <summary>
    ''' Callers use this to clear a tipsN or tipstotal section before the file is renumbered, or
    ''' after the lists have been emptied.
    ''' </summary>
    Public Sub EraseINISection(ByVal INIFile As String, ByVal Section As String)
        DeletePrivateProfileSection(Section, 0, 0, INIFile)
    End Sub
    ''' <summary>
    ''' Reads through a 256-character buffer of spaces and cuts the result at the first Chr(0) the
    ''' API writes, so a value is at most 255 characters long. A missing key yields lpDefault; every
    ''' caller here passes "" and tests the result for emptiness.
    ''' </summary>
    Public Function GetINI(ByVal Section As String, ByVal AppName As String, ByVal lpDefault As String, ByVal FileName As String) As String
        Dim strTemp As String = Space(256)
        GetPrivateProfileString(Section, AppName, lpDefault, strTemp, Len(strTemp), FileName)
        GetINI = Left(strTemp, InStr(strTemp, Chr(0)) - 1)
    End Function
    '写入配置文件
    Public Function WriteINI(ByVal Section As String, ByVal AppName As String, ByVal lpDefault As String, ByVal FileName As String) As Long
        ' Writes lpDefault as the value of key AppName in Section; despite its name, that
        ' parameter is the stored value. The API creates the file, section or key when needed, and
        ' its integer result comes back as a Long.
        WriteINI = WritePrivateProfileString(Section, AppName, lpDefault, FileName)
    End Function

    ''' <summary>
    ''' Returns the FileVersion text from the file's version resource. Any exception (for example a
    ''' missing file) is caught and turned into Nothing.
    ''' </summary>
    Public Function Getcurversion(ByVal filepath As String) As String
        Try
            Return Diagnostics.FileVersionInfo.GetVersionInfo(filepath).FileVersion
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    '判断今日是否显示提醒
    Public Function ShowTipsToday(ByVal itm As Integer) As Boolean
        ' A reminder shows today when any enabled day class matches: workday flag with a workday,
        ' law-holiday flag with a holiday, or weekend flag with a weekend day. The checks run in
        ' that order and the first match returns True. With all three flags off the result is
        ' always False.
        If tipsclass(itm).TipsWorkday = True Then
            If FrmCalendar.Cdr.isWorkday(Today) Then '工作日
                Return True
            End If
        End If
        If tipsclass(itm).TipsLawHoliday = True Then
            If FrmCalendar.Cdr.isLawHoliday(Today) Then '调休
                Return True
            End If
        End If
        If tipsclass(itm).TipsWeekends = True Then
            If FrmCalendar.Cdr.isWeekends(Today) Then '休息
                ' A weekend day marked as an extra working day is not counted as a weekend, so
                ' e.g. an entry with only TipsWeekends set returns False on such a Saturday.
                If FrmCalendar.Cdr.isExtraWorkday(Today) = False Then '非额外工作日
                    Return True
                End If
            End If
        End If

        Return False

    End Function
    '新建提醒
    Public Sub AddNewTip()
        ' Turns the Frmset controls into a tipstime string for the chosen type, appends a new
        ' tipsN section after the last one in remind.eit, then reloads everything through readini
        ' and hides the form.
        Dim sTime As String = ""
        Dim tiptype As New Integer, tipOperationstype As New Integer
        Dim isselected As Boolean = True
        Dim value As Integer
        With Frmset
            ' The numeric type chosen here decides which time format is built below; readini and
            ' the scheduling helpers later parse tipstime according to the same number.
            tiptype = setfrmset.gettipstype(.Lbltipstype.Text)
            Select Case tiptype
                Case 1
                    ' Type 1 (one time): a lunar date string from the calendar helper or a
                    ' Gregorian yyyy/MM/dd, then a space and HH:mm. readini splits this at the
                    ' first space to decide validity.
                    If .ChkChineseDate.Checked Then
                        sTime = FrmCalendar.Cdr.ChineseDayNumberorNormal(.CBChineseDay.Text, 0) + " " + .DTTime.Value.ToString("HH:mm")
                    Else
                        sTime = .DTDate.Value.ToString("yyyy/MM/dd") + " " + .DTTime.Value.ToString("HH:mm")
                    End If
                Case 2
                    ' Type 2 (daily): the prefix 每天 directly followed by the time, with no space,
                    ' e.g. 每天08:30.
                    sTime = "每天" + .DTTime.Value.ToString("HH:mm")
                Case 3
                    ' Type 3 (weekly): the weekday selection from the form between the prefix 每周
                    ' and a space plus HH:mm.
                    sTime = setfrmset.Getweekselect(isselected)
                    sTime = "每周" + sTime + " " + .DTTime.Value.ToString("HH:mm")
                Case 4
                    ' Type 4 (monthly): the day selection after 每月, then a space and HH:mm.
                    sTime = "每月" + setfrmset.getdayselect(isselected) + " " + .DTTime.Value.ToString("HH:mm")
                Case 5
                    ' Type 5 (yearly): the lunar branch keeps the helper's date string from its
                    ' sixth character on, while the Gregorian branch formats only MM/dd, so no
                    ' year is stored.
                    If .ChkChineseDate.Checked Then
                        sTime = "每年" + Mid$(FrmCalendar.Cdr.ChineseDayNumberorNormal(.CBChineseDay.Text, 0), 6) + " " + .DTTime.Value.ToString("HH:mm")
                    Else
                        sTime = "每年" + .DTDate.Value.ToString("MM/dd") + " " + .DTTime.Value.ToString("HH:mm")
                    End If
                Case 6
                    ' Type 6 (cycle): start date and time, a space, then day/hour/minute steps.
                    ' Val turns non-numeric text into 0, and Trim removes the leading space that
                    ' Str adds, so entering 1, 2 and 30 ends the string with " 1/2/30", which
                    ' GetType6Time splits at the slashes.
                    sTime = .DTDate.Value.ToString("yyyy/MM/dd") + " " + .DTTime.Value.ToString("HH:mm") + " " + Trim(Str(Val(.TxtCircleDay.Text))) + "/" + Trim(Str(Val(.TxtCircleHour.Text))) + "/" + Trim(Str(Val(.TxtCircleMinute.Text)))
                Case 7
                    ' Type 7 (custom steps): the date followed directly by getDefineSet's text.
                    ' The type 7 parsers read the date up to the first "|", so that text has to
                    ' begin with "|".
                    isselected = True
                    sTime = .DTDate.Value.ToString("yyyy/MM/dd") + setfrmset.getDefineSet(isselected)
            End Select


            ' With only the placeholder present, the entry takes section 1; otherwise it takes
            ' Count+1. This relies on sections tips1..tipsCount being contiguous, which readini
            ' and the save routines maintain.
            If tipsclass(0).name = "$&NoOneTipsNow&$" Then
                value = 1
            Else
                value = tipsclass.Count + 1
            End If
            ' The total is raised before the section is written. Trim(value) turns the integer
            ' into text without the leading space Str would add.
            WriteINI("tipstotal", "total", Trim(value), path)

            ' A visible operation panel makes the entry an operation (tipssort 3); otherwise it is
            ' a plain reminder (tipssort 1). readini puts sort 1 rows in Lvw and all other rows in
            ' LvwOperation.
            If .PnlOperation.Visible = True Then
                WriteINI("tips" + Trim(value), "tipssort", "3", path)
            Else
                WriteINI("tips" + Trim(value), "tipssort", "1", path)
            End If

            WriteINI("tips" + Trim(value), "name", .Txtname.Text, path)
            WriteINI("tips" + Trim(value), "tipstext", .Txttipstext.Text, path)
            WriteINI("tips" + Trim(value), "tipstime", sTime, path)
            WriteINI("tips" + Trim(value), "tipsfoward", "0", path)
            ' Every new entry starts as 有效; readini then recomputes validity for types 1 and 7
            ' against the current time.
            WriteINI("tips" + Trim(value), "isvalid", "有效", path)
            WriteINI("tips" + Trim(value), "tipstype", tiptype, path)

            If .PnlOperation.Visible = True Then '操作类
                ' Operation extras: the command is always stored, and an argument only for
                ' operation type 1. readini reads back exactly these keys for each operation type.
                tipOperationstype = setfrmset.getOperationtype(.LblOperation.Text)
                WriteINI("tips" + Trim(value), "Operationstype", tipOperationstype, path)
                WriteINI("tips" + Trim(value), "OperationsTipsEarly", IIf(.ChkWarning.Checked = True, "1", "0"), path)
                WriteINI("tips" + Trim(value), "OperationsCommand", .TxtChooseApp.Text, path)
                Select Case tipOperationstype
                    Case 1
                        WriteINI("tips" + Trim(value), "OperationsCommandArg", IIf(.TxtOpenAppArg.Text <> "", .TxtOpenAppArg.Text, ""), path)
                End Select
            End If

            ' Sound settings are stored for plain reminders and for operations with the warning
            ' box checked. readini and the save routines use the same condition when reading or
            ' writing tipsmusic.
            If (.PnlOperation.Visible = True And .ChkWarning.Checked = True) Or .PnlOperation.Visible = False Then '提醒
                WriteINI("tips" + Trim(value), "tipsmusic", .CBmusic.Text, path)
                WriteINI("tips" + Trim(value), "tipsmusictype", setfrmset.getcbmusictype(Trim(.Lblmusictype.Text)), path)
            End If

            ' The day-class flags are stored as "1" or 0. readini treats only "1" as on, and
            ' ShowTipsToday checks them each time the list is loaded.
            WriteINI("tips" + Trim(value), "isLunarCalendar", IIf(.ChkChineseDate.Checked = True, "1", 0), path)
            WriteINI("tips" + Trim(value), "tipsinLawHoliday", IIf(.BtmHoliday.Checked = True, "1", 0), path)
            WriteINI("tips" + Trim(value), "tipsinWeekends", IIf(.BtmWeekEnd.Checked = True, "1", 0), path)
            WriteINI("tips" + Trim(value), "tipsinWorkday", IIf(.BtmWorkDay.Checked = True, "1", 0), path)

            ' Reloading rebuilds tipsclass and both list views from the file, so the new entry
            ' gets its array slot, list row and computed validity from one place.
            readini()
            Frmset.Hide()
        End With
    End Sub
    '新建操作
    Public Sub AddNewOperation()
        ' Follows the same path as AddNewTip, but the type list stops at 6 and no operation keys
        ' are written. Every entry is stored as tipssort 1 together with its sound settings.
        Dim sTime As String = ""
        Dim tiptype As New Integer
        Dim isselected As Boolean = True
        Dim value As Integer
        With Frmset
            tiptype = setfrmset.gettipstype(.Lbltipstype.Text)

            Select Case tiptype
                Case 1
                    If .ChkChineseDate.Checked Then
                        sTime = FrmCalendar.Cdr.ChineseDayNumberorNormal(.CBChineseDay.Text, 0) + " " + .DTTime.Value.ToString("HH:mm")
                    Else
                        sTime = .DTDate.Value.ToString("yyyy/MM/dd") + " " + .DTTime.Value.ToString("HH:mm")
                    End If
                Case 2
                    sTime = "每天" + .DTTime.Value.ToString("HH:mm")
                Case 3
                    sTime = setfrmset.Getweekselect(isselected)
                    sTime = "每周" + sTime + " " + .DTTime.Value.ToString("HH:mm")
                Case 4
                    sTime = "每月" + setfrmset.getdayselect(isselected) + " " + .DTTime.Value.ToString("HH:mm")
                Case 5
                    If .ChkChineseDate.Checked Then
                        sTime = "每年" + Mid$(FrmCalendar.Cdr.ChineseDayNumberorNormal(.CBChineseDay.Text, 0), 6) + " " + .DTTime.Value.ToString("HH:mm")
                    Else
                        sTime = "每年" + .DTDate.Value.ToString("MM/dd") + " " + .DTTime.Value.ToString("HH:mm")
                    End If
                Case 6
                    sTime = .DTDate.Value.ToString("yyyy/MM/dd") + " " + .DTTime.Value.ToString("HH:mm") + " " + Trim(Str(Val(.TxtCircleDay.Text))) + "/" + Trim(Str(Val(.TxtCircleHour.Text))) + "/" + Trim(Str(Val(.TxtCircleMinute.Text)))
            End Select


            If tipsclass(0).name = "$&NoOneTipsNow&$" Then
                value = 1
            Else
                value = tipsclass.Count + 1
            End If
            WriteINI("tipstotal", "total", Trim(value), path)
            WriteINI("tips" + Trim(value), "tipssort", "1", path)
            WriteINI("tips" + Trim(value), "name", .Txtname.Text, path)
            WriteINI("tips" + Trim(value), "tipstext", .Txttipstext.Text, path)
            WriteINI("tips" + Trim(value), "tipstime", sTime, path)
            WriteINI("tips" + Trim(value), "tipsfoward", "0", path)
            WriteINI("tips" + Trim(value), "isvalid", "有效", path)
            WriteINI("tips" + Trim(value), "tipstype", tiptype, path)
            WriteINI("tips" + Trim(value), "tipsmusic", .CBmusic.Text, path)
            WriteINI("tips" + Trim(value), "tipsmusictype", setfrmset.getcbmusictype(Trim(.Lblmusictype.Text)), path)
            WriteINI("tips" + Trim(value), "isLunarCalendar", IIf(.ChkChineseDate.Checked = True, "1", 0), path)
            WriteINI("tips" + Trim(value), "tipsinLawHoliday", IIf(.BtmHoliday.Checked = True, "1", 0), path)
            WriteINI("tips" + Trim(value), "tipsinWeekends", IIf(.BtmWeekEnd.Checked = True, "1", 0), path)
            WriteINI("tips" + Trim(value), "tipsinWorkday", IIf(.BtmWorkDay.Checked = True, "1", 0), path)
            With (Frmmain)
                If tipsclass(0).name = "$&NoOneTipsNow&$" Then
                    Dim lstitm As ListViewItem
                    lstitm = .Lvw.Items.Add(tipsclass.Count + 1)
                    lstitm.SubItems.AddRange(New String() {Frmset.Txtname.Text, sTime, "有效", Frmset.Txttipstext.Text})
                End If
            End With
            readini()
            Frmset.Hide()
        End With
    End Sub
    '导入提醒
    Public Sub Loadtips(ByVal TipsFileName As String)
        ' Merges the reminders of another file in the same format into remind.eit. Entries whose
        ' name matches an existing one are skipped, and the rest are appended after the current
        ' total with consecutive section numbers.
        Dim importnum As Integer, existnum As Integer, total As Integer, importtotal As Integer, norepeat As Integer = 0
        setfrmset.path = Application.StartupPath + "\remind.eit"
        Dim isrepeat As Boolean
        If File.Exists(TipsFileName) = False Then
            MsgBox("未找到导入的提醒文件")
            Exit Sub
        End If


        ' No total key means the target has no reminders yet, so imports start at tips1. A total
        ' that exists but is below 1 aborts the import.
        If GetINI("tipstotal", "total", "", path) <> "" Then
            total = GetINI("tipstotal", "total", "", path)
            If total < 1 Then
                MsgBox("读取默认提醒文件错误，点击确定退出！")
                Exit Sub
            End If
        Else
            total = 0
        End If

        ' The import file must carry a positive total; otherwise nothing is written.
        If GetINI("tipstotal", "total", "", TipsFileName) <> "" Then
            importtotal = GetINI("tipstotal", "total", "", TipsFileName)
            If importtotal < 1 Then
                MsgBox("读取需导入的提醒文件错误，点击确定退出！")
                Exit Sub
            End If
        Else
            MsgBox("无法读取需导入的提醒文件或无提醒，点击确定退出！")
            Exit Sub
        End If

        ' Each imported name is compared only with sections 1..total of the target, not with
        ' entries added earlier in this loop, and Option Compare Text makes the comparison
        ' case-insensitive. Example: total 3, importtotal 4, with import 2 a duplicate, imports 1,
        ' 3 and 4 land in tips4, tips5 and tips6.
        For importnum = 1 To importtotal
            isrepeat = False
            For existnum = 1 To total
                If GetINI("tips" & Trim(existnum), "name", "", path) = GetINI("tips" & Trim(importnum), "name", "", TipsFileName) Then
                    isrepeat = True
                End If
            Next
            ' norepeat counts accepted entries and also gives each accepted entry its target
            ' section, total+norepeat. A key is copied only when it is non-empty in the source, so
            ' missing keys stay missing and readini's defaults apply to them.
            If isrepeat = False Then
                norepeat += 1
                If GetINI("tips" & Trim(importnum), "tipssort", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "tipssort", GetINI("tips" & Trim(importnum), "tipssort", "", TipsFileName), path)
                End If

                If GetINI("tips" & Trim(importnum), "name", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "name", GetINI("tips" & Trim(importnum), "name", "", TipsFileName), path)
                End If
                If GetINI("tips" & Trim(importnum), "tipstext", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "tipstext", GetINI("tips" & Trim(importnum), "tipstext", "", TipsFileName), path)
                End If
                If GetINI("tips" & Trim(importnum), "tipstime", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "tipstime", GetINI("tips" & Trim(importnum), "tipstime", "", TipsFileName), path)
                End If
                If GetINI("tips" & Trim(importnum), "tipsfoward", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "tipsfoward", GetINI("tips" & Trim(importnum), "tipsfoward", "", TipsFileName), path)
                End If
                If GetINI("tips" & Trim(importnum), "isvalid", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "isvalid", GetINI("tips" & Trim(importnum), "isvalid", "", TipsFileName), path)
                End If
                If GetINI("tips" & Trim(importnum), "tipstype", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "tipstype", GetINI("tips" & Trim(importnum), "tipstype", "", TipsFileName), path)
                End If

                If GetINI("tips" & Trim(importnum), "tipsmusic", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "tipsmusic", GetINI("tips" & Trim(importnum), "tipsmusic", "", TipsFileName), path)
                End If
                If GetINI("tips" & Trim(importnum), "tipsmusictype", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "tipsmusictype", GetINI("tips" & Trim(importnum), "tipsmusictype", "", TipsFileName), path)
                End If

                If GetINI("tips" & Trim(importnum), "Operationstype", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "Operationstype", GetINI("tips" & Trim(importnum), "Operationstype", "", TipsFileName), path)
                End If
                If GetINI("tips" & Trim(importnum), "OperationsTipsEarly", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "OperationsTipsEarly", GetINI("tips" & Trim(importnum), "OperationsTipsEarly", "", TipsFileName), path)
                End If
                If GetINI("tips" & Trim(importnum), "OperationsCommand", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "OperationsCommand", GetINI("tips" & Trim(importnum), "OperationsCommand", "", TipsFileName), path)
                End If
                If GetINI("tips" & Trim(importnum), "OperationsCommandArg", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "OperationsCommandArg", GetINI("tips" & Trim(importnum), "OperationsCommandArg", "", TipsFileName), path)
                End If

                If GetINI("tips" & Trim(importnum), "isLunarCalendar", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "isLunarCalendar", GetINI("tips" & Trim(importnum), "isLunarCalendar", "", TipsFileName), path)
                End If

                If GetINI("tips" & Trim(importnum), "tipsinLawHoliday", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "tipsinLawHoliday", GetINI("tips" & Trim(importnum), "tipsinLawHoliday", "", TipsFileName), path)
                End If
                If GetINI("tips" & Trim(importnum), "tipsinWeekends", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "tipsinWeekends", GetINI("tips" & Trim(importnum), "tipsinWeekends", "", TipsFileName), path)
                End If
                If GetINI("tips" & Trim(importnum), "tipsinWorkday", "", TipsFileName) <> "" Then
                    WriteINI("tips" & Trim(total + norepeat), "tipsinWorkday", GetINI("tips" & Trim(importnum), "tipsinWorkday", "", TipsFileName), path)
                End If
            End If

        Next
        ' If every entry was a duplicate, the target file is left untouched, including its total.
        If norepeat = 0 Then
            MsgBox("需导入提醒均与现有提醒重名，未导入！")
            Exit Sub
        End If
        ' The total is updated only after all new sections exist. Then the options and the
        ' reminder list are reloaded from disk.
        WriteINI("tipstotal", "total", Trim(total + norepeat), path)
        readSettingInI()
        readini()
        MsgBox("导入完成！")
    End Sub
    '读取配置文件内容并填入主窗体
    Public Sub readini()
        ' Rebuilds tipsclass from remind.eit and refills Lvw and LvwOperation. Along the way it
        ' fills in defaults for missing day-class keys, recomputes validity for types 1 and 7, and
        ' pauses operations whose program is missing, writing those changes back to the file.
        Dim lstitm As ListViewItem
        Dim path As String

        Dim total As New Integer
        With Frmmain
            ' Sorting is switched off before clearing, so rows are appended in section order. The
            ' first column then holds the 1-based section number, which the save routines map back
            ' to a tipsclass slot.
            .Lvw.Sorting = SortOrder.None
            .Lvw.Items.Clear()
            .LvwOperation.Sorting = SortOrder.None
            .LvwOperation.Items.Clear()
            path = Application.StartupPath + "\remind.eit"
            ' A missing file only produces a warning. GetINI then returns an empty total, and the
            ' placeholder branch at the end runs.
            If File.Exists(path) = False Then
                MsgBox("无法读取提醒文件，程序默认按无提醒启动！")
            End If

            If GetINI("tipstotal", "total", "", path) <> "" Then
                total = GetINI("tipstotal", "total", "", path)
                ' A total below 1 leaves a single placeholder entry, just like a missing total.
                If total < 1 Then
                    ReDim Preserve tipsclass(0)
                    tipsclass(0) = New tips
                    tipsclass(0).name = "$&NoOneTipsNow&$"
                Else
                    ' The array is resized to exactly total slots, and each slot gets a fresh tips
                    ' object, so no field values from a previous load survive.
                    ReDim Preserve tipsclass(total - 1)
                    For itm As Integer = 0 To total - 1
                        tipsclass(itm) = New tips

                        If GetINI("tips" & Trim(itm + 1), " isLunarCalendar", "", path) <> "" Then
                            If GetINI("tips" & Trim(itm + 1), " isLunarCalendar", "", path) = "1" Then
                                tipsclass(itm).isLunarCalendar = True
                            Else
                                tipsclass(itm).isLunarCalendar = False
                            End If
                        End If

                        ' Each key is copied only when present, so absent keys leave the new
                        ' object's initial values.
                        If GetINI("tips" & Trim(itm + 1), "tipssort", "", path) <> "" Then
                            tipsclass(itm).tipssort = GetINI("tips" & Trim(itm + 1), "tipssort", "", path)
                        End If

                        If GetINI("tips" & Trim(itm + 1), "name", "", path) <> "" Then
                            tipsclass(itm).name = GetINI("tips" & Trim(itm + 1), "name", "", path)
                        End If

                        If GetINI("tips" & Trim(itm + 1), "tipstext", "", path) <> "" Then
                            tipsclass(itm).tipstext = GetINI("tips" & Trim(itm + 1), "tipstext", "", path)
                        End If

                        If GetINI("tips" & Trim(itm + 1), "tipsfoward", "", path) <> "" Then
                            tipsclass(itm).tipsfoward = GetINI("tips" & Trim(itm + 1), "tipsfoward", "", path)
                        End If


                        If GetINI("tips" & Trim(itm + 1), "isvalid", "", path) <> "" Then
                            tipsclass(itm).isvalid = GetINI("tips" & Trim(itm + 1), "isvalid", "", path)
                        End If

                        ' tipstime is loaded only when the section also has a tipstype key.
                        If GetINI("tips" & Trim(itm + 1), "tipstype", "", path) <> "" Then
                            tipsclass(itm).tipstype = GetINI("tips" & Trim(itm + 1), "tipstype", "", path)
                            Select Case tipsclass(itm).tipstype
                                Case 3
                                    If GetINI("tips" & Trim(itm + 1), "tipstime", "", path) <> "" Then
                                        tipsclass(itm).tipstime = GetINI("tips" & Trim(itm + 1), "tipstime", "", path)
                                    End If
                                Case Else
                                    If GetINI("tips" & Trim(itm + 1), "tipstime", "", path) <> "" Then
                                        tipsclass(itm).tipstime = GetINI("tips" & Trim(itm + 1), "tipstime", "", path)
                                    End If
                            End Select

                        End If

                        ' Operation entries (sort 3): type 1 keeps the command and argument and
                        ' checks that the file exists; type 2 keeps only the command; any other
                        ' type clears both.
                        If tipsclass(itm).tipssort = 3 Then '读取操作类
                            If GetINI("tips" & Trim(itm + 1), "Operationstype", "", path) <> "" Then
                                tipsclass(itm).Operationstype = GetINI("tips" & Trim(itm + 1), "Operationstype", "", path)
                                Select Case tipsclass(itm).Operationstype
                                    Case 1
                                        If GetINI("tips" & Trim(itm + 1), "OperationsCommand", "", path) <> "" Then
                                            tipsclass(itm).OperationsCommand = GetINI("tips" & Trim(itm + 1), "OperationsCommand", "", path)
                                            ' A missing program pauses the entry (暂停) both in
                                            ' memory and in the file and shows one warning.
                                            ' Entries already paused are not warned about again on
                                            ' later reloads.
                                            If File.Exists(tipsclass(itm).OperationsCommand) Then
                                                Debug.WriteLine(tipsclass(itm).OperationsCommand)

                                            Else
                                                Debug.WriteLine(tipsclass(itm).OperationsCommand + "找不到")
                                                If tipsclass(itm).isvalid <> "暂停" Then
                                                    result = MessageBox.Show("定时打开操作未找到'" & tipsclass(itm).OperationsCommand & "'！已暂停该任务，还请及时修改！", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                    tipsclass(itm).isvalid = "暂停"
                                                    WriteINI("tips" & Trim(itm + 1), "isvalid", "暂停", path)
                                                End If

                                            End If
                                            If GetINI("tips" & Trim(itm + 1), "OperationsCommandArg", "", path) <> "" Then
                                                tipsclass(itm).OperationsCommandArg = GetINI("tips" & Trim(itm + 1), "OperationsCommandArg", "", path)
                                            End If
                                        End If
                                    Case 2
                                        If GetINI("tips" & Trim(itm + 1), "OperationsCommand", "", path) <> "" Then
                                            tipsclass(itm).OperationsCommand = GetINI("tips" & Trim(itm + 1), "OperationsCommand", "", path)
                                            tipsclass(itm).OperationsCommandArg = ""
                                        End If
                                    Case Else
                                        tipsclass(itm).OperationsCommand = ""
                                        tipsclass(itm).OperationsCommandArg = ""
                                End Select
                            End If

                            ' Only the exact value "1" turns early warning on; any other present
                            ' value turns it off.
                            If GetINI("tips" & Trim(itm + 1), "OperationsTipsEarly", "", path) <> "" Then
                                If GetINI("tips" & Trim(itm + 1), "OperationsTipsEarly", "", path) = "1" Then
                                    tipsclass(itm).OperationsTipsEarly = True
                                Else
                                    tipsclass(itm).OperationsTipsEarly = False
                                End If
                            End If
                        End If

                        ' Sound settings are loaded for plain reminders and for operations with
                        ' early warning. The music path is passed through sFileCopy, and its
                        ' result is kept in tipstempmusic.
                        If (tipsclass(itm).tipssort = 3 And tipsclass(itm).OperationsTipsEarly = True) Or tipsclass(itm).tipssort = 1 Then   '读取提醒类
                            If GetINI("tips" & Trim(itm + 1), " tipsmusic", "", path) <> "" Then
                                tipsclass(itm).tipsmusic = GetINI("tips" & Trim(itm + 1), " tipsmusic", "", path)
                                tipsclass(itm).tipstempmusic = sFileCopy(tipsclass(itm).tipsmusic)
                            End If

                            If GetINI("tips" & Trim(itm + 1), " tipsmusictype", "", path) <> "" Then
                                tipsclass(itm).tipsmusictype = GetINI("tips" & Trim(itm + 1), " tipsmusictype", "", path)
                            End If

                        End If

                        ' A missing day-class key defaults to True and is written back as "1".
                        ' Older entries therefore show on every kind of day, and the file gains
                        ' the key in place; the two following blocks behave the same way.
                        If GetINI("tips" & Trim(itm + 1), "tipsinLawHoliday", "", path) <> "" Then
                            If GetINI("tips" & Trim(itm + 1), "tipsinLawHoliday", "", path) = "1" Then
                                tipsclass(itm).TipsLawHoliday = True
                            Else
                                tipsclass(itm).TipsLawHoliday = False
                            End If
                        Else
                            tipsclass(itm).TipsLawHoliday = True
                            WriteINI("tips" & Trim(itm + 1), "tipsinLawHoliday", "1", path)
                        End If

                        If GetINI("tips" & Trim(itm + 1), "tipsinWeekends", "", path) <> "" Then
                            If GetINI("tips" & Trim(itm + 1), "tipsinWeekends", "", path) = "1" Then
                                tipsclass(itm).TipsWeekends = True
                            Else
                                tipsclass(itm).TipsWeekends = False
                            End If
                        Else
                            tipsclass(itm).TipsWeekends = True
                            WriteINI("tips" & Trim(itm + 1), "tipsinWeekends", "1", path)
                        End If

                        If GetINI("tips" & Trim(itm + 1), "tipsinWorkday", "", path) <> "" Then
                            If GetINI("tips" & Trim(itm + 1), "tipsinWorkday", "", path) = "1" Then
                                tipsclass(itm).TipsWorkday = True
                            Else
                                tipsclass(itm).TipsWorkday = False
                            End If
                        Else
                            tipsclass(itm).TipsWorkday = True
                            WriteINI("tips" & Trim(itm + 1), "tipsinWorkday", "1", path)
                        End If
                        ' This must come after the three day-class flags are set, because
                        ' ShowTipsToday reads them through tipsclass(itm).
                        tipsclass(itm).Tipsshow = ShowTipsToday(itm)
                        ' GetType6Time and GetType7Time set these flags to True once they compute
                        ' a time; clearing them here resets that state on every reload.
                        tipsclass(itm).isGetType6Time = False
                        tipsclass(itm).isGetType7Time = False
                        With (Frmmain)
                            ' One-time reminders that are not paused become 有效 if their time is
                            ' still ahead and 过期 otherwise. For lunar entries, the text before the
                            ' first space goes through CtoGDay2 to get a Gregorian date; the text
                            ' after it, e.g. 08:30, gets ":00" appended before the parse.
                            If tipsclass(itm).tipstype = 1 Then
                                If tipsclass(itm).isLunarCalendar Then
                                    If tipsclass(itm).isvalid <> "暂停" Then
                                        If Date.Compare(CType(FrmCalendar.Cdr.CtoGDay2(tipsclass(itm).tipstime.Substring(0, InStr(tipsclass(itm).tipstime, " ") - 1)).ToString("yyyy/MM/dd") + " " + tipsclass(itm).tipstime.Substring(InStr(tipsclass(itm).tipstime, " ")) + ":00", Date), Now) > 0 Then
                                            tipsclass(itm).isvalid = "有效"
                                        Else
                                            tipsclass(itm).isvalid = "过期"
                                        End If
                                    End If
                                Else
                                    If tipsclass(itm).isvalid <> "暂停" Then
                                        ' Gregorian one-time strings such as yyyy/MM/dd HH:mm are
                                        ' parsed with CType, which follows the current culture's
                                        ' date rules.
                                        If Date.Compare(CType(tipsclass(itm).tipstime, Date), Now) > 0 Then
                                            tipsclass(itm).isvalid = "有效"
                                        Else
                                            tipsclass(itm).isvalid = "过期"
                                        End If
                                    End If
                                End If
                                ' The state is written back for every type 1 entry, paused ones
                                ' included, even when it has not changed.
                                WriteINI("tips" & Trim(itm + 1), "isvalid", tipsclass(itm).isvalid, path)
                            End If
                            ' Type 7 entries that are not paused become 过期 once Type7isvalid finds
                            ' the end of their last step in the past, and 有效 otherwise; both
                            ' outcomes are saved.
                            If tipsclass(itm).tipstype = 7 Then
                                If tipsclass(itm).isvalid <> "暂停" Then
                                    If Type7isvalid(tipsclass(itm).tipstime) Then

                                        tipsclass(itm).isvalid = "过期"
                                        WriteINI("tips" & Trim(itm + 1), "isvalid", tipsclass(itm).isvalid, path)
                                    Else
                                        tipsclass(itm).isvalid = "有效"
                                        WriteINI("tips" & Trim(itm + 1), "isvalid", tipsclass(itm).isvalid, path)
                                    End If

                                End If

                            End If

                            ' The first column is itm+1, the section number. WriteINI() and
                            ' writeini2 subtract 1 from it to find the array slot.
                            If tipsclass(itm).tipssort = 1 Then
                                lstitm = .Lvw.Items.Add(itm + 1)
                            Else
                                lstitm = .LvwOperation.Items.Add(itm + 1)
                            End If

                            lstitm.SubItems.AddRange(New String() {tipsclass(itm).name, tipsclass(itm).tipstime, tipsclass(itm).isvalid, tipsclass(itm).tipstext})
                            ' Types 1, 4 and 5 with the lunar flag are drawn in cornflower blue,
                            ' and every other row in black. The row just added is always the last
                            ' in its list, so Count-1 addresses it.
                            If tipsclass(itm).tipstype = 1 Or tipsclass(itm).tipstype = 4 Or tipsclass(itm).tipstype = 5 Then
                                If tipsclass(itm).isLunarCalendar Then
                                    If tipsclass(itm).tipssort = 1 Then
                                        .Lvw.Items(.Lvw.Items.Count - 1).ForeColor = Color.CornflowerBlue
                                    Else
                                        .LvwOperation.Items(.LvwOperation.Items.Count - 1).ForeColor = Color.CornflowerBlue
                                    End If
                                Else
                                    If tipsclass(itm).tipssort = 1 Then
                                        .Lvw.Items(.Lvw.Items.Count - 1).ForeColor = Color.Black
                                    Else
                                        .LvwOperation.Items(.LvwOperation.Items.Count - 1).ForeColor = Color.Black
                                    End If
                                End If
                            Else
                                If tipsclass(itm).tipssort = 1 Then
                                    .Lvw.Items(.Lvw.Items.Count - 1).ForeColor = Color.Black
                                Else
                                    .LvwOperation.Items(.LvwOperation.Items.Count - 1).ForeColor = Color.Black
                                End If
                            End If

                        End With


                    Next
                End If

            Else
                ' No tipstotal key at all gives the same single placeholder as a zero total.
                ReDim Preserve tipsclass(0)
                tipsclass(0) = New tips
                tipsclass(0).name = "$&NoOneTipsNow&$"
            End If

        End With
    End Sub

    ''' <summary>
    ''' Copies three options from setting.ini into Frmmain controls. A missing key falls back to a
    ''' default and shows a message; a missing file shows a message and asks the application to
    ''' exit.
    ''' </summary>
    Public Sub readSettingInI()
        Dim setting As String, path2 As String
        With Frmmain
            path2 = Application.StartupPath + "\setting.ini" '更新path2
            Dim info As New FileInfo(path2)
            If info.Exists Then
                ' "1" checks both the menu item and the checkbox; any other value unchecks them.
                ' Unlike oldtips, a missing Autostart key is not written back, so its message
                ' repeats on every start.
                If GetINI("Options", "Autostart", "", path2) <> "" Then
                    setting = GetINI("Options", "Autostart", "", path2)
                    If setting = "1" Then
                        .mnuAutoStart.Checked = True
                        .ChkAutoload.Checked = True
                    Else
                        .mnuAutoStart.Checked = False
                        .ChkAutoload.Checked = False
                    End If
                Else
                    MsgBox("无法加载开机运行设置，按默认")
                    .mnuAutoStart.Checked = False
                    .ChkAutoload.Checked = False
                End If

                ' A missing oldtips key is written back as "0", so the default message appears
                ' only once.
                If GetINI("Options", "oldtips", "", path2) <> "" Then
                    setting = GetINI("Options", "oldtips", "", path2)
                    If setting = "1" Then
                        .Chkoldtips.Checked = True
                    Else
                        .Chkoldtips.Checked = False
                    End If
                Else
                    MsgBox("无法加载‘启动后显示当日过期提醒’设置，按默认")
                    .Chkoldtips.Checked = False
                    WriteINI("Options", "oldtips", "0", Application.StartupPath + "\setting.ini")
                End If

                ' Values "1" to "5" select combo indexes 0 to 4, and any other value or a missing
                ' key selects index 0. The combo must already hold at least five items, or the
                ' index lookup fails.
                If GetINI("Options", "TipStartPosition", "", path2) <> "" Then
                    setting = GetINI("Options", "TipStartPosition", "", path2)
                    Select Case setting
                        Case "1"
                            .CbTipStartPosition.SelectedIndex = 0
                            .CbTipStartPosition.Text = .CbTipStartPosition.Items(0)
                        Case "2"
                            .CbTipStartPosition.SelectedIndex = 1
                            .CbTipStartPosition.Text = .CbTipStartPosition.Items(1)
                        Case "3"
                            .CbTipStartPosition.SelectedIndex = 2
                            .CbTipStartPosition.Text = .CbTipStartPosition.Items(2)
                        Case "4"
                            .CbTipStartPosition.SelectedIndex = 3
                            .CbTipStartPosition.Text = .CbTipStartPosition.Items(3)
                        Case "5"
                            .CbTipStartPosition.SelectedIndex = 4
                            .CbTipStartPosition.Text = .CbTipStartPosition.Items(4)
                        Case Else
                            .CbTipStartPosition.SelectedIndex = 0
                            .CbTipStartPosition.Text = .CbTipStartPosition.Items(0)
                    End Select
                Else
                    MsgBox("无法加载提醒窗口位置，按默认")
                    .CbTipStartPosition.SelectedIndex = 0
                    .CbTipStartPosition.Text = .CbTipStartPosition.Items(0)
                End If
            Else
                ' Application.Exit asks the message loop to close but does not stop this method,
                ' which still runs to its end.
                MsgBox("无法读取配置文件，程序退出")
                Application.Exit()
            End If
        End With
    End Sub

    '将主窗体所写内容回存到配置文件
    Public Sub WriteINI()
        ' Saves the rows still shown in both list views. Each row's first column gives its
        ' tipsclass slot, which is marked isnotdel; then every old section is erased, and the
        ' marked entries are rewritten in array order as tips1, tips2 and so on, closing the gaps
        ' left by deleted rows.
        Dim i As Integer, section As Integer, newnum As Integer
        Dim keptcount As Integer = 0
        Dim path As String = Application.StartupPath + "\remind.eit"
        With Frmmain
            If .Lvw.Items.Count > 0 Or .LvwOperation.Items.Count > 0 Then
                If .Lvw.Items.Count > 0 Then
                    For i = 0 To .Lvw.Items.Count - 1
                        ' Int of the first column minus one maps the row back to its slot. This
                        ' holds only while the rows still match the current tipsclass, i.e. no
                        ' reload has happened since the lists were filled.
                        tipsclass(Int(.Lvw.Items(i).SubItems(0).Text) - 1).isnotdel = True
                        keptcount += 1
                    Next
                Else

                End If
                If .LvwOperation.Items.Count > 0 Then
                    For i = 0 To .LvwOperation.Items.Count - 1
                        tipsclass(Int(.LvwOperation.Items(i).SubItems(0).Text) - 1).isnotdel = True
                        keptcount += 1
                    Next
                End If

                newnum = 0
                ' keptcount, the number of rows in both lists, becomes the new total; Str writes
                ' it with a leading space, e.g. " 3".
                WriteINI("tipstotal", "total", Str(keptcount), path)
                ' Section i+1 is erased before the write. The target section newnum+1 is never
                ' above i+1, so it has already been cleared, and no old keys such as operation
                ' fields can linger. Example: with entries 1, 2 and 3 and row 2 deleted, entry 3
                ' is rewritten as tips2 and tips3 stays erased.
                For i = 0 To tipsclass.Count - 1
                    EraseINISection(path, "tips" + Trim(i + 1))
                    If tipsclass(i).isnotdel = True Then
                        WriteINI("tips" + Trim(newnum + 1), "tipssort", Trim(tipsclass(i).tipssort), path)
                        WriteINI("tips" + Trim(newnum + 1), "name", tipsclass(i).name, path)
                        WriteINI("tips" + Trim(newnum + 1), "tipstext", tipsclass(i).tipstext, path)
                        WriteINI("tips" + Trim(newnum + 1), "tipstime", tipsclass(i).tipstime, path)
                        ' tipsfoward is always saved as "0", whatever value was loaded.
                        WriteINI("tips" + Trim(newnum + 1), "tipsfoward", "0", path)
                        WriteINI("tips" + Trim(newnum + 1), "isvalid", tipsclass(i).isvalid, path)
                        WriteINI("tips" + Trim(newnum + 1), "tipstype", tipsclass(i).tipstype, path)
                        If tipsclass(i).tipssort = 3 Then    '写入操作类
                            WriteINI("tips" + Trim(newnum + 1), "Operationstype", tipsclass(i).Operationstype, path)
                            WriteINI("tips" + Trim(newnum + 1), "OperationsTipsEarly", IIf(tipsclass(i).OperationsTipsEarly = True, "1", "0"), path)

                            If tipsclass(i).Operationstype = 1 Then
                                WriteINI("tips" + Trim(newnum + 1), "OperationsCommand", tipsclass(i).OperationsCommand, path)
                                WriteINI("tips" + Trim(newnum + 1), "OperationsCommandArg", If(tipsclass(i).OperationsCommandArg <> "", tipsclass(i).OperationsCommandArg, ""), path)
                            End If
                            If tipsclass(i).Operationstype = 2 Then
                                WriteINI("tips" + Trim(newnum + 1), "OperationsCommand", tipsclass(i).OperationsCommand, path)
                            End If
                        End If

                        If (tipsclass(i).tipssort = 3 And tipsclass(i).OperationsTipsEarly = True) Or tipsclass(i).tipssort = 1 Then     '写入提醒类
                            WriteINI("tips" + Trim(newnum + 1), "tipsmusic", tipsclass(i).tipsmusic, path)
                            WriteINI("tips" + Trim(newnum + 1), "tipsmusictype", tipsclass(i).tipsmusictype, path)
                        End If

                        WriteINI("tips" + Trim(newnum + 1), "isLunarCalendar", IIf(tipsclass(i).isLunarCalendar = True, "1", "0"), path)
                        WriteINI("tips" + Trim(newnum + 1), "tipsinLawHoliday", IIf(tipsclass(i).TipsLawHoliday = True, "1", "0"), path)
                        WriteINI("tips" + Trim(newnum + 1), "tipsinWeekends", IIf(tipsclass(i).TipsWeekends = True, "1", "0"), path)
                        WriteINI("tips" + Trim(newnum + 1), "tipsinWorkday", IIf(tipsclass(i).TipsWorkday = True, "1", "0"), path)
                        newnum += 1
                    End If
                Next
            Else
                ' Both lists empty: every section from 1 to the stored total is erased, along with
                ' tipstotal itself, leaving the file without reminders. A total below 1 leaves the
                ' file as it is.
                If GetINI("tipstotal", "total", "", path) <> "" Then
                    i = GetINI("tipstotal", "total", "", path)
                    If i < 1 Then
                        Exit Sub
                    Else
                        For section = 1 To i
                            EraseINISection(path, "tips" + Trim(section))
                        Next
                        EraseINISection(path, "tipstotal")
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Another save routine, which compacts tipsclass in place. Rows still shown are marked, and
    ''' then each unmarked slot among the first K positions (K = rows in both lists) is filled from
    ''' the next marked entry, which is then unmarked. Finally the array is cut to K slots and
    ''' written as tips1..tipsK.
    ''' </summary>
    Public Sub writeini2()
        Dim num1 As Integer, num2 As Integer, num3 As Integer, icount2 As Integer
        Dim path As String = Application.StartupPath + "\remind.eit"
        With Frmmain
            If .Lvw.Items.Count > 0 Or .LvwOperation.Items.Count > 0 Then
                If .Lvw.Items.Count > 0 Then
                    For num1 = 0 To .Lvw.Items.Count - 1
                        tipsclass(Int(.Lvw.Items(num1).SubItems(0).Text) - 1).isnotdel = True
                    Next
                Else

                End If

                If .LvwOperation.Items.Count > 0 Then
                    For num1 = 0 To .LvwOperation.Items.Count - 1
                        tipsclass(Int(.LvwOperation.Items(num1).SubItems(0).Text) - 1).isnotdel = True
                    Next
                End If

                num3 = 1
                ' icount2 keeps the size from before the cut, so the erase loop also clears
                ' sections beyond the new size.
                icount2 = tipsclass.Count

                ' Example: entries 1 to 4 with entry 2's row deleted, so K is 3. Slot 1 takes
                ' entry 3 and num3 becomes 2; slot 2, now unmarked, takes entry 4. The result is
                ' entries 1, 3 and 4.
                For num1 = 0 To .Lvw.Items.Count + .LvwOperation.Items.Count - 1
                    If tipsclass(num1).isnotdel = False Then
                        For num2 = num3 To tipsclass.Count - 1
                            If tipsclass(num2).isnotdel = True Then
                                tipsclass(num2).isnotdel = False
                                tipsclass(num1).isnotdel = True
                                ' Fields are copied one by one into the existing object. Fields
                                ' not listed here, such as Tipsshow, tipstempmusic and the
                                ' computed-time flags, keep the target slot's old values.
                                tipsclass(num1).tipssort = tipsclass(num2).tipssort
                                If tipsclass(num1).tipssort = 3 Then
                                    tipsclass(num1).Operationstype = tipsclass(num2).Operationstype
                                    tipsclass(num1).OperationsTipsEarly = tipsclass(num2).OperationsTipsEarly
                                    If tipsclass(num1).Operationstype = 1 Then
                                        tipsclass(num1).OperationsCommand = tipsclass(num2).OperationsCommand
                                        tipsclass(num1).OperationsCommandArg = tipsclass(num2).OperationsCommandArg
                                    End If

                                    If tipsclass(num1).Operationstype = 2 Then
                                        tipsclass(num1).OperationsCommand = tipsclass(num2).OperationsCommand
                                    End If
                                End If
                                tipsclass(num1).isvalid = tipsclass(num2).isvalid
                                tipsclass(num1).name = tipsclass(num2).name
                                If (tipsclass(num1).tipssort = 3 And tipsclass(num1).OperationsTipsEarly = True) Or tipsclass(num1).tipssort = 1 Then
                                    tipsclass(num1).tipsmusic = tipsclass(num2).tipsmusic
                                    tipsclass(num1).tipsmusictype = tipsclass(num2).tipsmusictype
                                End If
                                tipsclass(num1).tipstext = tipsclass(num2).tipstext
                                tipsclass(num1).tipstime = tipsclass(num2).tipstime
                                tipsclass(num1).tipstype = tipsclass(num2).tipstype
                                tipsclass(num1).isLunarCalendar = tipsclass(num2).isLunarCalendar
                                tipsclass(num1).TipsLawHoliday = tipsclass(num2).TipsLawHoliday
                                tipsclass(num1).TipsWeekends = tipsclass(num2).TipsWeekends
                                tipsclass(num1).TipsWorkday = tipsclass(num2).TipsWorkday
                                num3 = num1 + 1
                                Exit For
                            End If

                        Next
                    End If
                Next
                ' ReDim Preserve keeps the first K slots and drops the rest; the total written
                ' next is that new size.
                ReDim Preserve tipsclass(.Lvw.Items.Count + .LvwOperation.Items.Count - 1)

                WriteINI("tipstotal", "total", Str(tipsclass.Count), path)
                For num1 = 0 To icount2 - 1
                    EraseINISection(path, "tips" + Trim(num1 + 1))
                    ' Sections beyond the new size are only erased, never rewritten.
                    If num1 <= tipsclass.Count - 1 Then
                        WriteINI("tips" + Trim(num1 + 1), "tipssort", Trim(tipsclass(num1).tipssort), path)
                        WriteINI("tips" + Trim(num1 + 1), "name", tipsclass(num1).name, path)
                        WriteINI("tips" + Trim(num1 + 1), "tipstext", tipsclass(num1).tipstext, path)
                        WriteINI("tips" + Trim(num1 + 1), "tipstime", tipsclass(num1).tipstime, path)
                        WriteINI("tips" + Trim(num1 + 1), "tipsfoward", "0", path)
                        WriteINI("tips" + Trim(num1 + 1), "isvalid", tipsclass(num1).isvalid, path)
                        WriteINI("tips" + Trim(num1 + 1), "tipstype", tipsclass(num1).tipstype, path)
                        If tipsclass(num1).tipssort = 3 Then
                            WriteINI("tips" + Trim(num1 + 1), "Operationstype", tipsclass(num1).Operationstype, path)
                            WriteINI("tips" + Trim(num1 + 1), "OperationsTipsEarly", IIf(tipsclass(num1).OperationsTipsEarly = True, "1", "0"), path)
                            If tipsclass(num1).Operationstype = 1 Then
                                WriteINI("tips" + Trim(num1 + 1), "OperationsCommand", tipsclass(num1).OperationsCommand, path)
                                WriteINI("tips" + Trim(num1 + 1), "OperationsCommandArg", If(tipsclass(num1).OperationsCommandArg <> "", tipsclass(num1).OperationsCommandArg, ""), path)
                            End If
                            If tipsclass(num1).Operationstype = 2 Then
                                WriteINI("tips" + Trim(num1 + 1), "OperationsCommand", tipsclass(num1).OperationsCommand, path)
                            End If
                        End If
                        If (tipsclass(num1).tipssort = 3 And tipsclass(num1).OperationsTipsEarly = True) Or tipsclass(num1).tipssort = 1 Then
                            WriteINI("tips" + Trim(num1 + 1), "tipsmusic", tipsclass(num1).tipsmusic, path)
                            WriteINI("tips" + Trim(num1 + 1), "tipsmusictype", tipsclass(num1).tipsmusictype, path)
                        End If
                        WriteINI("tips" + Trim(num1 + 1), "isLunarCalendar", IIf(tipsclass(num1).isLunarCalendar = True, "1", "0"), path)
                        WriteINI("tips" + Trim(num1 + 1), "tipsinLawHoliday", IIf(tipsclass(num1).TipsLawHoliday = True, "1", "0"), path)
                        WriteINI("tips" + Trim(num1 + 1), "tipsinWeekends", IIf(tipsclass(num1).TipsWeekends = True, "1", "0"), path)
                        WriteINI("tips" + Trim(num1 + 1), "tipsinWorkday", IIf(tipsclass(num1).TipsWorkday = True, "1", "0"), path)
                    End If

                Next

            Else
                If GetINI("tipstotal", "total", "", path) <> "" Then
                    num1 = GetINI("tipstotal", "total", "", path)
                    If num1 < 1 Then
                        Exit Sub
                    Else
                        For num2 = 1 To num1
                            EraseINISection(path, "tips" + Trim(num2))
                        Next

                        EraseINISection(path, "tipstotal")
                    End If
                End If
            End If
        End With
    End Sub
    '返回星期汉字
    Public Function weektochinese(ByVal weekstr As String) As String
        ' The string is compared numerically with the integer cases, so "3" returns 三. 0 maps to
        ' 七, which puts that day last as in getweek, and any other number falls back to 一.
        Select Case weekstr
            Case 1
                Return "一"
            Case 2
                Return "二"
            Case 3
                Return "三"
            Case 4
                Return "四"
            Case 5
                Return "五"
            Case 6
                Return "六"
            Case 0
                Return "七"
            Case Else
                Return "一"  '只是为了可能的错误填入，一般不会选中
        End Select
    End Function
    '判断是否闰年
    Public Function isLeapYear(ByVal year As Integer) As Boolean
        ' Gregorian rule: divisible by 4 but not by 100, or divisible by 400. For example, 1900
        ' gives False and 2000 gives True.
        If (year Mod 4 = 0 And year Mod 100 <> 0) Or (year Mod 400 = 0) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds 每周 followed by each checked weekday and a slash, keeping the trailing slash. For
    ''' example, Monday and Wednesday checked give 每周一/三/, and with nothing checked only 每周 remains.
    ''' </summary>
    Public Function getweek() As String
        Dim r As String = "每周"
        With Frmset
            If .Chkweek1.Checked Then
                r = r + "一" & "/"
            End If

            If .Chkweek2.Checked Then
                r = r + "二" & "/"
            End If

            If .Chkweek3.Checked Then
                r = r + "三" & "/"
            End If

            If .Chkweek4.Checked Then
                r = r + "四" & "/"
            End If

            If .Chkweek5.Checked Then
                r = r + "五" & "/"
            End If

            If .Chkweek6.Checked Then
                r = r + "六" & "/"
            End If

            If .Chkweek7.Checked Then
                r = r + "七" & "/"
            End If
        End With
        Return r
    End Function

    ''' <summary>
    ''' Builds 每月 followed by each checked day number and a slash, in ascending order. For example,
    ''' days 1 and 15 give 每月1/15/, and with nothing checked only 每月 remains.
    ''' </summary>
    Public Function getday() As String
        Dim r As String = "每月"
        With Frmset
            If .Chkday1.Checked Then
                r = r + "1" & "/"
            End If

            If .chkday2.Checked Then
                r = r + "2" & "/"
            End If

            If .chkday3.Checked Then
                r = r + "3" & "/"
            End If

            If .chkday4.Checked Then
                r = r + "4" & "/"
            End If

            If .chkday5.Checked Then
                r = r + "5" & "/"
            End If

            If .chkday6.Checked Then
                r = r + "6" & "/"
            End If

            If .chkday7.Checked Then
                r = r + "7" & "/"
            End If

            If .chkday8.Checked Then
                r = r + "8" & "/"
            End If

            If .chkday9.Checked Then
                r = r + "9" & "/"
            End If

            If .chkday10.Checked Then
                r = r + "10" & "/"
            End If

            If .chkday11.Checked Then
                r = r + "11" & "/"
            End If

            If .chkday12.Checked Then
                r = r + "12" & "/"
            End If

            If .chkday13.Checked Then
                r = r + "13" & "/"
            End If

            If .chkday14.Checked Then
                r = r + "14" & "/"
            End If

            If .chkday15.Checked Then
                r = r + "15" & "/"
            End If

            If .chkday16.Checked Then
                r = r + "16" & "/"
            End If

            If .chkday17.Checked Then
                r = r + "17" & "/"
            End If

            If .chkday18.Checked Then
                r = r + "18" & "/"
            End If

            If .chkday19.Checked Then
                r = r + "19" & "/"
            End If

            If .chkday20.Checked Then
                r = r + "20" & "/"
            End If


            If .chkday21.Checked Then
                r = r + "21" & "/"
            End If


            If .chkday22.Checked Then
                r = r + "22" & "/"
            End If


            If .chkday23.Checked Then
                r = r + "23" & "/"
            End If


            If .chkday24.Checked Then
                r = r + "24" & "/"
            End If


            If .chkday25.Checked Then
                r = r + "25" & "/"
            End If


            If .chkday26.Checked Then
                r = r + "26" & "/"
            End If

            If .chkday27.Checked Then
                r = r + "27" & "/"
            End If

            If .chkday28.Checked Then
                r = r + "28" & "/"
            End If

            If .chkday29.Checked Then
                r = r + "29" & "/"
            End If

            If .chkday30.Checked Then
                r = r + "30" & "/"
            End If

            If .chkday31.Checked Then
                r = r + "31" & "/"
            End If
        End With
        Return r
    End Function
    '获取6类下次提醒时间
    Public Function GetType6Time(ByVal typetime As String, ByVal itm As Integer) As Date

        ' Parses a type 6 string of the form "date time D/H/M". The cycle is the text after the
        ' last space, split at the slashes; "1/2/30" means 1 day, 2 hours and 30 minutes. The
        ' start is everything before the last space with ":00" appended.
        Dim lastday As Integer, lasthour As Integer, lastminute As Integer
        Dim cycle As String = Mid$(typetime, InStrRev(typetime, " ") + 1)

        lastday = Int(Mid$(cycle, 1, InStr(cycle, "/") - 1))
        cycle = Mid$(cycle, InStr(cycle, "/") + 1)
        lasthour = Int(Mid$(cycle, 1, InStr(cycle, "/") - 1))
        lastminute = Int(Mid$(cycle, InStr(cycle, "/") + 1))
        GetType6Time = Mid$(typetime, 1, InStrRev(typetime, " ") - 1) & ":00"

        ' The full cycle is added repeatedly until the time is at or after Now, so the result is
        ' the first occurrence not in the past. Example: start 08:00, cycle 0/12/0, Now 15:00 the
        ' same day gives 20:00. With a zero cycle and a start in the past, the loop does not end.
        Do Until Date.Compare(GetType6Time, Now) >= 0
            GetType6Time = GetType6Time.AddDays(lastday)
            GetType6Time = GetType6Time.AddHours(lasthour)
            GetType6Time = GetType6Time.AddMinutes(lastminute)
        Loop
        ' Records on the entry that its next time has been computed; readini clears this flag.
        tipsclass(itm).isGetType6Time = True
        Return GetType6Time
    End Function

    ''' <summary>
    ''' Steps forward the same way as GetType6Time, then goes back one cycle to the occurrence
    ''' before the next one, and returns True when that occurrence falls on today's date. Example:
    ''' start 08:00, cycle 0/12/0, Now 15:00 gives next 20:00 and previous 08:00 today, so True.
    ''' </summary>
    Public Function GetType6LastTime(ByVal typetime As String) As Boolean

        Dim lastday As Integer, lasthour As Integer, lastminute As Integer
        Dim cycle As String = Mid$(typetime, InStrRev(typetime, " ") + 1)

        lastday = Int(Mid$(cycle, 1, InStr(cycle, "/") - 1))
        cycle = Mid$(cycle, InStr(cycle, "/") + 1)
        lasthour = Int(Mid$(cycle, 1, InStr(cycle, "/") - 1))
        lastminute = Int(Mid$(cycle, InStr(cycle, "/") + 1))
        Dim itime As Date = Mid$(typetime, 1, InStrRev(typetime, " ") - 1) & ":00"
        Do Until Date.Compare(itime, Now) >= 0
            itime = itime.AddDays(lastday)
            itime = itime.AddHours(lasthour)
            itime = itime.AddMinutes(lastminute)
        Loop
        ' If the start is still in the future, the loop never runs, and this step back lands one
        ' cycle before the start.
        itime = itime.AddMinutes(0 - lastminute)
        itime = itime.AddHours(0 - lasthour)
        itime = itime.AddDays(0 - lastday)
        ' The dates are compared as yyyy/MM/dd text, so only the calendar day counts, not the
        ' time.
        If itime.ToString("yyyy/MM/dd") = Now.ToString("yyyy/MM/dd") Then
            Return True
        Else
            Return False
        End If

    End Function

    '获取7类下次提醒时间
    Public Function GetType7Time(ByVal typetime As String, ByVal itm As Integer) As Date
        ' A type 7 string is a base date, "|", then steps that each end in "|". Each step reads
        ' "duration from-time flag text", split at its first three spaces. Example: "D|1时 08:00 1
        ' A|30分 08:00 0 B|" starts at D 08:00 with steps of one hour and thirty minutes.
        Dim itime As Date = CType(Mid$(typetime, 1, InStr(typetime, "|") - 1), Date)
        Dim restrules As String = Mid$(typetime, InStr(typetime, "|") + 1)
        Dim ilastday As Integer
        Dim ilasthour As Integer
        Dim ilastminute As Integer
        Dim rule As String = Mid$(restrules, 1, InStr(restrules, "|") - 1)
        Dim fromtime As String = Mid$(rule, InStr(rule, " ") + 1)
        Dim fromflag As String = Mid$(fromtime, InStr(fromtime, " ") + 1)
        Dim ruletext As String = Mid$(fromflag, InStr(fromflag, " ") + 1)
        ' The first step's from-time sets the clock time on the base date. Later steps' from-times
        ' are parsed but never change the running time.
        GetType7Time = CType(itime.ToString("yyyy/MM/dd") & " " & Mid$(fromtime, 1, InStr(fromtime, " ") - 1), Date)
        ' Only steps followed by "|" are processed, so text after the last "|" is ignored.
        Do While InStr(restrules, "|") > 0
            rule = Mid$(restrules, 1, InStr(restrules, "|") - 1)
            fromtime = Mid$(rule, InStr(rule, " ") + 1)
            fromflag = Mid$(fromtime, InStr(fromtime, " ") + 1)
            ruletext = Mid$(fromflag, InStr(fromflag, " ") + 1)

            ' A duration is read from the optional markers 天, 时 and 分, in that order, as days,
            ' hours and minutes. For example, "1天30分" gives 1, 0, 30 and "2时" gives 0, 2, 0. The
            ' markers are searched in the whole step text, text field included.
            ilastday = If(InStr(rule, "天") = 0, 0, Int(Mid$(rule, 1, InStr(rule, "天") - 1)))
            ilasthour = If(InStr(rule, "时") = 0, 0, If(InStr(rule, "天") = 0, Int(Mid$(rule, 1, InStr(rule, "时") - 1)), Int(Mid$(rule, InStr(rule, "天") + 1, InStr(rule, "时") - 1 - InStr(rule, "天")))))
            ilastminute = If(InStr(rule, "分") = 0, 0, If(InStr(rule, "时") = 0, If(InStr(rule, "天") = 0, Int(Mid$(rule, 1, InStr(rule, "分") - 1)), Int(Mid$(rule, InStr(rule, "天") + 1, InStr(rule, "分") - 1 - InStr(rule, "天")))), Int(Mid$(rule, InStr(rule, "时") + 1, InStr(rule, "分") - 1 - InStr(rule, "时")))))

            ' A flag field of "0" makes the step silent (isType7tip False); any other value sets
            ' it to True.
            If Mid$(fromflag, 1, InStr(fromflag, " ") - 1) = "0" Then
                isType7tip = False
            Else
                isType7tip = True
            End If

            GetType7Time = GetType7Time.AddDays(ilastday)
            GetType7Time = GetType7Time.AddHours(ilasthour)
            GetType7Time = GetType7Time.AddMinutes(ilastminute)
            Type7tiptext = ruletext
            ' Durations accumulate, each one added to the end of the previous step. With the
            ' example string, Now 08:40 returns 09:00 with flag on and text A. Now 09:10 returns
            ' 09:30 with flag off and text B. If every step is past, the last end, 09:30, is
            ' returned with text B.
            If Date.Compare(GetType7Time, Now) >= 0 Then
                Exit Do
            End If
            restrules = Mid$(restrules, InStr(restrules, "|") + 1)
        Loop
        tipsclass(itm).isGetType7Time = True
        tipsclass(itm).isType7tip = isType7tip
        tipsclass(itm).Type7tiptext = Type7tiptext
        Return GetType7Time
    End Function

    ''' <summary>
    ''' Walks the same steps as GetType7Time and reports whether an earlier step boundary has been
    ''' passed. It returns False when the first step already ends at or after Now, and True when a
    ''' later step does or when every step is past. isType7tip and Type7tiptext are left at the step
    ''' where the walk stopped.
    ''' </summary>
    Public Function GetType7LastTime(ByVal typetime As String) As Boolean
        Dim istip As Boolean = False
        Dim itime As Date = CType(Mid$(typetime, 1, InStr(typetime, "|") - 1), Date)
        Dim ttime As Date
        Dim restrules As String = Mid$(typetime, InStr(typetime, "|") + 1)
        Dim rule As String = Mid$(restrules, 1, InStr(restrules, "|") - 1)
        Dim fromtime As String = Mid$(rule, InStr(rule, " ") + 1)
        Dim fromflag As String = Mid$(fromtime, InStr(fromtime, " ") + 1)
        Dim ruletext As String = Mid$(fromflag, InStr(fromflag, " ") + 1)
        Dim ilastday As Integer
        Dim ilasthour As Integer
        Dim ilastminute As Integer
        ttime = CType(itime & " " & Mid$(fromtime, 1, InStr(fromtime, " ") - 1), Date)
        Do While InStr(restrules, "|") > 0
            ' istip is True only on the first pass, while restrules still equals everything after
            ' the first "|".
            If restrules = Mid$(typetime, InStr(typetime, "|") + 1) Then
                istip = True
            Else
                istip = False
            End If

            rule = Mid$(restrules, 1, InStr(restrules, "|") - 1)
            fromtime = Mid$(rule, InStr(rule, " ") + 1)
            fromflag = Mid$(fromtime, InStr(fromtime, " ") + 1)
            ruletext = Mid$(fromflag, InStr(fromflag, " ") + 1)
            ilastday = If(InStr(rule, "天") = 0, 0, Int(Mid$(rule, 1, InStr(rule, "天") - 1)))
            ilasthour = If(InStr(rule, "时") = 0, 0, If(InStr(rule, "天") = 0, Int(Mid$(rule, 1, InStr(rule, "时") - 1)), Int(Mid$(rule, InStr(rule, "天") + 1, InStr(rule, "时") - 1 - InStr(rule, "天")))))
            ilastminute = If(InStr(rule, "分") = 0, 0, If(InStr(rule, "时") = 0, If(InStr(rule, "天") = 0, Int(Mid$(rule, 1, InStr(rule, "分") - 1)), Int(Mid$(rule, InStr(rule, "天") + 1, InStr(rule, "分") - 1 - InStr(rule, "天")))), Int(Mid$(rule, InStr(rule, "时") + 1, InStr(rule, "分") - 1 - InStr(rule, "时")))))
            If Mid$(fromflag, 1, InStr(fromflag, " ") - 1) = "0" Then
                isType7tip = False
            Else
                isType7tip = True
            End If

            ttime = ttime.AddDays(ilastday)
            ttime = ttime.AddHours(ilasthour)
            ttime = ttime.AddMinutes(ilastminute)
            Type7tiptext = ruletext
            ' With the example string, Now 08:40 ends the first step in the future, giving False.
            ' Now 09:10 passes the first step and stops in the second, giving True with text B.
            If Date.Compare(ttime, Now) >= 0 Then
                If istip = True Then
                    Return False
                Else
                    ttime = ttime.AddMinutes(0 - ilastminute)
                    ttime = ttime.AddHours(0 - ilasthour)
                    ttime = ttime.AddDays(0 - ilastday)
                    Type7tiptext = ruletext
                    Return True
                End If
            End If
            restrules = Mid$(restrules, InStr(restrules, "|") + 1)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Adds up every complete step from the base date and the first from-time, and returns True
    ''' when the final end lies before Now. readini turns True into 过期. Example: start 08:00 with
    ''' steps of one hour and thirty minutes ends at 09:30, so 10:00 gives True and 09:00 gives
    ''' False.
    ''' </summary>
    Public Function Type7isvalid(ByVal typetime As String) As Boolean
        Dim itime As Date = CType(Mid$(typetime, 1, InStr(typetime, "|") - 1), Date)
        Dim ttime As Date
        Dim restrules As String = Mid$(typetime, InStr(typetime, "|") + 1)
        Dim ilastday As Integer
        Dim ilasthour As Integer
        Dim ilastminute As Integer
        Dim rule As String = Mid$(restrules, 1, InStr(restrules, "|") - 1)
        Dim fromtime As String = Mid$(rule, InStr(rule, " ") + 1)
        Dim fromflag As String = Mid$(fromtime, InStr(fromtime, " ") + 1)
        Dim ruletext As String = Mid$(fromflag, InStr(fromflag, " ") + 1)
        ttime = CType(itime.ToString("yyyy/MM/dd") & " " & Mid$(fromtime, 1, InStr(fromtime, " ") - 1), Date)
        Do While InStr(restrules, "|") > 0
            rule = Mid$(restrules, 1, InStr(restrules, "|") - 1)
            fromtime = Mid$(rule, InStr(rule, " ") + 1)
            fromflag = Mid$(fromtime, InStr(fromtime, " ") + 1)
            ruletext = Mid$(fromflag, InStr(fromflag, " ") + 1)
            ilastday = If(InStr(rule, "天") = 0, 0, Int(Mid$(rule, 1, InStr(rule, "天") - 1)))
            ilasthour = If(InStr(rule, "时") = 0, 0, If(InStr(rule, "天") = 0, Int(Mid$(rule, 1, InStr(rule, "时") - 1)), Int(Mid$(rule, InStr(rule, "天") + 1, InStr(rule, "时") - 1 - InStr(rule, "天")))))
            ilastminute = If(InStr(rule, "分") = 0, 0, If(InStr(rule, "时") = 0, If(InStr(rule, "天") = 0, Int(Mid$(rule, 1, InStr(rule, "分") - 1)), Int(Mid$(rule, InStr(rule, "天") + 1, InStr(rule, "分") - 1 - InStr(rule, "天")))), Int(Mid$(rule, InStr(rule, "时") + 1, InStr(rule, "分") - 1 - InStr(rule, "时")))))
            ttime = ttime.AddDays(ilastday)
            ttime = ttime.AddHours(ilasthour)
            ttime = ttime.AddMinutes(ilastminute)
            restrules = Mid$(restrules, InStr(restrules, "|") + 1)
        Loop
        If Date.Compare(ttime, Now) < 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Shows, hides or moves the column of six action buttons under the reminders or operations
    ''' header, labels them with txt, and restacks BtnOperation, BtnSetting and Btnabout around that
    ''' column.
    ''' </summary>
    Public Sub ShowHideMenu(ByVal txt As String, ByVal btop As Integer, ByVal istips As Boolean)
        With Frmmain
            ' Clicking the group that is already open (BtnNew visible with txt in its label)
            ' collapses the column. BtnOperation, BtnSetting and Btnabout are then stacked right
            ' under Btntips. Clicking the other group while the column is open skips the toggle
            ' and only moves and relabels the column.
            If .BtnNew.Visible Then
                If InStr(.BtnNew.Text, txt) Then
                    .BtnOperation.Top = .Btntips.Top + .Btntips.Height
                    .BtnSetting.Top = .BtnOperation.Top + .BtnOperation.Height
                    .Btnabout.Top = .BtnSetting.Top + .BtnSetting.Height
                    .BtnNew.Visible = Not .BtnNew.Visible
                    .BtnDel.Visible = .BtnNew.Visible
                    .BtnChange.Visible = .BtnNew.Visible
                    .BtnPause.Visible = .BtnNew.Visible
                    .BtnBackup.Visible = .BtnNew.Visible
                    .BtnLead.Visible = .BtnNew.Visible
                    Exit Sub
                End If
            Else
                .BtnNew.Visible = Not .BtnNew.Visible
                .BtnDel.Visible = .BtnNew.Visible
                .BtnChange.Visible = .BtnNew.Visible
                .BtnPause.Visible = .BtnNew.Visible
                .BtnBackup.Visible = .BtnNew.Visible
                .BtnLead.Visible = .BtnNew.Visible
            End If
            ' btop is the column's top edge; each button is placed directly below the one before
            ' it.
            .BtnNew.Top = btop
            .BtnDel.Top = .BtnNew.Top + .BtnNew.Height
            .BtnChange.Top = .BtnDel.Top + .BtnDel.Height
            .BtnPause.Top = .BtnChange.Top + .BtnChange.Height
            .BtnBackup.Top = .BtnPause.Top + .BtnPause.Height
            .BtnLead.Top = .BtnBackup.Top + .BtnBackup.Height
            .BtnNew.Text = "新建" & txt
            .BtnDel.Text = "删除" & txt
            .BtnChange.Text = "修改" & txt
            .BtnPause.Text = "暂停" & txt
            .BtnBackup.Text = "备份" & txt
            .BtnLead.Text = "导入" & txt
            ' For reminders, the column sits between Btntips and BtnOperation, so BtnOperation and
            ' BtnSetting move below it. For operations, BtnOperation stays under Btntips and only
            ' BtnSetting moves below the column.
            If istips Then
                .BtnOperation.Top = .BtnLead.Top + .BtnLead.Height
                .BtnSetting.Top = .BtnOperation.Top + .BtnOperation.Height
                .Btntips.Focus()
            Else
                .BtnOperation.Top = .Btntips.Top + .Btntips.Height
                .BtnSetting.Top = .BtnLead.Top + .BtnLead.Height
                .BtnOperation.Focus()
            End If
            .Btnabout.Top = .BtnSetting.Top + .BtnSetting.Height
        End With
    End Sub

End Module
