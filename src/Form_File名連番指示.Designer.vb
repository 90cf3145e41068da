<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_File名連番指示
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_File名連番指示))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button0 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button書式 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.combo書式 = New System.Windows.Forms.ComboBox()
        Me.接尾文字 = New System.Windows.Forms.TextBox()
        Me.接頭文字 = New System.Windows.Forms.TextBox()
        Me.番号 = New System.Windows.Forms.NumericUpDown()
        CType(Me.番号, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Name = "Label1"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Green
        Me.Label4.Name = "Label4"
        '
        'Button0
        '
        resources.ApplyResources(Me.Button0, "Button0")
        Me.Button0.Name = "Button0"
        Me.Button0.UseVisualStyleBackColor = True
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Button書式
        '
        resources.ApplyResources(Me.Button書式, "Button書式")
        Me.Button書式.BackColor = System.Drawing.Color.MintCream
        Me.Button書式.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button書式.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button書式.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button書式.ForeColor = System.Drawing.Color.Green
        Me.Button書式.Name = "Button書式"
        Me.Button書式.UseVisualStyleBackColor = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Name = "Label2"
        '
        'combo書式
        '
        resources.ApplyResources(Me.combo書式, "combo書式")
        Me.combo書式.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "fh書式", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.combo書式.Name = "combo書式"
        Me.combo書式.Text = My.MySettings.Default.fh書式
        '
        '接尾文字
        '
        resources.ApplyResources(Me.接尾文字, "接尾文字")
        Me.接尾文字.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "fh接尾", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.接尾文字.Name = "接尾文字"
        Me.接尾文字.Text = My.MySettings.Default.fh接尾
        '
        '接頭文字
        '
        resources.ApplyResources(Me.接頭文字, "接頭文字")
        Me.接頭文字.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "fh接頭", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.接頭文字.Name = "接頭文字"
        Me.接頭文字.Text = My.MySettings.Default.fh接頭
        '
        '番号
        '
        resources.ApplyResources(Me.番号, "番号")
        Me.番号.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "fh番号", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.番号.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.番号.Name = "番号"
        Me.番号.Value = My.MySettings.Default.fh番号
        '
        'Form_File名連番指示
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Azure
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button0)
        Me.Controls.Add(Me.combo書式)
        Me.Controls.Add(Me.Button書式)
        Me.Controls.Add(Me.接尾文字)
        Me.Controls.Add(Me.接頭文字)
        Me.Controls.Add(Me.番号)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_File名連番指示"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.番号, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents 番号 As NumericUpDown
    Friend WithEvents combo書式 As ComboBox
    Friend WithEvents 接頭文字 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents 接尾文字 As TextBox
    Friend WithEvents Button0 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Button書式 As Button
    Friend WithEvents Label2 As Label
End Class
