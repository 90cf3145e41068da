<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form切取り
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form切取り))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem内部限定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem正方形内接 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem周辺除去 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemコピー = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_コピー設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem説明 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem切取作業中止 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem内部限定, Me.ToolStripMenuItem保存, Me.ToolStripMenuItem正方形内接, Me.ToolStripMenuItem周辺除去, Me.ToolStripMenuItemコピー, Me.ToolStripMenuItem_コピー設定, Me.ToolStripMenuItem説明, Me.ToolStripMenuItem切取作業中止})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowCheckMargin = True
        Me.ContextMenuStrip1.ShowImageMargin = False
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'ToolStripMenuItem内部限定
        '
        Me.ToolStripMenuItem内部限定.Checked = True
        Me.ToolStripMenuItem内部限定.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem内部限定.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem内部限定.Name = "ToolStripMenuItem内部限定"
        resources.ApplyResources(Me.ToolStripMenuItem内部限定, "ToolStripMenuItem内部限定")
        '
        'ToolStripMenuItem保存
        '
        Me.ToolStripMenuItem保存.Name = "ToolStripMenuItem保存"
        resources.ApplyResources(Me.ToolStripMenuItem保存, "ToolStripMenuItem保存")
        '
        'ToolStripMenuItem正方形内接
        '
        Me.ToolStripMenuItem正方形内接.Name = "ToolStripMenuItem正方形内接"
        resources.ApplyResources(Me.ToolStripMenuItem正方形内接, "ToolStripMenuItem正方形内接")
        '
        'ToolStripMenuItem周辺除去
        '
        Me.ToolStripMenuItem周辺除去.Name = "ToolStripMenuItem周辺除去"
        resources.ApplyResources(Me.ToolStripMenuItem周辺除去, "ToolStripMenuItem周辺除去")
        '
        'ToolStripMenuItemコピー
        '
        Me.ToolStripMenuItemコピー.Name = "ToolStripMenuItemコピー"
        resources.ApplyResources(Me.ToolStripMenuItemコピー, "ToolStripMenuItemコピー")
        '
        'ToolStripMenuItem_コピー設定
        '
        Me.ToolStripMenuItem_コピー設定.Name = "ToolStripMenuItem_コピー設定"
        resources.ApplyResources(Me.ToolStripMenuItem_コピー設定, "ToolStripMenuItem_コピー設定")
        '
        'ToolStripMenuItem説明
        '
        Me.ToolStripMenuItem説明.Name = "ToolStripMenuItem説明"
        resources.ApplyResources(Me.ToolStripMenuItem説明, "ToolStripMenuItem説明")
        '
        'ToolStripMenuItem切取作業中止
        '
        Me.ToolStripMenuItem切取作業中止.Name = "ToolStripMenuItem切取作業中止"
        resources.ApplyResources(Me.ToolStripMenuItem切取作業中止, "ToolStripMenuItem切取作業中止")
        '
        'Form切取り
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form切取り"
        Me.Opacity = 0.5R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem保存 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem正方形内接 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem内部限定 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem周辺除去 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem切取作業中止 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem説明 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemコピー As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_コピー設定 As ToolStripMenuItem
End Class
