<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form転送先指定
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form転送先指定))
        Me.Button親フォルダ = New System.Windows.Forms.Button()
        Me.Buttonフォルダ = New System.Windows.Forms.Button()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ComboBox転送先フォルダ = New System.Windows.Forms.ComboBox()
        Me.RadioButton複写 = New System.Windows.Forms.RadioButton()
        Me.RadioButton移動 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button親フォルダ
        '
        resources.ApplyResources(Me.Button親フォルダ, "Button親フォルダ")
        Me.Button親フォルダ.Name = "Button親フォルダ"
        Me.Button親フォルダ.UseVisualStyleBackColor = True
        '
        'Buttonフォルダ
        '
        resources.ApplyResources(Me.Buttonフォルダ, "Buttonフォルダ")
        Me.Buttonフォルダ.FlatAppearance.BorderColor = System.Drawing.Color.DarkTurquoise
        Me.Buttonフォルダ.FlatAppearance.BorderSize = 0
        Me.Buttonフォルダ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Buttonフォルダ.ForeColor = System.Drawing.Color.Blue
        Me.Buttonフォルダ.Name = "Buttonフォルダ"
        Me.Buttonフォルダ.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        resources.ApplyResources(Me.ButtonOK, "ButtonOK")
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'ComboBox転送先フォルダ
        '
        resources.ApplyResources(Me.ComboBox転送先フォルダ, "ComboBox転送先フォルダ")
        Me.ComboBox転送先フォルダ.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "転送先フォルダ", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox転送先フォルダ.FormattingEnabled = True
        Me.ComboBox転送先フォルダ.Name = "ComboBox転送先フォルダ"
        Me.ComboBox転送先フォルダ.Text = My.MySettings.Default.転送先フォルダ
        '
        'RadioButton複写
        '
        resources.ApplyResources(Me.RadioButton複写, "RadioButton複写")
        Me.RadioButton複写.Checked = My.MySettings.Default.転送複写mode
        Me.RadioButton複写.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "転送複写mode", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadioButton複写.Name = "RadioButton複写"
        Me.RadioButton複写.TabStop = True
        Me.RadioButton複写.UseVisualStyleBackColor = True
        '
        'RadioButton移動
        '
        resources.ApplyResources(Me.RadioButton移動, "RadioButton移動")
        Me.RadioButton移動.Name = "RadioButton移動"
        Me.RadioButton移動.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.RadioButton移動)
        Me.GroupBox1.Controls.Add(Me.RadioButton複写)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Form転送先指定
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.Button親フォルダ)
        Me.Controls.Add(Me.Buttonフォルダ)
        Me.Controls.Add(Me.ComboBox転送先フォルダ)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form転送先指定"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ComboBox転送先フォルダ As Windows.Forms.ComboBox
    Friend WithEvents Button親フォルダ As Button
    Friend WithEvents Buttonフォルダ As Button
    Friend WithEvents ButtonOK As Button
    Friend WithEvents RadioButton複写 As Windows.Forms.RadioButton
    Friend WithEvents RadioButton移動 As Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
End Class
