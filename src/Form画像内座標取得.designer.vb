<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form画像内座標取得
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form画像内座標取得))
        Me.ListBox座標履歴 = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button全コピー = New System.Windows.Forms.Button()
        Me.Label件数 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButtonピクセル = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonパーセント = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Buttonクリア = New System.Windows.Forms.Button()
        Me.ComboBox書式 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxポイント区切 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxXY区切 = New System.Windows.Forms.ComboBox()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox座標履歴
        '
        resources.ApplyResources(Me.ListBox座標履歴, "ListBox座標履歴")
        Me.ListBox座標履歴.FormattingEnabled = True
        Me.ListBox座標履歴.Name = "ListBox座標履歴"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.ListBox座標履歴)
        Me.Panel1.Name = "Panel1"
        '
        'Button全コピー
        '
        resources.ApplyResources(Me.Button全コピー, "Button全コピー")
        Me.Button全コピー.Name = "Button全コピー"
        Me.Button全コピー.UseVisualStyleBackColor = True
        '
        'Label件数
        '
        resources.ApplyResources(Me.Label件数, "Label件数")
        Me.Label件数.Name = "Label件数"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Name = "Label1"
        '
        'RadioButtonピクセル
        '
        resources.ApplyResources(Me.RadioButtonピクセル, "RadioButtonピクセル")
        Me.RadioButtonピクセル.ForeColor = System.Drawing.Color.Green
        Me.RadioButtonピクセル.Name = "RadioButtonピクセル"
        Me.RadioButtonピクセル.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.RadioButtonパーセント)
        Me.GroupBox1.Controls.Add(Me.RadioButtonピクセル)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'RadioButtonパーセント
        '
        resources.ApplyResources(Me.RadioButtonパーセント, "RadioButtonパーセント")
        Me.RadioButtonパーセント.Checked = My.MySettings.Default.szパーセント
        Me.RadioButtonパーセント.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "szパーセント", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadioButtonパーセント.ForeColor = System.Drawing.Color.Green
        Me.RadioButtonパーセント.Name = "RadioButtonパーセント"
        Me.RadioButtonパーセント.TabStop = True
        Me.RadioButtonパーセント.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Name = "Label2"
        '
        'Buttonクリア
        '
        resources.ApplyResources(Me.Buttonクリア, "Buttonクリア")
        Me.Buttonクリア.Name = "Buttonクリア"
        Me.Buttonクリア.UseVisualStyleBackColor = True
        '
        'ComboBox書式
        '
        resources.ApplyResources(Me.ComboBox書式, "ComboBox書式")
        Me.ComboBox書式.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "sz書式", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox書式.FormattingEnabled = True
        Me.ComboBox書式.Items.AddRange(New Object() {resources.GetString("ComboBox書式.Items"), resources.GetString("ComboBox書式.Items1"), resources.GetString("ComboBox書式.Items2"), resources.GetString("ComboBox書式.Items3"), resources.GetString("ComboBox書式.Items4"), resources.GetString("ComboBox書式.Items5"), resources.GetString("ComboBox書式.Items6")})
        Me.ComboBox書式.Name = "ComboBox書式"
        Me.ComboBox書式.Text = My.MySettings.Default.sz書式
        '
        'ComboBoxポイント区切
        '
        resources.ApplyResources(Me.ComboBoxポイント区切, "ComboBoxポイント区切")
        Me.ComboBoxポイント区切.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "szP区切", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBoxポイント区切.FormattingEnabled = True
        Me.ComboBoxポイント区切.Items.AddRange(New Object() {resources.GetString("ComboBoxポイント区切.Items"), resources.GetString("ComboBoxポイント区切.Items1"), resources.GetString("ComboBoxポイント区切.Items2"), resources.GetString("ComboBoxポイント区切.Items3"), resources.GetString("ComboBoxポイント区切.Items4")})
        Me.ComboBoxポイント区切.Name = "ComboBoxポイント区切"
        Me.ComboBoxポイント区切.Text = My.MySettings.Default.szP区切
        '
        'ComboBoxXY区切
        '
        resources.ApplyResources(Me.ComboBoxXY区切, "ComboBoxXY区切")
        Me.ComboBoxXY区切.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "sz区切", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBoxXY区切.FormattingEnabled = True
        Me.ComboBoxXY区切.Items.AddRange(New Object() {resources.GetString("ComboBoxXY区切.Items"), resources.GetString("ComboBoxXY区切.Items1"), resources.GetString("ComboBoxXY区切.Items2"), resources.GetString("ComboBoxXY区切.Items3")})
        Me.ComboBoxXY区切.Name = "ComboBoxXY区切"
        Me.ComboBoxXY区切.Text = My.MySettings.Default.sz区切
        '
        'Form画像内座標取得
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.Buttonクリア)
        Me.Controls.Add(Me.ComboBox書式)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxポイント区切)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxXY区切)
        Me.Controls.Add(Me.Label件数)
        Me.Controls.Add(Me.Button全コピー)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form画像内座標取得"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ListBox座標履歴 As ListBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Button全コピー As Button
    Friend WithEvents Label件数 As Label
    Friend WithEvents ComboBoxXY区切 As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents RadioButtonピクセル As RadioButton
    Friend WithEvents RadioButtonパーセント As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ComboBoxポイント区切 As ComboBox
    Friend WithEvents ComboBox書式 As ComboBox
    Friend WithEvents Buttonクリア As Button
End Class
