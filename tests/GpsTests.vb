Imports System.IO
Imports System.Text

''' <summary>The GPS jobs, through the running main window and the GPS stand-in.</summary>
Public Class GpsTests
    ''' <summary>
    ''' Device path shared by every GPS test in this class; the unregistered-use test also writes it
    ''' into the saved GPS port setting.
    ''' </summary>
    Const Port As String = "/dev/ttyUSB11"

    ''' <summary>
    ''' Choosing the port alone does nothing; ticking the check box is what opens it. The helper
    ''' succeeds once the satellite box starts with "PT:1". That prefix comes from the fix field of
    ''' a parsed GGA sentence: an empty fix field gives PT:0, as the direct parse in the next test
    ''' shows.
    ''' </summary>
    Private Shared Sub OpenGps(ByVal frm As frmEnviroMonitor)
        frm.cmbPortNameGPS.SelectedItem = Port
        frm.chkPortOpenGPS.Checked = True
        Assert.True(WaitFor(Function() frm.txtGPSsat.Text.StartsWith("PT:1")), frm.txtGPSsat.Text)
    End Sub

    <Fact>
    Public Sub ConnectOpensTheGpsPortAndRemembersIt()
        FreshSettings()
        ' A dangling link gives a port name that exists as a path but cannot be opened, so the
        ' failed-open path can be exercised.
        Process.Start("ln", "-sf /nonexistent/port /dev/ttyUSB19").WaitForExit()
        Using gps As New Device(Port, "Gps", "35.5 139.5")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                ' Fresh settings leave no GPS port chosen, so ticking the box is undone at once.
                frm.chkPortOpenGPS.Checked = True
                Assert.False(frm.chkPortOpenGPS.Checked)
                frm.cmbPortNameGPS.SelectedItem = "/dev/ttyUSB19"
                ' The message watch is started before the tick so that the error box raised by the
                ' failed open is caught; its function returns Nothing until a message appears.
                Dim message As Func(Of String) = NextMessage()
                frm.chkPortOpenGPS.Checked = True
                Assert.True(WaitFor(Function() message() IsNot Nothing))
                Assert.False(frm.chkPortOpenGPS.Checked)
                OpenGps(frm)
                Assert.Equal(Color.Green, frm.chkPortOpenGPS.BackColor)
                ' Only the port that opened is written to the settings, and a new main window
                ' selects it again.
                Assert.Equal(Port, Settings.ComPortGPS)
            Finally
                frm.Close()
                File.Delete("/dev/ttyUSB19")
            End Try
            Dim again As frmEnviroMonitor = StartMain()
            Assert.Equal(Port, CStr(again.cmbPortNameGPS.SelectedItem))
            again.Close()
        End Using
    End Sub

    <Fact>
    Public Sub GgaShowsPositionAndTime()
        FreshSettings()
        ' Turns on the position display, which widens the GPS panel and shows the latitude box, as
        ' the display-setting test checks.
        Settings.IsDispGps = 1
        Using gps As New Device(Port, "Gps", "35.5 -0.25")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                OpenGps(frm)
                Assert.Equal("PT:1 NOS:08", frm.txtGPSsat.Text)
                Assert.Equal(Color.Lime, frm.txtGPSsat.ForeColor)
                Assert.Equal(Color.Lime, frm.txtGPSdt.ForeColor)
                ' Either 35.49xxxx or 35.50xxxx is accepted, because 35.5 degrees may come back
                ' just under its exact value after the degrees-and-minutes round trip.
                Assert.Matches("^N  35\.(49|50)\d{4}$", frm.txtGPSlat.Text)
                ' The negative longitude is shown as a W hemisphere with three-digit degrees, so
                ' -0.25 reads "W 000.25…".
                Assert.StartsWith("W 000.2", frm.txtGPSlon.Text)
                Assert.Matches("^4\d\.\d m$", frm.txtGPSalt.Text)
                Assert.StartsWith("$GPGGA, ", frm.lblGPGGA.Text)
                Dim jst As Date = Date.ParseExact(frm.txtGPSdt.Text, "HH:mm:ss", Nothing)
                ' The time box shows UTC+9. The parsed time is dated today, so Mod 86400 drops a
                ' whole-day difference; for example, 86402 s becomes 2.
                Assert.InRange(Math.Abs((jst - Date.UtcNow.AddHours(9)).TotalSeconds) Mod 86400, 0, 5)

                ' Halting the device and pumping for 1.5 s lets pending sentences drain, so none
                ' overwrites the fields set by the direct parse below.
                gps.Signal("STOP")
                Pump(1500)
                ' This sentence has empty time and fix fields. The time shows as "----" and the
                ' fix as PT:0. The latitude 1000.0000 is ddmm.mmmm, that is, 10° 00', so it shows
                ' as "S  10.000000". The satellite count shows as NOS:03, and the latitude turns
                ' yellow without a fix.
                CallPrivate(frm, "parseGps", "$GPGGA,,1000.0000,S,01000.0000,E,,03,0.9,12.0,M,,M,,*00")
                Assert.Equal("---- S  10.000000 PT:0 NOS:03", frm.txtGPSdt.Text & " " & frm.txtGPSlat.Text & " " & frm.txtGPSsat.Text)
                Assert.Equal(Color.Yellow, frm.txtGPSlat.ForeColor)
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub GsvFillsTheSatelliteTableAndChart()
        FreshSettings()
        Using gps As New Device(Port, "Gps", "35.5 139.5")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                OpenGps(frm)
                Dim table As dsSatellite.dtSatelliteDataTable = frm.DsSatellite1.dtSatellite
                ' Eight distinct satellites are expected from the GSV sentences.
                Assert.True(WaitFor(Function() table.Count = 8))
                Assert.Equal(8, table.Select(Function(r) r.no).Distinct().Count())
                ' Every satellite below 15° elevation must have a signal of 0. The next line
                ' guards against this check passing on an empty set.
                Assert.All(table.Where(Function(r) r.angle < 15), Sub(r) Assert.Equal(0L, r.db))
                Assert.Contains(table, Function(r) r.angle < 15)
                ' The chart has one point per table row: X is the azimuth and Y is the elevation
                ' angle.
                Dim points = frm.chtSatellite.Series(0).Points
                Assert.Equal(table.Count, points.Count)
                Assert.Equal(CDbl(table(0).az), points(0).XValue)
                Assert.Equal(CDbl(table(0).angle), points(0).YValues(0))

                ' The receiver keeps sending; the worker still stops when asked to.
                frm.bgwGPS.CancelAsync()
                ' The background worker must stop within 5 s after cancellation, even though
                ' sentences keep arriving.
                Assert.True(WaitFor(Function() Not frm.bgwGPS.IsBusy, 5000))
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SnapshotRowsEndWithThePosition()
        Dim store As String = FreshSettings()
        ' Both devices run, so the meter's snapshot rows can carry the GPS columns.
        Using meter As New Device("/dev/ttyUSB10", "Meter", "K4500"), gps As New Device(Port, "Gps", "35.5 139.5")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                OpenGps(frm)
                Connect(frm, meter)
                Assert.True(WaitFor(Function() frm.DsWeatherData1.dtWeatherData.Count >= 1))
                Dim name As String = Directory.GetFiles(Path.Combine(store, "data"), "em_K4500_*.csv").Single()
                ' Row 2 is read because rows 0 and 1 are the header and the units line of the
                ' Shift-JIS CSV.
                Dim row As String = File.ReadAllLines(name, Encoding.GetEncoding("shift-jis"))(2)
                ' The row ends with the fix flag 1, the count 08, the signed latitude and
                ' longitude to six decimals, and an altitude between 40 and 49.9 m.
                Assert.Matches(",1,08,\+35\.\d{6},\+139\.\d{6}, *4\d\.\d$", row)
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DisplaySettingChoosesTheGpsPanel()
        FreshSettings()
        Dim frm As frmEnviroMonitor = StartMain()
        Try
            ' The defaults are a narrow 300-pixel panel with the position boxes hidden.
            Assert.Equal(300, frm.grpGPS.Width)
            Assert.False(frm.txtGPSlat.Visible)
            ' The dialog handler is registered before the menu click, because the click returns
            ' only after the dialog has closed.
            OnForm("frmSystemSettings", Sub(d)
                                            Dim s As frmSystemSettings = CType(d, frmSystemSettings)
                                            s.chkGpsPosition.Checked = True
                                            s.OK_Button.PerformClick()
                                        End Sub)
            frm.mniSystemSettings.PerformClick()
            Assert.Equal(1, Settings.IsDispGps)
            Assert.Equal(680, frm.grpGPS.Width)
            Assert.True(frm.txtGPSlat.Visible)
        Finally
            frm.Close()
        End Try
        Dim again As frmEnviroMonitor = StartMain()
        Assert.Equal(680, again.grpGPS.Width)
        ' The widened panel keeps its size and position of 322 pixels in a new window, so the
        ' display setting is restored at start-up.
        Assert.Equal(322, again.grpGPS.Left)
        again.Close()
    End Sub

    <Fact>
    Public Sub UnregisteredUseDoesNotAutoOpenThePorts()
        FreshSettings()
        ' Auto-open is on and both ports are preset, yet neither port opens; only the GPS port
        ' name is preselected. The 1.5 s pump gives any auto-open time to happen.
        Settings.IsAutoOpen = 1
        Settings.ComPort = "/dev/ttyUSB10"
        Settings.ComPortGPS = Port
        Using meter As New Device("/dev/ttyUSB10", "Meter", "K4500"), gps As New Device(Port, "Gps", "35.5 139.5")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                Assert.Equal(Port, CStr(frm.cmbPortNameGPS.SelectedItem))
                Pump(1500)
                Assert.False(frm.chkPortOpen.Checked)
                Assert.False(frm.chkPortOpenGPS.Checked)
                Assert.False(frm.comGps.IsOpen)
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

End Class
