''' <summary>
''' Lets the user pick one entry from the numbered list and make it the current one, keeping the
''' main form hidden while this form is open. Loading runs gr_no_get and ini_ex, which calls
''' grn_read and fills LB_grname from gno_get and gno_d_tmp. B_save parses the number back out of
''' the chosen row and stores it under "now_gr". It then shows the number on the main form and calls
''' grn_set and RIREKI_READ before closing. B_can closes without changes, and closing either way
''' shows the main form again.
''' </summary>
Public Class z_F_ac_mgse

    Private Sub F_ac_mgse_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        TopMost = True
    End Sub
    Private Sub F_ac_mgse_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        z_F_ac_main.Visible = True
    End Sub

    Private Sub F_ac_mgse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo sub_e

        Me.FormBorderStyle = FormBorderStyle.FixedSingle

        z_F_ac_main.Visible = False

        Me.ShowInTaskbar = False

        '印刷するグラブ番号get_>gr_no
        gr_no_get()
        ini_ex()


        Exit Sub

sub_e:
        On Error Resume Next
        Debug.Print("Error! F_ac_mgse_Load")

    End Sub
    Private Sub B_save_Click(sender As Object, e As System.EventArgs) Handles B_save.Click
        'ここで確定
        On Error GoTo sub_e

        ' With no row selected the form just closes, and the current number stays as it was.
        If LB_grname.SelectedItem <> "" Then
            clear_ac(False)
            ' Rows start with the number padded to four characters, so "   7 : A" gives "   7",
            ' which Integer.Parse reads as 7 because leading spaces are allowed.
            Dim ss As String = Strings.Left(LB_grname.SelectedItem, 4)
            gr_n = Integer.Parse(ss)

            'ファイル保存先グループ名をレジストリに保存
            wri_grn("now_gr", gr_n)
            z_F_ac_main.L_gr_n.Text = "[ " & gr_n & " ]"

            'ボタンを印字
            grn_set()

            'イメージ読み込み
            RIREKI_READ()

            'メイン画面チェックONしファイル名を変更させない
            z_F_ac_main.CB_ini.Checked = True

        End If

        Me.Close()

        Exit Sub

sub_e:
        On Error Resume Next
        Debug.Print("Error! B_save_Click")

    End Sub

    Sub ini_ex()

        On Error GoTo sub_e

        grn_read()
        lb_add()


        Exit Sub

sub_e:
        On Error Resume Next
        Debug.Print("Error! ini_ex")

    End Sub
    Sub lb_add()

        On Error GoTo sub_e

        'コンボ全クリア
        LB_grname.Items.Clear()
        Dim no_Tmp As String
        For i As Integer = 0 To UBound(gno_get)
            no_Tmp = gno_get(i)
            LB_grname.Items.Add(no_Tmp.PadLeft(4) & " : " & gno_d_tmp(i))
        Next

        Exit Sub

sub_e:
        On Error Resume Next
        Debug.Print("Error! lb_add")

    End Sub

    Private Sub B_can_Click(sender As System.Object, e As System.EventArgs) Handles B_can.Click
        On Error Resume Next

        Me.Close()

    End Sub
End Class
