' Performs one logging action at startup and then either waits with the window open or exits. The
' load handler calls Initialize, resolves drive-style command-line arguments and refuses to run a
' second copy. It then restores and corrects the saved window position, sets the ready flag,
' validates through GamenKoushin and fires ButtonOutput. GamenKoushin checks the shared
' LoggingPathName and LoggingAction, which the two text boxes update, and exits through
' ButtonClose on any failure. ButtonClose and the Closing handler both stop the process with End,
' so code after a ButtonClose.PerformClick never runs; FormMainShowFlag chooses between message
' boxes and log-only handling.
Imports System.ComponentModel


Public Class FormMain
    ' --------------------------------------------------------------
    '      変数と定数の定義。
    ' --------------------------------------------------------------
    '      自分のフォーム名の保存場所。
    Private ThisFormName As String = ""
    ''' <summary>
    ''' Gates GamenKoushin: while False it only logs and returns, so text-change events that fire
    ''' before Load finishes cannot close the program.
    ''' </summary>
    Public FormMainReadyFLag As Boolean = False   ' 初期化は完了しているか？

    ' フォーム ロード の時。
    Private Sub FormMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' 自分のフォーム名を設定する。
        ThisFormName = Me.Name

        ' 自分のフォーム，プロシジャー名を設定する。
        Dim ThisMethodName As String = ThisFormName + "." + System.Reflection.MethodBase.GetCurrentMethod.Name

        ' Called before anything below reads ProgramName, ProgramVersion,
        ' CommandLineArgumentArray, ParameterCountMax or FormMainShowFlag.
        Call Initialize(ThisMethodName)

        Call ModuleLogOutPseudo.LogOut(ThisMethodName, "ModuleName = " + ThisMethodName)
        Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             ProgramName    = " + ProgramName)
        Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             ProgramVersion = " + ProgramVersion)

        For ParameterCount = 0 To ParameterCountMax
            ' Padding with three spaces gives Mid enough characters for empty or one-character
            ' arguments; an argument such as C:\work has ":\" at positions 2 and 3 and is replaced
            ' by FuncFolderResolution's result, while anything without a drive letter is kept as
            ' given.
            If Mid(CommandLineArgumentArray(ParameterCount) & "   ", 2, 2) = ":\" Then
                CommandLineArgumentArray(ParameterCount) = FuncFolderResolution(ThisMethodName, CommandLineArgumentArray(ParameterCount), "", 47, 2)
            End If
            If CommandLineArgumentArray(ParameterCount) <> "" Then
                ' Empty slots are skipped; the index is padded to two characters so entries line
                ' up, e.g. index 3 logs as "Parameter3 = '...'".
                Call ModuleLogOutPseudo.LogOut(ThisMethodName, "Parameter" & Strings.Left(ParameterCount.ToString & "  ", 2) & "= '" & CommandLineArgumentArray(ParameterCount) & "'")
            End If
        Next
        Call ModuleLogOutPseudo.LogOut(ThisMethodName, "ModuleName = " + ThisMethodName + "  Start of actual processing.")

        ' More than one process with this process name means another copy is already running; both
        ' branches leave through ButtonClose, whose End stops the process, so nothing after this
        ' block runs in that case.
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            ' Application.StartupPath & "\" & Process.GetCurrentProcess.ProcessName & ".exe  が すでに起動されている。
            If FormMainShowFlag = True Then
                DialogMessage = "既に起動されてます。" & vbNewLine & vbNewLine _
                     & "    多重起動はできません。"
                Call LogErrorOut(ThisMethodName, "ModuleName = " + ThisMethodName)
                Call LogErrorOut(ThisMethodName, "             " + DialogMessage)
                Call LogErrorOut(ThisMethodName, "             Line number = 55 , " & FuncCurrentLineNumberGet(55))
                ' The message box is only shown when the form is meant to be visible; otherwise
                ' the refusal goes to the error log alone.
                DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Exclamation, DialogTitle)
                Call LogErrorOut(ThisMethodName, "             ButtonClose.PerformClick()")
                ButtonClose.PerformClick()   ' このフォームの ButtonClose_Click(sender, e)
            Else
                DialogMessage = "既に起動されてます。" _
                     & "    多重起動はできません。"
                Call LogErrorOut(ThisMethodName, "ModuleName = " + ThisMethodName)
                Call LogErrorOut(ThisMethodName, "             " + DialogMessage)
                Call LogErrorOut(ThisMethodName, "             Line number = 65 , " & FuncCurrentLineNumberGet(65))
                Call LogErrorOut(ThisMethodName, "             ButtonClose.PerformClick()")
                ButtonClose.PerformClick()   ' このフォームの ButtonClose_Click(sender, e)
            End If
        End If
        ' フォーム  Dialog  に   タイトルタグを設定する。 
        Me.Text = DialogTitle

        ' フォームの表示位置
        Me.Left = My.Settings(Me.Name + "_Left")
        Me.Top = My.Settings(Me.Name + "_Top")
        Me.Width = My.Settings(Me.Name + "_Width")
        Me.Height = My.Settings(Me.Name + "_Height")

        '     マルチ モニタ デバイスの数
        ' 最初に、 マルチ モニタの数  と、  各モニタの位置  を調べる。

        DialogMessage = ""
        Dim screens() As Screen = System.Windows.Forms.Screen.AllScreens
        Dim scr As Screen
        For Each scr In screens
            DialogMessage = DialogMessage _
                    & "デバイス名  :  " & scr.DeviceName & vbNewLine _
                    & "        X , Y  :  " & scr.Bounds.X & " , " & scr.Bounds.Y & vbNewLine _
                    & " 高さ x 幅  :  " & scr.Bounds.Height & " x " & scr.Bounds.Width & vbNewLine & vbNewLine
            ' Keeps the smallest left edge seen, so with monitors at X = -1920 and 0 it ends at
            ' -1920 if it started at or above that value.
            If scr.Bounds.X < WindowLimitX Then
                WindowLimitX = scr.Bounds.X
            End If
            ' メインモニタは　０、０  から始まる。
            If WindowMainWidth = -1 Then
                WindowMainWidth = scr.Bounds.Width
            End If
        Next
        ' フォームの左上隅が表示範囲外の場合、300,300 に移動する。
        DialogMessage = DialogMessage _
                & "    x Limit  :  " & WindowLimitX
        ' A left edge at or beyond the leftmost screen edge, or a top at or above 0, counts as out
        ' of range; with WindowLimitX = 0 a saved Left of 0 already triggers the move. Or
        ' evaluates both tests.
        If Me.Left <= WindowLimitX Or _
                Me.Top <= 0 Then
            If FormMainShowFlag = True Then
                DialogMessage = "フォームの表示位置は次のとおりです。" & vbNewLine & vbNewLine _
                      & "    FoemMain.Left,Top = " & Me.Left & "," & Me.Top & vbNewLine & vbNewLine _
                      & "     はい(Y)" & vbTab & " 300,300 にします。" & vbNewLine _
                      & "  いいえ(N)" & vbTab & " このまま続行します。"
                Call LogErrorOut(ThisMethodName, DialogMessage)
                ' DefaultButton2 makes No the default, so pressing Enter keeps the saved position.
                DialogAnswer = MsgBox(DialogMessage, MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 _
                , DialogTitle)
                If DialogAnswer = vbYes Then
                    Me.Left = 300
                    Me.Top = 300
                End If
            Else
                ' Without a visible window nothing is asked: the form moves to 300,300 and the new
                ' position is also stored in the settings.
                DialogMessage = Space(13) & "フォームの表示位置は次のとおりです。" & vbNewLine _
                     & Space(13) & Space(31) & "    FoemMain.Left,Top = " & Me.Left & "," & Me.Top & vbNewLine _
                     & Space(13) & Space(31) & "        300,300 に変更して継続します。"
                Call ModuleLogOutPseudo.LogOut(ThisMethodName, DialogMessage)
                Me.Left = 300
                Me.Top = 300
                My.Settings(Me.Name + "_Left") = 300
                My.Settings(Me.Name + "_Top") = 300
            End If
        End If


        ' -----------------------------------------------------------------

        FormMainReadyFLag = True
        Call GamenKoushin(ThisMethodName)

        ' Output runs automatically on every start; if validation closed the program, this line is
        ' never reached.
        ButtonOutput.PerformClick()   ' このフォームの ButtonOutput_Click(sender, e)

        ' ----------------------------------------------------------------

    End Sub


    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        ' プログラムを終了する
        Dim ThisMethodName As String = ThisFormName + "." + System.Reflection.MethodBase.GetCurrentMethod.Name

        Call ModuleLogOutPseudo.LogOut(ThisMethodName, "ModuleName = " + ThisMethodName)
        Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             Execute the next instruction 'End'.")
        Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             End")
        End
    End Sub

    Private Sub FormMain_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' プログラムを終了する
        End
    End Sub

    Private Sub FormMain_ResizeEnd(sender As System.Object, e As System.EventArgs) Handles MyBase.ResizeEnd
        ' フォームの表示位置
        If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then
            My.Settings(Me.Name + "_Left") = Me.Left
            My.Settings(Me.Name + "_Top") = Me.Top
            My.Settings(Me.Name + "_Width") = Me.Width
            My.Settings(Me.Name + "_Height") = Me.Height
            ' フォームの位置を保存する
            My.Settings.Save()
        End If
    End Sub

    Private Sub TextBoxPathName_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPathName.TextChanged
        ' ロギング出力するパス名

        Dim ThisMethodName As String = ThisFormName + "." + System.Reflection.MethodBase.GetCurrentMethod.Name
        Call ModuleLogOutPseudo.LogOut(ThisMethodName, "ModuleName = " + ThisMethodName)
        ' Every edit revalidates; once the ready flag is set, an edit that leaves a path that does
        ' not exist closes the program through GamenKoushin.
        LoggingPathName = FuncEnvironmentCharacterChange(ThisMethodName, TextBoxPathName.Text, "")
        Call GamenKoushin(ThisMethodName)
    End Sub

    Private Sub TextBoxAction_TextChanged(sender As Object, e As EventArgs) Handles TextBoxAction.TextChanged
        ' ロギング出力するアクション名
        Dim ThisMethodName As String = ThisFormName + "." + System.Reflection.MethodBase.GetCurrentMethod.Name
        Call ModuleLogOutPseudo.LogOut(ThisMethodName, "ModuleName = " + ThisMethodName)
        ' Clearing this text after load leaves LoggingAction empty, and GamenKoushin then closes
        ' the program.
        LoggingAction = TextBoxAction.Text
        Call GamenKoushin(ThisMethodName)
    End Sub

    Public Sub GamenKoushin(CallModule As String)
        Dim ThisMethodName As String = ThisFormName + "." + System.Reflection.MethodBase.GetCurrentMethod.Name
        Call ModuleLogOutPseudo.LogOut(ThisMethodName, "ModuleName = " + ThisMethodName)
        ' Until Load sets the flag, calls only write the log line above and return.
        If FormMainReadyFLag = True Then

            ' TextBoxPathName.Text                テキストボックスの内容がパスとして正しいか判定する
            If System.IO.Directory.Exists(LoggingPathName) = False Then
                If LoggingPathName = "" Then
                    DialogMessage = "パスが指定されていません。"
                    Call LogErrorOut(ThisMethodName, DialogMessage)
                    Call ModuleLogOutPseudo.LogOut(ThisMethodName, "ModuleName = " + ThisMethodName)
                    Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             Line number = 219 , " & FuncCurrentLineNumberGet(220))
                    Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             ButtonClose.PerformClick()")
                    ButtonClose.PerformClick()   ' このフォームの ButtonClose_Click(sender, e)
                    Return
                End If
                ' A missing directory that has a drive prefix, e.g. C:\nope, reaches the "not
                ' found" message, which includes FuncFolderResolution's result for the path.
                If Mid(LoggingPathName, 2, 2) <> ":\" Then
                    DialogMessage = "パスの指定が不正です。  " & "'" & LoggingPathName & "'"
                    Call LogErrorOut(ThisMethodName, DialogMessage)
                    Call ModuleLogOutPseudo.LogOut(ThisMethodName, "ModuleName = " + ThisMethodName)
                    Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             Line number = 229 , " & FuncCurrentLineNumberGet(230))
                    Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             ButtonClose.PerformClick()")
                    ButtonClose.PerformClick()   ' このフォームの ButtonClose_Click(sender, e)
                End If
                DialogMessage = "パスが見つかりません。" & vbNewLine & vbNewLine _
                & FuncFolderResolution(ThisMethodName, LoggingPathName, "", 0, 2)
                Call LogErrorOut(ThisMethodName, DialogMessage & vbNewLine)
                Call ModuleLogOutPseudo.LogOut(ThisMethodName, "ModuleName = " + ThisMethodName)
                Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             Line number = 239 , " & FuncCurrentLineNumberGet(240))
                Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             ButtonClose.PerformClick()")
                ButtonClose.PerformClick()   ' このフォームの ButtonClose_Click(sender, e)
                Return
            End If

            If LoggingAction = "" Then
                DialogMessage = "出力する  アクション  が未指定です。"
                Call LogErrorOut(ThisMethodName, DialogMessage)

                Call ModuleLogOutPseudo.LogOut(ThisMethodName, "ModuleName = " + ThisMethodName)
                Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             Line number = 251 , " & FuncCurrentLineNumberGet(252))
                Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             ButtonClose.PerformClick()")

                ButtonClose.PerformClick()   ' このフォームの ButtonClose_Click(sender, e)
                Return
            End If

            ' Reached only when both values pass: Output is coloured green and focused as the next
            ' step.
            ButtonClose.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Control)
            ButtonOutput.BackColor = Color.PaleGreen
            ButtonOutput.Select()

        End If
    End Sub


    Private Sub ButtonOutput_Click(sender As Object, e As EventArgs) Handles ButtonOutput.Click

        Dim ThisMethodName As String = ThisFormName + "." + System.Reflection.MethodBase.GetCurrentMethod.Name
        Call ModuleLogOutPseudo.LogOut(ThisMethodName, "ModuleName = " + ThisMethodName)

        ' Writes the log entry with a title built from ProgramName and the current action, passing
        ' the last two arguments empty; the shared LoggingFileName is then shown in
        ' TextBoxFileName.
        Call LoggingOutPseudo(ThisMethodName, "AsProcessTitleGet for " + ProgramName, LoggingAction, "", "")
        Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             Call LoggingOutPseudo( " + ThisMethodName + " , 'AsProcessTitleGet for " + ProgramName + "' , '" + LoggingAction + "' )")

        ' -------------------------
        ' LoggingFileName をテキストボックスに設定する
        ' -------------------------
        TextBoxFileName.Text = LoggingFileName
        ' -------------------------
        ButtonClose.BackColor = Color.SkyBlue
        ButtonClose.Select()
        Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             The process ended normally.")
        ' When the form is not shown, the program ends right after this one output; otherwise the
        ' lines below run.
        If Not FormMainShowFlag Then
            Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             Not FormMainShowFlag")
            Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             Line number = 285 , " & FuncCurrentLineNumberGet(286))
            Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             ButtonClose.PerformClick()")

            ButtonClose.PerformClick()   ' このフォームの ButtonClose_Click(sender, e)
        End If
        Call ModuleLogOutPseudo.LogOut(ThisMethodName, "             FormMain Show and waiting.")
        ButtonOutput.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Control)
        ' Disabling the button allows only one output per run, and Close takes the focus instead.
        ButtonOutput.Text = "Outputted"
        ButtonOutput.Enabled = False

        ButtonClose.BackColor = Color.SkyBlue
        ButtonClose.Select()

    End Sub


End Class
