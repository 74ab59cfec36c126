' Serial-port link to the instrument for the monitor form, from port opening through command
' polling and reply parsing to timeout recovery. Load restores settings, fills the port lists and
' starts Timer1 and the bgwRecv and bgwGPS workers. Opening the port arms tmrPoll, which sends
' commands through SendCmd on a schedule keyed to the clock second. Received chunks go from
' SerialPort1_DataReceived into mqueRecv under micRecv.SyncRoot. evtRecv then wakes bgwRecv, which
' cuts the stream into messages. bgwRecv_ProgressChanged drains those messages on the UI thread
' and either starts tmrPrompt or restarts tmrTimeOut, whose tick resets menmCommand and the
' tmrPoll.Tag startup counter.
Imports System.Text
Imports System.Runtime.InteropServices.Marshal
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Environment
Imports System.Threading
Partial Public Class frmEnviroMonitor
    Inherits System.Windows.Forms.Form

    Private Shared mqueLogMsg As New Queue(Of String)

    Private Sub frmEnviroMonitor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub


    ''' <summary>
    ''' Keystrokes are forwarded only while cmbAutoPoll is at index 0, the same index at which
    ''' tmrPoll sends no scheduled commands. Each listed key maps to a single letter sent as a
    ''' keystroke command; any other key leaves strKeys empty, so nothing is sent.
    ''' </summary>
    Private Sub frmEnviroMonitor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim strKeys As String
        If cmbAutoPoll.SelectedIndex = 0 Then
            strKeys = ""
            Select Case e.KeyCode
                Case Keys.W
                    strKeys = strKeys & "U"
                Case Keys.X
                    strKeys = strKeys & "D"
                Case Keys.A
                    strKeys = strKeys & "L"
                Case Keys.D
                    strKeys = strKeys & "R"
                Case Keys.S
                    strKeys = strKeys & "C"
                Case Keys.Z
                    strKeys = strKeys & "P"
                Case Keys.E
                    strKeys = strKeys & "B"
                Case Keys.Q
                    strKeys = strKeys & "G"
                Case Else
                    strKeys = ""
            End Select
            If strKeys.Length > 0 Then
                SendCmd(command.keystroke, strKeys)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Settings are upgraded and the folders are resolved before anything reads them. Both workers
    ''' are started before any port can be opened, so bgwRecv is already waiting on evtRecv when the
    ''' first bytes arrive.
    ''' </summary>
    Private Sub frmEnviroMonitor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strPort As String

        ' IsUpgraded is saved as True right after Upgrade, so the upgrade runs only on the first
        ' launch that finds it False.
        If My.Settings.IsUpgraded = False Then
            My.Settings.Upgrade()
            My.Settings.IsUpgraded = True
            My.Settings.Save()
        End If

        ' Demo mode is enabled when the DemoMode setting equals the machine name, compared
        ' case-insensitively.
        If My.Settings.DemoMode.ToUpper = Environment.MachineName.ToUpper Then
            mbolDemoMode = True
        End If

        ' A missing root folder falls back to MyDocuments\EnviroMonitor. The img and data folders
        ' below are derived from mstrStorePath, so the root has to be resolved first; these
        ' settings changes are not saved here.
        If Directory.Exists(My.Settings.RootFolder) = False Then
            mstrStorePath = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\EnviroMonitor"
            My.Settings.RootFolder = mstrStorePath
        Else
            mstrStorePath = My.Settings.RootFolder
        End If
        If Directory.Exists(My.Settings.ExtraFolderShapShot) = False Then
            My.Settings.ExtraFolderShapShot = mstrStorePath & "\img"
        End If
        If Directory.Exists(My.Settings.ExtraFolderJson) = False Then
            My.Settings.ExtraFolderJson = mstrStorePath & "\data"
        End If

        pnlControlPanel.Height = 60

        ' The checkbox stays disabled until a port is selected; setting SelectedItem below raises
        ' cmbPortName_SelectedIndexChanged, which enables it only if the saved port is in the
        ' list.
        chkPortOpen.Enabled = False

        cmbPortName.Sorted = True
        cmbPortNameGPS.Sorted = True
        For Each strPort In My.Computer.Ports.SerialPortNames
            cmbPortName.Items.Add(strPort)
            cmbPortNameGPS.Items.Add(strPort)

        Next

        cmbPortName.SelectedItem = My.Settings.ComPort
        cmbPortNameGPS.SelectedItem = My.Settings.ComPortGPS

        ' If the saved polling interval is not among the items, SelectedIndex stays -1 and index 1
        ' is used instead, so automatic polling is on by default.
        cmbAutoPoll.SelectedItem = My.Settings.PollingInterval
        If cmbAutoPoll.SelectedIndex < 0 Then
            cmbAutoPoll.SelectedIndex = 1
        End If

        ' pgbID counts seconds, one step per second in Timer1_Tick, and stops at 60.
        pgbID.Minimum = 0
        pgbID.Maximum = 60
        pgbID.Value = 0

        pgbData.Minimum = 0
        pgbData.Value = 0

        pgbBattery.Minimum = 0
        pgbBattery.Maximum = 100
        pgbBattery.Value = 0

        ' IsDispGps = 0 narrows the GPS group and hides the coordinate boxes; any other value
        ' widens it and shows them.
        If My.Settings.IsDispGps = 0 Then
            grpGPS.Left = 700
            grpGPS.Width = 300
            txtGPSlat.Visible = False
            txtGPSlon.Visible = False
            txtGPSalt.Visible = False
            lblGPGGA.Visible = False
        Else
            grpGPS.Left = 322
            grpGPS.Width = 680
            txtGPSlat.Visible = True
            txtGPSlon.Visible = True
            txtGPSalt.Visible = True
            lblGPGGA.Visible = True
        End If

        ' WindDirPic 0 hides the wind-direction picture, 1 labels it with lblTR's text and any
        ' other value uses lblMG's text.
        If My.Settings.WindDirPic = 0 Then
            lblWd.Visible = False
            picWd.Visible = False
        Else
            lblWd.Visible = True
            picWd.Visible = True
            If My.Settings.WindDirPic = 1 Then
                lblWd.Text = lblTR.Text
            Else
                lblWd.Text = lblMG.Text
            End If
        End If

        chtSatellite.DataSource = Me.DsSatellite1.dtSatellite

        ' Timer1 ticks every 100 ms, but Timer1_Tick acts only when the clock second changes,
        ' giving roughly one update per second that lags by at most about 100 ms.
        Timer1.Interval = 100
        Timer1.Enabled = True

        bgwRecv.WorkerReportsProgress = True
        bgwRecv.WorkerSupportsCancellation = True
        bgwRecv.RunWorkerAsync()

        bgwGPS.WorkerReportsProgress = True
        bgwGPS.WorkerSupportsCancellation = True
        bgwGPS.RunWorkerAsync()

        SetWindDirUnit()

        Chart1.DataSource = Me.DsWeatherData1.dtWeatherData
        Chart1.DataBind()

        mfrmGraph = New frmTrendGraph(Me)

    End Sub

    ''' <summary>
    ''' The text is written as typed with a CR terminator; write failures are ignored, and nothing
    ''' is sent while the port is closed.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        If SerialPort1.IsOpen() Then
            Try
                SerialPort1.Write(TextBox1.Text & ControlChars.Cr)
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Opening uses 9600 baud, 8 data bits, no parity, one stop bit, no handshake and DTR on.
    ''' tmrPoll.Tag = 2 counts startup requests: in tmrPoll_Tick an even second sends dtreq (Tag
    ''' 2→1), then the next idle second sends id (Tag 1→0), and only then does regular polling
    ''' begin.
    ''' </summary>
    Private Sub chkPortOpen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPortOpen.CheckedChanged

        If chkPortOpen.Checked Then
            If cmbPortName.SelectedIndex < 0 Then
                ' Clearing Checked here re-enters this handler with Checked False, so the close
                ' branch runs and the info text is reset.
                chkPortOpen.Checked = False
                Exit Sub
            End If

            Try
                cmbPortName.Enabled = False
                SerialPort1.PortName = cmbPortName.SelectedItem
                SerialPort1.BaudRate = 9600
                SerialPort1.DataBits = 8
                SerialPort1.Parity = IO.Ports.Parity.None
                SerialPort1.StopBits = IO.Ports.StopBits.One
                SerialPort1.Handshake = IO.Ports.Handshake.None
                SerialPort1.ReceivedBytesThreshold = 1
                SerialPort1.DtrEnable = True
                SerialPort1.Open()
                chkPortOpen.BackColor = Color.Green

                menmCommand = command.none
                tmrPoll.Tag = 2
                tmrPoll.Interval = 100
                tmrPoll.Enabled = True

                ' The port name is saved only when it differs from the stored one, avoiding a
                ' settings write on every open.
                If My.Settings.ComPort <> SerialPort1.PortName Then
                    My.Settings.ComPort = SerialPort1.PortName
                    My.Settings.Save()

                End If

            Catch ex As Exception
                chkPortOpen.Checked = False
                Call MessageBox.Show(ex.Message)

            End Try

        Else
            ' Polling is stopped and menmCommand is cleared before closing, so tmrPoll issues no
            ' further commands on the closed port; close errors are ignored.
            tmrPoll.Enabled = False
            cmbPortName.Enabled = True
            menmCommand = command.none
            btnDownload.Enabled = True

            Try
                SerialPort1.Close()
            Catch ex As Exception
            End Try
            chkPortOpen.BackColor = Color.Yellow
            SetInfo("COMポートを選択して「通信」ボタンを" & ControlChars.CrLf &
            "クリックすると、データの受信・保存が開始されます。", True)

        End If
    End Sub


    Private Sub cmbPortName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPortName.SelectedIndexChanged
        If cmbPortName.SelectedIndex < 0 Then
            Exit Sub
        End If
        chkPortOpen.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim dtmNow As DateTime = Date.Now
        Dim intRemain As Integer

        ' Only the seconds field is compared, so the body runs once per new second, whatever the
        ' tick count.
        If mdtmPrev.Second <> dtmNow.Second Then
            lblDateTime.Text = dtmNow.ToString("yyyy/MM/dd") & ControlChars.CrLf & dtmNow.ToString("HH:mm:ss")
            mdtmPrev = dtmNow


            If chkPortOpen.Checked Then
                If pgbID.Value < pgbID.Maximum Then
                    pgbID.Value += 1
                End If
                ' During a download the bar shows mintNumOfLines clamped to Maximum; otherwise it
                ' just advances one step per second until full.
                If pgbData.Value < pgbData.Maximum Then
                    If menmCommand = command.download Then
                        Try
                            If mintNumOfLines <= pgbData.Maximum Then
                                pgbData.Value = mintNumOfLines
                            Else
                                pgbData.Value = pgbData.Maximum
                            End If
                        Catch ex As Exception
                        End Try
                    Else
                        pgbData.Value += 1
                    End If
                End If
            End If

            ' Battery values outside 0..100 show 0. Below 15 the bar blinks to 0 on even seconds,
            ' and from 15 to 29 it blinks on seconds divisible by 3. For example, with bat = 20
            ' the bar shows 0 at second 21 and 20 at second 22.
            If mFilePriFix_t.bat < 0 OrElse 100 < mFilePriFix_t.bat Then
                pgbBattery.Value = 0
            Else
                Select Case mFilePriFix_t.bat
                    Case Is < 15
                        If dtmNow.Second Mod 2 = 0 Then
                            pgbBattery.Value = 0
                        Else
                            pgbBattery.Value = mFilePriFix_t.bat
                        End If
                    Case Is < 30
                        If dtmNow.Second Mod 3 = 0 Then
                            pgbBattery.Value = 0
                        Else
                            pgbBattery.Value = mFilePriFix_t.bat
                        End If

                    Case Else
                        pgbBattery.Value = mFilePriFix_t.bat
                End Select
            End If

            ' For a limited user, elapsed minutes since mdtmBoot are rounded by CInt. Once they
            ' exceed LIMITEDMIN, clearing chkPortOpen closes the port through its handler before
            ' the form closes; otherwise the title shows the minutes left.
            If mbolUser = False Then
                intRemain = CInt(dtmNow.Subtract(mdtmBoot).TotalMinutes)
                If intRemain > LIMITEDMIN Then
                    Timer1.Enabled = False
                    If chkPortOpen.Checked Then
                        chkPortOpen.Checked = False
                    End If
                    cmbPortName.Enabled = False
                    chkPortOpen.Enabled = False
                    MessageBox.Show("使用制限版です。" & ControlChars.CrLf &
                                    ControlChars.CrLf & "終了します。", "Enviro. Monitor",
                                     MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Close()
                Else
                    Me.Text = "Enviro. Monitor" & " - limited (remain " & (LIMITEDMIN - intRemain).ToString("0") & "min. )"
                End If
            End If

            ' AutoSave runs once a minute at second 2; if the UI thread is blocked across that
            ' second, that minute's save is skipped.
            If dtmNow.Second = 2 Then
                AutoSave()
            End If

            ' The map receives the current position as "lat,long" once a minute.
            If dtmNow.Second = 30 Then
                mfrmMap.UpdatePosition(mGPSLat_deg & "," & mGPSLong_deg)
            End If

        End If
    End Sub
    ''' <summary>
    ''' tmrPoll is disabled for the duration of the handler and re-enabled at the end, so a slow
    ''' SendCmd cannot cause overlapping ticks.
    ''' </summary>
    Private Sub tmrPoll_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPoll.Tick
        Dim dtmNow As DateTime = DateTime.Now

        tmrPoll.Enabled = False

        ' A snapshot is deferred by one tick: a poll-interval second sets bolPollDelay and a 200
        ' ms interval, and the snap is sent on the next tick. The snap goes out only if still
        ' idle; if a command is pending by then, the flag is dropped without sending.
        If btnDownload.Enabled AndAlso (menmCommand = command.none) Then
            If bolPollDelay Then
                bolPollDelay = False
                mdtmReqSnap = dtmNow
                SendCmd(command.snap, "")
                tmrPoll.Interval = 100
            End If

        Else
            bolPollDelay = False
        End If

        If mdtmPrevPoll.Second <> dtmNow.Second Then
            mdtmPrevPoll = dtmNow

            ' Index 0 means no automatic polling; otherwise commands go out only when idle
            ' (btnDownload enabled and no command pending).
            If cmbAutoPoll.SelectedIndex < 1 Then
                ' nothing to do
            ElseIf btnDownload.Enabled AndAlso (menmCommand = command.none) Then
                ' Select Case True takes the first matching case, so the startup dtreq/id requests
                ' counted by Tag take precedence over scheduled polling.
                Select Case True
                    Case tmrPoll.Tag > 1 AndAlso (dtmNow.Second Mod 2) = 0
                        ' initialize
                        SendCmd(command.dtreq, "")
                        tmrPoll.Tag -= 1
                    Case tmrPoll.Tag > 0
                        ' initialize

                        SendCmd(command.id, "")
                        tmrPoll.Tag -= 1
                    ' Example with mintPollInterval 15 and mintPollIntervalCmd 3: seconds 0, 15,
                    ' 30 and 45 arm a snapshot. At 3, 18, 33 and 48, second 33 sends dtreq, 48
                    ' sends id, and the others act on mintDtSetHook. At 6, 21, 36 and 51, dtset is
                    ' sent if the hook is 1.
                    Case mintPollInterval <> 0 AndAlso dtmNow.Second Mod mintPollInterval = 0
                        bolPollDelay = True
                        tmrPoll.Interval = 200

                    Case mintPollInterval <> 0 AndAlso dtmNow.Second Mod mintPollInterval = mintPollIntervalCmd
                        If dtmNow.Second = (30 + mintPollIntervalCmd) Then
                            SendCmd(command.dtreq, "")
                            ' With auto-adjust on, the request at minute 31 arms mintDtSetHook, so
                            ' a dtset follows at the next matching slot. A hook value of 2 first
                            ' sends dtreq and then, with auto-adjust on, re-arms itself as 1.
                            If My.Settings.IsAutoAdjustKestrel = 1 AndAlso dtmNow.Minute = 31 Then
                                mintDtSetHook = 1
                            End If
                        ElseIf dtmNow.Second = (45 + mintPollIntervalCmd) Then
                            SendCmd(command.id, "")
                        Else
                            Select Case mintDtSetHook
                                Case 1
                                    SendCmd(command.dtset, "")
                                    mintDtSetHook = 0
                                Case 2
                                    SendCmd(command.dtreq, "")
                                    If My.Settings.IsAutoAdjustKestrel = 1 Then
                                        mintDtSetHook = 1
                                    Else
                                        mintDtSetHook = 0
                                    End If
                            End Select
                        End If
                    Case mintPollInterval <> 0 AndAlso dtmNow.Second Mod mintPollInterval = mintPollIntervalCmd * 2
                        Select Case mintDtSetHook
                            Case 1
                                SendCmd(command.dtset, "")
                                mintDtSetHook = 0
                        End Select

                End Select
            End If

            ' The log is flushed once per second, whether or not a command was sent.
            AddLogFlush()
        End If
        tmrPoll.Enabled = True
    End Sub

    ''' <summary>
    ''' This runs on a non-UI thread. Up to 1024 chars are read and wrapped in a new StringBuilder,
    ''' then queued under micRecv.SyncRoot. The event is set only when something is queued, and read
    ''' errors are ignored.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        Dim iRead As Integer
        Dim sbRecv As New StringBuilder
        Dim bin(1024) As Char

        Try
            iRead = SerialPort1.Read(bin, 0, 1024)
            If iRead > 0 Then

                SyncLock micRecv.SyncRoot
                    mqueRecv.Enqueue(sbRecv.Append(bin, 0, iRead))
                End SyncLock


            End If

        Catch ex As Exception

        End Try

        If mqueRecv.Count > 0 Then

            evtRecv.Set()
        End If

    End Sub

    Private Sub SerialPort1_ErrorReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles SerialPort1.ErrorReceived

    End Sub

    Private Sub SerialPort1_PinChanged(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialPinChangedEventArgs) Handles SerialPort1.PinChanged

    End Sub


    Private Sub bgwRecv_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles bgwRecv.Disposed

    End Sub

    ''' <summary>
    ''' Chunks are merged into msbRecv, and a message is cut after CR LF or after the prompt "&gt;
    ''' ". mstrRecvPrev persists across chunks, so a CR ending one chunk and an LF starting the next
    ''' still split correctly. An LF without a preceding CR keeps accumulating.
    ''' </summary>
    Private Sub bgwRecv_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwRecv.DoWork
        Dim c As String
        Dim sbRes As StringBuilder
        Dim intProgress As Integer = 0
        Dim j As Integer


        Do Until bgwRecv.CancellationPending
            ' Cancellation is checked on every pass; the one-second wait bounds how long it can
            ' go unnoticed when no data arrives.
            If evtRecv.WaitOne(1000) = False Then
                If bgwRecv.CancellationPending Then

                    Exit Do
                End If
                Continue Do
            End If
            ' Reset comes before draining: a Set that arrives during the drain leaves the event
            ' signalled, so that data is picked up on the next pass.
            evtRecv.Reset()
            Do While 0 < mqueRecv.Count
                SyncLock micRecv.SyncRoot
                    sbRes = mqueRecv.Dequeue
                End SyncLock
                If sbRes IsNot Nothing Then

                    For j = 0 To sbRes.Length - 1
                        c = sbRes(j)
                        msbRecv.Append(c)
                        Select Case c
                            Case ControlChars.Lf
                                If mstrRecvPrev = ControlChars.Cr Then
                                    ' last byte of prompt
                                    SyncLock micRecvText
                                        mqueRecvText.Enqueue(msbRecv.ToString)
                                    End SyncLock
                                    msbRecv.Remove(0, msbRecv.Length)
                                Else
                                    System.Diagnostics.Debug.WriteLine("")
                                End If
                            Case " "c
                                If mstrRecvPrev = ">"c Then
                                    ' 2nd.char of prompt
                                    SyncLock micRecvText
                                        mqueRecvText.Enqueue(msbRecv.ToString)
                                    End SyncLock
                                    msbRecv.Remove(0, msbRecv.Length)
                                End If
                        End Select
                        mstrRecvPrev = c
                    Next
                End If
            Loop
            ' The progress value is always 0; the call only marshals control to
            ' bgwRecv_ProgressChanged on the UI thread, which pulls the messages from mqueRecvText
            ' itself.
            bgwRecv.ReportProgress(intProgress)
        Loop
    End Sub

    ''' <summary>
    ''' All queued messages are drained in one call, and later calls may then find the queue empty
    ''' and do nothing. intProgress ends as the result for the last message. For "ABC\r\n" followed
    ''' by "&gt; ", it is 1, so tmrPrompt starts.
    ''' </summary>
    Private Sub bgwRecv_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwRecv.ProgressChanged
        Dim strRes As String = ""
        Dim intProgress As Integer

        intProgress = 0
        If 0 < mqueRecvText.Count Then
            Do While 0 < mqueRecvText.Count


                SyncLock micRecvText
                    strRes = mqueRecvText.Dequeue
                End SyncLock

                If strRes = "> " Then

                    ' The first prompt after a snap or download request is treated as a dummy: the
                    ' flag is cleared and the prompt does not count as the end of the reply.
                    If (menmCommand = command.snap OrElse menmCommand = command.download) AndAlso mbolWaitDummyPrompt Then
                        mbolWaitDummyPrompt = False
                        intProgress = 0
                    Else
                        intProgress = 1

                    End If
                Else

                    intProgress = 0

                    If menmCommand = command.download Then
                        mintNumOfLines += 1
                    End If
                End If
                msbRes.Append(strRes)
                AddLog(strRes)

            Loop


            ' A closing prompt stops the timeout and hands off to tmrPrompt after 200 ms. During a
            ' download, disabling and then enabling tmrTimeOut restarts its countdown on each
            ' batch, so the timeout measures silence between lines.
            If intProgress = 1 Then
                tmrTimeOut.Enabled = False
                tmrPrompt.Interval = 200
                tmrPrompt.Enabled = True

            Else
                If menmCommand = command.download Then
                    tmrTimeOut.Enabled = False
                    tmrTimeOut.Enabled = True

                    Debug.WriteLine("DL:" & mintNumOfLines.ToString("0000"))
                End If
            End If

        End If

    End Sub
    Private Sub bgwRecv_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwRecv.RunWorkerCompleted

    End Sub
    ''' <summary>
    ''' With no reply in time, the pending command and data are cleared. tmrPoll.Tag is reloaded
    ''' with mintTimeOut, so tmrPoll repeats its startup dtreq/id requests. The device labels turn
    ''' yellow and disabled until a reply arrives.
    ''' </summary>
    Private Sub tmrTimeOut_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTimeOut.Tick
        tmrTimeOut.Enabled = False
        menmCommand = command.none

        mData.Init()
        lblRecvTimeOut.Text = DateTime.Now.ToString("HH:mm:ss")

        tmrPoll.Tag = mintTimeOut

        lblModel.Enabled = False
        lblModel.BackColor = Color.Yellow

        lblIssVer.Enabled = False
        lblIssVer.BackColor = Color.Yellow

        lblSerial.Enabled = False
        lblSerial.BackColor = Color.Yellow

        AddLog("Timeout")

        SetInfo("受信できません。" & vbCrLf &
              "→ケストレルの状態、接続関係などチェックしてください。", True)

    End Sub


End Class
