' Cuts a string to a byte budget measured in code page 932, where a full-width character takes two
' bytes. Characters are added one at a time until the count reaches the budget. When a two-byte
' character overshoots by one byte, a Hosei of "-" drops it and any other value keeps it.
Imports System.Text

Module FunctionWordCountAdjustment

    Public Function FuncWordCountAdjustment(
        CallModule As String,
        Mojiretsu As String,
        Mojisuu As Integer,
        Hosei As String
    ) As String

        Dim ThisModuleName As String =
            System.Reflection.MethodInfo.GetCurrentMethod.Name
        Dim Scanning As String = ""
        Dim Length As Integer = 0

        '   全角二文字なので２はちょん切らない

        '   指定文字数以内ならそのまま
        If Encoding.GetEncoding(932).GetByteCount(Mojiretsu) <= Mojisuu Then
            Return Mojiretsu
        End If

        '   カット処理
        Length = Len(Mojiretsu)

        For i As Integer = 1 To Length

            '   空文字列に１文字追加
            Scanning &= Mid(Mojiretsu, i, 1)

            ' With a budget of 5, ab followed by three full-width characters reaches 6 bytes at
            ' the second one, giving ab plus one full-width character with "-" or ab plus two
            ' otherwise.
            If Encoding.GetEncoding(932).GetByteCount(Scanning) < Mojisuu Then
                Continue For
            End If

            '   文字数を超えたら調整をしてループを終了する
            If Mojisuu < Encoding.GetEncoding(932).GetByteCount(Scanning) Then
                '   文字数を超えていたら補正処理
                If Encoding.GetEncoding(932).GetByteCount(Mid(Mojiretsu, i, 1)) = 2 Then
                    '   次が全角文字なら
                    If Hosei = "-" Then
                        Scanning = Left(Scanning, Len(Scanning) - 1)
                    End If
                End If
            End If

            Exit For
        Next

        Return Scanning
    End Function

End Module
