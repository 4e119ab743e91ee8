Imports System.IO

Module ModuleStartParameterAcquisition

    ''' <summary>
    ''' Sets the program's own paths, reads the settings that ModuleInitialize holds (the paths
    ''' with their %VAR% expanded), creates the logging folder when it is missing, and notes
    ''' whether Excel is registered.
    ''' </summary>
    Public Sub StartParameterAcquisition(
        CallModule As String
    )

        Dim ThisModuleName As String =
            System.Reflection.MethodInfo.GetCurrentMethod.Name

        ExecutePathFileName = System.Reflection.Assembly.GetExecutingAssembly.Location
        ExecutePathName = Path.GetDirectoryName(ExecutePathFileName)
        ExecuteFileName = Path.GetFileName(ExecutePathFileName)
        ExecuteBaseName = Path.GetFileNameWithoutExtension(ExecutePathFileName)

        LineDetailFlag = My.Settings.LineDetailFlag
        LogOutFlag = My.Settings.LogOutFlag
        DebugOutFlag = My.Settings.DebugOutFlag

        LoggingPathName =
            FuncEnvironmentCharacterChange(ThisModuleName, My.Settings.LoggingPathName, "LoggingPathName")
        PcUsageRecordPathName =
            FuncEnvironmentCharacterChange(ThisModuleName, My.Settings.PcUsageRecordPathName, "PcUsageRecordPathName")
        PcUsageRecordFileName = My.Settings.PcUsageRecordFileName
        ExitProgramPathName =
            FuncEnvironmentCharacterChange(ThisModuleName, My.Settings.ExitProgramPathName, "ExitProgramPathName")
        ExitProgramFileName = My.Settings.ExitProgramFileName

        If Not Directory.Exists(LoggingPathName) Then
            Directory.CreateDirectory(LoggingPathName)
        End If
        LoggingFileName = LoggingFileNameToday()

        ExcelInstallFlag =
            My.Computer.Registry.ClassesRoot.OpenSubKey("Excel.Application") IsNot Nothing

    End Sub

End Module
