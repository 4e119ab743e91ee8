Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Xunit

Public Class FormActionTests
    Inherits FormTestBase

    ''' <summary>
    ''' Goes through FormMain's Action button, as a user would, so FormAction opens and FormMain is
    ''' hidden by that click handler.
    ''' </summary>
    Private Function OpenFormAction() As FormAction
        Forms.FormMain.Show()
        Forms.FormMain.ButtonAction.PerformClick()
        Return Forms.FormAction
    End Function

    ''' <summary>
    ''' Finds each key by name without regard to case, because one designer name is "Buttonkey9".
    ''' Asserting that the key is enabled makes a digit the keypad forbids fail the test. Enter then
    ''' closes the time being typed.
    ''' </summary>
    Private Shared Sub Keys(Form As FormAction, Digits As String)
        For Each Digit As Char In Digits
            Dim Key As Button = Form.Controls.OfType(Of Button).Single(Function(b) b.Name.ToUpper = "BUTTONKEY" & Digit)
            Assert.True(Key.Enabled, "key " & Digit & " is locked")
            Key.PerformClick()
        Next
        Form.ButtonKeyEnter.PerformClick()
    End Sub

    <Fact>
    Public Sub ANamedButtonStartsItsActionAndCancelClosesIt()
        Dim Form As FormAction = OpenFormAction()
        Assert.True(Form.Visible)
        Assert.False(Forms.FormMain.Visible)
        Assert.Equal("Meeting", Form.Button00.Text)

        ' One press starts the action. It writes one line with the date, the English weekday and
        ' the time to the millisecond, then "■" and the label. It saves "00" in Settings and turns
        ' FormMain's logging on.
        Form.Button00.PerformClick()
        Assert.Matches("^\d{4}/\d\d/\d\d \w{3} \d\d:\d\d:\d\d\.\d{3},AsProcessTitleGet,■Meeting$", TodayLines.Single)
        Assert.Equal(Color.Aquamarine, Form.Button00.BackColor)
        Assert.Equal("00", Settings.ActionNumber)
        Assert.True(Forms.FormMain.CheckBoxLoggingOut.Checked)

        ' Button39 cancels. It writes a second line for the same action, clears the action number
        ' both in memory and in Settings, and gives the button back its idle colour.
        Form.Button39.PerformClick()
        Assert.Equal(2, TodayLines.Length)
        Assert.EndsWith(",AsProcessTitleGet,■Meeting", TodayLines(1))
        Assert.Equal("", ActionNumber)
        Assert.Equal("", Settings.ActionNumber)
        Assert.Equal(Color.Azure, Form.Button00.BackColor)
    End Sub

    <Fact>
    Public Sub ACancelTimeCountsDownOnTheButtonAndStopsAtZeroEvenInTheTray()
        ' The text after the comma sets the cancel time in seconds, so "Break,2" counts down on
        ' the button as a wide-digit "2 Sec". At zero it writes the closing ■Break line.
        Settings.ButtonTextA03 = "Break,2"
        Dim Form As FormAction = OpenFormAction()

        Form.Button03.PerformClick()
        Assert.Equal(Color.Yellow, Form.Button03.BackColor)
        Assert.Equal(StrConv("    2", VbStrConv.Wide) & " Sec", Form.Button03.Text)
        Form.ButtonHide.PerformClick()
        Assert.False(Form.Visible)
        ' Pumps for at most 50 × 200 ms = 10 s. The count must end even while the form is hidden
        ' in the tray.
        For Waited As Integer = 1 To 50
            Pump(200)
            If ActionNumber = "" Then Exit For
        Next
        Assert.Equal("", ActionNumber)
        Assert.Equal("Break", Form.Button03.Text)
        Assert.EndsWith(",AsProcessTitleGet,■Break", TodayLines.Last)
    End Sub

    <Fact>
    Public Sub ChoosingBankBShowsItsLabels()
        Dim Form As FormAction = OpenFormAction()

        ' Index 1 is bank B. It shows two labels here, and its third button stays disabled.
        Form.ComboBoxBank.SelectedIndex = 1
        Assert.Equal("Bank = B", Form.LabelBank.Text)
        Assert.Equal({"Reading", "Study"}, {Form.Button00.Text, Form.Button01.Text})
        Assert.False(Form.Button02.Enabled)
        Form.Button00.PerformClick()
        Assert.EndsWith(",■Reading", TodayLines.Single)
    End Sub

    <Fact>
    Public Sub WithTaskbarCheckedAStartAndACancelWriteOneLineEach()
        Dim Form As FormAction = OpenFormAction()
        Form.ComboBoxBank.SelectedIndex = 1
        Form.CheckBoxTaskbar.Checked = True

        Form.Button01.PerformClick()
        Form.Button39.PerformClick()
        ' Each click adds one line for Study. After them, the bank choice and the labels are still
        ' those of bank B.
        Assert.Equal({"■Study", "■Study"}, TodayLines.Select(Function(Line) Line.Split(","c).Last))
        Assert.Equal({"Bank = B", "Reading", "Study"}, {Form.LabelBank.Text, Form.Button00.Text, Form.Button01.Text})
    End Sub

    <Fact>
    Public Sub TheKeypadWritesAPastRangeInFiveMinuteSteps()
        Dim Form As FormAction = OpenFormAction()

        Form.ButtonManualInput.PerformClick()
        Form.Button01.PerformClick()
        Assert.Empty(TodayLines)
        ' Manual input picks Mail first, and nothing is written until Write. The start is 09:13
        ' and the end 09:47.
        Keys(Form, "0913")
        Keys(Form, "0947")
        Form.ButtonKeyWrite.PerformClick()

        Dim Today As String = Format(Now, "yyyy/MM/dd") & " " & Now.ToString("ddd", CultureInfo.CreateSpecificCulture("en-US"))
        ' Write gives the start, each five-minute mark between, and the end: 9 lines in all. Each
        ' time has seven spaces in place of ":ss.fff", so it is as wide as a live stamp.
        ' Afterwards the action and manual mode are cleared.
        Dim Expected As String() = {"09:13", "09:15", "09:20", "09:25", "09:30", "09:35", "09:40", "09:45", "09:47"}.
            Select(Function(t) Today & " " & t & Space(7) & ",AsProcessTitleGet,■Mail").ToArray
        Assert.Equal(Expected, TodayLines)
        Assert.Equal("", ActionNumber)
        Assert.False(ManualInputFlag)
    End Sub

    <Fact>
    Public Sub TheKeypadOffersOnlyDigitsOfATimeOfDay()
        Dim Form As FormAction = OpenFormAction()
        Form.ButtonManualInput.PerformClick()
        Form.Button00.PerformClick()

        ' Only digits that can begin a time of day are open: 0 to 2 for the first. After "2" the
        ' second digit stops at 3 (hour 23), and the third stops at 5. After four digits every key
        ' locks and Enter opens.
        Assert.Equal({True, True, True, False}, {Form.ButtonKey0.Enabled, Form.ButtonKey1.Enabled, Form.ButtonKey2.Enabled, Form.ButtonKey3.Enabled})
        Form.ButtonKey2.PerformClick()
        Assert.Equal({True, False}, {Form.ButtonKey3.Enabled, Form.ButtonKey4.Enabled})
        Form.ButtonKey3.PerformClick()
        Assert.Equal({True, False}, {Form.ButtonKey5.Enabled, Form.ButtonKey6.Enabled})
        Form.ButtonKey5.PerformClick()
        Form.Buttonkey9.PerformClick()
        Assert.Equal({False, True}, {Form.ButtonKey0.Enabled, Form.ButtonKeyEnter.Enabled})
        Assert.Equal("2359", Form.TextBoxStart.Text)

        ' Back Space on End's last digit goes back to editing Start.
        Form.ButtonKeyEnter.PerformClick()
        Form.ButtonKey1.PerformClick()
        ' The first BackSpace removes the "1". The second, on an empty End, hands editing back to
        ' Start.
        Form.ButtonKeyBackSpace.PerformClick()
        Form.ButtonKeyBackSpace.PerformClick()
        Assert.Equal("", Form.TextBoxEnd.Text)
        Assert.True(Form.TextBoxStart.Enabled)
    End Sub

    <Fact>
    Public Sub WithYesterdayTheKeypadWritesIntoYesterdaysFile()
        Directory.CreateDirectory(LogFolder)
        Dim Yesterday As Date = Today.AddDays(-1)
        Dim YesterdayName As String = "AsProcessTitleGet LoggingOut " & Net.Dns.GetHostName & " tester " &
            Yesterday.ToString("yyyy_MM_dd") & " " & Yesterday.ToString("ddd", CultureInfo.CreateSpecificCulture("en-US")) & ".csv"
        ' An empty file for yesterday is made first. The test then expects the Yesterday option to
        ' be enabled.
        File.WriteAllText(Path.Combine(LogFolder, YesterdayName), "")
        Dim Form As FormAction = OpenFormAction()

        Form.ButtonManualInput.PerformClick()
        Assert.True(Form.RadioButtonYesterday.Enabled)
        Form.RadioButtonYesterday.Checked = True
        Form.Button00.PerformClick()
        Keys(Form, "1700")
        Keys(Form, "1705")
        Form.ButtonKeyWrite.PerformClick()

        Dim Stamp As String = Yesterday.ToString("yyyy/MM/dd") & " " & Yesterday.ToString("ddd", CultureInfo.CreateSpecificCulture("en-US"))
        ' The stamps carry yesterday's date and weekday, the lines go only into yesterday's file,
        ' and today's file stays empty.
        Assert.Equal({Stamp & " 17:00" & Space(7) & ",AsProcessTitleGet,■Meeting", Stamp & " 17:05" & Space(7) & ",AsProcessTitleGet,■Meeting"},
                     File.ReadAllLines(Path.Combine(LogFolder, YesterdayName), Encoding.GetEncoding("Shift_JIS")))
        Assert.Empty(TodayLines)
    End Sub

    <Fact>
    Public Sub AnActionLeftRunningIsRestoredAtTheNextStart()
        ' A saved action number stands for a run that ended mid-action. Opening FormAction resumes
        ' it: it writes a ■Mail line, highlights Button01 and locks manual input.
        Settings.ActionNumber = "01"
        Settings.Save()

        Dim Form As FormAction = OpenFormAction()
        Assert.Equal("01", ActionNumber)
        Assert.EndsWith(",AsProcessTitleGet,■Mail", TodayLines.Single)
        Assert.Equal(Color.Aquamarine, Form.Button01.BackColor)
        Assert.False(Form.ButtonManualInput.Enabled)
    End Sub

    <Fact>
    Public Sub AnActionRestoredWithTaskbarCheckedReturnsToFormMain()
        Settings.ActionNumber = "01"
        Settings.Taskbar = True
        Settings.Save()

        Dim Form As FormAction = OpenFormAction()
        ' The pumps let queued window events run before and after Return, with Taskbar saved as
        ' on.
        Pump(500)
        Form.ButtonReturn.PerformClick()
        Pump(500)
        Assert.True(Forms.FormMain.Visible)
    End Sub

    <Fact>
    Public Sub ReturnBringsBackFormMainWithTodaysLines()
        Dim Form As FormAction = OpenFormAction()
        Form.Button00.PerformClick()
        Form.Button39.PerformClick()

        Form.ButtonReturn.PerformClick()
        Assert.True(Forms.FormMain.Visible)
        ' Return reloads FormMain, whose load presses Update. The list therefore shows today's
        ' file line for line.
        Assert.Equal(TodayLines, Forms.FormMain.ListBoxLogging.Items.Cast(Of String).ToArray)
        Assert.Equal(2, Forms.FormMain.ListBoxLogging.Items.Count)
    End Sub

    <Fact>
    Public Sub LogEditHandsTodaysLogToTheEditorAndWaitsForIt()
        Dim Form As FormAction = OpenFormAction()
        LoggingOut("test", ProgramTitle, "■Meeting")

        Form.ButtonLogEdit.PerformClick()
        ' The editor gets today's log path, recorded once in StubCalls. Afterwards the timer and
        ' the logging box are enabled again.
        Assert.Equal("code.exe " & LoggingPathName & "\" & LoggingFileName, File.ReadAllLines(StubCalls).Single)
        Assert.True(Forms.FormMain.TimerInterval.Enabled)
        Assert.True(Forms.FormMain.CheckBoxLoggingOut.Enabled)
    End Sub

    <Fact>
    Public Sub CtrlLogEditExtractsTheActionLinesGroupedByAction()
        Dim Form As FormAction = OpenFormAction()
        For Each Action As String In {"■Meeting", "■Meeting", "□Logging", "■Mail"}
            LoggingOut("test", ProgramTitle, Action)
        Next
        Dim Lines As String() = TodayLines()

        ' The private flag is set by reflection, standing in for a click with Ctrl held.
        GetType(FormAction).GetField("CtrlKyeLogEditFlag", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Form, True)
        Form.ButtonLogEdit.PerformClick()
        Dim Extract As String = Path.Combine(Desktop, "LoggingAction.txt")
        ' The extract keeps only the ■ lines, grouped by action. A blank line comes before each
        ' group, so it reads: blank, Meeting, Meeting, blank, Mail. The □Logging line is left out.
        Assert.Equal(vbCrLf & Lines(0) & vbCrLf & Lines(1) & vbCrLf & vbCrLf & Lines(3) & vbCrLf,
                     File.ReadAllText(Extract, Encoding.GetEncoding("Shift_JIS")))
        File.Delete(Extract)
        ' The editor call on the extract is checked only after pumping 1.5 s.
        Pump(1500)
        Assert.Equal("code.exe " & Desktop & "\LoggingAction.txt", File.ReadAllLines(StubCalls).Single)
    End Sub
End Class
