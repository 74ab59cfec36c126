Imports System.IO
Imports System.Text

''' <summary>The meter jobs, each through the running main window and the meter stand-in.</summary>
Public Class MeterTests
    ''' <summary>
    ''' Device path shared by every meter test in this class.
    ''' </summary>
    Const Port As String = "/dev/ttyUSB10"

    Private Shared Function Csv(ByVal store As String, ByVal name As String) As String()
        Return File.ReadAllLines(Path.Combine(store, "data", name), Encoding.GetEncoding("shift-jis"))
    End Function

    <Fact>
    Public Sub ConnectOpensTheChosenPortAndRemembersIt()
        FreshSettings()
        File.Delete("/dev/ttyUSB19")
        ' A dangling link gives a listed port name whose open fails.
        Process.Start("ln", "-sf /nonexistent/port /dev/ttyUSB19").WaitForExit()
        Using dev As New Device(Port, "Meter", "K4500")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                Assert.Contains(Port, frm.cmbPortName.Items.Cast(Of String)())
                ' With no port chosen yet, ticking the box is undone at once.
                frm.chkPortOpen.Checked = True
                Assert.False(frm.chkPortOpen.Checked)

                frm.cmbPortName.SelectedItem = "/dev/ttyUSB19"
                Dim message As Func(Of String) = NextMessage()
                frm.chkPortOpen.Checked = True
                Assert.True(WaitFor(Function() message() IsNot Nothing))
                Assert.False(frm.chkPortOpen.Checked)
                ' After the failed open the error message appears, the box is unticked again and
                ' the port object is still closed.
                Assert.False(frm.SerialPort1.IsOpen)

                Connect(frm, dev)
                Assert.Equal(Color.Green, frm.chkPortOpen.BackColor)
                ' Only the port that opened is saved, and a new window preselects it.
                Assert.Equal(Port, Settings.ComPort)
            Finally
                frm.Close()
                File.Delete("/dev/ttyUSB19")
            End Try
            Dim again As frmEnviroMonitor = StartMain()
            Assert.Equal(Port, CStr(again.cmbPortName.SelectedItem))
            again.Close()
        End Using
    End Sub

    <Fact>
    Public Sub IdentifyShowsTheMeterAndEnablesItsFields()
        Dim store As String = FreshSettings()
        Using dev As New Device(Port, "Meter", "K4200")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                ' The model is passed so that Connect waits for a K4200. The identify request
                ' "[SD]I?" must appear in the day's log file, named kv plus the date.
                Connect(frm, dev, "K4200")
                Dim log As String = Path.Combine(store, "log", "kv" & Date.Now.ToString("yyyyMMdd") & ".log")
                Assert.True(WaitFor(Function() File.Exists(log) AndAlso File.ReadAllText(log).Contains("[SD]I?")))
                Assert.Equal("ISS: 1.25", frm.lblIssVer.Text)
                Assert.Equal("S/N: 604200", frm.lblSerial.Text)
                ' The battery tooltip carries the percentage. The colour is red below 15, yellow
                ' below 30 and green otherwise; for example, 20% is yellow.
                Dim bat As Integer = frm.pgbBattery.Value
                Assert.Equal(frm.pgbBattery.ToolTipText, "Battery: " & bat & "%")
                Assert.Equal(If(bat < 15, Color.Red, If(bat < 30, Color.Yellow, Color.Green)), frm.pgbBattery.ForeColor)
                ' This model enables the AF and HR fields, disables MG and WBGT, labels WS as "流速"
                ' (flow speed), and the trend graph lists AV instead of WS.
                Assert.True(frm.txtAF.Enabled)
                Assert.True(frm.txtHR.Enabled)
                Assert.False(frm.txtMG.Enabled)
                Assert.False(frm.txtWBGT.Enabled)
                Assert.Equal("流速", frm.lblWS.Text)
                Dim graph As frmTrendGraph = CType(Field(frm, "mfrmGraph"), frmTrendGraph)
                Dim codes As String() = graph.ltvData.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
                Assert.Contains("AV", codes)
                Assert.DoesNotContain("WS", codes)
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AutoPollTakesASnapshotEveryInterval()
        Dim store As String = FreshSettings()
        Using dev As New Device(Port, "Meter", "K4500")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                ' The 3-second interval is chosen before connecting, so every snapshot's second is
                ' a multiple of 3.
                frm.cmbAutoPoll.SelectedItem = "3秒"
                Connect(frm, dev)
                Dim table As dsWeatherData.dtWeatherDataDataTable = frm.DsWeatherData1.dtWeatherData
                Assert.True(WaitFor(Function() table.Count >= 2))
                Assert.All(table, Sub(r) Assert.Equal(0, r.dtm.Second Mod 3))
                Assert.NotEqual("", frm.txtTP.Text)
                Assert.Contains("TP = ", frm.txtData.Text)
                ' The file name joins the model, the serial SN604500 and the first row's date.
                Dim name As String = "em_K4500_SN604500_" & table(0).dtm.ToString("yyyyMMdd") & ".csv"
                Dim lines As String() = Csv(store, name)
                Assert.StartsWith("DATE,TIME,DT,WS,MG,TR", lines(0))
                Assert.EndsWith(",Flg/PT,NOS,Lati.,Long.,Alti.", lines(0))
                Assert.StartsWith("ymd,hms,s,m/s", lines(1))
                Assert.Contains("℃", lines(1))
                ' The header is written once per file even after several snapshots.
                Assert.Equal(1, lines.Count(Function(l) l.StartsWith("DATE")))
                Assert.StartsWith(table(0).dtm.ToString("yyyy/MM/dd,HH:mm:ss,"), lines(2))
                ' The on-screen log keeps at most 20 lines, while the day's log file also records
                ' the snapshot request "[SD]S".
                Assert.True(LogLines(frm).Length <= 20)
                Assert.Contains("[SD]S", String.Join("|", LogLines(frm)))
                Assert.Contains("[SD]S", File.ReadAllText(Path.Combine(store, "log", "kv" & Date.Now.ToString("yyyyMMdd") & ".log")))

                frm.cmbAutoPoll.SelectedItem = "5秒"
                ' Adding 1 skips one row that may already be under way on the old interval. For
                ' example, with 3 rows, seen becomes 4, the wait is for 6, and rows from index 4
                ' onward must be on 5-second marks.
                Dim seen As Integer = table.Count + 1
                Assert.True(WaitFor(Function() table.Count >= seen + 2))
                Assert.All(table.AsEnumerable().Skip(seen), Sub(r) Assert.Equal(0, r.dtm.Second Mod 5))
                Assert.True(LogLines(frm).Length <= 20)

                ' The day's file cannot be written: the status says so.
                Assert.Contains("保存中", frm.lblInfo.Text)
                ' Replacing the day's file with a directory of the same name makes appending fail.
                ' The status then moves from "保存中" (saving) to "保存できません" (cannot save).
                File.Delete(Path.Combine(store, "data", name))
                Directory.CreateDirectory(Path.Combine(store, "data", name))
                Assert.True(WaitFor(Function() frm.lblInfo.Text.Contains("保存できません")), frm.lblInfo.Text)
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AdjustClockSetsTheMetersClockToThePcs()
        FreshSettings()
        Using dev As New Device(Port, "Meter", "K4500 -100")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                Connect(frm, dev)
                Dim table As dsWeatherData.dtWeatherDataDataTable = frm.DsWeatherData1.dtWeatherData
                Assert.True(WaitFor(Function() table.Count >= 1))
                ' The rows lag the PC clock by about 100 s, which matches the offset given to the
                ' device.
                Assert.InRange((Date.Now - table(0).dtm).TotalSeconds, 95, 110)
                ' The second differs from the request's, so the date is asked for; no set follows.
                Assert.True(WaitFor(Function() LogLines(frm).Count(Function(l) l.EndsWith("[SD]D?")) >= 1 AndAlso table.Count >= 3))
                ' No log line may hold "[SD]" followed by a carriage return and D, the set command
                ' that the auto-adjust test expects.
                Assert.DoesNotContain(LogLines(frm), Function(l) l.Contains("[SD]" & vbCr & "D"))

                frm.btnAdjustClock.PerformClick()
                ' After the button is clicked, a row within 3 s of PC time must appear. Its second
                ' must equal that of the private request time mdtmReqSnap.
                Assert.True(WaitFor(Function() table.Count > 0 AndAlso Math.Abs((Date.Now - table(table.Count - 1).dtm).TotalSeconds) < 3))
                Dim last As dsWeatherData.dtWeatherDataRow = table(table.Count - 1)
                Assert.Equal(CType(Field(frm, "mdtmReqSnap"), Date).Second, last.dtm.Second)
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AutoAdjustSetsTheClockAndPcClockStampsRows()
        FreshSettings()
        Settings.IsAutoAdjustKestrel = 1
        Using dev As New Device(Port, "Meter", "K4500 -100")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                Connect(frm, dev)
                Dim table As dsWeatherData.dtWeatherDataDataTable = frm.DsWeatherData1.dtWeatherData
                ' With auto-adjust, the meter's clock is set within 30 s without a click, and the
                ' set command appears in the log.
                Assert.True(WaitFor(Function() table.Count > 0 AndAlso Math.Abs((Date.Now - table(table.Count - 1).dtm).TotalSeconds) < 3, 30000))
                Assert.Contains(LogLines(frm), Function(l) l.Contains("[SD]" & vbCr & "D"))
            Finally
                frm.Close()
            End Try
        End Using

        FreshSettings()
        Settings.IsRecordWithPCClock = 1
        Using dev As New Device(Port, "Meter", "K4500 -100")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                Connect(frm, dev)
                Dim table As dsWeatherData.dtWeatherDataDataTable = frm.DsWeatherData1.dtWeatherData
                Assert.True(WaitFor(Function() table.Count >= 1))
                ' With PC-clock recording, each row carries the request time exactly, even though
                ' the meter still lags by about 100 s.
                Assert.Equal(CType(Field(frm, "mdtmReqSnap"), Date), table(0).dtm)
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DownloadSavesEveryLoggedRecord()
        Dim store As String = FreshSettings()
        Using dev As New Device(Port, "Meter", "K4500")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                Connect(frm, dev)
                ' Answering No to the confirmation must send no "[SD]B" and leave the button
                ' enabled.
                Dim answered As Func(Of String) = NextMessage(DialogResult.No)
                frm.btnDownload.PerformClick()
                Assert.NotNull(answered())
                Pump(1500)
                Assert.DoesNotContain("[SD]B", String.Join("|", LogLines(frm)))
                Assert.True(frm.btnDownload.Enabled)

                answered = NextMessage(DialogResult.Yes)
                frm.btnDownload.PerformClick()
                ' Answering Yes asks "読み出しますか" (read out?) and must end with "読み出し完了" (readout
                ' complete) within 20 s.
                Assert.Contains("読み出しますか", answered())
                Assert.True(WaitFor(Function() frm.txtDownload.Text.Contains("読み出し完了"), 20000), String.Join("|", LogLines(frm)))
                Dim log As String = Path.Combine(store, "log", "kv" & Date.Now.ToString("yyyyMMdd") & ".log")
                Assert.True(WaitFor(Function() IO.File.ReadAllText(log).Contains("[SD]B")))
                ' At least 30 records are read. The saved file, named in the panel, holds at least
                ' 32 non-empty lines: the header, the units and at least 30 records.
                Assert.True(CInt(Field(frm, "mintNumOfLines")) >= 30)
                Dim file As String = Directory.GetFiles(Path.Combine(store, "data"), "em_K4500_SN604500_*_*.csv").Single()
                Assert.Contains(Path.GetFileName(file), frm.txtDownload.Text)
                Dim records As String() = Csv(store, Path.GetFileName(file)).Where(Function(l) l.Length > 0).ToArray()
                Assert.StartsWith("DATE,TIME,DT,", records(0))
                Assert.True(records.Length >= 32)
                Dim seen As Integer = frm.DsWeatherData1.dtWeatherData.Count
                ' Snapshots must resume after the download.
                Assert.True(WaitFor(Function() frm.DsWeatherData1.dtWeatherData.Count > seen))

                ' The data folder cannot be written: the panel says the records were not saved.
                Directory.Delete(Path.Combine(store, "data"), True)
                ' A plain file where the data folder belongs stops the folder from being created.
                ' The panel must say "保存できません" (cannot save) instead of reporting completion.
                IO.File.WriteAllText(Path.Combine(store, "data"), "")
                answered = NextMessage(DialogResult.Yes)
                frm.btnDownload.PerformClick()
                Assert.True(WaitFor(Function() frm.txtDownload.Text.Contains("保存できません"), 20000), frm.txtDownload.Text)
                Assert.DoesNotContain("読み出し完了", frm.txtDownload.Text)
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ManualKeysSendKeystrokes()
        FreshSettings()
        Using dev As New Device(Port, "Meter", "K4500")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                ' The first auto-poll choice is used, and the port is opened without Connect. The
                ' exact list of sent commands checked below shows that nothing but the keys
                ' reached the meter.
                frm.cmbAutoPoll.SelectedIndex = 0
                frm.cmbPortName.SelectedItem = dev.Link
                frm.chkPortOpen.Checked = True
                ' Nine keys give eight commands: W, X, A, D, S, Z, E and Q map in order to *U, *D,
                ' *L, *R, *C, *P, *B and *G, and P sends nothing. The 400 ms pumps keep them in
                ' order, and the final 2.5 s lets any timeout reach the log.
                Dim pressed As Keys() = {Keys.W, Keys.X, Keys.A, Keys.D, Keys.S, Keys.Z, Keys.E, Keys.Q, Keys.P}
                For Each k As Keys In pressed
                    CallPrivate(frm, "OnKeyDown", New KeyEventArgs(k))
                    Pump(400)
                Next
                Pump(2500)
                Dim sent As String() = LogLines(frm).Where(Function(l) l.Contains("[SD]")).Select(Function(l) l.Substring(l.IndexOf("[SD]") + 4)).ToArray()
                Assert.Equal({"*U", "*D", "*L", "*R", "*C", "*P", "*B", "*G"}, sent)
                Assert.DoesNotContain(LogLines(frm), Function(l) l.EndsWith("Timeout"))
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TimeoutIsShownAndTheMeterIsIdentifiedAgain()
        FreshSettings()
        Using dev As New Device(Port, "Meter", "K4500")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                Connect(frm, dev)
                ' Halting the device leads to a logged Timeout, yellow model and serial labels,
                ' and "受信できません" (cannot receive). Resuming it turns the model label green again
                ' within 20 s, and snapshots resume.
                dev.Signal("STOP")
                Assert.True(WaitFor(Function() LogLines(frm).Any(Function(l) l.EndsWith("Timeout"))))
                Assert.Equal(Color.Yellow, frm.lblModel.BackColor)
                Assert.Equal(Color.Yellow, frm.lblSerial.BackColor)
                Assert.Contains("受信できません", frm.lblInfo.Text)
                dev.Signal("CONT")
                Assert.True(WaitFor(Function() frm.lblModel.BackColor = Color.Green, 20000))
                Dim seen As Integer = frm.DsWeatherData1.dtWeatherData.Count
                Assert.True(WaitFor(Function() frm.DsWeatherData1.dtWeatherData.Count > seen))
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AutoSaveWritesThePictureAndTheLatestValues()
        Dim store As String = FreshSettings()
        Settings.IsAutoSaveImg = 1
        ' Both auto-saves are on. The picture and the JSON holding TP are expected within 70 s.
        Settings.IsAutoSaveJson = 1
        Using dev As New Device(Port, "Meter", "K4500")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                Connect(frm, dev)
                Dim png As String = Path.Combine(store, "img", "EnviroMonitor.png")
                Dim json As String = Path.Combine(store, "data", "EnviroMonitor_K4500.json")
                Assert.True(WaitFor(Function() File.Exists(png) AndAlso File.Exists(json) AndAlso File.ReadAllText(json).Contains("""TP"""), 70000))
                Using img As New Bitmap(png)
                    Assert.Equal(frm.pnlMain.Width, img.Width)
                    ' The value boxes and their numbers bring many colours; the bare panel is one.
                    Dim colours As New HashSet(Of Integer)
                    ' Every third pixel in each direction is sampled; more than eight distinct
                    ' colours shows that the values were drawn.
                    For x As Integer = 0 To img.Width - 1 Step 3
                        For y As Integer = 0 To img.Height - 1 Step 3
                            colours.Add(img.GetPixel(x, y).ToArgb())
                        Next
                    Next
                    Assert.True(colours.Count > 8, colours.Count & " colours")
                End Using
                Dim text As String = File.ReadAllText(json)
                ' The JSON starts with the model under key K, and the MGj and TRe values must be
                ' non-empty strings.
                Assert.StartsWith("{" & vbCrLf & """K"":""K4500"",", text)
                Assert.Matches("""MGj"":""[^""]+""", text)
                Assert.Matches("""TRe"":""[^""]+""", text)
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DemoModeFilesTheSerialAs999999()
        Dim store As String = FreshSettings()
        ' Setting the demo mode to the lower-case machine name shows the serial as 999999 and
        ' names the data file with 999999 instead of SN604500.
        Settings.DemoMode = Environment.MachineName.ToLower()
        Using dev As New Device(Port, "Meter", "K4500")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                Connect(frm, dev)
                Assert.Equal("999999", frm.lblSerial.Text)
                Assert.Contains("999999", frm.txtLogID.Text)
                Assert.True(WaitFor(Function() Directory.Exists(Path.Combine(store, "data")) AndAlso Directory.GetFiles(Path.Combine(store, "data"), "em_K4500_999999_*.csv").Length = 1))
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

End Class
