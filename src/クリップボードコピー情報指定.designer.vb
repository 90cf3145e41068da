<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class クリップボードコピー情報指定
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(クリップボードコピー情報指定))
        Label小数点以下 = New Label()
        Button1 = New Button()
        RadioButton画像copy = New RadioButton()
        GroupBox1 = New GroupBox()
        RadioButton配置情報COPY = New RadioButton()
        Label1 = New Label()
        ComboBox値種別 = New ComboBox()
        ComboBox小数点以下 = New ComboBox()
        ComboBox_クリップ情報指定 = New ComboBox()
        Button選択リスト = New Button()
        GroupBox1.SuspendLayout()
        SuspendLayout()
        ' 
        ' Label小数点以下
        ' 
        resources.ApplyResources(Label小数点以下, "Label小数点以下")
        Label小数点以下.Name = "Label小数点以下"
        ' 
        ' Button1
        ' 
        resources.ApplyResources(Button1, "Button1")
        Button1.Name = "Button1"
        Button1.UseVisualStyleBackColor = True
        ' 
        ' RadioButton画像copy
        ' 
        resources.ApplyResources(RadioButton画像copy, "RadioButton画像copy")
        RadioButton画像copy.FlatAppearance.BorderColor = Color.FromArgb(CByte(128), CByte(128), CByte(255))
        RadioButton画像copy.FlatAppearance.CheckedBackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        RadioButton画像copy.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(255), CByte(192), CByte(255))
        RadioButton画像copy.Name = "RadioButton画像copy"
        RadioButton画像copy.UseVisualStyleBackColor = True
        ' 
        ' GroupBox1
        ' 
        resources.ApplyResources(GroupBox1, "GroupBox1")
        GroupBox1.Controls.Add(RadioButton配置情報COPY)
        GroupBox1.Controls.Add(RadioButton画像copy)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.TabStop = False
        ' 
        ' RadioButton配置情報COPY
        ' 
        resources.ApplyResources(RadioButton配置情報COPY, "RadioButton配置情報COPY")
        RadioButton配置情報COPY.Checked = True
        RadioButton配置情報COPY.FlatAppearance.BorderColor = Color.FromArgb(CByte(128), CByte(128), CByte(255))
        RadioButton配置情報COPY.FlatAppearance.CheckedBackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        RadioButton配置情報COPY.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(255), CByte(192), CByte(255))
        RadioButton配置情報COPY.Name = "RadioButton配置情報COPY"
        RadioButton配置情報COPY.TabStop = True
        RadioButton配置情報COPY.UseVisualStyleBackColor = True
        ' 
        ' Label1
        ' 
        resources.ApplyResources(Label1, "Label1")
        Label1.Name = "Label1"
        ' 
        ' ComboBox値種別
        ' 
        resources.ApplyResources(ComboBox値種別, "ComboBox値種別")
        ComboBox値種別.AutoCompleteCustomSource.AddRange(New String() {resources.GetString("ComboBox値種別.AutoCompleteCustomSource"), resources.GetString("ComboBox値種別.AutoCompleteCustomSource1"), resources.GetString("ComboBox値種別.AutoCompleteCustomSource2"), resources.GetString("ComboBox値種別.AutoCompleteCustomSource3")})
        ComboBox値種別.DataBindings.Add(New Binding("Text", My.MySettings.Default, "cs値種別", True, DataSourceUpdateMode.OnPropertyChanged))
        ComboBox値種別.FormattingEnabled = True
        ComboBox値種別.Items.AddRange(New Object() {resources.GetString("ComboBox値種別.Items"), resources.GetString("ComboBox値種別.Items1"), resources.GetString("ComboBox値種別.Items2")})
        ComboBox値種別.Name = "ComboBox値種別"
        ComboBox値種別.Text = My.MySettings.Default.cs値種別
        ' 
        ' ComboBox小数点以下
        ' 
        resources.ApplyResources(ComboBox小数点以下, "ComboBox小数点以下")
        ComboBox小数点以下.DataBindings.Add(New Binding("Text", My.MySettings.Default, "cs小数点以下", True, DataSourceUpdateMode.OnPropertyChanged))
        ComboBox小数点以下.FormattingEnabled = True
        ComboBox小数点以下.Items.AddRange(New Object() {resources.GetString("ComboBox小数点以下.Items"), resources.GetString("ComboBox小数点以下.Items1"), resources.GetString("ComboBox小数点以下.Items2")})
        ComboBox小数点以下.Name = "ComboBox小数点以下"
        ComboBox小数点以下.Text = My.MySettings.Default.cs小数点以下
        ' 
        ' ComboBox_クリップ情報指定
        ' 
        resources.ApplyResources(ComboBox_クリップ情報指定, "ComboBox_クリップ情報指定")
        ComboBox_クリップ情報指定.DataBindings.Add(New Binding("Text", My.MySettings.Default, "csクリップ情報指定", True, DataSourceUpdateMode.OnPropertyChanged))
        ComboBox_クリップ情報指定.FormattingEnabled = True
        ComboBox_クリップ情報指定.Items.AddRange(New Object() {resources.GetString("ComboBox_クリップ情報指定.Items"), resources.GetString("ComboBox_クリップ情報指定.Items1"), resources.GetString("ComboBox_クリップ情報指定.Items2")})
        ComboBox_クリップ情報指定.Name = "ComboBox_クリップ情報指定"
        ComboBox_クリップ情報指定.Text = My.MySettings.Default.csクリップ情報指定
        ' 
        ' Button選択リスト
        ' 
        resources.ApplyResources(Button選択リスト, "Button選択リスト")
        Button選択リスト.Name = "Button選択リスト"
        Button選択リスト.UseVisualStyleBackColor = True
        ' 
        ' クリップボードコピー情報指定
        ' 
        resources.ApplyResources(Me, "$this")
        AutoScaleMode = AutoScaleMode.Dpi
        ControlBox = False
        Controls.Add(Button選択リスト)
        Controls.Add(Label1)
        Controls.Add(ComboBox値種別)
        Controls.Add(GroupBox1)
        Controls.Add(Button1)
        Controls.Add(Label小数点以下)
        Controls.Add(ComboBox小数点以下)
        Controls.Add(ComboBox_クリップ情報指定)
        MaximizeBox = False
        MinimizeBox = False
        Name = "クリップボードコピー情報指定"
        ShowIcon = False
        ShowInTaskbar = False
        SizeGripStyle = SizeGripStyle.Hide
        TopMost = True
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents ComboBox_クリップ情報指定 As ComboBox
    Friend WithEvents ComboBox小数点以下 As ComboBox
    Friend WithEvents Label小数点以下 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents RadioButton画像copy As RadioButton
    Friend WithEvents RadioButton配置情報COPY As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBox値種別 As ComboBox
    Friend WithEvents Button選択リスト As Button
End Class
