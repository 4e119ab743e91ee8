Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's own default forms in this process: a fresh logging folder (USERPROFILE),
''' the settings' defaults, and the forms disposed afterwards.
''' </summary>
Public MustInherit Class FormTestBase
    Implements IDisposable

    Protected ReadOnly Home As String = Path.Combine(Path.GetTempPath(), "AsProcessTitleGetTest" & Guid.NewGuid.ToString("N"))
    Protected ReadOnly LogFolder As String = Path.Combine(Home, "AsProcessTitleGet", "Logging")
    Protected ReadOnly StubCalls As String = Path.Combine(Home, "stub-calls.log")
    Protected ReadOnly Desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

    Protected Sub New()
        Directory.CreateDirectory(Home)
        Environment.SetEnvironmentVariable("USERPROFILE", Home)
        Environment.SetEnvironmentVariable("UserName", "tester")
        UserName = "tester"
        ' The stand-ins in stubs/, found where README's start command puts them.
        Dim Stubs As String = AppContext.BaseDirectory
        Do Until Directory.Exists(Path.Combine(Stubs, "stubs"))
            Stubs = Path.GetDirectoryName(Stubs.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Stubs = Path.Combine(Stubs, "stubs")
        Environment.SetEnvironmentVariable("ProgramW6432", Path.Combine(Stubs, "ProgramW6432"))
        Environment.SetEnvironmentVariable("SystemRoot", Path.Combine(Stubs, "SystemRoot"))
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Stubs, "path") & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("STUB_CALLS", StubCalls)
        Directory.CreateDirectory(Desktop)
        ' Mono's Reset reaches only the values already loaded (none after a Reload, as Return
        ' does); reading one setting loads them all.
        Dim Loaded As Object = Settings.Item("ActionNumber")
        Settings.Reset()
        ActionNumber = ""
        ActionNumberHozon = -1
        LoggingFlag = False
        ManualInputFlag = False
        ManualInputWriteWait = False
    End Sub

    Friend Shared ReadOnly Property Forms As Global.AsProcessTitleGet.My.MyProject.MyForms
        Get
            Return Global.AsProcessTitleGet.My.MyProject.Forms
        End Get
    End Property

    Friend Shared ReadOnly Property Settings As Global.AsProcessTitleGet.My.MySettings
        Get
            Return Global.AsProcessTitleGet.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' Today's log, as FormMain shows it.
    ''' </summary>
    Protected Function TodayLines() As String()
        Dim LogPath As String = Path.Combine(LogFolder, LoggingFileNameToday())
        Return If(File.Exists(LogPath), File.ReadAllLines(LogPath, Encoding.GetEncoding("Shift_JIS")), New String() {})
    End Function

    ''' <summary>
    ''' Lets the forms' timers run for a while.
    ''' </summary>
    Protected Shared Sub Pump(Milliseconds As Integer)
        Dim Deadline As Date = Now.AddMilliseconds(Milliseconds)
        Do While Now < Deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Answers the program's message boxes in turn, clicking the button with each given text;
    ''' returns how many were answered so far.
    ''' </summary>
    Protected Function AnswerDialogs(ParamArray Answers() As String) As Func(Of Integer)
        Dim Pending As New Queue(Of String)(Answers)
        Dim Answered As Integer = 0
        Dim Answerer As New Timer With {.Interval = 100}
        AddHandler Answerer.Tick,
            Sub()
                For Each Dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToArray
                    If Pending.Count = 0 Then Exit For
                    Dim Choice As Button = Dialog.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = Pending.Peek)
                    If Choice IsNot Nothing Then
                        Pending.Dequeue()
                        Answered += 1
                        Choice.PerformClick()
                    End If
                Next
            End Sub
        Answerer.Start()
        Timers.Add(Answerer)
        Return Function() Answered
    End Function

    Private ReadOnly Timers As New List(Of Timer)

    Public Sub Dispose() Implements IDisposable.Dispose
        Timers.ForEach(Sub(t) t.Dispose())
        Forms.FormSetting = Nothing
        Forms.FormAction = Nothing
        Forms.FormMain = Nothing
    End Sub
End Class
