Option Explicit On
Option Infer On
Imports System.IO

Module ModuleStartParameterAcquisition
    ''' <summary>
    ''' Reads the command line: the first plain argument is the logging folder, the second the
    ''' action. /Show keeps the form open and /LogOut turns the trace on; both are set before the
    ''' text boxes so that their handlers' trace lines are kept.
    ''' </summary>
    Public Sub StartParameterAcquisition(ByVal CallModule As String)
        Dim FunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name   '関数名取得
        Dim Arguments() As String = Environment.GetCommandLineArgs
        Dim PlainArguments As New List(Of String)

        ExecutePathFileName = System.Reflection.Assembly.GetExecutingAssembly.Location
        ExecutePathName = Path.GetDirectoryName(ExecutePathFileName)
        ExecuteFileName = Path.GetFileName(ExecutePathFileName)
        ExecuteBaseName = Path.GetFileNameWithoutExtension(ExecutePathFileName)

        ' Element 0 is the program itself.
        ParameterCountMax = Arguments.Length - 1
        For ParameterCount = 0 To ParameterCountMax
            CommandLineArgumentArray(ParameterCount) = Arguments(ParameterCount)
            If ParameterCount = 0 Then Continue For
            Select Case UCase(Arguments(ParameterCount))
                Case "/SHOW"
                    FormMainShowFlag = True
                Case "/LOGOUT"
                    LogOutFlag = True
                Case Else
                    PlainArguments.Add(Arguments(ParameterCount))
            End Select
        Next

        If PlainArguments.Count > 0 Then FormMain.TextBoxPathName.Text = PlainArguments(0)
        If PlainArguments.Count > 1 Then FormMain.TextBoxAction.Text = PlainArguments(1)
    End Sub
End Module
