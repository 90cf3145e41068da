''' <summary>
''' Opens a color dialog preset to the stored active frame color, then previews the chosen color.
''' </summary>
Public Class Form共通設定
    Private Sub Buttonアクティブ枠色_Click(sender As Object, e As EventArgs) Handles Buttonアクティブ枠色.Click
        With Me.ColorDialog1
            .Color = My.Settings.アクティブ枠色
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Cancelling leaves the preview box unchanged.
                Me.PictureBoxアクティブ枠色.BackColor = .Color
            End If
        End With
    End Sub
End Class
