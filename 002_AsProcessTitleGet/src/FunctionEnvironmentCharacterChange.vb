' Expands %NAME% environment-variable tokens in a path string, one pair at a time from left to
' right, and returns the result. Each pass finds the first % and the next one after it, expands
' that token with Environment.ExpandEnvironmentVariables, and splices the value between the
' untouched text on either side. It then rescans, so an expanded value that itself contains % is
' processed again. An unmatched % or a name that does not expand stops the loop, logs the details
' through LogErrorOut with the path laid out by FuncFolderResolution, and asks whether to
' continue. The counters and the flag that silences later dialogs are module-level and persist
' across every call in the process.
Imports System.Environment

Module FunctionEnvironmentCharacterChange

    ''' <summary>
    ''' Incremented before the early returns, so it counts every call, including ones that change
    ''' nothing; it is reported in each error message.
    ''' </summary>
    Private CallCount As Integer = 0
    ''' <summary>
    ''' Private and only ever incremented, so it totals failures over every call in the process.
    ''' </summary>
    Private ErrorCount As Integer = 0
    Private ExitDoFlag As Boolean = False
    ''' <summary>
    ''' Once the user answers No, later errors in this and every later call skip the dialog and only
    ''' log and stop that expansion.
    ''' </summary>
    Private ErrorsContinueFlag As Boolean = False

    Public Function FuncEnvironmentCharacterChange(
        CallModule As String,
        OriginalPathName As String,
        ItemName As String
    ) As String

        Dim ThisModuleName As String =
            System.Reflection.MethodInfo.GetCurrentMethod.Name
        Dim StringMain As String =
            OriginalPathName

        Dim EnvironmentVariableStart As Integer = 0
        Dim EnvironmentVariableEnd As Integer = 0
        Dim LeftString As String = ""
        Dim EnvironmentString As String = ""
        Dim RightString As String = ""

        CallCount += 1

        ' Saved before any return so that the value forced on by an error branch can be put back
        ' at the end.
        Dim LogOutFlagSave As Boolean = LogOutFlag

        ' Empty input returns empty, and text without any % returns unchanged, before any error
        ' reporting can happen.
        If OriginalPathName = "" Then
            Return ""
        End If

        If OriginalPathName.IndexOf("%") < 0 Then
            Return OriginalPathName
        End If

        ' Each pass replaces one %…% pair; the loop ends when no % remains or when an error branch
        ' exits it.
        Do While StringMain.IndexOf("%") >= 0

            EnvironmentVariableStart =
                StringMain.IndexOf("%")
            ' Searching from just after the opening % yields -1 when there is no closing %.
            EnvironmentVariableEnd =
                StringMain.IndexOf("%",
                                   EnvironmentVariableStart + 1)

            ' A string that is exactly one token, such as %TEMP%, is expanded whole; on success
            ' StringMain becomes the value and Continue Do rescans it.
            If EnvironmentVariableStart = 0 And
                    EnvironmentVariableEnd =
                        Len(StringMain) - 1 Then
                '   最初と最後だけの場合

                LeftString =
                    StringMain

                EnvironmentString =
                    ExpandEnvironmentVariables(LeftString)

                StringMain =
                    EnvironmentString

                ' ExpandEnvironmentVariables leaves an unknown name as written, so an unchanged or
                ' empty result counts as failure, and StringMain already holds that result when it
                ' is returned.
                If LeftString = EnvironmentString Or
                        EnvironmentString = "" Then
                    '   展開出来なかったらエラー

                    LogOutFlag = True

                    ErrorCount += 1

                    ' The value shown under 設定値 is StringMain laid out by FuncFolderResolution
                    ' with no title, a two-space margin and two spaces per level.
                    DialogMessage =
                        "    FunctionName = " & ThisModuleName & vbCrLf &
                        "Source code line = 90" & vbCrLf &
                        "      CallModule = " & CallModule & vbCrLf &
                        "OriginalPathName = " & OriginalPathName & vbCrLf &
                        "        ItemName = " & ItemName & vbCrLf &
                        "       CallCount = " & CallCount.ToString & vbCrLf &
                        "      ErrorCount = " & ErrorCount.ToString & vbCrLf &
                        vbCrLf &
                        "環境変数の展開に失敗しました。" & vbCrLf &
                        vbCrLf &
                        "項目名  " & ItemName & vbCrLf &
                        "設定値  " & FuncFolderResolution(ThisModuleName & " 1/3", StringMain, "", 2, 2) & vbCrLf

                    LogErrorOut(
                        ThisModuleName,
                        vbCrLf &
                        "==========================================" & vbCrLf &
                        DialogMessage &
                        "==========================================" & vbCrLf
                    )

                    DialogMessage =
                        DialogMessage &
                        vbCrLf &
                        "継続しますか？" & vbCrLf &
                        vbCrLf &
                        "    はい : 表示して継続" &
                        "    いいえ : 非表示で継続" &
                        "    キャンセル : 終了"

                    ' Yes keeps showing dialogs for later errors, No sets ErrorsContinueFlag so
                    ' later errors are only logged, and Cancel ends the whole program through End.
                    If ErrorsContinueFlag = True Then
                    Else
                        DialogAnswer =
                            MsgBox(
                                DialogMessage,
                                vbYesNoCancel Or vbExclamation,
                                DialogTitle
                            )

                        Select Case DialogAnswer
                            Case vbCancel
                                End
                            Case vbNo
                                ErrorsContinueFlag = True
                        End Select
                    End If
                    ' After Exit Do, LogOutFlag is still restored before StringMain is returned.
                    Exit Do
                Else
                    '   展開出来たらそれを返す
                    Continue Do
                End If
            End If

            ' With no closing %, the text is returned as it stands, with any earlier tokens
            ' already expanded.
            If EnvironmentVariableEnd = -1 Then
                '  対になる % がなかったらエラー

                LogOutFlag = True

                ErrorCount += 1

                DialogMessage =
                    "     FunctioName = " & ThisModuleName & vbCrLf &
                    "Source code line = 143" & vbCrLf &
                    "      CallModule = " & CallModule & vbCrLf &
                    "OriginalPathName = " & OriginalPathName & vbCrLf &
                    "        ItemName = " & ItemName & vbCrLf &
                    "       CallCount = " & CallCount.ToString & vbCrLf &
                    "      ErrorCount = " & ErrorCount.ToString & vbCrLf &
                    vbCrLf &
                    "環境変数の展開に失敗しました。" & vbCrLf &
                    vbCrLf &
                    "項目名  " & ItemName & vbCrLf &
                    vbCrLf &
                    FuncFolderResolution(ThisModuleName & " 2/3", StringMain, "", 2, 2) & vbCrLf &
                    vbCrLf &
                    "対になる % が見つかりません。" & vbCrLf

                LogErrorOut(
                    ThisModuleName,
                    vbCrLf &
                    "==========================================" & vbCrLf &
                    DialogMessage &
                    "==========================================" & vbCrLf
                )

                DialogMessage =
                    DialogMessage &
                    vbCrLf &
                    "継続しますか？" & vbCrLf &
                    vbCrLf &
                    "    はい : 表示して継続" &
                    "    いいえ : 非表示で継続" &
                    "    キャンセル : 終了"

                If ErrorsContinueFlag = True Then
                Else
                    DialogAnswer =
                        MsgBox(
                            DialogMessage,
                            vbYesNoCancel Or vbExclamation,
                            DialogTitle
                        )

                    Select Case DialogAnswer
                        Case vbCancel
                            End
                        Case vbNo
                            ErrorsContinueFlag = True
                    End Select
                End If
                Exit Do
            End If

            ' Mid is 1-based, so start + 1 begins at the opening % and the length covers both %
            ' signs; for C:\%USERNAME%\x, start 3 and end 12 give Mid(s, 4, 10) = %USERNAME%.
            LeftString =
                Mid(StringMain, EnvironmentVariableStart + 1, EnvironmentVariableEnd - EnvironmentVariableStart + 1)

            EnvironmentString =
                ExpandEnvironmentVariables(LeftString)

            ' A name that does not expand stops processing, so this token and everything after it
            ' stay as written in the returned string.
            If LeftString = EnvironmentString Or
                    EnvironmentString = "" Then
                '  環境変数名称が間違っていたらエラー

                LogOutFlag = True

                ErrorCount += 1

                DialogMessage =
                    "    FunctionName = " & ThisModuleName & vbCrLf &
                    "Source code line = 190" & vbCrLf &
                    "      CallModule = " & CallModule & vbCrLf &
                    "OriginalPathName = " & OriginalPathName & vbCrLf &
                    "        ItemName = " & ItemName & vbCrLf &
                    "       CallCount = " & CallCount.ToString & vbCrLf &
                    "      ErrorCount = " & ErrorCount.ToString & vbCrLf &
                    vbCrLf &
                    "環境変数の展開に失敗しました。" & vbCrLf &
                    vbCrLf &
                    "項目名  " & ItemName & vbCrLf &
                    FuncFolderResolution(ThisModuleName & " 3/3", StringMain, "", 2, 2) & vbCrLf &
                    vbCrLf &
                    LeftString & " が未設定です。" & vbCrLf

                LogErrorOut(
                    ThisModuleName,
                    vbCrLf &
                    "==========================================" & vbCrLf &
                    DialogMessage &
                    "==========================================" & vbCrLf
                )

                DialogMessage =
                    DialogMessage &
                    vbCrLf &
                    "継続しますか？" & vbCrLf &
                    vbCrLf &
                    "    はい : 表示して継続" &
                    "    いいえ : 非表示で継続" &
                    "    キャンセル : 終了"

                If ErrorsContinueFlag = True Then
                Else
                    DialogAnswer =
                        MsgBox(
                            DialogMessage,
                            vbYesNoCancel Or vbExclamation,
                            DialogTitle
                        )

                    Select Case DialogAnswer
                        Case vbCancel
                            End
                        Case vbNo
                            ErrorsContinueFlag = True
                    End Select
                End If
                Exit Do
            End If

            ' A token at position 0 that ends on the last character was already taken by the
            ' whole-string case, so some text always follows the token here.
            If EnvironmentVariableStart = 0 Then
                '   先頭の場合

                If EnvironmentVariableEnd =
                        Len(StringMain) Then
                    '   全体が置き換え

                    StringMain =
                        EnvironmentString
                Else
                    '   の後ろがいる場合
                    RightString =
                        Right(StringMain, Len(StringMain) - EnvironmentVariableEnd - 1)

                    ' Right keeps the Len - end - 1 characters after the closing %; for %TEMP%\a,
                    ' Len 8 and end 5 give Right(s, 2) = \a.
                    StringMain =
                        EnvironmentString &
                        RightString
                End If
            Else

                '   の前がいる場合

                If EnvironmentVariableEnd =
                        Len(StringMain) Then
                    '   の後ろがいない場合

                    StringMain =
                        Left(StringMain, EnvironmentVariableStart) &
                        EnvironmentString &
                        RightString
                Else
                    '   の後ろもいる場合

                    LeftString =
                        Left(StringMain, EnvironmentVariableStart)

                    ' When the closing % is the last character this length is 0 and RightString is
                    ' empty; for C:\%USERNAME%\x, Len 15 and end 12 keep \x, while Left(s, 3)
                    ' keeps C:\.
                    RightString =
                        Right(StringMain, Len(StringMain) - EnvironmentVariableEnd - 1)

                    StringMain =
                        LeftString &
                        EnvironmentString &
                        RightString
                End If

            End If
        Loop

        ' Reached after success and after every error exit from the loop, so the caller's
        ' LogOutFlag is restored in each case.
        LogOutFlag = LogOutFlagSave

        ' On success every % pair has been replaced; after an error this is the partly expanded
        ' text.
        Return StringMain
    End Function

End Module
