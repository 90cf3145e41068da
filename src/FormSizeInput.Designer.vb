<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSizeInput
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSizeInput))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label横比率 = New System.Windows.Forms.Label()
        Me.Label縦比率 = New System.Windows.Forms.Label()
        Me.CheckBox横縦率固定 = New System.Windows.Forms.CheckBox()
        Me.ComboBox横縦率表記 = New System.Windows.Forms.ComboBox()
        Me.n_height = New System.Windows.Forms.NumericUpDown()
        Me.n_width = New System.Windows.Forms.NumericUpDown()
        Me.Label_width = New System.Windows.Forms.Label()
        Me.Label_height = New System.Windows.Forms.Label()
        Me.Label縦_横率 = New System.Windows.Forms.Label()
        Me.Label_横_縦率 = New System.Windows.Forms.Label()
        Me.Button比率登録 = New System.Windows.Forms.Button()
        Me.TextBox_X = New System.Windows.Forms.TextBox()
        Me.TextBox_Y = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.n_height, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n_width, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Name = "Label2"
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'Label横比率
        '
        resources.ApplyResources(Me.Label横比率, "Label横比率")
        Me.Label横比率.ForeColor = System.Drawing.Color.Blue
        Me.Label横比率.Name = "Label横比率"
        '
        'Label縦比率
        '
        resources.ApplyResources(Me.Label縦比率, "Label縦比率")
        Me.Label縦比率.ForeColor = System.Drawing.Color.Blue
        Me.Label縦比率.Name = "Label縦比率"
        '
        'CheckBox横縦率固定
        '
        resources.ApplyResources(Me.CheckBox横縦率固定, "CheckBox横縦率固定")
        Me.CheckBox横縦率固定.Name = "CheckBox横縦率固定"
        Me.CheckBox横縦率固定.UseVisualStyleBackColor = True
        '
        'ComboBox横縦率表記
        '
        resources.ApplyResources(Me.ComboBox横縦率表記, "ComboBox横縦率表記")
        Me.ComboBox横縦率表記.FormattingEnabled = True
        Me.ComboBox横縦率表記.Name = "ComboBox横縦率表記"
        '
        'n_height
        '
        resources.ApplyResources(Me.n_height, "n_height")
        Me.n_height.InterceptArrowKeys = False
        Me.n_height.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.n_height.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.n_height.Name = "n_height"
        Me.n_height.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'n_width
        '
        resources.ApplyResources(Me.n_width, "n_width")
        Me.n_width.InterceptArrowKeys = False
        Me.n_width.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.n_width.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.n_width.Name = "n_width"
        Me.n_width.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'Label_width
        '
        resources.ApplyResources(Me.Label_width, "Label_width")
        Me.Label_width.ForeColor = System.Drawing.Color.Blue
        Me.Label_width.Name = "Label_width"
        '
        'Label_height
        '
        resources.ApplyResources(Me.Label_height, "Label_height")
        Me.Label_height.ForeColor = System.Drawing.Color.Blue
        Me.Label_height.Name = "Label_height"
        '
        'Label縦_横率
        '
        resources.ApplyResources(Me.Label縦_横率, "Label縦_横率")
        Me.Label縦_横率.Name = "Label縦_横率"
        '
        'Label_横_縦率
        '
        resources.ApplyResources(Me.Label_横_縦率, "Label_横_縦率")
        Me.Label_横_縦率.Name = "Label_横_縦率"
        '
        'Button比率登録
        '
        resources.ApplyResources(Me.Button比率登録, "Button比率登録")
        Me.Button比率登録.Name = "Button比率登録"
        Me.Button比率登録.UseVisualStyleBackColor = True
        '
        'TextBox_X
        '
        resources.ApplyResources(Me.TextBox_X, "TextBox_X")
        Me.TextBox_X.Name = "TextBox_X"
        '
        'TextBox_Y
        '
        resources.ApplyResources(Me.TextBox_Y, "TextBox_Y")
        Me.TextBox_Y.Name = "TextBox_Y"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'FormSizeInput
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox_Y)
        Me.Controls.Add(Me.TextBox_X)
        Me.Controls.Add(Me.Button比率登録)
        Me.Controls.Add(Me.Label_横_縦率)
        Me.Controls.Add(Me.Label縦_横率)
        Me.Controls.Add(Me.Label_height)
        Me.Controls.Add(Me.Label_width)
        Me.Controls.Add(Me.CheckBox横縦率固定)
        Me.Controls.Add(Me.Label縦比率)
        Me.Controls.Add(Me.Label横比率)
        Me.Controls.Add(Me.n_height)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.n_width)
        Me.Controls.Add(Me.ComboBox横縦率表記)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSizeInput"
        CType(Me.n_height, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n_width, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents n_width As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents n_height As NumericUpDown
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Label横比率 As Label
    Friend WithEvents Label縦比率 As Label
    Friend WithEvents CheckBox横縦率固定 As CheckBox
    Friend WithEvents ComboBox横縦率表記 As ComboBox
    Friend WithEvents Label_width As Label
    Friend WithEvents Label_height As Label
    Friend WithEvents Label縦_横率 As Label
    Friend WithEvents Label_横_縦率 As Label
    Friend WithEvents Button比率登録 As Button
    Friend WithEvents TextBox_X As TextBox
    Friend WithEvents TextBox_Y As TextBox
    Friend WithEvents Label4 As Label
End Class
