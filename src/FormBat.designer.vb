<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBat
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBat))
        Me.TextBox実行定義 = New System.Windows.Forms.TextBox
        Me.Button実行 = New System.Windows.Forms.Button
        Me.TextBox実行定義名 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button保存 = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SuspendLayout()
        '
        'TextBox実行定義
        '
        Me.TextBox実行定義.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox実行定義.Location = New System.Drawing.Point(0, 68)
        Me.TextBox実行定義.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBox実行定義.Multiline = True
        Me.TextBox実行定義.Name = "TextBox実行定義"
        Me.TextBox実行定義.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox実行定義.Size = New System.Drawing.Size(1264, 376)
        Me.TextBox実行定義.TabIndex = 0
        '
        'Button実行
        '
        Me.Button実行.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button実行.Location = New System.Drawing.Point(1088, 452)
        Me.Button実行.Name = "Button実行"
        Me.Button実行.Size = New System.Drawing.Size(160, 56)
        Me.Button実行.TabIndex = 1
        Me.Button実行.Text = "実行"
        Me.Button実行.UseVisualStyleBackColor = True
        '
        'TextBox実行定義名
        '
        Me.TextBox実行定義名.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox実行定義名.Location = New System.Drawing.Point(160, 12)
        Me.TextBox実行定義名.Name = "TextBox実行定義名"
        Me.TextBox実行定義名.Size = New System.Drawing.Size(1088, 43)
        Me.TextBox実行定義名.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 36)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "実行定義名:"
        '
        'Button保存
        '
        Me.Button保存.Location = New System.Drawing.Point(8, 452)
        Me.Button保存.Name = "Button保存"
        Me.Button保存.Size = New System.Drawing.Size(72, 56)
        Me.Button保存.TabIndex = 4
        Me.Button保存.Text = "保存"
        Me.Button保存.UseVisualStyleBackColor = True
        '
        'FormBat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(15.0!, 36.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1265, 514)
        Me.Controls.Add(Me.Button保存)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox実行定義名)
        Me.Controls.Add(Me.Button実行)
        Me.Controls.Add(Me.TextBox実行定義)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "FormBat"
        Me.Text = "実行文"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox実行定義 As System.Windows.Forms.TextBox
    Friend WithEvents Button実行 As System.Windows.Forms.Button
    Friend WithEvents TextBox実行定義名 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button保存 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
