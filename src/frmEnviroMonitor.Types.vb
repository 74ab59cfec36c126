' Partial form code that keeps the latest environmental readings and a scrolling tips banner. The
' nested class holds one value per measured quantity, with NaN meaning no value. It also keeps
' time-keyed lists of recent samples: each add truncates the timestamp to whole seconds, drops
' samples outside a 600-second window, stores the new one and recomputes 1-, 2- and 10-minute
' wind-speed averages. AddWS and AddWindSD share the wind-speed list, so samples from either count
' toward the same averages. The timer handler runs the banner through slide-in, hold and slide-out
' phases, tracking the phase in the timer's Tag.
Partial Public Class frmEnviroMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Minutes an unregistered start may run before the program ends.
    ''' </summary>
    Private Const LIMITEDMIN As Integer = 10 '表示用保存値

#Region "クラス宣言"
    ''' <summary>
    ''' Holds one snapshot of readings plus rolling sample lists. Init clears only the public
    ''' snapshot fields, so the lists and stored averages carry over between snapshots.
    ''' </summary>
    Private Class clsDataCurrent
        Public strModel As String = ""
        Public dtm As Date = Nothing

        Public sngMG As Single = Single.NaN
        Public strMGj As String = ""
        Public strMGe As String = ""

        Public sngTR As Single = Single.NaN
        Public strTRj As String = ""
        Public strTRe As String = ""

        '風系統
        Public sngWS As Single = Single.NaN
        Public sngAV As Single = Single.NaN
        Public sngAF As Single = Single.NaN
        Public sngCW As Single = Single.NaN
        Public sngHW As Single = Single.NaN

        '風系統平均値保存
        Private msngWSave01min As Single = Single.NaN       'n分間保存
        Private msngWSave02min As Single = Single.NaN
        Private msngWSave10min As Single = Single.NaN       'n分間保存
        Private msngCWave01min As Single = Single.NaN
        Private msngCWave02min As Single = Single.NaN
        Private msngCWave10min As Single = Single.NaN
        Private msngHSave01min As Single = Single.NaN
        Private msngHSave02min As Single = Single.NaN
        Private msngHSave10min As Single = Single.NaN
        ''' <summary>
        ''' Keys are timestamps truncated to whole seconds, at most one value per second. The
        ''' pruning step keeps only keys from 0 to 599 seconds before the newest time added.
        ''' </summary>
        Private msltWS As New SortedList(Of DateTime, Single)  'ws60n 風速乱流解析用配列  120n 乱れ率解析用配列(m / s)   600n 乱れ率解析用配列(m / s)
        Private msltCW As New SortedList(Of DateTime, Single)  '斜流
        Private msltHW As New SortedList(Of DateTime, Single)  '横風

        '温熱系統平均値保存
        Private msngMGave01min As Single = Single.NaN       'n分間保存
        Private msngMGave02min As Single = Single.NaN
        Private msngMGave10min As Single = Single.NaN
        Private msngTRave01min As Single = Single.NaN
        Private msngTRave02min As Single = Single.NaN
        Private msngTRave10min As Single = Single.NaN
        Private msltMG As New SortedList(Of DateTime, Single)
        Private msltTR As New SortedList(Of DateTime, Single)

        '温熱系統
        Public sngTP As Single = Single.NaN
        Public sngWC As Single = Single.NaN
        Public sngRH As Single = Single.NaN
        Public sngHR As Single = Single.NaN
        Public sngMO As Single = Single.NaN
        Public sngEV As Single = Single.NaN
        Public sngCT As Single = Single.NaN
        Public sngHI As Single = Single.NaN
        Public sngDP As Single = Single.NaN
        Public sngWB As Single = Single.NaN
        Public sngAP As Single = Single.NaN
        Public sngBP As Single = Single.NaN
        Public sngAL As Single = Single.NaN
        Public sngDA As Single = Single.NaN
        Public sngAD As Single = Single.NaN
        Public sngRA As Single = Single.NaN
        Public sngGT As Single = Single.NaN
        Public sngMRT As Single = Single.NaN
        Public sngNWB As Single = Single.NaN
        Public sngWBGT As Single = Single.NaN
        Public sngTWL As Single = Single.NaN
        Public sngSC As Single = Single.NaN

        ''' <summary>
        ''' Returns every public field to its declared default: empty text, a Nothing date and NaN
        ''' numbers.
        ''' </summary>
        Public Sub Init()

            strModel = ""
            dtm = Nothing

            sngMG = Single.NaN
            strMGj = ""
            strMGe = ""

            sngTR = Single.NaN
            strTRj = ""
            strTRe = ""

            '風系統
            sngWS = Single.NaN
            sngAV = Single.NaN
            sngAF = Single.NaN
            sngCW = Single.NaN
            sngHW = Single.NaN

            '温熱系統
            sngTP = Single.NaN
            sngWC = Single.NaN
            sngRH = Single.NaN
            sngHR = Single.NaN
            sngMO = Single.NaN
            sngEV = Single.NaN
            sngCT = Single.NaN
            sngHI = Single.NaN
            sngDP = Single.NaN
            sngWB = Single.NaN
            sngAP = Single.NaN
            sngBP = Single.NaN
            sngAL = Single.NaN
            sngDA = Single.NaN
            sngAD = Single.NaN
            sngRA = Single.NaN
            sngGT = Single.NaN
            sngMRT = Single.NaN
            sngNWB = Single.NaN
            sngWBGT = Single.NaN
            sngTWL = Single.NaN
            sngSC = Single.NaN

        End Sub

        ''' <summary>
        ''' Control flows through three steps: truncate the time, prune and insert into msltWS, then
        ''' average three trailing windows.
        ''' </summary>
        Public Sub AddWS(dtm As Date, sngWS As Single)

            Dim delQue As New Queue(Of Date)

            '風系統
            Dim i As Single = 0.0
            ' The round trip through text drops fractional seconds, so 12:00:05.7 becomes
            ' 12:00:05. Two readings in the same second then share one key.
            dtm = CDate(dtm.ToString("yyyy/MM/dd HH:mm:ss"))

            ' Removal waits until the loop ends, because changing a SortedList while enumerating
            ' its Keys throws. Worked example with dtm at 12:10:00: a key of 12:00:00 is 600 s old
            ' and goes, 12:00:01 is 599 s old and stays, and 12:10:05 is -5 s old and also goes.
            For Each dtmi In msltWS.Keys
                If dtm.Subtract(dtmi).TotalSeconds < 600 Then
                    If dtm.Subtract(dtmi).TotalSeconds >= 0 Then
                    Else
                        delQue.Enqueue(dtmi)
                    End If
                Else
                    delQue.Enqueue(dtmi)
                End If
            Next
            While delQue.Count > 0
                msltWS.Remove(delQue.Dequeue)
            End While

            ' SortedList.Add throws on a duplicate key, so an existing entry for this second is
            ' removed first. The newer value then replaces it.
            If msltWS.IndexOfKey(dtm) < 0 Then
                msltWS.Add(dtm, sngWS)
            Else
                msltWS.Remove(dtm)
                msltWS.Add(dtm, sngWS)
            End If

            '平均値などの算出
            Dim llWS01min = From ws In msltWS Where dtm.AddSeconds(-60) < ws.Key
            i = 0.0
            ' Count is at least one here, because dtm was just added and always falls inside the
            ' window. An empty result would leave the average at 0.
            If llWS01min.Count > 0 Then
                For Each wsi In llWS01min
                    i += wsi.Value
                Next
                i = i / llWS01min.Count
            End If
            msngWSave01min = i

            Dim llWS02min = From ws In msltWS Where dtm.AddSeconds(-120) < ws.Key
            i = 0.0
            If llWS02min.Count > 0 Then
                For Each wsi In llWS02min
                    i += wsi.Value
                Next
                i = i / llWS02min.Count
            End If
            msngWSave02min = i

            ' Because pruning already keeps only keys under 600 s old, this window covers the
            ' whole list.
            Dim llWS10min = From ws In msltWS Where dtm.AddSeconds(-600) < ws.Key
            i = 0.0
            If llWS10min.Count > 0 Then
                For Each wsi In llWS10min
                    i += wsi.Value
                Next
                i = i / llWS10min.Count
            End If
            msngWSave10min = i

            ' Debug.WriteLine is compiled only into DEBUG builds, so release builds skip this
            ' trace.
            System.Diagnostics.Debug.WriteLine("{0} {1} {2}", msngWSave01min, msngWSave02min, msngWSave10min)
        End Sub

        ''' <summary>
        ''' Gives any of the sample lists the same prune-then-insert rule that AddWS applies inline.
        ''' Keys older than 600 s or later than dtm are dropped, and a same-second key is replaced.
        ''' </summary>
        Private Sub ArrayAdjust(slt As SortedList(Of DateTime, Single), dtm As Date, sngValue As Single)
            Dim delQue As New Queue(Of DateTime)

            'リストの古いデータを削除
            For Each dtmi In slt.Keys
                If dtm.Subtract(dtmi).TotalSeconds < 600 Then
                    If dtm.Subtract(dtmi).TotalSeconds >= 0 Then
                    Else
                        delQue.Enqueue(dtmi)
                    End If
                Else
                    delQue.Enqueue(dtmi)
                End If
            Next
            While delQue.Count > 0
                slt.Remove(delQue.Dequeue)
            End While

            'リストの更新
            If slt.IndexOfKey(dtm) < 0 Then
                slt.Add(dtm, sngValue)
            Else
                slt.Remove(dtm)
                slt.Add(dtm, sngValue)
            End If
        End Sub

        ''' <summary>
        ''' データの平均値や最大値を求める
        ''' </summary>
        ''' <param name="slt"></param>
        ''' <param name="dtm"></param>
        ''' <param name="sngPeriod">データ間隔(秒)</param>
        ''' <param name="sngRetAve"></param>
        ''' <param name="sngRetMax"></param>
        ''' <param name="sngRetMin"></param>
        ''' <param name="sngRetAvrDir"></param>
        ''' <param name="sngRetMaxDir"></param>
        ''' <remarks></remarks>
        Private Sub GetAveMaxMin(slt As SortedList(Of DateTime, Single), dtm As Date, sngPeriod As Single,
                                 sngRetAve As Single, sngRetMax As Single, sngRetMin As Single,
                                 sngRetAvrDir As Single, sngRetMaxDir As Single)

        End Sub

        ''' <summary>
        ''' Stores one sample in each of five lists under the same truncated timestamp. It then
        ''' recomputes the wind-speed averages exactly as AddWS does.
        ''' </summary>
        Public Sub AddWindSD(dtm As Date, sngWSpd As Single, sngCrW As Single, sngHdW As Single, sngMGd As Single, sngTRd As Single)
            Dim delQue As New Queue(Of DateTime)

            '風系統
            Dim i As Single = 0.0
            ' Truncating before the five ArrayAdjust calls gives every list the same key. That key
            ' also matches entries written by AddWS, so the two paths merge in msltWS.
            dtm = CDate(dtm.ToString("yyyy/MM/dd HH:mm:ss"))
            ArrayAdjust(msltWS, dtm, sngWSpd)
            ArrayAdjust(msltCW, dtm, sngCrW)
            ArrayAdjust(msltHW, dtm, sngHdW)
            ArrayAdjust(msltMG, dtm, sngMGd)
            ArrayAdjust(msltTR, dtm, sngTRd)

            '平均値などの算出
            Dim llWS01min = From ws In msltWS Where dtm.AddSeconds(-60) < ws.Key
            i = 0.0
            If llWS01min.Count > 0 Then
                For Each wsi In llWS01min
                    i += wsi.Value
                Next
                i = i / llWS01min.Count
            End If
            msngWSave01min = i

            Dim llWS02min = From ws In msltWS Where dtm.AddSeconds(-120) < ws.Key
            i = 0.0
            If llWS02min.Count > 0 Then
                For Each wsi In llWS02min
                    i += wsi.Value
                Next
                i = i / llWS02min.Count
            End If
            msngWSave02min = i

            Dim llWS10min = From ws In msltWS Where dtm.AddSeconds(-600) < ws.Key
            i = 0.0
            If llWS10min.Count > 0 Then
                For Each wsi In llWS10min
                    i += wsi.Value
                Next
                i = i / llWS10min.Count
            End If
            msngWSave10min = i

            System.Diagnostics.Debug.WriteLine("{0} {1} {2}", msngWSave01min, msngWSave02min, msngWSave10min)
        End Sub
        Public Sub AddCW(dtm As Date, sngWS As Single)

        End Sub

        Public Sub AddHW(dtm As Date, sngWS As Single)

        End Sub

        Public Sub AddMG(dtm As Date, sngWS As Single)

        End Sub

        Public Sub AddTR(dtm As Date, sngWS As Single)

        End Sub

    End Class
#End Region

#Region "delegate"
    ' ログにデータ追記
    Private Delegate Sub AddLogDelegate(ByVal strMsg As String)
#End Region

#Region "構造体定義"
    ''' <summary>
    ''' Four text fields carry a raw_ prefix beside fields of the same base name. Among the latter,
    ''' bat is an Integer, and modelNo has no raw_ counterpart.
    ''' </summary>
    Private Structure FilePriFix_t
        Public raw_model As String
        Public raw_serialno As String
        Public raw_ver As String
        Public raw_bat As String

        Public model As String
        Public serialno As String
        Public ver As String
        Public bat As Integer
        Public modelNo As Integer
    End Structure

#End Region

#Region "enum"
    ''' <summary>
    ''' none is 0, so a variable of this enum type that was never assigned reads as none.
    ''' </summary>
    Private Enum command As Integer
        none = 0
        id = 1
        snap = 2
        dtset = 3
        dtreq = 4
        download = 5
        keystroke = 6
    End Enum
#End Region

    ''' <summary>
    ''' Tag holds the phase. If Tag is Nothing, CType returns 0, so a fresh timer starts by sliding
    ''' the label down.
    ''' </summary>
    Private Sub tmrTips_Tick(sender As Object, e As EventArgs) Handles tmrTips.Tick
        Select Case CType(tmrTips.Tag, Integer)
            Case 0
                ' Each tick moves the label 1 pixel until its Top reaches 0, the fully shown
                ' position.
                If lblTips.Top < 0 Then
                    lblTips.Top += 1
                Else
                    tmrTips.Enabled = False
                    ' Turning the timer off and on around the change restarts the count, so the
                    ' 5000 ms hold is timed from here.
                    tmrTips.Tag = 1
                    tmrTips.Interval = 5000
                    tmrTips.Enabled = True
                End If
            Case 1
                ' The single 5-second tick ends the hold. The fast 10 ms interval is then restored
                ' for sliding out.
                tmrTips.Enabled = False
                tmrTips.Tag = 2
                tmrTips.Interval = 10
                tmrTips.Enabled = True
            Case 2
                ' The label moves up until Top equals minus its height. For a 20-pixel label, that
                ' takes 20 ticks from Top 0.
                If lblTips.Top > -lblTips.Height Then
                    lblTips.Top -= 1
                Else
                    lblTips.Visible = False
                    tmrTips.Enabled = False
                    ' Phase 3 has no case of its own. If the timer is re-enabled without resetting
                    ' Tag, the next tick only stops it again.
                    tmrTips.Tag = 3
                End If
            ' Covers phase 3 and any other unexpected Tag value by stopping the timer.
            Case Else
                tmrTips.Enabled = False
        End Select
    End Sub
End Class
