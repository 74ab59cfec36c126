Public NotInheritable Class frmPritatia

    Private Sub frmPritatia_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user closes are cancelled; shutdown and application exit still close this form.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

#Region " アセンブリ属性の設定に使用"

    ''' <summary>
    ''' Version.Text serves as the format string, so its designer text must keep {0} and {1:00};
    ''' version 2.5 shows as 2.05.
    ''' </summary>
    Private Sub frmPritatia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'アセンブリ情報を表示するようにオンライン設定します。
        '各設定を変更するには、プロジェクト プロパティの [アセンブリ情報] ダイアログ ([アプリケーション] タブ内にある) で、
        'アセンブリ属性の値を編集します。
        '[アセンブリ情報] ダイアログの値はアセンブリ属性に反映されます。

        'アプリケーションのタイトルを設定します。
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            'タイトルが存在しない場合、アセンブリ名を使用します。
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        'バージョンを設定します。
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        '著作権情報を設定します。
        Copyright.Text = My.Application.Info.Copyright

    End Sub


#End Region


End Class
