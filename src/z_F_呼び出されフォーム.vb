''' <summary>
''' Closes after calling Auto_Complete_wait, first replacing an empty TextBox1 with one space.
''' </summary>
Public Class z_F_呼び出されフォーム
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            TextBox1.Text = " "
        End If
        Call Auto_Complete_wait()
        Me.Close()
    End Sub
End Class
