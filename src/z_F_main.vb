''' <summary>
''' A test launcher form whose buttons each exercise one helper routine or open another form. Path
''' checking, storing and reading a keyed value, password routines and an input box are run from
''' here, and most results are shown through message boxes. The only state shared between buttons is
''' the "data1" key that Button4 writes and Button5 reads.
''' </summary>
Public Class z_F_main

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim input As String = InputBox("パスを入力して下さい。")

        Dim chk_f As Boolean
        Dim chk_y As Boolean
        Dim chk_kbn As Integer

        ' The flags are declared without values, so chk_f and chk_y start False and chk_kbn starts
        ' 0; the two messages after this call show whatever they hold once dara_chk returns.
        MsgBox(dara_chk(input, chk_kbn, chk_f, chk_y))
        MsgBox("フォルダがあるか＝" & chk_f)
        MsgBox("￥があるか＝" & chk_y)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        z_F_呼び出し元フォーム.Show()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        z_F_msgb_test_data.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' Button5 reads back with the same "data1" key, so the two buttons pair up only while both
        ' keep that exact spelling.
        Call puti("data1", "テストデータ")


    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        MsgBox(geti("data1"))


    End Sub


    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        z_F_hensu_ini.Show()

    End Sub

   
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

    End Sub

    Private Sub Button7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button7.MouseMove
        ' The form closes as soon as the pointer moves over Button7, so a mouse click normally
        ' never reaches its empty Click handler.
        Me.Close()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        z_F_cont_pos.Show()


    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        Call passw_set()

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        Call passw_chk()

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        z_F_ac_呼び出し元の例.Show()

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        z_F_ac_呼び出し元の例2.Show()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        z_F_dos.Show()

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Call inst_ap()

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim cancel_f As Boolean

        Dim imsg As String = "Exact Input Box　のテストです。" & Environment.NewLine & _
           "単に入力した文字が帰って来ます。"

        ' The entered text is not taken from a return value; it is read afterwards from ei_msgo,
        ' so the call must finish before that variable is shown.
        Call exact_inputbox(imsg, "初期表示データ", 3, cancel_f)

        ' A True cancel_f means the box was cancelled; only otherwise is ei_msgo shown.
        If cancel_f = True Then
            MsgBox("キャンセルされました。")
        Else
            MsgBox(ei_msgo)
        End If


    End Sub
End Class
