' Holds the state and designer-declared controls of a monitoring form that talks to a device over
' a serial port and shows its readings in text boxes, labels, a status strip and two child forms.
' Received data is buffered in queues that are paired with ICollection views and
' ManualResetEvents, with separate sets for raw responses, text replies and GPS sentences. All
' field initializers here run before New calls InitializeComponent, so none of them can rely on
' the controls. Dispose releases the designer component container and then always the base form.
Imports System.Data.OleDb
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Text
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEnviroMonitor
    Inherits System.Windows.Forms.Form

    Dim mdtmPrev As Date
    ''' <summary>
    ''' Set once, when the form instance is constructed, not when it is first shown.
    ''' </summary>
    Dim mdtmBoot As Date = Now
    Dim mbolUser As Boolean = False

#Region "Constants"
#End Region

#Region "Atributes"
    'BW4Cのコマンド一覧
    'ArrayListでもいいけど、それぞれ個性が強い（持つ引数の内容がそれぞれ違う）のでとりあえずこのまま
    Dim menmCommand As command = command.none
    ''' <summary>
    ''' Built once at construction from the current user's documents folder, with no trailing
    ''' separator.
    ''' </summary>
    Dim mstrStorePath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\EnviroMonitor"
    Dim mbolDemoMode As Boolean = False
    Public pdsWeatherData As dsWeatherData
    'ScheduleManagerにしようと考えたけど、保持してるデータはコマンドとパラメータ（配列のキー）だけじゃなくて、前回スケジュール日
    'もう少し複雑な情報だうと思ったため、とりあえずは使わずそれぞれ別々に管理する

#End Region

#Region "Commmunication with BW4C/G"
    Dim mintTimeOut As Integer = 3
    Dim mdtmPrevPoll As DateTime
    Dim bolPollDelay As Boolean = False
    Dim mdtmReqSnap As Date

    '受信データは生データと、資源管理用のデータが必要な場合に混乱を招くため別々に用意

    '受け取ったデータおよび、コマンドに対する応答引き取り用
    Dim mqueRecv_unsafe As New Queue(Of Text.StringBuilder)
    ''' <summary>
    ''' Raw responses and text replies get their own queues so that one consumer's dequeues cannot
    ''' take items meant for the other.
    ''' </summary>
    Dim mqueRecv As New Queue(Of Text.StringBuilder)
    ''' <summary>
    ''' Points to the same queue object as mqueRecv, so ICollection members such as SyncRoot give a
    ''' lock that guards that same queue.
    ''' </summary>
    Dim micRecv As ICollection = mqueRecv
    ''' <summary>
    ''' 32767 is only the starting capacity; a StringBuilder grows past it when more text is
    ''' appended.
    ''' </summary>
    Dim msbRecv As New Text.StringBuilder(32767)
    Dim mstrRecvPrev As String = ""
    ''' <summary>
    ''' Starts unsignaled. Once Set, a ManualResetEvent releases every waiting thread and stays
    ''' signaled until Reset is called, unlike an AutoResetEvent.
    ''' </summary>
    Dim evtRecv As ManualResetEvent = New ManualResetEvent(False)      'Multi-thread AutoReset対応

    'テキスト形式のやり取りに関する変数
    Dim mqueRecvText As New Queue(Of String)
    ''' <summary>
    ''' Same pairing as micRecv: an ICollection view of mqueRecvText whose SyncRoot locks the text
    ''' queue.
    ''' </summary>
    Dim micRecvText As ICollection = mqueRecvText
    Dim mstrRecvTextPrev As String = ""
    Dim msbRes As New Text.StringBuilder(32767)

    Dim mbolWaitDummyPrompt As Boolean = False

#End Region

#Region "Data Fields"

    '最新の測定データ
    Dim mData As New clsDataCurrent

    'ファイル名の先頭4文字に使う。懸案->上位クラスから参照するためオブジェクトをシリアライジング
    Dim mFilePriFix_t As FilePriFix_t

#End Region

#Region "Fields for CSV format"
    Dim mstrCsvTitle() As String
    Dim mstrCsvUnit() As String
    Dim mstrCsvValue() As String
#End Region

#Region "Fields for kusiro version"
    'バージョン・オプション・モデル情報
#End Region

#Region "Fields for wind direction display"
    ''' <summary>
    ''' Seventeen entries. Index 0 is calm, and indexes 1 to 16 step clockwise from north-northeast,
    ''' so 4 is east, 8 south, 12 west and 16 north.
    ''' </summary>
    Dim mstrWINDDIR_JPN As String() = {"静穏", "北北東", "北東", "東北東", _
                                "東", "東南東", "南東", "南南東", _
                                "南", "南南西", "南西", "西南西", _
                                "西", "西北西", "北西", "北北西", "北"}
    ''' <summary>
    ''' Matches mstrWINDDIR_JPN index for index, and is written in full-width letters.
    ''' </summary>
    Dim mstrWINDDIR_ENG As String() = {"ＣＡＬＭ", "ＮＮＥ", "ＮＥ", "ＥＮＥ", _
                                "Ｅ", "ＥＳＥ", "ＳＥ", "ＳＳＥ", _
                                "Ｓ", "ＳＳＷ", "ＳＷ", "ＷＳＷ", _
                                "Ｗ", "ＷＮＷ", "ＮＷ", "ＮＮＷ", "Ｎ"}
#End Region

#Region "Fields for blink"
    Dim mbolBlink As Boolean = False
#End Region

#Region "Downloaded data management"
    Dim mdtmLogLastUpdate As DateTime

    'The format of the strings 
    'after executing the download_format command
    'EP-4CのH1～H30のうち、H7までがベースで、それ以外はオプション
    'しかし、それらオプションを考慮してもなお違うフォーマットのデータが存在
    '検証したのは約30,000件（32bit-32767・約1年分）だけどそれ以上のデータが存在しそう
#End Region

#Region "Input Fields"
    'カーソルのある時に、ユーザーがいつタイプしたかを記録
    'カーソルがないときに入力された場合、入力確認ダイアログを出す

    Dim mintDtSetHook As Integer = 0
    Dim mintDownloadHook As Integer = 0
#End Region

    Dim mintNumOfLines As Integer = 0
    Dim mintPollInterval As Integer = 0
    Dim mintPollIntervalCmd As Integer = 0
    Dim mbolOpenControlPanel As Boolean = False
    Dim mstrULK As Object() = {"<UNLOCK_KEY_PLACEHOLDER>"}
    Dim mstrULKout As String = ""

#Region "GPS"
    ''' <summary>
    ''' GPS sentences have their own queue, builder and event, kept apart from the command-response
    ''' buffers above.
    ''' </summary>
    Dim mqueRecvData As New Queue(Of String)
    Dim msbRecvData As New Text.StringBuilder(32767)
    ''' <summary>
    ''' Same manual-reset behavior as evtRecv, but signaled separately for the GPS path.
    ''' </summary>
    Dim evtRecvGPS As ManualResetEvent = New ManualResetEvent(False)      'Multi-thread AutoReset対応

    '受信文の先頭部分
    Dim mstrSentense As String() = {"GPGGA", _
                                    "GPZDA", _
                                    "GPGSV", _
                                    "GPVTG", _
                                    "GPHDT", _
                                    "GPROT", _
                                    "GPRMC"}
    '受信した最後の時刻
    Dim mGPSdtm As Date
    '受信情報のフラグ（sentenseをindexに変換したもの）
    'GPGGAの場合UTCとGPS取り付けフラグが読める,受信をミスった場合Sentenseの前で始まったものを受信してしまう可能性があるため設置
    Dim mGPSFlag As Integer = -1
    ''' <summary>
    ''' GPS values are held as strings. All of them start empty except mGPSHeading, which starts as
    ''' "-1".
    ''' </summary>
    Dim mGPSLat As String = ""
    Dim mGPSLat2 As String = ""
    Dim mGPSLong As String = ""
    Dim mGPSLong2 As String = ""
    Dim mGPSAlti As String = ""
    Dim mGPSHeading As String = "-1"
    Dim mGPSNumOfSat As String = ""
    Dim mGPSLat_deg As String = ""
    Dim mGPSLong_deg As String = ""
    Dim mGPSAlt_prev As String = ""

#End Region

#Region "Wind Direction"
    ''' <summary>
    ''' WD_RADIUS2 equals twice WD_RADIUS but is a separate literal, so changing one does not update
    ''' the other.
    ''' </summary>
    Const WD_RADIUS As Integer = 40
    Const WD_RADIUS2 As Integer = 80
#End Region

#Region "Trend Graph"
    ''' <summary>
    ''' Constructed by a field initializer, so Me is passed to frmTrendGraph before this form's
    ''' InitializeComponent has created any controls.
    ''' </summary>
    Dim mfrmGraph As New frmTrendGraph(Me)
    ''' <summary>
    ''' Created eagerly with this form rather than when it is first needed.
    ''' </summary>
    Dim mfrmMap As New frmMaps
#End Region

    ''' <summary>
    ''' Runs after every field initializer above, so the child forms and buffers already exist when
    ''' the controls are built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures that the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization, and the managed component
            ' container is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields connect their Handles-clause handlers when they are assigned, and
    ''' assigning a new instance detaches the handlers from the old one.
    ''' </summary>
    Friend WithEvents cmbPortName As System.Windows.Forms.ComboBox
    Friend WithEvents btnSend As System.Windows.Forms.Button
    ''' <summary>
    ''' SerialPort raises DataReceived on a thread-pool thread, not the UI thread, which is why
    ''' received data passes through queues and wait events.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    ''' <summary>
    ''' System.Windows.Forms.Timer ticks on the UI thread, so a long Tick handler on this or any
    ''' other form timer stalls the whole window.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' A BackgroundWorker runs DoWork off the UI thread, and ProgressChanged and RunWorkerCompleted
    ''' return to the thread that called RunWorkerAsync.
    ''' </summary>
    Friend WithEvents bgwRecv As System.ComponentModel.BackgroundWorker
    Friend WithEvents chkPortOpen As System.Windows.Forms.CheckBox
    Friend WithEvents tmrPoll As System.Windows.Forms.Timer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblDateTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lstLog As System.Windows.Forms.ListBox
    Friend WithEvents txtLogID As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents chkAutoPoll As System.Windows.Forms.CheckBox
    Friend WithEvents txtLogData As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Another UI-thread timer; its Tick cannot run at the same time as other UI event handlers.
    ''' </summary>
    Friend WithEvents tmrTimeOut As System.Windows.Forms.Timer
    Friend WithEvents tmrPrompt As System.Windows.Forms.Timer
    Friend WithEvents lblRecvTimeOut As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tmrID As System.Windows.Forms.Timer
    Friend WithEvents tmrData As System.Windows.Forms.Timer
    ''' <summary>
    ''' Separate progress bars let the two transfers that tmrID and tmrData appear to pace show
    ''' progress independently.
    ''' </summary>
    Friend WithEvents pgbID As System.Windows.Forms.ProgressBar
    Friend WithEvents pgbData As System.Windows.Forms.ProgressBar
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents btnAdjustClock As System.Windows.Forms.Button
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblUTR As System.Windows.Forms.Label
    Friend WithEvents txtTR As System.Windows.Forms.TextBox
    Friend WithEvents lblTR As System.Windows.Forms.Label
    Friend WithEvents lblURH As System.Windows.Forms.Label
    Friend WithEvents txtRH As System.Windows.Forms.TextBox
    Friend WithEvents lblRH As System.Windows.Forms.Label
    Friend WithEvents lblUTP As System.Windows.Forms.Label
    Friend WithEvents txtTP As System.Windows.Forms.TextBox
    Friend WithEvents lblTP As System.Windows.Forms.Label
    Friend WithEvents lblUWS As System.Windows.Forms.Label
    Friend WithEvents txtWS As System.Windows.Forms.TextBox
    Friend WithEvents lblWS As System.Windows.Forms.Label
    Friend WithEvents lblUBP As System.Windows.Forms.Label
    Friend WithEvents txtBP As System.Windows.Forms.TextBox
    Friend WithEvents lblBP As System.Windows.Forms.Label
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents txtDownload As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlControlPanel As System.Windows.Forms.Panel
    Friend WithEvents cmbAutoPoll As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblCopyright As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblModel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblIssVer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblSerial As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' A ToolStripProgressBar hosted in StatusStrip1, unlike the form-level pgbID and pgbData.
    ''' </summary>
    Friend WithEvents pgbBattery As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblControlPanel As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblUDA As System.Windows.Forms.Label
    Friend WithEvents lblUTWL As System.Windows.Forms.Label
    Friend WithEvents lblUWBGT As System.Windows.Forms.Label
    Friend WithEvents txtTWL As System.Windows.Forms.TextBox
    Friend WithEvents lblTWL As System.Windows.Forms.Label
    Friend WithEvents txtWBGT As System.Windows.Forms.TextBox
    Friend WithEvents lblWBGT As System.Windows.Forms.Label
    Friend WithEvents btnTrendGraph As System.Windows.Forms.Button
    Friend WithEvents btnMap As System.Windows.Forms.Button
    Friend WithEvents lblTips As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the other form timers, it ticks on the UI thread.
    ''' </summary>
    Friend WithEvents tmrTips As System.Windows.Forms.Timer

End Class
