Imports System.IO
Imports Xunit

Public Class FormMainTests
    Inherits FormTestBase

    <Fact>
    Public Sub StartCreatesTheLoggingFolderAndListsTodaysLogWith001sEntries()
        ' Showing FormMain is enough to create the logging folder, set the caption and start the
        ' five-minute timer.
        Forms.FormMain.Show()
        Assert.True(Directory.Exists(LogFolder))
        Assert.Equal(DialogTitle, Forms.FormMain.Text)
        Assert.True(Forms.FormMain.TimerInterval.Enabled)

        LoggingOut("test", ProgramTitle, "■Own")
        ' 001 writes its entry for the same folder through its own logging module.
        Global.AsLoggingPseudoOut.ModuleInitialize.UserName = "tester"
        Global.AsLoggingPseudoOut.ModuleInitialize.LoggingPathName = LogFolder
        Global.AsLoggingPseudoOut.ModuleLogOutPseudo.LoggingOutPseudo("test", "AsProcessTitleGet for AsLoggingPseudoOut.exe", "PowerOn", "", "")

        Forms.FormMain.ButtonUpdate.PerformClick()
        Dim Shown As String() = Forms.FormMain.ListBoxLogging.Items.Cast(Of String).ToArray
        Assert.Equal(2, Shown.Length)
        Assert.EndsWith(",AsProcessTitleGet,■Own", Shown(0))
        Assert.EndsWith(",AsProcessTitleGet for AsLoggingPseudoOut.exe,PowerOn", Shown(1))
    End Sub

    <Fact>
    Public Sub LoggingWritesOneLineAtEachFiveMinuteStep()
        Forms.FormMain.Show()
        Forms.FormMain.CheckBoxLoggingOut.Checked = True
        Assert.True(LoggingFlag)

        ' Only the move from minute 4 to 5 is a new step. The second 5 finds the saved flag still
        ' on, and 6 and 9 are no multiple of 5. So exactly one □Logging line is written.
        For Each Minute As Integer In {4, 5, 5, 6, 9}
            Forms.FormMain.IntervalLoggingOut("test", Today.AddHours(10).AddMinutes(Minute))
        Next
        Assert.EndsWith(",AsProcessTitleGet,□Logging", TodayLines.Single)

        ActionNumber = "00"
        ButtonNameArray(0) = "Meeting"
        ' With an action running, the step at minute 10 writes the action's name instead.
        Forms.FormMain.IntervalLoggingOut("test", Today.AddHours(10).AddMinutes(10))
        Assert.EndsWith(",AsProcessTitleGet,■Meeting", TodayLines.Last)

        Forms.FormMain.CheckBoxLoggingOut.Checked = False
        ' With logging unchecked, even the step from 14 to 15 writes nothing, so the count stays
        ' at 2.
        Forms.FormMain.IntervalLoggingOut("test", Today.AddHours(10).AddMinutes(14))
        Forms.FormMain.IntervalLoggingOut("test", Today.AddHours(10).AddMinutes(15))
        Assert.Equal(2, TodayLines.Length)
    End Sub
End Class
