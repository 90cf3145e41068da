<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form切取縦横率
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form切取縦横率))
        TextBox2 = New TextBox()
        SuspendLayout()
        ' 
        ' TextBox2
        ' 
        resources.ApplyResources(TextBox2, "TextBox2")
        TextBox2.DataBindings.Add(New Binding("Text", My.MySettings.Default, "切取縦横率list", True, DataSourceUpdateMode.OnPropertyChanged))
        TextBox2.Name = "TextBox2"
        TextBox2.Text = My.MySettings.Default.切取縦横率list
        ' 
        ' Form切取縦横率
        ' 
        resources.ApplyResources(Me, "$this")
        AutoScaleMode = AutoScaleMode.Dpi
        Controls.Add(TextBox2)
        MaximizeBox = False
        MinimizeBox = False
        Name = "Form切取縦横率"
        ShowIcon = False
        ShowInTaskbar = False
        TopMost = True
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
End Class
