''' <summary>
''' Turns a count of seconds back into hours, minutes and seconds text, reversing
''' FuncHHMMSStoSerial. The HH:MM:SS format pads minutes and seconds to two digits, H:M:S writes
''' them unpadded, and any other format shows an error and ends the program.
''' </summary>
Module FunctionSerialToHHMMSS

    Public Function FuncSerialToHHMMSS(
        CallModule As String,
        SerialValue As Long,
        FormatType As String
    ) As String

        Dim ThisModuleName As String =
            System.Reflection.MethodInfo.GetCurrentMethod.Name
        Dim HHMMSS As String = ""

        ' The division gives a Double and Int rounds it down; 3723 gives hour 1, minute Int(123 /
        ' 60) = 2 and second 3, written as 01:02:03 or 1:2:3.
        Dim HourData As Integer =
            Int(SerialValue / 3600)

        Dim MinuteData As Integer =
            Int((SerialValue - HourData * 3600) / 60)

        ' Because Int rounds down, a negative input borrows from the hour: -1 gives hour -1,
        ' minute 59 and second 59.
        Dim SecondData As Integer =
            SerialValue - HourData * 3600 - MinuteData * 60

        Dim HourString As String = ""
        Dim MinuteString As String = ""
        Dim SecondString As String = ""

        Select Case FormatType
            Case "HH:MM:SS"
                ' Hours are padded to at least two digits, so 100 hours or more keep every digit.
                HourString =
                    HourData.ToString("00")

                ' Right keeps the last two characters of the zero-prefixed text, so 5 becomes 05
                ' and 42 stays 42.
                MinuteString =
                    Right("0" & MinuteData.ToString, 2)

                SecondString =
                    Right("0" & SecondData.ToString, 2)

                HHMMSS =
                    HourString & ":" &
                    MinuteString & ":" &
                    SecondString
            Case "H:M:S"

                HourString =
                    HourData.ToString
                MinuteString =
                    MinuteData.ToString
                SecondString =
                    SecondData.ToString

                HHMMSS =
                    HourString & ":" &
                    MinuteString & ":" &
                    SecondString
            Case Else
                DialogMessage =
                    "FunctionName = '" & ThisModuleName & "'" & vbCrLf &
                    vbCrLf &
                    "   Parameter = '" & SerialValue & "'" & vbCrLf &
                    vbCrLf &
                    "      Format = '" & FormatType & "'" & vbCrLf &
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

        Return HHMMSS

    End Function

End Module
