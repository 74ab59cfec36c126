<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystemSettings
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.chkSSautoboot = New System.Windows.Forms.CheckBox()
        Me.chkSSautoopen = New System.Windows.Forms.CheckBox()
        Me.chkSSautosaveimg = New System.Windows.Forms.CheckBox()
        Me.chkSSautosavejson = New System.Windows.Forms.CheckBox()
        Me.cmbWindDirection = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkAutoAdjustKestrel = New System.Windows.Forms.CheckBox()
        Me.chkAutoAdjustGPS = New System.Windows.Forms.CheckBox()
        Me.chkUsePCClock = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkGpsPosition = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbWdPic = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(336, 390)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'chkSSautoboot
        '
        Me.chkSSautoboot.AutoSize = True
        Me.chkSSautoboot.Location = New System.Drawing.Point(6, 18)
        Me.chkSSautoboot.Name = "chkSSautoboot"
        Me.chkSSautoboot.Size = New System.Drawing.Size(211, 16)
        Me.chkSSautoboot.TabIndex = 2
        Me.chkSSautoboot.Text = "OS起動後（ログイン後）に自動起動する"
        Me.chkSSautoboot.UseVisualStyleBackColor = True
        '
        'chkSSautoopen
        '
        Me.chkSSautoopen.AutoSize = True
        Me.chkSSautoopen.Location = New System.Drawing.Point(6, 40)
        Me.chkSSautoopen.Name = "chkSSautoopen"
        Me.chkSSautoopen.Size = New System.Drawing.Size(397, 28)
        Me.chkSSautoopen.TabIndex = 3
        Me.chkSSautoopen.Text = "起動後に自動的に通信を開始する" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（ユーザー登録済みで、シリアルポートが認識済み・設定済みの場合に限ります）"
        Me.chkSSautoopen.UseVisualStyleBackColor = True
        '
        'chkSSautosaveimg
        '
        Me.chkSSautosaveimg.AutoSize = True
        Me.chkSSautosaveimg.Location = New System.Drawing.Point(6, 18)
        Me.chkSSautosaveimg.Name = "chkSSautosaveimg"
        Me.chkSSautosaveimg.Size = New System.Drawing.Size(389, 16)
        Me.chkSSautosaveimg.TabIndex = 10
        Me.chkSSautosaveimg.Text = "データ表示画面領域をファイルに保存する　（1分毎：img\EnviroMonitor.png）"
        Me.chkSSautosaveimg.UseVisualStyleBackColor = True
        '
        'chkSSautosavejson
        '
        Me.chkSSautosavejson.AutoSize = True
        Me.chkSSautosavejson.Location = New System.Drawing.Point(6, 40)
        Me.chkSSautosavejson.Name = "chkSSautosavejson"
        Me.chkSSautosavejson.Size = New System.Drawing.Size(452, 16)
        Me.chkSSautosavejson.TabIndex = 11
        Me.chkSSautosavejson.Text = "最新データをJSON形式でファイルに保存する　（1分毎：data\EnviroMonitor_機種名.json）"
        Me.chkSSautosavejson.UseVisualStyleBackColor = True
        '
        'cmbWindDirection
        '
        Me.cmbWindDirection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWindDirection.FormattingEnabled = True
        Me.cmbWindDirection.Items.AddRange(New Object() {"方位角", "16方位（漢字）", "16方位（アルファベット）"})
        Me.cmbWindDirection.Location = New System.Drawing.Point(67, 17)
        Me.cmbWindDirection.Name = "cmbWindDirection"
        Me.cmbWindDirection.Size = New System.Drawing.Size(211, 20)
        Me.cmbWindDirection.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "風向表記"
        '
        'chkAutoAdjustKestrel
        '
        Me.chkAutoAdjustKestrel.AutoSize = True
        Me.chkAutoAdjustKestrel.Location = New System.Drawing.Point(6, 40)
        Me.chkAutoAdjustKestrel.Name = "chkAutoAdjustKestrel"
        Me.chkAutoAdjustKestrel.Size = New System.Drawing.Size(285, 28)
        Me.chkAutoAdjustKestrel.TabIndex = 8
        Me.chkAutoAdjustKestrel.Text = "Kestrelの時計を自動的にPCのシステム時計に合わせる" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（【試験的機能】Kestrelがフリーズする場合があります）"
        Me.chkAutoAdjustKestrel.UseVisualStyleBackColor = True
        '
        'chkAutoAdjustGPS
        '
        Me.chkAutoAdjustGPS.AutoSize = True
        Me.chkAutoAdjustGPS.Location = New System.Drawing.Point(6, 74)
        Me.chkAutoAdjustGPS.Name = "chkAutoAdjustGPS"
        Me.chkAutoAdjustGPS.Size = New System.Drawing.Size(410, 16)
        Me.chkAutoAdjustGPS.TabIndex = 9
        Me.chkAutoAdjustGPS.Text = "PCのシステム時計をGPSの時計情報で合わせる（最大1秒程度の誤差があります）"
        Me.chkAutoAdjustGPS.UseVisualStyleBackColor = True
        Me.chkAutoAdjustGPS.Visible = False
        '
        'chkUsePCClock
        '
        Me.chkUsePCClock.AutoSize = True
        Me.chkUsePCClock.Location = New System.Drawing.Point(6, 18)
        Me.chkUsePCClock.Name = "chkUsePCClock"
        Me.chkUsePCClock.Size = New System.Drawing.Size(426, 16)
        Me.chkUsePCClock.TabIndex = 7
        Me.chkUsePCClock.Text = "リアルタイムデータの記録にPCのシステム時計を使用する（Kestrelの時計情報を無視）"
        Me.chkUsePCClock.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkSSautoboot)
        Me.GroupBox1.Controls.Add(Me.chkSSautoopen)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(467, 75)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "起動関連設定"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbWdPic)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.chkGpsPosition)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cmbWindDirection)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 93)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(467, 93)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "表示関連設定"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkUsePCClock)
        Me.GroupBox3.Controls.Add(Me.chkAutoAdjustKestrel)
        Me.GroupBox3.Controls.Add(Me.chkAutoAdjustGPS)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 192)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(467, 83)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "データ記録関係設定"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkSSautosaveimg)
        Me.GroupBox4.Controls.Add(Me.chkSSautosavejson)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 288)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(467, 66)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "データ記録（拡張）設定"
        '
        'chkGpsPosition
        '
        Me.chkGpsPosition.AutoSize = True
        Me.chkGpsPosition.Location = New System.Drawing.Point(6, 69)
        Me.chkGpsPosition.Name = "chkGpsPosition"
        Me.chkGpsPosition.Size = New System.Drawing.Size(146, 16)
        Me.chkGpsPosition.TabIndex = 6
        Me.chkGpsPosition.Text = "GPS位置情報を表示する"
        Me.chkGpsPosition.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "風向方位図表示"
        '
        'cmbWdPic
        '
        Me.cmbWdPic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWdPic.FormattingEnabled = True
        Me.cmbWdPic.Items.AddRange(New Object() {"表示しない", "真北方位表示", "磁北方位表示"})
        Me.cmbWdPic.Location = New System.Drawing.Point(110, 43)
        Me.cmbWdPic.Name = "cmbWdPic"
        Me.cmbWdPic.Size = New System.Drawing.Size(168, 20)
        Me.cmbWdPic.TabIndex = 5
        '
        'frmSystemSettings
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(494, 428)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSystemSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "システム設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents chkSSautoboot As System.Windows.Forms.CheckBox
    Friend WithEvents chkSSautoopen As System.Windows.Forms.CheckBox
    Friend WithEvents chkSSautosaveimg As System.Windows.Forms.CheckBox
    Friend WithEvents chkSSautosavejson As System.Windows.Forms.CheckBox
    Friend WithEvents cmbWindDirection As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkAutoAdjustKestrel As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoAdjustGPS As System.Windows.Forms.CheckBox
    Friend WithEvents chkUsePCClock As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkGpsPosition As System.Windows.Forms.CheckBox
    Friend WithEvents cmbWdPic As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
