''' <summary>
''' Presents the application's stored user settings in a dialog and writes back any the user
''' changes. On load, each stored value is copied into a check box or combo box, with stored
''' integers turned into check states. On OK, each control is compared with its stored value, only
''' differing values are written, and the settings are saved once if anything changed. Turning
''' auto-start on or off also adds or removes a per-user logon Run registry entry. Cancel closes
''' without writing anything, and a first-show flag keeps the Kestrel warning from appearing while
''' the form is still loading.
''' </summary>
Public Class frmSystemSettings

#Region "定数・変数定義"
    ''' <summary>
    ''' Stays True until Load finishes, so CheckedChanged events raised by Load filling the controls
    ''' can tell they were not caused by the user.
    ''' </summary>
    Private mbolFirstShow As Boolean = True
#End Region

#Region "ボタンクリック"
    ''' <summary>
    ''' OKボタンクリック時処理
    ''' </summary>
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        
        ' Set by any differing setting so that Save runs at most once, and only when something
        ' actually changed.
        Dim bolChange As Boolean = False

        'OS起動時開始機能設定の読み込み・設定
        If My.Settings.IsAutoBoot <> bol2int(chkSSautoboot.Checked) Then
            My.Settings.IsAutoBoot = bol2int(chkSSautoboot.Checked)
            bolChange = True
            ' The registry entry is only touched when the setting changes, keeping the Run key in
            ' step with the stored flag.
            SetCurrentVersionRun(chkSSautoboot.Checked)
        End If

        'アプリケーション起動時キャプチャ開始設定
        If My.Settings.IsAutoOpen <> bol2int(chkSSautoopen.Checked) Then
            My.Settings.IsAutoOpen = bol2int(chkSSautoopen.Checked)
            bolChange = True
        End If

        'アプリケーション描画1分毎ファイル保存機能設定
        If My.Settings.IsAutoSaveImg <> bol2int(chkSSautosaveimg.Checked) Then
            My.Settings.IsAutoSaveImg = bol2int(chkSSautosaveimg.Checked)
            bolChange = True
        End If

        'リアルタイムイミジエイト1分毎ファイル保存機能設定
        If My.Settings.IsAutoSaveJson <> bol2int(chkSSautosavejson.Checked) Then
            My.Settings.IsAutoSaveJson = bol2int(chkSSautosavejson.Checked)
            bolChange = True
        End If

        '風向表示方法機能設定
        If My.Settings.WindDirLabel <> cmbWindDirection.SelectedIndex Then
            ' The combo index itself is stored, and Load assigns it straight back to
            ' SelectedIndex, so the item order in the combo must stay the same as the stored
            ' values.
            My.Settings.WindDirLabel = cmbWindDirection.SelectedIndex
            bolChange = True
        End If

        'リアルタイムデータ記録時刻 : PCのシステムクロックを使用
        If My.Settings.IsRecordWithPCClock <> bol2int(chkUsePCClock.Checked) Then
            My.Settings.IsRecordWithPCClock = bol2int(chkUsePCClock.Checked)
            bolChange = True
        End If
        'リアルタイムデータ記録時刻 : ケストレルの時刻をpcの時刻に自動修正
        If My.Settings.IsAutoAdjustKestrel <> bol2int(chkAutoAdjustKestrel.Checked) Then
            My.Settings.IsAutoAdjustKestrel = bol2int(chkAutoAdjustKestrel.Checked)
            bolChange = True
        End If
        'リアルタイムデータ記録時刻 : GPSの時刻にpcの時刻を合わせる
        If My.Settings.IsAutoAdjustGPS <> bol2int(chkAutoAdjustGPS.Checked) Then
            My.Settings.IsAutoAdjustGPS = bol2int(chkAutoAdjustGPS.Checked)
            bolChange = True
        End If

        'GPS情報表示する / しない
        If My.Settings.IsDispGps <> bol2int(chkGpsPosition.Checked) Then
            My.Settings.IsDispGps = bol2int(chkGpsPosition.Checked)
            bolChange = True
        End If

        '風向方位図表示する / しない
        If My.Settings.WindDirPic <> cmbWdPic.SelectedIndex Then
            My.Settings.WindDirPic = cmbWdPic.SelectedIndex
            bolChange = True
        End If

        If bolChange = True Then
            My.Settings.Save()
        End If

        ' Setting OK lets a caller that used ShowDialog know the settings may have changed.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' キャンセルボタンクリック時処理
    ''' </summary>
    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click

        ' Nothing was written to My.Settings, so cancelling leaves every stored value as it was.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub
#End Region

#Region "フォームロード"
    Private Sub frmSystemSettings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'システム設定画面に設定情報を読み込む

        '起動関連設定
        chkSSautoboot.Checked = int2bol(My.Settings.IsAutoBoot)                 'OS起動後（ログイン後）に自動起動する
        chkSSautoopen.Checked = int2bol(My.Settings.IsAutoOpen)                 '起動後に自動的に通信を開始する（初期設定済みである場合）

        'データ記録関係設定
        chkSSautosaveimg.Checked = int2bol(My.Settings.IsAutoSaveImg)           'データ表示画面領域をファイルに保存する（1分毎）
        chkSSautosavejson.Checked = int2bol(My.Settings.IsAutoSaveJson)         '最新データをJSON形式でファイルに保存する（1分毎）

        '表示関連設定
        cmbWindDirection.SelectedIndex = My.Settings.WindDirLabel               '風向表示方法 
        chkUsePCClock.Checked = int2bol(My.Settings.IsRecordWithPCClock)        'リアルタイムデータ記録時刻 : PCのシステムクロックを使用
        chkAutoAdjustKestrel.Checked = int2bol(My.Settings.IsAutoAdjustKestrel) 'リアルタイムデータ記録時刻 : ケストレルの時刻をpcの時刻に自動修正
        chkAutoAdjustGPS.Checked = int2bol(My.Settings.IsAutoAdjustGPS)         'PCの時刻をGPSの時刻にあわせる

        chkGpsPosition.Checked = int2bol(My.Settings.IsDispGps)
        cmbWdPic.SelectedIndex = My.Settings.WindDirPic

        ' Cleared only after every control is filled, so from here on a change to the Kestrel
        ' check box comes from the user.
        mbolFirstShow = False

    End Sub
#End Region

#Region "ツール"
    ''' <summary>
    ''' bool to int変換
    ''' </summary>
    Private Function bol2int(ByVal bol As Boolean) As Integer

        ' Maps False to 0 and True to 1, matching the integer form the settings use.
        If bol = False Then
            Return 0
        Else
            Return 1
        End If

    End Function

    ''' <summary>
    ''' int to bool 変換
    ''' </summary>
    Private Function int2bol(ByVal i As Integer) As Boolean

        ' Any nonzero value, e.g. 1, 2 or -1, counts as True; only 0 gives False.
        If i = 0 Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' システムレジストリのランチャー登録
    ''' </summary>
    Public Shared Sub SetCurrentVersionRun(IsOn As Boolean)

        Dim regkey As Microsoft.Win32.RegistryKey
        ' Opened with write access, because the value is either set or deleted below.
        regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(
          "Software\Microsoft\Windows\CurrentVersion\Run", True)
        ' The value name is the product name and its data is the executable path, which Windows
        ' launches at this user's logon.
        If IsOn = True Then
            'スタートアップに追加
            regkey.SetValue(System.Windows.Forms.Application.ProductName,
                            System.Windows.Forms.Application.ExecutablePath)
        Else
            'スタートアップから削除
            regkey.DeleteValue(System.Windows.Forms.Application.ProductName, False)
        End If
        ' Closes the registry handle on both branches.
        regkey.Close()
    End Sub

    ''' <summary>
    ''' Kestrelの時刻をPCに強制合わせ機能チェックボックス変更時処理
    ''' </summary>
    Private Sub chkAutoAdjustKestrel_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAutoAdjustKestrel.CheckedChanged

        ' The experimental-feature warning is shown only when the user ticks the box after
        ' loading, not when Load restores a stored True.
        If mbolFirstShow = False AndAlso chkAutoAdjustKestrel.Checked = True Then
            MessageBox.Show("この機能は【試験的機能】です。" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "まれにKestrelがフリーズする場合がありますので、ご了承願います。")
        End If

    End Sub

#End Region

End Class
