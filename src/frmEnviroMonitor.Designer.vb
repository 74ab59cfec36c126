Partial Class frmEnviroMonitor
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Me.cmbPortName = New System.Windows.Forms.ComboBox
        Me.btnSend = New System.Windows.Forms.Button
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bgwRecv = New System.ComponentModel.BackgroundWorker
        Me.chkPortOpen = New System.Windows.Forms.CheckBox
        Me.tmrPoll = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblDateTime = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblRecvTimeOut = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblModel = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblIssVer = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblSerial = New System.Windows.Forms.ToolStripStatusLabel
        Me.pgbBattery = New System.Windows.Forms.ToolStripProgressBar
        Me.lblInfo = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblCopyright = New System.Windows.Forms.ToolStripStatusLabel
        Me.lstLog = New System.Windows.Forms.ListBox
        Me.txtLogID = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.chkAutoPoll = New System.Windows.Forms.CheckBox
        Me.txtLogData = New System.Windows.Forms.TextBox
        Me.tmrTimeOut = New System.Windows.Forms.Timer(Me.components)
        Me.tmrPrompt = New System.Windows.Forms.Timer(Me.components)
        Me.tmrID = New System.Windows.Forms.Timer(Me.components)
        Me.tmrData = New System.Windows.Forms.Timer(Me.components)
        Me.pgbID = New System.Windows.Forms.ProgressBar
        Me.pgbData = New System.Windows.Forms.ProgressBar
        Me.txtData = New System.Windows.Forms.TextBox
        Me.btnAdjustClock = New System.Windows.Forms.Button
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.lblTips = New System.Windows.Forms.Label
        Me.btnMap = New System.Windows.Forms.Button
        Me.btnTrendGraph = New System.Windows.Forms.Button
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.DtWeatherDataBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsWeatherData1 = New EnviroMonitor.dsWeatherData
        Me.lblWd = New System.Windows.Forms.Label
        Me.picWd = New System.Windows.Forms.PictureBox
        Me.grpGPS = New System.Windows.Forms.GroupBox
        Me.txtGPSsat = New System.Windows.Forms.TextBox
        Me.txtGPSalt = New System.Windows.Forms.TextBox
        Me.txtGPSlon = New System.Windows.Forms.TextBox
        Me.chtSatellite = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.lblGPGGA = New System.Windows.Forms.Label
        Me.txtGPSlat = New System.Windows.Forms.TextBox
        Me.txtGPSdt = New System.Windows.Forms.TextBox
        Me.txtDT = New System.Windows.Forms.TextBox
        Me.lblUDA = New System.Windows.Forms.Label
        Me.lblURA = New System.Windows.Forms.Label
        Me.lblUAD = New System.Windows.Forms.Label
        Me.lblUAP = New System.Windows.Forms.Label
        Me.lblUAL = New System.Windows.Forms.Label
        Me.lblUBP = New System.Windows.Forms.Label
        Me.txtDA = New System.Windows.Forms.TextBox
        Me.txtRA = New System.Windows.Forms.TextBox
        Me.txtAD = New System.Windows.Forms.TextBox
        Me.lblRA = New System.Windows.Forms.Label
        Me.txtAP = New System.Windows.Forms.TextBox
        Me.lblAD = New System.Windows.Forms.Label
        Me.txtAL = New System.Windows.Forms.TextBox
        Me.lblAP = New System.Windows.Forms.Label
        Me.txtBP = New System.Windows.Forms.TextBox
        Me.lblAL = New System.Windows.Forms.Label
        Me.lblDA = New System.Windows.Forms.Label
        Me.lblBP = New System.Windows.Forms.Label
        Me.lblUTWL = New System.Windows.Forms.Label
        Me.lblUWBGT = New System.Windows.Forms.Label
        Me.lblUHR = New System.Windows.Forms.Label
        Me.lblUHI = New System.Windows.Forms.Label
        Me.lblUWC = New System.Windows.Forms.Label
        Me.lblUWB = New System.Windows.Forms.Label
        Me.lblUDP = New System.Windows.Forms.Label
        Me.lblURH = New System.Windows.Forms.Label
        Me.txtTWL = New System.Windows.Forms.TextBox
        Me.lblTWL = New System.Windows.Forms.Label
        Me.txtWBGT = New System.Windows.Forms.TextBox
        Me.lblWBGT = New System.Windows.Forms.Label
        Me.txtHR = New System.Windows.Forms.TextBox
        Me.lblHR = New System.Windows.Forms.Label
        Me.txtHI = New System.Windows.Forms.TextBox
        Me.lblHI = New System.Windows.Forms.Label
        Me.txtWC = New System.Windows.Forms.TextBox
        Me.lblWC = New System.Windows.Forms.Label
        Me.txtWB = New System.Windows.Forms.TextBox
        Me.lblWB = New System.Windows.Forms.Label
        Me.txtDP = New System.Windows.Forms.TextBox
        Me.lblDP = New System.Windows.Forms.Label
        Me.txtRH = New System.Windows.Forms.TextBox
        Me.lblRH = New System.Windows.Forms.Label
        Me.lblUTP = New System.Windows.Forms.Label
        Me.txtTP = New System.Windows.Forms.TextBox
        Me.lblTP = New System.Windows.Forms.Label
        Me.lblUWS = New System.Windows.Forms.Label
        Me.txtWS = New System.Windows.Forms.TextBox
        Me.lblWS = New System.Windows.Forms.Label
        Me.lblUAF2 = New System.Windows.Forms.Label
        Me.lblUAF = New System.Windows.Forms.Label
        Me.lblUHW = New System.Windows.Forms.Label
        Me.lblUCW = New System.Windows.Forms.Label
        Me.lblUMG = New System.Windows.Forms.Label
        Me.lblUTR = New System.Windows.Forms.Label
        Me.txtAF = New System.Windows.Forms.TextBox
        Me.lblAF = New System.Windows.Forms.Label
        Me.txtHW = New System.Windows.Forms.TextBox
        Me.lblHW = New System.Windows.Forms.Label
        Me.txtCW = New System.Windows.Forms.TextBox
        Me.lblCW = New System.Windows.Forms.Label
        Me.txtMG = New System.Windows.Forms.TextBox
        Me.lblMG = New System.Windows.Forms.Label
        Me.txtTR = New System.Windows.Forms.TextBox
        Me.lblTR = New System.Windows.Forms.Label
        Me.btnDownload = New System.Windows.Forms.Button
        Me.txtDownload = New System.Windows.Forms.TextBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mniOpenDataFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.mniEnd = New System.Windows.Forms.ToolStripMenuItem
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mniSystemSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mniUser = New System.Windows.Forms.ToolStripMenuItem
        Me.mniAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlControlPanel = New System.Windows.Forms.Panel
        Me.cmbPortNameGPS = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkPortOpenGPS = New System.Windows.Forms.CheckBox
        Me.btnOpenFolder = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblControlPanel = New System.Windows.Forms.Label
        Me.cmbAutoPoll = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.comGps = New System.IO.Ports.SerialPort(Me.components)
        Me.bgwGPS = New System.ComponentModel.BackgroundWorker
        Me.DsSatellite1 = New EnviroMonitor.dsSatellite
        Me.tmrTips = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtWeatherDataBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsWeatherData1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGPS.SuspendLayout()
        CType(Me.chtSatellite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlControlPanel.SuspendLayout()
        CType(Me.DsSatellite1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbPortName
        '
        Me.cmbPortName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPortName.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPortName.FormattingEnabled = True
        Me.cmbPortName.Location = New System.Drawing.Point(229, 16)
        Me.cmbPortName.Name = "cmbPortName"
        Me.cmbPortName.Size = New System.Drawing.Size(90, 32)
        Me.cmbPortName.TabIndex = 1
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(827, 352)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(65, 23)
        Me.btnSend.TabIndex = 4
        Me.btnSend.Text = "send"
        Me.btnSend.UseVisualStyleBackColor = True
        Me.btnSend.Visible = False
        '
        'SerialPort1
        '
        Me.SerialPort1.ReadBufferSize = 40960
        '
        'Timer1
        '
        '
        'bgwRecv
        '
        '
        'chkPortOpen
        '
        Me.chkPortOpen.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkPortOpen.BackColor = System.Drawing.Color.Yellow
        Me.chkPortOpen.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPortOpen.Location = New System.Drawing.Point(325, 16)
        Me.chkPortOpen.Name = "chkPortOpen"
        Me.chkPortOpen.Size = New System.Drawing.Size(70, 32)
        Me.chkPortOpen.TabIndex = 0
        Me.chkPortOpen.Text = "通信"
        Me.chkPortOpen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkPortOpen.UseVisualStyleBackColor = False
        '
        'tmrPoll
        '
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblDateTime, Me.lblRecvTimeOut, Me.lblModel, Me.lblIssVer, Me.lblSerial, Me.pgbBattery, Me.lblInfo, Me.lblCopyright})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 646)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(1008, 40)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblDateTime
        '
        Me.lblDateTime.AutoSize = False
        Me.lblDateTime.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblDateTime.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.Size = New System.Drawing.Size(80, 35)
        Me.lblDateTime.Text = "yyyy/MM/dd"
        Me.lblDateTime.ToolTipText = "PC's date and time"
        '
        'lblRecvTimeOut
        '
        Me.lblRecvTimeOut.AutoSize = False
        Me.lblRecvTimeOut.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblRecvTimeOut.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblRecvTimeOut.Name = "lblRecvTimeOut"
        Me.lblRecvTimeOut.Size = New System.Drawing.Size(80, 35)
        Me.lblRecvTimeOut.Text = "HH:mm:ss"
        Me.lblRecvTimeOut.Visible = False
        '
        'lblModel
        '
        Me.lblModel.AutoSize = False
        Me.lblModel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblModel.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblModel.Enabled = False
        Me.lblModel.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblModel.ForeColor = System.Drawing.Color.White
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(100, 35)
        Me.lblModel.Text = "K----"
        Me.lblModel.ToolTipText = "Kestrel model"
        '
        'lblIssVer
        '
        Me.lblIssVer.AutoSize = False
        Me.lblIssVer.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblIssVer.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblIssVer.Enabled = False
        Me.lblIssVer.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIssVer.ForeColor = System.Drawing.Color.White
        Me.lblIssVer.Name = "lblIssVer"
        Me.lblIssVer.Size = New System.Drawing.Size(120, 35)
        Me.lblIssVer.Text = "ISS ver: -"
        Me.lblIssVer.ToolTipText = "Kestrel version"
        '
        'lblSerial
        '
        Me.lblSerial.AutoSize = False
        Me.lblSerial.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblSerial.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblSerial.Enabled = False
        Me.lblSerial.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSerial.ForeColor = System.Drawing.Color.White
        Me.lblSerial.Name = "lblSerial"
        Me.lblSerial.Size = New System.Drawing.Size(120, 35)
        Me.lblSerial.Text = "S/N: -"
        Me.lblSerial.ToolTipText = "Kestrel serial No."
        '
        'pgbBattery
        '
        Me.pgbBattery.AutoSize = False
        Me.pgbBattery.AutoToolTip = True
        Me.pgbBattery.Name = "pgbBattery"
        Me.pgbBattery.Size = New System.Drawing.Size(100, 34)
        Me.pgbBattery.Step = 1
        Me.pgbBattery.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pgbBattery.ToolTipText = "Battery"
        '
        'lblInfo
        '
        Me.lblInfo.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblInfo.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(331, 35)
        Me.lblInfo.Spring = True
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = False
        Me.lblCopyright.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.lblCopyright.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblCopyright.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblCopyright.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCopyright.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(140, 35)
        Me.lblCopyright.Text = " (株)エグザンプル"
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCopyright.ToolTipText = "Copyright"
        '
        'lstLog
        '
        Me.lstLog.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lstLog.FormattingEnabled = True
        Me.lstLog.HorizontalScrollbar = True
        Me.lstLog.ItemHeight = 12
        Me.lstLog.Location = New System.Drawing.Point(3, 76)
        Me.lstLog.Name = "lstLog"
        Me.lstLog.Size = New System.Drawing.Size(631, 100)
        Me.lstLog.TabIndex = 7
        '
        'txtLogID
        '
        Me.txtLogID.BackColor = System.Drawing.SystemColors.Control
        Me.txtLogID.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLogID.Location = New System.Drawing.Point(807, 76)
        Me.txtLogID.Multiline = True
        Me.txtLogID.Name = "txtLogID"
        Me.txtLogID.ReadOnly = True
        Me.txtLogID.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLogID.Size = New System.Drawing.Size(202, 268)
        Me.txtLogID.TabIndex = 11
        Me.txtLogID.WordWrap = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(721, 354)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 19)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Visible = False
        '
        'chkAutoPoll
        '
        Me.chkAutoPoll.AutoSize = True
        Me.chkAutoPoll.Checked = True
        Me.chkAutoPoll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoPoll.Enabled = False
        Me.chkAutoPoll.Location = New System.Drawing.Point(898, 354)
        Me.chkAutoPoll.Name = "chkAutoPoll"
        Me.chkAutoPoll.Size = New System.Drawing.Size(68, 16)
        Me.chkAutoPoll.TabIndex = 2
        Me.chkAutoPoll.Text = "auto poll"
        Me.chkAutoPoll.UseVisualStyleBackColor = True
        Me.chkAutoPoll.Visible = False
        '
        'txtLogData
        '
        Me.txtLogData.BackColor = System.Drawing.SystemColors.Control
        Me.txtLogData.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLogData.Location = New System.Drawing.Point(56, 182)
        Me.txtLogData.Multiline = True
        Me.txtLogData.Name = "txtLogData"
        Me.txtLogData.ReadOnly = True
        Me.txtLogData.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLogData.Size = New System.Drawing.Size(578, 83)
        Me.txtLogData.TabIndex = 8
        '
        'tmrTimeOut
        '
        '
        'tmrPrompt
        '
        '
        'tmrID
        '
        '
        'tmrData
        '
        '
        'pgbID
        '
        Me.pgbID.Location = New System.Drawing.Point(901, 378)
        Me.pgbID.Name = "pgbID"
        Me.pgbID.Size = New System.Drawing.Size(100, 10)
        Me.pgbID.TabIndex = 9
        '
        'pgbData
        '
        Me.pgbData.Location = New System.Drawing.Point(3, 3)
        Me.pgbData.Name = "pgbData"
        Me.pgbData.Size = New System.Drawing.Size(998, 12)
        Me.pgbData.Step = 1
        Me.pgbData.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pgbData.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.pgbData, "wait")
        '
        'txtData
        '
        Me.txtData.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtData.Location = New System.Drawing.Point(640, 76)
        Me.txtData.Multiline = True
        Me.txtData.Name = "txtData"
        Me.txtData.ReadOnly = True
        Me.txtData.Size = New System.Drawing.Size(163, 268)
        Me.txtData.TabIndex = 10
        '
        'btnAdjustClock
        '
        Me.btnAdjustClock.Location = New System.Drawing.Point(665, 18)
        Me.btnAdjustClock.Name = "btnAdjustClock"
        Me.btnAdjustClock.Size = New System.Drawing.Size(100, 23)
        Me.btnAdjustClock.TabIndex = 4
        Me.btnAdjustClock.Text = "強制時刻校正"
        Me.ToolTip1.SetToolTip(Me.btnAdjustClock, "ケストレル本体のカレンダーをPCのカレンダーに合わせます。")
        Me.btnAdjustClock.UseVisualStyleBackColor = True
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMain.Controls.Add(Me.lblTips)
        Me.pnlMain.Controls.Add(Me.btnMap)
        Me.pnlMain.Controls.Add(Me.btnTrendGraph)
        Me.pnlMain.Controls.Add(Me.Chart1)
        Me.pnlMain.Controls.Add(Me.lblWd)
        Me.pnlMain.Controls.Add(Me.picWd)
        Me.pnlMain.Controls.Add(Me.grpGPS)
        Me.pnlMain.Controls.Add(Me.txtDT)
        Me.pnlMain.Controls.Add(Me.lblUDA)
        Me.pnlMain.Controls.Add(Me.lblURA)
        Me.pnlMain.Controls.Add(Me.lblUAD)
        Me.pnlMain.Controls.Add(Me.lblUAP)
        Me.pnlMain.Controls.Add(Me.lblUAL)
        Me.pnlMain.Controls.Add(Me.lblUBP)
        Me.pnlMain.Controls.Add(Me.txtDA)
        Me.pnlMain.Controls.Add(Me.txtRA)
        Me.pnlMain.Controls.Add(Me.txtAD)
        Me.pnlMain.Controls.Add(Me.lblRA)
        Me.pnlMain.Controls.Add(Me.txtAP)
        Me.pnlMain.Controls.Add(Me.lblAD)
        Me.pnlMain.Controls.Add(Me.txtAL)
        Me.pnlMain.Controls.Add(Me.lblAP)
        Me.pnlMain.Controls.Add(Me.txtBP)
        Me.pnlMain.Controls.Add(Me.lblAL)
        Me.pnlMain.Controls.Add(Me.lblDA)
        Me.pnlMain.Controls.Add(Me.lblBP)
        Me.pnlMain.Controls.Add(Me.lblUTWL)
        Me.pnlMain.Controls.Add(Me.lblUWBGT)
        Me.pnlMain.Controls.Add(Me.lblUHR)
        Me.pnlMain.Controls.Add(Me.lblUHI)
        Me.pnlMain.Controls.Add(Me.lblUWC)
        Me.pnlMain.Controls.Add(Me.lblUWB)
        Me.pnlMain.Controls.Add(Me.lblUDP)
        Me.pnlMain.Controls.Add(Me.lblURH)
        Me.pnlMain.Controls.Add(Me.txtTWL)
        Me.pnlMain.Controls.Add(Me.lblTWL)
        Me.pnlMain.Controls.Add(Me.txtWBGT)
        Me.pnlMain.Controls.Add(Me.lblWBGT)
        Me.pnlMain.Controls.Add(Me.txtHR)
        Me.pnlMain.Controls.Add(Me.lblHR)
        Me.pnlMain.Controls.Add(Me.txtHI)
        Me.pnlMain.Controls.Add(Me.lblHI)
        Me.pnlMain.Controls.Add(Me.txtWC)
        Me.pnlMain.Controls.Add(Me.lblWC)
        Me.pnlMain.Controls.Add(Me.txtWB)
        Me.pnlMain.Controls.Add(Me.lblWB)
        Me.pnlMain.Controls.Add(Me.txtDP)
        Me.pnlMain.Controls.Add(Me.lblDP)
        Me.pnlMain.Controls.Add(Me.txtRH)
        Me.pnlMain.Controls.Add(Me.lblRH)
        Me.pnlMain.Controls.Add(Me.lblUTP)
        Me.pnlMain.Controls.Add(Me.txtTP)
        Me.pnlMain.Controls.Add(Me.lblTP)
        Me.pnlMain.Controls.Add(Me.lblUWS)
        Me.pnlMain.Controls.Add(Me.txtWS)
        Me.pnlMain.Controls.Add(Me.lblWS)
        Me.pnlMain.Controls.Add(Me.lblUAF2)
        Me.pnlMain.Controls.Add(Me.lblUAF)
        Me.pnlMain.Controls.Add(Me.lblUHW)
        Me.pnlMain.Controls.Add(Me.lblUCW)
        Me.pnlMain.Controls.Add(Me.lblUMG)
        Me.pnlMain.Controls.Add(Me.lblUTR)
        Me.pnlMain.Controls.Add(Me.txtAF)
        Me.pnlMain.Controls.Add(Me.lblAF)
        Me.pnlMain.Controls.Add(Me.txtHW)
        Me.pnlMain.Controls.Add(Me.lblHW)
        Me.pnlMain.Controls.Add(Me.txtCW)
        Me.pnlMain.Controls.Add(Me.lblCW)
        Me.pnlMain.Controls.Add(Me.txtMG)
        Me.pnlMain.Controls.Add(Me.lblMG)
        Me.pnlMain.Controls.Add(Me.txtTR)
        Me.pnlMain.Controls.Add(Me.lblTR)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 26)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1008, 565)
        Me.pnlMain.TabIndex = 13
        '
        'lblTips
        '
        Me.lblTips.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTips.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTips.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTips.Location = New System.Drawing.Point(10, 0)
        Me.lblTips.Name = "lblTips"
        Me.lblTips.Size = New System.Drawing.Size(980, 60)
        Me.lblTips.TabIndex = 32
        Me.lblTips.Text = "Tips : Ver 2.0.0 より「トレンドグラフ」が表示できるようになりました。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　（観測要素名（「温度」" & _
            "など）をクリックするとトレンドグラフ画面が開きます）"
        Me.lblTips.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTips.Visible = False
        '
        'btnMap
        '
        Me.btnMap.Location = New System.Drawing.Point(252, 481)
        Me.btnMap.Name = "btnMap"
        Me.btnMap.Size = New System.Drawing.Size(118, 23)
        Me.btnMap.TabIndex = 31
        Me.btnMap.Text = "Google Maps"
        Me.btnMap.UseVisualStyleBackColor = True
        Me.btnMap.Visible = False
        '
        'btnTrendGraph
        '
        Me.btnTrendGraph.Location = New System.Drawing.Point(252, 437)
        Me.btnTrendGraph.Name = "btnTrendGraph"
        Me.btnTrendGraph.Size = New System.Drawing.Size(90, 40)
        Me.btnTrendGraph.TabIndex = 30
        Me.btnTrendGraph.Text = "トレンドグラフ"
        Me.btnTrendGraph.UseVisualStyleBackColor = True
        Me.btnTrendGraph.Visible = False
        '
        'Chart1
        '
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.DataSource = Me.DtWeatherDataBindingSource
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(706, 405)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Series1.XValueMember = "dtm"
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series1.YValueMembers = "tp"
        Series1.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(239, 116)
        Me.Chart1.TabIndex = 15
        Me.Chart1.Text = "Chart1"
        Me.Chart1.Visible = False
        '
        'DtWeatherDataBindingSource
        '
        Me.DtWeatherDataBindingSource.DataMember = "dtWeatherData"
        Me.DtWeatherDataBindingSource.DataSource = Me.DsWeatherData1
        '
        'DsWeatherData1
        '
        Me.DsWeatherData1.DataSetName = "dsWeatherData"
        Me.DsWeatherData1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblWd
        '
        Me.lblWd.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWd.ForeColor = System.Drawing.Color.White
        Me.lblWd.Location = New System.Drawing.Point(10, 466)
        Me.lblWd.Name = "lblWd"
        Me.lblWd.Size = New System.Drawing.Size(80, 55)
        Me.lblWd.TabIndex = 29
        Me.lblWd.Text = "方位" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(真北)"
        Me.lblWd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picWd
        '
        Me.picWd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picWd.Location = New System.Drawing.Point(96, 440)
        Me.picWd.Name = "picWd"
        Me.picWd.Size = New System.Drawing.Size(150, 110)
        Me.picWd.TabIndex = 28
        Me.picWd.TabStop = False
        '
        'grpGPS
        '
        Me.grpGPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGPS.Controls.Add(Me.txtGPSsat)
        Me.grpGPS.Controls.Add(Me.txtGPSalt)
        Me.grpGPS.Controls.Add(Me.txtGPSlon)
        Me.grpGPS.Controls.Add(Me.chtSatellite)
        Me.grpGPS.Controls.Add(Me.lblGPGGA)
        Me.grpGPS.Controls.Add(Me.txtGPSlat)
        Me.grpGPS.Controls.Add(Me.txtGPSdt)
        Me.grpGPS.ForeColor = System.Drawing.Color.White
        Me.grpGPS.Location = New System.Drawing.Point(321, 502)
        Me.grpGPS.Name = "grpGPS"
        Me.grpGPS.Size = New System.Drawing.Size(680, 56)
        Me.grpGPS.TabIndex = 27
        Me.grpGPS.TabStop = False
        Me.grpGPS.Text = "GPS情報"
        '
        'txtGPSsat
        '
        Me.txtGPSsat.BackColor = System.Drawing.Color.Black
        Me.txtGPSsat.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGPSsat.ForeColor = System.Drawing.Color.Crimson
        Me.txtGPSsat.Location = New System.Drawing.Point(89, 11)
        Me.txtGPSsat.Name = "txtGPSsat"
        Me.txtGPSsat.ReadOnly = True
        Me.txtGPSsat.Size = New System.Drawing.Size(120, 19)
        Me.txtGPSsat.TabIndex = 21
        Me.txtGPSsat.TabStop = False
        Me.txtGPSsat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGPSalt
        '
        Me.txtGPSalt.BackColor = System.Drawing.Color.Black
        Me.txtGPSalt.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGPSalt.ForeColor = System.Drawing.Color.Lime
        Me.txtGPSalt.Location = New System.Drawing.Point(553, 11)
        Me.txtGPSalt.Name = "txtGPSalt"
        Me.txtGPSalt.ReadOnly = True
        Me.txtGPSalt.Size = New System.Drawing.Size(80, 19)
        Me.txtGPSalt.TabIndex = 24
        Me.txtGPSalt.TabStop = False
        Me.txtGPSalt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGPSlon
        '
        Me.txtGPSlon.BackColor = System.Drawing.Color.Black
        Me.txtGPSlon.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGPSlon.ForeColor = System.Drawing.Color.Lime
        Me.txtGPSlon.Location = New System.Drawing.Point(427, 11)
        Me.txtGPSlon.Name = "txtGPSlon"
        Me.txtGPSlon.ReadOnly = True
        Me.txtGPSlon.Size = New System.Drawing.Size(120, 19)
        Me.txtGPSlon.TabIndex = 23
        Me.txtGPSlon.TabStop = False
        Me.txtGPSlon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chtSatellite
        '
        Me.chtSatellite.BackColor = System.Drawing.Color.Black
        ChartArea2.AxisX.Interval = 22.5R
        ChartArea2.AxisX.IsLabelAutoFit = False
        ChartArea2.AxisX.LabelStyle.Enabled = False
        ChartArea2.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea2.AxisX.LabelStyle.ForeColor = System.Drawing.Color.White
        ChartArea2.AxisX.LabelStyle.Interval = 90.0R
        ChartArea2.AxisX.LineColor = System.Drawing.Color.Gray
        ChartArea2.AxisX.MajorGrid.LineColor = System.Drawing.Color.Gray
        ChartArea2.AxisX.MajorTickMark.Enabled = False
        ChartArea2.AxisY.Interval = 30.0R
        ChartArea2.AxisY.IsLabelAutoFit = False
        ChartArea2.AxisY.IsReversed = True
        ChartArea2.AxisY.LabelStyle.Enabled = False
        ChartArea2.AxisY.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea2.AxisY.LabelStyle.ForeColor = System.Drawing.Color.White
        ChartArea2.AxisY.LineColor = System.Drawing.Color.Gray
        ChartArea2.AxisY.MajorGrid.Interval = 30.0R
        ChartArea2.AxisY.MajorGrid.LineColor = System.Drawing.Color.Gray
        ChartArea2.AxisY.MajorTickMark.Enabled = False
        ChartArea2.AxisY.MajorTickMark.Interval = 30.0R
        ChartArea2.AxisY.Maximum = 90.0R
        ChartArea2.AxisY.Minimum = 0.0R
        ChartArea2.BackColor = System.Drawing.Color.Black
        ChartArea2.Name = "ChartArea1"
        Me.chtSatellite.ChartAreas.Add(ChartArea2)
        Legend2.Enabled = False
        Legend2.Name = "Legend1"
        Me.chtSatellite.Legends.Add(Legend2)
        Me.chtSatellite.Location = New System.Drawing.Point(6, 13)
        Me.chtSatellite.Name = "chtSatellite"
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Polar
        Series2.CustomProperties = "PolarDrawingStyle=Marker"
        Series2.LabelForeColor = System.Drawing.Color.White
        Series2.Legend = "Legend1"
        Series2.MarkerBorderColor = System.Drawing.Color.Black
        Series2.MarkerSize = 7
        Series2.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series2.Name = "Series1"
        Series2.SmartLabelStyle.Enabled = False
        Series2.XValueMember = "az"
        Series2.YValueMembers = "angle"
        Me.chtSatellite.Series.Add(Series2)
        Me.chtSatellite.Size = New System.Drawing.Size(60, 39)
        Me.chtSatellite.TabIndex = 28
        Me.chtSatellite.Text = "Chart2"
        '
        'lblGPGGA
        '
        Me.lblGPGGA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGPGGA.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGPGGA.ForeColor = System.Drawing.Color.Silver
        Me.lblGPGGA.Location = New System.Drawing.Point(89, 33)
        Me.lblGPGGA.Name = "lblGPGGA"
        Me.lblGPGGA.Size = New System.Drawing.Size(582, 18)
        Me.lblGPGGA.TabIndex = 26
        Me.lblGPGGA.Text = "GPGGA"
        Me.lblGPGGA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGPSlat
        '
        Me.txtGPSlat.BackColor = System.Drawing.Color.Black
        Me.txtGPSlat.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGPSlat.ForeColor = System.Drawing.Color.Lime
        Me.txtGPSlat.Location = New System.Drawing.Point(301, 11)
        Me.txtGPSlat.Name = "txtGPSlat"
        Me.txtGPSlat.ReadOnly = True
        Me.txtGPSlat.Size = New System.Drawing.Size(120, 19)
        Me.txtGPSlat.TabIndex = 22
        Me.txtGPSlat.TabStop = False
        Me.txtGPSlat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGPSdt
        '
        Me.txtGPSdt.BackColor = System.Drawing.Color.Black
        Me.txtGPSdt.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGPSdt.ForeColor = System.Drawing.Color.Lime
        Me.txtGPSdt.Location = New System.Drawing.Point(215, 11)
        Me.txtGPSdt.Name = "txtGPSdt"
        Me.txtGPSdt.ReadOnly = True
        Me.txtGPSdt.Size = New System.Drawing.Size(80, 19)
        Me.txtGPSdt.TabIndex = 25
        Me.txtGPSdt.TabStop = False
        Me.txtGPSdt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDT
        '
        Me.txtDT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDT.BackColor = System.Drawing.Color.Black
        Me.txtDT.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDT.ForeColor = System.Drawing.Color.Crimson
        Me.txtDT.Location = New System.Drawing.Point(431, 479)
        Me.txtDT.Name = "txtDT"
        Me.txtDT.ReadOnly = True
        Me.txtDT.Size = New System.Drawing.Size(180, 23)
        Me.txtDT.TabIndex = 13
        Me.txtDT.TabStop = False
        Me.txtDT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUDA
        '
        Me.lblUDA.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUDA.ForeColor = System.Drawing.Color.White
        Me.lblUDA.Location = New System.Drawing.Point(933, 74)
        Me.lblUDA.Name = "lblUDA"
        Me.lblUDA.Size = New System.Drawing.Size(60, 55)
        Me.lblUDA.TabIndex = 14
        Me.lblUDA.Text = "m"
        Me.lblUDA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblURA
        '
        Me.lblURA.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURA.ForeColor = System.Drawing.Color.White
        Me.lblURA.Location = New System.Drawing.Point(933, 318)
        Me.lblURA.Name = "lblURA"
        Me.lblURA.Size = New System.Drawing.Size(60, 55)
        Me.lblURA.TabIndex = 14
        Me.lblURA.Text = "％"
        Me.lblURA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUAD
        '
        Me.lblUAD.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUAD.ForeColor = System.Drawing.Color.White
        Me.lblUAD.Location = New System.Drawing.Point(933, 257)
        Me.lblUAD.Name = "lblUAD"
        Me.lblUAD.Size = New System.Drawing.Size(72, 55)
        Me.lblUAD.TabIndex = 14
        Me.lblUAD.Text = "kg/㎥"
        Me.lblUAD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUAP
        '
        Me.lblUAP.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUAP.ForeColor = System.Drawing.Color.White
        Me.lblUAP.Location = New System.Drawing.Point(933, 196)
        Me.lblUAP.Name = "lblUAP"
        Me.lblUAP.Size = New System.Drawing.Size(60, 55)
        Me.lblUAP.TabIndex = 14
        Me.lblUAP.Text = "hPa"
        Me.lblUAP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUAL
        '
        Me.lblUAL.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUAL.ForeColor = System.Drawing.Color.White
        Me.lblUAL.Location = New System.Drawing.Point(933, 132)
        Me.lblUAL.Name = "lblUAL"
        Me.lblUAL.Size = New System.Drawing.Size(60, 55)
        Me.lblUAL.TabIndex = 14
        Me.lblUAL.Text = "m"
        Me.lblUAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUBP
        '
        Me.lblUBP.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUBP.ForeColor = System.Drawing.Color.White
        Me.lblUBP.Location = New System.Drawing.Point(933, 13)
        Me.lblUBP.Name = "lblUBP"
        Me.lblUBP.Size = New System.Drawing.Size(60, 55)
        Me.lblUBP.TabIndex = 14
        Me.lblUBP.Text = "hPa"
        Me.lblUBP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDA
        '
        Me.txtDA.BackColor = System.Drawing.Color.Black
        Me.txtDA.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDA.ForeColor = System.Drawing.Color.Crimson
        Me.txtDA.Location = New System.Drawing.Point(777, 74)
        Me.txtDA.Name = "txtDA"
        Me.txtDA.ReadOnly = True
        Me.txtDA.Size = New System.Drawing.Size(150, 55)
        Me.txtDA.TabIndex = 13
        Me.txtDA.TabStop = False
        Me.txtDA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRA
        '
        Me.txtRA.BackColor = System.Drawing.Color.Black
        Me.txtRA.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRA.ForeColor = System.Drawing.Color.Crimson
        Me.txtRA.Location = New System.Drawing.Point(777, 318)
        Me.txtRA.Name = "txtRA"
        Me.txtRA.ReadOnly = True
        Me.txtRA.Size = New System.Drawing.Size(150, 55)
        Me.txtRA.TabIndex = 13
        Me.txtRA.TabStop = False
        Me.txtRA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAD
        '
        Me.txtAD.BackColor = System.Drawing.Color.Black
        Me.txtAD.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAD.ForeColor = System.Drawing.Color.Crimson
        Me.txtAD.Location = New System.Drawing.Point(777, 257)
        Me.txtAD.Name = "txtAD"
        Me.txtAD.ReadOnly = True
        Me.txtAD.Size = New System.Drawing.Size(150, 55)
        Me.txtAD.TabIndex = 13
        Me.txtAD.TabStop = False
        Me.txtAD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRA
        '
        Me.lblRA.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRA.ForeColor = System.Drawing.Color.White
        Me.lblRA.Location = New System.Drawing.Point(661, 318)
        Me.lblRA.Name = "lblRA"
        Me.lblRA.Size = New System.Drawing.Size(110, 55)
        Me.lblRA.TabIndex = 12
        Me.lblRA.Text = "相対" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "空気密度"
        Me.lblRA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAP
        '
        Me.txtAP.BackColor = System.Drawing.Color.Black
        Me.txtAP.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAP.ForeColor = System.Drawing.Color.Crimson
        Me.txtAP.Location = New System.Drawing.Point(777, 196)
        Me.txtAP.Name = "txtAP"
        Me.txtAP.ReadOnly = True
        Me.txtAP.Size = New System.Drawing.Size(150, 55)
        Me.txtAP.TabIndex = 13
        Me.txtAP.TabStop = False
        Me.txtAP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAD
        '
        Me.lblAD.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAD.ForeColor = System.Drawing.Color.White
        Me.lblAD.Location = New System.Drawing.Point(661, 257)
        Me.lblAD.Name = "lblAD"
        Me.lblAD.Size = New System.Drawing.Size(110, 55)
        Me.lblAD.TabIndex = 12
        Me.lblAD.Text = "空気密度"
        Me.lblAD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAL
        '
        Me.txtAL.BackColor = System.Drawing.Color.Black
        Me.txtAL.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAL.ForeColor = System.Drawing.Color.Crimson
        Me.txtAL.Location = New System.Drawing.Point(777, 135)
        Me.txtAL.Name = "txtAL"
        Me.txtAL.ReadOnly = True
        Me.txtAL.Size = New System.Drawing.Size(150, 55)
        Me.txtAL.TabIndex = 13
        Me.txtAL.TabStop = False
        Me.txtAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAP
        '
        Me.lblAP.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAP.ForeColor = System.Drawing.Color.White
        Me.lblAP.Location = New System.Drawing.Point(661, 196)
        Me.lblAP.Name = "lblAP"
        Me.lblAP.Size = New System.Drawing.Size(110, 55)
        Me.lblAP.TabIndex = 12
        Me.lblAP.Text = "絶対気圧"
        Me.lblAP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBP
        '
        Me.txtBP.BackColor = System.Drawing.Color.Black
        Me.txtBP.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBP.ForeColor = System.Drawing.Color.Crimson
        Me.txtBP.Location = New System.Drawing.Point(777, 13)
        Me.txtBP.Name = "txtBP"
        Me.txtBP.ReadOnly = True
        Me.txtBP.Size = New System.Drawing.Size(150, 55)
        Me.txtBP.TabIndex = 13
        Me.txtBP.TabStop = False
        Me.txtBP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAL
        '
        Me.lblAL.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAL.ForeColor = System.Drawing.Color.White
        Me.lblAL.Location = New System.Drawing.Point(661, 135)
        Me.lblAL.Name = "lblAL"
        Me.lblAL.Size = New System.Drawing.Size(110, 55)
        Me.lblAL.TabIndex = 12
        Me.lblAL.Text = "高度"
        Me.lblAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDA
        '
        Me.lblDA.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDA.ForeColor = System.Drawing.Color.White
        Me.lblDA.Location = New System.Drawing.Point(661, 74)
        Me.lblDA.Name = "lblDA"
        Me.lblDA.Size = New System.Drawing.Size(110, 55)
        Me.lblDA.TabIndex = 12
        Me.lblDA.Text = "密度高度"
        Me.lblDA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBP
        '
        Me.lblBP.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBP.ForeColor = System.Drawing.Color.White
        Me.lblBP.Location = New System.Drawing.Point(661, 13)
        Me.lblBP.Name = "lblBP"
        Me.lblBP.Size = New System.Drawing.Size(110, 55)
        Me.lblBP.TabIndex = 12
        Me.lblBP.Text = "気圧"
        Me.lblBP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUTWL
        '
        Me.lblUTWL.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUTWL.ForeColor = System.Drawing.Color.White
        Me.lblUTWL.Location = New System.Drawing.Point(933, 440)
        Me.lblUTWL.Name = "lblUTWL"
        Me.lblUTWL.Size = New System.Drawing.Size(72, 55)
        Me.lblUTWL.TabIndex = 11
        Me.lblUTWL.Text = "w/㎡"
        Me.lblUTWL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUWBGT
        '
        Me.lblUWBGT.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUWBGT.ForeColor = System.Drawing.Color.White
        Me.lblUWBGT.Location = New System.Drawing.Point(933, 379)
        Me.lblUWBGT.Name = "lblUWBGT"
        Me.lblUWBGT.Size = New System.Drawing.Size(60, 55)
        Me.lblUWBGT.TabIndex = 11
        Me.lblUWBGT.Text = "℃"
        Me.lblUWBGT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUHR
        '
        Me.lblUHR.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUHR.ForeColor = System.Drawing.Color.White
        Me.lblUHR.Location = New System.Drawing.Point(595, 379)
        Me.lblUHR.Name = "lblUHR"
        Me.lblUHR.Size = New System.Drawing.Size(60, 55)
        Me.lblUHR.TabIndex = 11
        Me.lblUHR.Text = "g/kg"
        Me.lblUHR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUHI
        '
        Me.lblUHI.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUHI.ForeColor = System.Drawing.Color.White
        Me.lblUHI.Location = New System.Drawing.Point(595, 318)
        Me.lblUHI.Name = "lblUHI"
        Me.lblUHI.Size = New System.Drawing.Size(60, 55)
        Me.lblUHI.TabIndex = 11
        Me.lblUHI.Text = "℃"
        Me.lblUHI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUWC
        '
        Me.lblUWC.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUWC.ForeColor = System.Drawing.Color.White
        Me.lblUWC.Location = New System.Drawing.Point(595, 257)
        Me.lblUWC.Name = "lblUWC"
        Me.lblUWC.Size = New System.Drawing.Size(60, 55)
        Me.lblUWC.TabIndex = 11
        Me.lblUWC.Text = "℃"
        Me.lblUWC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUWB
        '
        Me.lblUWB.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUWB.ForeColor = System.Drawing.Color.White
        Me.lblUWB.Location = New System.Drawing.Point(595, 196)
        Me.lblUWB.Name = "lblUWB"
        Me.lblUWB.Size = New System.Drawing.Size(60, 55)
        Me.lblUWB.TabIndex = 11
        Me.lblUWB.Text = "℃"
        Me.lblUWB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUDP
        '
        Me.lblUDP.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUDP.ForeColor = System.Drawing.Color.White
        Me.lblUDP.Location = New System.Drawing.Point(595, 135)
        Me.lblUDP.Name = "lblUDP"
        Me.lblUDP.Size = New System.Drawing.Size(60, 55)
        Me.lblUDP.TabIndex = 11
        Me.lblUDP.Text = "℃"
        Me.lblUDP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblURH
        '
        Me.lblURH.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURH.ForeColor = System.Drawing.Color.White
        Me.lblURH.Location = New System.Drawing.Point(595, 74)
        Me.lblURH.Name = "lblURH"
        Me.lblURH.Size = New System.Drawing.Size(60, 55)
        Me.lblURH.TabIndex = 11
        Me.lblURH.Text = "％"
        Me.lblURH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTWL
        '
        Me.txtTWL.BackColor = System.Drawing.Color.Black
        Me.txtTWL.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTWL.ForeColor = System.Drawing.Color.Crimson
        Me.txtTWL.Location = New System.Drawing.Point(777, 440)
        Me.txtTWL.Name = "txtTWL"
        Me.txtTWL.ReadOnly = True
        Me.txtTWL.Size = New System.Drawing.Size(150, 55)
        Me.txtTWL.TabIndex = 10
        Me.txtTWL.TabStop = False
        Me.txtTWL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTWL
        '
        Me.lblTWL.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTWL.ForeColor = System.Drawing.Color.White
        Me.lblTWL.Location = New System.Drawing.Point(665, 440)
        Me.lblTWL.Name = "lblTWL"
        Me.lblTWL.Size = New System.Drawing.Size(106, 55)
        Me.lblTWL.TabIndex = 9
        Me.lblTWL.Text = "ＴＷＬ"
        Me.lblTWL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWBGT
        '
        Me.txtWBGT.BackColor = System.Drawing.Color.Black
        Me.txtWBGT.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtWBGT.ForeColor = System.Drawing.Color.Crimson
        Me.txtWBGT.Location = New System.Drawing.Point(777, 379)
        Me.txtWBGT.Name = "txtWBGT"
        Me.txtWBGT.ReadOnly = True
        Me.txtWBGT.Size = New System.Drawing.Size(150, 55)
        Me.txtWBGT.TabIndex = 10
        Me.txtWBGT.TabStop = False
        Me.txtWBGT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblWBGT
        '
        Me.lblWBGT.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWBGT.ForeColor = System.Drawing.Color.White
        Me.lblWBGT.Location = New System.Drawing.Point(665, 379)
        Me.lblWBGT.Name = "lblWBGT"
        Me.lblWBGT.Size = New System.Drawing.Size(106, 55)
        Me.lblWBGT.TabIndex = 9
        Me.lblWBGT.Text = "ＷＢＧＴ"
        Me.lblWBGT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHR
        '
        Me.txtHR.BackColor = System.Drawing.Color.Black
        Me.txtHR.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHR.ForeColor = System.Drawing.Color.Crimson
        Me.txtHR.Location = New System.Drawing.Point(439, 379)
        Me.txtHR.Name = "txtHR"
        Me.txtHR.ReadOnly = True
        Me.txtHR.Size = New System.Drawing.Size(150, 55)
        Me.txtHR.TabIndex = 10
        Me.txtHR.TabStop = False
        Me.txtHR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHR
        '
        Me.lblHR.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHR.ForeColor = System.Drawing.Color.White
        Me.lblHR.Location = New System.Drawing.Point(318, 379)
        Me.lblHR.Name = "lblHR"
        Me.lblHR.Size = New System.Drawing.Size(115, 55)
        Me.lblHR.TabIndex = 9
        Me.lblHR.Text = "混合比" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "絶対湿度"
        Me.lblHR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHI
        '
        Me.txtHI.BackColor = System.Drawing.Color.Black
        Me.txtHI.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHI.ForeColor = System.Drawing.Color.Crimson
        Me.txtHI.Location = New System.Drawing.Point(439, 318)
        Me.txtHI.Name = "txtHI"
        Me.txtHI.ReadOnly = True
        Me.txtHI.Size = New System.Drawing.Size(150, 55)
        Me.txtHI.TabIndex = 10
        Me.txtHI.TabStop = False
        Me.txtHI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHI
        '
        Me.lblHI.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHI.ForeColor = System.Drawing.Color.White
        Me.lblHI.Location = New System.Drawing.Point(318, 318)
        Me.lblHI.Name = "lblHI"
        Me.lblHI.Size = New System.Drawing.Size(115, 55)
        Me.lblHI.TabIndex = 9
        Me.lblHI.Text = "ヒート" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "インデックス" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblHI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWC
        '
        Me.txtWC.BackColor = System.Drawing.Color.Black
        Me.txtWC.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtWC.ForeColor = System.Drawing.Color.Crimson
        Me.txtWC.Location = New System.Drawing.Point(439, 257)
        Me.txtWC.Name = "txtWC"
        Me.txtWC.ReadOnly = True
        Me.txtWC.Size = New System.Drawing.Size(150, 55)
        Me.txtWC.TabIndex = 10
        Me.txtWC.TabStop = False
        Me.txtWC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblWC
        '
        Me.lblWC.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWC.ForeColor = System.Drawing.Color.White
        Me.lblWC.Location = New System.Drawing.Point(318, 257)
        Me.lblWC.Name = "lblWC"
        Me.lblWC.Size = New System.Drawing.Size(115, 55)
        Me.lblWC.TabIndex = 9
        Me.lblWC.Text = "体感温度"
        Me.lblWC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWB
        '
        Me.txtWB.BackColor = System.Drawing.Color.Black
        Me.txtWB.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtWB.ForeColor = System.Drawing.Color.Crimson
        Me.txtWB.Location = New System.Drawing.Point(439, 196)
        Me.txtWB.Name = "txtWB"
        Me.txtWB.ReadOnly = True
        Me.txtWB.Size = New System.Drawing.Size(150, 55)
        Me.txtWB.TabIndex = 10
        Me.txtWB.TabStop = False
        Me.txtWB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblWB
        '
        Me.lblWB.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWB.ForeColor = System.Drawing.Color.White
        Me.lblWB.Location = New System.Drawing.Point(318, 196)
        Me.lblWB.Name = "lblWB"
        Me.lblWB.Size = New System.Drawing.Size(115, 55)
        Me.lblWB.TabIndex = 9
        Me.lblWB.Text = "湿球温度"
        Me.lblWB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDP
        '
        Me.txtDP.BackColor = System.Drawing.Color.Black
        Me.txtDP.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDP.ForeColor = System.Drawing.Color.Crimson
        Me.txtDP.Location = New System.Drawing.Point(439, 135)
        Me.txtDP.Name = "txtDP"
        Me.txtDP.ReadOnly = True
        Me.txtDP.Size = New System.Drawing.Size(150, 55)
        Me.txtDP.TabIndex = 10
        Me.txtDP.TabStop = False
        Me.txtDP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDP
        '
        Me.lblDP.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDP.ForeColor = System.Drawing.Color.White
        Me.lblDP.Location = New System.Drawing.Point(318, 135)
        Me.lblDP.Name = "lblDP"
        Me.lblDP.Size = New System.Drawing.Size(115, 55)
        Me.lblDP.TabIndex = 9
        Me.lblDP.Text = "露点温度"
        Me.lblDP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRH
        '
        Me.txtRH.BackColor = System.Drawing.Color.Black
        Me.txtRH.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRH.ForeColor = System.Drawing.Color.Crimson
        Me.txtRH.Location = New System.Drawing.Point(439, 74)
        Me.txtRH.Name = "txtRH"
        Me.txtRH.ReadOnly = True
        Me.txtRH.Size = New System.Drawing.Size(150, 55)
        Me.txtRH.TabIndex = 10
        Me.txtRH.TabStop = False
        Me.txtRH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRH
        '
        Me.lblRH.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRH.ForeColor = System.Drawing.Color.White
        Me.lblRH.Location = New System.Drawing.Point(318, 74)
        Me.lblRH.Name = "lblRH"
        Me.lblRH.Size = New System.Drawing.Size(90, 55)
        Me.lblRH.TabIndex = 9
        Me.lblRH.Text = "湿度"
        Me.lblRH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUTP
        '
        Me.lblUTP.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUTP.ForeColor = System.Drawing.Color.White
        Me.lblUTP.Location = New System.Drawing.Point(595, 13)
        Me.lblUTP.Name = "lblUTP"
        Me.lblUTP.Size = New System.Drawing.Size(60, 55)
        Me.lblUTP.TabIndex = 8
        Me.lblUTP.Text = "℃"
        Me.lblUTP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTP
        '
        Me.txtTP.BackColor = System.Drawing.Color.Black
        Me.txtTP.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTP.ForeColor = System.Drawing.Color.Crimson
        Me.txtTP.Location = New System.Drawing.Point(439, 13)
        Me.txtTP.Name = "txtTP"
        Me.txtTP.ReadOnly = True
        Me.txtTP.Size = New System.Drawing.Size(150, 55)
        Me.txtTP.TabIndex = 7
        Me.txtTP.TabStop = False
        Me.txtTP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTP
        '
        Me.lblTP.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTP.ForeColor = System.Drawing.Color.White
        Me.lblTP.Location = New System.Drawing.Point(318, 13)
        Me.lblTP.Name = "lblTP"
        Me.lblTP.Size = New System.Drawing.Size(90, 55)
        Me.lblTP.TabIndex = 6
        Me.lblTP.Text = "温度"
        Me.lblTP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUWS
        '
        Me.lblUWS.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUWS.ForeColor = System.Drawing.Color.White
        Me.lblUWS.Location = New System.Drawing.Point(252, 13)
        Me.lblUWS.Name = "lblUWS"
        Me.lblUWS.Size = New System.Drawing.Size(60, 55)
        Me.lblUWS.TabIndex = 5
        Me.lblUWS.Text = "m/s"
        Me.lblUWS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWS
        '
        Me.txtWS.BackColor = System.Drawing.Color.Black
        Me.txtWS.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtWS.ForeColor = System.Drawing.Color.Crimson
        Me.txtWS.Location = New System.Drawing.Point(96, 13)
        Me.txtWS.Name = "txtWS"
        Me.txtWS.ReadOnly = True
        Me.txtWS.Size = New System.Drawing.Size(150, 55)
        Me.txtWS.TabIndex = 4
        Me.txtWS.TabStop = False
        Me.txtWS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblWS
        '
        Me.lblWS.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWS.ForeColor = System.Drawing.Color.White
        Me.lblWS.Location = New System.Drawing.Point(10, 13)
        Me.lblWS.Name = "lblWS"
        Me.lblWS.Size = New System.Drawing.Size(80, 55)
        Me.lblWS.TabIndex = 3
        Me.lblWS.Text = "風速"
        Me.lblWS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUAF2
        '
        Me.lblUAF2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUAF2.ForeColor = System.Drawing.Color.White
        Me.lblUAF2.Location = New System.Drawing.Point(87, 165)
        Me.lblUAF2.Name = "lblUAF2"
        Me.lblUAF2.Size = New System.Drawing.Size(159, 28)
        Me.lblUAF2.TabIndex = 2
        Me.lblUAF2.Text = "(形状設定は本体を確認のこと)"
        Me.lblUAF2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUAF
        '
        Me.lblUAF.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUAF.ForeColor = System.Drawing.Color.White
        Me.lblUAF.Location = New System.Drawing.Point(96, 132)
        Me.lblUAF.Name = "lblUAF"
        Me.lblUAF.Size = New System.Drawing.Size(150, 28)
        Me.lblUAF.TabIndex = 2
        Me.lblUAF.Text = "㎥/min"
        Me.lblUAF.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHW
        '
        Me.lblUHW.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUHW.ForeColor = System.Drawing.Color.White
        Me.lblUHW.Location = New System.Drawing.Point(252, 379)
        Me.lblUHW.Name = "lblUHW"
        Me.lblUHW.Size = New System.Drawing.Size(60, 55)
        Me.lblUHW.TabIndex = 2
        Me.lblUHW.Text = "m/s"
        Me.lblUHW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUCW
        '
        Me.lblUCW.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUCW.ForeColor = System.Drawing.Color.White
        Me.lblUCW.Location = New System.Drawing.Point(252, 318)
        Me.lblUCW.Name = "lblUCW"
        Me.lblUCW.Size = New System.Drawing.Size(60, 55)
        Me.lblUCW.TabIndex = 2
        Me.lblUCW.Text = "m/s"
        Me.lblUCW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUMG
        '
        Me.lblUMG.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUMG.ForeColor = System.Drawing.Color.White
        Me.lblUMG.Location = New System.Drawing.Point(252, 257)
        Me.lblUMG.Name = "lblUMG"
        Me.lblUMG.Size = New System.Drawing.Size(60, 55)
        Me.lblUMG.TabIndex = 2
        Me.lblUMG.Text = "度"
        Me.lblUMG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUTR
        '
        Me.lblUTR.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUTR.ForeColor = System.Drawing.Color.White
        Me.lblUTR.Location = New System.Drawing.Point(252, 196)
        Me.lblUTR.Name = "lblUTR"
        Me.lblUTR.Size = New System.Drawing.Size(60, 55)
        Me.lblUTR.TabIndex = 2
        Me.lblUTR.Text = "度"
        Me.lblUTR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAF
        '
        Me.txtAF.BackColor = System.Drawing.Color.Black
        Me.txtAF.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAF.ForeColor = System.Drawing.Color.Crimson
        Me.txtAF.Location = New System.Drawing.Point(96, 74)
        Me.txtAF.Name = "txtAF"
        Me.txtAF.ReadOnly = True
        Me.txtAF.Size = New System.Drawing.Size(150, 55)
        Me.txtAF.TabIndex = 1
        Me.txtAF.TabStop = False
        Me.txtAF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAF
        '
        Me.lblAF.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAF.ForeColor = System.Drawing.Color.White
        Me.lblAF.Location = New System.Drawing.Point(10, 74)
        Me.lblAF.Name = "lblAF"
        Me.lblAF.Size = New System.Drawing.Size(80, 55)
        Me.lblAF.TabIndex = 0
        Me.lblAF.Text = "風量"
        Me.lblAF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHW
        '
        Me.txtHW.BackColor = System.Drawing.Color.Black
        Me.txtHW.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHW.ForeColor = System.Drawing.Color.Crimson
        Me.txtHW.Location = New System.Drawing.Point(96, 379)
        Me.txtHW.Name = "txtHW"
        Me.txtHW.ReadOnly = True
        Me.txtHW.Size = New System.Drawing.Size(150, 55)
        Me.txtHW.TabIndex = 1
        Me.txtHW.TabStop = False
        Me.txtHW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHW
        '
        Me.lblHW.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHW.ForeColor = System.Drawing.Color.White
        Me.lblHW.Location = New System.Drawing.Point(10, 379)
        Me.lblHW.Name = "lblHW"
        Me.lblHW.Size = New System.Drawing.Size(80, 55)
        Me.lblHW.TabIndex = 0
        Me.lblHW.Text = "対向" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "風速"
        Me.lblHW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCW
        '
        Me.txtCW.BackColor = System.Drawing.Color.Black
        Me.txtCW.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCW.ForeColor = System.Drawing.Color.Crimson
        Me.txtCW.Location = New System.Drawing.Point(96, 318)
        Me.txtCW.Name = "txtCW"
        Me.txtCW.ReadOnly = True
        Me.txtCW.Size = New System.Drawing.Size(150, 55)
        Me.txtCW.TabIndex = 1
        Me.txtCW.TabStop = False
        Me.txtCW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCW
        '
        Me.lblCW.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCW.ForeColor = System.Drawing.Color.White
        Me.lblCW.Location = New System.Drawing.Point(10, 318)
        Me.lblCW.Name = "lblCW"
        Me.lblCW.Size = New System.Drawing.Size(80, 55)
        Me.lblCW.TabIndex = 0
        Me.lblCW.Text = "直交" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "風速"
        Me.lblCW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMG
        '
        Me.txtMG.BackColor = System.Drawing.Color.Black
        Me.txtMG.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMG.ForeColor = System.Drawing.Color.Crimson
        Me.txtMG.Location = New System.Drawing.Point(96, 257)
        Me.txtMG.Name = "txtMG"
        Me.txtMG.ReadOnly = True
        Me.txtMG.Size = New System.Drawing.Size(150, 55)
        Me.txtMG.TabIndex = 1
        Me.txtMG.TabStop = False
        Me.txtMG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMG
        '
        Me.lblMG.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMG.ForeColor = System.Drawing.Color.White
        Me.lblMG.Location = New System.Drawing.Point(10, 257)
        Me.lblMG.Name = "lblMG"
        Me.lblMG.Size = New System.Drawing.Size(80, 55)
        Me.lblMG.TabIndex = 0
        Me.lblMG.Text = "方位" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(磁北)"
        Me.lblMG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTR
        '
        Me.txtTR.BackColor = System.Drawing.Color.Black
        Me.txtTR.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTR.ForeColor = System.Drawing.Color.Crimson
        Me.txtTR.Location = New System.Drawing.Point(96, 196)
        Me.txtTR.Name = "txtTR"
        Me.txtTR.ReadOnly = True
        Me.txtTR.Size = New System.Drawing.Size(150, 55)
        Me.txtTR.TabIndex = 1
        Me.txtTR.TabStop = False
        Me.txtTR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTR
        '
        Me.lblTR.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTR.ForeColor = System.Drawing.Color.White
        Me.lblTR.Location = New System.Drawing.Point(10, 196)
        Me.lblTR.Name = "lblTR"
        Me.lblTR.Size = New System.Drawing.Size(80, 55)
        Me.lblTR.TabIndex = 0
        Me.lblTR.Text = "方位" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(真北)"
        Me.lblTR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDownload
        '
        Me.btnDownload.Location = New System.Drawing.Point(570, 16)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(89, 34)
        Me.btnDownload.TabIndex = 3
        Me.btnDownload.Text = "本体記録データ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "読み出し..."
        Me.btnDownload.UseVisualStyleBackColor = True
        '
        'txtDownload
        '
        Me.txtDownload.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDownload.Location = New System.Drawing.Point(56, 271)
        Me.txtDownload.Multiline = True
        Me.txtDownload.Name = "txtDownload"
        Me.txtDownload.ReadOnly = True
        Me.txtDownload.Size = New System.Drawing.Size(497, 73)
        Me.txtDownload.TabIndex = 9
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.設定ToolStripMenuItem, Me.ヘルプToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 26)
        Me.MenuStrip1.TabIndex = 17
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniOpenDataFolder, Me.mniEnd})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripMenuItem1.Text = "ファイル(&F)"
        '
        'mniOpenDataFolder
        '
        Me.mniOpenDataFolder.Name = "mniOpenDataFolder"
        Me.mniOpenDataFolder.Size = New System.Drawing.Size(215, 22)
        Me.mniOpenDataFolder.Text = "データフォルダを開く(&O)"
        '
        'mniEnd
        '
        Me.mniEnd.Name = "mniEnd"
        Me.mniEnd.Size = New System.Drawing.Size(215, 22)
        Me.mniEnd.Text = "終了...(&X)"
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniSystemSettings})
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.Size = New System.Drawing.Size(62, 22)
        Me.設定ToolStripMenuItem.Text = "設定(&S)"
        '
        'mniSystemSettings
        '
        Me.mniSystemSettings.Name = "mniSystemSettings"
        Me.mniSystemSettings.Size = New System.Drawing.Size(177, 22)
        Me.mniSystemSettings.Text = "システム設定...(&y)"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniUser, Me.mniAbout})
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(75, 22)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'mniUser
        '
        Me.mniUser.Name = "mniUser"
        Me.mniUser.Size = New System.Drawing.Size(179, 22)
        Me.mniUser.Text = "ユーザー登録...(&U)"
        '
        'mniAbout
        '
        Me.mniAbout.Name = "mniAbout"
        Me.mniAbout.Size = New System.Drawing.Size(179, 22)
        Me.mniAbout.Text = "about(&A)..."
        '
        'pnlControlPanel
        '
        Me.pnlControlPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlControlPanel.Controls.Add(Me.cmbPortNameGPS)
        Me.pnlControlPanel.Controls.Add(Me.Label1)
        Me.pnlControlPanel.Controls.Add(Me.chkPortOpenGPS)
        Me.pnlControlPanel.Controls.Add(Me.btnOpenFolder)
        Me.pnlControlPanel.Controls.Add(Me.Label13)
        Me.pnlControlPanel.Controls.Add(Me.Label15)
        Me.pnlControlPanel.Controls.Add(Me.Label11)
        Me.pnlControlPanel.Controls.Add(Me.Label17)
        Me.pnlControlPanel.Controls.Add(Me.Label16)
        Me.pnlControlPanel.Controls.Add(Me.Label14)
        Me.pnlControlPanel.Controls.Add(Me.Label12)
        Me.pnlControlPanel.Controls.Add(Me.lblControlPanel)
        Me.pnlControlPanel.Controls.Add(Me.cmbAutoPoll)
        Me.pnlControlPanel.Controls.Add(Me.Button1)
        Me.pnlControlPanel.Controls.Add(Me.cmbPortName)
        Me.pnlControlPanel.Controls.Add(Me.txtDownload)
        Me.pnlControlPanel.Controls.Add(Me.btnSend)
        Me.pnlControlPanel.Controls.Add(Me.btnDownload)
        Me.pnlControlPanel.Controls.Add(Me.chkPortOpen)
        Me.pnlControlPanel.Controls.Add(Me.lstLog)
        Me.pnlControlPanel.Controls.Add(Me.txtLogID)
        Me.pnlControlPanel.Controls.Add(Me.TextBox1)
        Me.pnlControlPanel.Controls.Add(Me.btnAdjustClock)
        Me.pnlControlPanel.Controls.Add(Me.chkAutoPoll)
        Me.pnlControlPanel.Controls.Add(Me.txtData)
        Me.pnlControlPanel.Controls.Add(Me.txtLogData)
        Me.pnlControlPanel.Controls.Add(Me.pgbData)
        Me.pnlControlPanel.Controls.Add(Me.pgbID)
        Me.pnlControlPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlControlPanel.Location = New System.Drawing.Point(0, 591)
        Me.pnlControlPanel.Name = "pnlControlPanel"
        Me.pnlControlPanel.Size = New System.Drawing.Size(1008, 55)
        Me.pnlControlPanel.TabIndex = 18
        '
        'cmbPortNameGPS
        '
        Me.cmbPortNameGPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPortNameGPS.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPortNameGPS.FormattingEnabled = True
        Me.cmbPortNameGPS.Location = New System.Drawing.Point(855, 18)
        Me.cmbPortNameGPS.Name = "cmbPortNameGPS"
        Me.cmbPortNameGPS.Size = New System.Drawing.Size(90, 32)
        Me.cmbPortNameGPS.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(791, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 24)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "GPS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "COMポート"
        '
        'chkPortOpenGPS
        '
        Me.chkPortOpenGPS.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkPortOpenGPS.BackColor = System.Drawing.Color.Yellow
        Me.chkPortOpenGPS.Checked = True
        Me.chkPortOpenGPS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPortOpenGPS.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPortOpenGPS.Location = New System.Drawing.Point(951, 18)
        Me.chkPortOpenGPS.Name = "chkPortOpenGPS"
        Me.chkPortOpenGPS.Size = New System.Drawing.Size(50, 32)
        Me.chkPortOpenGPS.TabIndex = 24
        Me.chkPortOpenGPS.Text = "通信"
        Me.chkPortOpenGPS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkPortOpenGPS.UseVisualStyleBackColor = False
        '
        'btnOpenFolder
        '
        Me.btnOpenFolder.Location = New System.Drawing.Point(559, 321)
        Me.btnOpenFolder.Name = "btnOpenFolder"
        Me.btnOpenFolder.Size = New System.Drawing.Size(75, 23)
        Me.btnOpenFolder.TabIndex = 6
        Me.btnOpenFolder.Text = "フォルダを開く"
        Me.btnOpenFolder.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(401, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 16)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "測定間隔"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(4, 274)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 36)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "データ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "読み出し" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "結果"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 185)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 36)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "スナップ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ショット" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "データ"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(638, 61)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(99, 12)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "スナップショットデータ"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(807, 59)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 12)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "機器情報"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 61)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 12)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "通信ログ"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(144, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 16)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "COMポート"
        '
        'lblControlPanel
        '
        Me.lblControlPanel.AutoSize = True
        Me.lblControlPanel.BackColor = System.Drawing.Color.Silver
        Me.lblControlPanel.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblControlPanel.Location = New System.Drawing.Point(3, 18)
        Me.lblControlPanel.Name = "lblControlPanel"
        Me.lblControlPanel.Size = New System.Drawing.Size(135, 32)
        Me.lblControlPanel.TabIndex = 19
        Me.lblControlPanel.Text = "▲コントロールパネル" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Control Panel"
        Me.lblControlPanel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblControlPanel, "コントロールパネル拡張")
        '
        'cmbAutoPoll
        '
        Me.cmbAutoPoll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAutoPoll.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbAutoPoll.FormattingEnabled = True
        Me.cmbAutoPoll.Items.AddRange(New Object() {"なし", "3秒", "5秒", "6秒", "10秒", "15秒", "20秒", "30秒", "60秒"})
        Me.cmbAutoPoll.Location = New System.Drawing.Point(479, 16)
        Me.cmbAutoPoll.Name = "cmbAutoPoll"
        Me.cmbAutoPoll.Size = New System.Drawing.Size(85, 32)
        Me.cmbAutoPoll.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(640, 350)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "通信設定..."
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'comGps
        '
        '
        'bgwGPS
        '
        Me.bgwGPS.WorkerReportsProgress = True
        Me.bgwGPS.WorkerSupportsCancellation = True
        '
        'DsSatellite1
        '
        Me.DsSatellite1.DataSetName = "dsSatellite"
        Me.DsSatellite1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'tmrTips
        '
        '
        'frmEnviroMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 686)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlControlPanel)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 724)
        Me.MinimumSize = New System.Drawing.Size(1024, 500)
        Me.Name = "frmEnviroMonitor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enviro. Monitor"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtWeatherDataBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsWeatherData1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGPS.ResumeLayout(False)
        Me.grpGPS.PerformLayout()
        CType(Me.chtSatellite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlControlPanel.ResumeLayout(False)
        Me.pnlControlPanel.PerformLayout()
        CType(Me.DsSatellite1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
