' Runs the tray-side action panel of the program: 40 buttons per bank, A to D, each start a named
' action, and button 39 ends it. Each start, end, countdown and manual time span is written
' through LoggingOut. Load restores the window, the bank names and button texts from My.Settings,
' and any ActionNumber saved by an earlier run, and only then adds ButtonUpdate_Click to the
' buttons. From then on that handler is the one switch point, used by clicks, by
' TimerRemainingTime when a countdown reaches zero, by the keypad write and by ButtonTextUpdate.
' The state is shared with FormMain and with module-level values such as ActionNumber,
' ActionNumberHozon, ManualInputFlag, BankSuffix and LoggingFlag, and ActionNumber is also saved
' to settings so an open action survives a restart.
Imports System.IO
Imports System.Text
Imports System.Threading

Public Class FormAction
    ''' <summary>
    ''' Stays "" until the first Load. That both stops Load from running twice and gives every
    ''' ThisProcedureName its form prefix for the log.
    ''' </summary>
    Dim ThisFormName As String = ""
    ''' <summary>
    ''' Formatted when the form is created and again for each keypad write for today. The en-US
    ''' culture keeps the abbreviation English whatever the system culture is.
    ''' </summary>
    Public DayOfWeek As String = Now.ToString("ddd", System.Globalization.CultureInfo.CreateSpecificCulture("en-US"))
    ''' <summary>
    ''' Holds Button00 to Button39 in index order. An index here is also the index into
    ''' ButtonNameArray and CancelTimeArray, the two digits of ActionNumber, and the two digits at
    ''' the end of each "ButtonText" settings key.
    ''' </summary>
    Dim ButtonControlArray() As Button
    ''' <summary>
    ''' The index of the button that ends the current action, kept as text and passed through Val
    ''' wherever it indexes ButtonControlArray.
    ''' </summary>
    Dim ButtonLastNumber As String = "39"
    ''' <summary>
    ''' Scratch values that ButtonTextUpdate fills for one button at a time before it copies them
    ''' into ButtonNameArray, CancelTimeArray and the button's text.
    ''' </summary>
    Dim ButtonData As String
    Dim ButtonName As String
    Dim CancelTime As Integer
    ''' <summary>
    ''' Narrow shows the button grid alone and wide also shows the manual-input keypad. Load and
    ''' every end of an action set the narrow width, and the width saved by ResizeEnd is never read
    ''' back.
    ''' </summary>
    Dim WidthNarrow As Integer = 550
    Dim WidthWide As Integer = 710
    ''' <summary>
    ''' The digits typed so far for the time box being edited, at most four. TenkeyKoushin copies
    ''' them into TextBoxStart or TextBoxEnd as JikokuSelect says.
    ''' </summary>
    Dim JikokuData As String = ""
    ''' <summary>
    ''' Names the time box the keypad writes to and is either "Start" or "End". TenkeyKoushin stops
    ''' the program on any other value.
    ''' </summary>
    Dim JikokuSelect As String = "Start"
    ''' <summary>
    ''' The bare name of yesterday's log file when exactly one was found, otherwise "". The manual
    ''' write takes its date text from this name.
    ''' </summary>
    Dim FileNameYesterday As String = ""
    Dim TodayFileFlag As Boolean = False
    ''' <summary>
    ''' Decides whether the Yesterday choice can be enabled when manual input is switched on.
    ''' </summary>
    Dim YesterdayFileFlag As Boolean = False
    ''' <summary>
    ''' Set just before Close in ButtonReturn_Click, so that FormAction_Closing leaves FormMain
    ''' open.
    ''' </summary>
    Dim ButtonReturnFlag As Boolean = False
    ''' <summary>
    ''' Stays False until the first click that reaches ButtonUpdate_Click. That click, on button 39,
    ''' only arms the form and ends nothing.
    ''' </summary>
    Dim FormActionReadyFlag As Boolean = False
    ''' <summary>
    ''' The seconds left on the running countdown, or 0 when none runs. Each TimerRemainingTime tick
    ''' subtracts one.
    ''' </summary>
    Dim TimerRemainingCount As Integer = 0
    ''' <summary>
    ''' Load fills in the editor paths and flags, and ButtonLogEdit_Click opens the log with
    ''' whichever editor is found.
    ''' </summary>
    Dim VsCodePathFile As String = ""
    Dim VsCodeFlag As Boolean = False
    Dim NotePadPathFile As String = ""
    Dim NotePadFlag As Boolean = False
    Dim ViewerFile As String = ""
    Dim MouseDownFlag As Boolean = False
    ''' <summary>
    ''' Set by a Ctrl+MouseDown on LogEdit and cleared by TimerLogEditKeyUp. While it is set, a
    ''' LogEdit click builds the filtered extract instead of opening the whole log.
    ''' </summary>
    Dim CtrlKyeLogEditFlag As Boolean = False

    ''' <summary>
    ''' Looks in the top level of LoggingPathName for yesterday's log. The search pattern is built
    ''' from the same parts as the program's log names, then yesterday's date as "yyyy_MM_dd", then
    ''' any suffix ending in ".csv".
    ''' </summary>
    Public Sub LoggingFileNameGet(CallModule As String)

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name
        Dim ThisDate As Date = Date.Today
        Dim AddDate As String = ThisDate.AddDays(-1).ToString("yyyy_MM_dd")
        Dim FileSearchName As String = DialogTitlePrefix & ProgramTitle & " LoggingOut " & ComputerName & " " & UserName & " " & AddDate & " *.csv"
        Dim FullPathFileName As IEnumerable(Of String) =
            Directory.EnumerateFiles(LoggingPathName, FileSearchName, SearchOption.TopDirectoryOnly)
        ' Counts the matches. The loop keeps the last name it sees, which matters only when there
        ' is exactly one.
        Dim FileCount As Integer = 0
        For Each LinePathFileName As String In FullPathFileName
            FileCount += 1
            ' Keeps the file name, whichever separator the system returns. Example: "C:\log\a.csv"
            ' gives "a.csv".
            FileNameYesterday = Path.GetFileName(LinePathFileName)
        Next
        ' Exactly one match puts yesterday's date, in "M/dd" form, on the Yesterday radio button.
        ' Zero or several matches clear the name, so no file is picked from among several.
        If FileCount = 1 Then
            RadioButtonYesterday.Text = ThisDate.AddDays(-1).ToString("M/dd")
        Else
            FileNameYesterday = ""
        End If
        ' With the name cleared the path ends at the folder, and File.Exists is False for a
        ' folder. The flag is therefore True only for the single file that was found.
        YesterdayFileFlag = File.Exists(LoggingPathName & "\" & FileNameYesterday)

    End Sub

    ''' <summary>
    ''' Gives each button the tip "N Sec" when ShowFlag is True and its CancelTimeArray entry is
    ''' positive, and blanks the tip otherwise. For example, CancelTimeArray(3) = 90 gives button 3
    ''' the tip "90 Sec". Manual input calls this with False because no countdown runs in that mode.
    ''' </summary>
    Public Sub ToolTipOperation(CallModule As String, ShowFlag As Boolean)

        ToolTipAction.InitialDelay = 200     ' ツールチップが表示するために要する時間
        ToolTipAction.ReshowDelay = 1000     ' マウスポインタが移動してから、ツールチップが表示されるまで要する時間
        ToolTipAction.AutoPopDelay = 1000    ' ToolTipTitle の表示時間
        ToolTipAction.ShowAlways = True      ' if the control is disabled.
        For i As Integer = 0 To ButtonControlArray.Length - 1
            If CancelTimeArray(i) > 0 And ShowFlag Then
                ToolTipAction.SetToolTip(ButtonControlArray(i), CancelTimeArray(i) & " Sec")
            Else
                ToolTipAction.SetToolTip(ButtonControlArray(i), "")
            End If
        Next

    End Sub

    ''' <summary>
    ''' Restores the form from My.Settings, builds the button array, loads the bank names and button
    ''' texts, and takes back any action that was still open when the program last stopped.
    ''' </summary>
    Private Sub FormAction_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Mono raises Load again when ShowInTaskbar changes; ThisFormName is "" only until the first Load.
        If ThisFormName <> "" Then Exit Sub
        ThisFormName = MyBase.Name
        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name


        Text = DialogTitle & Text
        ' Left, Top, Height and MaximizeBox are read from settings keys named after the form's
        ' Name. Width is not read and always starts at WidthNarrow.
        Me.Left = My.Settings.Item(Me.Name & "_Left")
        Me.Top = My.Settings.Item(Me.Name & "_Top")
        Me.Width = WidthNarrow
        Me.Height = My.Settings.Item(Me.Name & "_Height")
        MaximizeBox = My.Settings.Item(Me.Name & "_MaximizeBox")
        ' When maximizing is allowed, the maximized size is capped at the primary screen's bounds.
        ' The bitmap is made only to obtain a Size of those bounds and is disposed at once.
        If MaximizeBox = True Then
            Dim RectLimit As New Bitmap(Screen.PrimaryScreen.Bounds.Width,
                                        Screen.PrimaryScreen.Bounds.Height)
            MaximumSize = RectLimit.Size
            RectLimit.Dispose()
        End If
        ' A saved position at or left of WindowLimitX, or at or above the top edge, is shown to
        ' the user. Yes moves the form to 300,300, and No, the default button, keeps the saved
        ' position.
        If Me.Left <= WindowLimitX Or Me.Top <= 0 Then
            DialogMessage = "フォームの表示位置は次のとおりです。" & vbCrLf & vbCrLf &
                             "    FoemSetting.Left,Top = " & Me.Left & "," & Me.Top & vbCrLf & vbCrLf &
                             "     はい(Y)" & vbTab & " 300,300 にします。" & vbCrLf &
                             "  いいえ(N)" & vbTab & " このまま続行します。"
            DialogAnswer = MsgBox(DialogMessage, vbInformation + vbYesNo + vbDefaultButton2, DialogTitle)
            If DialogAnswer = vbYes Then
                Me.Left = 300
                Me.Top = 300
            End If
        End If

        ' The order of this list matters. Index i must be Button i, because ButtonTextUpdate and
        ' ButtonUpdate_Click both use this array by index, and the array must exist before either
        ' of them runs.
        ButtonControlArray = {Button00, Button01, Button02, Button03, Button04, Button05, Button06, Button07,
                              Button08, Button09, Button10, Button11, Button12, Button13, Button14, Button15,
                              Button16, Button17, Button18, Button19, Button20, Button21, Button22, Button23,
                              Button24, Button25, Button26, Button27, Button28, Button29, Button30, Button31,
                              Button32, Button33, Button34, Button35, Button36, Button37, Button38, Button39
                              }
        ' Button 39's text is overwritten in all four banks before any text is loaded. It
        ' therefore shows the same label in every bank, carries no comma and so no countdown, and
        ' is never empty, so ButtonTextUpdate never disables it.
        My.Settings.Item("ButtonTextA" & ButtonLastNumber) = "取り消し"
        My.Settings.Item("ButtonTextB" & ButtonLastNumber) = "取り消し"
        My.Settings.Item("ButtonTextC" & ButtonLastNumber) = "取り消し"
        My.Settings.Item("ButtonTextD" & ButtonLastNumber) = "取り消し"

        ' Refills the combo with the four bank names and selects the first one. LabelBank and
        ' BankSuffix are then set to bank A to match.
        ComboBoxBank.Items.Clear()
        ComboBoxBank.Text = My.Settings.Item("BankNameA")
        ComboBoxBank.Items.Add(My.Settings.Item("BankNameA"))
        ComboBoxBank.Items.Add(My.Settings.Item("BankNameB"))
        ComboBoxBank.Items.Add(My.Settings.Item("BankNameC"))
        ComboBoxBank.Items.Add(My.Settings.Item("BankNameD"))
        ComboBoxBank.SelectedIndex = 0
        LabelBank.Text = "Bank = A"
        BankSuffix = "A"

        ' Each call ends with a click on button 39. The handlers are added only after them, so
        ' these clicks do not reach ButtonUpdate_Click and the saved ActionNumber survives; the
        ' first click that does, at the end of this Load, only sets FormActionReadyFlag.
        ButtonTextUpdate(ThisProcedureName)
        ButtonTextUpdate(ThisProcedureName)
        For i As Integer = 0 To ButtonControlArray.Length - 1
            AddHandler ButtonControlArray(i).Click, AddressOf ButtonUpdate_Click
        Next
        ' A non-empty ActionNumber saved by an earlier run means an action is still open. The
        ' title and both tray tips then name it, the icons turn green and magenta, and LogEdit
        ' starts disabled. Otherwise the idle icons are shown.
        ActionNumber = My.Settings.Item("ActionNumber")
        If ActionNumber = "" Then
            FormMain.NotifyIconMain.Text = ProgramName & " Main"
            NotifyIconAction.Text = ProgramName & " Action"
            FormMain.NotifyIconMain.Icon = BarGraph_H_White
            NotifyIconAction.Icon = BarGraph_H_Cyan
            ButtonLogEdit.Enabled = True
        Else
            ' ActionNumber is a two-digit string such as "07". It indexes ButtonNameArray through
            ' Visual Basic's implicit conversion from string to number.
            Text = Text & " " & ActionPrifix & ButtonNameArray(ActionNumber)
            FormMain.NotifyIconMain.Text = ProgramName & " Main " &
                                           ActionPrifix & ButtonNameArray(ActionNumber)
            NotifyIconAction.Text = ProgramName & " Action " &
                                           ActionPrifix & ButtonNameArray(ActionNumber)
            FormMain.NotifyIconMain.Icon = BarGraph_H_Green
            NotifyIconAction.Icon = BarGraph_H_Magenta
            ButtonLogEdit.Enabled = False
        End If
        ' Keeps the form in the tray and out of the taskbar. Raising and then dropping TopMost
        ' brings the form forward without leaving it above other windows.
        NotifyIconAction.Visible = True
        ShowInTaskbar = False
        TopMost = True
        TopMost = False

        ' Must run before manual input is used, because ButtonManualInput_Click enables the
        ' Yesterday choice from YesterdayFileFlag.
        LoggingFileNameGet(ThisProcedureName)
        ToolTipOperation(ThisProcedureName, True)

        ' If the stored value differs from the box's current state, setting Checked raises
        ' CheckBoxTaskbar_CheckedChanged, which writes the value back and, while an action is
        ' open, queues the taskbar change.
        CheckBoxTaskbar.Checked = My.Settings.Item("Taskbar")
        ' With FormActionReadyFlag still False, this click ends nothing. When an action was
        ' restored, the later branch of the handler highlights it again, logs it and names it in
        ' FormMain's title.
        ButtonControlArray(Val(ButtonLastNumber)).PerformClick()

        ' VS Code is looked for under the 64-bit Program Files folder and Notepad under the
        ' Windows folder. Each flag records only whether the file exists at this moment.
        VsCodePathFile = System.Environment.ExpandEnvironmentVariables("%ProgramW6432%") &
            "\Microsoft VS Code\code.exe"
        VsCodeFlag = File.Exists(VsCodePathFile)

        NotePadPathFile = System.Environment.ExpandEnvironmentVariables("%SystemRoot%") &
            "\System32\NotePad.exe"
        NotePadFlag = File.Exists(NotePadPathFile)

        ' The LogEdit tip about Ctrl and MouseUp is set only when the exit program's file exists.
        ' The delay values repeat those in ToolTipOperation.
        If File.Exists(ExitProgramPathName & "\" & ExitProgramFileName) Then
            ToolTipAction.InitialDelay = 200     ' ツールチップが表示するために要する時間
            ToolTipAction.ReshowDelay = 1000     ' マウスポインタが移動してから、ツールチップが表示されるまで要する時間
            ToolTipAction.AutoPopDelay = 1000    ' ToolTipTitle の表示時間
            ToolTipAction.ShowAlways = True      ' if the control is disabled.
            ToolTipAction.SetToolTip(ButtonLogEdit, "Ctrl + or" & vbCrLf & "MouseUp")
        End If

        ' Runs after the restored-action branch above, so LogEdit ends up enabled whenever either
        ' editor exists. ButtonLogEdit_Click itself does nothing while ActionNumber is set.
        If VsCodeFlag = True Or NotePadFlag = True Then
            ButtonLogEdit.Enabled = True
        End If

        ButtonReturn.Select()

    End Sub

    ''' <summary>
    ''' Handles all 40 buttons, and Load adds it to them. A click on button 39 ends the current
    ''' action; a click on any other button starts that button's action in place of the one before.
    ''' The loop also recolors every button. Afterwards the controls are enabled or disabled
    ''' according to whether an action is open, and both forms' tray icons are updated.
    ''' </summary>
    Public Sub ButtonUpdate_Click(sender As Object, e As EventArgs)

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name
        LogOut(ThisProcedureName, ThisProcedureName & "  Start.  BankSuffix = " & BankSuffix)
        Dim ActionFlag As Boolean = False

        ' Button 39 is disabled and greyed while this runs, then re-enabled in pink at the end.
        ButtonControlArray(Val(ButtonLastNumber)).Enabled = False
        ButtonControlArray(Val(ButtonLastNumber)).BackColor = Color.FromKnownColor(KnownColor.Control)
        ' A click on button 39 always leaves manual-input mode, and this happens before the loop
        ' below reads ManualInputFlag.
        If ButtonControlArray(Val(ButtonLastNumber)).Equals(sender) Then
            ManualInputFlag = False
        End If

        For i As Integer = 0 To ButtonControlArray.Length - 1
            If ButtonControlArray(i).Equals(sender) Then
                ' The sender is button 39, the end button.
                If Val(ButtonLastNumber) = i Then
                    If FormActionReadyFlag = True Then
                        ' A running countdown is stopped and the counting button gets its name
                        ' back. Otherwise the tick handler would go on writing seconds over that
                        ' name.
                        If TimerRemainingCount <> 0 Then
                            TimerRemainingCount = 0
                            TimerRemainingTime.Enabled = False
                            ButtonControlArray(ActionNumber).Text = ButtonNameArray(ActionNumber)
                        End If
                        If ManualInputFlag = True Then
                            If LineDetailFlag Then
                                LineDetailData = "  ■ Exclusion ■ FormAction.Line=" &
                                                    FuncCurrentLineNumberGet(326) & "  If ManualInputFlag Then"
                                LoggingOut(ThisProcedureName, ProgramTitle & LineDetailData,
                                           ActionPrifix & ButtonNameArray(ActionNumberHozon))
                            Else
                                LineDetailData = ""
                            End If
                            ActionNumberHozon = "-1"
                        Else
                            ' An ActionNumberHozon of "-1" means no start record is waiting for an
                            ' end record, so nothing is written. Otherwise an end record is
                            ' written, unless a manual write is in progress or no action is set.
                            If ActionNumberHozon = "-1" Then
                                If LineDetailFlag Then
                                    LineDetailData = " ■ Exclusion ■ FormAction.Line=" &
                                                        FuncCurrentLineNumberGet(339) & "  If ActionNumberHozon = '-1' Then"
                                    LoggingOut(ThisProcedureName, ProgramTitle & LineDetailData,
                                               ActionPrifix & ButtonNameArray(i))
                                Else
                                    LineDetailData = ""
                                End If
                            Else
                                ' During ButtonKeyWrite_Click, ManualInputWriteWait is True and
                                ' ActionNumber is already "". That method's own click on button 39
                                ' therefore writes no end record for the span it has just written.
                                If ManualInputWriteWait = False And ActionNumber <> "" Then
                                    If LineDetailFlag Then
                                        LineDetailData = " FormAction.Line=" &
                                                             FuncCurrentLineNumberGet(350) & " If Not ManualInputWriteWait And ActionNumber <> " & Chr(34) & " Then Status=End"
                                    Else
                                        LineDetailData = ""
                                    End If
                                    LoggingOut(ThisProcedureName, ProgramTitle & LineDetailData,
                                        ActionPrifix & ButtonNameArray(ActionNumberHozon))
                                    ActionNumberHozon = "-1"
                                End If
                            End If
                        End If
                        ' Ending clears ActionNumber both in memory and in the saved settings, so
                        ' a restart does not bring the action back. The keypad mode, the date
                        ' choices, the width and both titles return to their idle state.
                        ActionNumber = ""
                        My.Settings.Item("ActionNumber") = ActionNumber
                        My.Settings.Save()
                        JikokuSelect = "Start"
                        ButtonManualInput.BackColor = Color.FromKnownColor(KnownColor.Control)
                        ManualInputFlag = False
                        RadioButtonToday.Enabled = False
                        RadioButtonYesterday.Enabled = False
                        ButtonLogEdit.Enabled = True
                        TimerRemainingTime.Enabled = False
                        Me.Width = WidthNarrow
                        FormMain.Text = DialogTitle
                        Text = DialogTitle
                        ToolTipOperation(ThisProcedureName, True)
                    Else
                        ' This is the first click of all, made from Load, and it only arms the
                        ' form.
                        FormActionReadyFlag = True
                    End If
                Else
                    ' Starting any action also turns logging on in FormMain.
                    FormMain.CheckBoxLoggingOut.Checked = True
                    LoggingFlag = True
                    ' Any countdown of the previous action is dropped and that button gets its
                    ' name back. ActionNumber still holds the old index at this point.
                    If TimerRemainingCount <> 0 Then
                        TimerRemainingCount = 0
                        TimerRemainingTime.Enabled = False
                        ButtonControlArray(ActionNumber).Text = ButtonNameArray(ActionNumber)
                    End If
                    ' Starting a new action over an open one clears ActionNumberHozon, so no
                    ' separate end record is written for the old action.
                    If ActionNumber <> "" Then
                        If ActionNumberHozon <> "-1" Then
                            ActionNumberHozon = "-1"
                        End If
                    End If
                    ' Turns the index into two digits. For example, Str(100 + 7) is " 107" and its
                    ' right two characters are "07". The value is saved at once so that it
                    ' survives a restart.
                    ActionNumber = Strings.Right(Str(100 + i), 2)
                    My.Settings.Item("ActionNumber") = ActionNumber
                    My.Settings.Save()
                    ' In manual mode no start record is written here. The records come later from
                    ' ButtonKeyWrite_Click, using the typed times.
                    If ManualInputFlag = False Then
                        If LineDetailFlag Then
                            LineDetailData = " FormAction.Line=" &
                                                FuncCurrentLineNumberGet(422) & " If Not ManualInputFlag Then Status=Start"
                        Else
                            LineDetailData = ""
                        End If
                        LoggingOut(ThisProcedureName, ProgramTitle & LineDetailData,
                                   ActionPrifix & ButtonNameArray(i))
                    End If
                    ' Records the started action's index, which shows that a start record is
                    ' waiting for its end.
                    ActionNumberHozon = i
                    ' Manual mode colors the button spring green, widens the form to show the
                    ' keypad, and clears the keypad for a new time entry.
                    If ManualInputFlag = True Then
                        ButtonControlArray(i).BackColor = Color.SpringGreen
                        Me.Width = WidthWide
                        TenkeyReset(ThisProcedureName)
                    Else
                        ' A button without a countdown turns aquamarine. A timed button turns
                        ' yellow and starts TimerRemainingTime with its seconds.
                        If CancelTimeArray(i) = 0 Then
                            ButtonControlArray(i).BackColor = Color.Aquamarine
                        Else
                            ButtonControlArray(i).BackColor = Color.Yellow
                            TimerRemainingCount = CancelTimeArray(i)
                            TimerRemainingTime.Enabled = True
                            ' Counts below 10000 are right-aligned in five places and then
                            ' converted to full-width characters, which keeps the button text at
                            ' one width as digits drop away. For example, 90 becomes "   90"
                            ' before it is widened. Larger counts are shown as plain digits.
                            If TimerRemainingCount < 10000 Then
                                ButtonControlArray(ActionNumber).Text =
                                    StrConv(Strings.Right("     " & TimerRemainingCount, 5),
                                                     VbStrConv.Wide) & " Sec"
                            Else
                                ButtonControlArray(ActionNumber).Text =
                                    TimerRemainingCount.ToString & " Sec"
                            End If
                            ' An extra record notes how long the countdown is.
                            If LineDetailFlag Then
                                LineDetailData = " FormAction.Line=" &
                                                    FuncCurrentLineNumberGet(465) & " CancelTime=" &
                                                    TimerRemainingCount.ToString & "Sec"
                            Else
                                LineDetailData = ""
                            End If
                            LoggingOut(ThisProcedureName, ProgramTitle & LineDetailData,
                                       ActionPrifix & ButtonNameArray(i))

                        End If
                        Me.Width = WidthNarrow
                    End If
                    ActionFlag = True
                End If
            Else
                ' This handles the buttons other than the sender. An empty text, or one whose
                ' first seven characters are " Button", is reset to the placeholder: " ButtonText
                ' ", twelve spaces, the bank letter and the two digits, so bank A button 5 ends in
                ' "A05". A configured button turns azure, or lemon chiffon when it has a countdown
                ' and manual mode is off.
                If ButtonControlArray(i).Text = "" Or Strings.Left(ButtonControlArray(i).Text, 7) = " Button" Then
                    ButtonControlArray(i).BackColor = Color.FromKnownColor(KnownColor.Control)
                    ButtonControlArray(i).Text = " ButtonText " & Space(12) & BankSuffix & Strings.Right(Str(100 + i), 2)
                Else
                    If CancelTimeArray(i) = 0 Or ManualInputFlag = True Then
                        ButtonControlArray(i).BackColor = Color.Azure
                    Else
                        ButtonControlArray(i).BackColor = Color.LemonChiffon
                    End If
                End If
            End If
        Next
        ' The only case where nothing was started or ended is button 39's first, not-yet-ready
        ' click. Here that click shows a saved action again in FormMain's title and on its button,
        ' and writes a record for it.
        If ActionFlag = False And ActionNumber <> "" And ManualInputFlag = False Then
            FormMain.Text = DialogTitle & " " & ActionPrifix &
                            ButtonControlArray(Val(ActionNumber)).Text
            If LineDetailFlag Then
                LineDetailData = " FormAction.Line=" & FuncCurrentLineNumberGet(512)
            Else
                LineDetailData = ""
            End If
            LoggingOut(ThisProcedureName, ProgramTitle & LineDetailData,
                       ActionPrifix & ButtonNameArray(Val(ActionNumber)))
            ButtonControlArray(Val(ActionNumber)).BackColor = Color.Aquamarine
        End If

        ' When idle, the manual, taskbar, log edit, bank and setting controls are enabled and the
        ' shared ModuleInitialize.ActionFlag is cleared. While an action is open they are
        ' disabled, so neither the bank nor the settings can change under it.
        If ActionNumber = "" Then
            ButtonManualInput.Enabled = True
            CheckBoxTaskbar.Enabled = True
            ButtonLogEdit.Enabled = True
            ModuleInitialize.ActionFlag = False
            LabelBank.Enabled = True
            ComboBoxBank.Enabled = True
            ButtonSetting.Enabled = True
        Else
            ButtonManualInput.Enabled = False
            RadioButtonToday.Enabled = False
            RadioButtonYesterday.Enabled = False
            CheckBoxTaskbar.Enabled = False
            ButtonLogEdit.Enabled = False
            ButtonLogEdit.BackColor = Color.FromKnownColor(KnownColor.Control)
            ModuleInitialize.ActionFlag = True
            LabelBank.Enabled = False
            ComboBoxBank.Enabled = False
            ButtonSetting.Enabled = False
        End If

        ' The tray icons of both forms are updated to the new state.
        FormMain.FormMainTrayIcon(ThisProcedureName)
        FormActionTrayIcon(ThisProcedureName)

        ButtonControlArray(Val(ButtonLastNumber)).Enabled = True
        ButtonControlArray(Val(ButtonLastNumber)).BackColor = Color.Pink
        ' With the taskbar option on, an open action puts its short name in the title and shows
        ' the form in the taskbar, while the idle state removes it from the taskbar.
        If CheckBoxTaskbar.Checked = True Then
            If ActionNumber = "" Then
                ShowInTaskbar = False
            Else
                Text = Trim(ActionPrifix & ButtonNameArray(ActionNumber))
                ' Mono recreates the window for this change; made during Load it leaves a dead one
                ' behind, so the change waits until Load has finished.
                BeginInvoke(Sub() ShowInTaskbar = CheckBoxTaskbar.Checked)
            End If
        End If
        If LineDetailFlag Then
            LineDetailData = ""
        Else
            LineDetailData = ""
        End If

        LogOut(ThisProcedureName, ThisProcedureName & "  End.  BankSuffix = " & BankSuffix)

        ButtonReturn.Select()

    End Sub

    ''' <summary>
    ''' Returns to FormMain. In manual mode the pending action is dropped without a record.
    ''' Otherwise an open action gets one more record, and LogEdit is disabled.
    ''' </summary>
    Private Sub ButtonReturn_Click(sender As Object, e As EventArgs) Handles ButtonReturn.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        If ManualInputFlag = True Then
            ActionNumber = ""
            My.Settings.Item("ActionNumber") = ActionNumber
            My.Settings.Save()
            ButtonLogEdit.Enabled = True
        Else
            If ActionNumber <> "" And ManualInputFlag = False Then
                If LineDetailFlag Then
                    LineDetailData = " FormAction.Line=" &
                                     FuncCurrentLineNumberGet(595)
                Else
                    LineDetailData = ""
                End If
                LoggingOut(ThisProcedureName, ProgramTitle & LineDetailData,
                           ActionPrifix & ButtonNameArray(ActionNumber))
            End If
            ButtonLogEdit.Enabled = False
            ButtonLogEdit.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        FormActionTrayIcon(ThisProcedureName)
        Cursor.Current = Cursors.WaitCursor
        ButtonReturn.BackColor = Color.DeepSkyBlue
        ' Reload reads the settings back from storage, so values that were set in memory but never
        ' saved are dropped.
        My.Settings.Reload()
        Refresh()
        ' The flag has to be set before Close so that FormAction_Closing leaves FormMain open.
        ' FormMain is then shown, brought forward and reloaded through FormMainLoad.
        ButtonReturnFlag = True
        Close()
        FormMain.Show()
        FormMain.TopMost = True
        FormMain.TopMost = False
        Cursor.Current = Cursors.Default
        FormMain.FormMainLoad(ThisProcedureName)
        FormMain.ButtonEnd.Select()

    End Sub

    ''' <summary>
    ''' Saves the bounds only in the normal state, so maximized or minimized bounds are never
    ''' stored. Width is saved too, but Load does not read it.
    ''' </summary>
    Private Sub FormAction_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.Item(Me.Name & "_Left") = Me.Left
            My.Settings.Item(Me.Name & "_Top") = Me.Top
            My.Settings.Item(Me.Name & "_Width") = Me.Width
            My.Settings.Item(Me.Name & "_Height") = Me.Height
            My.Settings.Save()
        End If

    End Sub

    ''' <summary>
    ''' Opens FormSetting and hides this form. ButtonUpdate_Click disables this button while an
    ''' action is open.
    ''' </summary>
    Private Sub ButtonSetting_Click(sender As Object, e As EventArgs) Handles ButtonSetting.Click

        FormSetting.Show()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Only minimizing is handled. With an open action and the taskbar option on, the form stays
    ''' minimized in the taskbar; in every other case it is hidden and can be reached from the tray
    ''' icon.
    ''' </summary>
    Private Sub FormAction_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        Select Case Me.WindowState
            Case FormWindowState.Minimized
                NotifyIconAction.Visible = True
                If ActionNumber <> "" And CheckBoxTaskbar.Checked = True Then
                    ShowInTaskbar = True
                Else
                    ShowInTaskbar = False
                    Me.Hide()
                End If
                FormActionTrayIcon(ThisProcedureName)
        End Select

    End Sub

    ''' <summary>
    ''' A click or a double-click on the tray icon both restore the form. TopMost is raised and then
    ''' dropped so the form comes forward but does not stay above other windows.
    ''' </summary>
    Private Sub NotifyIconAction_MouseDoubleClick_1(sender As Object, e As MouseEventArgs) Handles NotifyIconAction.MouseDoubleClick
        Me.Show()
        Me.Activate()
        Me.WindowState = FormWindowState.Normal
        Me.TopMost = True
        Me.TopMost = False
    End Sub

    Private Sub NotifyIconAction_Click(sender As Object, e As EventArgs) Handles NotifyIconAction.Click
        Me.Show()
        Me.Activate()
        Me.WindowState = FormWindowState.Normal
        Me.TopMost = True
        Me.TopMost = False
    End Sub

    ''' <summary>
    ''' Sets the title, both icons, the color of FormMain's Action button, and the Return and
    ''' LogEdit state from LoggingFlag and ActionNumber. With logging off it shows cyan and the
    ''' plain title. With logging on and no action it shows green and enables Return. With logging
    ''' on and an open action it shows magenta and the action's name, and disables Return and
    ''' LogEdit, so button 39 has to end the action before the user can go back.
    ''' </summary>
    Public Sub FormActionTrayIcon(CallModule As String)

        If LoggingFlag Then
            If ActionNumber = "" Then
                Text = DialogTitle & " Action " & LoggingPrifix & "Logging"
                Icon = BarGraph_H_Green
                NotifyIconAction.Text = ProgramName & " Action " & LoggingPrifix & "Logging"
                NotifyIconAction.Icon = BarGraph_H_Green
                FormMain.ButtonAction.BackColor = Color.FromKnownColor(KnownColor.Control)
                ButtonReturn.Enabled = True
                ButtonReturn.BackColor = Color.SkyBlue
                ButtonLogEdit.Enabled = True
            Else
                ' With the taskbar option on, the title is only the action's name, which is the
                ' text the taskbar shows.
                If CheckBoxTaskbar.Checked = True Then
                    Text = ActionPrifix & ButtonNameArray(ActionNumber)
                Else
                    Text = DialogTitle & " Action " & ActionPrifix & ButtonNameArray(ActionNumber)
                End If
                Icon = BarGraph_H_Magenta
                NotifyIconAction.Text = ProgramName & " Action " & ActionPrifix & ButtonNameArray(ActionNumber)
                NotifyIconAction.Icon = BarGraph_H_Magenta
                FormMain.ButtonAction.BackColor = Color.Aquamarine

                ButtonReturn.BackColor = Color.FromKnownColor(KnownColor.Control)
                ButtonReturn.Enabled = False
                ButtonLogEdit.Enabled = False
                ButtonLogEdit.BackColor = Color.FromKnownColor(KnownColor.Control)
            End If
        Else
            ' With logging off, the Return and LogEdit buttons are left as they are.
            Text = DialogTitle & " Action"
            Icon = BarGraph_H_Cyan
            NotifyIconAction.Text = ProgramName & " Action"
            NotifyIconAction.Icon = BarGraph_H_Cyan
            FormMain.ButtonAction.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If

    End Sub

    ''' <summary>
    ''' When the PcUsageRecord file exists, it is opened through the shell and button 39 is clicked,
    ''' which ends any open action. Otherwise the tray icon is refreshed and the form is hidden.
    ''' FormAction_Activated renews PcUsageRecordFlag each time the form is activated.
    ''' </summary>
    Private Sub ButtonHide_Click(sender As Object, e As EventArgs) Handles ButtonHide.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        If PcUsageRecordFlag Then
            System.Diagnostics.Process.Start(PcUsageRecordPathName & "\" & PcUsageRecordFileName)
            Button39.PerformClick()
        Else
            FormActionTrayIcon(ThisProcedureName)
            Me.Hide()
        End If

    End Sub

    ''' <summary>
    ''' Toggles manual input. Switching it on enables Today, and enables Yesterday only when
    ''' yesterday's file was found. It colors the configured buttons azure, leaving out button 39
    ''' because the loop stops one index short, hides the countdown tips and clears the keypad.
    ''' Switching it off clicks button 39, which leaves manual mode and ends any selected action.
    ''' </summary>
    Private Sub ButtonManualInput_Click(sender As Object, e As EventArgs) Handles ButtonManualInput.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        If ManualInputFlag = False Then
            ManualInputFlag = True
            ButtonManualInput.BackColor = Color.SpringGreen
            RadioButtonToday.Enabled = True
            If YesterdayFileFlag = True Then
                RadioButtonYesterday.Enabled = True
            Else
                RadioButtonYesterday.Enabled = False
            End If
            For i As Integer = 0 To ButtonControlArray.Length - 1 - 1
                If ButtonControlArray(i).Text = "" Or InStr(ButtonControlArray(i).Text, " Button") = 1 Then
                Else
                    ButtonControlArray(i).BackColor = Color.Azure
                End If
            Next
            ToolTipOperation(ThisProcedureName, False)
            TenkeyReset(ThisProcedureName)
        Else
            Button39.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Clears both time boxes and the typed digits, then redraws the keypad. JikokuSelect is left
    ''' unchanged; the callers that need "Start" set it themselves.
    ''' </summary>
    Private Sub TenkeyReset(CallModule As String)

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        TextBoxStart.Text = ""
        TextBoxEnd.Text = ""
        JikokuData = ""
        TextBoxStart.Select()
        TenkeyKoushin(ThisProcedureName)

    End Sub

    ''' <summary>
    ''' Each digit key appends its one digit through JikokuDataKoushin. The keypad state, not these
    ''' handlers, prevents a fifth digit or an impossible time.
    ''' </summary>
    Private Sub ButtonKey0_Click(sender As Object, e As EventArgs) Handles ButtonKey0.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        JikokuDataKoushin(ThisProcedureName, "0")

    End Sub

    Private Sub ButtonKey1_Click(sender As Object, e As EventArgs) Handles ButtonKey1.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        JikokuDataKoushin(ThisProcedureName, "1")

    End Sub

    Private Sub ButtonKey2_Click(sender As Object, e As EventArgs) Handles ButtonKey2.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        JikokuDataKoushin(ThisProcedureName, "2")

    End Sub

    Private Sub ButtonKey3_Click(sender As Object, e As EventArgs) Handles ButtonKey3.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        JikokuDataKoushin(ThisProcedureName, "3")

    End Sub

    Private Sub ButtonKey4_Click(sender As Object, e As EventArgs) Handles ButtonKey4.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        JikokuDataKoushin(ThisProcedureName, "4")

    End Sub

    Private Sub ButtonKey5_Click(sender As Object, e As EventArgs) Handles ButtonKey5.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        JikokuDataKoushin(ThisProcedureName, "5")

    End Sub

    Private Sub ButtonKey6_Click(sender As Object, e As EventArgs) Handles ButtonKey6.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        JikokuDataKoushin(ThisProcedureName, "6")

    End Sub

    Private Sub ButtonKey7_Click(sender As Object, e As EventArgs) Handles Buttonkey7.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        JikokuDataKoushin(ThisProcedureName, "7")

    End Sub

    Private Sub ButtonKey8_Click(sender As Object, e As EventArgs) Handles ButtonKey8.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        JikokuDataKoushin(ThisProcedureName, "8")

    End Sub

    Private Sub ButtonKey9_Click(sender As Object, e As EventArgs) Handles Buttonkey9.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        JikokuDataKoushin(ThisProcedureName, "9")

    End Sub

    ''' <summary>
    ''' Appends the digit with no length check and then redraws. TenkeyKoushin disables every digit
    ''' key once four digits are present.
    ''' </summary>
    Private Sub JikokuDataKoushin(CallModule As String, KeyData As String)

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name


        JikokuData = JikokuData & KeyData
        TenkeyKoushin(ThisProcedureName)

    End Sub

    ''' <summary>
    ''' Enter on the start time moves to the end box and empties JikokuData for the end digits.
    ''' Enter on the end time locks the end box. Once both boxes hold four digits, Write becomes the
    ''' only active key; otherwise the keypad is redrawn for the end box.
    ''' </summary>
    Private Sub ButtonKeyEnter_Click(sender As Object, e As EventArgs) Handles ButtonKeyEnter.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        Select Case JikokuSelect
            Case "Start"
                TextBoxStart.Enabled = False
                TextBoxEnd.Enabled = True
                TextBoxEnd.Select()
                JikokuSelect = "End"
                JikokuData = ""
                ' The end box's tip points to TextBoxEnd_DoubleClick, which copies the start time
                ' into it.
                ToolTipAction.SetToolTip(TextBoxEnd, "DoubleClick")
            Case "End"
                TextBoxEnd.Enabled = False
                JikokuData = ""
            Case Else
        End Select
        If Len(TextBoxStart.Text) = 4 And Len(TextBoxEnd.Text) = 4 Then
            ButtonKeyWrite.Enabled = True
            ButtonKeyWrite.BackColor = Color.LemonChiffon
            ButtonKeyEnter.BackColor = Color.FromKnownColor(KnownColor.Control)
            ButtonKeyEnter.Enabled = False
            ButtonKeyWrite.Select()
        Else
            TenkeyKoushin(ThisProcedureName)
        End If

    End Sub

    ''' <summary>
    ''' Shows JikokuData in the box named by JikokuSelect, then enables only the keys that keep a
    ''' valid HHMM time: 0 to 2 for the first digit, 0 to 3 after a leading 2, 0 to 5 for the third
    ''' digit and any digit for the fourth. For example, after "2" only 0 to 3 are live, so 24 to 29
    ''' cannot be keyed, and after "23" only 0 to 5 are live, so the minutes stay below 60. This
    ''' method never enables Write; only ButtonKeyEnter_Click does.
    ''' </summary>
    Private Sub TenkeyKoushin(CallModule As String)

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        Select Case JikokuSelect
            Case "Start"
                TextBoxEnd.Enabled = False
                TextBoxStart.Enabled = True
                TextBoxStart.Text = JikokuData
                TextBoxStart.Select()
                TextBoxStart.SelectionStart = TextBoxStart.TextLength
                TextBoxStart.ScrollToCaret()
            Case "End"
                ' When both times are complete, the end box is left as it is, because Enter has
                ' just emptied JikokuData and copying it would blank the box.
                If Len(TextBoxStart.Text) = 4 And Len(TextBoxEnd.Text) = 4 Then
                Else
                    TextBoxStart.Enabled = False
                    TextBoxEnd.Enabled = True
                    TextBoxEnd.Text = JikokuData
                    TextBoxEnd.Select()
                    TextBoxEnd.SelectionStart = TextBoxEnd.TextLength
                    TextBoxEnd.ScrollToCaret()
                End If
            ' An unknown JikokuSelect, like a JikokuData longer than four characters below, shows
            ' an error and then stops the whole program with End.
            Case Else
                DialogMessage = "ModuleName = " & ThisProcedureName & vbCrLf &
                    "LineNumber = 950 , " & FuncCurrentLineNumberGet(948) & vbCrLf & vbCrLf &
                    "    時刻選択 が異常です。"
                DialogAnswer = MsgBox(DialogMessage, vbCritical, DialogTitle)
                End
        End Select
        Select Case Len(JikokuData)
            ' With no digits typed and both times complete, only BackSpace is live, so the user
            ' can start over. Otherwise only 0, 1 and 2 are live for the first digit of the hour.
            Case 0
                If Len(TextBoxStart.Text) = 4 And Len(TextBoxEnd.Text) = 4 Then
                    ButtonKey0.Enabled = False
                    ButtonKey1.Enabled = False
                    ButtonKey2.Enabled = False
                    ButtonKey3.Enabled = False
                    ButtonKey4.Enabled = False
                    ButtonKey5.Enabled = False
                    ButtonKey6.Enabled = False
                    Buttonkey7.Enabled = False
                    ButtonKey8.Enabled = False
                    Buttonkey9.Enabled = False
                    ButtonKeyBackSpace.Enabled = True
                    ButtonKeyEnter.Enabled = False
                    ButtonKeyWrite.Enabled = False
                Else
                    ButtonKey0.Enabled = True
                    ButtonKey1.Enabled = True
                    ButtonKey2.Enabled = True
                    ButtonKey3.Enabled = False
                    ButtonKey4.Enabled = False
                    ButtonKey5.Enabled = False
                    ButtonKey6.Enabled = False
                    Buttonkey7.Enabled = False
                    ButtonKey8.Enabled = False
                    Buttonkey9.Enabled = False
                    ButtonKeyBackSpace.Enabled = False
                    ButtonKeyEnter.Enabled = False
                    ButtonKeyWrite.Enabled = False
                End If
            Case 1
                Select Case Strings.Left(JikokuData, 1)
                    ' A first digit of 0 or 1 allows any second digit, giving 00 to 19. Only 0, 1
                    ' or 2 can reach this point, because the empty state enabled no other digit.
                    Case "0", "1"
                        ButtonKey0.Enabled = True
                        ButtonKey1.Enabled = True
                        ButtonKey2.Enabled = True
                        ButtonKey3.Enabled = True
                        ButtonKey4.Enabled = True
                        ButtonKey5.Enabled = True
                        ButtonKey6.Enabled = True
                        Buttonkey7.Enabled = True
                        ButtonKey8.Enabled = True
                        Buttonkey9.Enabled = True
                        ButtonKeyBackSpace.Enabled = True
                        ButtonKeyEnter.Enabled = False
                        ButtonKeyWrite.Enabled = False
                    Case "2"
                        ButtonKey0.Enabled = True
                        ButtonKey1.Enabled = True
                        ButtonKey2.Enabled = True
                        ButtonKey3.Enabled = True
                        ButtonKey4.Enabled = False
                        ButtonKey5.Enabled = False
                        ButtonKey6.Enabled = False
                        Buttonkey7.Enabled = False
                        ButtonKey8.Enabled = False
                        Buttonkey9.Enabled = False
                        ButtonKeyBackSpace.Enabled = True
                        ButtonKeyEnter.Enabled = False
                        ButtonKeyWrite.Enabled = False
                End Select
            Case 2
                ButtonKey0.Enabled = True
                ButtonKey1.Enabled = True
                ButtonKey2.Enabled = True
                ButtonKey3.Enabled = True
                ButtonKey4.Enabled = True
                ButtonKey5.Enabled = True
                ButtonKey6.Enabled = False
                Buttonkey7.Enabled = False
                ButtonKey8.Enabled = False
                Buttonkey9.Enabled = False
                ButtonKeyBackSpace.Enabled = True
                ButtonKeyEnter.Enabled = False
                ButtonKeyWrite.Enabled = False
            Case 3
                ButtonKey0.Enabled = True
                ButtonKey1.Enabled = True
                ButtonKey2.Enabled = True
                ButtonKey3.Enabled = True
                ButtonKey4.Enabled = True
                ButtonKey5.Enabled = True
                ButtonKey6.Enabled = True
                Buttonkey7.Enabled = True
                ButtonKey8.Enabled = True
                Buttonkey9.Enabled = True
                ButtonKeyBackSpace.Enabled = True
                ButtonKeyEnter.Enabled = False
                ButtonKeyWrite.Enabled = False
            ' Four digits disable every digit key and enable Enter to accept the time.
            Case 4
                ButtonKey0.Enabled = False
                ButtonKey1.Enabled = False
                ButtonKey2.Enabled = False
                ButtonKey3.Enabled = False
                ButtonKey4.Enabled = False
                ButtonKey5.Enabled = False
                ButtonKey6.Enabled = False
                Buttonkey7.Enabled = False
                ButtonKey8.Enabled = False
                Buttonkey9.Enabled = False
                ButtonKeyBackSpace.Enabled = True
                ButtonKeyEnter.Enabled = True
                ButtonKeyWrite.Enabled = False
            Case Else
                DialogMessage = "ModuleName = " & ThisProcedureName & vbCrLf &
                    "LineNumber = 1085 , " & FuncCurrentLineNumberGet(1083) & vbCrLf & vbCrLf &
                    "    時刻データの 桁数 が異常です。"
                DialogAnswer = MsgBox(DialogMessage, vbCritical, DialogTitle)
                End
        End Select

        ' Colors follow the enabled state: light blue for a usable digit, lemon chiffon for a
        ' usable BackSpace, Enter or Write, and the default color otherwise.
        If ButtonKey0.Enabled = True Then
            ButtonKey0.BackColor = Color.LightBlue
        Else
            ButtonKey0.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        If ButtonKey1.Enabled = True Then
            ButtonKey1.BackColor = Color.LightBlue
        Else
            ButtonKey1.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        If ButtonKey2.Enabled = True Then
            ButtonKey2.BackColor = Color.LightBlue
        Else
            ButtonKey2.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        If ButtonKey3.Enabled = True Then
            ButtonKey3.BackColor = Color.LightBlue
        Else
            ButtonKey3.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        If ButtonKey4.Enabled = True Then
            ButtonKey4.BackColor = Color.LightBlue
        Else
            ButtonKey4.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        If ButtonKey5.Enabled = True Then
            ButtonKey5.BackColor = Color.LightBlue
        Else
            ButtonKey5.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        If ButtonKey6.Enabled = True Then
            ButtonKey6.BackColor = Color.LightBlue
        Else
            ButtonKey6.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        If Buttonkey7.Enabled = True Then
            Buttonkey7.BackColor = Color.LightBlue
        Else
            Buttonkey7.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        If ButtonKey8.Enabled = True Then
            ButtonKey8.BackColor = Color.LightBlue
        Else
            ButtonKey8.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        If Buttonkey9.Enabled = True Then
            Buttonkey9.BackColor = Color.LightBlue
        Else
            Buttonkey9.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        If ButtonKeyBackSpace.Enabled = True Then
            ButtonKeyBackSpace.BackColor = Color.LemonChiffon
        Else
            ButtonKeyBackSpace.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        If ButtonKeyEnter.Enabled = True Then
            ButtonKeyEnter.BackColor = Color.LemonChiffon
        Else
            ButtonKeyEnter.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        If ButtonKeyWrite.Enabled = True Then
            ButtonKeyWrite.BackColor = Color.LemonChiffon
        Else
            ButtonKeyWrite.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If

    End Sub

    ''' <summary>
    ''' With nothing typed, BackSpace clears both boxes and returns to the start time. Otherwise it
    ''' drops the last digit, and removing the last end digit puts the start time back into
    ''' JikokuData and switches to "Start", so the next BackSpace edits the start time. For example,
    ''' with start "0930" and end "1", one BackSpace empties the end box and shows "0930" with Enter
    ''' live.
    ''' </summary>
    Private Sub ButtonKeyBackSpace_Click(sender As Object, e As EventArgs) Handles ButtonKeyBackSpace.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        If JikokuData = "" Then
            TextBoxStart.Text = ""
            TextBoxEnd.Text = ""
            JikokuSelect = "Start"
        Else
            JikokuData = Strings.Left(JikokuData, Len(JikokuData) - 1)
            Select Case JikokuSelect
                Case "Start"
                    TextBoxStart.Text = JikokuData
                Case "End"
                    If JikokuData = "" Then
                        TextBoxEnd.Text = ""
                        JikokuData = TextBoxStart.Text
                        JikokuSelect = "Start"
                    Else
                        TextBoxEnd.Text = JikokuData
                    End If
                Case Else

            End Select
        End If
        TenkeyKoushin(ThisProcedureName)

    End Sub

    ''' <summary>
    ''' Writes the typed span as log records for ActionNumber, dated today or yesterday: one record
    ''' at an off-grid start time, one at every five-minute mark in between, and one at an off-grid
    ''' end time. It then clears the keypad, clears ActionNumber and ends the action through button
    ''' 39.
    ''' </summary>
    Private Sub ButtonKeyWrite_Click(sender As Object, e As EventArgs) Handles ButtonKeyWrite.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        Dim Hajime As String = TextBoxStart.Text
        Dim JikanKuriagari As String = ""
        Dim Owari As String = TextBoxEnd.Text
        Dim PrintFile As String = ""
        Dim DateYesterday As String = ""
        Dim DateForWrite As String = ""


        ' Both texts are four digits when Write is enabled, so their string order matches time
        ' order. The earlier time becomes Hajime whichever box it was typed in.
        If Hajime < Owari Then
            Hajime = TextBoxStart.Text
            Owari = TextBoxEnd.Text
        Else
            Hajime = TextBoxEnd.Text
            Owari = TextBoxStart.Text
        End If
        ' Stays True until after the closing click on button 39, which keeps that click from
        ' writing an end record.
        ManualInputWriteWait = True
        ' For yesterday, the records go with FileNameYesterday, and the date text is the 14
        ' characters before ".csv" with positions 5 and 8 set to "/". When the name ends in the
        ' "yyyy_MM_dd" date of LoggingFileNameGet's pattern followed by four characters, this
        ' gives "yyyy/MM/dd" and four characters, the same 14-character shape as today's stamp.
        If RadioButtonYesterday.Checked = True Then
            DateYesterday = FileNameYesterday
            DateForWrite = Mid(FileNameYesterday, InStr(FileNameYesterday, ".csv") - 14, 14)
            Mid(DateForWrite, 5, 1) = "/"
            Mid(DateForWrite, 8, 1) = "/"
        Else
            DateYesterday = ""
            ' Today's stamp is "yyyy/MM/dd" plus the English day abbreviation held in DayOfWeek,
            ' both from one reading of the clock.
            Dim WriteDate As Date = Now()
            DayOfWeek = WriteDate.ToString("ddd", System.Globalization.CultureInfo.CreateSpecificCulture("en-US"))
            DateForWrite = Format(WriteDate, "yyyy/MM/dd") & " " & DayOfWeek
        End If
        PrintFile = DateForWrite & " " & Strings.Left(Hajime, 2) & ":" & Strings.Right(Hajime, 2) & Space(7)
        ' Takes the action's two-digit string, so the later click on button 39 sees a waiting
        ' start and leaves the end record to the ManualInputWriteWait check.
        ActionNumberHozon = ActionNumber
        ' A start time off the five-minute grid gets its own record. A start time on the grid is
        ' written by the loop.
        If Val(Hajime) Mod 5 <> 0 Then
            PrintFile = DateForWrite & " " & Strings.Left(Hajime, 2) & ":" & Strings.Right(Hajime, 2) & Space(7)
            If LineDetailFlag Then
                LineDetailData = " FormAction.Line=" &
                                     FuncCurrentLineNumberGet(1252) & " if Val(Hajime) Mod 5 <> 0 Then ManualInputFlag=" & ManualInputFlag & " Status=Start"
            Else
                LineDetailData = ""
            End If
            LoggingOut(ThisProcedureName, ProgramTitle & LineDetailData,
                           ActionPrifix & ButtonNameArray(ActionNumber), PrintFile,
                           DateYesterday)
        End If
        ' Counts through HHMM as a plain number, so the second test skips values whose last two
        ' digits are 60 to 99. For example, from 0955 to 1005: 955 is on the grid, so there is no
        ' separate start record; the loop writes 09:55, skips 960 to 995, then writes 10:00 and
        ' 10:05; 1005 is on the grid, so there is no extra end record.
        For Kurikaeshi As Double = Val(Hajime) To Val(Owari)
            ' Pads the count back to four digits, so 905 becomes "0905" and prints as 09:05.
            JikanKuriagari = Strings.Right("0000" & Kurikaeshi.ToString(), 4)
            If Kurikaeshi Mod 5 = 0 And Val(Strings.Right(JikanKuriagari, 2)) < 60 Then
                PrintFile = DateForWrite & " " & Strings.Left(JikanKuriagari, 2) & ":" &
                                    Strings.Right(JikanKuriagari, 2) & Space(7)
                If LineDetailFlag Then
                    LineDetailData = " FormAction.Line=" &
                                     FuncCurrentLineNumberGet(1269) & " If (Kurikaeshi Mod 5 = 0) And (Val(Strings.Right(Genzai, 2)) < 60) Then ManualInputFlag=" & ManualInputFlag & " Status=Interval"
                Else
                    LineDetailData = ""
                End If
                LoggingOut(ThisProcedureName, ProgramTitle & LineDetailData,
                           ActionPrifix & ButtonNameArray(ActionNumber), PrintFile,
                           DateYesterday)
            End If
        Next Kurikaeshi
        ' An end time off the grid gets its own record. For example, 0912 to 0934 writes 09:12,
        ' 09:15, 09:20, 09:25, 09:30 and 09:34.
        If Val(Owari) Mod 5 <> 0 Then
            PrintFile = DateForWrite & " " & Strings.Left(Owari, 2) & ":" & Strings.Right(Owari, 2) & Space(7)
            If LineDetailFlag Then
                LineDetailData = " FormAction.Line=" &
                                     FuncCurrentLineNumberGet(1285) & " If Val(Owari) Mod 5 <> 0 Then  ManualInputFlag=" & ManualInputFlag & " Status=End"
            Else
                LineDetailData = ""
            End If
            LoggingOut(ThisProcedureName, ProgramTitle & LineDetailData,
                           ActionPrifix & ButtonNameArray(ActionNumber), PrintFile,
                           DateYesterday)
        End If

        ' ActionNumber is cleared and saved before the click on button 39, so that click starts
        ' nothing and writes no end record. The click also turns manual mode off.
        TextBoxStart.Text = ""
        TextBoxEnd.Text = ""
        ActionNumber = ""
        My.Settings.Item("ActionNumber") = ActionNumber
        My.Settings.Save()
        ButtonLogEdit.Enabled = True
        JikokuSelect = "Start"
        Me.Width = WidthNarrow
        TenkeyKoushin(ThisProcedureName)
        Button39.PerformClick()
        ManualInputWriteWait = False

    End Sub

    ''' <summary>
    ''' Any close not started by ButtonReturn_Click, such as the window's close box, closes FormMain
    ''' as well.
    ''' </summary>
    Private Sub FormAction_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        If ButtonReturnFlag = False Then
            FormMain.Close()
        End If

    End Sub

    ''' <summary>
    ''' Counts down once per tick, and the button text alternates so that it blinks. Even counts
    ''' show the seconds left and odd counts show the name; for example, starting from 30, the next
    ''' tick shows the name at 29 and the one after shows 28 seconds.
    ''' </summary>
    Private Sub TimerRemainingTime_Tick(sender As Object, e As EventArgs) Handles TimerRemainingTime.Tick

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        ' 今は 1000ms = 1sec 毎に呼ばれる。
        TimerRemainingCount -= 1
        If TimerRemainingCount Mod 2 = 0 Then
            If TimerRemainingCount < 10000 Then
                ButtonControlArray(ActionNumber).Text =
                    StrConv(Strings.Right("     " & TimerRemainingCount, 5),
                                     VbStrConv.Wide) & " Sec"
            Else
                ButtonControlArray(ActionNumber).Text = TimerRemainingCount.ToString & " Sec"
            End If
        Else
            ButtonControlArray(ActionNumber).Text = ButtonNameArray(ActionNumber)
        End If
        ' At zero the name is restored, and button 39's handler ends the action. It is called
        ' directly, because PerformClick does nothing while the form is hidden in the tray.
        If TimerRemainingCount <= 0 Then
            ButtonControlArray(ActionNumber).Text = ButtonNameArray(ActionNumber)
            ButtonUpdate_Click(Button39, EventArgs.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Stores the choice in settings, in memory only; later calls to My.Settings.Save write it out.
    ''' When idle, the form leaves the taskbar and LogEdit is enabled. With an open action, the
    ''' title shortens, the form joins the taskbar and LogEdit is disabled. Unchecking only stores
    ''' the value, and the taskbar follows at the next minimize.
    ''' </summary>
    Private Sub CheckBoxTaskbar_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxTaskbar.CheckedChanged

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        My.Settings.Item("Taskbar") = CheckBoxTaskbar.Checked
        If CheckBoxTaskbar.Checked = True Then
            If ActionNumber = "" Then
                ShowInTaskbar = False
                ButtonLogEdit.Enabled = True
            Else
                Text = Trim(ActionPrifix & ButtonNameArray(ActionNumber))
                ' Waits until Load has finished, as at the end of ButtonUpdate_Click (Mono).
                BeginInvoke(Sub() ShowInTaskbar = CheckBoxTaskbar.Checked)
                ButtonLogEdit.Enabled = False
                ButtonLogEdit.BackColor = Color.FromKnownColor(KnownColor.Control)
            End If
        End If
        ButtonReturn.Select()

    End Sub

    ''' <summary>
    ''' Opens the log for editing, or builds a filtered extract when Ctrl was held. It does nothing
    ''' but move focus while an action is open or when neither editor was found at Load.
    ''' </summary>
    Private Sub ButtonLogEdit_Click(sender As Object, e As EventArgs) Handles ButtonLogEdit.Click

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        Dim KeyShift As Boolean = False
        Dim KeyCtrl As Boolean = True

        ' Because KeyCtrl is True, this picks today's log when Today is checked, or else
        ' yesterday's when Yesterday is checked. With neither checked, ViewerFile keeps its
        ' previous value.
        If KeyCtrl = RadioButtonToday.Checked Then
            ViewerFile = LoggingPathName & "\" & LoggingFileName
        ElseIf KeyCtrl = RadioButtonYesterday.Checked Then
            ViewerFile = LoggingPathName & "\" & FileNameYesterday
        End If
        If ActionNumber = "" And (VsCodeFlag = True Or NotePadFlag = True) Then
            If KeyShift = True Or CtrlKyeLogEditFlag = True Then
                Dim FileRead As StreamReader
                Dim DeskTopName As String
                Dim FileWrite As StreamWriter
                Dim Line As String = ""
                Dim LineLeft As String = ""
                Dim LineLeftHozon As String = ""

                ' Reads the log as Shift_JIS and writes LoggingAction.txt on the desktop,
                ' replacing any earlier copy.
                FileRead = New StreamReader(ViewerFile, Encoding.GetEncoding("Shift_JIS"))
                DeskTopName = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                FileWrite = New StreamWriter(DeskTopName & "\LoggingAction.txt", False, Encoding.GetEncoding("Shift-JIS"))
                Do While FileRead.Peek() > -1
                    Line = FileRead.ReadLine()
                    ' Keeps only the lines that contain ActionPrifix; InStr returns a non-zero
                    ' position, which counts as True. LineLeft is the text after the first
                    ' character of the first ActionPrifix match. For a line "x,#Read" and a
                    ' one-character prefix "#", LineLeft is "Read". A blank line is written
                    ' whenever LineLeft differs from the last kept line, so runs of the same
                    ' action stay grouped.
                    If InStr(Line, ActionPrifix) Then
                        LineLeft = Strings.Right(Line, Len(Line) - InStr(Line, ActionPrifix))
                        If LineLeftHozon <> LineLeft Then
                            FileWrite.Write(vbCrLf)
                        End If
                        FileWrite.Write(Line & vbCrLf)
                        LineLeftHozon = LineLeft
                    End If
                Loop
                FileWrite.Close()
                FileRead.Close()
                System.Diagnostics.Process.Start(VsCodePathFile, Chr(34) & DeskTopName & "\LoggingAction.txt" & Chr(34))
            Else
                ' VS Code is used when it exists, and Notepad is the fallback.
                If File.Exists(VsCodePathFile) Then
                    ' Editing today's live log pauses FormMain's interval timer and locks its
                    ' logging checkbox, so nothing is written to the file while it is open.
                    ' Yesterday's file opens without this and without waiting.
                    If RadioButtonYesterday.Checked = False Then
                        TimerIntervalAvailableFlag = False
                        FormMain.TimerInterval.Enabled = TimerIntervalAvailableFlag
                        FormMain.CheckBoxLoggingOut.Enabled = False
                        FormMain.CheckBoxLoggingOut.BackColor = Color.Pink
                    End If
                    Dim ProcessHandle As System.Diagnostics.Process = System.Diagnostics.Process.Start(VsCodePathFile, Chr(34) & ViewerFile & Chr(34))
                    If RadioButtonYesterday.Checked = False Then
                        ' Waits on the UI thread until the editor process exits, so messages are
                        ' not handled meanwhile. Each 500 ms pass, 300 plus 200, blinks the
                        ' checkbox and forces a repaint with Refresh.
                        Do Until ProcessHandle.HasExited = True
                            Threading.Thread.Sleep(300)
                            FormMain.CheckBoxLoggingOut.BackColor = Color.HotPink
                            FormMain.Refresh()
                            Threading.Thread.Sleep(200)
                            FormMain.CheckBoxLoggingOut.BackColor = Color.Pink
                            FormMain.Refresh()
                        Loop
                        FormMain.CheckBoxLoggingOut.Enabled = True
                        FormMain.CheckBoxLoggingOut.BackColor = Color.FromKnownColor(KnownColor.Control)
                        TimerIntervalAvailableFlag = True
                        FormMain.TimerInterval.Enabled = TimerIntervalAvailableFlag
                    End If
                    ' Reallocates LoggingArray with 100001 empty entries and clicks FormMain's
                    ' update button to load it again from the edited file.
                    ReDim LoggingArray(100000)
                    FormMain.ButtonUpdate.PerformClick()
                ElseIf File.Exists(NotePadPathFile) Then
                    If RadioButtonYesterday.Checked = False Then
                        TimerIntervalAvailableFlag = False
                        FormMain.TimerInterval.Enabled = TimerIntervalAvailableFlag
                        FormMain.CheckBoxLoggingOut.Enabled = False
                        FormMain.CheckBoxLoggingOut.BackColor = Color.Pink
                    End If
                    Dim ProcessHandle As System.Diagnostics.Process = System.Diagnostics.Process.Start(NotePadPathFile, Chr(34) & ViewerFile & Chr(34))
                    If RadioButtonYesterday.Checked = False Then
                        Do Until ProcessHandle.HasExited = True
                            Threading.Thread.Sleep(300)
                            FormMain.CheckBoxLoggingOut.BackColor = Color.HotPink
                            FormMain.Refresh()
                            Threading.Thread.Sleep(200)
                            FormMain.CheckBoxLoggingOut.BackColor = Color.Pink
                            FormMain.Refresh()
                        Loop
                        FormMain.CheckBoxLoggingOut.Enabled = True
                        FormMain.CheckBoxLoggingOut.BackColor = Color.FromKnownColor(KnownColor.Control)
                        TimerIntervalAvailableFlag = True
                        FormMain.TimerInterval.Enabled = TimerIntervalAvailableFlag
                    End If
                    ReDim LoggingArray(100000)
                    FormMain.ButtonUpdate.PerformClick()
                Else
                    ' This is reached when neither editor file exists at click time, although at
                    ' least one existed at Load. It writes a debug line, shows a warning and opens
                    ' nothing.
                    If LineDetailFlag Then
                        LineDetailData = ""
                    Else
                        LineDetailData = ""
                    End If
                    LogDebugOut(ThisProcedureName, "Line 1574 , " & FuncCurrentLineNumberGet(1525))
                    DialogMessage = "編集をするための" & vbCrLf & vbCrLf &
                                    "    アプリケーションが見つかりません。." & vbCrLf & vbCrLf &
                                    "無視して継続します。"
                    DialogAnswer = MsgBox(DialogMessage, vbExclamation, DialogTitle)
                End If
            End If
        End If
        ButtonReturn.Select()

    End Sub

    Private Sub FormAction_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name


        ' The file is checked again on every activation. The Hide button shows the PcUsageRecord
        ' label only when Excel is also installed.
        PcUsageRecordFlag = File.Exists(PcUsageRecordPathName & "\" & PcUsageRecordFileName)
        If PcUsageRecordFlag = True And ExcelInstallFlag = True Then
            ButtonHide.Text = "PcUsageRecord"
            ButtonHide.Height = 32
        Else
            ButtonHide.Text = "Hide"
            ButtonHide.Height = 30
        End If

    End Sub

    ''' <summary>
    ''' When the start time is complete and the end box is empty, types the start time's four digits
    ''' into the end box through the normal key path, so Enter can accept the same time. The tip is
    ''' then removed.
    ''' </summary>
    Private Sub TextBoxEnd_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxEnd.DoubleClick

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        If Len(TextBoxStart.Text) = 4 And TextBoxEnd.Text = "" Then
            For i As Integer = 1 To 4
                JikokuDataKoushin(ThisProcedureName, Mid(TextBoxStart.Text, i, 1))
            Next
            ToolTipAction.SetToolTip(TextBoxEnd, "")
        End If


    End Sub

    ''' <summary>
    ''' Ctrl held as LogEdit is pressed sends this click down the extract path; TimerLogEditKeyUp
    ''' clears the mark again.
    ''' </summary>
    Private Sub ButtonLogEdit_MouseDown(sender As Object, e As MouseEventArgs) Handles ButtonLogEdit.MouseDown

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        ' ModifierKeys is read when the mouse is pressed. MouseDown is raised before Click, so the
        ' flag is already set when ButtonLogEdit_Click runs. The yellow color shows the mode.
        If (ModifierKeys And Keys.Control) = Keys.Control Then
            CtrlKyeLogEditFlag = True
            ButtonLogEdit.BackColor = Color.Yellow
            TimerLogEditKeyUp.Enabled = True
        End If

    End Sub

    Private Sub TimerLogEditKeyUp_Tick(sender As Object, e As EventArgs) Handles TimerLogEditKeyUp.Tick

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        ' Runs once, because it disables its own timer. It then clears the Ctrl mark and its
        ' color.
        ButtonLogEdit.BackColor = Color.FromKnownColor(KnownColor.Control)
        TimerLogEditKeyUp.Enabled = False
        CtrlKyeLogEditFlag = False

    End Sub

    ''' <summary>
    ''' Maps combo index 0 to 3 onto bank letters A to D and reloads the button texts for that bank.
    ''' ButtonUpdate_Click disables the combo while an action is open, so the bank changes only when
    ''' idle.
    ''' </summary>
    Private Sub ComboBoxBank_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBank.SelectedIndexChanged

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        ComboBoxBank.Text = ComboBoxBank.SelectedItem
        BankNumber = ComboBoxBank.SelectedIndex
        Select Case BankNumber
            Case 0
                BankSuffix = "A"
            Case 1
                BankSuffix = "B"
            Case 2
                BankSuffix = "C"
            Case 3
                BankSuffix = "D"
            Case Else
                MsgBox(ThisProcedureName, CInt(ThisProcedureName & "  Error BunkNumber = '" & BankNumber & "'  Line 1650"), Nothing)
        End Select
        LabelBank.Text = "Bank = " & BankSuffix
        ButtonTextUpdate(ThisProcedureName)

        ButtonReturn.Select()

    End Sub

    ''' <summary>
    ''' Reads the settings key "ButtonText" plus BankSuffix plus two digits, such as
    ''' "ButtonTextB07", for each of the 40 buttons. A value is either a name or "name,seconds",
    ''' split at the first comma only. For example, "Read,90" gives the name Read with a 90-second
    ''' countdown, while "A,B,5" gives the name "A" and Val("B,5") = 0, so no countdown.
    ''' </summary>
    Public Sub ButtonTextUpdate(CallModule As String)

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        For ButtonCounter As Integer = 0 To ButtonControlArray.Length - 1
            ButtonData = My.Settings.Item("ButtonText" & BankSuffix & Strings.Right(Str(100 + ButtonCounter), 2))

            If InStr(ButtonData, ",") = 0 Then
                ButtonName = ButtonData
                CancelTime = 0
            Else
                ButtonName = Strings.Left(ButtonData, InStr(ButtonData, ",") - 1)
                ' Val reads a leading number and stops at the first character it cannot use, so
                ' "90s" gives 90. A negative value is reported and treated as 0.
                CancelTime = Val(Strings.Right(ButtonData, Len(ButtonData) - InStr(ButtonData, ",")))
                If CancelTime < 0 Then
                    DialogMessage = "ボタン番号 " & ButtonCounter.ToString & " の秒数指定が不正です。" & vbCrLf & vbCrLf &
                                        "        " & ButtonData & vbCrLf & vbCrLf &
                                        "無視して処理を続けます。"
                    DialogAnswer = MsgBox(DialogMessage, vbExclamation, DialogTitle)
                    CancelTime = 0
                End If
            End If

            ' An empty value gets the placeholder text and a disabled button, so it cannot start
            ' an action.
            If ButtonData = "" Then
                ButtonName = " ButtonText " & Space(12) & BankSuffix & Strings.Right(Str(100 + ButtonCounter), 2)
                ButtonControlArray(ButtonCounter).Enabled = False
                ButtonControlArray(ButtonCounter).BackColor = Color.FromKnownColor(KnownColor.Control)
            Else
                ButtonControlArray(ButtonCounter).Enabled = True
            End If
            If LineDetailFlag Then
                LineDetailData = ""
            Else
                LineDetailData = ""
            End If

            LogOut(ThisProcedureName, "ButtonText" & BankSuffix & Strings.Right(Str(100 + ButtonCounter), 2) & " = '" & ButtonData & "'   ButtonName = '" & ButtonName & "'  CancelTime = " & CancelTime.ToString)
            ' Fills ButtonNameArray and CancelTimeArray; ButtonUpdate_Click, ToolTipOperation and
            ' the tick handler read both.
            ButtonNameArray(ButtonCounter) = ButtonName
            CancelTimeArray(ButtonCounter) = CancelTime
            ButtonControlArray(ButtonCounter).Text = ButtonName
        Next
        ' Finishes with a click on button 39. During Load this click happens before the handler is
        ' added; later it runs the end path, which resets the idle state and recolors the buttons
        ' for the new bank.
        Button39.PerformClick()

        If LineDetailFlag Then
            LineDetailData = ""
        Else
            LineDetailData = ""
        End If

        LogOut(ThisProcedureName, ThisProcedureName & "  End." & vbCrLf)

    End Sub

End Class
