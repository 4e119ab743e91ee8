' Expands %NAME% environment-variable tokens in a path, one token at a time, rebuilding the string
' after each and rescanning it from the start. On an undefined variable, an empty value or an
' unpaired %, it sends a detailed report to LogErrorOut. It then asks through a Yes/No/Cancel
' MsgBox whether to continue, stop showing such prompts, or end the program, and returns the
' string as it stands. Error texts lay out the path with FuncFolderResolution and use the shared
' DialogMessage, DialogAnswer and DialogTitle fields of ModuleInitialize. The counters and the
' continue flag are module-level, so they carry across every call for the whole run.
Option Explicit On
Option Infer On

Module FunctionEnvironmentCharacterChange
    ''' <summary>
    ''' Counts every call, including ones with an empty or %-free path, and is printed in each error
    ''' report.
    ''' </summary>
    Private CallCount As Integer = 0                                 '呼び出し回数
    ''' <summary>
    ''' Running total of failed expansions across all calls; it is incremented before the report is
    ''' built, so the first failure reads 1.
    ''' </summary>
    Private ErrorCount As Integer = 0                                'エラーコード回数
    Private ExitDoFlag As Boolean = False                            '強制脱出フラグ
    ''' <summary>
    ''' Once the user answers No this stays True for the rest of the run, and every later failure is
    ''' logged without a prompt.
    ''' </summary>
    Private ErrorsContinueFlag As Boolean = False                    'エラー時継続フラグ
    Function FuncEnvironmentCharacterChange(ByVal CallModule As String,
                           ByVal OriginalPathName As String,
                           ByVal OptionMessage As String) As String
        '-------------------------------------------------------------
        Dim FunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name   '関数名取得
        Dim TempPathName As String = OriginalPathName
        Dim DelimiterStartPosition As Integer = 0
        Dim DelimiterEndPosition As Integer = 0
        Dim EnvironmentName As String = ""
        Dim AfterPathName As String = ""

        ' Incremented before the empty check, so even rejected calls are counted.
        CallCount += 1

        ' An empty path comes back empty with no logging or prompt.
        If OriginalPathName = "" = True Then
            Return ""
        End If

        ' A path without any % needs no expansion and comes back unchanged.
        If 0 > OriginalPathName.IndexOf("%") = True Then return OriginalPathName

        ' The test runs against the rebuilt string on each pass, so a % brought in by an expanded
        ' value is itself expanded on a later pass.
        Do While 0 <= TempPathName.IndexOf("%")    'パス名に % がある間繰り返す。
            DelimiterStartPosition = TempPathName.IndexOf("%")                     '置換開始位置
            ' The search starts one past the opening %, so it finds the partner; -1 means there is
            ' none.
            DelimiterEndPosition = TempPathName.IndexOf("%", DelimiterStartPosition + 1)                     '置換終了位置
            ' True only when the whole string is one token, e.g. "%TEMP%" with start 0 and end 5 =
            ' Len 6 - 1; a lone "%" gives end -1 and takes the other branch.
            If DelimiterStartPosition = 0 And DelimiterEndPosition = Len(TempPathName) - 1 Then     '完全オンリーか？
                '---------------------------------------------------------
                Dim OriginalString As String = TempPathName
                EnvironmentName = Environment.ExpandEnvironmentVariables(OriginalString)
                ' The string is replaced before the check, so on failure the caller gets back
                ' whatever ExpandEnvironmentVariables returned.
                TempPathName = EnvironmentName
                ' ExpandEnvironmentVariables leaves an undefined name as written, so an unchanged
                ' string means the variable is missing; an empty value is also treated as failure.
                If OriginalString = EnvironmentName Or EnvironmentName = "" Then     '0文字も異常扱い
                    ErrorCount += 1
                    ' DialogMessage is a shared field reused for both the log text and the prompt,
                    ' so it is cleared before each is built.
                    DialogMessage = ""
                    DialogMessage += vbCrLf + "======================================"
                    DialogMessage += vbCrLf + "    FunctionName = " + FunctionName
                    DialogMessage += vbCrLf + "      LineNumber = 102"
                    DialogMessage += vbCrLf + "      CallModule = " + CallModule
                    DialogMessage += vbCrLf + "OriginalPathName = " + OriginalPathName
                    DialogMessage += vbCrLf + "   OptionMessage = " + OptionMessage
                    DialogMessage += vbCrLf + "       CallCount = " + CallCount.ToString
                    DialogMessage += vbCrLf + "      ErrorCount = " + ErrorCount.ToString
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "環境変数の展開に失敗しました。"
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "項目名  " + OptionMessage
                    ' HeadSpace 7 and TabSpace 2 indent the folders for the log layout; the prompt
                    ' below uses 14 to suit the dialog.
                    DialogMessage += vbCrLf + "設定値  " + FuncFolderResolution(FunctionName, TempPathName, "", 7, 2)
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "パス（フォルダー）が見つかりません。"
                    DialogMessage += vbCrLf + "======================================" + vbCrLf
                    ' The report goes to LogErrorOut before ErrorsContinueFlag is checked, so
                    ' failures are logged even when prompts are off.
                    Call LogErrorOut(FunctionName, DialogMessage)
                    DialogMessage = ""
                    DialogMessage = "環境変数の展開に失敗しました。"
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "項目名  " + OptionMessage
                    DialogMessage += vbCrLf + "設定値  " + FuncFolderResolution(FunctionName, TempPathName, "", 14, 2)
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "パス（フォルダー）が見つかりません。"
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "継続しますか？"
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "    はい : 表示して継続    いいえ : 非表示で継続    キャンセル : 終了"
                    ' With prompts turned off, the prompt text is built but never shown and the
                    ' loop ends at once.
                    If ErrorsContinueFlag = True Then
                        Exit Do
                    End If
                    ' The style combines vbCritical, vbQuestion and vbYesNoCancel; the caption is
                    ' DialogTitle as set in Initialize.
                    DialogAnswer = MsgBox(DialogMessage, vbCritical + vbYesNoCancel + vbQuestion, DialogTitle)
                    Select Case DialogAnswer
                        ' End terminates the program here; nothing after this call runs.
                        Case vbCancel
                            End
                        Case vbNo
                            ' No continues and turns off all later prompts; Yes falls through and
                            ' leaves them on.
                            ErrorsContinueFlag = True
                        Case Else
                    End Select
                    ' Each failure leaves the loop, so at most one error is reported per call and
                    ' any remaining tokens stay unexpanded.
                    Exit Do
                End If
            Else
                ' An opening % with no closing partner cannot form a token, so the report names
                ' the unpaired % instead of a missing folder.
                If DelimiterEndPosition = -1 Then
                    ErrorCount += 1
                    DialogMessage = ""
                    DialogMessage += vbCrLf + "======================================"
                    DialogMessage += vbCrLf + "    FunctionName = " + FunctionName
                    DialogMessage += vbCrLf + "      LineNumber = 175"
                    DialogMessage += vbCrLf + "      CallModule = " + CallModule
                    DialogMessage += vbCrLf + "OriginalPathName = " + OriginalPathName
                    DialogMessage += vbCrLf + "   OptionMessage = " + OptionMessage
                    DialogMessage += vbCrLf + "       CallCount = " + CallCount.ToString
                    DialogMessage += vbCrLf + "      ErrorCount = " + ErrorCount.ToString
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "環境変数の展開に失敗しました。"
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "項目名  " + OptionMessage
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "設定値  " + FuncFolderResolution(FunctionName, TempPathName, "", 7, 2)
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "対になる % が見つかりません。"
                    DialogMessage += vbCrLf + "======================================" + vbCrLf
                    Call LogErrorOut(FunctionName, DialogMessage)
                    DialogMessage = ""
                    DialogMessage = "環境変数の展開に失敗しました。"
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "項目名  " + OptionMessage
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "設定値  " + FuncFolderResolution(FunctionName, TempPathName, "", 14, 2)
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "対になる % が見つかりません。"
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + " 継続しますか？"
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "    はい : 表示して継続    いいえ : 非表示で継続    キャンセル : 終了"
                    If ErrorsContinueFlag = True Then
                        Exit Do
                    End If
                    DialogAnswer = MsgBox(DialogMessage, vbCritical + vbYesNoCancel + vbQuestion, DialogTitle)
                    Select Case DialogAnswer
                        Case vbCancel
                            End
                        Case vbNo
                            ErrorsContinueFlag = True
                    End Select
                    Exit Do
                End If
                ' Mid is 1-based, so start + 1 is the opening %, and the length end - start + 1
                ' takes in both signs: "C:\%USERNAME%\x" gives start 3, end 12, Mid(s, 4, 10) =
                ' "%USERNAME%".
                Dim OriginalString As String = Mid(TempPathName, DelimiterStartPosition + 1, DelimiterEndPosition - DelimiterStartPosition + 1)
                EnvironmentName = Environment.ExpandEnvironmentVariables(OriginalString)
                ' Same failure test as the whole-string case, but TempPathName has not been
                ' changed yet, so the unexpanded text is what is returned.
                If OriginalString = EnvironmentName Or EnvironmentName = "" Then     '0文字も異常扱い
                    ErrorCount += 1
                    DialogMessage = ""
                    DialogMessage += vbCrLf + "======================================"
                    DialogMessage += vbCrLf + "    FunctionName = " + FunctionName
                    DialogMessage += vbCrLf + "      LineNumber = 228"
                    DialogMessage += vbCrLf + "      CallModule = " + CallModule
                    DialogMessage += vbCrLf + "OriginalPathName = " + OriginalPathName
                    DialogMessage += vbCrLf + "   OptionMessage = " + OptionMessage
                    DialogMessage += vbCrLf + "       CallCount = " + CallCount.ToString
                    DialogMessage += vbCrLf + "      ErrorCount = " + ErrorCount.ToString
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "環境変数の展開に失敗しました。"
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "項目名  " + OptionMessage
                    DialogMessage += vbCrLf + "設定値  " + FuncFolderResolution(FunctionName, TempPathName, "", 7, 2)
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "パス（フォルダー）が見つかりません。"
                    DialogMessage += vbCrLf + "======================================" + vbCrLf
                    Call LogErrorOut(FunctionName, DialogMessage)
                    DialogMessage = ""
                    DialogMessage = "環境変数の展開に失敗しました。"
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "項目名  " + OptionMessage
                    DialogMessage += vbCrLf + "設定値  " + FuncFolderResolution(FunctionName, TempPathName, "", 14, 2)
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "パス（フォルダー）が見つかりません。"
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "継続しますか？"
                    DialogMessage += vbCrLf
                    DialogMessage += vbCrLf + "    はい : 表示して継続    いいえ : 非表示で継続    キャンセル : 終了"
                    If ErrorsContinueFlag = True Then
                        Exit Do
                    End If
                    DialogAnswer = MsgBox(DialogMessage, vbCritical + vbYesNoCancel + vbQuestion, DialogTitle)
                    Select Case DialogAnswer
                        Case vbCancel
                            End
                        Case vbNo
                            ErrorsContinueFlag = True
                        Case Else
                    End Select
                    Exit Do
                End If


                ' The token is spliced back in place: text before the opening % and text after the
                ' closing % are kept around the expanded value.
                If DelimiterStartPosition = 0 Then
                    If DelimiterEndPosition = Len(TempPathName) Then
                        TempPathName = EnvironmentName
                    Else
                        ' Len - end - 1 is the number of characters after the closing %, so Right
                        ' takes everything past the token.
                        AfterPathName = Right(TempPathName, Len(TempPathName) - DelimiterEndPosition - 1)
                        TempPathName = EnvironmentName & AfterPathName
                    End If
                Else
                    If DelimiterEndPosition = Len(TempPathName) Then
                        TempPathName = Left(TempPathName, DelimiterStartPosition) & EnvironmentName & AfterPathName
                    Else
                        ' Left with the 0-based start keeps exactly the text before the %; for
                        ' "C:\%USERNAME%\x" that is "C:\", and Right(15 - 12 - 1 = 2) gives "\x".
                        Dim BeforePathName As String = Left(TempPathName, DelimiterStartPosition)
                        AfterPathName = Right(TempPathName, Len(TempPathName) - DelimiterEndPosition - 1)
                        TempPathName = BeforePathName & EnvironmentName & AfterPathName
                    End If
                End If
            End If

        Loop

        ' Holds the fully expanded path, or after a failure the string as it stood when the loop
        ' was left.
        Return TempPathName

    End Function
End Module
