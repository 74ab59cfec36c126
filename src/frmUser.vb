''' <summary>
''' User registration dialog. It returns OK only when the typed user key equals the key handed in.
''' </summary>
Public Class frmUser
    Private mstrKey As String = ""

    Public Sub New(ByVal bolUser As Boolean, ByVal strKey As String)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        mstrKey = strKey
        If bolUser = True Then
            lblInfo.Text = "ユーザー登録・認証済みです。" & vbCrLf & vbCrLf & "いつも、ご利用ありがとうございます。"
            txtKey.Enabled = False
            OK_Button.Enabled = False
        End If

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If txtKey.Text = mstrKey Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            MessageBox.Show("ユーザーキーが正しくありません。", "Enviro. Monitor", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
