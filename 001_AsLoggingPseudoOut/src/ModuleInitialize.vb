' Holds program-wide state as public module fields that other modules read and write directly,
' among them host, user and executable names, dialog title, message and answer, and logging and
' window flags. Field initializers run once when the module is first used; Initialize then fixes
' the title and version, builds DialogTitle from them, and only afterwards calls
' StartParameterAcquisition.
Option Explicit On
Option Infer On
Imports System.Globalization.CultureInfo
Imports System.Net

Module ModuleInitialize
    Public ComputerName As String = Dns.GetHostName                   '実行環境コンピューター名
    Public UserName As String = Environment.GetEnvironmentVariable("UserName")           'ユーザー名取得
    ''' <summary>
    ''' Taken from the running process, with ".exe" appended unconditionally.
    ''' </summary>
    Public ProgramName As String = Diagnostics.Process.GetCurrentProcess.ProcessName & ".exe"    '実行ファイル名
    Public ProgramTitle As String = Diagnostics.Process.GetCurrentProcess.ProcessName            'プログラムタイトル
    Public ProgramVersion As String = ""                                              'バージョン
    Public DialogTitle As String = ""                                                    'ダイアログタイトル
    Public DialogTitlePrefix As String = ""                                              'ダイアログタイトル
    ''' <summary>
    ''' FuncEnvironmentCharacterChange and FuncFolderResolution both overwrite this before each
    ''' dialog or report, so its content does not survive a call to either.
    ''' </summary>
    Public DialogMessage As String = ""                                               'ダイアログメッセージ
    Public DialogAnswer As Integer = 0                                                'ダイアログ応答
    Public HelpMessage As String                                        'ヘルプメッセージ
    Public DebugModeFlag As Boolean = False                                                'デバッグモードフラグ
    Public ExecutePathFileName As String = ""                                              '自分自身のフォルダー名＋ファイル
    Public ExecutePathName As String = ""                                              '実行ファイルフォルダー名
    Public ExecuteFileName As String = ""                                              '実行ファイル名
    Public ExecuteBaseName As String = ""                                              '実行ファイル名
    ''' <summary>
    ''' Built when the module is first used, while ProgramTitle still holds the process name; the
    ''' later assignment in Initialize does not change it.
    ''' </summary>
    Public ManualFileName As String = ProgramTitle & "_Manual.pdf"            'マニュアルファイル名
    Public ParameterCount As Integer = 0                                   'パラメーター数
    Public ParameterCountMax As Integer = 0                                'パラメーター数
    ''' <summary>
    ''' With no As clause the elements are Object, and the bound 10000 gives 10001 slots, indices 0
    ''' to 10000.
    ''' </summary>
    Public CommandLineArgumentArray(10000)                       'パラメーター
    ''' <summary>
    ''' Set once, in en-US abbreviated form such as "Mon", whatever the local culture.
    ''' </summary>
    Public DayOfWeek As String = Now.ToString("ddd", CreateSpecificCulture("en-US"))       '曜日名
    Public LogOutFlag As Boolean = False                                                   'ログ出力フラグ
    Public LogDumpOutFlag As Boolean = False                                                   'ログダンプ出力フラグ
    Public LogDebugOutFlag As Boolean = False                                                   'ログデバッグ出力フラグ
    Public LoggingPathName As String = ""
    Public LoggingFileName As String = ""
    Public LoggingAction As String = ""
    Public WindowLimitX As Integer = 0
    Public WindowMainWidth As Integer = -1
    Public FormMainShowFlag As Boolean = False
    Public FormMainReadyFlag As Boolean = False

    Public Sub Initialize(ByVal CallModule As String)
        Dim FunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name   '関数名取得
        ' Replaces the process-derived title with a fixed name, whatever the executable is called.
        ProgramTitle = "AsLoggingPseudoOut"

        ' Each assignment overwrites the one before, so only the last one takes effect.
        ProgramVersion = "Ver 0.00  2024-06-24  Mon  21:07:19"
        ProgramVersion = "Ver 0.04  2024-06-28  Fri  12:55:19"
        ProgramVersion = "Ver 0.05  2024-06-29  Sat  16:58:19"
        ProgramVersion = "Ver 0.06  2024-06-30  Sun  18:34:19"
        ProgramVersion = "Ver 0.07  2024-07-01  Mon  18:47:19"
        ProgramVersion = "Ver 0.07a 2024-07-03  Wed  16:15:19"
        ProgramVersion = "Ver 0.07b 2024-07-03  Wed  16:23:19"
        ProgramVersion = "Ver 0.07c 2024-07-03  Wed  16:40:19"
        ProgramVersion = "Ver 0.07d 2024-07-03  Wed  16:46:19"
        ProgramVersion = "Ver 0.07e 2024-07-03  Wed  16:52:19"
        ProgramVersion = "Ver 0.07f 2024-07-03  Wed  17:17:19"
        ProgramVersion = "Ver 0.07g 2024-07-03  Wed  17:40:19"
        ProgramVersion = "Ver 0.07h 2024-07-03  Wed  18:59:19"
        ProgramVersion = "Ver 0.07i 2024-07-04  Thu  00:32:19"
        ProgramVersion = "Ver 0.07j 2024-07-04  Thu  14:05:19"
        ProgramVersion = "Ver 0.08  2024-07-09  Tue  15:38:19"


        ' Left 9 keeps just the version label at the front of ProgramVersion, room for a label
        ' with a one-letter suffix; DialogTitlePrefix stays empty unless assigned before this
        ' line.
        DialogTitle = DialogTitlePrefix + ProgramName + "  " + Left(ProgramVersion, 9)

        ' Called last, so DialogTitle is already set when it runs.
        Call StartParameterAcquisition(FunctionName)                             'パラメータ取得
    End Sub
End Module
