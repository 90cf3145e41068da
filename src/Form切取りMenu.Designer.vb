<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form切取りMenu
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
        Me.保存 = New System.Windows.Forms.Button()
        Me.周辺除去 = New System.Windows.Forms.Button()
        Me.正方形 = New System.Windows.Forms.Button()
        Me.コピー = New System.Windows.Forms.Button()
        Me.Clip設定 = New System.Windows.Forms.Button()
        Me.説明 = New System.Windows.Forms.Button()
        Me.終了 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        '保存
        '
        Me.保存.Location = New System.Drawing.Point(4, 4)
        Me.保存.Name = "保存"
        Me.保存.Size = New System.Drawing.Size(110, 26)
        Me.保存.TabIndex = 0
        Me.保存.Text = "保存 S"
        Me.保存.UseVisualStyleBackColor = True
        '
        '周辺除去
        '
        Me.周辺除去.Location = New System.Drawing.Point(4, 32)
        Me.周辺除去.Name = "周辺除去"
        Me.周辺除去.Size = New System.Drawing.Size(110, 26)
        Me.周辺除去.TabIndex = 1
        Me.周辺除去.Text = "周辺除去 E"
        Me.周辺除去.UseVisualStyleBackColor = True
        '
        '正方形
        '
        Me.正方形.Location = New System.Drawing.Point(4, 60)
        Me.正方形.Name = "正方形"
        Me.正方形.Size = New System.Drawing.Size(110, 26)
        Me.正方形.TabIndex = 2
        Me.正方形.Text = "正方形 D"
        Me.正方形.UseVisualStyleBackColor = True
        '
        'コピー
        '
        Me.コピー.Location = New System.Drawing.Point(4, 88)
        Me.コピー.Name = "コピー"
        Me.コピー.Size = New System.Drawing.Size(110, 26)
        Me.コピー.TabIndex = 3
        Me.コピー.Text = "コピー C"
        Me.コピー.UseVisualStyleBackColor = True
        '
        'Clip設定
        '
        Me.Clip設定.Location = New System.Drawing.Point(4, 116)
        Me.Clip設定.Name = "Clip設定"
        Me.Clip設定.Size = New System.Drawing.Size(110, 26)
        Me.Clip設定.TabIndex = 4
        Me.Clip設定.Text = "Clip設定 T"
        Me.Clip設定.UseVisualStyleBackColor = True
        '
        '説明
        '
        Me.説明.Location = New System.Drawing.Point(4, 144)
        Me.説明.Name = "説明"
        Me.説明.Size = New System.Drawing.Size(110, 26)
        Me.説明.TabIndex = 5
        Me.説明.Text = "説明 Q"
        Me.説明.UseVisualStyleBackColor = True
        '
        '終了
        '
        Me.終了.Location = New System.Drawing.Point(4, 172)
        Me.終了.Name = "終了"
        Me.終了.Size = New System.Drawing.Size(110, 26)
        Me.終了.TabIndex = 6
        Me.終了.Text = "終了 W"
        Me.終了.UseVisualStyleBackColor = True
        '
        'Form切取りMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(118, 202)
        Me.Controls.Add(Me.保存)
        Me.Controls.Add(Me.周辺除去)
        Me.Controls.Add(Me.正方形)
        Me.Controls.Add(Me.コピー)
        Me.Controls.Add(Me.Clip設定)
        Me.Controls.Add(Me.説明)
        Me.Controls.Add(Me.終了)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form切取りMenu"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "切取り"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents 保存 As Button
    Friend WithEvents 周辺除去 As Button
    Friend WithEvents 正方形 As Button
    Friend WithEvents コピー As Button
    Friend WithEvents Clip設定 As Button
    Friend WithEvents 説明 As Button
    Friend WithEvents 終了 As Button
End Class
