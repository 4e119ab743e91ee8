Option Explicit On
Option Infer On
Imports System.IO
Imports System.Text

''' <summary>
''' The program's trace file (ExecuteBaseName.log beside the program) and the entry it writes
''' into AsProcessTitleGet's daily log, laid out as AsProcessTitleGet writes its own.
''' </summary>
Module ModuleLogOutPseudo
    ''' <summary>
    ''' Writes to the trace file only while LogOutFlag (/LogOut) is on.
    ''' </summary>
    Public Sub LogOut(ByVal CallModule As String, ByVal Message As String)
        If LogOutFlag = True Then Call LogErrorOut(CallModule, Message)
    End Sub

    ''' <summary>
    ''' Always writes: unattended runs report their errors only here.
    ''' </summary>
    Public Sub LogErrorOut(ByVal CallModule As String, ByVal Message As String)
        File.AppendAllText(Path.Combine(ExecutePathName, ExecuteBaseName & ".log"),
                           Format(Now, "yyyy/MM/dd HH:mm:ss.fff") & "  " & Message & vbCrLf,
                           Encoding.GetEncoding("Shift_JIS"))
    End Sub

    ''' <summary>
    ''' Appends "time,Title,Action" to today's log in LoggingPathName, or to the file that
    ''' DateYesterday names. The time is PrintFile when given, else now to the millisecond.
    ''' </summary>
    Public Sub LoggingOutPseudo(ByVal CallModule As String,
                                ByVal Title As String,
                                ByVal Action As String,
                                ByVal PrintFile As String,
                                ByVal DateYesterday As String)
        Dim TimeNow As Date = Now
        LoggingFileName = DialogTitlePrefix & "AsProcessTitleGet LoggingOut " & ComputerName & " " & UserName & " " & Format(TimeNow, "yyyy_MM_dd") & " " & DayOfWeek & ".csv"
        Dim TargetFileName As String = LoggingFileName
        If DateYesterday <> "" Then TargetFileName = DateYesterday
        If PrintFile = "" Then PrintFile = Format(TimeNow, "yyyy/MM/dd") & " " & DayOfWeek & " " & Format(TimeNow, "HH:mm:ss.fff")
        File.AppendAllText(Path.Combine(LoggingPathName, TargetFileName),
                           PrintFile & "," & Title & "," & Action & vbCrLf,
                           Encoding.GetEncoding("Shift_JIS"))
    End Sub
End Module
