''' <summary>
''' Starts the main window past the startup dialog, opens registration from the menu and types a
''' wrong key. It then checks that the dialog stays open, that a message box explains the refusal,
''' and that the trial title survives. OnForm is armed before the menu click because the dialog is
''' modal, and NextMessage is armed inside it before OK is pressed.
''' </summary>
Public Class UserTests

    <Fact>
    Public Sub RegistrationRefusesAWrongKeyAndTheTrialStays()
        Dim frm As frmEnviroMonitor = StartMain()
        Try
            Dim stillOpen As Boolean = False
            Dim message As Func(Of String) = Nothing
            OnForm("frmUser", Sub(d)
                                  Dim u As frmUser = CType(d, frmUser)
                                  u.txtKey.Text = "wrong key"
                                  message = NextMessage()
                                  u.OK_Button.PerformClick()
                                  stillOpen = u.Visible
                                  u.Cancel_Button.PerformClick()
                              End Sub)
            frm.mniUser.PerformClick()
            Assert.True(stillOpen)
            Assert.Contains("ユーザーキーが正しくありません", message())
            Assert.False(CBool(Field(frm, "mbolUser")))
            Assert.NotEqual(Field(frm, "mstrULKout"), Global.EnviroMonitor.My.MySettings.Default.QuaneTo)
            Dim before As String = frm.Text
            Assert.Contains("limited (remain", before)
        Finally
            frm.Dispose()
        End Try
    End Sub

End Class
