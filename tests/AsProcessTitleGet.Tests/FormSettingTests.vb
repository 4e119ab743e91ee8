Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Xunit

Public Class FormSettingTests
    Inherits FormTestBase

    Private Function OpenFormSetting() As FormSetting
        Forms.FormMain.Show()
        Forms.FormMain.ButtonAction.PerformClick()
        ' Reaches FormSetting by the user's path: FormMain, then FormAction's Setting button.
        Forms.FormAction.ButtonSetting.PerformClick()
        Return Forms.FormSetting
    End Function

    Private Shared Function ExecuteFile(Suffix As String) As String
        ' The export and import CSVs sit beside the program and are named after it.
        Return Path.Combine(ExecutePathName, ExecuteBaseName & Suffix)
    End Function

    <Fact>
    Public Sub AGridEditEnablesSaveAndSaveKeepsTheValue()
        Dim Form As FormSetting = OpenFormSetting()
        Assert.True(Form.Visible)
        Assert.False(Forms.FormAction.Visible)
        Assert.False(Form.ButtonSave.Enabled)

        Settings.BankNameD = "Saved"
        ' The setting is changed in code. The grid's protected OnPropertyValueChanged is then
        ' raised by reflection, just as an edit in the grid would raise it, so Save becomes
        ' enabled.
        GetType(PropertyGrid).GetMethod("OnPropertyValueChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(Form.PropertyGrid, {New PropertyValueChangedEventArgs(Nothing, Nothing)})
        Assert.True(Form.ButtonSave.Enabled)
        Form.ButtonSave.PerformClick()
        Assert.False(Form.ButtonSave.Enabled)
        Assert.Equal("ReStart", Form.ButtonReStart.Text)

        Settings.BankNameD = "Unsaved"
        ' The change made after Save is dropped on Return, so "Saved" is read back and FormMain
        ' shows again.
        Form.ButtonReturn.PerformClick()
        Assert.Equal("Saved", Settings.BankNameD)
        Assert.True(Forms.FormMain.Visible)
    End Sub

    <Fact>
    Public Sub ExportWritesEverySettingFromTheConfigIntoBothCsvs()
        Dim Form As FormSetting = OpenFormSetting()
        Settings.BankNameC = "Exported"
        ' A value may span lines in the config, as Mono writes an empty one.
        Dim Config As String = Path.Combine(Home, "AsProcessTitleGet.exe.config")
        File.WriteAllText(Config, File.ReadAllText(ExecuteFile(".exe.config")).Replace("<value>Bank D</value>", "<value>" & vbLf & Space(16) & "</value>"))
        ' Export is pointed by reflection at the copied config with a multi-line value.
        GetType(FormSetting).GetField("SettingPathFileName", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Form, Config)
        Dim Answered = AnswerDialogs("No")
        Dim ErrorAnswered = AnswerDialogs("OK")

        Form.ButtonExport.PerformClick()
        Assert.Equal(0, ErrorAnswered())
        ' Export must raise one question, answered No, and no dialog needing OK.
        Assert.Equal(1, Answered())
        Dim Lines As String() = File.ReadAllLines(ExecuteFile(".Setting.Export.csv"), Encoding.GetEncoding("Shift_JIS"))
        ' There is one line per setting. A value's own commas stay after the first comma
        ' ("Break,20"), and an empty value leaves "ActionNumber,". The import CSV must match line
        ' for line.
        Assert.Equal(Settings.Properties.Count, Lines.Length)
        Assert.Contains("BankNameC,Exported", Lines)
        Assert.Contains("ButtonTextA03,Break,20", Lines)
        Assert.Contains("ActionNumber,", Lines)
        Assert.Equal(Lines, File.ReadAllLines(ExecuteFile(".Setting.Inport.csv"), Encoding.GetEncoding("Shift_JIS")))
    End Sub

    <Fact>
    Public Sub ImportSetsEachTypeAndLogsALineWithoutComma()
        Dim ErrorLogsBefore As String() = Directory.GetFiles(Desktop, "* SettingErrorLog.txt")
        File.WriteAllLines(ExecuteFile(".Setting.Inport.csv"),
                           {"BankNameB,Project", "Taskbar,TRUE", "FormAction_Top,250", "no comma here", "ButtonTextB02,Call,30", "BankNameC,'Say ""Hi"""},
                           Encoding.GetEncoding("Shift_JIS"))
        Dim Form As FormSetting = OpenFormSetting()
        ' Import raises five dialogs, answered in this order.
        Dim Answered = AnswerDialogs("Yes", "Yes", "OK", "No", "OK")

        Form.ButtonInport.PerformClick()
        Assert.Equal(5, Answered())
        ' Reload reads back what import saved. "TRUE" comes back as True, and only the first comma
        ' splits name from value.
        Settings.Reload()
        ' The apostrophe that Export puts before a double quote is dropped again.
        Assert.Equal({"Project", "True", "250", "Call,30", "Say ""Hi"""},
                     {Settings.BankNameB, Settings.Taskbar.ToString, Settings.FormAction_Top.ToString, Settings.ButtonTextB02, Settings.BankNameC})
        Assert.Equal("ReStart", Form.ButtonReStart.Text)

        ' The bad line is reported in a new "* SettingErrorLog.txt" on the desktop, quoted and
        ' with the missing-comma message. The file is deleted so that later runs start clean.
        Dim ErrorLog As String = Directory.GetFiles(Desktop, "* SettingErrorLog.txt").Except(ErrorLogsBefore).Single
        Dim ErrorText As String = File.ReadAllText(ErrorLog, Encoding.GetEncoding("Shift_JIS"))
        File.Delete(ErrorLog)
        Assert.Contains("'no comma here'", ErrorText)
        Assert.Contains("データに , (カンマ) がありません。", ErrorText)
    End Sub

    <Fact>
    Public Sub ViewerAndFolderHandTheUserConfigPathToTheirPrograms()
        Dim Form As FormSetting = OpenFormSetting()

        ' The designer hides both buttons; shown here, they run as a click would.
        Form.ButtonViewer.Visible = True
        Form.ButtonFolder.Visible = True
        Form.ButtonViewer.PerformClick()
        Form.ButtonFolder.PerformClick()
        For Waited As Integer = 1 To 50
            Pump(200)
            ' Waits up to 10 s until both programs have been recorded.
            If File.Exists(StubCalls) AndAlso File.ReadAllLines(StubCalls).Length = 2 Then Exit For
        Next
        ' Neither click waits for its program, so the two lines may come in either order.
        Dim Calls As String() = File.ReadAllLines(StubCalls).OrderBy(Function(Line) Line, StringComparer.Ordinal).ToArray
        ' Ordinal order puts the EXPLORER line first. The user.config path is then taken from the
        ' NotePad line, and Explorer must have received it after "/select,".
        Dim UserConfig As String = Calls(1).Substring(Len("NotePad.EXE "))
        Assert.EndsWith("user.config", UserConfig)
        Assert.Equal({"EXPLORER.EXE /select," & UserConfig, "NotePad.EXE " & UserConfig}, Calls)
    End Sub
End Class
