''' <summary>
''' Dialog for choosing a transfer destination: a helper drives the folder combo, the move option
''' mirrors copy mode, and OK saves settings.
''' </summary>
Public Class Form転送先指定
    Private FC As Class_FolderCombo
    Private Sub Form転送先指定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FC = New Class_FolderCombo(ComboBox転送先フォルダ, Button親フォルダ)

        RadioButton移動.Checked = Not My.Settings.転送複写mode
    End Sub
    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        My.Settings.Save()

        Me.Close()
    End Sub
    Private Sub Buttonフォルダ_Click(sender As Object, e As EventArgs) Handles Buttonフォルダ.Click
        ProcessStart(ComboBox転送先フォルダ.Text)
    End Sub

End Class
