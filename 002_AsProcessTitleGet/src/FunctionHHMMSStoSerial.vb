''' <summary>
''' Converts a time text in hours, minutes and seconds into a count of seconds. Both accepted format
''' names are parsed the same way, by splitting on the first and last colon, so zero padding is
''' optional. Any other format name shows an error and ends the program.
''' </summary>
Module FunctionHHMMSStoSerial

'   Formatは HH:MM:SS 又は H:M:S なので決め打ちチェックする HH~ に合わせる

    Public Function FuncHHMMSStoSerial(
        CallModule As String,
        HHMMSSValue As String,
        FormatType As String
    ) As String

        Dim ThisModuleName As String =
            System.Reflection.MethodInfo.GetCurrentMethod.Name
        Dim SerialValue As Long = 0
        Dim HourData As Long = 0
        Dim MinuteData As Long = 0
        Dim SecondData As Long = 0
        Dim HourString As String = ""
        Dim MinuteString As String = ""
        Dim SecondString As String = ""

        Select Case FormatType
            Case "HH:MM:SS", "H:M:S"

                ' The hour is the text before the first colon, the minute lies between the first
                ' and last colon, and the second comes after the last; 01:02:03 gives 1*3600 +
                ' 2*60 + 3 = 3723.
                HourString =
                    Left(HHMMSSValue, InStr(HHMMSSValue, ":") - 1)
                MinuteString =
                    Mid(
                        HHMMSSValue,
                        InStr(HHMMSSValue, ":") + 1,
                        InStrRev(HHMMSSValue, ":") - InStr(HHMMSSValue, ":") - 1
                    )
                SecondString =
                    Right(HHMMSSValue, Len(HHMMSSValue) - InStrRev(HHMMSSValue, ":"))

                ' Fields are not range-checked, so 1:75:0 gives 8100; text with no colon makes
                ' Left raise an exception, and non-digits make Long.Parse raise one.
                HourData = Long.Parse(HourString)
                MinuteData = Long.Parse(MinuteString)
                SecondData = Long.Parse(SecondString)

                SerialValue = HourData * 3600 + MinuteData * 60 + SecondData

            Case Else
                DialogMessage =
                    "FunctionName = " & ThisModuleName & "'" & vbCrLf &
                    vbCrLf &
                    "   Parameter = " & HHMMSSValue & "'" & vbCrLf &
                    vbCrLf &
                    "      Format = " & FormatType & "'" & vbCrLf &
                    vbCrLf &
                    "    呼び出しが不正です。"

                DialogAnswer =
                    MsgBox(
                        DialogMessage,
                        vbExclamation,
                        DialogTitle
                    )
                End
        End Select

        ' The Long result is converted to the String return type, so 3723 comes back as the text
        ' 3723.
        Return SerialValue
    End Function

End Module
