''' <summary>
''' Hides this form when its picture is clicked, without closing it.
''' </summary>
Public Class download

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Hide()
    End Sub
End Class
