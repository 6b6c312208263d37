Public Class z_F_呼び出し元フォーム
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The called form's とじる runs Auto_Complete_wait, which writes its text into TextBox1 and
        ' enables this form again.
        z_F_呼び出されフォーム.Show()
        Me.Enabled = False
    End Sub
End Class
