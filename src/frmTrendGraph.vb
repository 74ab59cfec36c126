''' <summary>
''' Shows the newest row of the parent form's weather table as a list of elements, each with a name,
''' value and unit, and draws a time-trend chart of whichever element is selected. SetElements
''' chooses which elements a model number lists. UpdateData copies the last row's values into the
''' shared ListViewItems held in mWd and, while the form is visible, moves the chart's time window
''' so it ends at that row. Selecting a list row rebinds the chart and applies a vertical range.
''' Each element code's range lives in mWd.arRange, filled on Load, and is applied either by scaling
''' to the plotted points (SetGraphRangeAuto) or from the bounds the user picks in cmbMax/cmbMin
''' (SetGraphRangeManual), with mbolSetRangeByOperation telling those combobox handlers when a
''' change comes from code. A user close only hides the form, so this state carries over between
''' showings, and Timer1 can step the selection through the list.
''' </summary>
Public Class frmTrendGraph
    ''' <summary>
    ''' Holds one ListViewItem per element code, the latest model name and timestamp, and the
    ''' per-code axis range table. The same item objects are reused across model changes and list
    ''' rebuilds, so what UpdateData writes here is what the list view shows.
    ''' </summary>
    Private mWd As New clsWd
    ''' <summary>
    ''' Set only by the constructor; every data, caption and position lookup goes through this
    ''' parent's DsWeatherData1 or bounds.
    ''' </summary>
    Private mfrmParent As frmEnviroMonitor
    ''' <summary>
    ''' Starts at 0 so the constructor's SetElements(4500) differs from it and builds the list; a
    ''' later call with the same number changes nothing.
    ''' </summary>
    Private mintModelNo As Integer = 0                              'Modelno.
    ''' <summary>
    ''' Cleared by the first UpdateData, after which the list view stays enabled.
    ''' </summary>
    Private mbolNoData As Boolean = True                            'グラフデータ無/有フラグ(True:No data)
    ''' <summary>
    ''' Width of the chart's time window in minutes: the X axis runs from mWd.dtm minus this value
    ''' up to mWd.dtm. cmbPeriod sets it between 10 and 1440.
    ''' </summary>
    Private mintPeriodMin As Integer = 10                           '表示時間
    ''' <summary>
    ''' While False, the cmbMax/cmbMin handlers leave sngMax/sngMin untouched, so code that refills
    ''' or reselects those comboboxes cannot overwrite the stored manual range. Each place that
    ''' clears it sets it back to True afterwards.
    ''' </summary>
    Private mbolSetRangeByOperation As Boolean = True
    ''' <summary>
    ''' Seconds between automatic selection steps; 0 means Timer1 is off. Only cmbAutoDisp sets it.
    ''' </summary>
    Private mintAutoDispSec As Integer = 0
    ''' <summary>
    ''' Used both as line width for FastLine series and as marker size for FastPoint series, so one
    ''' setting covers both chart types; cmbLineWidth replaces the default 5.
    ''' </summary>
    Private mintBorderWidth As Integer = 5                          '線幅
    ''' <summary>
    ''' Vertical-axis settings for one element code. sngUpperLimit and sngLowerLimit bound the
    ''' choices in cmbMax/cmbMin, which run from the upper limit down to the lower one in steps of
    ''' sngMajor. sngMax and sngMin are the manual bounds picked from those choices, and
    ''' sngMajor/sngMinor are the manual grid intervals.
    ''' </summary>
    Private Class clsRange
        '縦軸レンジ情報クラス
        Public strElement As String
        ''' <summary>
        ''' True in every new entry; the cmbRange handler flips it, and SetGraphRange picks auto or
        ''' manual scaling from it, per element.
        ''' </summary>
        Public bolAuto As Boolean                                   'True:Auto, False:Manual
        Public sngUpperLimit As Single
        Public sngLowerLimit As Single
        Public sngMax As Single
        Public sngMin As Single
        Public sngMajor As Single
        Public sngMinor As Single
        ''' <summary>
        ''' Arguments come in the order element, upper limit, lower limit, max, min, major, minor,
        ''' and Load depends on that order. Load's WS entry (40, 0, 20, 0, 5, 1) gives choices 40,
        ''' 35, ..., 0 and a manual view from 0 to 20.
        ''' </summary>
        Public Sub New(ByVal element As String, ByVal upper As Single, ByVal lower As Single, _
                       ByVal max As Single, ByVal min As Single, ByVal major As Single, ByVal minor As Single)
            bolAuto = True
            strElement = element
            sngUpperLimit = upper
            sngLowerLimit = lower
            sngMax = max
            sngMin = min
            sngMajor = major
            sngMinor = minor
        End Sub
    End Class
    ''' <summary>
    ''' Each ListViewItem is created with its element code as its text, so SubItems(0) is the code
    ''' used as the arRange key and matched in every Select Case. SetElements adds name, value and
    ''' unit as SubItems 1 to 3, and UpdateData overwrites SubItems(2).
    ''' </summary>
    Private Class clsWd
        Public strModel As String
        Public dtm As Date
        Public lvWS As New ListViewItem("WS")
        Public lvCW As New ListViewItem("CW")
        Public lvHW As New ListViewItem("HW")
        Public lvAV As New ListViewItem("AV")
        Public lvAF As New ListViewItem("AF")
        Public lvMG As New ListViewItem("MG")
        Public lvTR As New ListViewItem("TR")
        Public lvTP As New ListViewItem("TP")
        Public lvWC As New ListViewItem("WC")
        Public lvRH As New ListViewItem("RH")
        Public lvEV As New ListViewItem("EV")
        Public lvCT As New ListViewItem("CT")
        Public lvHR As New ListViewItem("HR")
        Public lvHI As New ListViewItem("HI")
        Public lvDP As New ListViewItem("DP")
        Public lvWB As New ListViewItem("WB")
        Public lvBP As New ListViewItem("BP")
        Public lvAL As New ListViewItem("AL")
        Public lvDA As New ListViewItem("DA")
        Public lvAP As New ListViewItem("AP")
        Public lvAD As New ListViewItem("AD")
        Public lvRA As New ListViewItem("RA")
        Public lvGT As New ListViewItem("GT")
        Public lvMRT As New ListViewItem("MRT")
        Public lvNWB As New ListViewItem("NWB")
        Public lvWBGT As New ListViewItem("WBGT")
        Public lvTWL As New ListViewItem("TWL")
        ''' <summary>
        ''' Keyed by element code and filled once in Load with one entry for each of the 27 codes,
        ''' so any listed row finds its entry once Load has run.
        ''' </summary>
        Public arRange As New Generic.Dictionary(Of String, clsRange)
    End Class
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Hides rather than closing, so the instance and its stored ranges stay available to the
    ''' parent.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub
    ''' <summary>
    ''' The close is cancelled and turned into Hide so the same instance can be shown again with its
    ''' selection, ranges and data intact; closes for any other reason, such as application
    ''' shutdown, go through.
    ''' </summary>
    Private Sub frmTrendGraph_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            '×ボタンおよびシステムメニュー（Alt+F4）で閉じようとしたとき
            Me.Hide()
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Keys come from SubItems(0).Text, which equals the code passed to each ListViewItem
    ''' constructor, so they match what the handlers look up. Dictionary.Add throws on a repeated
    ''' key, so each code may appear only once.
    ''' </summary>
    Private Sub frmTrendGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '縦軸レンジ情報設定
        mWd.arRange.Add(mWd.lvWS.SubItems(0).Text, New clsRange(mWd.lvWS.SubItems(0).Text, 40, 0, 20, 0, 5, 1))
        mWd.arRange.Add(mWd.lvAV.SubItems(0).Text, New clsRange(mWd.lvAV.SubItems(0).Text, 40, 0, 10, 0, 5, 1))
        mWd.arRange.Add(mWd.lvAF.SubItems(0).Text, New clsRange(mWd.lvAF.SubItems(0).Text, 1000, 0, 1000, 0, 100, 10))
        mWd.arRange.Add(mWd.lvMG.SubItems(0).Text, New clsRange(mWd.lvMG.SubItems(0).Text, 360, 0, 360, 0, 30, 10))
        mWd.arRange.Add(mWd.lvTR.SubItems(0).Text, New clsRange(mWd.lvTR.SubItems(0).Text, 360, 0, 360, 0, 30, 10))
        mWd.arRange.Add(mWd.lvCW.SubItems(0).Text, New clsRange(mWd.lvCW.SubItems(0).Text, 40, 0, 20, 0, 5, 1))
        mWd.arRange.Add(mWd.lvHW.SubItems(0).Text, New clsRange(mWd.lvHW.SubItems(0).Text, 40, -20, 20, -20, 5, 1))
        mWd.arRange.Add(mWd.lvTP.SubItems(0).Text, New clsRange(mWd.lvTP.SubItems(0).Text, 50, -20, 40, -10, 10, 5))
        mWd.arRange.Add(mWd.lvWC.SubItems(0).Text, New clsRange(mWd.lvWC.SubItems(0).Text, 50, -20, 40, -10, 10, 5))
        mWd.arRange.Add(mWd.lvRH.SubItems(0).Text, New clsRange(mWd.lvRH.SubItems(0).Text, 100, 0, 100, 0, 10, 5))
        mWd.arRange.Add(mWd.lvHR.SubItems(0).Text, New clsRange(mWd.lvHR.SubItems(0).Text, 20, 0, 20, 0, 5, 1))
        mWd.arRange.Add(mWd.lvEV.SubItems(0).Text, New clsRange(mWd.lvEV.SubItems(0).Text, 20, 0, 20, 0, 5, 1))
        mWd.arRange.Add(mWd.lvCT.SubItems(0).Text, New clsRange(mWd.lvCT.SubItems(0).Text, 50, -20, 40, -10, 10, 5))
        mWd.arRange.Add(mWd.lvHI.SubItems(0).Text, New clsRange(mWd.lvHI.SubItems(0).Text, 50, -20, 40, -10, 10, 5))
        mWd.arRange.Add(mWd.lvDP.SubItems(0).Text, New clsRange(mWd.lvDP.SubItems(0).Text, 50, -20, 40, -10, 10, 5))
        mWd.arRange.Add(mWd.lvWB.SubItems(0).Text, New clsRange(mWd.lvWB.SubItems(0).Text, 50, -20, 40, -10, 10, 5))
        ' BP offers 31 choices, 1100 down to 800 by 10, with a manual view of 950 to 1050.
        mWd.arRange.Add(mWd.lvBP.SubItems(0).Text, New clsRange(mWd.lvBP.SubItems(0).Text, 1100, 800, 1050, 950, 10, 5))
        ' AL and DA offer 111 choices, 10000 down to -1000 by 100; a manual span above 2000 makes
        ' SetGraphRangeManual multiply their intervals by ten.
        mWd.arRange.Add(mWd.lvAL.SubItems(0).Text, New clsRange(mWd.lvAL.SubItems(0).Text, 10000, -1000, 1000, 0, 100, 50))
        mWd.arRange.Add(mWd.lvDA.SubItems(0).Text, New clsRange(mWd.lvDA.SubItems(0).Text, 10000, -1000, 1000, 0, 100, 50))
        mWd.arRange.Add(mWd.lvAP.SubItems(0).Text, New clsRange(mWd.lvAP.SubItems(0).Text, 1100, 800, 1050, 950, 10, 5))
        mWd.arRange.Add(mWd.lvAD.SubItems(0).Text, New clsRange(mWd.lvAD.SubItems(0).Text, 2, 0, 1.5, 0, 0.2, 0.1))
        mWd.arRange.Add(mWd.lvRA.SubItems(0).Text, New clsRange(mWd.lvRA.SubItems(0).Text, 100, 0, 100, 0, 10, 5))
        mWd.arRange.Add(mWd.lvGT.SubItems(0).Text, New clsRange(mWd.lvGT.SubItems(0).Text, 50, -20, 40, -10, 10, 5))
        mWd.arRange.Add(mWd.lvMRT.SubItems(0).Text, New clsRange(mWd.lvMRT.SubItems(0).Text, 50, -20, 40, -10, 10, 5))
        mWd.arRange.Add(mWd.lvNWB.SubItems(0).Text, New clsRange(mWd.lvNWB.SubItems(0).Text, 50, -20, 40, -10, 10, 5))
        mWd.arRange.Add(mWd.lvWBGT.SubItems(0).Text, New clsRange(mWd.lvWBGT.SubItems(0).Text, 50, -20, 40, -10, 10, 5))
        mWd.arRange.Add(mWd.lvTWL.SubItems(0).Text, New clsRange(mWd.lvTWL.SubItems(0).Text, 500, 0, 400, 0, 100, 50))

    End Sub
    ''' <summary>
    ''' Every element's ListViewItem may receive a fresh name/"---"/unit triple, but only the
    ''' elements this model uses are added to ltvData; the final loop then trims each item's older
    ''' triple. The order of Items.Add calls is the display order and the order Timer1 steps
    ''' through.
    ''' </summary>
    Public Sub SetElements(ByVal intModelNo As Integer)
        '測定要素設定
        If mintModelNo <> intModelNo Then
            mintModelNo = intModelNo
            ' Clearing detaches the shared ListViewItem objects; a ListView refuses an item that
            ' already belongs to a list, so the re-adds below depend on this.
            ltvData.Items.Clear()
            Select Case intModelNo
                Case 4000, 4200, 4250, 4300, 4400, 4500
            End Select
            '風速, 風向
            mWd.lvWS.SubItems.Add("風速")
            mWd.lvWS.SubItems.Add("---")
            mWd.lvWS.SubItems.Add("m/s")
            '流速, 風量
            mWd.lvAV.SubItems.Add("流速")
            mWd.lvAV.SubItems.Add("---")
            mWd.lvAV.SubItems.Add("m/s")
            mWd.lvAF.SubItems.Add("風量")
            mWd.lvAF.SubItems.Add("---")
            mWd.lvAF.SubItems.Add("㎥/min")
            Select Case intModelNo
                Case 4000, 4250, 4300, 4400, 4500
                    ltvData.Items.Add(mWd.lvWS)
                Case 4200
                    ltvData.Items.Add(mWd.lvAV)
                    ltvData.Items.Add(mWd.lvAF)
            End Select
            ' Direction, crosswind and headwind rows are listed only for 4500, though their text
            ' is refreshed for every model.
            mWd.lvMG.SubItems.Add("風向：磁北")
            mWd.lvMG.SubItems.Add("---")
            mWd.lvMG.SubItems.Add("度")
            mWd.lvTR.SubItems.Add("風向：真北")
            mWd.lvTR.SubItems.Add("---")
            mWd.lvTR.SubItems.Add("度")
            mWd.lvCW.SubItems.Add("直交風速")
            mWd.lvCW.SubItems.Add("---")
            mWd.lvCW.SubItems.Add("m/s")
            mWd.lvHW.SubItems.Add("対向風速")
            mWd.lvHW.SubItems.Add("---")
            mWd.lvHW.SubItems.Add("m/s")
            Select Case intModelNo
                Case 4500
                    ltvData.Items.Add(mWd.lvMG)
                    ltvData.Items.Add(mWd.lvTR)
                    ltvData.Items.Add(mWd.lvCW)
                    ltvData.Items.Add(mWd.lvHW)
            End Select
            ' TP, WC and RH are listed for every model.
            mWd.lvTP.SubItems.Add("温度")
            mWd.lvTP.SubItems.Add("---")
            mWd.lvTP.SubItems.Add("℃")
            ltvData.Items.Add(mWd.lvTP)
            mWd.lvWC.SubItems.Add("体感温度")
            mWd.lvWC.SubItems.Add("---")
            mWd.lvWC.SubItems.Add("℃")
            ltvData.Items.Add(mWd.lvWC)
            mWd.lvRH.SubItems.Add("湿度")
            mWd.lvRH.SubItems.Add("---")
            mWd.lvRH.SubItems.Add("％")
            ltvData.Items.Add(mWd.lvRH)
            ' For 4300 HR gets no new text, and for 4200/4250 EV and CT get none, so those items
            ' keep their previous triple; Case Else refreshes all three without listing them.
            Select Case intModelNo
                Case 4200
                    mWd.lvHR.SubItems.Add("混合比")
                    mWd.lvHR.SubItems.Add("---")
                    mWd.lvHR.SubItems.Add("g/kg")
                    ltvData.Items.Add(mWd.lvHR)
                Case 4250
                    mWd.lvHR.SubItems.Add("含水量")
                    mWd.lvHR.SubItems.Add("---")
                    mWd.lvHR.SubItems.Add("g/kg")
                    ltvData.Items.Add(mWd.lvHR)
                Case 4300
                    mWd.lvEV.SubItems.Add("蒸発量")
                    mWd.lvEV.SubItems.Add("---")
                    mWd.lvEV.SubItems.Add("kg/㎡/hr")
                    ltvData.Items.Add(mWd.lvEV)
                    mWd.lvCT.SubItems.Add("コンクリ温度")
                    mWd.lvCT.SubItems.Add("---")
                    mWd.lvCT.SubItems.Add("℃")
                    ltvData.Items.Add(mWd.lvCT)
                Case Else
                    mWd.lvHR.SubItems.Add("混合比")
                    mWd.lvHR.SubItems.Add("---")
                    mWd.lvHR.SubItems.Add("g/kg")
                    mWd.lvEV.SubItems.Add("蒸発量")
                    mWd.lvEV.SubItems.Add("---")
                    mWd.lvEV.SubItems.Add("kg/㎡/hr")
                    mWd.lvCT.SubItems.Add("コンクリ温度")
                    mWd.lvCT.SubItems.Add("---")
                    mWd.lvCT.SubItems.Add("℃")
            End Select
            ' HI, DP, WB, BP, AL and DA are listed for every model.
            mWd.lvHI.SubItems.Add("HeatIndex")
            mWd.lvHI.SubItems.Add("---")
            mWd.lvHI.SubItems.Add("℃")
            ltvData.Items.Add(mWd.lvHI)
            mWd.lvDP.SubItems.Add("露点温度")
            mWd.lvDP.SubItems.Add("---")
            mWd.lvDP.SubItems.Add("℃")
            ltvData.Items.Add(mWd.lvDP)
            mWd.lvWB.SubItems.Add("湿球温度")
            mWd.lvWB.SubItems.Add("---")
            mWd.lvWB.SubItems.Add("℃")
            ltvData.Items.Add(mWd.lvWB)
            mWd.lvBP.SubItems.Add("気圧")
            mWd.lvBP.SubItems.Add("---")
            mWd.lvBP.SubItems.Add("hPa")
            ltvData.Items.Add(mWd.lvBP)
            mWd.lvAL.SubItems.Add("高度")
            mWd.lvAL.SubItems.Add("---")
            mWd.lvAL.SubItems.Add("m")
            ltvData.Items.Add(mWd.lvAL)
            mWd.lvDA.SubItems.Add("密度高度")
            mWd.lvDA.SubItems.Add("---")
            mWd.lvDA.SubItems.Add("m")
            ltvData.Items.Add(mWd.lvDA)
            ' AP, AD and RA are listed only for 4250; other models still refresh their text.
            Select Case intModelNo
                Case 4250
                    mWd.lvAP.SubItems.Add("絶対気圧")
                    mWd.lvAP.SubItems.Add("---")
                    mWd.lvAP.SubItems.Add("hPa")
                    ltvData.Items.Add(mWd.lvAP)
                    mWd.lvAD.SubItems.Add("空気密度")
                    mWd.lvAD.SubItems.Add("---")
                    mWd.lvAD.SubItems.Add("kg/㎥")
                    ltvData.Items.Add(mWd.lvAD)
                    mWd.lvRA.SubItems.Add("相対空気密度")
                    mWd.lvRA.SubItems.Add("---")
                    mWd.lvRA.SubItems.Add("％")
                    ltvData.Items.Add(mWd.lvRA)
                Case Else
                    mWd.lvAP.SubItems.Add("絶対気圧")
                    mWd.lvAP.SubItems.Add("---")
                    mWd.lvAP.SubItems.Add("hPa")
                    mWd.lvAD.SubItems.Add("空気密度")
                    mWd.lvAD.SubItems.Add("---")
                    mWd.lvAD.SubItems.Add("kg/㎥")
                    mWd.lvRA.SubItems.Add("相対空気密度")
                    mWd.lvRA.SubItems.Add("---")
                    mWd.lvRA.SubItems.Add("％")
            End Select
            ' GT, MRT, NWB, WBGT and TWL are listed only for 4400.
            Select Case intModelNo
                Case 4400
                    mWd.lvGT.SubItems.Add("黒球温度")
                    mWd.lvGT.SubItems.Add("---")
                    mWd.lvGT.SubItems.Add("℃")
                    ltvData.Items.Add(mWd.lvGT)
                    mWd.lvMRT.SubItems.Add("平均放射温度")
                    mWd.lvMRT.SubItems.Add("---")
                    mWd.lvMRT.SubItems.Add("℃")
                    ltvData.Items.Add(mWd.lvMRT)
                    mWd.lvNWB.SubItems.Add("自然湿球温度")
                    mWd.lvNWB.SubItems.Add("---")
                    mWd.lvNWB.SubItems.Add("℃")
                    ltvData.Items.Add(mWd.lvNWB)
                    mWd.lvWBGT.SubItems.Add("WBGT")
                    mWd.lvWBGT.SubItems.Add("---")
                    mWd.lvWBGT.SubItems.Add("℃")
                    ltvData.Items.Add(mWd.lvWBGT)
                    mWd.lvTWL.SubItems.Add("TWL")
                    mWd.lvTWL.SubItems.Add("---")
                    mWd.lvTWL.SubItems.Add("W/㎡")
                    ltvData.Items.Add(mWd.lvTWL)
                Case Else
                    mWd.lvGT.SubItems.Add("黒球温度")
                    mWd.lvGT.SubItems.Add("---")
                    mWd.lvGT.SubItems.Add("℃")
                    mWd.lvMRT.SubItems.Add("平均放射温度")
                    mWd.lvMRT.SubItems.Add("---")
                    mWd.lvMRT.SubItems.Add("℃")
                    mWd.lvNWB.SubItems.Add("自然湿球温度")
                    mWd.lvNWB.SubItems.Add("---")
                    mWd.lvNWB.SubItems.Add("℃")
                    mWd.lvWBGT.SubItems.Add("WBGT")
                    mWd.lvWBGT.SubItems.Add("---")
                    mWd.lvWBGT.SubItems.Add("℃")
                    mWd.lvTWL.SubItems.Add("TWL")
                    mWd.lvTWL.SubItems.Add("---")
                    mWd.lvTWL.SubItems.Add("W/㎡")
            End Select
            ' An element that got this model's name, value and unit drops the previous model's,
            ' so the list shows the new names and does not grow.
            For Each lv As ListViewItem In {mWd.lvWS, mWd.lvCW, mWd.lvHW, mWd.lvAV, mWd.lvAF, mWd.lvMG, mWd.lvTR, mWd.lvTP, mWd.lvWC,
                                            mWd.lvRH, mWd.lvEV, mWd.lvCT, mWd.lvHR, mWd.lvHI, mWd.lvDP, mWd.lvWB, mWd.lvBP, mWd.lvAL,
                                            mWd.lvDA, mWd.lvAP, mWd.lvAD, mWd.lvRA, mWd.lvGT, mWd.lvMRT, mWd.lvNWB, mWd.lvWBGT, mWd.lvTWL}
                ' Trace: an item that had 4 sub-items gets a new triple and reaches 7, and three
                ' removals at index 1 leave the code, the new name, "---" and the new unit. An
                ' item given nothing on this call stays at 4 and is untouched. Listed values
                ' therefore read "---" until UpdateData next writes.
                Do While lv.SubItems.Count > 4
                    lv.SubItems.RemoveAt(1)
                Loop
            Next
        End If
    End Sub
    ''' <summary>
    ''' Writes the last table row into SubItems(2) of every element, listed or not. Index 2 exists
    ''' on all items because the constructor's SetElements(4500) gives each of them a triple.
    ''' </summary>
    Public Sub UpdateData()
        '測定データ更新
        Dim i As Integer
        ' The table must hold at least one row before this runs; an empty one gives -1 here.
        i = mfrmParent.DsWeatherData1.dtWeatherData.Count - 1
        ' BeginUpdate/EndUpdate suppress repainting while the sub-items change, so the list
        ' redraws once.
        ltvData.BeginUpdate()
        With mWd
            .strModel = mfrmParent.DsWeatherData1.dtWeatherData(i).kestrelmodel
            .dtm = mfrmParent.DsWeatherData1.dtWeatherData(i).dtm
            .lvWS.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).windspdins.ToString("0.0")
            .lvCW.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).crosswind.ToString("0.0")
            .lvHW.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).headwind.ToString("0.0")
            .lvAV.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).airvelocity.ToString("0.0")
            .lvAF.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).airflow.ToString("0.0")
            ' Directions are padded to three digits, so 5 shows as "005".
            .lvMG.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).winddirins_mg.ToString("000")
            .lvTR.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).winddirins_tr.ToString("000")
            .lvTP.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).tp.ToString("0.0")
            .lvWC.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).wc.ToString("0.0")
            .lvRH.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).rh.ToString("0.0")
            ' EV and HR keep two decimals, AD keeps three, and AL and DA keep none; the rest keep
            ' one.
            .lvEV.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).ev.ToString("0.00")
            .lvCT.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).ct.ToString("0.0")
            .lvHR.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).hr.ToString("0.00")
            .lvHI.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).hi.ToString("0.0")
            .lvDP.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).dp.ToString("0.0")
            .lvWB.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).wb.ToString("0.0")
            .lvBP.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).bp.ToString("0.0")
            .lvAL.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).al.ToString("0")
            .lvDA.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).da.ToString("0")
            .lvAP.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).ap.ToString("0.0")
            .lvAD.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).ad.ToString("0.000")
            .lvRA.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).ra.ToString("0.0")
            .lvGT.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).gt.ToString("0.0")
            .lvMRT.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).mrt.ToString("0.0")
            .lvNWB.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).nwb.ToString("0.0")
            .lvWBGT.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).wbgt.ToString("0.0")
            .lvTWL.SubItems(2).Text = mfrmParent.DsWeatherData1.dtWeatherData(i).twl.ToString("0.0")
        End With
        ltvData.EndUpdate()
        lblModel.Text = mWd.strModel
        lblDateTime.Text = mWd.dtm.ToString("yyyy/MM/dd HH:mm:ss")
        ' VisibleChanged repeats these same chart steps when the form is shown, so a hidden form
        ' catches up then.
        If Me.Visible Then
            '非表示のときやってしまうと、データセット非表示のときデータを更新したとき例外が発生する
            chtTrend.ChartAreas(0).AxisX.Maximum = mWd.dtm.ToOADate
            chtTrend.ChartAreas(0).AxisX.Minimum = mWd.dtm.AddMinutes(-mintPeriodMin).ToOADate
            ' Rebinding turns the newly added row into a point; SetGraphRange then recomputes the
            ' Y limits, which in auto mode depend on the bound points.
            chtTrend.DataBind()
            ' Uses the timestamp just written to lblDateTime and the period text from cmbPeriod,
            ' so the label must be set first.
            chtTrend.Titles(1).Text = "（" & lblDateTime.Text & "までの" & CStr(cmbPeriod.SelectedItem) & "）"
            SetGraphRange()
        End If
        mbolNoData = False
        '--- 最後に更新
        ltvData.Enabled = Not mbolNoData
    End Sub
    ''' <summary>
    ''' Matches the code in SubItems(0) without regard to case and selects the first listed match;
    ''' selecting raises ltvData_SelectedIndexChanged, which redraws the chart. An ID not in the
    ''' current list selects nothing.
    ''' </summary>
    Public Sub SelectElement(ByVal strID As String)
        '巡回表示された要素に対応するListItem選択
        Dim i As Integer
        For i = 0 To ltvData.Items.Count - 1
            If ltvData.Items(i).SubItems(0).Text.ToUpper = strID.ToUpper Then
                ltvData.Items(i).Selected = True
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Choosing the first cmbAutoDisp entry makes its handler set mintAutoDispSec to 0 and disable
    ''' Timer1.
    ''' </summary>
    Private Sub ltvData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ltvData.Click
        '手動クリック時, 自動表示停止
        cmbAutoDisp.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' A row still showing "---" fails Single.TryParse, so nothing happens for an element until
    ''' UpdateData has written a number. The chosen column Caption becomes YValueMembers, and
    ''' DataBind looks members up by these strings, so each Caption must name a column of
    ''' dtWeatherData. A code without a case leaves strTitle empty and the chart unchanged.
    ''' </summary>
    Private Sub ltvData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ltvData.SelectedIndexChanged
        '選択された要素に対するグラフ描画
        Dim v As Single
        Dim strTitle As String = ""
        ' True only for MG and TR, which switches the series to unconnected points.
        Dim bolNDirection As Boolean = False                            '風向き
        If ltvData.SelectedItems.Count > 0 AndAlso Single.TryParse(ltvData.SelectedItems(0).SubItems(2).Text, v) Then
            Select Case ltvData.SelectedItems(0).SubItems(0).Text
                Case "WS"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.windspdinsColumn.Caption
                Case "AV"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.airvelocityColumn.Caption
                Case "AF"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.airflowColumn.Caption
                Case "CW"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.crosswindColumn.Caption
                Case "HW"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.headwindColumn.Caption
                Case "MG"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.winddirins_mgColumn.Caption
                    bolNDirection = True
                Case "TR"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.winddirins_trColumn.Caption
                    bolNDirection = True
                Case "TP"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.tpColumn.Caption
                Case "WC"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.wcColumn.Caption
                Case "RH"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.rhColumn.Caption
                Case "HR"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.hrColumn.Caption
                Case "MO"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.hrColumn.Caption
                Case "EV"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.evColumn.Caption
                Case "CT"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.ctColumn.Caption
                Case "HI"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.hiColumn.Caption
                Case "DP"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.dpColumn.Caption
                Case "WB"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.wbColumn.Caption
                Case "BP"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.bpColumn.Caption
                Case "AP"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.apColumn.Caption
                Case "BP"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.bpColumn.Caption
                Case "AL"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.alColumn.Caption
                Case "DA"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.daColumn.Caption
                Case "AD"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.adColumn.Caption
                Case "RA"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.raColumn.Caption
                Case "GT"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.gtColumn.Caption
                Case "MRT"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.mrtColumn.Caption
                Case "NWB"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.nwbColumn.Caption
                Case "WBGT"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.wbgtColumn.Caption
                Case "TWL"
                    strTitle = mfrmParent.DsWeatherData1.dtWeatherData.twlColumn.Caption
                Case Else
                    strTitle = ""
            End Select
            If strTitle.Length > 0 Then
                ' The title reads as the name followed by the unit in brackets, taken from
                ' SubItems 1 and 3.
                chtTrend.Titles(0).Text = ltvData.SelectedItems(0).SubItems(1).Text & _
                        "（" & ltvData.SelectedItems(0).SubItems(3).Text & "）"
                chtTrend.Titles(1).Text = "（" & lblDateTime.Text & "までの" & CStr(cmbPeriod.SelectedItem) & "）"
                ' Binding the whole table gives the series one point per row; the X-axis limits
                ' only decide which part is visible.
                chtTrend.DataSource = mfrmParent.DsWeatherData1.dtWeatherData
                ' Clearing before adding leaves exactly one series, so Series(0) elsewhere always
                ' refers to this one.
                chtTrend.Series.Clear()
                ' Other elements draw a FastLine sized by BorderWidth, while MG/TR draw a
                ' FastPoint sized by MarkerSize; both take mintBorderWidth.
                If bolNDirection = False Then
                    chtTrend.Series.Add(New DataVisualization.Charting.Series)
                    chtTrend.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                    chtTrend.Series(0).XValueMember = mfrmParent.DsWeatherData1.dtWeatherData.dtmColumn.Caption
                    chtTrend.Series(0).XValueType = DataVisualization.Charting.ChartValueType.DateTime
                    chtTrend.Series(0).YValueType = DataVisualization.Charting.ChartValueType.Single
                    chtTrend.Series(0).BorderWidth = mintBorderWidth
                    chtTrend.Series(0).Color = System.Drawing.Color.Blue
                    chtTrend.Series(0).ShadowColor = System.Drawing.Color.Black
                    chtTrend.Series(0).ShadowOffset = 5
                    chtTrend.Series(0).YValueMembers = strTitle
                Else
                    chtTrend.Series.Add(New DataVisualization.Charting.Series)
                    chtTrend.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.FastPoint
                    chtTrend.Series(0).XValueMember = mfrmParent.DsWeatherData1.dtWeatherData.dtmColumn.Caption
                    chtTrend.Series(0).XValueType = DataVisualization.Charting.ChartValueType.DateTime
                    chtTrend.Series(0).YValueType = DataVisualization.Charting.ChartValueType.Single
                    chtTrend.Series(0).MarkerSize = mintBorderWidth
                    chtTrend.Series(0).MarkerColor = System.Drawing.Color.Blue
                    chtTrend.Series(0).ShadowColor = System.Drawing.Color.Black
                    chtTrend.Series(0).ShadowOffset = 5
                    chtTrend.Series(0).YValueMembers = strTitle
                End If
                ' Refills cmbMax/cmbMin for this element and sets cmbRange to match bolAuto, with
                ' the flag off so the index changes do not write back into sngMax/sngMin.
                Dim range As clsRange = Nothing
                If mWd.arRange.TryGetValue(ltvData.SelectedItems(0).SubItems(0).Text, range) = True Then
                    If range.bolAuto = True Then
                        mbolSetRangeByOperation = False
                        cmbMax.Items.Clear()
                        cmbMin.Items.Clear()
                        ' The negative step makes the loop count down: for WS (40, 0, 5) i takes
                        ' 40, 35, ..., 0. Both comboboxes get the same list, so their indexes line
                        ' up, with a lower index meaning a higher value.
                        For i As Single = range.sngUpperLimit To range.sngLowerLimit Step -range.sngMajor
                            cmbMax.Items.Add(i.ToString("0"))
                            cmbMin.Items.Add(i.ToString("0"))
                        Next
                        ' Selecting the last entry as min and the first as max spans the whole
                        ' list before the stored values are selected.
                        cmbMin.SelectedIndex = cmbMin.Items.Count - 1
                        cmbMax.SelectedIndex = 0
                        cmbMin.SelectedItem = range.sngMin.ToString("0")
                        cmbMax.SelectedItem = range.sngMax.ToString("0")
                        ' If the index changes, setting cmbRange raises its handler, which refills
                        ' the comboboxes again and sets bolAuto to match.
                        cmbRange.SelectedIndex = 0
                        mbolSetRangeByOperation = True
                    Else
                        mbolSetRangeByOperation = False
                        cmbMax.Items.Clear()
                        cmbMin.Items.Clear()
                        For i As Single = range.sngUpperLimit To range.sngLowerLimit Step -range.sngMajor
                            cmbMax.Items.Add(i.ToString("0"))
                            cmbMin.Items.Add(i.ToString("0"))
                        Next
                        cmbMin.SelectedIndex = cmbMin.Items.Count - 1
                        cmbMax.SelectedIndex = 0
                        cmbMin.SelectedItem = range.sngMin.ToString("0")
                        cmbMax.SelectedItem = range.sngMax.ToString("0")
                        cmbRange.SelectedIndex = 1
                        mbolSetRangeByOperation = True
                    End If
                End If
                ' DataBind has to come before SetGraphRange, because auto scaling reads the points
                ' just bound.
                chtTrend.DataBind()
                SetGraphRange()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Picks SetGraphRangeAuto or SetGraphRangeManual from the selected element's bolAuto; with no
    ''' selection or no range entry the axes stay as they are.
    ''' </summary>
    Private Sub SetGraphRange()
        '表示要素が変わっていれば手動または自動でレンジを設定する
        '（備考： YValueMembersメソッドを使用してデータを描画するためAutoIsMaximumが有効にならないので、
        '          縦軸は自動設定となる）
        Dim range As clsRange = Nothing
        If ltvData.SelectedItems.Count > 0 Then
            mbolSetRangeByOperation = False                             'DropDownList変更によるレンジ再設定を防止する
            If mWd.arRange.TryGetValue(ltvData.SelectedItems(0).SubItems(0).Text, range) = True Then
                If range.bolAuto = True Then
                    SetGraphRangeAuto()
                Else
                    SetGraphRangeManual()
                End If
            End If
            mbolSetRangeByOperation = True
        End If

    End Sub
    ''' <summary>
    ''' Picks intervals and hard limits per element, then sets both Y axes: a fixed 0 to 360 for
    ''' direction, the fixed limits when the series has no points, and otherwise the bound points'
    ''' min and max rounded outward to multiples of sngMajor and clamped to the limits. It does not
    ''' read the clsRange entry; its defaults are major 10, minor 5 and limits 0 to 1100.
    ''' </summary>
    Private Sub SetGraphRangeAuto()
        '縦軸レンジ自動設定
        If ltvData.SelectedItems.Count > 0 Then
            Dim yval_min As Single
            Dim yval_max As Single
            Dim sngMajor As Single = 10
            Dim sngMinor As Single = 5
            Dim sngUpperLimit As Single = 1100
            Dim sngLowerLimit As Single = 0
            Dim bolSetMax As Boolean = False
            ' A ListViewItem's Text is its SubItems(0), the element code.
            Dim strElement As String = ltvData.SelectedItems(0).Text
            Select Case strElement
                'WS, CW, AV
                Case "WS", "CW", "AV"
                    ' IsStartedFromZero changes the X axis here, not the Y range computed below.
                    chtTrend.ChartAreas(0).AxisX.IsStartedFromZero = True
                    sngMajor = 5
                    sngMinor = 1
                    'HW
                Case "HW"
                    sngMajor = 5
                    sngMinor = 1
                    sngUpperLimit = 60
                    sngLowerLimit = -60
                    ' TR(真北風向き), MG(磁北風向き)
                Case "TR", "MG"
                    chtTrend.ChartAreas(0).AxisX.IsStartedFromZero = True
                    sngUpperLimit = 360
                    sngLowerLimit = 0
                    sngMajor = 30
                    sngMinor = 10
                    bolSetMax = True
                ' Only the lower limit is widened, to -100; the upper limit stays at the default
                ' 1100.
                Case "TP", "WC", "WB", "DP", "HI", "WBGT", "NWB"
                    ' ＴＰ(摂氏気温)
                    ' ＷＢ(湿球温度)  マイナスの値あり
                    ' ＤＰ(露点温度)  マイナスの値あり
                    sngLowerLimit = -100
                Case "RH", "RD"
                    ' RH ends with limits 0 to 100 and intervals 10 and 5.
                    sngUpperLimit = 100
                Case "AL", "DA"
                    ' AL(アルチチュード)
                    ' DA(密度アルチチュード)
                    sngMajor = 100
                    sngMinor = 50
                    sngUpperLimit = 10000
                    sngLowerLimit = -1000
                Case Else
                    ' Every other code, such as BP, AP, HR, EV or TWL, uses major 10, minor 5 and
                    ' the default limits 0 to 1100.
                    chtTrend.ChartAreas(0).AxisX.IsStartedFromZero = False
                    sngMajor = 10
                    sngMinor = 5
            End Select
            ' Any exception in this block, for example from Series(0) when no series exists yet,
            ' is discarded and may leave the axes partly updated.
            Try
                If bolSetMax Then
                    'SetGraphRangeAutoはYValueMemberを用いているのでIsMaximumが効かない
                    chtTrend.ChartAreas(0).AxisY.Maximum = sngUpperLimit
                    chtTrend.ChartAreas(0).AxisY2.Maximum = sngUpperLimit
                    chtTrend.ChartAreas(0).AxisY.Minimum = sngLowerLimit
                    chtTrend.ChartAreas(0).AxisY2.Minimum = sngLowerLimit
                Else
                    If chtTrend.Series(0) IsNot Nothing AndAlso _
                            chtTrend.Series(0).Points.Count > 0 Then
                        ' The extremes cover every bound point, including rows before the visible
                        ' time window.
                        yval_max = chtTrend.Series(0).Points.Max(Function(v) v.YValues(0))
                        yval_min = chtTrend.Series(0).Points.Min(Function(v) v.YValues(0))
                        ' Rounding of the maximum with sngMajor 5: 21 gives 25, since its
                        ' remainder 1 is under half a step, and 23 gives 30, since its remainder 3
                        ' adds a step first. Int floors, so for negatives -3 gives 0 and -1 gives
                        ' 5.
                        If yval_max < 0 Then
                            If Math.Abs(yval_max) Mod sngMajor < sngMajor / 2 Then
                                yval_max += sngMajor
                            End If
                            yval_max = Int((yval_max / sngMajor)) * sngMajor + sngMajor
                        Else
                            ' 値は 0 以上
                            If yval_max Mod sngMajor > (sngMajor / 2) Then
                                yval_max += sngMajor
                            End If
                            yval_max = Int((yval_max / sngMajor)) * sngMajor + sngMajor
                        End If
                        ' Rounding of the minimum with sngMajor 5: 14 gives 10, and 12 gives 5
                        ' because its remainder 2 is under half a step so a step is removed first;
                        ' -7 gives -10 and -9 gives -15.
                        If yval_min < 0 Then
                            If Math.Abs(yval_min) Mod sngMajor > (sngMajor / 2) Then
                                yval_min -= sngMajor
                            End If
                            yval_min = Int((yval_min / sngMajor)) * sngMajor
                        Else
                            ' 値は 0 以上
                            If yval_min Mod sngMajor < (sngMajor / 2) Then
                                yval_min -= sngMajor
                            End If
                            yval_min = Int((yval_min / sngMajor)) * sngMajor
                        End If
                        ' Clamping comes after rounding, so the limits win over the data: for RH a
                        ' maximum of 98 rounds to 110 and is cut to 100.
                        If yval_max > sngUpperLimit Then yval_max = sngUpperLimit
                        chtTrend.ChartAreas(0).AxisY.Maximum = yval_max
                        chtTrend.ChartAreas(0).AxisY2.Maximum = yval_max
                        If yval_min < sngLowerLimit Then yval_min = sngLowerLimit
                        chtTrend.ChartAreas(0).AxisY.Minimum = yval_min
                        chtTrend.ChartAreas(0).AxisY2.Minimum = yval_min
                        ' Wide spans get a coarser grid: AL from -1000 to 10000 (span 11000) gets
                        ' major 100 × 10 = 1000 and minor 500.
                        If yval_max - yval_min > 2000 Then
                            sngMajor *= 10
                            sngMinor *= 10
                        End If
                    Else
                        ' With no points the fixed limits apply, for instance 0 to 1100 for codes
                        ' under Case Else.
                        chtTrend.ChartAreas(0).AxisY.Maximum = sngUpperLimit
                        chtTrend.ChartAreas(0).AxisY2.Maximum = sngUpperLimit
                        chtTrend.ChartAreas(0).AxisY.Minimum = sngLowerLimit
                        chtTrend.ChartAreas(0).AxisY2.Minimum = sngLowerLimit
                    End If
                End If
                'ラベル，補助目盛印字間隔を変更
                chtTrend.ChartAreas(0).AxisY.MajorGrid.Interval = sngMajor
                chtTrend.ChartAreas(0).AxisY.MajorTickMark.Interval = sngMajor
                chtTrend.ChartAreas(0).AxisY.LabelStyle.Interval = sngMajor
                chtTrend.ChartAreas(0).AxisY.MinorGrid.Interval = sngMinor
                chtTrend.ChartAreas(0).AxisY.MinorTickMark.Interval = sngMinor

                ' Y2 receives the same intervals as Y, so both side scales match.
                chtTrend.ChartAreas(0).AxisY2.MajorGrid.Interval = sngMajor
                chtTrend.ChartAreas(0).AxisY2.MajorTickMark.Interval = sngMajor
                chtTrend.ChartAreas(0).AxisY2.LabelStyle.Interval = sngMajor
                chtTrend.ChartAreas(0).AxisY2.MinorGrid.Interval = sngMinor
                chtTrend.ChartAreas(0).AxisY2.MinorTickMark.Interval = sngMinor
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Every data access goes through mfrmParent, so the parent is required. SetElements runs here
    ''' before Load, while arRange is still empty. Setting cmbPeriod raises its handler, which sets
    ''' mintPeriodMin to 10 and skips the axis window because mWd.dtm is still Date.MinValue.
    ''' </summary>
    Public Sub New(ByVal frmParent As frmEnviroMonitor)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        mfrmParent = frmParent
        SetElements(4500)
        cmbPeriod.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Maps the index to window minutes (0: 10, 1: 60, 2: 180, 3: 360, 4: 720, 5: 1440, anything
    ''' else: 60) and to the X-axis grid, tick and label intervals and label format. It moves the
    ''' window immediately but does not rebind, retitle or recompute the Y range; the next
    ''' UpdateData or showing does that.
    ''' </summary>
    Private Sub cmbPeriod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPeriod.SelectedIndexChanged
        Dim sngMajor As Single
        Dim sngMinor As Single
        Dim interval As Single
        Dim strFormat As String
        Select Case cmbPeriod.SelectedIndex
            Case 0                              '10min
                mintPeriodMin = 10
                sngMajor = 1.0F
                sngMinor = 1.0F
                interval = 1.0F
                strFormat = "HH:mm"
            Case 1                              '60min
                mintPeriodMin = 60
                sngMajor = 10.0F
                sngMinor = 5.0F
                interval = 10.0F
                strFormat = "HH:mm"
            Case 2                              '3hours
                mintPeriodMin = 180
                sngMajor = 10.0F
                sngMinor = 5.0F
                interval = 30.0F
                strFormat = "HH:mm"
            Case 3                              '6hours
                mintPeriodMin = 360
                sngMajor = 60.0F
                sngMinor = 10.0F
                interval = 60.0F
                strFormat = "HH:mm"
            Case 4                              '12hours
                mintPeriodMin = 720
                sngMajor = 60.0F
                sngMinor = 10.0F
                interval = 60.0F
                ' Windows of 12 and 24 hours label only the hour.
                strFormat = "HH"
            Case 5                              '24hours
                mintPeriodMin = 1440
                sngMajor = 60.0F
                sngMinor = 30.0F
                interval = 60.0F
                strFormat = "HH"
            Case Else
                mintPeriodMin = 60
                sngMajor = 1.0F
                sngMinor = 1.0F
                interval = 1.0F
                strFormat = "HH:mm"
        End Select
        chtTrend.ChartAreas(0).AxisX.MajorGrid.Interval = sngMajor
        chtTrend.ChartAreas(0).AxisX.MajorTickMark.Interval = sngMajor
        chtTrend.ChartAreas(0).AxisX.MinorGrid.Interval = sngMinor
        chtTrend.ChartAreas(0).AxisX.MinorTickMark.Interval = sngMinor
        chtTrend.ChartAreas(0).AxisX.LabelStyle.Interval = interval
        chtTrend.ChartAreas(0).AxisX.LabelStyle.Format = strFormat
        Try
            ' Until data arrives mWd.dtm is Date.MinValue, and subtracting mintPeriodMin would go
            ' below the earliest Date, so the window is left alone then.
            If mWd.dtm > Date.MinValue.AddMinutes(mintPeriodMin) Then
                chtTrend.ChartAreas(0).AxisX.Maximum = mWd.dtm.ToOADate
                chtTrend.ChartAreas(0).AxisX.Minimum = mWd.dtm.AddMinutes(-mintPeriodMin).ToOADate
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Index 1 (manual) with a selection enables the max/min panels and marks the element manual;
    ''' MG and TR, and codes without a range entry, are pushed back to index 0, which re-enters this
    ''' handler on the auto path. Every other case disables the panels, marks the element auto and
    ''' rescales automatically.
    ''' </summary>
    Private Sub cmbRange_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRange.SelectedIndexChanged
        Dim range As clsRange = Nothing
        If cmbRange.SelectedIndex = 1 AndAlso ltvData.SelectedItems.Count > 0 Then
            '手動に切り替えたとき
            ' 現在選択されているもの
            Dim strElement As String = ltvData.SelectedItems(0).SubItems(0).Text
            If strElement = "MG" OrElse strElement = "TR" Then
                pnlRangeMax.Enabled = False
                pnlRangeMin.Enabled = False
                ' Setting index 0 raises this handler again, which takes the Else branch and
                ' applies auto scaling.
                cmbRange.SelectedIndex = 0
            Else
                pnlRangeMax.Enabled = True
                pnlRangeMin.Enabled = True
                ' 選択されている要素のレンジを取得してコンボボックス設定
                If mWd.arRange.TryGetValue(ltvData.SelectedItems(0).SubItems(0).Text, range) = True Then
                    ' cmbRange already reads 1 here, so the index changes below raise the
                    ' cmbMax/cmbMin handlers; with the flag off they skip the write-back and only
                    ' apply SetGraphRangeManual from the stored sngMax/sngMin.
                    mbolSetRangeByOperation = False
                    cmbMax.Items.Clear()
                    cmbMin.Items.Clear()
                    For i As Single = range.sngUpperLimit To range.sngLowerLimit Step -range.sngMajor
                        cmbMax.Items.Add(i.ToString("0"))
                        cmbMin.Items.Add(i.ToString("0"))
                    Next
                    cmbMin.SelectedIndex = cmbMin.Items.Count - 1
                    cmbMax.SelectedIndex = 0
                    cmbMin.SelectedItem = range.sngMin.ToString("0")
                    cmbMax.SelectedItem = range.sngMax.ToString("0")
                    mbolSetRangeByOperation = True
                    ' bolAuto is set last and kept per element, so switching rows later restores
                    ' each element's own mode.
                    range.bolAuto = False
                Else
                    pnlRangeMax.Enabled = False
                    pnlRangeMin.Enabled = False
                    cmbRange.SelectedIndex = 0
                End If
            End If
        Else
            pnlRangeMax.Enabled = False
            pnlRangeMin.Enabled = False
            If ltvData.SelectedItems.Count > 0 Then
                Dim range_auto As clsRange = Nothing
                If mWd.arRange.TryGetValue(ltvData.SelectedItems(0).SubItems(0).Text, range_auto) Then
                    ' The max/min handlers ignore these changes because they act only when
                    ' cmbRange reads 1; the lists are refilled so they show this element's stored
                    ' bounds.
                    mbolSetRangeByOperation = False
                    cmbMax.Items.Clear()
                    cmbMin.Items.Clear()
                    For i As Single = range_auto.sngUpperLimit To range_auto.sngLowerLimit Step -range_auto.sngMajor
                        cmbMax.Items.Add(i.ToString("0"))
                        cmbMin.Items.Add(i.ToString("0"))
                    Next
                    cmbMin.SelectedIndex = cmbMin.Items.Count - 1
                    cmbMax.SelectedIndex = 0
                    cmbMin.SelectedItem = range_auto.sngMin.ToString("0")
                    cmbMax.SelectedItem = range_auto.sngMax.ToString("0")
                    mbolSetRangeByOperation = True
                    range_auto.bolAuto = True
                End If
            End If
            ' Also runs with nothing selected, in which case SetGraphRangeAuto does nothing.
            SetGraphRangeAuto()
        End If
    End Sub
    ''' <summary>
    ''' Defaults on first display: auto range, auto display off, and the line width from the fifth
    ''' cmbLineWidth entry.
    ''' </summary>
    Private Sub frmTrendGraph_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        cmbRange.SelectedIndex = 0
        cmbAutoDisp.SelectedIndex = 0
        cmbLineWidth.SelectedIndex = 4
    End Sub
    ''' <summary>
    ''' On showing, centres the form vertically against the parent and aligns their left edges: a
    ''' parent at top 100 with height 600 and a form height of 400 gives top 200. It then repeats
    ''' the chart refresh that UpdateData skips while the form is hidden.
    ''' </summary>
    Private Sub frmTrendGraph_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            Me.Top = mfrmParent.Top + (mfrmParent.Height - Me.Height) / 2
            Me.Left = mfrmParent.Left
            '非表示のときやってしまうと、データセット非表示のときデータを更新したとき例外が発生する
            Try
                ' Comparing a Date with Nothing compares it with the default Date, so this runs
                ' only after UpdateData has stored a timestamp; any exception below is discarded.
                If mWd.dtm > Nothing Then
                    chtTrend.ChartAreas(0).AxisX.Maximum = mWd.dtm.ToOADate
                    chtTrend.ChartAreas(0).AxisX.Minimum = mWd.dtm.AddMinutes(-mintPeriodMin).ToOADate
                    chtTrend.DataBind()
                    chtTrend.Titles(1).Text = "（" & lblDateTime.Text & "までの" & CStr(cmbPeriod.SelectedItem) & "）"
                    SetGraphRange()
                End If
            Catch ex As Exception

            End Try
        Else
            ' Index 0 disables Timer1 through its handler, so the hidden form stops changing the
            ' selection.
            cmbAutoDisp.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Index 0 is off, 1 is five seconds and 2 is ten seconds; any other index keeps the previous
    ''' setting. Timer1 takes milliseconds, so 5 becomes 5000.
    ''' </summary>
    Private Sub cmbAutoDisp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAutoDisp.SelectedIndexChanged
        Select Case cmbAutoDisp.SelectedIndex
            Case 0
                mintAutoDispSec = 0
            Case 1
                mintAutoDispSec = 5
            Case 2
                mintAutoDispSec = 10
        End Select
        If mintAutoDispSec > 0 Then
            Timer1.Interval = mintAutoDispSec * 1000
            Timer1.Enabled = True
        Else
            Timer1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Moves from the first selected row to the next and wraps from the last to the first: with 10
    ''' rows, index 9 goes to 0. With nothing selected it does nothing, so auto display needs a
    ''' starting selection. The new selection raises ltvData_SelectedIndexChanged, which redraws the
    ''' chart.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim idx As Integer = -1
        Dim i As Integer
        For i = 0 To ltvData.Items.Count - 1
            If ltvData.Items(i).Selected Then
                idx = i
                Exit For
            End If
        Next
        If idx < 0 Then
            Exit Sub
        ElseIf ltvData.Items.Count > idx + 1 Then
            idx += 1
        Else
            idx = 0
        End If
        ltvData.Items(idx).Selected = True
    End Sub
    ''' <summary>
    ''' Acts only in manual mode. On a user change (flag True) it keeps max above min in the shared
    ''' descending list, stores both values in the range and redraws. With WS (indexes 0 to 8 for 40
    ''' down to 0), choosing max index 6 ("10") while min is index 4 ("20") moves min to index 7
    ''' ("5"); choosing the last, lowest entry as max moves max to the second-to-last and min to the
    ''' last.
    ''' </summary>
    Private Sub cmbMax_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMax.SelectedIndexChanged
        ' 手動設定に対するDropDown操作
        If cmbRange.SelectedIndex = 1 Then
            If ltvData.SelectedItems.Count > 0 Then
                Dim range As clsRange = Nothing
                If mWd.arRange.TryGetValue(ltvData.SelectedItems(0).SubItems(0).Text, range) Then
                    If mbolSetRangeByOperation Then
                        ' 範囲を超えない
                        If cmbMax.SelectedIndex < cmbMax.Items.Count - 1 Then
                            '最大値は最小値より大きくなければならない
                            If cmbMax.SelectedIndex >= cmbMin.SelectedIndex Then
                                cmbMin.SelectedIndex = cmbMax.SelectedIndex + 1  'cmbMaxの項目数はcmbMinの項目数と同じ
                            End If
                        ElseIf cmbMax.SelectedIndex = cmbMax.Items.Count - 1 Then
                            ' 最大値が最後の要素
                            cmbMax.SelectedIndex = cmbMax.Items.Count - 2
                            cmbMin.SelectedIndex = cmbMax.SelectedIndex + 1
                        End If
                        ' SelectedItem is a string such as "10", converted implicitly to Single;
                        ' these stored values are what SetGraphRangeManual reads.
                        range.sngMax = cmbMax.SelectedItem
                        range.sngMin = cmbMin.SelectedItem
                    End If
                    ' Called whether or not the flag is on, so code-driven refills in manual mode
                    ' also redraw with the stored bounds.
                    SetGraphRangeManual()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keeps min below max the same way cmbMax's handler does. With WS, choosing min index 2 ("30")
    ''' while max is index 3 ("25") moves max to index 1 ("35"); choosing the first, highest entry
    ''' as min sets max to index 0 and min to index 1.
    ''' </summary>
    Private Sub cmbMin_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMin.SelectedIndexChanged
        ' 手動設定に対するDropDown操作
        If ltvData.SelectedItems.Count > 0 Then
            Dim range As clsRange = Nothing
            If mWd.arRange.TryGetValue(ltvData.SelectedItems(0).SubItems(0).Text, range) Then
                If cmbRange.SelectedIndex = 1 Then
                    If mbolSetRangeByOperation Then
                        If cmbMin.SelectedIndex > 0 Then
                            If cmbMax.SelectedIndex >= cmbMin.SelectedIndex Then
                                cmbMax.SelectedIndex = cmbMin.SelectedIndex - 1
                            End If
                        ElseIf cmbMin.SelectedIndex = 0 Then
                            cmbMax.SelectedIndex = 0
                            cmbMin.SelectedIndex = cmbMax.SelectedIndex + 1
                        End If
                        range.sngMax = cmbMax.SelectedItem
                        range.sngMin = cmbMin.SelectedItem
                    End If
                    SetGraphRangeManual()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the selected element's stored sngMax, sngMin and intervals to Y and Y2, and does
    ''' nothing without a selection or range entry. A span above 2000 multiplies the intervals by
    ''' ten: AL from -1000 to 10000 draws major lines every 1000 and minor ones every 500.
    ''' </summary>
    Private Sub SetGraphRangeManual()
        Dim sngMajor As Single = 10
        Dim sngMinor As Single = 5
        Dim yval_max As Single = 1100
        Dim yval_min As Single = 0
        Dim bolSetMax As Boolean = False
        If ltvData.SelectedItems.Count > 0 Then
            Dim range As clsRange = Nothing
            If mWd.arRange.TryGetValue(ltvData.SelectedItems(0).SubItems(0).Text, range) Then
                ' レンジとスペーシングの下限上限を手動設定
                yval_max = range.sngMax
                yval_min = range.sngMin
                sngMajor = range.sngMajor
                sngMinor = range.sngMinor
                ' Exceptions from the chart calls are discarded, leaving the axes as far as they
                ' got.
                Try
                    If yval_max - yval_min > 2000 Then
                        sngMajor *= 10
                        sngMinor *= 10
                    End If
                    chtTrend.ChartAreas(0).AxisY.Maximum = yval_max
                    chtTrend.ChartAreas(0).AxisY2.Maximum = yval_max
                    chtTrend.ChartAreas(0).AxisY.Minimum = yval_min
                    chtTrend.ChartAreas(0).AxisY2.Minimum = yval_min
                    chtTrend.ChartAreas(0).AxisY.MajorGrid.Interval = sngMajor
                    chtTrend.ChartAreas(0).AxisY.MajorTickMark.Interval = sngMajor
                    chtTrend.ChartAreas(0).AxisY.LabelStyle.Interval = sngMajor
                    chtTrend.ChartAreas(0).AxisY.MinorGrid.Interval = sngMinor
                    chtTrend.ChartAreas(0).AxisY.MinorTickMark.Interval = sngMinor
                    chtTrend.ChartAreas(0).AxisY2.MajorGrid.Interval = sngMajor
                    chtTrend.ChartAreas(0).AxisY2.MajorTickMark.Interval = sngMajor
                    chtTrend.ChartAreas(0).AxisY2.LabelStyle.Interval = sngMajor
                    chtTrend.ChartAreas(0).AxisY2.MinorGrid.Interval = sngMinor
                    chtTrend.ChartAreas(0).AxisY2.MinorTickMark.Interval = sngMinor
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores the chosen width and applies it to the current series as both line width and marker
    ''' size; series created later take it from mintBorderWidth. An item that CInt cannot convert is
    ''' ignored through the Catch.
    ''' </summary>
    Private Sub cmbLineWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLineWidth.SelectedIndexChanged
        Try
            If cmbLineWidth.SelectedIndex < 0 Then
                Exit Sub
            End If
            mintBorderWidth = CInt(cmbLineWidth.SelectedItem)
            If chtTrend.Series.Count > 0 Then
                chtTrend.Series(0).BorderWidth = mintBorderWidth
                chtTrend.Series(0).MarkerSize = mintBorderWidth
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
