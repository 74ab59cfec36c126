''' <summary>
''' Shows a greeting or lock notice whose text and closing behaviour depend on the mode and OK flag
''' given to the constructor. The constructor sets the label, the button text and the Timer1
''' settings. Timer1_Tick either closes the form or makes the button blink. A button click stops the
''' timer and closes the form. Only mode 0 starts the timer.
''' </summary>
Public Class frmTorvoRix
    Private mintMode As Integer = 0
    Private mbolOk As Boolean = False
    Private mbolBlink As Boolean = False

    Private Sub llbPritatia_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbPritatia.LinkClicked
        Try
            ' Any failure to open the link is swallowed, so clicking the link never raises an
            ' error to the user.
            System.Diagnostics.Process.Start("http://www.pritatia.co.jp")
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub btnBoot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBoot.Click
        ' The timer is stopped before closing so that no more ticks run against the closing form.
        Timer1.Enabled = False
        Me.Close()
    End Sub
    Public Sub New(ByVal intMode As Integer, ByVal bolOk As Boolean)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        Call InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.mintMode = intMode
        ' Timer1_Tick reads this flag to choose between closing the form and blinking the button.
        Me.mbolOk = bolOk

        Select Case intMode
            Case 0
                If bolOk = True Then
                    Me.lblLocked.Text = "いつも、ご利用ありがとうございます。"
                    Me.lblLocked.TextAlign = ContentAlignment.MiddleCenter
                    Me.btnBoot.Text = "この画面は5秒後に消えます。（またはクリック）"
                    ' With OK, the single 5000 ms tick closes the form, as the button text
                    ' promises.
                    Timer1.Interval = 5000
                    Timer1.Enabled = True
                Else
                    Me.btnBoot.Text = "使用開始するには、ここをクリックしてください。"
                    ' Without OK, each 500 ms tick flips the button colour, so it blinks until
                    ' clicked.
                    Timer1.Interval = 500
                    Timer1.Enabled = True
                End If

            Case 1
                If bolOk = True Then
                    Me.lblLocked.Text = "いつも、ご利用ありがとうございます。"
                    Me.lblLocked.TextAlign = ContentAlignment.MiddleCenter
                End If
                Me.btnBoot.Text = "閉じる"
            ' Modes 1 and 2 start no timer, so the form closes only from the button. A mode
            ' outside 0 to 2 keeps the designer's text.
            Case 2
                Me.btnBoot.Text = "使用継続するには、ここをクリックしてください。"
        End Select

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If mbolOk = True Then
            Timer1.Enabled = False
            Me.Close()
        Else
            If mbolBlink Then
                Me.btnBoot.BackColor = Color.Yellow
            Else
                Me.btnBoot.BackColor = Color.Gray
            End If
            ' mbolBlink starts as False, so the first tick paints the button gray and the next
            ' tick paints it yellow.
            mbolBlink = Not mbolBlink
        End If
    End Sub

    Private Sub frmTorvoRix_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
