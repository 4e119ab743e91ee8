Imports System.Globalization
Imports System.IO
Imports System.Text

''' <summary>
''' The daily log that FormAction and FormMain write, and the program's trace file
''' (ExecuteBaseName.log beside the program).
''' </summary>
Module ModuleLogOut

    ''' <summary>
    ''' Today's log file name (or that of the day given), the one FormAction.LoggingFileNameGet
    ''' searches for by its date.
    ''' </summary>
    Public Function LoggingFileNameToday(Optional ByVal Day As Date = Nothing) As String

        If Day = Nothing Then
            Day = Now
        End If
        Return DialogTitlePrefix & ProgramTitle & " LoggingOut " & ComputerName & " " & UserName & " " &
            Format(Day, "yyyy_MM_dd") & " " & Day.ToString("ddd", CultureInfo.CreateSpecificCulture("en-US")) & ".csv"

    End Function

    ''' <summary>
    ''' Appends "time,Title,Action" in Shift_JIS to today's log in LoggingPathName, or to the file
    ''' that DateYesterday names. The time is PrintFile when given, else now to the millisecond,
    ''' as wide as the keypad's "yyyy/MM/dd ddd HH:mm" and seven spaces.
    ''' </summary>
    Public Sub LoggingOut(
        CallModule As String,
        Title As String,
        Action As String,
        Optional PrintFile As String = "",
        Optional DateYesterday As String = ""
    )

        ' One reading of the clock names the file and stamps the line, so both give the same day.
        Dim TimeNow As Date = Now
        LoggingFileName = LoggingFileNameToday(TimeNow)
        Dim TargetFileName As String = LoggingFileName
        If DateYesterday <> "" Then
            TargetFileName = DateYesterday
        End If
        If PrintFile = "" Then
            PrintFile = Format(TimeNow, "yyyy/MM/dd") & " " &
                TimeNow.ToString("ddd", CultureInfo.CreateSpecificCulture("en-US")) & " " &
                Format(TimeNow, "HH:mm:ss.fff")
        End If

        File.AppendAllText(Path.Combine(LoggingPathName, TargetFileName),
                           PrintFile & "," & Title & "," & Action & vbCrLf,
                           Encoding.GetEncoding("Shift_JIS"))

    End Sub

    Public Sub LogOut(CallModule As String, Message As String)

        If LogOutFlag Then
            TraceOut(Message)
        End If

    End Sub

    Public Sub LogErrorOut(CallModule As String, Message As String)

        LogOut(CallModule, Message)

    End Sub

    Public Sub LogDebugOut(CallModule As String, Message As String)

        If DebugOutFlag Then
            TraceOut(Message)
        End If

    End Sub

    Private Sub TraceOut(Message As String)

        File.AppendAllText(Path.Combine(ExecutePathName, ExecuteBaseName & ".log"),
                           Format(Now, "yyyy/MM/dd HH:mm:ss.fff") & "  " & Message & vbCrLf,
                           Encoding.GetEncoding("Shift_JIS"))

    End Sub

End Module
