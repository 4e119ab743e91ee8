Imports System.Globalization
Imports System.IO
Imports System.Text
Imports Xunit

''' <summary>
''' Runs the built program as a user would: every path ends in End, so each run is its own
''' process, and the tests read the files it wrote. One class, so no two runs overlap (the
''' program refuses a second instance).
''' </summary>
Public Class ProgramRunTests
    Private ReadOnly ProgramPath As String = Path.Combine(AppContext.BaseDirectory, "AsLoggingPseudoOut.exe")
    ''' <summary>
    ''' README's start: a copy of Mono named after the program. A run of plain "mono" is named
    ''' "mono-sgen", and the second-instance check would never see it.
    ''' </summary>
    Private ReadOnly NamedMono As String = Path.Combine(AppContext.BaseDirectory, "AsLoggingPseudoOut")
    Private ReadOnly TracePath As String = Path.Combine(AppContext.BaseDirectory, "AsLoggingPseudoOut.log")
    Private ReadOnly LogFolder As String = Path.Combine(Path.GetTempPath(), "AsLoggingPseudoOutTest" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(LogFolder)
        File.Delete(TracePath)
        ' The test host runs under Mono, so its own binary is the one to copy.
        If Not File.Exists(NamedMono) Then File.Copy("/proc/self/exe", NamedMono)
    End Sub

    Private Function Start(ParamArray Arguments() As String) As Process
        Dim Info As New ProcessStartInfo(NamedMono, """" & ProgramPath & """ " & String.Join(" ", Arguments.Select(Function(a) """" & a & """")))
        Info.UseShellExecute = False
        Info.EnvironmentVariables("UserName") = "tester"
        Info.EnvironmentVariables("AS_TEST_FOLDER") = LogFolder
        Return Process.Start(Info)
    End Function

    Private Sub RunToEnd(ParamArray Arguments() As String)
        Using Program As Process = Start(Arguments)
            Assert.True(Program.WaitForExit(60000), "the program did not end by itself")
        End Using
    End Sub

    Private Function TraceText() As String
        Return If(File.Exists(TracePath), File.ReadAllText(TracePath, Encoding.GetEncoding("Shift_JIS")), "")
    End Function

    <Fact>
    Public Sub EachRunAppendsOneEntryToTheDailyLog()
        RunToEnd(LogFolder, "PowerOn")
        RunToEnd("%AS_TEST_FOLDER%", "PowerOff")

        Dim DayName As String = Now.ToString("ddd", CultureInfo.CreateSpecificCulture("en-US"))
        Dim LogName As String = "AsProcessTitleGet LoggingOut " & Net.Dns.GetHostName & " tester " & Now.ToString("yyyy_MM_dd") & " " & DayName & ".csv"
        Assert.Equal({LogName}, Directory.GetFiles(LogFolder).Select(Function(f) Path.GetFileName(f)).ToArray)
        Dim Lines() As String = File.ReadAllLines(Path.Combine(LogFolder, LogName), Encoding.GetEncoding("Shift_JIS"))
        Assert.Equal(2, Lines.Length)
        Assert.Matches("^\d{4}/\d\d/\d\d " & DayName & " \d\d:\d\d:\d\d\.\d{3},AsProcessTitleGet for AsLoggingPseudoOut\.exe,PowerOn$", Lines(0))
        Assert.EndsWith(",AsProcessTitleGet for AsLoggingPseudoOut.exe,PowerOff", Lines(1))
    End Sub

    <Fact>
    Public Sub AMissingFolderOrActionWritesNoEntryAndReportsInTheTrace()
        RunToEnd(Path.Combine(LogFolder, "absent"), "PowerOn")
        Assert.Contains("パスの指定が不正です。", TraceText)

        RunToEnd(LogFolder)
        Assert.Contains("アクション  が未指定です。", TraceText)
        Assert.Empty(Directory.GetFileSystemEntries(LogFolder))
    End Sub

    ''' <summary>
    ''' Starts a /Show run, waits until its form is open, runs Body, then ends that run by its own
    ''' process id.
    ''' </summary>
    Private Sub WhileShown(Action As String, Body As Action(Of Process))
        Using Program As Process = Start(LogFolder, Action, "/Show", "/LogOut")
            Try
                Dim Deadline As Date = Now.AddSeconds(60)
                Do Until TraceText.Contains("FormMain Show and waiting.") OrElse Now > Deadline OrElse Program.HasExited
                    Threading.Thread.Sleep(200)
                Loop
                Assert.Contains("FormMain Show and waiting.", TraceText)
                Body(Program)
            Finally
                If Not Program.HasExited Then Program.Kill()
                Program.WaitForExit()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ShowKeepsTheFormOpenAfterTheEntry()
        WhileShown("Shown",
            Sub(Program)
                Assert.False(Program.WaitForExit(1000), "the form should stay open")
                Assert.EndsWith(",Shown", File.ReadAllText(Directory.GetFiles(LogFolder).Single).TrimEnd)
            End Sub)
    End Sub

    <Fact>
    Public Sub ASecondRunWhileOneIsOpenWritesNoEntry()
        WhileShown("First",
            Sub(Program)
                RunToEnd(LogFolder, "Second")
                Assert.Contains("既に起動されてます。    多重起動はできません。", TraceText)
                Assert.EndsWith(",First", File.ReadAllText(Directory.GetFiles(LogFolder).Single).TrimEnd)
            End Sub)
    End Sub
End Class
