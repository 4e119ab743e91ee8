''' <summary>
''' Formats a path as an indented multi-line tree for display in messages. The first line, prefixed
''' by HeadTitle, is the root: \\server for a UNC path, otherwise the drive plus its first folder.
''' Each further backslash segment gets its own line, keeping its leading backslash and indented by
''' HeadSpace plus TabSpace per level. A path without a backslash comes back as HeadTitle plus the
''' path, and an empty path asks whether to continue, ending the program on No.
''' </summary>
Module FunctionFolderResolution

    Public Function FuncFolderResolution(
        CallModule As String,
        TargetPathName As String,
        HeadTitle As String,
        HeadSpace As Integer,
        TabSpace As Integer
    ) As String

        Dim ThisModuleName As String =
            System.Reflection.MethodInfo.GetCurrentMethod.Name
        Dim FolderData As String
        Dim FolderAll As String
        Dim FolderLevel As Integer = 0

        If TargetPathName = "" Then

            DialogMessage =
                "FuncFolderResolution が引数無しで呼び出されました。" & vbCrLf &
                vbCrLf &
                "    呼び出し元モジュール名 " & CallModule & vbCrLf &
                vbCrLf &
                "無視して継続します。"

            DialogAnswer =
                MsgBox(
                    DialogMessage,
                    vbExclamation Or vbYesNo,
                    DialogTitle
                )

            Select Case DialogAnswer
                Case vbYes
                Case Else
                    End
            End Select

            Return ""
        End If

        '   相対PASSの判定
        If InStr(TargetPathName, "\") = 0 Then
            '   \が無ければ相対PASS
            Return HeadTitle & TargetPathName
        End If

        FolderAll =
            TargetPathName

        ' For a UNC path the first line is the "\\server" part. A path of the server alone
        ' leaves nothing after it.
        If Left(FolderAll, 2) = "\\" Then
            '   ワークグループ名
            FolderData =
                HeadTitle &
                Left(FolderAll, InStr(3, FolderAll & "\", "\") - 1) & vbCrLf

            ' InStr finds 6 in \\srv\share\f\, so the root line is \\srv and FolderAll keeps
            ' \share\f from that backslash on.
            FolderAll =
                Right(FolderAll, Len(FolderAll) - InStr(3, FolderAll & "\", "\") + 1)
        Else
            ' Searching from position 4 skips the backslash of a drive root such as C:\, so
            ' C:\Windows alone stays on one line.
            If InStr(4, FolderAll, "\") = 0 Then
                FolderData =
                    HeadTitle & FolderAll & vbCrLf

                FolderAll =
                    ""
            Else
                FolderData =
                    HeadTitle &
                    Left(FolderAll, InStr(4, FolderAll, "\") - 1) & vbCrLf

                FolderAll =
                    Right(FolderAll, Len(FolderAll) - InStr(4, FolderAll, "\") + 1)
            End If
        End If

        ' For C:\Windows\System32\x.dll with HeadSpace and TabSpace 2, the lines are C:\Windows,
        ' then \System32 after 4 spaces, then \x.dll after 6 spaces with no trailing line break.
        Do Until InStr(2, FolderAll, "\") = 0

            FolderLevel += 1

            FolderData &=
                Space(FolderLevel * TabSpace + HeadSpace) &
                Left(FolderAll, InStr(2, FolderAll, "\") - 1) & vbCrLf

            FolderAll =
                Right(FolderAll, Len(FolderAll) - InStr(2, FolderAll, "\") + 1)
        Loop

        FuncFolderResolution =
            FolderData &
            Space((FolderLevel + 1) * TabSpace + HeadSpace) &
                FolderAll

    End Function

End Module
