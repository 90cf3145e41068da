<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Formクリップ指定選択リスト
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Formクリップ指定選択リスト))
        TextBox1 = New TextBox()
        SuspendLayout()
        ' 
        ' TextBox1
        ' 
        TextBox1.AcceptsReturn = True
        resources.ApplyResources(TextBox1, "TextBox1")
        TextBox1.DataBindings.Add(New Binding("Text", My.MySettings.Default, "csクリップ情報指定list", True, DataSourceUpdateMode.OnPropertyChanged))
        TextBox1.Name = "TextBox1"
        TextBox1.Text = My.MySettings.Default.csクリップ情報指定list
        ' 
        ' Formクリップ指定選択リスト
        ' 
        resources.ApplyResources(Me, "$this")
        AutoScaleMode = AutoScaleMode.Dpi
        Controls.Add(TextBox1)
        MaximizeBox = False
        MinimizeBox = False
        Name = "Formクリップ指定選択リスト"
        ShowIcon = False
        ShowInTaskbar = False
        TopMost = True
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents TextBox1 As TextBox
End Class
