''' <summary>
''' The main window lists what remind.eit holds, with each item's state.
''' </summary>
Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub StartListsRemindersAndOperationsWithTheirStates()
        WriteRemind("tipssort=1|name=过去的|tipstext=一次|tipstime=2026/01/05 08:00|isvalid=有效|tipstype=1|tipsmusic=一生所爱.mp3|tipsmusictype=2",
                    "tipssort=1|name=无铃声|tipstext=|tipstime=每天08:00|isvalid=有效|tipstype=2|tipsmusic=已删除.mp3|tipsmusictype=2",
                    "tipssort=1|name=暂停的|tipstext=停|tipstime=每天08:30|isvalid=暂停|tipstype=2|tipsmusic=一生所爱.mp3|tipsmusictype=1",
                    "tipssort=1|name=每天的|tipstext=每日|tipstime=每天09:30|isvalid=有效|tipstype=2|tipsmusic=一生所爱.mp3|tipsmusictype=3",
                    "tipssort=3|name=关机|tipstext=夜里|tipstime=每天23:30|isvalid=有效|tipstype=2|Operationstype=3|OperationsTipsEarly=0")
        StartProgram()

        ' A reminder whose sound file is gone is listed too, and so is everything after it.
        Assert.Equal({"过去的|2026/01/05 08:00|过期", "无铃声|每天08:00|有效", "暂停的|每天08:30|暂停", "每天的|每天09:30|有效"}, Rows(Main.Lvw))
        Assert.Equal({"关机|每天23:30|有效"}, Rows(Main.LvwOperation))
        Assert.Equal("过期", Ini("tips1", "isvalid"))
        Assert.True(Main.Timer.Enabled)
    End Sub
End Class
