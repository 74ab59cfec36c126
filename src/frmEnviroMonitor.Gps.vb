' Handles the GPS part of the monitor form. Received NMEA sentences are put in mqueRecvData and
' evtRecvGPS is signalled. The background worker then drains the queue and passes the newest
' sentence to the UI thread, where parseGps picks a handler by sentence type. GGA sentences update
' the position, time, altitude and fix displays and the mGPS fields. GSV sentences rebuild the
' satellite table that the chart is bound to. The same class also writes log lines, applies
' settings after the settings dialog closes, and auto-saves a panel snapshot and a JSON file.
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Text
Imports System.Threading

Partial Public Class frmEnviroMonitor
    Inherits System.Windows.Forms.Form


#Region "GPS log & gps data/properties"

    ''' <summary>
    ''' Shows a timestamped line in the list box and appends it to a daily log file. UI and file
    ''' errors are swallowed, so a logging failure does not reach the caller.
    ''' </summary>
    Private Sub AddLogGPS(ByVal strLog As String)
        Dim wdtm As Date = Now
        Dim wstrPath As String
        ' Date and time are joined by a comma, so each becomes its own CSV field ahead of the
        ' message.
        Dim wstrLog As String = wdtm.ToString("yyyy/MM/dd,HH:mm:ss") & "," & strLog

        Try
            With lstLog
                .Items.Add(wstrLog)
                ' Keeps only the newest 20 lines, removing the oldest first.
                Do While .Items.Count > 20
                    .Items.RemoveAt(0)
                Loop
                ' Scrolls so the newest line stays in view.
                .TopIndex = .Items.Count - 1
            End With
        Catch ex As Exception

        End Try

        ' If the folder cannot be created, the failure is ignored and the file open below fails
        ' inside its own Try.
        wstrPath = My.Application.Info.DirectoryPath & "\log"
        If Directory.Exists(wstrPath) = False Then
            Try
                Directory.CreateDirectory(wstrPath)
            Catch ex As Exception

            End Try
        End If

        Try
            ' One file per day, named from the assembly name and yyyyMMdd. Append mode creates the
            ' file on the first write of the day, and ReadWrite sharing lets other processes read
            ' it while it is open.
            wstrPath = wstrPath & "\" & My.Application.Info.AssemblyName & "_" & wdtm.ToString("yyyyMMdd") & ".log"
            Using fs As New FileStream(wstrPath, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
                Using sw As New StreamWriter(fs)
                    sw.WriteLine(wstrLog)
                End Using
            End Using
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "BackgoundWorker GPS"

    ''' <summary>
    ''' The progress value wintCnt stays 0. Only UserState, the sentence text, matters to the
    ''' handler.
    ''' </summary>
    Private Sub bgwGPS_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwGPS.DoWork
        Dim wstrBuff As String
        Dim wintCnt As Integer = 0

        ' Cancellation is checked on every pass; WaitOne times out every 1000 ms so that it is
        ' still checked when no data arrives.
        Do Until (bgwGPS.CancellationPending)
            'キューの中が空っぽのときはここでイベントが発生するまで停止する
            If (evtRecvGPS.WaitOne(1000) = False) Then
                If (bgwGPS.CancellationPending) Then
                    Exit Do
                Else
                    Continue Do
                End If
            Else
                ' Reset comes before draining. A sentence queued while draining sets the event
                ' again and is picked up on the next pass.
                evtRecvGPS.Reset()
                'キューを空っぽにする
                wstrBuff = ""
                ' Each dequeue overwrites the previous one, so only the last queued sentence is
                ' parsed and earlier ones are dropped. If the queue was already empty, an empty
                ' string is reported.
                Do While (mqueRecvData.Count > 0)
                    wstrBuff = mqueRecvData.Dequeue
                Loop

                ' ReportProgress raises ProgressChanged on the thread that started the worker, so
                ' parseGps can update controls.
                bgwGPS.ReportProgress(wintCnt, wstrBuff)
            End If

        Loop

    End Sub

    Private Sub bgwGPS_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwGPS.ProgressChanged
        Dim wstrBuff As String

        wstrBuff = CType(e.UserState, String)

        ' Runs on the UI thread once for each drained batch.
        parseGps(wstrBuff)

    End Sub

    Private Sub bgwGPS_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwGPS.RunWorkerCompleted

    End Sub

#End Region

#Region "GPS"
    ''' <summary>
    ''' The index of the first mstrSentense entry that occurs anywhere in the sentence chooses the
    ''' handler. Only that first match is handled (Exit Sub). Any exception from a short or
    ''' malformed sentence is swallowed, which can leave fields and displays partly updated.
    ''' </summary>
    Private Sub parseGps(ByVal strSentense As String)
        Dim wstrAry() As String
        For i As Integer = 0 To mstrSentense.Length - 1
            If strSentense.IndexOf(mstrSentense(i)) >= 0 Then
                If strSentense.IndexOf("*") < 0 Then
                Else
                    ' Cutting at "*" drops the checksum, so the last field, such as a GSV signal
                    ' level, parses cleanly.
                    strSentense = strSentense.Substring(0, strSentense.IndexOf("*"))
                End If

                Try
                    Select Case i
                        Case 0  'GGA -Global Positioning System Fix Data
                            ' GGA field order: 1 UTC time, 2 latitude ddmm.mmmm, 3 N/S, 4
                            ' longitude dddmm.mmmm, 5 E/W, 6 fix quality, 7 satellites used, 9
                            ' altitude. Too few fields throws and is caught below.
                            wstrAry = strSentense.Split(",")
                            mGPSLat = wstrAry(2)    '緯度
                            mGPSLat2 = wstrAry(3)    'N,S
                            mGPSLong = wstrAry(4) '経度
                            mGPSLong2 = wstrAry(5)    'E,W

                            ' An empty fix quality, as before the first fix, counts as 0 (invalid).
                            mGPSFlag = CType(If(wstrAry(6) = "", 0D, CDec(wstrAry(6))), Integer)   'Feature
                            '0: Fix state is invalid
                            '1: Standard Positioning Service
                            '2: Differential Positioning Service
                            '6: Standard Positioning Service, but dead-reckoning 

                            mGPSNumOfSat = wstrAry(7)   '捕捉衛星数
                            ' Field 8 is not read.
                            mGPSAlti = wstrAry(9)   '標高－平均海面
                            ' Only the first six characters, hhmmss, are parsed; the date part is
                            ' taken from the current date. For example, "013045.00" becomes
                            ' 01:30:45, which is shown as 10:30:45 after adding 9 hours. A shorter
                            ' or empty time shows "----".
                            If wstrAry(1).Length >= 6 AndAlso DateTime.TryParseExact((wstrAry(1).Substring(0, 2) + wstrAry(1).Substring(2, 2) + wstrAry(1).Substring(4, 2)), "HHmmss", Nothing, Globalization.DateTimeStyles.None, mGPSdtm) = True Then
                                ' Only the time is shown, so crossing midnight has no visible
                                ' effect. For example, 20:15:00 UTC shows as 05:15:00.
                                mGPSdtm = mGPSdtm.AddHours(9) 'JST
                                txtGPSdt.Text = mGPSdtm.ToString("HH:mm:ss")
                            Else
                                txtGPSdt.Text = "----"
                            End If

                            ' Fix quality colours the four fields: negative red, 0 yellow, 1 lime,
                            ' 2 sky blue. Any other value, such as 6, leaves the previous colour.
                            Select Case mGPSFlag
                                Case Is < 0
                                    txtGPSdt.ForeColor = Color.Red
                                    txtGPSlat.ForeColor = Color.Red
                                    txtGPSlon.ForeColor = Color.Red
                                    txtGPSalt.ForeColor = Color.Red
                                Case 0
                                    txtGPSdt.ForeColor = Color.Yellow
                                    txtGPSlat.ForeColor = Color.Yellow
                                    txtGPSlon.ForeColor = Color.Yellow
                                    txtGPSalt.ForeColor = Color.Yellow
                                Case 1
                                    txtGPSdt.ForeColor = Color.Lime
                                    txtGPSlat.ForeColor = Color.Lime
                                    txtGPSlon.ForeColor = Color.Lime
                                    txtGPSalt.ForeColor = Color.Lime
                                Case 2
                                    txtGPSdt.ForeColor = Color.SkyBlue
                                    txtGPSlat.ForeColor = Color.SkyBlue
                                    txtGPSlon.ForeColor = Color.SkyBlue
                                    txtGPSalt.ForeColor = Color.SkyBlue
                            End Select

                            If mGPSLat.Length > 0 Then
                                ' Degrees are the first two characters and minutes are divided by
                                ' 60. For example, "3539.1234" gives "35" & ".652057" =
                                ' "35.652057", because ".000000" prints no leading zero.
                                mGPSLat_deg = mGPSLat.Substring(0, 2) & (CType(mGPSLat.Substring(2), Single) / 60).ToString(".000000")
                                txtGPSlat.Text = mGPSLat2 & "  " & mGPSLat_deg
                                ' The text box shows the hemisphere letter, while the stored value
                                ' gets a sign. Anything other than "N" becomes negative.
                                If mGPSLat2 = "N" Then mGPSLat_deg = "+" & mGPSLat_deg Else mGPSLat_deg = "-" & mGPSLat_deg
                            Else
                                txtGPSlat.Text = ""
                            End If

                            If mGPSLong.Length > 0 Then
                                ' Longitude has three degree digits. For example, "13945.6000"
                                ' gives "139" & ".760000" = "139.760000". Anything other than "E"
                                ' is signed negative below.
                                mGPSLong_deg = mGPSLong.Substring(0, 3) & (CType(mGPSLong.Substring(3), Single) / 60).ToString(".000000")
                                txtGPSlon.Text = mGPSLong2 & " " & mGPSLong_deg
                                If mGPSLong2 = "E" Then mGPSLong_deg = "+" & mGPSLong_deg Else mGPSLong_deg = "-" & mGPSLong_deg
                            Else
                                txtGPSlon.Text = ""
                            End If

                            If mGPSAlti.Length > 0 Then
                                ' mGPSAlt_prev keeps the last non-empty altitude.
                                mGPSAlt_prev = mGPSAlti
                                ' Leading zeros are trimmed, then the text is padded back to at
                                ' least three characters. For example, "0.5" becomes ".5" and then
                                ' "0.5", and "12.3" stays "12.3".
                                txtGPSalt.Text = mGPSAlti.TrimStart("0").PadLeft(3, "0"c) & " m"
                            Else
                                txtGPSalt.Text = ""
                            End If

                            ' For example, "PT:1 NOS:08".
                            txtGPSsat.Text = "PT:" & mGPSFlag.ToString("0") & " NOS:" & mGPSNumOfSat
                            Dim wnum As Integer
                            If (Integer.TryParse(mGPSNumOfSat, wnum)) Then

                                ' More than 5 satellites is lime, 4 or 5 is yellow, and 3 or
                                ' fewer, or a non-numeric count, is red.
                                Select Case wnum
                                    Case Is > 5
                                        txtGPSsat.ForeColor = Color.Lime
                                    Case Is > 3
                                        txtGPSsat.ForeColor = Color.Yellow
                                    Case Else
                                        txtGPSsat.ForeColor = Color.Red
                                End Select
                            Else
                                txtGPSsat.ForeColor = Color.Red
                            End If

                            ' Shows the raw sentence, without its checksum, with a space after
                            ' each comma.
                            lblGPGGA.Text = strSentense.Replace(",", ", ")

                        Case 1  'GSA -GPS DOP and active satellites
                        Case 2  'GSV -Satellites in view
                            SatInfo(strSentense)
                        Case 3  'RMC Recommended minimum specific GPS/Transit
                        Case 4  'VTG - Track made good and ground speed
                        Case 5  'GLL -Geographic Position -Latitude and Longitude
                        Case 6  'ZDA Time & Date

                    End Select

                Catch ex As Exception

                End Try
                Exit Sub
            End If
        Next

    End Sub
#End Region

#Region "Satellites Information"

    ''' <summary>
    ''' GSV fields: 2 is the message number in the cycle, and from index 4 each satellite takes four
    ''' fields (number, elevation, azimuth, SNR). Errors in the message-number field are caught by
    ''' parseGps.
    ''' </summary>
    Private Sub SatInfo(ByVal strGPGSV As String)
        Dim wstrAry() As String = strGPGSV.Split(",")
        'ブロードキャストされる文は，あらかじめ決められた順番である．
        '$GPGSV,N, A,B,C,BBB,CCC,DDDD$A,b,c,BBB,CCC,DDDD...
        'N -> N回繰り返される
        'A -> 衛星No.
        'b -> 仰角
        'c -> 方向角
        'd -> CNR(信号対雑音比)
        '  0 ～ 99
        '  NULLになる場合もある
        If CType(wstrAry(2), Integer) = 1 Then
            ' Message 1 starts a new cycle, so the table is cleared and rebuilt from this and the
            ' following messages.
            DsSatellite1.dtSatellite.Clear()
        End If
        Dim wRow As dsSatellite.dtSatelliteRow
        Dim wdb As Integer
        Dim wrowsAry() As dsSatellite.dtSatelliteRow
        ' A satellite with an empty number, elevation or azimuth, or a short trailing group,
        ' throws and is skipped by the Catch without stopping the loop.
        For i As Integer = 4 To wstrAry.Length - 1 Step 4
            Try
                wRow = DsSatellite1.dtSatellite.NewRow
                wRow.no = CType(wstrAry(i), Integer)    '衛星No
                wRow.angle = CType(wstrAry(i + 1), Integer) '仰角
                wRow.az = CType(wstrAry(i + 2), Integer)    '方向角

                ' An empty SNR, as for a satellite in view but not tracked, is stored as 0.
                If Integer.TryParse(wstrAry(i + 3), wdb) = True Then
                    wRow.db = wdb   '信号対雑音比
                Else
                    wRow.db = 0L
                End If

                ' The new row is not yet in the table, so this finds only satellites already added
                ' in the current cycle.
                wrowsAry = DsSatellite1.dtSatellite.Select("no=" & wRow.no.ToString)
                If wrowsAry.Count = 0 Then
                    DsSatellite1.dtSatellite.Rows.Add(wRow)
                Else
                    ' A duplicate satellite number is discarded, and the first entry is kept.
                    Debug.WriteLine("")
                End If
            Catch ex As Exception

            End Try

        Next

        ' Rebinding after every message means the chart can show a cycle that is still partly
        ' built.
        chtSatellite.DataBind()


        Return

    End Sub

#End Region
    ''' <summary>
    ''' The settings are applied after the dialog closes, however it was closed.
    ''' </summary>
    Private Sub mniSystemSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniSystemSettings.Click
        Dim wfrm As New frmSystemSettings

        wfrm.ShowDialog(Me)
        wfrm.Dispose()

        Call SetWindDirUnit()

        ' When the setting is 0, the group is narrowed and only the position, altitude and
        ' raw-sentence controls are hidden. The time and satellite boxes stay visible.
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

        ' 0 hides the wind picture. 1 labels it with lblTR's text, and any other value uses
        ' lblMG's text.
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

    End Sub

    ''' <summary>
    ''' Settings 1 and 2 have the same effect: no unit label and centred text. Any other value shows
    ''' the degree unit with right-aligned text.
    ''' </summary>
    Private Sub SetWindDirUnit()

        Select Case My.Settings.WindDirLabel
            Case 1
                lblUMG.Text = ""
                lblUTR.Text = ""
                txtMG.TextAlign = HorizontalAlignment.Center
                txtTR.TextAlign = HorizontalAlignment.Center
            Case 2
                lblUMG.Text = ""
                lblUTR.Text = ""
                txtMG.TextAlign = HorizontalAlignment.Center
                txtTR.TextAlign = HorizontalAlignment.Center
            Case Else
                lblUMG.Text = "度"
                lblUTR.Text = "度"
                txtMG.TextAlign = HorizontalAlignment.Right
                txtTR.TextAlign = HorizontalAlignment.Right
        End Select
    End Sub

#Region "AutoSave"
''' <summary>
''' The screenshot and JSON saves are controlled separately by their own settings. Their file errors
''' are swallowed.
''' </summary>
Private Sub AutoSave()

        If My.Settings.IsAutoSaveImg <> 0 Then
            Dim wBmp As Bitmap = Nothing

            Try
                wBmp = New Bitmap(pnlMain.Width, pnlMain.Height)
                ' Copied from the screen: Mono's DrawToBitmap draws no child controls.
                Using g As Graphics = Graphics.FromImage(wBmp)
                    ' Captures whatever is on screen over the panel, so the panel must be visible
                    ' and not covered for the image to match the form.
                    g.CopyFromScreen(pnlMain.PointToScreen(Point.Empty), Point.Empty, pnlMain.Size)
                End Using
                If (System.IO.Directory.Exists(My.Settings.ExtraFolderShapShot)) = False Then
                    System.IO.Directory.CreateDirectory(My.Settings.ExtraFolderShapShot)
                End If
                ' FileMode.Create overwrites the same file name each time, so the folder holds
                ' only the latest snapshot.
                Using fs As New FileStream(My.Settings.ExtraFolderShapShot & "\" & My.Application.Info.AssemblyName & ".png", FileMode.Create)
                    wBmp.Save(fs, Imaging.ImageFormat.Png)
                End Using
            Catch ex As Exception

            Finally
                ' Finally releases the bitmap even when capture or saving fails.
                If wBmp IsNot Nothing Then wBmp.Dispose()
            End Try

        End If

        If My.Settings.IsAutoSaveJson <> 0 Then
            '--取得したデータをjson形式で保存-------------
            Dim wSb As New StringBuilder

            ' The JSON text is built by concatenation before the Try. It is an object whose "K"
            ' key holds the model, followed by the elements from CreateJsonElement.
            wSb.Append("{" & vbCrLf)
            wSb.Append("""K"":""" & mFilePriFix_t.model & """," & vbCrLf)
            wSb.Append(CreateJsonElement())
            wSb.Append("}" & vbCrLf)
            Try

                If (Directory.Exists(My.Settings.ExtraFolderJson) = False) Then
                    Directory.CreateDirectory(My.Settings.ExtraFolderJson)
                End If
                ' The file name includes the model, so each model has one file that is overwritten
                ' on every save.
                Using fs As New FileStream((My.Settings.ExtraFolderJson & "\" & My.Application.Info.AssemblyName & "_" & mFilePriFix_t.model & ".json"), FileMode.Create, FileAccess.Write, FileShare.ReadWrite)

                    Using sw As New StreamWriter(fs)
                        sw.Write(wSb.ToString)
                    End Using
                End Using
            Catch ex As Exception

            End Try

        End If


    End Sub
#End Region

End Class
