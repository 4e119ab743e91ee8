''' <summary>
''' Lets the user view and edit the application's My.Settings in a property grid, save or discard
''' the edits, and move settings out to and back in from CSV files. Export scans the executable's
''' .config file for setting names and writes each name with its live My.Settings value to two
''' identical Shift_JIS CSV files. Import reads the import CSV back, works out each value's type
''' from its text, assigns it by name, and calls Save once at the end. Timer1 keeps the Export, Edit
''' and Import buttons enabled according to which files exist, and is stopped while those operations
''' run. Errors during export or import are appended to a log file on the desktop by
''' SettingErrorLog, and the form's bounds are stored in settings keyed by the form's name.
''' </summary>
Public Class FormSetting

    ''' <summary>
    ''' Prefix for the CallModule strings that each handler builds and passes to SettingErrorLog, so
    ''' log entries show the form and method where the error came from.
    ''' </summary>
    Dim ThisFormName As String = Me.Name
    Dim SettingErrorFlag As Boolean = False
    ''' <summary>
    ''' Numbers the log entries of this form instance; the value 1 also makes SettingErrorLog write
    ''' the caption header before the first entry.
    ''' </summary>
    Dim ErrorLogCount As Integer = 0
    ''' <summary>
    ''' Once True, later import errors are still logged but no longer show the extra "continue with
    ''' desktop output" prompt.
    ''' </summary>
    Dim ErrorLogOutFlag As Boolean = False
    ''' <summary>
    ''' Export reads this file line by line and finds setting names only in lines that match its
    ''' exact indentation.
    ''' </summary>
    Dim SettingPathFileName As String = ExecutePathName & "\" & ExecuteBaseName & ".exe.config"
    ''' <summary>
    ''' Export writes the same content to this file and to InportPathFileName; Import reads only
    ''' InportPathFileName.
    ''' </summary>
    Dim ExportPathFileName As String = ExecutePathName & "\" & ExecuteBaseName & ".Setting.Export.csv"
    Dim ExcelPathFileName As String = ExecutePathName & "\" & ExecuteBaseName & ".Setting.Excel.xls"
    Dim InportPathFileName As String = ExecutePathName & "\" & ExecuteBaseName & ".Setting.Inport.csv"
    Dim UserConfigFilePath As String = ""
    ''' <summary>
    ''' Evaluated once when the form is built, so a spreadsheet file that appears later is not seen
    ''' until a new instance of the form is created.
    ''' </summary>
    Dim ExcelFileExistFlag As Boolean = System.IO.File.Exists(ExcelPathFileName)
    Dim ErrorLogPathName As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
    ''' <summary>
    ''' Stays empty until the first SettingErrorLog call fixes the name, so all entries of one form
    ''' instance go into one file.
    ''' </summary>
    Dim ErrorLogFileName As String = ""
    ''' <summary>
    ''' Binds the grid to the settings and moves focus to the Return button; it is called at the end
    ''' of FormSetting_Load and does nothing else.
    ''' </summary>
    Sub FormSettingLoad(ByVal CallModule As String)

        '------------------------------------------------------------------------------------------------------------------------------------
        '   PurpObj 表示をするためのオブジェクトの設定
        '------------------------------------------------------------------------------------------------------------------------------------
        Dim ThisMethodeName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        ' The grid edits the in-memory settings object directly, so changes are live in
        ' My.Settings at once but reach disk only through Save.
        PropertyGrid.SelectedObject = My.Settings         '    アプリケーション構成設定を持つオブジェクトの選択

        ButtonReturn.Select()
        Exit Sub

    End Sub
    Private Sub FormSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        ' DialogTitle is put in front of the caption set in the designer.
        Text = DialogTitle & Text                     '    表示されるキャプションにタイトルをセット

        ' Bounds come from settings named after the form, such as "FormSetting_Left". Each of
        ' these keys must exist as a setting, and FormSetting_ResizeEnd writes the same keys.
        Me.Left = My.Settings.Item(Me.Name & "_Left")           '    Form left position
        Me.Top = My.Settings.Item(Me.Name & "_Top")           '    Form top position
        Me.Width = My.Settings.Item(Me.Name & "_Width")         '    Form with size
        Me.Height = My.Settings.Item(Me.Name & "_Height")       '    Form height size
        '    初期画面指定の幅、高さ、位置からの拡大を認めるならば、全画面の大きさをMaxのサイズとして設定
        Me.MaximizeBox = My.Settings.Item(Me.Name & "_MaximizeBox") '    拡大ボタン使用の有無

        ' The maximum size is set to the primary screen's bounds, taken from a bitmap of that
        ' size; on a 1920x1080 screen the form can grow to at most 1920x1080.
        If Me.MaximizeBox Then                        '    拡大を許可
            Dim bmp As New Bitmap(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
            Me.MaximumSize = bmp.Size                     '    画面の最大サイズ設定
            bmp.Dispose()
        End If

        ' A form at or left of WindowLimitX, or at or above the top edge, offers a reset to
        ' 300,300; DefaultButton2 makes Enter keep the stored position.
        If Me.Left <= WindowLimitX Or Me.Top <= 0 Then
            DialogMessage = "フォームの表示位置は次のとおりです。" _
            & vbCrLf & vbCrLf & "    FoemSetting.Left,Top = " & Me.Left & "," & Me.Top _
            & vbCrLf & vbCrLf & "     はい(Y)" & vbTab & " 300,300 にします。" _
            & vbCrLf & "  いいえ(N)" & vbTab & " このまま続行します。"
            DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.YesNo + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2, DialogTitle)

            If DialogAnswer = vbYes Then
                Me.Left = 300
                Me.Top = 300
            End If
        End If

        Dim objConfig As System.Configuration.Configuration                  '    この部分を追加
        ' PerUserRoamingAndLocal gives the local per-user config file where saved user settings
        ' are kept; its path feeds the path, folder and viewer buttons.
        objConfig = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.PerUserRoamingAndLocal)
        UserConfigFilePath = objConfig.FilePath                                             '    この部分を追加

        If Not System.IO.File.Exists(SettingPathFileName) Then
            If System.IO.File.Exists(ExecutePathName & "\" & ExecuteBaseName & ".exe.config") Then
                SettingPathFileName = ExecutePathName & "\" & ExecuteBaseName & ".exe.config"
            End If
        End If

        ' With the spreadsheet available, Edit depends on the export CSV; otherwise it depends on
        ' the import CSV. Timer1_Tick later recomputes Edit from the import CSV alone.
        If ExcelInstallFlag And ExcelFileExistFlag Then
            ButtonEdit.Enabled = System.IO.File.Exists(ExportPathFileName)
        Else
            ButtonEdit.Enabled = System.IO.File.Exists(InportPathFileName)
        End If

        ' The timer starts before FormSettingLoad, so button states follow the files on disk from
        ' the first tick.
        Timer1.Enabled = True
        FormSettingLoad(CallModule)
        Exit Sub

    End Sub
    Private Sub PropertyGrid_PropertyValueChanged(s As Object, e As PropertyValueChangedEventArgs) Handles PropertyGrid.PropertyValueChanged
        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name


        ' Only the first change after a save or load lights up Save, takes focus and makes it the
        ' Enter key target; later changes leave it as it is.
        If Not ButtonSave.Enabled Then
            ButtonSave.Enabled = True
            ButtonSave.BackColor = System.Drawing.Color.Aquamarine
            ButtonSave.Select()
            Me.AcceptButton = ButtonSave
        End If
        Exit Sub

    End Sub
    Private Sub ButtonSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        Cursor.Current = Cursors.WaitCursor                           '    待機状態のカーソルを表示する

        ButtonReturn.BackColor = Color.FromKnownColor(KnownColor.Control)

        ' Save writes every in-memory setting, then Reload reads the stored values back so the
        ' grid shows what is now on disk.
        My.Settings.Save()
        My.Settings.Reload()
        Me.Refresh()

        Cursor.Current = Cursors.Default
        ButtonSave.BackColor = Color.FromKnownColor(KnownColor.Control)
        ButtonSave.Enabled = False

        ' With FormSettingShowFlag set, the button keeps ending the application and is only
        ' coloured red. Otherwise its text becomes "ReStart", which changes what
        ' ButtonReStart_Click does.
        If FormSettingShowFlag Then
            ButtonReStart.ForeColor = Color.White
            ButtonReStart.BackColor = Color.Red
        Else
            ButtonReStart.Text = "ReStart"
            ButtonReStart.ForeColor = Color.Black
            ButtonReStart.BackColor = Color.Yellow
        End If

        ButtonReStart.Select()

    End Sub
    Private Sub ButtonReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonReturn.Click

        Dim ThisMethodeName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        Cursor.Current = Cursors.WaitCursor                           '    待機状態のカーソルを表示する

        ButtonReturn.BackColor = Color.DeepSkyBlue

        ' Reload drops any grid edits that were not saved before the form closes.
        My.Settings.Reload()
        Me.Refresh()

        Me.Close()
        ' FormMain is shown again and its FormMainLoad is called with this method's name as the
        ' caller.
        FormMain.Show()
        Cursor.Current = Cursors.Default
        FormMain.FormMainLoad(ThisMethodeName)
        Exit Sub

    End Sub
    Private Sub ButtonReStart_Click(sender As Object, e As EventArgs) Handles ButtonReStart.Click

        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        ' The text "ReStart" is set only by ButtonSave_Click or ButtonInport_Click, and restarting
        ' lets the saved settings be loaded fresh; otherwise the button closes the form and ends
        ' the process.
        If ButtonReStart.Text = "ReStart" Then
            Application.Restart()
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor                           '    待機状態のカーソルを表示する

        ButtonReStart.BackColor = Color.OrangeRed
        Me.Refresh()
        ' After Close, End stops the process at once without returning to FormMain.
        Me.Close()

        Cursor.Current = Cursors.Default
        End                                               '    終了

    End Sub
    Private Sub FormSetting_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd

        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        ' Only the Normal state is stored, so a maximized or minimized window never overwrites the
        ' saved bounds.
        If Me.WindowState <> FormWindowState.Normal Then Exit Sub

        My.Settings.Item(Me.Name & "_Left") = Me.Left        '    form のサイズと位置を保存する
        My.Settings.Item(Me.Name & "_Top") = Me.Top        '    form のサイズと位置を保存する
        My.Settings.Item(Me.Name & "_Width") = Me.Width        '    form のサイズと位置を保存する
        My.Settings.Item(Me.Name & "_Height") = Me.Height        '    form のサイズと位置を保存する
        ' Save persists all in-memory settings, so grid edits not yet saved are written here as
        ' well.
        My.Settings.Save()
        Exit Sub

    End Sub
    Private Sub ButtonAdmin_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        ' Hide keeps the form and its fields alive, unlike Close in the Return and restart
        ' handlers.
        Me.Hide()                                         '    Form を隠す。

        Exit Sub

    End Sub

    Private Sub ButtonGuide_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        Me.Hide()                                         '    Form を隠す。

        Exit Sub

    End Sub
    Private Sub PictureBoxSizeChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxSizeChange.Click
        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        Exit Sub
    End Sub
    Private Sub ComboBoxFormName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        FormSettingLoad(CallModule)

        Exit Sub

    End Sub
    Private Sub ButtonExport_Click(sender As Object, e As EventArgs) Handles ButtonExport.Click

        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        ' The timer is stopped so it cannot change button states while the files are being
        ' written.
        Timer1.Enabled = False

        Dim RecordData As String
        ' Matches only setting lines indented by exactly twelve spaces; lines with other
        ' indentation are passed over and their settings are not exported.
        Dim FindString As String = "            <setting name="""
        Dim FindLen As Integer = Len(FindString)
        Dim SearchSettingName As String = ""
        ' Length of a value line's indent plus "<value>", that is 16 spaces and 7 characters, 23
        ' in all; the value text starts at position 24.
        Dim ValueStartLen As Integer = Len("                <value>")
        Dim FindValue As String = ""
        Dim BrankValue As String = "                <value />"
        Dim BrankValue2 As String = ""
        Dim ReadCount As Integer = 0
        ' ReadCount counts every line of the config file, SettingCount only the name/value pairs
        ' written.
        Dim SettingCount As Integer = 0
        ' Opening the files is inside the Try, so a CSV locked by its editor takes the error path.
        Try
            Dim inportfile As System.IO.StreamReader = New System.IO.StreamReader(SettingPathFileName, System.Text.Encoding.GetEncoding("UTF-8"))
            Dim exportfile As System.IO.StreamWriter = New System.IO.StreamWriter(ExportPathFileName, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
            Dim inportfile2 As System.IO.StreamWriter = New System.IO.StreamWriter(InportPathFileName, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
            ' Any failure to open or read the files, or an unknown setting name, goes to the
            ' Catch, which logs the error and ends the application.
            While inportfile.Peek() > -1

                RecordData = inportfile.ReadLine
                ReadCount += 1

                ' This check comes before the name check, so the line after a setting line is
                ' taken as its value line and the setting line itself is never read as a value.
                If SearchSettingName <> "" Then
                    If RecordData = BrankValue Then
                        FindValue = ""
                    Else
                        ' The text between "<value>" and the next "<" is taken; appending "<"
                        ' makes sure InStr finds an end even when the line has none.
                        FindValue = Mid(RecordData, ValueStartLen + 1, InStr(ValueStartLen + 1, RecordData & "<", "<") - ValueStartLen - 1)
                    End If

                    ' The exported value is the current My.Settings value for that name, so
                    ' unsaved grid edits are exported as well.
                    FindValue = My.Settings(SearchSettingName)
                    ' A value containing a double quote gets a leading apostrophe, which Import
                    ' removes again.
                    If InStr(FindValue, """") Then
                        FindValue = "'" & FindValue
                    End If
                    ' No quoting is added; Import splits at the first comma only, so commas inside
                    ' the value survive the round trip, but a name must not contain one.
                    exportfile.WriteLine(SearchSettingName & "," & FindValue)
                    inportfile2.WriteLine(SearchSettingName & "," & FindValue)
                    SearchSettingName = ""
                    FindValue = ""
                    SettingCount += 1
                End If

                If Strings.Left(RecordData, FindLen) = FindString Then
                    ' For a line like the 12 spaces plus setting name="Abc" the name starts at
                    ' position 28, the quote after it is found at 31, and 31-27-1 = 3 characters
                    ' give "Abc".
                    SearchSettingName = Mid(RecordData, FindLen + 1, InStr(FindLen + 2, RecordData, """") - FindLen - 1)
                End If

            End While
            inportfile2.Close()
            exportfile.Close()
            inportfile.Close()

        Catch ex As Exception
            DialogMessage = "  Record count = " & ReadCount.ToString _
                & vbCrLf & "     Read data = '" & RecordData & "'" _
                & vbCrLf & "   Source line = 294" _
                & vbCrLf & vbCrLf & "Export でエラーが発生しました。" _
                & vbCrLf & vbCrLf & "    強制終了します。" _
                & vbCrLf & vbCrLf & ex.Message

            ' The error is written to the desktop log before the message box, and End follows, so
            ' nothing after the Try runs when export fails.
            SettingErrorLog(CallModule, DialogMessage)
            DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, DialogTitle)
            End
        End Try

        DialogMessage = "エクスポート が完了しました。" _
            & vbCrLf & vbCrLf & "    レコード数     " & Format(ReadCount, "##,##0") _
            & vbCrLf & "       設定数     " & Format(SettingCount, "##,##0") _
            & vbCrLf & vbCrLf
        ' Edit is turned off first and then turned on again only if the files it needs are present
        ' after the export.
        ButtonEdit.Enabled = False

        If ExcelInstallFlag And ExcelFileExistFlag Then
            DialogMessage = DialogMessage & "編集をしますか？'Excel 有り"
            ' Timer1 is still stopped here, so this state stays until the timer is turned on again
            ' below.
            ButtonEdit.Enabled = System.IO.File.Exists(ExportPathFileName) Or System.IO.File.Exists(InportPathFileName)
        Else
            DialogMessage = DialogMessage & "編集をしますか？'Excel 無し"
            ButtonEdit.Enabled = System.IO.File.Exists(InportPathFileName)
        End If

        DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.YesNo + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2, DialogTitle)
        If DialogAnswer = vbYes Then
            ' PerformClick runs ButtonEdit_Click only while Edit is enabled, so Yes does nothing
            ' if the needed files are missing.
            ButtonEdit.PerformClick()
        End If

        Timer1.Enabled = True
        ButtonReturn.Select()
        Exit Sub

    End Sub
    Private Sub ButtonEdit_Click(sender As Object, e As EventArgs) Handles ButtonEdit.Click

        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        ' Process.Start opens the export CSV with the program the system links to .csv; the
        ' one-second pause blocks this form before the second file is opened.
        System.Diagnostics.Process.Start(ExportPathFileName)
        System.Threading.Thread.Sleep(1000)
        Timer1.Enabled = False

        ' The same spreadsheet condition as in the load handler decides whether the spreadsheet
        ' file or the import CSV is opened next.
        If ExcelInstallFlag And ExcelFileExistFlag Then
            System.Diagnostics.Process.Start(ExcelPathFileName)
        Else
            System.Diagnostics.Process.Start(InportPathFileName)
        End If

        Timer1.Enabled = True
        ButtonReturn.Select()
        Exit Sub

    End Sub
    Private Sub ButtonInport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonInport.Click

        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        Cursor.Current = Cursors.WaitCursor
        Timer1.Enabled = False

        ' The label shows progress and the current record while the loop runs, and is hidden again
        ' when it ends.
        LabelInportData.Visible = True
        LabelInportData.Text = "InportData"

        Dim RecordData As String
        Dim FindString As String = ""
        Dim FindValue As String
        Dim ReadCount As Integer = 0
        Dim SettingCount As Integer = 0
        ' The reader is opened outside any Try, so a missing or locked import CSV raises an error
        ' that this handler does not catch.
        Dim inportfile As System.IO.StreamReader = New System.IO.StreamReader(InportPathFileName, System.Text.Encoding.GetEncoding("Shift-JIS"))

        ' CheckFlag keeps the per-record preview dialog on until the user answers No; CheckAnswer
        ' records whether the latest Integer or Single parse failed.
        Dim CheckFlag As Boolean = True
        Dim CheckAnswer As Boolean = False

        Dim SettingDataType As String = ""
        ButtonInport.BackColor = Color.Pink
        Me.Refresh()

        While inportfile.Peek() > -1

            RecordData = inportfile.ReadLine

            ReadCount += 1
            LabelInportData.Text = "InportCount = " & ReadCount.ToString

            ' A line without a comma is logged; FindString becomes the whole line and FindValue is
            ' empty, so the empty-value case below then tries to clear a setting named after the
            ' whole line.
            If InStr(RecordData, ",") = 0 Then
                FindString = RecordData
                FindValue = ""
                DialogMessage = "  Record count = " & ReadCount.ToString _
                    & vbCrLf & "     Read data = '" & RecordData & "'" _
                    & vbCrLf & "   Source line = 402" _
                    & vbCrLf & vbCrLf & "エラーが発生しました。" _
                    & vbCrLf & vbCrLf & "    データに , (カンマ) がありません。 "

                SettingErrorLog(CallModule, DialogMessage)
                If ErrorLogOutFlag = False Then
                    DialogMessage = DialogMessage & vbCrLf & vbCrLf _
                        & "デスクトップにエラー内容を出力して処理を継続します。"
                    DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, DialogTitle)

                    If DialogAnswer = vbCancel Then End
                    ErrorLogOutFlag = True
                End If

            Else
                FindString = Strings.Left(RecordData, InStr(RecordData, ",") - 1)
                ' The value is everything after the first comma; for "A,x,y" the comma is at 2,
                ' the length is 5, and Right takes the 3 characters "x,y".
                FindValue = Strings.Right(RecordData, Len(RecordData) - InStr(RecordData, ","))
                ' Drops the apostrophe that Export puts before a value containing a double quote.
                If Strings.Left(FindValue, 1) = "'" And InStr(FindValue, """") > 0 Then FindValue = Mid(FindValue, 2)
            End If

            LabelInportData.Text = "InportData " & ReadCount.ToString & " '" & RecordData & "'"

            ' The type name is reset for each record; it appears only in messages and decides
            ' which branch parses the value.
            SettingDataType = ""
            ' UCase makes the match case-insensitive, so "true", "True" and "TRUE" all set the
            ' Boolean True.
            Select Case UCase(FindValue)
            Case ""
                SettingDataType = "Unspecified"
                Try
                    ' Assigning an empty string fails for a setting whose type cannot take one, or
                    ' for a name that does not exist, and that failure is caught here.
                    My.Settings(FindString) = ""
                Catch ex As Exception
                    DialogMessage = "  Record count = " & ReadCount.ToString _
                        & vbCrLf & "     Read data = '" & RecordData & "'" _
                        & vbCrLf & "   Source line = 442" _
                        & vbCrLf & vbCrLf & "設定名 = '" & FindString & "'" _
                        & vbCrLf & "変数型 = '" & SettingDataType & "'" _
                        & vbCrLf & "設定値 = '" & FindValue & "'" _
                        & vbCrLf & vbCrLf & "エラーが発生しました。" _
                    & vbCrLf & vbCrLf & "    設定値が 空文字列 です。" _
                        & vbCrLf & vbCrLf & ex.Message
                    SettingErrorLog(CallModule, DialogMessage)

                    If ErrorLogOutFlag = False Then
                        DialogMessage = DialogMessage & vbCrLf & vbCrLf _
                            & "デスクトップにエラー内容を出力して処理を継続します。"
                        DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, DialogTitle)
                        If DialogAnswer = vbCancel Then End
                        ErrorLogOutFlag = True
                    End If
                End Try

            Case "TRUE"
                SettingDataType = "Boolean"
                Try
                    My.Settings(FindString) = True
                Catch ex As Exception
                    DialogMessage = "  Record count = " & ReadCount.ToString _
                        & vbCrLf & "     Read data = '" & RecordData & "'" _
                        & vbCrLf & "   Source line = 475" _
                        & vbCrLf & vbCrLf & "設定名 = '" & FindString & "'" _
                        & vbCrLf & "変数型 = '" & SettingDataType & "'" _
                        & vbCrLf & "設定値 = '" & FindValue & "'" _
                        & vbCrLf & vbCrLf & "エラーが発生しました。" _
                        & vbCrLf & vbCrLf & "    設定値を True に変更するのに失敗しました。" _
                        & vbCrLf & vbCrLf & ex.Message
                    SettingErrorLog(CallModule, DialogMessage)
                    ' In the Boolean and String branches the error box appears for every failure,
                    ' while the extra "continue" box appears only until ErrorLogOutFlag is set.
                    DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, DialogTitle)
                    If DialogAnswer = vbCancel Then End

                    If ErrorLogOutFlag = False Then
                        DialogMessage = DialogMessage & vbCrLf & vbCrLf _
                            & "デスクトップにエラー内容を出力して処理を継続します。"
                        DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, DialogTitle)
                        If DialogAnswer = vbCancel Then End
                        ErrorLogOutFlag = True
                    End If
                End Try

            Case "FALSE"
                SettingDataType = "Boolean"
                Try
                    My.Settings(FindString) = False
                Catch ex As Exception
                    DialogMessage = "  Record count = " & ReadCount.ToString _
                        & vbCrLf & "     Read data = '" & RecordData & "'" _
                        & vbCrLf & "   Source line = 507" _
                        & vbCrLf & vbCrLf & "設定名 = '" & FindString & "'" _
                        & vbCrLf & "変数型 = '" & SettingDataType & "'" _
                        & vbCrLf & "設定値 = '" & FindValue & "'" _
                        & vbCrLf & vbCrLf & "エラーが発生しました。" _
                        & vbCrLf & vbCrLf & "    設定値を False に変更するのに失敗しました。" _
                        & vbCrLf & vbCrLf & ex.Message
                    SettingErrorLog(CallModule, DialogMessage)
                    DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, DialogTitle)
                    If DialogAnswer = vbCancel Then End
                    If ErrorLogOutFlag = False Then
                        DialogMessage = DialogMessage & vbCrLf & vbCrLf _
                            & "デスクトップにエラー内容を出力して処理を継続します。"
                        DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, DialogTitle)
                        If DialogAnswer = vbCancel Then End
                        ErrorLogOutFlag = True
                    End If
                End Try

            Case Else

                ' The type comes from the characters: "12" gives Integer; "-1.5" gives Integer at
                ' 1, Single at the dot, and stays Single; "1a" gives String at a and stops; "+"
                ' leaves it empty.
                For Cnt = 1 To Len(FindValue)

                    Select Case Mid(FindValue, Cnt, 1)
                    Case "+", "-"
                    Case "0" To "9"
                        If SettingDataType <> "Single" Then
                            SettingDataType = "Integer"
                        End If
                    Case "."
                        SettingDataType = "Single"
                    Case Else
                        SettingDataType = "String"
                        Exit For
                    End Select
                Next

                ' An empty type, from values made only of + and - signs, falls to Case Else and is
                ' assigned as a string.
                Select Case SettingDataType
                Case "String"           '      文字列性の設定

                    Try
                        My.Settings(FindString) = FindValue
                    Catch ex As Exception
                        DialogMessage = "  Record count = " & ReadCount.ToString _
                            & vbCrLf & "     Read data = '" & RecordData & "'" _
                            & vbCrLf & "   Source line = 562" _
                            & vbCrLf & vbCrLf & "設定名 = '" & FindString & "'" _
                            & vbCrLf & "変数型 = '" & SettingDataType & "'" _
                            & vbCrLf & "設定値 = '" & FindValue & "'" _
                            & vbCrLf & vbCrLf & "エラーが発生しました。" _
                            & vbCrLf & vbCrLf & "    設定名 " & FindString & " が未定義です。" _
                            & vbCrLf & vbCrLf & ex.Message
                        SettingErrorLog(CallModule, DialogMessage)
                        DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, DialogTitle)
                        If DialogAnswer = vbCancel Then End
                        If ErrorLogOutFlag = False Then
                            DialogMessage = DialogMessage & vbCrLf & vbCrLf _
                                & "デスクトップにエラー内容を出力して処理を継続します。"
                            DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, DialogTitle)
                            If DialogAnswer = vbCancel Then End
                            ErrorLogOutFlag = True
                        End If
                    End Try

                Case "Integer"

                    Dim tempInteger As Integer
                    CheckAnswer = False
                    Try
                        ' If Integer.Parse fails, for example "1+2" or a number beyond Integer
                        ' range, CheckAnswer makes the same value be tried again as a string.
                        tempInteger = Integer.Parse(FindValue)
                        My.Settings(FindString) = tempInteger
                    Catch ex As Exception
                        CheckAnswer = True
                    End Try

                    If CheckAnswer = True Then
                        Try
                            My.Settings(FindString) = FindValue
                        Catch ex As Exception
                            DialogMessage = "  Record count = " & ReadCount.ToString _
                                & vbCrLf & "     Read data = '" & RecordData & "'" _
                                & vbCrLf & "   Source line = 608" _
                                & vbCrLf & vbCrLf & "設定名 = '" & FindString & "'" _
                                & vbCrLf & "変数型 = '" & SettingDataType & "'" _
                                & vbCrLf & "設定値 = '" & tempInteger.ToString & "' , '" & FindValue & "'" _
                                & vbCrLf & vbCrLf & "Integer としての設定に失敗しました。" _
                                & vbCrLf & vbCrLf & "String  としての設定も失敗しました。" _
                                & vbCrLf & vbCrLf & ex.Message
                            SettingErrorLog(CallModule, DialogMessage)
                            If ErrorLogOutFlag = False Then
                                DialogMessage = DialogMessage & vbCrLf & vbCrLf _
                                    & "デスクトップにエラー内容を出力して処理を継続します。"
                                DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, DialogTitle)
                                If DialogAnswer = vbCancel Then End
                                ErrorLogOutFlag = True
                            End If
                        End Try
                    End If

                Case "Single"
                    Dim tempSingle As Single
                    CheckAnswer = False
                    Try
                        ' Text like "1.2.3" is typed Single but fails Single.Parse, and then is
                        ' assigned as a string like any other text.
                        tempSingle = Single.Parse(FindValue)
                        My.Settings(FindString) = tempSingle
                    Catch ex As Exception
                        CheckAnswer = True
                    End Try

                    If CheckAnswer = True Then
                        Try
                            My.Settings(FindString) = FindValue
                        Catch ex As Exception
                            DialogMessage = "  Record count = " & ReadCount.ToString _
                                & vbCrLf & "     Read data = '" & RecordData & "'" _
                                & vbCrLf & "   Source line = 654" _
                                & vbCrLf & vbCrLf & "設定名 = '" & FindString & "'" _
                                & vbCrLf & "変数型 = '" & SettingDataType & "'" _
                                & vbCrLf & "設定値 = '" & tempSingle.ToString & "' , '" & FindValue & "'" _
                                & vbCrLf & vbCrLf & "Single としての設定に失敗しました。" _
                                & vbCrLf & vbCrLf & "String  としての設定も失敗しました。" _
                                & vbCrLf & vbCrLf & ex.Message
                            SettingErrorLog(CallModule, DialogMessage)
                            If ErrorLogOutFlag = False Then
                                DialogMessage = DialogMessage & vbCrLf & vbCrLf _
                                    & "デスクトップにエラー内容を出力して処理を継続します。"
                                DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, DialogTitle)
                                If DialogAnswer = vbCancel Then End
                                ErrorLogOutFlag = True
                            End If
                        End Try
                    End If

                Case Else
                    Try
                        My.Settings(FindString) = FindValue
                    Catch ex As Exception
                        DialogMessage = "  Record count = " & ReadCount.ToString _
                            & vbCrLf & "     Read data = '" & RecordData & "'" _
                            & vbCrLf & "   Source line = 687" _
                            & vbCrLf & vbCrLf & "設定名 = '" & FindString & "'" _
                            & vbCrLf & "変数型 = '" & SettingDataType & "'" _
                            & vbCrLf & "設定値 = '" & FindValue & "'" _
                            & vbCrLf & vbCrLf & "エラーが発生しました。" _
                            & vbCrLf & vbCrLf & "    原因は不明です。" _
                            & vbCrLf & vbCrLf & ex.Message
                        DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, DialogTitle)
                        SettingErrorLog(CallModule, DialogMessage)
                        If DialogAnswer = vbCancel Then End
                        If ErrorLogOutFlag = False Then
                            DialogMessage = DialogMessage & vbCrLf & vbCrLf _
                                & "デスクトップにエラー内容を出力して処理を継続します。"
                            DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, DialogTitle)
                            If DialogAnswer = vbCancel Then End
                            ErrorLogOutFlag = True
                        End If
                    End Try
                End Select

                ' The preview appears only for records that take this Case Else path; empty and
                ' Boolean records are never previewed.
                If CheckFlag = True Then
                    Try
                        DialogMessage = ReadCount.ToString & " '" & RecordData & "'" _
&                 vbCrLf & vbCrLf & "設定名  " & FindString _
&                 vbCrLf & "変数型  " & SettingDataType _
&                 vbCrLf & "設定値  " & My.Settings(FindString) _
&                 vbCrLf _
&                 vbCrLf & "はい            見ながら続ける" _
&                 vbCrLf & "いいえ         見ないで続ける" _
&                 vbCrLf & "キャンセル    終了"

                        DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, DialogTitle)
                    Catch ex As Exception
                        DialogMessage = "  Record count = " & ReadCount.ToString _
&                     vbCrLf & "     Read data = '" & RecordData & "'" _
&                     vbCrLf & "   Source line = 730" _
&                     vbCrLf & vbCrLf & "設定名 = '" & FindString & "'" _
&                     vbCrLf & "変数型 = '" & SettingDataType & "'" _
&                     vbCrLf & "設定値 = '" & FindValue & "'" _
&                     vbCrLf & vbCrLf & "エラーが発生しました。" _
&                     vbCrLf & vbCrLf & "    原因は不明です。" _
&                     vbCrLf & vbCrLf & "        無視して処理を継続します。" _
&                     vbCrLf & vbCrLf & ex.Message
                        SettingErrorLog(CallModule, DialogMessage)

                        DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, DialogTitle)
                        If DialogAnswer = vbCancel Then End
                    End Try
                End If
                ' DialogAnswer still holds the last box shown, so Yes keeps previewing, No turns
                ' previews off for the rest of the file, and Cancel ends the process.
                Select Case DialogAnswer
                Case vbCancel
                    End
                Case vbNo
                    CheckFlag = False
                Case vbYes
                End Select

            End Select

            ' Each record counts as a setting, including lines without a comma and failed
            ' assignments.
            SettingCount += 1

            ' The button color changes every 100 records: pink at 100, normal at 200, pink at 300,
            ' and so on, as a sign of progress.
            If SettingCount Mod 200 = 0 Then
                ButtonInport.BackColor = Color.FromKnownColor(KnownColor.Control)
                Me.Refresh()
            ElseIf SettingCount Mod 100 = 0 Then
                ButtonInport.BackColor = Color.Pink
                Me.Refresh()
            End If

        End While
        ' The closing marker is written only when the last Integer or Single record that was
        ' parsed had failed.
        If CheckAnswer = True Then
            SettingErrorLog(CallModule, "****** End Of ErrorLogt ********************************")
        End If


        LabelInportData.Visible = False
        ButtonInport.BackColor = Color.HotPink
        Me.Refresh()

        ' One Save after the loop persists every assignment from this import; ending the process
        ' from a dialog earlier ends it before this point is reached.
        My.Settings.Save()

        inportfile.Close()
        PropertyGrid.Refresh()

        DialogMessage = "インポート が完了しました。" _
            & vbCrLf & vbCrLf & "    設定項目数  " & Format(SettingCount, "##,##0")
        DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, DialogTitle)
        ButtonInport.BackColor = Color.FromKnownColor(KnownColor.Control)
        ButtonReturn.BackColor = Color.FromKnownColor(KnownColor.Control)
        ' The text "ReStart" switches ButtonReStart_Click to Application.Restart so the imported
        ' values are loaded afresh.
        ButtonReStart.Text = "ReStart"
        ButtonReStart.BackColor = Color.Yellow
        Me.Refresh()

        Cursor.Current = Cursors.Default

        Timer1.Enabled = True
        ButtonReStart.Select()


        Exit Sub


    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        ' Each tick turns Export on only while the config file exists, and Edit and Import only
        ' while the import CSV exists.
        ButtonExport.Enabled = System.IO.File.Exists(SettingPathFileName)
        ButtonEdit.Enabled = System.IO.File.Exists(InportPathFileName)
        ButtonInport.Enabled = System.IO.File.Exists(InportPathFileName)

        Exit Sub

    End Sub
    Private Sub ButtonConfigFilePath_Click(sender As Object, e As EventArgs) Handles ButtonUserConfigFilePath.Click
        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        MsgBox(FuncFolderResolution(CallModule, UserConfigFilePath, "", 3, 2), MsgBoxStyle.OkOnly, "  User.Config.FilePath")
        ButtonReturn.Select()

        Exit Sub

    End Sub

    Private Sub ButtonFolder_Click(sender As Object, e As EventArgs) Handles ButtonFolder.Click

        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        ' The "/select," argument opens a folder window with the user config file selected.
        System.Diagnostics.Process.Start("EXPLORER.EXE", "/select," & UserConfigFilePath)
        ButtonReturn.Select()
        Exit Sub

    End Sub
    Private Sub ButtonViewer_Click(sender As Object, e As EventArgs) Handles ButtonViewer.Click

        Dim CallModule As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name

        ' Opens the user config file in a text editor started by its file name.
        System.Diagnostics.Process.Start("NotePad.EXE", UserConfigFilePath)
        ButtonReturn.Select()
        Exit Sub

    End Sub
    ''' <summary>
    ''' Appends one entry per call and sets SettingErrorFlag; the file is opened and closed on every
    ''' call, so every entry is on disk at once.
    ''' </summary>
    Private Sub SettingErrorLog(ByVal CallModule As String, ByVal ErrorMessage As String)

        Dim CallMethod As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod.Name
        SettingErrorFlag = True
        ErrorLogCount += 1

        If ErrorLogFileName = "" Then
            ' The weekday uses the en-US culture so the file name gets an English short weekday
            ' name whatever the system culture is.
            Dim ThisDyaOfWeek As String = Now.ToString("ddd", System.Globalization.CultureInfo.CreateSpecificCulture("en-US"))

            ' The name is built from ProgramTitle, the date as yyyy_MM_dd, the weekday, the time
            ' as HH_mm_ss and a fixed suffix, without colons, which a file name cannot hold.
            ErrorLogFileName = ProgramTitle & " " _
                                            & Format(Now, "yyyy_MM_dd") & "  " _
                                            & ThisDyaOfWeek _
                                            & "  " _
                                            & DateTime.Now.ToString("HH_mm_ss") _
                                            & " SettingErrorLog.txt"
        End If

        ' The True argument opens in append mode, so entries are added to the end of one log file
        ' rather than replacing it.
        Dim ErrorLogStreamWriter As System.IO.StreamWriter = New System.IO.StreamWriter(ErrorLogPathName & "\" & ErrorLogFileName, True, System.Text.Encoding.GetEncoding("Shift_JIS"))

        ' Only the first entry gets the form caption as a header line, followed by a blank line.
        If ErrorLogCount = 1 Then
            ErrorLogStreamWriter.Write(Me.Text & vbCrLf)
            ErrorLogStreamWriter.Write(vbCrLf)
        End If

        ErrorLogStreamWriter.Write(Format(Now, "yyyy/MM/dd") & "  " _
                                   & Format(Now, "HH:mm:ss.fff") & vbCrLf)
        ErrorLogStreamWriter.Write("----------------------------------------------------------------" & vbCrLf)
        ErrorLogStreamWriter.Write("    ErrorCount = " & ErrorLogCount.ToString & vbCrLf)
        ErrorLogStreamWriter.Write(ErrorMessage & vbCrLf)
        ErrorLogStreamWriter.Write("----------------------------------------------------------------" & vbCrLf)
        ErrorLogStreamWriter.Write(vbCrLf)
        ErrorLogStreamWriter.Close()

    End Sub
End Class
