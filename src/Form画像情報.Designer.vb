<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form画像情報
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form画像情報))
        Label1 = New Label()
        TextBox横pixel = New TextBox()
        TextBox縦pixel = New TextBox()
        Label縦ピクセル = New Label()
        TextBoxFileSize = New TextBox()
        LabelFileSize = New Label()
        TextBoxFileName = New TextBox()
        LabelFileName = New Label()
        Label経度 = New Label()
        TextBox経度 = New TextBox()
        TextBox緯度 = New TextBox()
        Label緯度 = New Label()
        TextBox更新日 = New TextBox()
        Label更新日 = New Label()
        TextBox作成日 = New TextBox()
        Label作成日 = New Label()
        TextBox撮影日 = New TextBox()
        Label撮影日 = New Label()
        Button閉じる = New Button()
        Button_GoogleMap = New Button()
        Button次 = New Button()
        Button前 = New Button()
        TextBox横率 = New TextBox()
        Label2 = New Label()
        TextBox縦率 = New TextBox()
        Label3 = New Label()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        resources.ApplyResources(Label1, "Label1")
        Label1.ForeColor = Color.DarkGreen
        Label1.Name = "Label1"
        ' 
        ' TextBox横pixel
        ' 
        resources.ApplyResources(TextBox横pixel, "TextBox横pixel")
        TextBox横pixel.BackColor = SystemColors.Info
        TextBox横pixel.BorderStyle = BorderStyle.FixedSingle
        TextBox横pixel.Name = "TextBox横pixel"
        TextBox横pixel.ReadOnly = True
        ' 
        ' TextBox縦pixel
        ' 
        resources.ApplyResources(TextBox縦pixel, "TextBox縦pixel")
        TextBox縦pixel.BackColor = SystemColors.Info
        TextBox縦pixel.BorderStyle = BorderStyle.FixedSingle
        TextBox縦pixel.Name = "TextBox縦pixel"
        TextBox縦pixel.ReadOnly = True
        ' 
        ' Label縦ピクセル
        ' 
        resources.ApplyResources(Label縦ピクセル, "Label縦ピクセル")
        Label縦ピクセル.ForeColor = Color.DarkGreen
        Label縦ピクセル.Name = "Label縦ピクセル"
        ' 
        ' TextBoxFileSize
        ' 
        resources.ApplyResources(TextBoxFileSize, "TextBoxFileSize")
        TextBoxFileSize.BackColor = SystemColors.Info
        TextBoxFileSize.BorderStyle = BorderStyle.FixedSingle
        TextBoxFileSize.Name = "TextBoxFileSize"
        TextBoxFileSize.ReadOnly = True
        ' 
        ' LabelFileSize
        ' 
        resources.ApplyResources(LabelFileSize, "LabelFileSize")
        LabelFileSize.ForeColor = Color.DarkGreen
        LabelFileSize.Name = "LabelFileSize"
        ' 
        ' TextBoxFileName
        ' 
        resources.ApplyResources(TextBoxFileName, "TextBoxFileName")
        TextBoxFileName.BackColor = SystemColors.Info
        TextBoxFileName.BorderStyle = BorderStyle.FixedSingle
        TextBoxFileName.Name = "TextBoxFileName"
        TextBoxFileName.ReadOnly = True
        ' 
        ' LabelFileName
        ' 
        resources.ApplyResources(LabelFileName, "LabelFileName")
        LabelFileName.ForeColor = Color.DarkGreen
        LabelFileName.Name = "LabelFileName"
        ' 
        ' Label経度
        ' 
        resources.ApplyResources(Label経度, "Label経度")
        Label経度.ForeColor = Color.DarkGreen
        Label経度.Name = "Label経度"
        ' 
        ' TextBox経度
        ' 
        resources.ApplyResources(TextBox経度, "TextBox経度")
        TextBox経度.BackColor = SystemColors.Info
        TextBox経度.BorderStyle = BorderStyle.FixedSingle
        TextBox経度.Name = "TextBox経度"
        TextBox経度.ReadOnly = True
        ' 
        ' TextBox緯度
        ' 
        resources.ApplyResources(TextBox緯度, "TextBox緯度")
        TextBox緯度.BackColor = SystemColors.Info
        TextBox緯度.BorderStyle = BorderStyle.FixedSingle
        TextBox緯度.Name = "TextBox緯度"
        TextBox緯度.ReadOnly = True
        ' 
        ' Label緯度
        ' 
        resources.ApplyResources(Label緯度, "Label緯度")
        Label緯度.ForeColor = Color.DarkGreen
        Label緯度.Name = "Label緯度"
        ' 
        ' TextBox更新日
        ' 
        resources.ApplyResources(TextBox更新日, "TextBox更新日")
        TextBox更新日.BackColor = SystemColors.Info
        TextBox更新日.BorderStyle = BorderStyle.FixedSingle
        TextBox更新日.Name = "TextBox更新日"
        TextBox更新日.ReadOnly = True
        ' 
        ' Label更新日
        ' 
        resources.ApplyResources(Label更新日, "Label更新日")
        Label更新日.ForeColor = Color.DarkGreen
        Label更新日.Name = "Label更新日"
        ' 
        ' TextBox作成日
        ' 
        resources.ApplyResources(TextBox作成日, "TextBox作成日")
        TextBox作成日.BackColor = SystemColors.Info
        TextBox作成日.BorderStyle = BorderStyle.FixedSingle
        TextBox作成日.Name = "TextBox作成日"
        TextBox作成日.ReadOnly = True
        ' 
        ' Label作成日
        ' 
        resources.ApplyResources(Label作成日, "Label作成日")
        Label作成日.ForeColor = Color.DarkGreen
        Label作成日.Name = "Label作成日"
        ' 
        ' TextBox撮影日
        ' 
        resources.ApplyResources(TextBox撮影日, "TextBox撮影日")
        TextBox撮影日.BackColor = SystemColors.Info
        TextBox撮影日.BorderStyle = BorderStyle.FixedSingle
        TextBox撮影日.Name = "TextBox撮影日"
        TextBox撮影日.ReadOnly = True
        ' 
        ' Label撮影日
        ' 
        resources.ApplyResources(Label撮影日, "Label撮影日")
        Label撮影日.ForeColor = Color.DarkGreen
        Label撮影日.Name = "Label撮影日"
        ' 
        ' Button閉じる
        ' 
        resources.ApplyResources(Button閉じる, "Button閉じる")
        Button閉じる.Name = "Button閉じる"
        Button閉じる.UseVisualStyleBackColor = True
        ' 
        ' Button_GoogleMap
        ' 
        resources.ApplyResources(Button_GoogleMap, "Button_GoogleMap")
        Button_GoogleMap.Name = "Button_GoogleMap"
        Button_GoogleMap.UseVisualStyleBackColor = True
        ' 
        ' Button次
        ' 
        resources.ApplyResources(Button次, "Button次")
        Button次.Name = "Button次"
        Button次.UseVisualStyleBackColor = True
        ' 
        ' Button前
        ' 
        resources.ApplyResources(Button前, "Button前")
        Button前.Name = "Button前"
        Button前.UseVisualStyleBackColor = True
        ' 
        ' TextBox横率
        ' 
        resources.ApplyResources(TextBox横率, "TextBox横率")
        TextBox横率.BackColor = SystemColors.Info
        TextBox横率.BorderStyle = BorderStyle.FixedSingle
        TextBox横率.Name = "TextBox横率"
        TextBox横率.ReadOnly = True
        ' 
        ' Label2
        ' 
        resources.ApplyResources(Label2, "Label2")
        Label2.ForeColor = Color.DarkGreen
        Label2.Name = "Label2"
        ' 
        ' TextBox縦率
        ' 
        resources.ApplyResources(TextBox縦率, "TextBox縦率")
        TextBox縦率.BackColor = SystemColors.Info
        TextBox縦率.BorderStyle = BorderStyle.FixedSingle
        TextBox縦率.Name = "TextBox縦率"
        TextBox縦率.ReadOnly = True
        ' 
        ' Label3
        ' 
        resources.ApplyResources(Label3, "Label3")
        Label3.ForeColor = Color.DarkGreen
        Label3.Name = "Label3"
        ' 
        ' Form画像情報
        ' 
        resources.ApplyResources(Me, "$this")
        AutoScaleMode = AutoScaleMode.Dpi
        BackColor = Color.Azure
        Controls.Add(TextBox縦率)
        Controls.Add(Label3)
        Controls.Add(TextBox横率)
        Controls.Add(Label2)
        Controls.Add(Button前)
        Controls.Add(Button次)
        Controls.Add(Button_GoogleMap)
        Controls.Add(Button閉じる)
        Controls.Add(TextBox撮影日)
        Controls.Add(Label撮影日)
        Controls.Add(TextBox作成日)
        Controls.Add(Label作成日)
        Controls.Add(TextBox更新日)
        Controls.Add(Label更新日)
        Controls.Add(TextBox緯度)
        Controls.Add(Label緯度)
        Controls.Add(TextBox経度)
        Controls.Add(Label経度)
        Controls.Add(TextBoxFileName)
        Controls.Add(LabelFileName)
        Controls.Add(TextBoxFileSize)
        Controls.Add(LabelFileSize)
        Controls.Add(TextBox縦pixel)
        Controls.Add(Label縦ピクセル)
        Controls.Add(TextBox横pixel)
        Controls.Add(Label1)
        MaximizeBox = False
        MinimizeBox = False
        Name = "Form画像情報"
        ShowIcon = False
        ShowInTaskbar = False
        TopMost = True
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox横pixel As TextBox
    Friend WithEvents TextBox縦pixel As TextBox
    Friend WithEvents Label縦ピクセル As Label
    Friend WithEvents TextBoxFileSize As TextBox
    Friend WithEvents LabelFileSize As Label
    Friend WithEvents TextBoxFileName As TextBox
    Friend WithEvents LabelFileName As Label
    Friend WithEvents Label経度 As Label
    Friend WithEvents TextBox経度 As TextBox
    Friend WithEvents TextBox緯度 As TextBox
    Friend WithEvents Label緯度 As Label
    Friend WithEvents TextBox更新日 As TextBox
    Friend WithEvents Label更新日 As Label
    Friend WithEvents TextBox作成日 As TextBox
    Friend WithEvents Label作成日 As Label
    Friend WithEvents TextBox撮影日 As TextBox
    Friend WithEvents Label撮影日 As Label
    Friend WithEvents Button閉じる As Button
    Friend WithEvents Button_GoogleMap As Button
    Friend WithEvents Button次 As Button
    Friend WithEvents Button前 As Button
    Friend WithEvents TextBox横率 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox縦率 As TextBox
    Friend WithEvents Label3 As Label
End Class
