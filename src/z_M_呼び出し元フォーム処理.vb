''' <summary>
''' Copies the called form's TextBox1 text back to the calling form, which it shows and enables
''' again. An empty text does nothing, and a single space clears the caller's box. Any error still
''' restores the caller with an empty box.
''' </summary>
Module z_M_呼び出し元フォーム処理

    Public Sub Auto_Complete_wait()
        On Error GoTo e_ho
        If z_F_呼び出されフォーム.TextBox1.Text <> "" Then

            z_F_呼び出し元フォーム.Visible = True
            z_F_呼び出し元フォーム.Enabled = True
            If z_F_呼び出されフォーム.TextBox1.Text = " " Then
                z_F_呼び出し元フォーム.TextBox1.Text = ""
            Else
                z_F_呼び出し元フォーム.TextBox1.Text = z_F_呼び出されフォーム.TextBox1.Text
            End If

        End If

        Exit Sub
e_ho:
        On Error Resume Next
        Debug.Print("Error! form1_wait")
        z_F_呼び出し元フォーム.Visible = True
        z_F_呼び出し元フォーム.Enabled = True
        z_F_呼び出し元フォーム.TextBox1.Text = ""
    End Sub
End Module
