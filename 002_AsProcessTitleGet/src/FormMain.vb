Imports System.IO
Imports System.Text

''' <summary>
''' Main window. It starts the program, opens FormAction, shows today's log, and while Logging is
''' on writes one line at each five-minute step of the clock.
''' </summary>
Public Class FormMain
    Dim ThisFormName As String = ""

    Private Sub FormMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ThisFormName = MyBase.Name
        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        Initialize(ThisProcedureName)
        FormMainLoad(ThisProcedureName)

    End Sub

    ''' <summary>
    ''' Also called by FormAction and FormSetting on their way back.
    ''' </summary>
    Public Sub FormMainLoad(CallModule As String)

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        Text = DialogTitle
        TimerIntervalAvailableFlag = True
        TimerInterval.Enabled = TimerIntervalAvailableFlag
        FormMainTrayIcon(ThisProcedureName)
        ButtonUpdate.PerformClick()

    End Sub

    ''' <summary>
    ''' White when no action runs, green while one does.
    ''' </summary>
    Public Sub FormMainTrayIcon(CallModule As String)

        If ActionNumber = "" Then
            NotifyIconMain.Icon = BarGraph_H_White
            If LoggingFlag Then
                NotifyIconMain.Text = ProgramName & " Main " & LoggingPrifix & "Logging"
            Else
                NotifyIconMain.Text = ProgramName & " Main"
            End If
        Else
            NotifyIconMain.Icon = BarGraph_H_Green
            NotifyIconMain.Text = ProgramName & " Main " & ActionPrifix & ButtonNameArray(Val(ActionNumber))
        End If

    End Sub

    Private Sub ButtonAction_Click(sender As Object, e As EventArgs) Handles ButtonAction.Click

        FormAction.Show()
        Me.Hide()

    End Sub

    Private Sub CheckBoxLoggingOut_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxLoggingOut.CheckedChanged

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        LoggingFlag = CheckBoxLoggingOut.Checked
        FormMainTrayIcon(ThisProcedureName)
        ' FormAction's icon is updated only once that form exists.
        If Application.OpenForms("FormAction") IsNot Nothing Then
            FormAction.FormActionTrayIcon(ThisProcedureName)
        End If

    End Sub

    Private Sub TimerInterval_Tick(sender As Object, e As EventArgs) Handles TimerInterval.Tick

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        IntervalLoggingOut(ThisProcedureName, Now)

    End Sub

    ''' <summary>
    ''' Writes one line when the clock has just reached a five-minute step (the minute turns to a
    ''' multiple of 5): the running action, else the logging line.
    ''' </summary>
    Friend Sub IntervalLoggingOut(CallModule As String, TickTime As Date)

        Dim ThisProcedureName As String = ThisFormName & "." & System.Reflection.MethodBase.GetCurrentMethod().Name

        Every5minutesFlag = (TickTime.Minute Mod 5 = 0)
        If Every5minutesFlag And Not Every5minutesHozonFlag And LoggingFlag Then
            If ActionNumber = "" Then
                LoggingOut(ThisProcedureName, ProgramTitle, LoggingPrifix & "Logging")
            Else
                LoggingOut(ThisProcedureName, ProgramTitle, ActionPrifix & ButtonNameArray(Val(ActionNumber)))
            End If
        End If
        Every5minutesHozonFlag = Every5minutesFlag

    End Sub

    ''' <summary>
    ''' Reads today's log into LoggingArray and shows its lines.
    ''' </summary>
    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click

        Dim LoggingPathFileName As String = Path.Combine(LoggingPathName, LoggingFileName)
        Dim LineCount As Integer = 0

        ListBoxLogging.Items.Clear()
        If File.Exists(LoggingPathFileName) Then
            For Each Line As String In File.ReadLines(LoggingPathFileName, Encoding.GetEncoding("Shift_JIS"))
                If LineCount > UBound(LoggingArray) Then
                    Exit For
                End If
                LoggingArray(LineCount) = Line
                ListBoxLogging.Items.Add(Line)
                LineCount += 1
            Next
        End If

    End Sub

    Private Sub ButtonEnd_Click(sender As Object, e As EventArgs) Handles ButtonEnd.Click

        End

    End Sub

End Class
