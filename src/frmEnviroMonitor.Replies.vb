' Handles each tick of the reply timer by parsing the text the device sent back in msbRes, acting
' on it according to the pending command in menmCommand, and then advancing the download sequence.
' An id reply fills mFilePriFix_t with model, version, serial and battery text and updates the
' labels. A snap reply appends one timestamped CSV row to a daily file, fills mData, adds a row to
' DsWeatherData1 and refreshes the readings. A download reply writes every logged row to a new
' file. Every handled case clears msbRes and resets menmCommand to none, and mintDownloadHook
' chains an id request before the download request.
Option Explicit On
Imports System.IO.Ports
Imports System.IO
Imports System.Text
Imports System.Drawing.Text

Partial Public Class frmEnviroMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The timer disables itself first so each reply is handled once; nothing in this method turns
    ''' it back on, so the next tick depends on it being enabled again elsewhere.
    ''' </summary>
    Private Sub tmrPrompt_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPrompt.Tick
        tmrPrompt.Enabled = False
        Dim startTime As DateTime
        startTime = DateTime.Now
#Region "check the command"
        ' Only replies to dtreq, dtset, keystroke, id, snap and download are handled here; with
        ' any other command value the reply buffer is left as it is.
        Select Case menmCommand
            ' These replies carry nothing to show, so the buffer is discarded and the command is
            ' cleared.
            Case command.dtreq, command.dtset, command.keystroke
                tmrTimeOut.Enabled = False
                msbRes.Remove(0, msbRes.Length)
                menmCommand = command.none
            ' The reply is split into lines on carriage return after the "> " prompt text is
            ' removed, and each line is matched by its prefix.
            Case command.id
                tmrTimeOut.Enabled = False
                Dim strID As String = msbRes.ToString()
                msbRes.Remove(0, msbRes.Length)
                Dim lineID As String()
                lineID = strID.Replace("> ", "").Split(vbCr)
                Dim lineTmp As String
                Dim chr As Char
                Dim idx, idx1 As Integer

                'Initialize
                mFilePriFix_t.raw_model = "NONE"
                mFilePriFix_t.raw_ver = "NONE"
                mFilePriFix_t.raw_serialno = "NONE"
                mFilePriFix_t.raw_bat = "NONE"
                mFilePriFix_t.model = "NONE"
                mFilePriFix_t.ver = "NONE"
                mFilePriFix_t.serialno = "NONE"
                mFilePriFix_t.bat = -1

                ' A line matching none of the prefixes is ignored. A prefix seen twice overwrites
                ' the earlier value, and any field not seen keeps "NONE" (or -1 for the battery).
                For Each lineTmp In lineID
                    lineTmp = lineTmp.Trim()

                    ' The prefix test uses upper case, so "k4" and "Battery" match too. raw_*
                    ' keeps the line as received for display, while the other field is cleaned up
                    ' for use in file names.
                    If (lineTmp.ToUpper().StartsWith("K4")) Then

                        mFilePriFix_t.raw_model = lineTmp
                        For Each chr In System.IO.Path.GetInvalidFileNameChars
                            lineTmp = lineTmp.Replace(chr, "-")
                        Next
                        ' For example, a model line "K4500 Pro.2" becomes "K4500Pro-2" once spaces
                        ' are dropped and dots become dashes.
                        mFilePriFix_t.model = lineTmp.Replace(" ", "").Replace(".", "-")
                    ElseIf (lineTmp.ToUpper().StartsWith("ISS")) Then
                        mFilePriFix_t.raw_ver = lineTmp
                        ' Colons and dots are removed before the character scrub, so "ISS: 1.23"
                        ' ends up as "ISS123".
                        lineTmp = lineTmp.Replace(":", "")
                        lineTmp = lineTmp.Replace(".", "")

                        For Each chr In System.IO.Path.GetInvalidFileNameChars
                            lineTmp = lineTmp.Replace(chr, "-")
                        Next
                        mFilePriFix_t.ver = lineTmp.Replace(" ", "")
                    ElseIf (lineTmp.ToUpper().StartsWith("S/N")) Then
                        mFilePriFix_t.raw_serialno = lineTmp
                        ' Removing ":" and "/" turns "S/N: 123" into "SN 123", and then "SN123"
                        ' once the spaces go.
                        lineTmp = lineTmp.Replace(":", "")
                        lineTmp = lineTmp.Replace("/", "")

                        For Each chr In System.IO.Path.GetInvalidFileNameChars
                            lineTmp = lineTmp.Replace(chr, "-")
                        Next
                        mFilePriFix_t.serialno = lineTmp.Replace(" ", "")
                    ElseIf (lineTmp.ToUpper().StartsWith("BATTERY")) Then
                        mFilePriFix_t.raw_bat = lineTmp
                        ' The percentage is the text between the first ":" and the first "%". For
                        ' "Battery: 85%", idx is 7 and idx1 is 11, so Substring(8, 3) gives " 85",
                        ' which TryParse reads as 85 because surrounding spaces are allowed.
                        idx = lineTmp.IndexOf(":")
                        idx1 = lineTmp.IndexOf("%")
                        ' A missing colon or percent sign, or a percent sign before the colon,
                        ' leaves the level unknown as -1.
                        If (idx < 0 OrElse idx1 < 1 OrElse idx >= idx1) Then
                            mFilePriFix_t.bat = -1
                        ElseIf (Int32.TryParse(lineTmp.Substring(idx + 1, idx1 - 1 - idx), mFilePriFix_t.bat) = False) Then
                            mFilePriFix_t.bat = -1
                        End If
                    End If
                Next

                'for demo only
                If (mbolDemoMode = True) Then
                    ' "SN" is removed from the cleaned serial so that only its digits are looked
                    ' up and masked in the raw reply shown in the log box.
                    strID = strID.Replace(mFilePriFix_t.serialno.Replace("SN", ""), "999999")
                    mFilePriFix_t.raw_serialno = "999999"
                    mFilePriFix_t.serialno = "999999"
                End If
                ' The log box shows the reply time from the start of the tick, followed by the
                ' whole reply text.
                Me.txtLogID.Text = "【" & startTime.ToString("yyyy/MM/dd,HH:mm:ss") & "】" & vbCrLf & strID

                Me.lblModel.Text = mFilePriFix_t.raw_model
                Me.lblModel.Enabled = True
                Me.lblModel.BackColor = Color.Green
                Me.lblIssVer.Text = mFilePriFix_t.raw_ver
                ' Version text longer than 10 characters is left-aligned, presumably so its start
                ' is not clipped in the label.
                If (mFilePriFix_t.raw_ver.Length > 10) Then
                    Me.lblIssVer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
                Else
                    Me.lblIssVer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                End If
                Me.lblIssVer.Enabled = True
                Me.lblIssVer.BackColor = Color.Green
                Me.lblSerial.Text = mFilePriFix_t.raw_serialno
                Me.lblSerial.Enabled = True
                Me.lblSerial.BackColor = Color.Green
                ' Only 0 to 100 fits the progress bar; the -1 "unknown" value and anything above
                ' 100 show an empty bar with an N/A tooltip.
                If (mFilePriFix_t.bat < 0 OrElse mFilePriFix_t.bat > 100) Then
                    Me.pgbBattery.Value = 0
                    Me.pgbBattery.ToolTipText = "Battery N/A"
                Else
                    Me.pgbBattery.Value = mFilePriFix_t.bat
                    Me.pgbBattery.ToolTipText = mFilePriFix_t.raw_bat
                    ' The bar turns red below 15 and yellow from 15 to 29, so a level of 20 shows
                    ' yellow and a level of 30 shows green.
                    Select Case mFilePriFix_t.bat
                        Case Is < 15
                            Me.pgbBattery.ForeColor = Color.Red
                        Case Is < 30
                            Me.pgbBattery.ForeColor = Color.Yellow
                        Case Else
                            Me.pgbBattery.ForeColor = Color.Green
                    End Select
                End If

                ' Measurement is enabled only after an id reply, so snap and download requests
                ' come after the device has been identified.
                EnableMeasure()
                If (mfrmGraph IsNot Nothing) Then
                    mfrmGraph.SetElements(mFilePriFix_t.modelNo)
                End If

                ' While a download is pending, the data bar's maximum is set from the model
                ' number; a model number not listed keeps the current maximum. The download case
                ' later puts the maximum back.
                If (mintDownloadHook > 0) Then
                    Select Case mFilePriFix_t.modelNo
                        Case 4000
                            pgbData.Maximum = 4000
                        Case 4100
                            pgbData.Maximum = 2000
                        Case 4200
                            pgbData.Maximum = 3200
                        Case 4250
                            pgbData.Maximum = 3200
                        Case 4300
                            pgbData.Maximum = 3600
                        Case 4400
                            pgbData.Maximum = 2400
                        Case 4500
                            pgbData.Maximum = 2900
                    End Select
                End If
                ' The command is cleared before the tick's hook section runs, so hook step 1 below
                ' can send the download request on a later tick.
                menmCommand = command.none
                Me.pgbID.Value = 0

            Case command.snap
                ' The raw reply is logged before it is parsed, so the log box shows it even when
                ' parsing finds nothing usable.
                tmrTimeOut.Enabled = False
                Dim strData As String = msbRes.ToString()
                Me.txtLogData.Text = "【" & startTime.ToString("yyyy/MM/dd,HH:mm:ss") & "】" & vbCrLf & strData
                msbRes.Remove(0, msbRes.Length)
                Dim lineData As String()
                lineData = strData.Replace("> ", "").Split(vbCr)
                If (lineData.Count > 3) Then
                    Dim dtmInfo As DateTime
                    Dim strTitle As String = ""
                    Dim strUnit As String = ""
                    Dim strLine As String = ""
                    Dim lineTmp As String
                    ' In device-clock mode, times are the number of seconds after this base time;
                    ' for example, a counter of 86400 gives one day past the base.
                    dtmInfo = CType("2000/1/1 00:00:00", DateTime)
                    Dim strData1 As String()
                    Dim idx1 As Integer
                    For Each lineTmp In lineData
                        lineTmp = lineTmp.Replace(vbCr, "").Replace(vbLf, "")
                        strData1 = lineTmp.Split(",")
                        If (strData1.Length > 0) Then
                            If (strData1(0).Trim().ToUpper() = "DT") Then
                                strTitle = "DATE,TIME," & lineTmp & ",Flg/PT,NOS,Lati.,Long.,Alti." & vbCrLf
                            ElseIf (strData1(0).Trim().ToUpper() = "S") Then
                                strUnit = "ymd,hms," & lineTmp & ",0/1,num,deg,deg,m" & vbCrLf
                                ' These are the same replacements made for mstrCsvUnit and the
                                ' download, so saved files and the display show the same unit text.
                                strUnit = strUnit.Replace("?C", "℃").Replace("?F", "ﾟF").Replace("m?", "㎥")
                            ElseIf (Int32.TryParse(strData1(0), idx1) = True) Then
                                ' A setting of 0 uses the device counter. Any other value stamps
                                ' the row with mdtmReqSnap, the PC time kept for the request.
                                If (My.Settings.IsRecordWithPCClock = 0) Then
                                    dtmInfo = dtmInfo.AddSeconds(idx1)
                                Else
                                    dtmInfo = mdtmReqSnap
                                End If
                                strLine = dtmInfo.ToString("yyyy/MM/dd,HH:mm:ss,")

                                ' The GPS columns must stay in the same order as the extra titles
                                ' and units added to the DT and S lines. Altitude is left-padded
                                ' to 6 characters.
                                strLine &= lineTmp & "," & mGPSFlag.ToString() & "," & mGPSNumOfSat & "," & mGPSLat_deg & "," & mGPSLong_deg & "," & mGPSAlt_prev.PadLeft(6, " ") & vbCrLf
                            End If
                        End If
                    Next
                    ' In PC-clock mode, once a numeric line has been read dtmInfo equals
                    ' mdtmReqSnap, so this check can trip only in device-clock mode or when no
                    ' numeric line was found. It compares only the seconds field.
                    If (dtmInfo.Second <> mdtmReqSnap.Second) Then
                        'required the second anti-corresponding
                        mintDtSetHook = 2
                    End If

                    ' One file per model, serial and day of the row time, such as em_K4500_SN123_
                    ' followed by yyyyMMdd. Later snaps on the same day append to it.
                    Dim filename As String = "em_" & mFilePriFix_t.model & "_" & mFilePriFix_t.serialno & "_" & dtmInfo.ToString("yyyyMMdd") & ".csv"
                    If (System.IO.Directory.Exists(mstrStorePath & "\data") = False) Then
                        Try
                            ' A failure here is ignored. The write below then fails, and the
                            ' status says so.
                            System.IO.Directory.CreateDirectory(mstrStorePath & "\data")
                        Catch ex As Exception

                        End Try
                    End If
                    Dim strInfo As String = "リアルタイムデータ保存中。"
                    Try
                        ' The title and unit lines are written only when the file is new, so each
                        ' daily file gets one header followed by data rows.
                        If System.IO.File.Exists(mstrStorePath & "\data\" & filename) = False Then
                            strLine = strTitle & strUnit & strLine
                        End If
                        ' Append mode with ReadWrite sharing lets the file grow while another
                        ' program has it open. The StreamWriter flushes when it is disposed at the
                        ' end of the Using block.
                        Using objFStream As New FileStream(mstrStorePath & "\data\" & filename, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
                            ' Shift-JIS is used so the unit symbols put in above are saved in that
                            ' encoding.
                            Using objSw As New StreamWriter(objFStream, Encoding.GetEncoding("shift-jis"))
                                objSw.Write(strLine)
                            End Using
                        End Using
                    Catch ex As Exception
                        strInfo = "リアルタイムデータを保存できません。"
                    End Try

                    SetInfo(strInfo & vbCrLf & "ファイル名：【 " & filename & " 】 ", False)
                    ' The on-screen table uses the fixed row positions, not the DT and S prefixes
                    ' the file loop matched. A value containing a comma would shift the columns so
                    ' the counts no longer match.
                    Me.mstrCsvTitle = lineData(1).Split(",")
                    Me.mstrCsvUnit = lineData(2).Replace("?C", "℃").Replace("?F", "ﾟF").Replace("m?", "㎥").Split(",")
                    Me.mstrCsvValue = lineData(3).Split(",")
                    ' When the three rows differ in column count, the readings are not updated and
                    ' the data box is cleared.
                    If mstrCsvTitle.Count = mstrCsvUnit.Count AndAlso mstrCsvTitle.Count = mstrCsvValue.Count Then
                        Dim idx, idx2 As Integer
                        Dim sbData As New StringBuilder()
                        For idx = 0 To mstrCsvTitle.Count - 1
                            sbData.Append(mstrCsvTitle(idx).Trim() & " = " & mstrCsvValue(idx).Trim() & " " & mstrCsvUnit(idx).Trim() & vbCrLf)

                            ' Only the listed titles update mData; any other title still appears
                            ' in the text list above.
                            Select Case mstrCsvTitle(idx).Trim()
                                Case "DT"
                                    If (Int32.TryParse(mstrCsvValue(idx), idx2) = True) Then
                                        If (My.Settings.IsRecordWithPCClock = 0) Then
                                            dtmInfo = CType("2000/1/1 00:00:00", DateTime)
                                            dtmInfo = dtmInfo.AddSeconds(idx2)
                                        Else
                                            dtmInfo = mdtmReqSnap
                                        End If
                                        ' mData.dtm is set only when the DT value parses, so a bad
                                        ' DT leaves the previous time on the record and on screen.
                                        mData.dtm = dtmInfo
                                        sbData.Append("   = " & dtmInfo.ToString("yyyy/MM/dd HH:mm:ss") & vbCrLf)
                                    End If
                                Case "MG"
                                    SetRealValue(mstrCsvValue(idx), mData.sngMG)
                                    SetRealValueDir(mstrCsvValue(idx), mData.strMGj, mData.strMGe)
                                Case "TR"
                                    SetRealValue(mstrCsvValue(idx), mData.sngTR)
                                    SetRealValueDir(mstrCsvValue(idx), mData.strTRj, mData.strTRe)
                                Case "WS"
                                    SetRealValue(mstrCsvValue(idx), mData.sngWS)
                                Case "AV"
                                    SetRealValue(mstrCsvValue(idx), mData.sngAV)
                                    ' AddWS takes dtmInfo as it stands. If DT comes after AV in
                                    ' the row, the time used is the one left by the line loop above.
                                    mData.AddWS(dtmInfo, mData.sngAV)
                                Case "AF"
                                    SetRealValue(mstrCsvValue(idx), mData.sngAF)
                                Case "CW"
                                    SetRealValue(mstrCsvValue(idx), mData.sngCW)
                                Case "HW"
                                    SetRealValue(mstrCsvValue(idx), mData.sngHW)
                                Case "TP"
                                    SetRealValue(mstrCsvValue(idx), mData.sngTP)
                                Case "WC"
                                    SetRealValue(mstrCsvValue(idx), mData.sngWC)
                                Case "RH"
                                    SetRealValue(mstrCsvValue(idx), mData.sngRH)
                                Case "HR"
                                    SetRealValue(mstrCsvValue(idx), mData.sngHR)
                                Case "MO"
                                    SetRealValue(mstrCsvValue(idx), mData.sngMO)
                                Case "EV"
                                    SetRealValue(mstrCsvValue(idx), mData.sngEV)
                                Case "CT"
                                    SetRealValue(mstrCsvValue(idx), mData.sngCT)
                                Case "HI"
                                    SetRealValue(mstrCsvValue(idx), mData.sngHI)
                                Case "DP"
                                    SetRealValue(mstrCsvValue(idx), mData.sngDP)
                                Case "WB"
                                    SetRealValue(mstrCsvValue(idx), mData.sngWB)
                                Case "AP"
                                    SetRealValue(mstrCsvValue(idx), mData.sngAP)
                                Case "BP"
                                    SetRealValue(mstrCsvValue(idx), mData.sngBP)
                                Case "AL"
                                    SetRealValue(mstrCsvValue(idx), mData.sngAL)
                                Case "DA"
                                    SetRealValue(mstrCsvValue(idx), mData.sngDA)
                                Case "AD"
                                    SetRealValue(mstrCsvValue(idx), mData.sngAD)
                                Case "RA"
                                    SetRealValue(mstrCsvValue(idx), mData.sngRA)
                                Case "GT"
                                    SetRealValue(mstrCsvValue(idx), mData.sngGT)
                                Case "MRT"
                                    SetRealValue(mstrCsvValue(idx), mData.sngMRT)
                                Case "NWB"
                                    SetRealValue(mstrCsvValue(idx), mData.sngNWB)
                                Case "WBGT"
                                    SetRealValue(mstrCsvValue(idx), mData.sngWBGT)
                                Case "TWL"
                                    SetRealValue(mstrCsvValue(idx), mData.sngTWL)
                                Case "SC"
                                    SetRealValue(mstrCsvValue(idx), mData.sngSC)
                            End Select
                        Next

                        ' Any failure while building or adding the row, or while updating the
                        ' graph, is ignored so that the text readings still refresh.
                        Try
                            ' dtm is the table's key, used by FindBydtm below. A
                            ' repeated time makes Rows.Add throw. That skips
                            ' the graph update, but the text fields below still refresh.
                            Dim dtWeatherData_1 As dsWeatherData.dtWeatherDataRow = DirectCast(DsWeatherData1.dtWeatherData.NewRow(), dsWeatherData.dtWeatherDataRow)
                            With dtWeatherData_1
                                .dtm = mData.dtm
                                ' idx2 holds the last DT counter parsed in the loop above.
                                .dtserilal = idx2
                                .flag = 1
                                .kestrelmodel = mFilePriFix_t.model
                                .kestrelserial = mFilePriFix_t.serialno
                                .windspdins = mData.sngWS
                                .winddirins_mg = mData.sngMG
                                .winddirins_tr = mData.sngTR
                                .crosswind = mData.sngCW
                                .headwind = mData.sngHW
                                .airvelocity = mData.sngAV
                                .airflow = mData.sngAF
                                .tp = mData.sngTP
                                .wc = mData.sngWC
                                .rh = mData.sngRH
                                .ev = mData.sngEV

                                .ct = mData.sngCT
                                .hr = mData.sngHR
                                .hi = mData.sngHI
                                .dp = mData.sngDP
                                .wb = mData.sngWB
                                .ap = mData.sngAP
                                .bp = mData.sngBP
                                .al = mData.sngAL
                                .da = mData.sngDA
                                .ad = mData.sngAD
                                .ra = mData.sngRA
                                .gt = mData.sngGT
                                .mrt = mData.sngMRT
                                .nwb = mData.sngNWB
                                .wbgt = mData.sngWBGT
                                .twl = mData.sngTWL
                                .windspdave01min = mData.sngWS
                                .windspdave02min = mData.sngWS
                                .windspdave10min = mData.sngWS
                                .winddirave01min = mData.sngTR
                                .winddirave02min = mData.sngTR
                                .winddirave10min = mData.sngTR
                                .windspdmax01min = mData.sngWS
                                .windspdmaxdir01min = mData.sngWS
                                .windspdmaxdt01min = mData.sngWS
                            End With
                            ' Rows.Add places the row in the typed table that the graph form reads
                            ' from.
                            DsWeatherData1.dtWeatherData.Rows.Add(dtWeatherData_1)
                            Dim rows() As System.Data.DataRow
                            ' Each row whose dtm equals dtmInfo is looked up again through the key
                            ' index with FindBydtm.
                            rows = (From row In DsWeatherData1.dtWeatherData Where row.dtm = dtmInfo Select row).ToArray()
                            Array.ForEach(rows, Sub(row As dsWeatherData.dtWeatherDataRow)
                                                    DsWeatherData1.dtWeatherData.FindBydtm(row.dtm)
                                                End Sub)

                            Try
                                ' A failure to accept changes is ignored so that the graph is
                                ' still updated.
                                DsWeatherData1.dtWeatherData.AcceptChanges()
                            Catch ex As Exception

                            End Try
                            mfrmGraph.UpdateData()
                        Catch ex As Exception

                        End Try

                        ' The text list holds one "title = value unit" line per column, plus an
                        ' extra line for the converted DT time.
                        Me.txtData.Text = sbData.ToString()
                        Me.txtDT.Text = mData.dtm.ToString("yyyy/MM/dd HH:mm:ss")
                        ' Models 4200 and 4100 show air velocity in the wind speed box and also
                        ' fill the air flow box. Other models show wind speed and leave air flow
                        ' as it is.
                        If mFilePriFix_t.modelNo = 4200 OrElse mFilePriFix_t.modelNo = 4100 Then
                            SetTextData(mData.sngAV, txtWS, "0.0")
                            SetTextData(mData.sngAF, txtAF, "0")
                        Else
                            SetTextData(mData.sngWS, txtWS, "0.0")
                        End If

                        ' Setting 1 shows the strMGj and strTRj direction text, setting 2 shows
                        ' strMGe and strTRe, and any other value shows the degrees formatted as
                        ' three digits.
                        Select Case My.Settings.WindDirLabel
                            Case 1
                                Me.txtMG.Text = mData.strMGj
                                Me.txtTR.Text = mData.strTRj
                            Case 2
                                Me.txtMG.Text = mData.strMGe
                                Me.txtTR.Text = mData.strTRe
                            Case Else
                                SetTextData(mData.sngMG, txtMG, "000")
                                SetTextData(mData.sngTR, txtTR, "000")
                        End Select

                        SetTextData(mData.sngCW, txtCW, "0.0")
                        SetTextData(mData.sngHW, txtHW, "0.0")
                        SetTextData(mData.sngTP, txtTP, "0.0")

                        SetTextData(mData.sngRH, txtRH, "0.0")
                        SetTextData(mData.sngDP, txtDP, "0.0")
                        SetTextData(mData.sngWB, txtWB, "0.0")


                        SetTextData(mData.sngWC, txtWC, "0.0")

                        SetTextData(mData.sngHI, txtHI, "0.0")
                        ' The txtHR box shows HR for model 4200 and MO for model 4250. For other
                        ' models it is not updated.
                        If (mFilePriFix_t.modelNo = 4200) Then
                            SetTextData(mData.sngHR, txtHR, "0.0")
                        ElseIf (mFilePriFix_t.modelNo = 4250) Then
                            SetTextData(mData.sngMO, txtHR, "0.0")
                        End If

                        SetTextData(mData.sngBP, txtBP, "0.0")

                        SetTextData(mData.sngDA, txtDA, "0")
                        SetTextData(mData.sngAL, txtAL, "0")
                        ' Model 4400 reuses the AP, AD and RA boxes for MRT, GT and NWB, formatted
                        ' to one decimal.
                        If (mFilePriFix_t.modelNo = 4400) Then
                            SetTextData(mData.sngMRT, txtAP, "0.0")
                            SetTextData(mData.sngGT, txtAD, "0.0")
                            SetTextData(mData.sngNWB, txtRA, "0.0")
                        Else
                            SetTextData(mData.sngAP, txtAP, "0.0")
                            SetTextData(mData.sngAD, txtAD, "0.000")
                            SetTextData(mData.sngRA, txtRA, "0")
                        End If

                        SetTextData(mData.sngWBGT, txtWBGT, "0.0")
                        SetTextData(mData.sngTWL, txtTWL, "0.0")

                        ' The wind direction picture is repainted so it draws the new direction
                        ' values.
                        Me.picWd.Refresh()
                    Else
                        ' Reached when the three rows differ in column count, so stale readings
                        ' are not left in the list.
                        Me.txtData.Text = ""
                    End If
                End If

                menmCommand = command.none
                Me.pgbData.Value = 0

            Case command.download
                ' The wait cursor stays until the file has been written and the result shown.
                Me.Cursor = Cursors.WaitCursor
                tmrTimeOut.Enabled = False

                Dim strData As String = msbRes.ToString()
                msbRes.Remove(0, msbRes.Length)
                Dim lineData As String()
                ' Each line is handled like a snap line, but the time always comes from the device
                ' counter, whatever the PC-clock setting.
                lineData = strData.Replace("> ", "").Split(vbCr)
                Dim sbData As New StringBuilder()
                Dim strData1 As String()
                Dim idx1 As Integer
                Dim dtStart As DateTime
                dtStart = DateTime.MinValue
                Dim dtEnd As DateTime
                For Each lineTmp As String In lineData
                    lineTmp = lineTmp.Replace(vbCr, "").Replace(vbLf, "")
                    strData1 = lineTmp.Split(",")
                    If (strData1.Length > 0) Then
                        If (strData1(0).Trim().ToUpper() = "DT") Then
                            sbData.Append("DATE,TIME," & lineTmp & vbCrLf)
                        ElseIf (strData1(0).Trim().ToUpper() = "S") Then
                            sbData.Append("ymd,hms," & lineTmp.Replace("?C", "℃").Replace("?F", "ﾟF").Replace("m?", "㎥") & vbCrLf)
                        ElseIf (Int32.TryParse(strData1(0), idx1) = True) Then
                            ' For example, a counter of 3600 gives one hour past the base, written
                            ' at the front of that row.
                            Dim dt As DateTime = CType("2000/1/1 00:00:00", DateTime)
                            dt = dt.AddSeconds(idx1)
                            mData.dtm = dt
                            sbData.Append(dt.ToString("yyyy/MM/dd,HH:mm:ss,") & lineTmp & vbCrLf)
                            ' DateTime.MinValue marks "not set yet", so dtStart keeps the first
                            ' data row's time and dtEnd is overwritten until it holds the last
                            ' one.
                            If (dtStart > DateTime.MinValue) Then

                            Else
                                dtStart = dt
                            End If
                            dtEnd = dt
                        End If
                    End If
                Next
                ' The file name covers the whole logged range. With no data rows, both times stay
                ' at DateTime.MinValue and the name shows that value.
                Dim filename As String = "em_" & mFilePriFix_t.model & "_" & mFilePriFix_t.serialno & "_" & dtStart.ToString("yyyyMMdd-HHmmss") & "_" & dtEnd.ToString("yyyyMMdd-HHmmss") & ".csv"
                If (System.IO.Directory.Exists(mstrStorePath & "\data") = False) Then
                    Try
                        System.IO.Directory.CreateDirectory(mstrStorePath & "\data")
                    Catch ex As Exception

                    End Try
                End If
                Dim strResult As String = "読み出し完了"
                Try
                    ' Create mode overwrites any file with the same name, so reading the same
                    ' range again replaces it.
                    Using objFStream As New FileStream(mstrStorePath & "\data\" & filename, FileMode.Create, FileAccess.Write, FileShare.ReadWrite)
                        Using objSw As New StreamWriter(objFStream, Encoding.GetEncoding("shift-jis"))
                            objSw.WriteLine(sbData.ToString())
                        End Using
                    End Using
                Catch ex As Exception
                    strResult = "読み出しデータを保存できません"
                End Try

                ' The result box shows the save outcome and time, model and serial, the recorded
                ' period, the folder and the file name.
                Me.txtDownload.Text = "【" & strResult & "　" & DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss") & "】" & vbCrLf & "機種=" & mFilePriFix_t.model & "    シリアル番号=" & mFilePriFix_t.serialno & vbCrLf & "データ記録期間：" & dtStart.ToString("yyyy/MM/dd HH:mm:ss") & " ～ " & dtEnd.ToString("yyyy/MM/dd HH:mm:ss") & vbCrLf & "保存フォルダ　：" & mstrStorePath & "\data\" & vbCrLf & "ファイル名　　：" & filename
                Me.btnDownload.Enabled = True
                ' The maximum changed for the download in the id reply is put back to the
                ' poll interval.
                Me.pgbData.Maximum = mintPollInterval
                Me.Cursor = Cursors.Default

                menmCommand = command.none
                Me.pgbData.Value = 0

        End Select
#End Region
        ' The download runs as a sequence over ticks: 2 sends an id request and moves to 1, and a
        ' later tick at 1 sends the download request and returns to 0.
        Select Case mintDownloadHook
            ' If the id request cannot be sent, the button is re-enabled and the sequence is
            ' dropped back to 0.
            Case 2
                SetInfo("本体記録データ読み出し中...", True)
                mintDownloadHook = 1
                If (SendCmd(command.id, "") = False) Then
                    Me.btnDownload.Enabled = True
                    mintDownloadHook = 0
                End If
            ' The hook goes back to 0 even when sending fails, so a failed download request is not
            ' retried; only the button is re-enabled.
            Case 1
                SetInfo("本体記録データ読み出し中...", True)
                If (SendCmd(command.download, "") = False) Then
                    Me.btnDownload.Enabled = True
                End If
                mintDownloadHook = 0
            Case 0

        End Select

        If (mbolBlink = True) Then
            Me.lblCopyright.Text = " (c) 2012" & vbCrLf & " (株)ノースウィンド"
        Else
            Me.lblCopyright.Text = " (c) 2012" & vbCrLf & " Northwind Inc."
        End If
        ' The flag is flipped after use, so the next tick shows the other text.
        mbolBlink = Not mbolBlink
    End Sub

End Class
