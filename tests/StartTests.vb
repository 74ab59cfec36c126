''' <summary>The start: splash, main window, startup dialog and the trial countdown.</summary>
Public Class StartTests

    <Fact>
    Public Sub SplashShowsTitleAndVersion()
        Dim splash As New frmPritatia
        splash.Show()
        ' Pumping lets the splash form finish loading and fill its labels before they are read.
        Pump(300)
        Assert.Equal("Enviro. Monitor", splash.ApplicationTitle.Text)
        Assert.Equal("バージョン 2.00", splash.Version.Text)
        splash.Dispose()
    End Sub

    <Fact>
    Public Sub StartShowsTheStartupDialogThenTheTrialCountdown()
        FreshSettings()
        Dim frm As New frmEnviroMonitor
        Dim locked As String = Nothing
        Dim caption As String = Nothing
        Dim colours As New HashSet(Of Color)
        ' Armed before Show, since the startup dialog is modal; the watcher's timer ticks inside
        ' the dialog's own loop, so the handler runs while Show is still waiting.
        OnForm("frmTorvoRix", Sub(d)
                                  Dim dialog As frmTorvoRix = CType(d, frmTorvoRix)
                                  locked = dialog.lblLocked.Text
                                  caption = dialog.btnBoot.Text
                                  ' HashSet.Add returns False for a colour already seen, so the
                                  ' wait ends only after three distinct back colours, proving the
                                  ' button changes colour; after 2000 ms it clicks regardless.
                                  WaitFor(Function() colours.Add(dialog.btnBoot.BackColor) AndAlso colours.Count > 2, 2000)
                                  dialog.btnBoot.PerformClick()
                              End Sub)
        frm.Show()
        Try
            Assert.True(WaitFor(Function() frm.Text = "Enviro. Monitor - limited (remain 10min. )"), frm.Text)
            Assert.Contains("ユーザー登録・認証されていません", locked)
            Assert.Equal("使用開始するには、ここをクリックしてください。", caption)
            Assert.Contains(Color.Yellow, colours)
            Assert.Contains(Color.Gray, colours)
            Assert.Empty(Application.OpenForms.OfType(Of frmTorvoRix)())
            Assert.Equal("ChartArea1", frm.chtSatellite.ChartAreas(0).Name)
            Assert.False(frm.Chart1.Visible)

            ' Moving the private boot time three minutes back should leave 10 minus 3 = 7 minutes
            ' in the title.
            SetField(frm, "mdtmBoot", Date.Now.AddMinutes(-3))
            Assert.True(WaitFor(Function() frm.Text = "Enviro. Monitor - limited (remain 7min. )"), frm.Text)
        Finally
            ' Closing in Finally keeps a failed assertion from leaving the window open for the
            ' next test.
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TrialEndsAfterTenMinutes()
        FreshSettings()
        Dim frm As frmEnviroMonitor = StartMain()
        Dim message As Func(Of String) = NextMessage()
        SetField(frm, "mdtmBoot", Date.Now.AddMinutes(-11))
        Assert.True(WaitFor(Function() message() IsNot Nothing))
        Assert.Contains("使用制限版です", message())
        Assert.True(WaitFor(Function() frm.IsDisposed))
    End Sub

End Class
