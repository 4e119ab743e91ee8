' Lays out a path as a tree, one folder per line, each deeper folder indented further, for message
' and log text. The first line carries HeadTitle with the drive part or UNC server; every later
' line keeps its leading backslash and is indented by depth * TabSpace + HeadSpace.
Option Explicit On
Option Infer On

Module FunctionFolderResolution
    Function FuncFolderResolution(ByVal CallModule As String,
                                  ByVal TargetPathName As String,
                                  ByVal HeadTitle As String,
                                  ByVal HeadSpace As Integer,
                                  ByVal TabSpace As Integer) As String
        Dim FunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name   '関数名取得
        Dim ParamPathName As String
        Dim RecordString As String
        Dim NestDepth As Integer = 0

        ' An empty path is reported in a Yes/No dialog; Yes returns empty, No ends the program.
        If TargetPathName = "" Then
            DialogMessage = "FuncFolderResolution が引数無しで呼び出されました。"
            DialogMessage += vbCrLf
            DialogMessage += vbCrLf + "呼び出し元モジュール名"
            DialogMessage += vbCrLf + CallModule
            DialogMessage += vbCrLf
            DialogMessage += vbCrLf + "無視して継続します。"
            DialogAnswer = MsgBox(DialogMessage, vbCritical + vbYesNo + vbQuestion, DialogTitle)
            If DialogAnswer = vbYes Then
                Return ""
            Else
                End
            End If
        End If

        If InStr(TargetPathName, "\") = 0 = True Then Return HeadTitle + TargetPathName
        'パスにフォルダー区切りの "\" が含まれない場合、先頭に見出しを付加したものをパス名として返して終了。

        ParamPathName = TargetPathName
        RecordString = ""
        If Left(ParamPathName, 2) = "\\" = True Then                    '先頭に "\\" を発見？
            ' For a UNC path the first line is "\\server", and the rest keeps its leading
            ' backslash, e.g. "\share\dir". A path of the server alone leaves nothing.
            RecordString = HeadTitle + Left(ParamPathName, InStr(3, ParamPathName & "\", "\") - 1) + vbCrLf                     'UNCパス名用の見出し＋ CrLf
            ParamPathName = Right(ParamPathName, Len(ParamPathName) - InStr(3, ParamPathName & "\", "\") + 1)
            GoTo Step1
        Else
            ' Searching from position 4 skips the root backslash of "C:\", so "C:\file" stays one
            ' line.
            If InStr(4, ParamPathName, "\") = 0 = True Then             '先頭から 4文字目以降に "\" は存在しない？
                RecordString = HeadTitle + ParamPathName + vbCrLf       '見出し＋ CrLf
                ParamPathName = ""
                ' Jumping to Step1 skips the loop body, so the While test runs with NestDepth
                ' still 0.
                GoTo Step1
            Else
                ' For "C:\Users\me\doc.txt" the backslash found is at 9, so the first line is
                ' "C:\Users" and "\me\doc.txt" remains.
                RecordString = HeadTitle + Left(ParamPathName, InStr(4, ParamPathName, "\") - 1) + vbCrLf         '見出し＋ CrLf
                ParamPathName = Right(ParamPathName, Len(ParamPathName) - InStr(4, ParamPathName, "\") + 1)
            End If
        End If

        ' Starting at 2 skips the leading backslash, so each pass peels one folder: "\me" at depth
        ' 1, leaving "\doc.txt".
        Do While InStr(2, ParamPathName, "\") <> 0
            NestDepth += 1                                              'ネスト深度加算
            RecordString = RecordString + Space(NestDepth * TabSpace + HeadSpace) + Left(ParamPathName, InStr(2, ParamPathName, "\") - 1) + vbCrLf
            ParamPathName = Right(ParamPathName, Len(ParamPathName) - InStr(2, ParamPathName, "\") + 1)
Step1:
        Loop

        ' The last piece sits one level deeper; with HeadSpace 7 and TabSpace 2, "\doc.txt" gets
        ' 11 spaces.
        Return RecordString + Space((NestDepth + 1) * TabSpace + HeadSpace) + ParamPathName

    End Function
End Module
