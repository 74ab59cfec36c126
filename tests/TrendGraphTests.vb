''' <summary>The trend-graph jobs, on the meter stand-in's readings.</summary>
Public Class TrendGraphTests
    ''' <summary>
    ''' Link path socat creates for each Device; every test disposes its Device before the next one
    ''' reuses the path.
    ''' </summary>
    Const Port As String = "/dev/ttyUSB10"

    Private Shared Function Graph(ByVal frm As frmEnviroMonitor) As frmTrendGraph
        ' Reads the main window's private graph form by reflection; the same instance comes back
        ' after the graph is closed, as the first test checks.
        Return CType(Field(frm, "mfrmGraph"), frmTrendGraph)
    End Function

    Private Shared Function Selected(ByVal g As frmTrendGraph) As String
        ' Assumes at least one selected row; the row's text is the element's short code such as TP
        ' or RH.
        Return g.ltvData.SelectedItems(0).Text
    End Function

    Private Shared Sub Click(ByVal c As Control)
        ' Labels and list views have no PerformClick, so the protected OnClick is invoked to raise
        ' Click; the pump then gives the graph time to redraw.
        CallPrivate(c, "OnClick", EventArgs.Empty)
        Pump(300)
    End Sub

    ''' <summary>Starts the main window on a meter of the given model and waits for readings.</summary>
    Private Shared Function Measuring(ByVal dev As Device, ByVal model As String, Optional ByVal rows As Integer = 1) As frmEnviroMonitor
        FreshSettings()
        Dim frm As frmEnviroMonitor = StartMain()
        Connect(frm, dev, model)
        ' Waits, up to WaitFor's default 15 seconds, until the data table holds at least rows
        ' readings.
        Assert.True(WaitFor(Function() frm.DsWeatherData1.dtWeatherData.Count >= rows))
        Return frm
    End Function

    <Fact>
    Public Sub ClickingAMeasurementOpensItsGraph()
        Using dev As New Device(Port, "Meter", "K4400")
            Dim frm As frmEnviroMonitor = Measuring(dev, "K4400")
            Try
                ' Clicking the temperature label opens the graph with TP selected, bound to the tp
                ' column and already plotted.
                Click(frm.lblTP)
                Dim g As frmTrendGraph = Graph(frm)
                Assert.True(g.Visible)
                Assert.Equal("TP", Selected(g))
                Assert.Equal("tp", g.chtTrend.Series(0).YValueMembers)
                Assert.True(g.chtTrend.Series(0).Points.Count > 0)
                Assert.Equal("温度（℃）", g.chtTrend.Titles(0).Text)
                ' Each label selects its own element, which need not share the label's name: lblAP
                ' selects MRT, lblAD GT and lblRA NWB.
                Click(frm.lblAP)
                Assert.Equal("MRT", Selected(g))
                Assert.Equal("mrt", g.chtTrend.Series(0).YValueMembers)
                Click(frm.lblAD)
                Assert.Equal("GT", Selected(g))
                Click(frm.lblRA)
                Assert.Equal("NWB", Selected(g))
                g.cmbPeriod.SelectedIndex = 2
                ' Closing only hides the graph: the next label click brings back the same form
                ' with the period chosen before still set.
                g.Close()
                Assert.False(g.Visible)
                Assert.False(g.IsDisposed)
                Click(frm.lblRH)
                Assert.Same(g, Graph(frm))
                Assert.Equal("RH", Selected(g))
                Assert.Equal(2, g.cmbPeriod.SelectedIndex)
            Finally
                frm.Close()
            End Try
        End Using
        Using dev As New Device(Port, "Meter", "K4200")
            Dim frm As frmEnviroMonitor = Measuring(dev, "K4200")
            Try
                Click(frm.lblWS)
                Assert.Equal("AV", Selected(Graph(frm)))
                Assert.Equal("airvelocity", Graph(frm).chtTrend.Series(0).YValueMembers)
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ElementListFollowsTheReadings()
        FreshSettings()
        Dim idle As frmEnviroMonitor = StartMain()
        ' With no meter connected the graph form already exists but its element list is disabled.
        Assert.False(Graph(idle).ltvData.Enabled)
        idle.Close()
        Using dev As New Device(Port, "Meter", "K4500")
            Dim frm As frmEnviroMonitor = Measuring(dev, "K4500", 2)
            Try
                Dim g As frmTrendGraph = Graph(frm)
                Assert.True(g.ltvData.Enabled)
                Dim table As dsWeatherData.dtWeatherDataDataTable = frm.DsWeatherData1.dtWeatherData
                Dim last As dsWeatherData.dtWeatherDataRow = table(table.Count - 1)
                Assert.Equal("K4500", g.lblModel.Text)
                Assert.Equal(last.dtm.ToString("yyyy/MM/dd HH:mm:ss"), g.lblDateTime.Text)
                Dim tp As ListViewItem = g.ltvData.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "TP")
                ' The third column holds the element's latest reading with one decimal, e.g. 23.46
                ' shows as 23.5.
                Assert.Equal(last.tp.ToString("0.0"), tp.SubItems(2).Text)
                Assert.Contains(g.ltvData.Items.Cast(Of ListViewItem)(), Function(i) i.Text = "MG")
                ' The list follows the model: the K4500 offers MG but not AV, which the K4200 case
                ' above shows.
                Assert.DoesNotContain(g.ltvData.Items.Cast(Of ListViewItem)(), Function(i) i.Text = "AV")
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PeriodSetsTheTimeWindow()
        Using dev As New Device(Port, "Meter", "K4500")
            Dim frm As frmEnviroMonitor = Measuring(dev, "K4500")
            Try
                Click(frm.lblTP)
                Dim g As frmTrendGraph = Graph(frm)
                Dim table As dsWeatherData.dtWeatherDataDataTable = frm.DsWeatherData1.dtWeatherData
                ' Index 1 is expected to span 60 minutes and index 5 a full day, 1440 minutes.
                For Each pick As Integer In {1, 5}
                    g.cmbPeriod.SelectedIndex = pick
                    Dim minutes As Integer = If(pick = 1, 60, 1440)
                    Dim seen As Integer = table.Count
                    ' Waits for a fresh reading, since the time window is checked against the
                    ' newest row's time.
                    Assert.True(WaitFor(Function() table.Count > seen))
                    Pump(300)
                    Dim last As Date = table(table.Count - 1).dtm
                    ' Both axis ends are OLE Automation dates, in days; precision 6 compares them
                    ' to a millionth of a day, under a tenth of a second.
                    Assert.Equal(last.ToOADate(), g.chtTrend.ChartAreas(0).AxisX.Maximum, 6)
                    Assert.Equal(last.AddMinutes(-minutes).ToOADate(), g.chtTrend.ChartAreas(0).AxisX.Minimum, 6)
                    Assert.Contains("までの" & CStr(g.cmbPeriod.SelectedItem), g.chtTrend.Titles(1).Text)
                Next
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub RangeIsAutomaticOrFixedPerElement()
        Using dev As New Device(Port, "Meter", "K4500")
            Dim frm As frmEnviroMonitor = Measuring(dev, "K4500")
            Try
                Click(frm.lblTP)
                Dim g As frmTrendGraph = Graph(frm)
                Dim axis = g.chtTrend.ChartAreas(0).AxisY
                Dim ys As Double() = g.chtTrend.Series(0).Points.Select(Function(p) p.YValues(0)).ToArray()
                ' In automatic range the Y axis snaps to multiples of 10 that strictly enclose
                ' every plotted value, e.g. readings from 21.3 to 24.8 need at least 20 to 30.
                Assert.Equal(0, axis.Maximum Mod 10)
                Assert.Equal(0, axis.Minimum Mod 10)
                Assert.True(axis.Maximum > ys.Max() AndAlso axis.Minimum < ys.Min())
                ' lblTR's element has a fixed axis of 0 to 360 regardless of the readings.
                Click(frm.lblTR)
                Assert.Equal(360, axis.Maximum)
                Assert.Equal(0, axis.Minimum)

                Click(frm.lblTP)
                g.cmbRange.SelectedIndex = 1
                Assert.Equal(40, axis.Maximum)
                Assert.Equal(-10, axis.Minimum)
                ' Lowering the maximum to -10 pushes the minimum choice to -20, keeping it below
                ' the maximum.
                g.cmbMax.SelectedItem = "-10"
                Assert.Equal("-20", CStr(g.cmbMin.SelectedItem))
                Assert.Equal(-10, axis.Maximum)
                Assert.Equal(-20, axis.Minimum)
                ' The range mode is kept per element: RH returns to automatic, and TP gets back
                ' its fixed -10 to -20.
                Click(frm.lblRH)
                Assert.Equal(0, g.cmbRange.SelectedIndex)
                Click(frm.lblTP)
                Assert.Equal(1, g.cmbRange.SelectedIndex)
                Assert.Equal(-10, axis.Maximum)
                Assert.Equal(-20, axis.Minimum)
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub CyclingStepsThroughTheListUntilStopped()
        Using dev As New Device(Port, "Meter", "K4500")
            Dim frm As frmEnviroMonitor = Measuring(dev, "K4500")
            Try
                Click(frm.lblDA)
                Dim g As frmTrendGraph = Graph(frm)
                Assert.Equal(g.ltvData.Items.Count - 1, g.ltvData.SelectedIndices(0))
                g.cmbAutoDisp.SelectedIndex = 1
                ' Cycling wraps from the last item, DA, to the first and then advances, each step
                ' waited for up to 7 seconds.
                Assert.True(WaitFor(Function() g.ltvData.SelectedIndices(0) = 0, 7000))
                Assert.True(WaitFor(Function() g.ltvData.SelectedIndices(0) = 1, 7000))
                ' Clicking the list stops cycling; the six-second pump then shows the selection no
                ' longer moves.
                Click(g.ltvData)
                Assert.Equal(0, g.cmbAutoDisp.SelectedIndex)
                Pump(6000)
                Assert.Equal(1, g.ltvData.SelectedIndices(0))
                g.cmbAutoDisp.SelectedIndex = 2
                ' Hiding the graph also switches cycling back off.
                g.Hide()
                Assert.Equal(0, g.cmbAutoDisp.SelectedIndex)
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub LineWidthAppliesNowAndToTheNextElement()
        Using dev As New Device(Port, "Meter", "K4500")
            Dim frm As frmEnviroMonitor = Measuring(dev, "K4500")
            Try
                Click(frm.lblTP)
                Dim g As frmTrendGraph = Graph(frm)
                ' A width of 3 applies to the series at once and carries over to the next
                ' element's series.
                g.cmbLineWidth.SelectedItem = "3"
                Assert.Equal(3, g.chtTrend.Series(0).BorderWidth)
                Click(frm.lblRH)
                Assert.Equal(3, g.chtTrend.Series(0).BorderWidth)
                Click(frm.lblMG)
                ' MG is drawn as FastPoint, where the chosen width shows as the marker size.
                Assert.Equal(DataVisualization.Charting.SeriesChartType.FastPoint, g.chtTrend.Series(0).ChartType)
                Assert.Equal(3, g.chtTrend.Series(0).MarkerSize)
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

End Class
