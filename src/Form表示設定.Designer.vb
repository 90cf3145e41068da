<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form表示設定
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form表示設定))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Label分 = New System.Windows.Forms.Label()
        Me.Label秒 = New System.Windows.Forms.Label()
        Me.NumericUpDown秒 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown分 = New System.Windows.Forms.NumericUpDown()
        Me.Label拡大指示1 = New System.Windows.Forms.Label()
        Me.ComboBox拡大対象率 = New System.Windows.Forms.ComboBox()
        Me.Label拡大指示2 = New System.Windows.Forms.Label()
        Me.Label拡大指示3 = New System.Windows.Forms.Label()
        Me.Label拡大指示4 = New System.Windows.Forms.Label()
        Me.ComboBox拡大限度 = New System.Windows.Forms.ComboBox()
        Me.Label拡大指示5 = New System.Windows.Forms.Label()
        Me.CheckBox拡大指示 = New System.Windows.Forms.CheckBox()
        Me.Buttonショートカット作成 = New System.Windows.Forms.Button()
        Me.CheckBoxスライドショー = New System.Windows.Forms.CheckBox()
        Me.CheckBoxタスクバー = New System.Windows.Forms.CheckBox()
        Me.PictureBox_Help = New System.Windows.Forms.PictureBox()
        Me.ComboBoxショートカットを作成する場所 = New System.Windows.Forms.ComboBox()
        Me.LinkLabelを開く = New System.Windows.Forms.LinkLabel()
        Me.CheckBoxサブフォルダも巡回する = New System.Windows.Forms.CheckBox()
        Me.CheckBox縮小指示 = New System.Windows.Forms.CheckBox()
        Me.Label縮小指示3 = New System.Windows.Forms.Label()
        Me.Label縮小指示2 = New System.Windows.Forms.Label()
        Me.ComboBox縮小対象横幅 = New System.Windows.Forms.ComboBox()
        Me.Label縮小指示1 = New System.Windows.Forms.Label()
        Me.Label縮小指示6 = New System.Windows.Forms.Label()
        Me.Label縮小指示5 = New System.Windows.Forms.Label()
        Me.ComboBox縮小対象縦幅 = New System.Windows.Forms.ComboBox()
        Me.Label縮小指示4 = New System.Windows.Forms.Label()
        Me.Button共通設定 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button枠色 = New System.Windows.Forms.Button()
        Me.Button初期画像表示 = New System.Windows.Forms.Button()
        Me.CheckBoxランダム順 = New System.Windows.Forms.CheckBox()
        Me.CheckBox背面化 = New System.Windows.Forms.CheckBox()
        Me.PictureBox枠色 = New System.Windows.Forms.PictureBox()
        Me.NumericUpDown枠幅 = New System.Windows.Forms.NumericUpDown()
        CType(Me.NumericUpDown秒, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown分, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Help, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox枠色, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown枠幅, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Label分
        '
        resources.ApplyResources(Me.Label分, "Label分")
        Me.Label分.Name = "Label分"
        '
        'Label秒
        '
        resources.ApplyResources(Me.Label秒, "Label秒")
        Me.Label秒.Name = "Label秒"
        '
        'NumericUpDown秒
        '
        resources.ApplyResources(Me.NumericUpDown秒, "NumericUpDown秒")
        Me.NumericUpDown秒.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown秒.Name = "NumericUpDown秒"
        '
        'NumericUpDown分
        '
        resources.ApplyResources(Me.NumericUpDown分, "NumericUpDown分")
        Me.NumericUpDown分.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.NumericUpDown分.Name = "NumericUpDown分"
        '
        'Label拡大指示1
        '
        resources.ApplyResources(Me.Label拡大指示1, "Label拡大指示1")
        Me.Label拡大指示1.ForeColor = System.Drawing.Color.Green
        Me.Label拡大指示1.Name = "Label拡大指示1"
        '
        'ComboBox拡大対象率
        '
        resources.ApplyResources(Me.ComboBox拡大対象率, "ComboBox拡大対象率")
        Me.ComboBox拡大対象率.FormattingEnabled = True
        Me.ComboBox拡大対象率.Items.AddRange(New Object() {resources.GetString("ComboBox拡大対象率.Items"), resources.GetString("ComboBox拡大対象率.Items1"), resources.GetString("ComboBox拡大対象率.Items2"), resources.GetString("ComboBox拡大対象率.Items3"), resources.GetString("ComboBox拡大対象率.Items4"), resources.GetString("ComboBox拡大対象率.Items5"), resources.GetString("ComboBox拡大対象率.Items6"), resources.GetString("ComboBox拡大対象率.Items7")})
        Me.ComboBox拡大対象率.Name = "ComboBox拡大対象率"
        '
        'Label拡大指示2
        '
        resources.ApplyResources(Me.Label拡大指示2, "Label拡大指示2")
        Me.Label拡大指示2.Name = "Label拡大指示2"
        '
        'Label拡大指示3
        '
        resources.ApplyResources(Me.Label拡大指示3, "Label拡大指示3")
        Me.Label拡大指示3.ForeColor = System.Drawing.Color.Green
        Me.Label拡大指示3.Name = "Label拡大指示3"
        '
        'Label拡大指示4
        '
        resources.ApplyResources(Me.Label拡大指示4, "Label拡大指示4")
        Me.Label拡大指示4.ForeColor = System.Drawing.Color.Green
        Me.Label拡大指示4.Name = "Label拡大指示4"
        '
        'ComboBox拡大限度
        '
        resources.ApplyResources(Me.ComboBox拡大限度, "ComboBox拡大限度")
        Me.ComboBox拡大限度.FormattingEnabled = True
        Me.ComboBox拡大限度.Items.AddRange(New Object() {resources.GetString("ComboBox拡大限度.Items"), resources.GetString("ComboBox拡大限度.Items1"), resources.GetString("ComboBox拡大限度.Items2"), resources.GetString("ComboBox拡大限度.Items3"), resources.GetString("ComboBox拡大限度.Items4")})
        Me.ComboBox拡大限度.Name = "ComboBox拡大限度"
        '
        'Label拡大指示5
        '
        resources.ApplyResources(Me.Label拡大指示5, "Label拡大指示5")
        Me.Label拡大指示5.ForeColor = System.Drawing.Color.Green
        Me.Label拡大指示5.Name = "Label拡大指示5"
        '
        'CheckBox拡大指示
        '
        resources.ApplyResources(Me.CheckBox拡大指示, "CheckBox拡大指示")
        Me.CheckBox拡大指示.Checked = True
        Me.CheckBox拡大指示.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox拡大指示.Name = "CheckBox拡大指示"
        Me.CheckBox拡大指示.UseVisualStyleBackColor = True
        '
        'Buttonショートカット作成
        '
        resources.ApplyResources(Me.Buttonショートカット作成, "Buttonショートカット作成")
        Me.Buttonショートカット作成.Name = "Buttonショートカット作成"
        Me.Buttonショートカット作成.UseVisualStyleBackColor = True
        '
        'CheckBoxスライドショー
        '
        resources.ApplyResources(Me.CheckBoxスライドショー, "CheckBoxスライドショー")
        Me.CheckBoxスライドショー.Checked = True
        Me.CheckBoxスライドショー.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxスライドショー.Name = "CheckBoxスライドショー"
        Me.CheckBoxスライドショー.UseVisualStyleBackColor = True
        '
        'CheckBoxタスクバー
        '
        resources.ApplyResources(Me.CheckBoxタスクバー, "CheckBoxタスクバー")
        Me.CheckBoxタスクバー.Checked = True
        Me.CheckBoxタスクバー.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxタスクバー.Name = "CheckBoxタスクバー"
        Me.CheckBoxタスクバー.UseVisualStyleBackColor = True
        '
        'PictureBox_Help
        '
        resources.ApplyResources(Me.PictureBox_Help, "PictureBox_Help")
        Me.PictureBox_Help.Cursor = System.Windows.Forms.Cursors.Help
        Me.PictureBox_Help.Image = My.Resources.Resources.help_48x48
        Me.PictureBox_Help.Name = "PictureBox_Help"
        Me.PictureBox_Help.TabStop = False
        '
        'ComboBoxショートカットを作成する場所
        '
        resources.ApplyResources(Me.ComboBoxショートカットを作成する場所, "ComboBoxショートカットを作成する場所")
        Me.ComboBoxショートカットを作成する場所.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxショートカットを作成する場所.FormattingEnabled = True
        Me.ComboBoxショートカットを作成する場所.Name = "ComboBoxショートカットを作成する場所"
        '
        'LinkLabelを開く
        '
        resources.ApplyResources(Me.LinkLabelを開く, "LinkLabelを開く")
        Me.LinkLabelを開く.Name = "LinkLabelを開く"
        Me.LinkLabelを開く.TabStop = True
        '
        'CheckBoxサブフォルダも巡回する
        '
        resources.ApplyResources(Me.CheckBoxサブフォルダも巡回する, "CheckBoxサブフォルダも巡回する")
        Me.CheckBoxサブフォルダも巡回する.Checked = True
        Me.CheckBoxサブフォルダも巡回する.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxサブフォルダも巡回する.Name = "CheckBoxサブフォルダも巡回する"
        Me.CheckBoxサブフォルダも巡回する.UseVisualStyleBackColor = True
        '
        'CheckBox縮小指示
        '
        resources.ApplyResources(Me.CheckBox縮小指示, "CheckBox縮小指示")
        Me.CheckBox縮小指示.Checked = True
        Me.CheckBox縮小指示.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox縮小指示.Name = "CheckBox縮小指示"
        Me.CheckBox縮小指示.UseVisualStyleBackColor = True
        '
        'Label縮小指示3
        '
        resources.ApplyResources(Me.Label縮小指示3, "Label縮小指示3")
        Me.Label縮小指示3.ForeColor = System.Drawing.Color.Green
        Me.Label縮小指示3.Name = "Label縮小指示3"
        '
        'Label縮小指示2
        '
        resources.ApplyResources(Me.Label縮小指示2, "Label縮小指示2")
        Me.Label縮小指示2.Name = "Label縮小指示2"
        '
        'ComboBox縮小対象横幅
        '
        resources.ApplyResources(Me.ComboBox縮小対象横幅, "ComboBox縮小対象横幅")
        Me.ComboBox縮小対象横幅.FormattingEnabled = True
        Me.ComboBox縮小対象横幅.Items.AddRange(New Object() {resources.GetString("ComboBox縮小対象横幅.Items"), resources.GetString("ComboBox縮小対象横幅.Items1"), resources.GetString("ComboBox縮小対象横幅.Items2"), resources.GetString("ComboBox縮小対象横幅.Items3"), resources.GetString("ComboBox縮小対象横幅.Items4"), resources.GetString("ComboBox縮小対象横幅.Items5"), resources.GetString("ComboBox縮小対象横幅.Items6"), resources.GetString("ComboBox縮小対象横幅.Items7")})
        Me.ComboBox縮小対象横幅.Name = "ComboBox縮小対象横幅"
        '
        'Label縮小指示1
        '
        resources.ApplyResources(Me.Label縮小指示1, "Label縮小指示1")
        Me.Label縮小指示1.ForeColor = System.Drawing.Color.Green
        Me.Label縮小指示1.Name = "Label縮小指示1"
        '
        'Label縮小指示6
        '
        resources.ApplyResources(Me.Label縮小指示6, "Label縮小指示6")
        Me.Label縮小指示6.ForeColor = System.Drawing.Color.Green
        Me.Label縮小指示6.Name = "Label縮小指示6"
        '
        'Label縮小指示5
        '
        resources.ApplyResources(Me.Label縮小指示5, "Label縮小指示5")
        Me.Label縮小指示5.Name = "Label縮小指示5"
        '
        'ComboBox縮小対象縦幅
        '
        resources.ApplyResources(Me.ComboBox縮小対象縦幅, "ComboBox縮小対象縦幅")
        Me.ComboBox縮小対象縦幅.FormattingEnabled = True
        Me.ComboBox縮小対象縦幅.Items.AddRange(New Object() {resources.GetString("ComboBox縮小対象縦幅.Items"), resources.GetString("ComboBox縮小対象縦幅.Items1"), resources.GetString("ComboBox縮小対象縦幅.Items2"), resources.GetString("ComboBox縮小対象縦幅.Items3"), resources.GetString("ComboBox縮小対象縦幅.Items4"), resources.GetString("ComboBox縮小対象縦幅.Items5"), resources.GetString("ComboBox縮小対象縦幅.Items6"), resources.GetString("ComboBox縮小対象縦幅.Items7")})
        Me.ComboBox縮小対象縦幅.Name = "ComboBox縮小対象縦幅"
        '
        'Label縮小指示4
        '
        resources.ApplyResources(Me.Label縮小指示4, "Label縮小指示4")
        Me.Label縮小指示4.ForeColor = System.Drawing.Color.Green
        Me.Label縮小指示4.Name = "Label縮小指示4"
        '
        'Button共通設定
        '
        resources.ApplyResources(Me.Button共通設定, "Button共通設定")
        Me.Button共通設定.Name = "Button共通設定"
        Me.Button共通設定.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Name = "Label1"
        '
        'Button枠色
        '
        resources.ApplyResources(Me.Button枠色, "Button枠色")
        Me.Button枠色.Name = "Button枠色"
        Me.Button枠色.UseVisualStyleBackColor = True
        '
        'Button初期画像表示
        '
        resources.ApplyResources(Me.Button初期画像表示, "Button初期画像表示")
        Me.Button初期画像表示.Name = "Button初期画像表示"
        Me.Button初期画像表示.UseVisualStyleBackColor = True
        '
        'CheckBoxランダム順
        '
        resources.ApplyResources(Me.CheckBoxランダム順, "CheckBoxランダム順")
        Me.CheckBoxランダム順.Name = "CheckBoxランダム順"
        Me.CheckBoxランダム順.UseVisualStyleBackColor = True
        '
        'CheckBox背面化
        '
        resources.ApplyResources(Me.CheckBox背面化, "CheckBox背面化")
        Me.CheckBox背面化.Checked = True
        Me.CheckBox背面化.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox背面化.Name = "CheckBox背面化"
        Me.CheckBox背面化.UseVisualStyleBackColor = True
        '
        'PictureBox枠色
        '
        resources.ApplyResources(Me.PictureBox枠色, "PictureBox枠色")
        Me.PictureBox枠色.BackColor = My.MySettings.Default.枠色
        Me.PictureBox枠色.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "枠色", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PictureBox枠色.Name = "PictureBox枠色"
        Me.PictureBox枠色.TabStop = False
        '
        'NumericUpDown枠幅
        '
        resources.ApplyResources(Me.NumericUpDown枠幅, "NumericUpDown枠幅")
        Me.NumericUpDown枠幅.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "枠幅", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDown枠幅.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown枠幅.Name = "NumericUpDown枠幅"
        Me.NumericUpDown枠幅.Value = My.MySettings.Default.枠幅
        '
        'Form表示設定
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.Controls.Add(Me.CheckBox背面化)
        Me.Controls.Add(Me.CheckBoxランダム順)
        Me.Controls.Add(Me.Button初期画像表示)
        Me.Controls.Add(Me.Button枠色)
        Me.Controls.Add(Me.PictureBox枠色)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NumericUpDown枠幅)
        Me.Controls.Add(Me.Button共通設定)
        Me.Controls.Add(Me.Label縮小指示6)
        Me.Controls.Add(Me.Label縮小指示5)
        Me.Controls.Add(Me.ComboBox縮小対象縦幅)
        Me.Controls.Add(Me.Label縮小指示4)
        Me.Controls.Add(Me.Label縮小指示3)
        Me.Controls.Add(Me.Label縮小指示2)
        Me.Controls.Add(Me.ComboBox縮小対象横幅)
        Me.Controls.Add(Me.Label縮小指示1)
        Me.Controls.Add(Me.CheckBox縮小指示)
        Me.Controls.Add(Me.CheckBoxサブフォルダも巡回する)
        Me.Controls.Add(Me.LinkLabelを開く)
        Me.Controls.Add(Me.ComboBoxショートカットを作成する場所)
        Me.Controls.Add(Me.CheckBoxタスクバー)
        Me.Controls.Add(Me.PictureBox_Help)
        Me.Controls.Add(Me.CheckBoxスライドショー)
        Me.Controls.Add(Me.Buttonショートカット作成)
        Me.Controls.Add(Me.Label拡大指示5)
        Me.Controls.Add(Me.ComboBox拡大限度)
        Me.Controls.Add(Me.Label拡大指示4)
        Me.Controls.Add(Me.Label拡大指示3)
        Me.Controls.Add(Me.Label拡大指示2)
        Me.Controls.Add(Me.ComboBox拡大対象率)
        Me.Controls.Add(Me.Label拡大指示1)
        Me.Controls.Add(Me.CheckBox拡大指示)
        Me.Controls.Add(Me.Label分)
        Me.Controls.Add(Me.Label秒)
        Me.Controls.Add(Me.NumericUpDown秒)
        Me.Controls.Add(Me.NumericUpDown分)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form表示設定"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        CType(Me.NumericUpDown秒, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown分, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Help, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox枠色, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown枠幅, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Label分 As System.Windows.Forms.Label
    Friend WithEvents Label秒 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown秒 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown分 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox拡大指示 As System.Windows.Forms.CheckBox
    Friend WithEvents Label拡大指示1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox拡大対象率 As System.Windows.Forms.ComboBox
    Friend WithEvents Label拡大指示2 As System.Windows.Forms.Label
    Friend WithEvents Label拡大指示3 As System.Windows.Forms.Label
    Friend WithEvents Label拡大指示4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox拡大限度 As System.Windows.Forms.ComboBox
    Friend WithEvents Label拡大指示5 As System.Windows.Forms.Label
    Friend WithEvents Buttonショートカット作成 As System.Windows.Forms.Button
    Friend WithEvents CheckBoxスライドショー As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxタスクバー As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox_Help As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBoxショートカットを作成する場所 As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabelを開く As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBoxサブフォルダも巡回する As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox縮小指示 As System.Windows.Forms.CheckBox
    Friend WithEvents Label縮小指示3 As System.Windows.Forms.Label
    Friend WithEvents Label縮小指示2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox縮小対象横幅 As System.Windows.Forms.ComboBox
    Friend WithEvents Label縮小指示1 As System.Windows.Forms.Label
    Friend WithEvents Label縮小指示6 As System.Windows.Forms.Label
    Friend WithEvents Label縮小指示5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox縮小対象縦幅 As System.Windows.Forms.ComboBox
    Friend WithEvents Label縮小指示4 As System.Windows.Forms.Label
    Friend WithEvents Button共通設定 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown枠幅 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button枠色 As System.Windows.Forms.Button
    Friend WithEvents PictureBox枠色 As System.Windows.Forms.PictureBox
    Friend WithEvents Button初期画像表示 As System.Windows.Forms.Button
    Friend WithEvents CheckBoxランダム順 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox背面化 As System.Windows.Forms.CheckBox
End Class
