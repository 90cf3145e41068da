''' <summary>
''' A form whose Load handler does nothing.
''' </summary>
Public Class Form_TextBox

    Private Sub Form_TextBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
