''' <summary>
''' Holds the program-wide public state that the other modules read and write: dialog texts, flags,
''' paths, icons and logging buffers. The field initializers run when the module is first used and
''' read the process name, host name, user name, resources and settings. Initialize then fixes the
''' program title and version, builds DialogTitle and hands over to StartParameterAcquisition.
''' ManualFileName is built from the process name at load, so the later change to ProgramTitle does
''' not reach it.
''' </summary>
Module ModuleInitialize

    Public ComputerName As String =
        System.Net.Dns.GetHostName
    ''' <summary>
    ''' GetEnvironmentVariable returns Nothing when UserName is not set.
    ''' </summary>
    Public UserName As String =
        System.Environment.GetEnvironmentVariable("UserName")

    '   全般
    Public ProgramName As String =
        System.Diagnostics.Process.GetCurrentProcess().ProcessName & ".exe"
    '       基本的にせず

    Public ProgramTitle As String =
        System.Diagnostics.Process.GetCurrentProcess().ProcessName
    '       基本的にせず

    Public ProgramVersion As String = ""
    ''' <summary>
    ''' Used as the caption of the message boxes in these modules; it stays empty until Initialize
    ''' has run.
    ''' </summary>
    Public DialogTitle As String = ""
    Public DialogTitlePrefix As String = ""
    ''' <summary>
    ''' DialogMessage and DialogAnswer are scratch values reused by each function that shows a
    ''' dialog, so their contents last only until the next dialog.
    ''' </summary>
    Public DialogMessage As String = ""
    Public DialogAnswer As Integer = 0
    Public DebugModeFlag As Boolean = False

    Public ExecutePathFileName As String = ""
    '       関数で取得
    Public ExecutePathName As String = ""
    '       関数で取得
    Public ExecuteFileName As String = ""
    '       関数で取得
    Public ExecuteBaseName As String = ""
    '       関数で取得

    Public ManualFileName As String =
        ProgramTitle & "_Manual.pdf"

    Public HelpMessage As String
    Public ProcessTitleLength As Integer

    Public CommandLineArgumentAll As String = ""
    Public Admin_CU As String = ""
    Public LoggingPathName As String = ""
    Public LoggingFileName As String = ""
    Public PcUsageRecordPathName As String = ""
    Public PcUsageRecordFileName As String = ""
    Public PcUsageRecordFlag As Boolean = False

    Public ActionFlag As Boolean = False
    Public DebugOutFlag As Boolean = False
    Public ExcelInstallFlag As Boolean = False
    Public FormHideFlag As Boolean = False
    Public LoggingFlag As Boolean = False
    Public LineDetailFlag As Boolean = False
    ''' <summary>
    ''' FuncEnvironmentCharacterChange sets this to True while it reports an error and puts the
    ''' previous value back afterwards.
    ''' </summary>
    Public LogOutFlag As Boolean = False
    Public TopMostFlag As Boolean = False
    Public UpdateFlag As Boolean = False
    Public LineDetailData As String = ""
    Public ActionNumber As String = ""
    ''' <summary>
    ''' The string "-1" is converted to the Integer -1 when the module loads.
    ''' </summary>
    Public ActionNumberHozon As Integer = "-1"
    Public DebugLineNumber As String = ""
    Public WindowLimitX As Integer = 0
    Public WindowMainWidth As Integer = -1

    Public BarGraph_H_White As System.Drawing.Icon =
        My.Resources.BarGraph_H_White
    Public BarGraph_H_Yellow As System.Drawing.Icon =
        My.Resources.BarGraph_H_Yellow
    Public BarGraph_H_Green As System.Drawing.Icon =
        My.Resources.BarGraph_H_Green
    Public BarGraph_H_Cyan As System.Drawing.Icon =
        My.Resources.BarGraph_H_Cyan
    Public BarGraph_H_Magenta As System.Drawing.Icon =
        My.Resources.BarGraph_H_Magenta
    Public BarGraph_H_Red As System.Drawing.Icon =
        My.Resources.BarGraph_H_Red

    ''' <summary>
    ''' Both prefixes are read by setting name when the module loads, so renaming a setting requires
    ''' changing this string as well.
    ''' </summary>
    Public LoggingPrifix As String =
        My.Settings("LoggingPrifix")
    Public ActionPrifix As String =
        My.Settings("ActionPrifix")

    Public ManualInputFlag As Boolean = False
    Public ManualInputWriteWait As Boolean = False
    ''' <summary>
    ''' The declared bound is the upper index, so both arrays have 40 slots, numbered 0 to 39.
    ''' </summary>
    Public ButtonNameArray(39) As String
    Public CancelTimeArray(39) As Integer
    '  LoggingArray 100001件だとOut of Memory エラーになった
    '  １メガバイト当たり3000件を超えたあたりでOut of Memory エラーとなることを確認
    Public LoggingArray(100000) As String
    Public Every5minutesFlag As Boolean = True
    Public Every5minutesHozonFlag As Boolean = False
    Public TimerIntervalAvailableFlag As Boolean = False
    Public TimerIntervalAvailableHozonFlag As Boolean = False

    Public ExcludeTitleMikke As Boolean = False
    Public ExitProgramPathName As String = ""
    Public ExitProgramFileName As String = ""
    Public ExitProgramParameter As String = ""
    Public ExitProgramRunFlag As Boolean = False
    Public PowerOnTimeLogFlag As Boolean = False
    Public PowerOnTimeText As String = ""
    Public PowerOnTimeOutedFlag As Boolean = False
    Public PowerOffTimeText As String = ""
    Public FormSettingShowFlag As Boolean = False

    Public BankNumber As Integer = 0
    Public BankSuffix As String = "A"


    Public Sub Initialize(
        CallModule As String
    )

        Dim ThisModuleName As String =
            System.Reflection.MethodInfo.GetCurrentMethod.Name

        '   起動処理

        '   全般での初期化項目
        ProgramTitle =
            "AsProcessTitleGet"

        ' Each assignment replaces the one before it, so only the last version text is kept.
        ProgramVersion =
            "Ver 0.00  2016-09-03  Sat  09:55:19"

        ProgramVersion =
            "Ver 1.78e 2024-07-25  Thu  14:22:19"

        ProgramVersion =
            "Ver 1.78f 2024-07-25  Thu  14:36:19"

        ProgramVersion =
            "Ver 1.79  2024-07-25  Thu  17:48:19"

        ' Left takes the first nine characters, the version label without its timestamp;
        ' DialogTitlePrefix is used with whatever value it has at this point.
        DialogTitle =
            DialogTitlePrefix &
            ProgramName & "  " &
            Left(ProgramVersion, 9)

        '   関数呼び出し
        StartParameterAcquisition(
            ThisModuleName)

    End Sub

End Module
