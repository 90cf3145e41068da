<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form共通設定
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
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form共通設定))
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Buttonアクティブ枠色 = New System.Windows.Forms.Button()
        Me.NumericUpDown最低限辺長 = New System.Windows.Forms.NumericUpDown()
        Me.PictureBoxアクティブ枠色 = New System.Windows.Forms.PictureBox()
        Me.Chekboxマウスホイールで画像変更 = New System.Windows.Forms.CheckBox()
        CType(Me.NumericUpDown最低限辺長, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxアクティブ枠色, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Buttonアクティブ枠色
        '
        resources.ApplyResources(Me.Buttonアクティブ枠色, "Buttonアクティブ枠色")
        Me.Buttonアクティブ枠色.Name = "Buttonアクティブ枠色"
        Me.Buttonアクティブ枠色.UseVisualStyleBackColor = True
        '
        'NumericUpDown最低限辺長
        '
        resources.ApplyResources(Me.NumericUpDown最低限辺長, "NumericUpDown最低限辺長")
        Me.NumericUpDown最低限辺長.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "最低限辺長", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDown最低限辺長.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown最低限辺長.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown最低限辺長.Name = "NumericUpDown最低限辺長"
        Me.NumericUpDown最低限辺長.Value = My.MySettings.Default.最低限辺長
        '
        'PictureBoxアクティブ枠色
        '
        resources.ApplyResources(Me.PictureBoxアクティブ枠色, "PictureBoxアクティブ枠色")
        Me.PictureBoxアクティブ枠色.BackColor = My.MySettings.Default.アクティブ枠色
        Me.PictureBoxアクティブ枠色.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "アクティブ枠色", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PictureBoxアクティブ枠色.Name = "PictureBoxアクティブ枠色"
        Me.PictureBoxアクティブ枠色.TabStop = False
        '
        'Chekboxマウスホイールで画像変更
        '
        resources.ApplyResources(Me.Chekboxマウスホイールで画像変更, "Chekboxマウスホイールで画像変更")
        Me.Chekboxマウスホイールで画像変更.Checked = My.MySettings.Default.マウスホイールで画像変更
        Me.Chekboxマウスホイールで画像変更.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chekboxマウスホイールで画像変更.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "マウスホイールで画像変更", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Chekboxマウスホイールで画像変更.Name = "Chekboxマウスホイールで画像変更"
        Me.Chekboxマウスホイールで画像変更.UseVisualStyleBackColor = True
        '
        'Form共通設定
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.Chekboxマウスホイールで画像変更)
        Me.Controls.Add(Me.Buttonアクティブ枠色)
        Me.Controls.Add(Me.NumericUpDown最低限辺長)
        Me.Controls.Add(Me.PictureBoxアクティブ枠色)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form共通設定"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        CType(Me.NumericUpDown最低限辺長, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxアクティブ枠色, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents NumericUpDown最低限辺長 As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBoxアクティブ枠色 As PictureBox
    Friend WithEvents Buttonアクティブ枠色 As Button
    Friend WithEvents Chekboxマウスホイールで画像変更 As CheckBox
End Class
