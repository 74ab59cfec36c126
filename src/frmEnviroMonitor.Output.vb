' Turns the latest CSV reading into JSON-style key/value text and paints a 16-sector wind rose. It
' also opens the map and trend-graph windows when asked. CreateJsonElement reads three parallel
' arrays (titles, units, values) and uses Dt2Dtf to turn the DT value into a timestamp.
' picWd_Paint highlights the sector for mData.sngTR or mData.sngMG, chosen by a setting. Label
' clicks pass through ShowTrendGraph, which creates one graph form, reuses it on later calls and
' switches it to the element named after the clicked label.
Imports System.Text

Partial Public Class frmEnviroMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns lines of the form "key":"value" joined by commas, with no enclosing braces. For
    ''' example, title "TP", value "23.5" and unit "C" give "TP":"23.5 C". Values and units are
    ''' inserted exactly as they appear after trimming. The result is an empty string when any of
    ''' the three arrays is Nothing or their lengths differ.
    ''' </summary>
    Private Function CreateJsonElement() As String
        ' A queue keeps the entries in CSV column order, so the output order follows the device's
        ' column order.
        Dim Q As New System.Collections.Generic.Queue(Of String)
        Dim ParsedLine As String = ""
        If Not mstrCsvTitle Is Nothing AndAlso _
            Not mstrCsvUnit Is Nothing AndAlso _
            Not mstrCsvValue Is Nothing Then

            ' Index cnt in each array describes the same element, so all three arrays must have
            ' the same length before any of them is indexed.
            If mstrCsvTitle.Count = mstrCsvUnit.Count AndAlso mstrCsvTitle.Count = mstrCsvValue.Count Then
                Dim strL As String = ""
                For cnt As Integer = 0 To mstrCsvTitle.Count - 1
                    strL = mstrCsvTitle(cnt).Trim()
                    Select Case strL
                        Case "DT"
                            ' DT produces two entries, first DTF and then the raw DT. With the
                            ' setting at 1, DTF comes from the PC-side snapshot time mdtmReqSnap.
                            ' Otherwise it comes from the device value through Dt2Dtf, which gives
                            ' an empty DTF when that value is not an integer.
                            If My.Settings.IsRecordWithPCClock = 1 Then

                                Q.Enqueue("""DTF"":""" & mdtmReqSnap.ToString("yyyy/MM/dd HH:mm:ss") & """")
                            Else
                                Q.Enqueue("""DTF"":""" & Dt2Dtf(mstrCsvValue(cnt).Trim()) & """")
                            End If
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        ' The direction entries ignore the unit column and append a fixed " deg".
                        ' Each adds two more keys with suffixes "e" and "j", filled by angle2dir
                        ' with False and True respectively.
                        Case "MG"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " deg""")
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & "e"":""" & angle2dir(mstrCsvValue(cnt).Trim(), False) & """")
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & "j"":""" & angle2dir(mstrCsvValue(cnt).Trim(), True) & """")
                        Case "TR"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " deg""")
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & "e"":""" & angle2dir(mstrCsvValue(cnt).Trim(), False) & """")
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & "j"":""" & angle2dir(mstrCsvValue(cnt).Trim(), True) & """")
                        ' The plain elements all share one pattern: the key is the title and the
                        ' value is the value, a space, then the unit.
                        Case "WS"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "AV"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "AF"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "CW"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "HW"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "TP"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "WC"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "RH"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "HR"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "MO"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "EV"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "CT"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "HI"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "DP"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "WB"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "AP"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "BP"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "AL"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "DA"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "AD"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "RA"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "GT"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "MRT"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "NWB"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "WBGT"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "TWL"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        Case "SC"
                            Q.Enqueue("""" & mstrCsvTitle(cnt).Trim() & """:""" & mstrCsvValue(cnt).Trim() & " " & mstrCsvUnit(cnt).Trim() & """")
                        ' Titles not listed above are dropped from the output.
                        Case Else
                    End Select
                Next

            End If
        End If
        ' Every entry except the last gets a trailing comma, and every entry ends with CRLF. Two
        ' entries A and B give A,CRLF B CRLF.
        Do While Q.Count > 0
            ParsedLine &= Q.Dequeue()
            If Q.Count > 0 Then
                ParsedLine &= ","
            End If
            ParsedLine &= vbCrLf
        Loop
        Return ParsedLine

    End Function

    ''' <summary>
    ''' Treats the input as whole seconds counted from 2000/01/01 00:00:00. For example, "86400"
    ''' becomes "2000/01/02 00:00:00". Input that does not parse as an Integer returns an empty
    ''' string.
    ''' </summary>
    Private Function Dt2Dtf(ByVal strDt As String) As String
        Dim strRet As String = ""
        Dim intDtSince As Integer
        If Integer.TryParse(strDt, intDtSince) Then
            Dim dt As DateTime = CDate("2000/1/1 00:00:00")
            dt = dt.AddSeconds(intDtSince)
            strRet = dt.ToString("yyyy/MM/dd HH:mm:ss")
        End If
        Return strRet
    End Function

    Private Sub picWd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picWd.Click
    End Sub

    ''' <summary>
    ''' Draws in a WD_RADIUS2-sized square. GDI+ measures angles clockwise from 3 o'clock, so
    ''' subtracting 90 puts 0 degrees at the top.
    ''' </summary>
    Private Sub picWd_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles picWd.Paint
        Dim g As Graphics = e.Graphics
        Dim brshFrom As New SolidBrush(Color.Black)
        Dim brshTo As New SolidBrush(Color.Crimson)
        Dim fntLabel As New Font("MS ゴシック", 8.0F)
        Dim strN As String
        Dim F As Single
        Dim F_width As Single
        Dim wd As Single
        Dim loc_text As Point
        Dim size_text As SizeF

        If My.Settings.WindDirPic = 1 Then
            F = mData.sngTR
        Else
            F = mData.sngMG
        End If

        ' Shifting the origin centres the rose in the control, so every coordinate below is
        ' relative to the square's top-left corner.
        g.TranslateTransform((picWd.Width - WD_RADIUS2) / 2, (picWd.Height - WD_RADIUS2) / 2)
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        'Add background.
        g.FillEllipse(brshFrom, 0, 0, WD_RADIUS2, WD_RADIUS2)

        ' Each filled sector spans 22.5 degrees and starts 11.25 degrees early, so it is centred
        ' on a compass direction. For ii=16 the start is 360-11.25-90=258.75, giving 258.75 to
        ' 281.25, centred on straight up. Skipping ii=4 leaves that sector covered only by the
        ' black background.
        For ii As Single = 1 To 16
            wd = ii * 22.5 - 11.25 - 90.0
            If ii = 4 Then
            Else
                g.FillPie(brshFrom, New Rectangle(0, 0, WD_RADIUS2, WD_RADIUS2), wd, 22.5F)
            End If
        Next ii
        'Add line.16 line.
        g.FillPie(brshTo, New Rectangle(0, 0, WD_RADIUS2, WD_RADIUS2), F - 11.25 - 90.0, 22.5F)
        ' These outlines start exactly at each direction angle, so the grey lines run through the
        ' centres of the filled sectors rather than along their edges.
        For ii As Single = 1 To 16
            wd = ii * 22.5 - 90.0
            g.DrawPie(Pens.DarkGray, New Rectangle(0, 0, WD_RADIUS2, WD_RADIUS2), wd, 22.5F)
        Next ii
        ' ii takes the values 4, 8, 12 and 16, which are 0, 90, 180 and 270 in GDI+ terms, or
        ' right, bottom, left and top. Each value draws a quarter outline and one label.
        For ii As Single = 4 To 16 Step 4
            wd = ii * 22.5 - 90.0
            g.DrawPie(Pens.LightGray, New Rectangle(0, 0, WD_RADIUS2, WD_RADIUS2), wd, 90.0F)
            ' Setting 1 or 2 picks a name from a direction array indexed by ii, so those arrays
            ' need index 16. Any other value prints ii*22.5/10 as two digits. For example, ii=4
            ' gives "09" and ii=16 gives "36".
            Select Case My.Settings.WindDirLabel
                Case 1
                    strN = mstrWINDDIR_JPN(CInt(ii))
                Case 2
                    strN = mstrWINDDIR_ENG(CInt(ii))
                Case Else
                    strN = (ii * 22.5 / 10).ToString("00")
            End Select
            wd = ii * 22.5 - 90.0
            ' The measured width is used for both sides of a square text box, and the label sits
            ' half that width beyond the radius so it clears the circle.
            size_text = g.MeasureString(strN, fntLabel)
            F_width = size_text.Width
            ' Labels sit WD_RADIUS plus half the text width out from the circle centre at
            ' (WD_RADIUS, WD_RADIUS).
            loc_text = New Point( _
                CInt(Math.Cos(wd / 180 * Math.PI) * (WD_RADIUS + F_width / 2.0F) + WD_RADIUS), _
                CInt(Math.Sin(wd / 180 * Math.PI) * (WD_RADIUS + F_width / 2.0F) + WD_RADIUS) _
                )
            ' The box is centred on the computed point by moving it back half the width on both
            ' axes.
            g.DrawString(strN, fntLabel, Brushes.White, New RectangleF(loc_text.X - F_width / 2.0F, loc_text.Y - F_width / 2.0F, F_width, F_width))

        Next ii
        'Draw circle.
        g.DrawEllipse(Pens.Gray, 0, 0, WD_RADIUS2, WD_RADIUS2)
        ' Only the brush and font objects created here are disposed; the shared Pens and Brushes
        ' instances are left alone.
        brshFrom.Dispose() : brshTo.Dispose() : fntLabel.Dispose()
    End Sub


    Private Sub btnTrendGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrendGraph.Click
        ' An empty id leaves the trend graph to choose its element from an empty string.
        ShowTrendGraph("")
    End Sub

    ''' <summary>
    ''' The map form is shown with this form as its owner.
    ''' </summary>
    Private Sub btnMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMap.Click
        ' The map form is created once and reused on later clicks. It is shown only when hidden.
        If mfrmMap Is Nothing Then
            mfrmMap = New frmMaps
        End If
        If mfrmMap.Visible = False Then
            mfrmMap.Show(Me)
        End If

    End Sub
    ''' <summary>
    ''' Creates the graph form with this form as the constructor argument only on the first call,
    ''' and shows it only while it is hidden. Every "lbl" is then removed from the id before
    ''' selection, so "lblTP" selects "TP".
    ''' </summary>
    Private Sub ShowTrendGraph(ByVal strID As String)
        If mfrmGraph Is Nothing Then
            mfrmGraph = New frmTrendGraph(Me)
        End If
        If mfrmGraph.Visible = False Then
            mfrmGraph.Show(Me)
        End If
        mfrmGraph.SelectElement(strID.Replace("lbl", ""))
    End Sub
    ''' <summary>
    ''' The label's Name is the element id. For model 4200 the WS label requests AV, and for model
    ''' 4400 the AP, AD and RA labels request MRT, GT and NWB. Every other label keeps its own id.
    ''' </summary>
    Private Sub lblElement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTR.Click, lblRH.Click, lblTP.Click, lblWS.Click, lblBP.Click, lblDA.Click, lblWB.Click, lblDP.Click, lblRA.Click, lblAD.Click, lblAP.Click, lblAL.Click, lblHR.Click, lblHI.Click, lblWC.Click, lblMG.Click, lblAF.Click, lblHW.Click, lblCW.Click, lblTWL.Click, lblWBGT.Click
        Dim Lbl As System.Windows.Forms.Label = CType(sender, System.Windows.Forms.Label)
        Dim strID As String = Lbl.Name
        Select Case mFilePriFix_t.modelNo
            Case 4200
                Select Case strID
                    Case "lblWS"
                        strID = "lblAV"
                End Select
            Case 4400
                Select Case strID
                    Case "lblAP"
                        strID = "lblMRT"
                    Case "lblAD"
                        strID = "lblGT"
                    Case "lblRA"
                        strID = "lblNWB"
                End Select
        End Select
        ShowTrendGraph(strID)
    End Sub

    ''' <summary>
    ''' Clicking the tip label hides it; nothing in this handler shows it again.
    ''' </summary>
    Private Sub lblTips_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblTips.Click
        lblTips.Visible = False
    End Sub
End Class
