Imports Microsoft.Win32

''' <summary>The main window's menus and own controls: settings, auto-start, about, folders, panel, tips, exit.</summary>
Public Class MainWindowTests

    ''' <summary>Opens 設定 → システム設定 and runs act on the dialog while it is shown.</summary>
    Private Shared Sub WithSettingsDialog(ByVal frm As frmEnviroMonitor, ByVal act As Action(Of frmSystemSettings))
        ' The handler must be registered before the click, because the click returns only once the
        ' dialog has closed.
        OnForm("frmSystemSettings", Sub(d) act(CType(d, frmSystemSettings)))
        frm.mniSystemSettings.PerformClick()
    End Sub

    <Fact>
    Public Sub SystemSettingsShowSaveAndApply()
        FreshSettings()
        ' Both options are preset so the dialog can be checked for showing the saved values as
        ' ticked.
        Settings.IsAutoAdjustKestrel = 1
        Settings.IsAutoSaveImg = 1
        Dim frm As frmEnviroMonitor = StartMain()
        Try
            ' This watch covers the dialog's loading; after half a second of pumping it must still
            ' be empty, so opening the dialog shows no message.
            Dim loadMessage As Func(Of String) = NextMessage()
            Dim warning As String = Nothing
            WithSettingsDialog(frm, Sub(s)
                                        Assert.True(s.chkAutoAdjustKestrel.Checked)
                                        Assert.True(s.chkSSautosaveimg.Checked)
                                        Assert.Equal(0, s.cmbWindDirection.SelectedIndex)
                                        Pump(500)
                                        Assert.Null(loadMessage())
                                        ' The load watch is ended before a new one is started for
                                        ' the warning raised by re-ticking the option.
                                        StopWatching()
                                        s.chkAutoAdjustKestrel.Checked = False
                                        Dim m As Func(Of String) = NextMessage()
                                        ' Ticking auto-adjust again raises a warning that it is an
                                        ' experimental feature ("試験的機能"). The text is stored here
                                        ' and asserted after the dialog has closed.
                                        s.chkAutoAdjustKestrel.Checked = True
                                        warning = m()
                                        s.cmbWindDirection.SelectedIndex = 1
                                        s.cmbWdPic.SelectedIndex = 2
                                        ' Cancel must discard the wind-direction changes: both
                                        ' settings stay 0 and the unit label still reads "度".
                                        s.Cancel_Button.PerformClick()
                                    End Sub)
            Assert.Contains("試験的機能", warning)
            Assert.Equal(0, Settings.WindDirLabel)
            Assert.Equal(0, Settings.WindDirPic)
            Assert.Equal("度", frm.lblUMG.Text)

            WithSettingsDialog(frm, Sub(s)
                                        s.cmbWindDirection.SelectedIndex = 1
                                        s.cmbWdPic.SelectedIndex = 2
                                        s.OK_Button.PerformClick()
                                    End Sub)
            ' With OK, label mode 1 empties the degree unit label, centres the direction text and
            ' copies the lblMG text into lblWd, and picture mode 2 shows the dial.
            Assert.Equal(1, Settings.WindDirLabel)
            Assert.Equal(2, Settings.WindDirPic)
            Assert.Equal("", frm.lblUMG.Text)
            Assert.Equal(HorizontalAlignment.Center, frm.txtTR.TextAlign)
            Assert.True(frm.picWd.Visible)
            Assert.Equal(frm.lblMG.Text, frm.lblWd.Text)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AutoStartWritesAndRemovesTheRunEntry()
        FreshSettings()
        Dim frm As frmEnviroMonitor = StartMain()
        Try
            ' Reads the auto-start value under the current user's Run key. GetValue returns
            ' Nothing when the value is absent.
            Dim read As Func(Of Object) = Function() Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValue("Enviro. Monitor")
            WithSettingsDialog(frm, Sub(s)
                                        s.chkSSautoboot.Checked = True
                                        s.OK_Button.PerformClick()
                                    End Sub)
            ' Ticking auto-boot stores the executable path under the name "Enviro. Monitor".
            Assert.Equal(Application.ExecutablePath, read())
            WithSettingsDialog(frm, Sub(s)
                                        s.chkSSautoboot.Checked = False
                                        s.OK_Button.PerformClick()
                                    End Sub)
            ' Unticking removes the value, so the read gives Nothing.
            Assert.Null(read())
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheCloseButton()
        FreshSettings()
        Dim frm As frmEnviroMonitor = StartMain()
        Try
            Dim caption As String = Nothing
            ' Opened from the menu, the about dialog's button reads "閉じる" (close), and clicking it
            ' closes the dialog.
            OnForm("frmTorvoRix", Sub(d)
                                      caption = CType(d, frmTorvoRix).btnBoot.Text
                                      CType(d, frmTorvoRix).btnBoot.PerformClick()
                                  End Sub)
            frm.mniAbout.PerformClick()
            Assert.Equal("閉じる", caption)
            ' No instance of the dialog may remain open after its button is pressed.
            Assert.Empty(Application.OpenForms.OfType(Of frmTorvoRix)())
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub OpeningTheDataFolderWithoutADesktopShowsNoError()
        FreshSettings()
        Dim frm As frmEnviroMonitor = StartMain()
        Try
            Dim message As Func(Of String) = NextMessage()
            ' Both the menu item and the button are tried. Neither may raise a message within a
            ' second, and the main window stays shown.
            frm.mniOpenDataFolder.PerformClick()
            frm.btnOpenFolder.PerformClick()
            Pump(1000)
            Assert.Null(message())
            Assert.True(frm.Visible)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ControlPanelOpensAndCloses()
        FreshSettings()
        Dim frm As frmEnviroMonitor = StartMain()
        Try
            ' Calling OnClick directly raises the label's Click as a user click would.
            CallPrivate(frm.lblControlPanel, "OnClick", EventArgs.Empty)
            ' The first click expands the panel to 360 pixels, shows ▼ and a tooltip saying
            ' "hide". The second click collapses it to 60 pixels, shows ▲ and a tooltip saying
            ' "expand".
            Assert.Equal(360, frm.pnlControlPanel.Height)
            Assert.StartsWith("▼", frm.lblControlPanel.Text)
            Assert.Contains("隠す", frm.ToolTip1.GetToolTip(frm.lblControlPanel))
            CallPrivate(frm.lblControlPanel, "OnClick", EventArgs.Empty)
            Assert.Equal(60, frm.pnlControlPanel.Height)
            Assert.StartsWith("▲", frm.lblControlPanel.Text)
            Assert.Contains("拡張", frm.ToolTip1.GetToolTip(frm.lblControlPanel))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TipSlidesInBehindTheDialogAndOutAfterIt()
        FreshSettings()
        ' The form is created directly, not through StartMain, so the start-up dialog's handler is
        ' in place before Show.
        Dim frm As New frmEnviroMonitor
        Dim topBehindDialog As Integer = -1
        OnForm("frmTorvoRix", Sub(d)
                                  ' While the dialog is still open, the tip must slide down to Top
                                  ' 0. The value is captured here and checked after Show.
                                  WaitFor(Function() frm.lblTips.Top = 0, 5000)
                                  topBehindDialog = frm.lblTips.Top
                                  CType(d, frmTorvoRix).btnBoot.PerformClick()
                              End Sub)
        frm.Show()
        Try
            Assert.True(WaitFor(Function() frm.Text.Contains("remain")))
            Assert.Equal(0, topBehindDialog)
            Assert.True(frm.lblTips.Visible)
            ' The tip stays for at least three seconds after start-up, then hides within eight
            ' more, parked one full height above the top edge.
            Pump(3000)
            Assert.True(frm.lblTips.Visible)
            Assert.True(WaitFor(Function() Not frm.lblTips.Visible, 8000))
            Assert.Equal(-frm.lblTips.Height, frm.lblTips.Top)
        Finally
            frm.Close()
        End Try
        Dim again As frmEnviroMonitor = StartMain()
        Assert.True(again.lblTips.Visible)
        ' In a second start the tip shows again, and clicking it hides it at once.
        CallPrivate(again.lblTips, "OnClick", EventArgs.Empty)
        Assert.False(again.lblTips.Visible)
        again.Close()
    End Sub

    <Fact>
    Public Sub WindDirectionDialPaintsTheCurrentSector()
        FreshSettings()
        ' Both dial settings are 1, so the direction picture is shown and lblWd copies lblTR.
        Settings.WindDirPic = 1
        Settings.WindDirLabel = 1
        Using dev As New Device("/dev/ttyUSB10", "Meter", "K4500")
            Dim frm As frmEnviroMonitor = StartMain()
            Try
                Connect(frm, dev)
                Assert.True(WaitFor(Function() frm.DsWeatherData1.dtWeatherData.Count >= 1))
                Assert.True(frm.picWd.Visible)
                Assert.Equal(frm.lblTR.Text, frm.lblWd.Text)
                Dim tr As Single = frm.DsWeatherData1.dtWeatherData(frm.DsWeatherData1.dtWeatherData.Count - 1).winddirins_tr
                Dim names As String() = {"北", "北北東", "北東", "東北東", "東", "東南東", "南東", "南南東", "南", "南南西", "南西", "西南西", "西", "西北西", "北西", "北北西"}
                ' There are 16 sectors of 22.5°, shifted by 11.25° so that north spans
                ' 348.75°–11.25°. For example, tr = 100 gives 111.25 / 22.5 = 4.94, which floors
                ' to 4, "東". tr = 350 gives 361.25 mod 360 = 1.25, which is sector 0, "北".
                Assert.Equal(names(CInt(Math.Floor(((tr + 11.25) Mod 360) / 22.5))), frm.txtTR.Text)
                Using bmp As New Bitmap(frm.picWd.Width, frm.picWd.Height)
                    frm.picWd.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
                    ' Subtracting 90° turns a compass bearing (0 = up, clockwise) into a screen
                    ' angle (0 = right, y growing down). A heading of 0 therefore points straight
                    ' up from the centre.
                    Dim a As Double = (tr - 90) * Math.PI / 180
                    ' Sample 5 degrees off the heading, away from the nearest gray edge line.
                    Dim b As Double = (tr - 90 + If(tr Mod 22.5 < 11.25, 5, -5)) * Math.PI / 180
                    ' Points are sampled 28 pixels from the bitmap centre. The heading side must
                    ' be crimson and the opposite side must not, so only the current sector is
                    ' painted.
                    Dim inside As Color = bmp.GetPixel(CInt(bmp.Width / 2 + 28 * Math.Cos(b)), CInt(bmp.Height / 2 + 28 * Math.Sin(b)))
                    Dim opposite As Color = bmp.GetPixel(CInt(bmp.Width / 2 - 28 * Math.Cos(a)), CInt(bmp.Height / 2 - 28 * Math.Sin(a)))
                    Assert.Equal(Color.Crimson.ToArgb(), inside.ToArgb())
                    Assert.NotEqual(Color.Crimson.ToArgb(), opposite.ToArgb())
                End Using
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheProgram()
        FreshSettings()
        Dim frm As frmEnviroMonitor = StartMain()
        frm.mniEnd.PerformClick()
        ' The exit menu item disposes the main window.
        Assert.True(WaitFor(Function() frm.IsDisposed))
    End Sub

End Class
