<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form画像保存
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Labelファイル名 = New System.Windows.Forms.Label()
        Me.TextBoxファイル名 = New System.Windows.Forms.TextBox()
        Me.ComboBox拡張子 = New System.Windows.Forms.ComboBox()
        Me.Labelフォルダ = New System.Windows.Forms.Label()
        Me.ComboBoxフォルダ = New System.Windows.Forms.ComboBox()
        Me.Button親フォルダ = New System.Windows.Forms.Button()
        Me.Label品質 = New System.Windows.Forms.Label()
        Me.TextBox画像品質 = New System.Windows.Forms.TextBox()
        Me.CheckBox上書確認 = New System.Windows.Forms.CheckBox()
        Me.ButtonFile名連番 = New System.Windows.Forms.Button()
        Me.CheckBox縮小 = New System.Windows.Forms.CheckBox()
        Me.RadioButton縮小枠 = New System.Windows.Forms.RadioButton()
        Me.ComboBox縮小枠 = New System.Windows.Forms.ComboBox()
        Me.RadioButton縮小率 = New System.Windows.Forms.RadioButton()
        Me.ComboBox縮小率 = New System.Windows.Forms.ComboBox()
        Me.Button保存 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Labelファイル名
        '
        Me.Labelファイル名.AutoSize = True
        Me.Labelファイル名.Location = New System.Drawing.Point(10, 10)
        Me.Labelファイル名.Name = "Labelファイル名"
        Me.Labelファイル名.Text = "ファイル名"
        '
        'TextBoxファイル名
        '
        Me.TextBoxファイル名.Location = New System.Drawing.Point(80, 6)
        Me.TextBoxファイル名.Name = "TextBoxファイル名"
        Me.TextBoxファイル名.Size = New System.Drawing.Size(200, 23)
        Me.TextBoxファイル名.TabIndex = 0
        '
        'ComboBox拡張子
        '
        Me.ComboBox拡張子.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox拡張子.Items.AddRange(New Object() {".jpg", ".png", ".gif", ".bmp", ".tif"})
        Me.ComboBox拡張子.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "保存拡張子", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox拡張子.Location = New System.Drawing.Point(286, 6)
        Me.ComboBox拡張子.Name = "ComboBox拡張子"
        Me.ComboBox拡張子.Size = New System.Drawing.Size(62, 23)
        Me.ComboBox拡張子.TabIndex = 1
        '
        'Labelフォルダ
        '
        Me.Labelフォルダ.AutoSize = True
        Me.Labelフォルダ.Location = New System.Drawing.Point(10, 39)
        Me.Labelフォルダ.Name = "Labelフォルダ"
        Me.Labelフォルダ.Text = "フォルダ"
        '
        'ComboBoxフォルダ
        '
        Me.ComboBoxフォルダ.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "保存フォルダ", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBoxフォルダ.FormattingEnabled = True
        Me.ComboBoxフォルダ.Location = New System.Drawing.Point(80, 35)
        Me.ComboBoxフォルダ.Name = "ComboBoxフォルダ"
        Me.ComboBoxフォルダ.Size = New System.Drawing.Size(236, 23)
        Me.ComboBoxフォルダ.TabIndex = 2
        Me.ComboBoxフォルダ.Text = My.MySettings.Default.保存フォルダ
        '
        'Button親フォルダ
        '
        Me.Button親フォルダ.Location = New System.Drawing.Point(320, 34)
        Me.Button親フォルダ.Name = "Button親フォルダ"
        Me.Button親フォルダ.Size = New System.Drawing.Size(28, 25)
        Me.Button親フォルダ.TabIndex = 3
        Me.Button親フォルダ.Text = "↑"
        Me.Button親フォルダ.UseVisualStyleBackColor = True
        '
        'Label品質
        '
        Me.Label品質.AutoSize = True
        Me.Label品質.Location = New System.Drawing.Point(10, 68)
        Me.Label品質.Name = "Label品質"
        Me.Label品質.Text = "JPEG品質"
        '
        'TextBox画像品質
        '
        Me.TextBox画像品質.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "画像品質", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox画像品質.Location = New System.Drawing.Point(80, 64)
        Me.TextBox画像品質.Name = "TextBox画像品質"
        Me.TextBox画像品質.Size = New System.Drawing.Size(40, 23)
        Me.TextBox画像品質.TabIndex = 4
        Me.TextBox画像品質.Text = My.MySettings.Default.画像品質
        '
        'CheckBox上書確認
        '
        Me.CheckBox上書確認.AutoSize = True
        Me.CheckBox上書確認.Checked = My.MySettings.Default.上書確認
        Me.CheckBox上書確認.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "上書確認", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox上書確認.Location = New System.Drawing.Point(130, 66)
        Me.CheckBox上書確認.Name = "CheckBox上書確認"
        Me.CheckBox上書確認.TabIndex = 5
        Me.CheckBox上書確認.Text = "上書確認"
        Me.CheckBox上書確認.UseVisualStyleBackColor = True
        '
        'ButtonFile名連番
        '
        Me.ButtonFile名連番.Location = New System.Drawing.Point(232, 63)
        Me.ButtonFile名連番.Name = "ButtonFile名連番"
        Me.ButtonFile名連番.Size = New System.Drawing.Size(116, 25)
        Me.ButtonFile名連番.TabIndex = 6
        Me.ButtonFile名連番.Text = "File名連番..."
        Me.ButtonFile名連番.UseVisualStyleBackColor = True
        '
        'CheckBox縮小
        '
        Me.CheckBox縮小.AutoSize = True
        Me.CheckBox縮小.Checked = My.MySettings.Default.保存縮小指示
        Me.CheckBox縮小.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "保存縮小指示", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox縮小.Location = New System.Drawing.Point(10, 97)
        Me.CheckBox縮小.Name = "CheckBox縮小"
        Me.CheckBox縮小.TabIndex = 7
        Me.CheckBox縮小.Text = "縮小"
        Me.CheckBox縮小.UseVisualStyleBackColor = True
        '
        'RadioButton縮小枠
        '
        Me.RadioButton縮小枠.Location = New System.Drawing.Point(80, 97)
        Me.RadioButton縮小枠.Name = "RadioButton縮小枠"
        Me.RadioButton縮小枠.Size = New System.Drawing.Size(56, 21)
        Me.RadioButton縮小枠.TabIndex = 8
        Me.RadioButton縮小枠.Text = "枠px"
        Me.RadioButton縮小枠.UseVisualStyleBackColor = True
        '
        'ComboBox縮小枠
        '
        Me.ComboBox縮小枠.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "縮小枠", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox縮小枠.FormattingEnabled = True
        Me.ComboBox縮小枠.Location = New System.Drawing.Point(140, 94)
        Me.ComboBox縮小枠.Name = "ComboBox縮小枠"
        Me.ComboBox縮小枠.Size = New System.Drawing.Size(64, 23)
        Me.ComboBox縮小枠.TabIndex = 9
        Me.ComboBox縮小枠.Text = My.MySettings.Default.縮小枠
        '
        'RadioButton縮小率
        '
        Me.RadioButton縮小率.Location = New System.Drawing.Point(224, 97)
        Me.RadioButton縮小率.Name = "RadioButton縮小率"
        Me.RadioButton縮小率.Size = New System.Drawing.Size(44, 21)
        Me.RadioButton縮小率.TabIndex = 10
        Me.RadioButton縮小率.Text = "率"
        Me.RadioButton縮小率.UseVisualStyleBackColor = True
        '
        'ComboBox縮小率
        '
        Me.ComboBox縮小率.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "縮小率", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox縮小率.FormattingEnabled = True
        Me.ComboBox縮小率.Location = New System.Drawing.Point(272, 94)
        Me.ComboBox縮小率.Name = "ComboBox縮小率"
        Me.ComboBox縮小率.Size = New System.Drawing.Size(76, 23)
        Me.ComboBox縮小率.TabIndex = 11
        Me.ComboBox縮小率.Text = My.MySettings.Default.縮小率
        '
        'Button保存
        '
        Me.Button保存.Location = New System.Drawing.Point(268, 126)
        Me.Button保存.Name = "Button保存"
        Me.Button保存.Size = New System.Drawing.Size(80, 28)
        Me.Button保存.TabIndex = 12
        Me.Button保存.Text = "保存"
        Me.Button保存.UseVisualStyleBackColor = True
        '
        'Form画像保存
        '
        Me.AcceptButton = Me.Button保存
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(358, 164)
        Me.Controls.Add(Me.Labelファイル名)
        Me.Controls.Add(Me.TextBoxファイル名)
        Me.Controls.Add(Me.ComboBox拡張子)
        Me.Controls.Add(Me.Labelフォルダ)
        Me.Controls.Add(Me.ComboBoxフォルダ)
        Me.Controls.Add(Me.Button親フォルダ)
        Me.Controls.Add(Me.Label品質)
        Me.Controls.Add(Me.TextBox画像品質)
        Me.Controls.Add(Me.CheckBox上書確認)
        Me.Controls.Add(Me.ButtonFile名連番)
        Me.Controls.Add(Me.CheckBox縮小)
        Me.Controls.Add(Me.RadioButton縮小枠)
        Me.Controls.Add(Me.ComboBox縮小枠)
        Me.Controls.Add(Me.RadioButton縮小率)
        Me.Controls.Add(Me.ComboBox縮小率)
        Me.Controls.Add(Me.Button保存)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form画像保存"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "画像保存"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Labelファイル名 As Label
    Friend WithEvents TextBoxファイル名 As TextBox
    Friend WithEvents ComboBox拡張子 As ComboBox
    Friend WithEvents Labelフォルダ As Label
    Friend WithEvents ComboBoxフォルダ As ComboBox
    Friend WithEvents Button親フォルダ As Button
    Friend WithEvents Label品質 As Label
    Friend WithEvents TextBox画像品質 As TextBox
    Friend WithEvents CheckBox上書確認 As CheckBox
    Friend WithEvents ButtonFile名連番 As Button
    Friend WithEvents CheckBox縮小 As CheckBox
    Friend WithEvents RadioButton縮小枠 As RadioButton
    Friend WithEvents ComboBox縮小枠 As ComboBox
    Friend WithEvents RadioButton縮小率 As RadioButton
    Friend WithEvents ComboBox縮小率 As ComboBox
    Friend WithEvents Button保存 As Button
End Class
