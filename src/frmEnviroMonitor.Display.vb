' Shows instrument readings on the monitoring form, configures the measurement fields for the
' connected model, and handles the form's buttons, menus and GPS port. Readings are parsed with
' SetRealValue, which marks a bad value as NaN, and SetTextData then shows a NaN as an empty box.
' Commands to the instrument go out through SendCmd on SerialPort1, which records the pending
' command in menmCommand and starts tmrTimeOut. The download and clock buttons either call SendCmd
' directly or only set mintDownloadHook or mintDtSetHook. GPS bytes on comGps are cut into lines,
' queued in mqueRecvData and signalled through evtRecvGPS, while AddLog only queues log text that
' AddLogFlush later moves to the list box and the daily log file.
Imports System.IO.Ports
Imports System.IO
Imports System.Text

Imports System.Runtime.InteropServices

Partial Public Class frmEnviroMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parses strIn with Single.TryParse under the current culture. On failure sngOut becomes
    ''' Single.NaN rather than keeping its old value, so SetTextData later shows an empty box for
    ''' it. Returns whether parsing succeeded.
    ''' </summary>
    Private Function SetRealValue(ByVal strIn As String, ByRef sngOut As Single) As Boolean

        Dim bolRet As Boolean = False
        Dim sngBuff As Single

        bolRet = Single.TryParse(strIn, sngBuff)
        If bolRet Then
            sngOut = sngBuff
        Else
            sngOut = Single.NaN
        End If

        Return bolRet

    End Function

    ''' <summary>
    ''' Parses strIn as an angle and fills both the Japanese and the English 16-point direction
    ''' names through angle2dir. When the text is not a number, both outputs are set to empty
    ''' strings and False is returned.
    ''' </summary>
    Private Function SetRealValueDir(ByVal strIn As String, ByRef strOutj As String, ByRef strOute As String) As Boolean

        Dim bolRet As Boolean = False
        Dim sngBuff As Single

        bolRet = Single.TryParse(strIn, sngBuff)
        If bolRet Then
            strOutj = angle2dir(sngBuff, True)
            strOute = angle2dir(sngBuff, False)
        Else
            strOutj = ""
            strOute = ""
        End If

        Return bolRet

    End Function

    ''' <summary>
    ''' Maps a heading in degrees to an index from 1 to 16 into mstrWINDDIR_JPN or mstrWINDDIR_ENG.
    ''' Each sector is 22.5 degrees wide and centred on a multiple of 22.5.
    ''' </summary>
    Private Function angle2dir(ByVal sngAngle As Single, ByVal IsJapanese As Boolean) As String

        Dim sngIndex As Single

        '方位
        sngIndex = Int(((sngAngle - 11.25 + 360) Mod 360) / 22.5) + 1
        ' The index moves the angle back half a sector, wraps it into the 0–360 range and counts
        ' 22.5-degree steps from 1. For 0 degrees, 348.75 / 22.5 = 15.5, giving 16. For 12
        ' degrees, 0.75 / 22.5 gives 1, and 45 degrees gives 2. An angle of 400 wraps to act as
        ' 40. VB Mod keeps the sign, so a heading far enough below zero gives a negative index,
        ' and the method returns an empty string.
        If sngIndex < 0 OrElse sngIndex > 16 Then
            Return ""
        End If

        If IsJapanese Then
            'ヘディングから16方位コードに(日本語）
            Return mstrWINDDIR_JPN(sngIndex)
        Else
            'ヘディングから16方位コードに(英語）
            Return mstrWINDDIR_ENG(sngIndex)
        End If

    End Function


    ''' <summary>
    ''' String overload that returns an empty string when the text does not parse as a Single.
    ''' Otherwise it defers to the numeric overload.
    ''' </summary>
    Private Function angle2dir(ByVal strAngle As String, ByVal IsJapanese As Boolean) As String

        Dim sngAngle As Single
        Dim strRet As String = ""

        If Single.TryParse(strAngle, sngAngle) Then
            strRet = angle2dir(sngAngle, IsJapanese)
        End If

        Return strRet

    End Function

    ''' <summary>
    ''' Writes sngIn into txtOut with the given numeric format string, for example 23.456 with "0.0"
    ''' shows 23.5. A NaN, which SetRealValue uses for unparsed values, clears the box instead.
    ''' </summary>
    Private Sub SetTextData(ByVal sngIn As Single, ByVal txtOut As TextBox, ByVal strFormat As String)

        If Not Single.IsNaN(sngIn) Then
            txtOut.Text = sngIn.ToString(strFormat)
        Else
            txtOut.Text = ""
        End If

    End Sub


    ''' <summary>
    ''' Finds the first of the substrings K4000, K4100, K4200, K4250, K4300, K4400 and K4500 in
    ''' mFilePriFix_t.model, testing them in that order. A match sets modelNo to the number and
    ''' enables, disables or relabels each label, text box and unit label set through
    ''' SetUnsetLabelAndText. If nothing matches, neither modelNo nor any control is changed.
    ''' </summary>
    Private Sub EnableMeasure()

        Dim bolML As Boolean

        ' A match anywhere in the string counts, so when a model string contains more than one
        ' code, the order of these tests decides which branch runs.
        bolML = (mFilePriFix_t.model.IndexOf("K4000") >= 0)
        If bolML Then
            mFilePriFix_t.modelNo = 4000

            '風速
            lblWS.Text = "風速"

            '風量
            SetUnsetLabelAndText(lblAF, txtAF, lblUAF, False)
            ' lblUAF2 is not handled by SetUnsetLabelAndText, so each branch switches it
            ' separately to match the air-flow field.
            lblUAF2.Enabled = False

            '室温
            SetUnsetLabelAndText(lblTR, txtTR, lblUTR, False)
            ' MG, CW and HW are always switched together with TR. Only the K4500 branch enables
            ' all four.
            SetUnsetLabelAndText(lblMG, txtMG, lblUMG, False)
            SetUnsetLabelAndText(lblCW, txtCW, lblUCW, False)
            SetUnsetLabelAndText(lblHW, txtHW, lblUHW, False)

            '風向
            lblWd.Visible = False
            ' The wind-direction label and picture are hidden here. Only the K4500 branch shows
            ' them.
            picWd.Visible = False

            '湿球
            SetUnsetLabelAndText(lblWB, txtWB, lblUWB, True)

            '混合比・絶対湿度
            lblHR.Text = "混合比" & vbCrLf & "絶対湿度"
            ' lblHR's caption is rewritten in every branch because the K4250 branch changes it to
            ' 含水量.
            SetUnsetLabelAndText(lblHR, txtHR, lblUHR, False)

            '絶対気圧
            SetUnsetLabelAndText(lblAP, txtAP, lblUAP, False)
            ' Captions are set after SetUnsetLabelAndText, which changes only Enabled, the box
            ' text and BackColor. They must be restored in each branch because the K4400 branch
            ' reuses lblAP, lblAD and lblRA with other captions.
            lblAP.Text = "絶対気圧"
            lblUAP.Text = "hPa"

            '空気密度
            SetUnsetLabelAndText(lblAD, txtAD, lblUAD, False)
            lblAD.Text = "空気密度"
            lblUAD.Text = "kg/㎥"

            '相対空気密度
            SetUnsetLabelAndText(lblRA, txtRA, lblURA, False)
            lblRA.Text = "相対" & vbCrLf & "空気密度"
            lblURA.Text = "％"

            'WBGT
            SetUnsetLabelAndText(lblWBGT, txtWBGT, lblUWBGT, False)

            'TWL
            SetUnsetLabelAndText(lblTWL, txtTWL, lblUTWL, False)

        Else

            'K4100か？
            bolML = (mFilePriFix_t.model.IndexOf("K4100") >= 0)
            If bolML Then
                ' K4100 differs from K4000 by also disabling the wet-bulb field and the BP, DA and
                ' AL fields.
                mFilePriFix_t.modelNo = 4100

                '風速
                lblWS.Text = "風速"

                '風量
                SetUnsetLabelAndText(lblAF, txtAF, lblUAF, False)
                lblUAF2.Enabled = False

                '室温
                SetUnsetLabelAndText(lblTR, txtTR, lblUTR, False)
                SetUnsetLabelAndText(lblMG, txtMG, lblUMG, False)
                SetUnsetLabelAndText(lblCW, txtCW, lblUCW, False)
                SetUnsetLabelAndText(lblHW, txtHW, lblUHW, False)

                '風向
                lblWd.Visible = False
                picWd.Visible = False

                '湿球 OFF
                SetUnsetLabelAndText(lblWB, txtWB, lblUWB, False)

                '混合比・絶対湿度
                lblHR.Text = "混合比" & vbCrLf & "絶対湿度"
                SetUnsetLabelAndText(lblHR, txtHR, lblUHR, False)

                ' BP, DA and AL are switched only in this branch. Every other model leaves these
                ' three fields in whatever state they already had.
                SetUnsetLabelAndText(lblBP, txtBP, lblUBP, False)
                SetUnsetLabelAndText(lblDA, txtDA, lblUDA, False)
                SetUnsetLabelAndText(lblAL, txtAL, lblUAL, False)

                '絶対気圧
                SetUnsetLabelAndText(lblAP, txtAP, lblUAP, False)
                lblAP.Text = "絶対気圧"
                lblUAP.Text = "hPa"

                '空気密度
                SetUnsetLabelAndText(lblAD, txtAD, lblUAD, False)
                lblAD.Text = "空気密度"
                lblUAD.Text = "kg/㎥"

                '相対空気密度
                SetUnsetLabelAndText(lblRA, txtRA, lblURA, False)
                lblRA.Text = "相対" & vbCrLf & "空気密度"
                lblURA.Text = "％"

                'WBGT
                SetUnsetLabelAndText(lblWBGT, txtWBGT, lblUWBGT, False)
                'TWL
                SetUnsetLabelAndText(lblTWL, txtTWL, lblUTWL, False)

            Else

                bolML = (mFilePriFix_t.model.IndexOf("K4200") >= 0)
                If bolML Then
                    ' For K4200, the speed caption becomes 流速, and the air-flow field, lblUAF2,
                    ' the wet-bulb field and the HR field are enabled.
                    mFilePriFix_t.modelNo = 4200

                    '風速
                    lblWS.Text = "流速"

                    '風量
                    SetUnsetLabelAndText(lblAF, txtAF, lblUAF, True)
                    lblUAF2.Enabled = True

                    '室温
                    SetUnsetLabelAndText(lblTR, txtTR, lblUTR, False)
                    SetUnsetLabelAndText(lblMG, txtMG, lblUMG, False)
                    SetUnsetLabelAndText(lblCW, txtCW, lblUCW, False)
                    SetUnsetLabelAndText(lblHW, txtHW, lblUHW, False)

                    '風向
                    lblWd.Visible = False
                    picWd.Visible = False

                    '湿球
                    SetUnsetLabelAndText(lblWB, txtWB, lblUWB, True)

                    '混合比・絶対湿度
                    lblHR.Text = "混合比" & vbCrLf & "絶対湿度"
                    SetUnsetLabelAndText(lblHR, txtHR, lblUHR, True) 'ENABLED TRUE

                    '絶対気圧
                    SetUnsetLabelAndText(lblAP, txtAP, lblUAP, False)
                    lblAP.Text = "絶対気圧"
                    lblUAP.Text = "hPa"

                    '空気密度
                    SetUnsetLabelAndText(lblAD, txtAD, lblUAD, False)
                    lblAD.Text = "空気密度"
                    lblUAD.Text = "kg/㎥"

                    '相対空気密度
                    SetUnsetLabelAndText(lblRA, txtRA, lblURA, False)
                    lblRA.Text = "相対" & vbCrLf & "空気密度"
                    lblURA.Text = "％"

                    'WBGT
                    SetUnsetLabelAndText(lblWBGT, txtWBGT, lblUWBGT, False)

                    'TWL
                    SetUnsetLabelAndText(lblTWL, txtTWL, lblUTWL, False)

                Else

                    bolML = (mFilePriFix_t.model.IndexOf("K4250") >= 0)
                    If bolML Then
                        ' For K4250, HR is captioned 含水量 and enabled. Absolute pressure, air
                        ' density and relative air density are also enabled.
                        mFilePriFix_t.modelNo = 4250

                        '風速
                        lblWS.Text = "風速"

                        '風量
                        SetUnsetLabelAndText(lblAF, txtAF, lblUAF, False)
                        lblUAF2.Enabled = False

                        '室温
                        SetUnsetLabelAndText(lblTR, txtTR, lblUTR, False)
                        SetUnsetLabelAndText(lblMG, txtMG, lblUMG, False)
                        SetUnsetLabelAndText(lblCW, txtCW, lblUCW, False)
                        SetUnsetLabelAndText(lblHW, txtHW, lblUHW, False)

                        '風向
                        lblWd.Visible = False
                        picWd.Visible = False

                        '湿球
                        SetUnsetLabelAndText(lblWB, txtWB, lblUWB, True)

                        '含水量
                        lblHR.Text = "含水量"
                        SetUnsetLabelAndText(lblHR, txtHR, lblUHR, True) 'ENABLED TRUE

                        '絶対気圧
                        SetUnsetLabelAndText(lblAP, txtAP, lblUAP, True)
                        lblAP.Text = "絶対気圧"
                        lblUAP.Text = "hPa"

                        '空気密度
                        SetUnsetLabelAndText(lblAD, txtAD, lblUAD, True)
                        lblAD.Text = "空気密度"
                        lblUAD.Text = "kg/㎥"

                        '相対空気密度
                        SetUnsetLabelAndText(lblRA, txtRA, lblURA, True)
                        lblRA.Text = "相対" & vbCrLf & "空気密度"
                        lblURA.Text = "％"


                        'WBGT
                        SetUnsetLabelAndText(lblWBGT, txtWBGT, lblUWBGT, False)

                        'TWL
                        SetUnsetLabelAndText(lblTWL, txtTWL, lblUTWL, False)

                    Else

                        'K4300か？
                        bolML = (mFilePriFix_t.model.IndexOf("K4300") >= 0)
                        If bolML Then
                            ' The K4300 configuration is identical to the K4000 branch: among the
                            ' optional fields, only the wet-bulb field is enabled.
                            mFilePriFix_t.modelNo = 4300

                            '風速
                            lblWS.Text = "風速"

                            '風量
                            SetUnsetLabelAndText(lblAF, txtAF, lblUAF, False)
                            lblUAF2.Enabled = False

                            '室温
                            SetUnsetLabelAndText(lblTR, txtTR, lblUTR, False)
                            SetUnsetLabelAndText(lblMG, txtMG, lblUMG, False)
                            SetUnsetLabelAndText(lblCW, txtCW, lblUCW, False)
                            SetUnsetLabelAndText(lblHW, txtHW, lblUHW, False)

                            '風向
                            lblWd.Visible = False
                            picWd.Visible = False

                            '湿球
                            SetUnsetLabelAndText(lblWB, txtWB, lblUWB, True)

                            '混合比・絶対湿度
                            lblHR.Text = "混合比" & vbCrLf & "絶対湿度"
                            SetUnsetLabelAndText(lblHR, txtHR, lblUHR, False)

                            '絶対気圧
                            SetUnsetLabelAndText(lblAP, txtAP, lblUAP, False)
                            lblAP.Text = "絶対気圧"
                            lblUAP.Text = "hPa"

                            '空気密度
                            SetUnsetLabelAndText(lblAD, txtAD, lblUAD, False)
                            lblAD.Text = "空気密度"
                            lblUAD.Text = "kg/㎥"

                            '相対空気密度
                            SetUnsetLabelAndText(lblRA, txtRA, lblURA, False)
                            lblRA.Text = "相対" & vbCrLf & "空気密度"
                            lblURA.Text = "％"


                            'WBGT
                            SetUnsetLabelAndText(lblWBGT, txtWBGT, lblUWBGT, False)

                            'TWL
                            SetUnsetLabelAndText(lblTWL, txtTWL, lblUTWL, False)

                        Else

                            'K4400か？
                            bolML = (mFilePriFix_t.model.IndexOf("K4400") >= 0)
                            If bolML Then
                                ' K4400 reuses fields: AD shows globe temperature in ℃, and RA
                                ' shows natural wet-bulb temperature in ℃. AP is enabled with
                                ' blank captions, and WBGT and TWL are enabled.
                                mFilePriFix_t.modelNo = 4400

                                '風速
                                lblWS.Text = "風速"

                                '風量
                                SetUnsetLabelAndText(lblAF, txtAF, lblUAF, False)
                                lblUAF2.Enabled = False

                                '室温
                                SetUnsetLabelAndText(lblTR, txtTR, lblUTR, False)
                                SetUnsetLabelAndText(lblMG, txtMG, lblUMG, False)
                                SetUnsetLabelAndText(lblCW, txtCW, lblUCW, False)
                                SetUnsetLabelAndText(lblHW, txtHW, lblUHW, False)

                                '風向
                                lblWd.Visible = False
                                picWd.Visible = False

                                '湿球
                                SetUnsetLabelAndText(lblWB, txtWB, lblUWB, True)

                                '混合比・絶対湿度
                                lblHR.Text = "混合比" & vbCrLf & "絶対湿度"
                                SetUnsetLabelAndText(lblHR, txtHR, lblUHR, False)

                                '絶対気圧
                                SetUnsetLabelAndText(lblAP, txtAP, lblUAP, True)
                                lblAP.Text = ""
                                lblUAP.Text = ""


                                '黒球温度
                                SetUnsetLabelAndText(lblAD, txtAD, lblUAD, True)
                                lblAD.Text = "黒球温度"
                                lblUAD.Text = "℃"

                                '自然湿球温度
                                SetUnsetLabelAndText(lblRA, txtRA, lblURA, True)

                                lblRA.Text = "自然" & vbCrLf & "湿球温度"
                                lblURA.Text = "℃"

                                'WBGT
                                SetUnsetLabelAndText(lblWBGT, txtWBGT, lblUWBGT, True)
                                ' WBGT and TWL captions are written only in this branch. Other
                                ' branches just disable these fields and leave the captions as
                                ' they are.
                                lblWBGT.Text = "ＷＢＧＴ"
                                lblUWBGT.Text = "℃"

                                'TWL
                                SetUnsetLabelAndText(lblTWL, txtTWL, lblUTWL, True)
                                lblTWL.Text = "ＴＷＬ"
                                lblUTWL.Text = "w/㎡"

                            Else

                                'K4500か？
                                bolML = (mFilePriFix_t.model.IndexOf("K4500") >= 0)
                                If bolML Then
                                    ' K4500 is the only model that enables the TR, MG, CW and HW
                                    ' fields and shows lblWd and picWd.
                                    mFilePriFix_t.modelNo = 4500

                                    '風速
                                    lblWS.Text = "風速"

                                    '風量
                                    SetUnsetLabelAndText(lblAF, txtAF, lblUAF, False)
                                    lblUAF2.Enabled = False

                                    '室温
                                    SetUnsetLabelAndText(lblTR, txtTR, lblUTR, True)
                                    SetUnsetLabelAndText(lblMG, txtMG, lblUMG, True)
                                    SetUnsetLabelAndText(lblCW, txtCW, lblUCW, True)
                                    SetUnsetLabelAndText(lblHW, txtHW, lblUHW, True)

                                    '風向
                                    lblWd.Visible = True
                                    picWd.Visible = True

                                    '湿球
                                    SetUnsetLabelAndText(lblWB, txtWB, lblUWB, True)

                                    '混合比・絶対湿度
                                    lblHR.Text = "混合比" & vbCrLf & "絶対湿度"
                                    SetUnsetLabelAndText(lblHR, txtHR, lblUHR, False)

                                    '絶対気圧
                                    SetUnsetLabelAndText(lblAP, txtAP, lblUAP, False)
                                    lblAP.Text = "絶対気圧"
                                    lblUAP.Text = "hPa"

                                    '空気密度
                                    SetUnsetLabelAndText(lblAD, txtAD, lblUAD, False)
                                    lblAD.Text = "空気密度"
                                    lblUAD.Text = "kg/㎥"

                                    '相対空気密度
                                    SetUnsetLabelAndText(lblRA, txtRA, lblURA, False)
                                    lblRA.Text = "相対" & vbCrLf & "空気密度"
                                    lblURA.Text = "％"


                                    'WBGT
                                    SetUnsetLabelAndText(lblWBGT, txtWBGT, lblUWBGT, False)

                                    'TWL
                                    SetUnsetLabelAndText(lblTWL, txtTWL, lblUTWL, False)

                                Else

                                End If

                            End If

                        End If

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Switches a label, its text box and its unit label together. Enabling gives the box a black
    ''' background. Disabling also clears the box text and applies a different fixed background
    ''' colour, so values from an earlier model do not stay visible.
    ''' </summary>
    Private Sub SetUnsetLabelAndText(ByVal lbl As Label, ByVal txt As TextBox, ByVal lblU As Label, ByVal bolSwitch As Boolean)

        If bolSwitch Then
            lbl.Enabled = True
            lblU.Enabled = True
            txt.Enabled = True
            txt.BackColor = Color.Black
        Else
            lbl.Enabled = False
            lblU.Enabled = False
            txt.Enabled = False
            txt.Text = ""
            txt.BackColor = Color.FromArgb(-16428631)
        End If

    End Sub


    Private Sub ParseData(ByVal strData As String)

    End Sub


    ''' <summary>
    ''' Prefixes the message with the local date and time plus a trailing comma, so each entry reads
    ''' date,time,message. In this format, "/" and ":" are replaced by the current culture's
    ''' separators. Nothing reaches the screen or disk here: the entry waits in mqueLogMsg, and
    ''' mdtmLogLastUpdate records when it was queued.
    ''' </summary>
    Private Sub AddLog(ByVal strMsg As String)
        Dim dtm As DateTime
        Dim strLog As String

        dtm = DateTime.Now
        strLog = dtm.ToString("yyyy/MM/dd,HH:mm:ss,") & strMsg

        mqueLogMsg.Enqueue(strLog)
        mdtmLogLastUpdate = dtm


    End Sub

    ''' <summary>
    ''' Empties mqueLogMsg in one pass. Each entry is added to lstLog and to one block of text,
    ''' which is then appended to the day's log file. Does nothing when the queue is empty.
    ''' </summary>
    Private Sub AddLogFlush()
        Dim dtm As DateTime = DateTime.Now
        Dim sbAll As StringBuilder = New StringBuilder(32767)
        Dim strMsg As String

        If mqueLogMsg.Count > 0 Then

            ' BeginUpdate suppresses repainting while items are added and removed. EndUpdate comes
            ' after the Try, so it runs even if the loop throws.
            lstLog.BeginUpdate()
            Try
                Do Until mqueLogMsg.Count <= 0

                    strMsg = mqueLogMsg.Dequeue()

                    sbAll.Append(strMsg)
                    ' Entries that already end in LF are written as they are, and the others get
                    ' CRLF, so no entry gets a second line end.
                    If Not strMsg.EndsWith(vbLf) Then
                        sbAll.Append(vbCrLf)
                    End If

                    lstLog.Items.Add(strMsg)


                Loop
                lstLog.TopIndex = lstLog.Items.Count - 1

                ' The list keeps only the newest 20 entries by removing from the top. For example,
                ' 18 existing plus 5 new gives 23, so the three oldest are removed. TopIndex is
                ' set again because the removal shifts the items.
                Do Until lstLog.Items.Count <= 20
                    lstLog.Items.RemoveAt(0)
                Loop
                lstLog.TopIndex = lstLog.Items.Count - 1

            Catch ex As Exception


            End Try
            lstLog.EndUpdate()

            'ログファイルに書き込み
            If dtm.ToString("HHmmss") = "000000" Then
                ' A flush at exactly 00:00:00 is dated one day back, so its text goes into the
                ' previous day's file.
                dtm = dtm.AddDays(-1)
            End If


            ' A failure to create the log folder is ignored. Opening the file below would then
            ' fail, and that error is ignored too.
            If Not Directory.Exists(mstrStorePath & "\log") Then
                Try
                    Directory.CreateDirectory(mstrStorePath & "\log")
                Catch ex As Exception

                End Try
            End If

            Try
                ' One file per day, named kv plus yyyyMMdd plus .log under the log folder.
                ' FileMode.Append creates the file if needed and writes at its end.
                ' FileShare.ReadWrite lets other programs keep it open at the same time.
                Using fs As New FileStream(mstrStorePath & "\log\kv" & _
                                           dtm.ToString("yyyyMMdd") & ".log", _
                                           FileMode.Append, FileAccess.Write, FileShare.ReadWrite)

                    Using sw As New StreamWriter(fs)
                        sw.Write(sbAll.ToString())
                    End Using
                End Using
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' With auto polling off, the clock-set command is sent at once. With it on, this handler only
    ''' sets mintDtSetHook to 1 and sends nothing.
    ''' </summary>
    Private Sub btnAdjustClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdjustClock.Click
        If Not chkAutoPoll.Checked Then
            SendCmd(command.dtset, "")
        Else
            mintDtSetHook = 1
        End If

    End Sub

    ''' <summary>
    ''' Starts reading the instrument's stored records after a Yes/No prompt whose default button is
    ''' No. Nothing happens while SerialPort1 is closed.
    ''' </summary>
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click

        Dim bol As Boolean

        If SerialPort1.IsOpen Then

            Dim DR As DialogResult
            DR = MessageBox.Show("ケストレルに記録されているデータを読み出しますか？" & _
                vbCrLf & vbCrLf & "（5分以上かかる場合もあります）", "Enviro. Monitor", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If DR = Windows.Forms.DialogResult.Yes Then
                'ダウンロードを再生！
                bol = chkAutoPoll.Checked
                If bol Then
                    chkAutoPoll.Checked = False
                End If

                btnDownload.Enabled = False
                ' mintNumOfLines is reset before any download traffic starts.
                mintNumOfLines = 0

                SetInfo("本体記録データ読み出し中...", True)

                ' If a command is still pending, nothing is sent now and mintDownloadHook is set
                ' to 2. Otherwise, the hook is set to 1 and the sequence begins with the id
                ' command.
                If Not menmCommand = command.none Then
                    mintDownloadHook = 2
                Else
                    mintDownloadHook = 1

                    ' SendCmd fails when the port is closed or the write throws. In that case the
                    ' button is enabled again, while mintDownloadHook stays 1.
                    If Not SendCmd(command.id, "") Then
                        '送信できなかったら、すぐに終わり
                        btnDownload.Enabled = True
                    End If
                End If

            End If


        End If

    End Sub

    ''' <summary>
    ''' Turns a command value into the text the instrument expects and writes it followed by CR. On
    ''' success, it records the command in menmCommand and restarts tmrTimeOut for the reply. An
    ''' unknown command, a closed port or a failed write returns False, and none of them changes
    ''' menmCommand.
    ''' </summary>
    Private Function SendCmd(ByVal enmCommand As command, ByVal strParm As String) As Boolean

        Dim strSend As String = ""
        ' Default reply timeout is 1800 ms; only download waits longer (5000 ms).
        Dim intTimeOut As Integer = 1800
        Dim sec As Integer
        Select Case enmCommand
            Case command.id
                strSend = "I?"

            Case command.snap
                strSend = "S"
                ' mbolWaitDummyPrompt is set here, before the port is checked.
                mbolWaitDummyPrompt = True

            Case command.dtreq
                strSend = "D?"


            Case command.dtset
                Dim dtm As DateTime = DateTime.Now()
                Dim ts As TimeSpan
                ' The clock value is the number of whole seconds since 2000-01-01 00:00:00 local
                ' time, where CDate parses that literal under the current culture. One day and ten
                ' seconds after that moment gives 86410, sent as CR, D86410, CR. CInt rounds any
                ' fractional TotalSeconds.
                ts = dtm.Subtract(CDate("2000/1/1 00:00:00"))
                sec = CInt(ts.TotalSeconds)
                strSend = ControlChars.Cr & "D" & sec.ToString()

            Case command.download
                strSend = "B"
                mbolWaitDummyPrompt = True
                intTimeOut = 5000

            Case command.keystroke
                ' A keystroke sends an asterisk followed by strParm, for example strParm 3 goes
                ' out as *3 and CR.
                strSend = "*" & strParm

            Case Else
                Return False

        End Select

        If SerialPort1.IsOpen Then

            ' The entry is queued before the write, so it is logged even when the write throws.
            AddLog("[SD]" & strSend)
            Try
                SerialPort1.Write(strSend & ControlChars.Cr)
                ' menmCommand changes only after Write returns, so a failed write leaves the
                ' earlier pending command in place.
                menmCommand = enmCommand

                tmrTimeOut.Interval = intTimeOut
                tmrTimeOut.Enabled = True
            Catch ex As Exception
                Return False

            End Try
        Else
            Return False
        End If

        Return True

    End Function

   
    Private Sub mniAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniAbout.Click

        ' Opens frmTorvoRix modally with first argument 1, where the Shown handler passes 0. It is
        ' disposed afterwards because a form shown with ShowDialog is not disposed when it closes.
        Dim frm As New frmTorvoRix(1, mbolUser)

        frm.ShowDialog(Me)
        frm.Dispose()


    End Sub

  
    ''' <summary>
    ''' Strips 秒 from the selected text and parses the rest, so "10秒" gives mintPollInterval 10, a
    ''' progress bar maximum of 10 and mintPollIntervalCmd 2. An interval of 3 or less, no selection
    ''' or text that does not parse gives command value 1. The last two cases also leave the
    ''' progress bar maximum unchanged.
    ''' </summary>
    Private Sub cmbAutoPoll_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAutoPoll.SelectedIndexChanged

        Dim sec As Integer = 0
        Dim str As String

        If cmbAutoPoll.SelectedIndex < 0 Then
            sec = 0
        Else

            str = CType(cmbAutoPoll.SelectedItem, String).Replace("秒", "")

            If Integer.TryParse(str, sec) Then
                pgbData.Maximum = sec
            Else
                sec = 0
            End If

        End If

        mintPollInterval = sec

        If mintPollInterval > 3 Then
            mintPollIntervalCmd = 2
        Else
            mintPollIntervalCmd = 1
        End If

        ' The selected item is stored as it is, or Nothing when no item is selected.
        My.Settings.PollingInterval = cmbAutoPoll.SelectedItem

    End Sub

    ''' <summary>
    ''' Toggles the control panel between 60 and 360 pixels high, with arrow and tooltip texts to
    ''' match. mbolOpenControlPanel is flipped after the branch, so while choosing the branch it
    ''' holds the state from before the click.
    ''' </summary>
    Private Sub lblControlPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblControlPanel.Click

        If mbolOpenControlPanel Then
            pnlControlPanel.Height = 60
            lblControlPanel.Text = "▲" & "コントロールパネル" & vbCrLf & "Control Panel"
            ToolTip1.SetToolTip(lblControlPanel, "コントロールパネルを拡張するには、ここをクリックしてください。")
        Else
            pnlControlPanel.Height = 360
            lblControlPanel.Text = "▼" & "コントロールパネル" & vbCrLf & "Control Panel"
            ToolTip1.SetToolTip(lblControlPanel, "コントロールパネルを隠すには、ここをクリックしてください。")

        End If
        mbolOpenControlPanel = Not mbolOpenControlPanel

    End Sub

    Private Sub mniEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniEnd.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the data folder through the shell. Any error, such as a missing folder, is ignored.
    ''' </summary>
    Private Sub btnOpenFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFolder.Click

        Try
            System.Diagnostics.Process.Start(mstrStorePath & "\data")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub frmEnviroMonitor_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' mstrULKout takes the characters at even positions of mstrULK, that is indexes 0, 2, 4
        ' and so on. mbolUser is True only when mstrULKout equals the stored QuaneTo setting,
        ' which mniUser_Click writes with this same value.
        mstrULKout = ""
        For i As Integer = 0 To mstrULK.Length - 1
            If (i Mod 2) = 0 Then
                mstrULKout += mstrULK(i)
            End If
        Next

        If My.Settings.QuaneTo = mstrULKout Then
            mbolUser = True
        Else
            mbolUser = False
        End If


        ' A Top of -Height puts the tips label just above the visible area of pnlMain, at the
        ' panel's full width.
        lblTips.Left = 0
        lblTips.Width = pnlMain.Width
        lblTips.Top = -lblTips.Height
        lblTips.Visible = True
        tmrTips.Tag = 0
        ' Tips timer runs at 10 ms while the startup dialog is modal. Afterwards it is
        ' restarted with Tag 1 and a 5000 ms interval.
        tmrTips.Interval = 10
        tmrTips.Enabled = True

        Dim frm As New frmTorvoRix(0, mbolUser)

        ' Execution waits here until the startup form closes. The Forms timer keeps running
        ' meanwhile because the dialog's message loop services it.
        frm.ShowDialog(Me)

        SetInfo("COMポートを選択して「通信」ボタンを" & vbCrLf & "クリックすると、データの受信・保存が開始されます。", True)

        ' Ports are opened automatically only when mbolUser and IsAutoOpen are both true. Checking
        ' a box fires its CheckedChanged handler, which does the opening. A box whose port list
        ' has no selection is left unchecked.
        If mbolUser Then
            If My.Settings.IsAutoOpen Then

                If cmbPortName.SelectedIndex < 0 Then
                    ' 見つからなかったので、やめておく
                Else
                    chkPortOpen.Checked = True
                End If

                If cmbPortNameGPS.SelectedIndex < 0 Then
                    ' 見つからなかったので、やめておく
                Else
                    chkPortOpenGPS.Checked = True
                End If

            End If
        End If

        ' The timer is disabled and then enabled again so the 5000 ms interval counts from this
        ' point.
        tmrTips.Enabled = False
        tmrTips.Tag = 1
        tmrTips.Interval = 5000
        tmrTips.Enabled = True

    End Sub

    ''' <summary>
    ''' Shows a status message, prefixed with the local time as (HH:mm:ss) when bolEnableTimeStamp
    ''' is set.
    ''' </summary>
    Private Sub SetInfo(ByVal strMsg As String, ByVal bolEnableTimeStamp As Boolean)

        If bolEnableTimeStamp Then
            lblInfo.Text = "(" & DateTime.Now.ToString("HH:mm:ss") & ") " & strMsg
        Else
            lblInfo.Text = strMsg
        End If


    End Sub

    Private Sub mniOpenDataFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniOpenDataFolder.Click

        Try
            System.Diagnostics.Process.Start(mstrStorePath & "\data")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The dialog receives the current mbolUser and the value built in the Shown handler. On OK,
    ''' that value is stored in QuaneTo, which makes the next startup comparison match, and the
    ''' window title is reset.
    ''' </summary>
    Private Sub mniUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniUser.Click

        Dim frm As New frmUser(mbolUser, mstrULKout)

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Settings.QuaneTo = mstrULKout
            mbolUser = True
            Me.Text = "Enviro. Monitor"

        End If

    End Sub

    ''' <summary>
    ''' DataReceived is raised on a worker thread, not the UI thread. This handler only buffers
    ''' bytes and hands finished lines over through mqueRecvData and evtRecvGPS. It reads one byte
    ''' at a time until BytesToRead reaches 0.
    ''' </summary>
    Private Sub comGps_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles comGps.DataReceived
        Dim b As Byte

        Select Case e.EventType

            Case IO.Ports.SerialData.Chars

                '受信したデータを溜める
                Try
                    ' A read error ends the loop and is ignored. Bytes already buffered stay in
                    ' msbRecvData for the next event.
                    Do While (comGps.BytesToRead > 0)

                        b = CType(comGps.ReadByte, Byte)
                        ' Each byte is appended before it is classified, so a queued line still
                        ' ends with the CR or LF that closed it.
                        msbRecvData.Append(Chr(b))

                        Dim bolCrLf As Boolean

                        Select Case b

                            Case 13, 10
                                bolCrLf = True

                            Case Else
                                bolCrLf = False

                        End Select

                        ' Any other byte below 32 or above 127 throws away the partial line. A
                        ' line is therefore queued only if every byte since the last line end was
                        ' in the range 32 to 127.
                        If bolCrLf Then             'CRLFを受け取った

                            ' A length above 1 means the buffer holds more than the line end
                            ' alone. For input ABC, CR, LF, the CR queues ABC plus CR, and the LF
                            ' then arrives in an empty buffer and is dropped.
                            If msbRecvData.Length > 1 Then              'データを受け取った！
                                mqueRecvData.Enqueue(msbRecvData.ToString)
                                evtRecvGPS.Set()
                            Else

                            End If

                            'バッファを空にする
                            msbRecvData.Remove(0, msbRecvData.Length)
                        Else
                            'CrLf以外
                            If b < 32 Then
                                'ゴミを削除

                                msbRecvData.Remove(0, msbRecvData.Length)   '再送要求（PAN、TCなど）？
                            ElseIf b > 127 Then
                                'ゴミを削除
                                msbRecvData.Remove(0, msbRecvData.Length)
                            Else

                            End If

                        End If

                    Loop

                Catch ex As Exception

                End Try

        End Select


    End Sub

    ''' <summary>
    ''' Checking opens comGps at 4800 baud, 8 data bits, no parity, one stop bit and no handshake,
    ''' with DTR and RTS raised. Unchecking closes it.
    ''' </summary>
    Private Sub chkPortOpenGPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPortOpenGPS.CheckedChanged

        If chkPortOpenGPS.Checked Then

            ' Setting Checked to False here runs this handler again through its Else branch. That
            ' branch re-enables the combo box, closes the port and resets the status text.
            If cmbPortNameGPS.SelectedIndex < 0 Then
                ' 見つからなかったので、やめておく
                chkPortOpenGPS.Checked = False

            Else
                Try
                    ' The port list is locked while the port is open. If opening fails, unchecking
                    ' the box unlocks it again through the Else branch.
                    cmbPortNameGPS.Enabled = False

                    comGps.PortName = CType(cmbPortNameGPS.SelectedItem, String)
                    comGps.BaudRate = 4800
                    comGps.DataBits = 8
                    comGps.Parity = IO.Ports.Parity.None
                    comGps.StopBits = IO.Ports.StopBits.One
                    comGps.Handshake = IO.Ports.Handshake.None

                    ' A threshold of 1 lets DataReceived fire for single bytes. The handler then
                    ' drains whatever has arrived by that time.
                    comGps.ReceivedBytesThreshold = 1

                    comGps.DtrEnable = True
                    comGps.RtsEnable = True
                    ' Any byte received with a parity error is replaced by 0x40.
                    comGps.ParityReplace = &H40
                    comGps.Open()

                    chkPortOpenGPS.BackColor = Color.Green

                    ' The port name is written to settings and saved only when it has changed.
                    If Not My.Settings.ComPortGPS = comGps.PortName Then
                        My.Settings.ComPortGPS = comGps.PortName
                        My.Settings.Save()
                    End If


                Catch ex As Exception
                    ' Unchecking the box runs the Else branch, which closes the port and resets
                    ' the controls, and then the error text is shown.
                    chkPortOpenGPS.Checked = False

                    MessageBox.Show(ex.Message)

                End Try


            End If

        Else

            ' Errors while closing are ignored, and the yellow back colour marks the port as
            ' closed.
            cmbPortNameGPS.Enabled = True
            Try
                comGps.Close()
            Catch ex As Exception

            End Try

            chkPortOpenGPS.BackColor = Color.Yellow

            SetInfo("COMポートを選択して「通信」ボタンを" & vbCrLf & "クリックすると、データの受信・保存が開始されます。", True)

        End If


    End Sub


End Class
