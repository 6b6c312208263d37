''' <summary>
''' Settings of the current history No. (INI_D, see z_M_ac), saved per No. by INI_WRITE.
''' </summary>
Public Class FM_AC

    Private Sub FM_AC_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.TopMost = True
    End Sub

    Private Sub FM_AC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        z_F_ac_main.Visible = True
    End Sub

    Private Sub FM_AC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo jump
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        z_F_ac_main.Visible = False

        L_gn.Text = gr_n
        NUD_log.Minimum = minlog_n
        NUD_log.Maximum = maxlog_n1
        CB_0.Checked = INI_D(0)
        NUD_log.Value = INI_D(1)
        ' "1" ascending, "2" descending, anything else the stored order.
        RB_asc.Checked = (INI_D(2) = "1")
        RB_desc.Checked = (INI_D(2) = "2")
        RB_none.Checked = Not (RB_asc.Checked Or RB_desc.Checked)
        CB_3.Checked = INI_D(3)
        CB_4.Checked = INI_D(4)
        CB_5.Checked = INI_D(5)
        CB_6.Checked = INI_D(6)
        CB_7.Checked = INI_D(7)
        CB_8.Checked = INI_D(8)
        TB_9.Text = INI_D(9)
        CB_10.Checked = INI_D(10)
        Exit Sub
jump:
        On Error Resume Next
        Debug.Print("Error! FM_AC_Load")
    End Sub

    Private Sub B_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_save.Click
        On Error GoTo jump
        ' The history is written at its current size before the size changes; the reload reads
        ' it back at the new size.
        RIREKI_WRITE()
        logn_ch = (CStr(NUD_log.Value) <> CStr(INI_D(1)))

        INI_D(0) = CB_0.Checked
        INI_D(1) = CStr(NUD_log.Value)
        If RB_asc.Checked Then
            INI_D(2) = 1
        ElseIf RB_desc.Checked Then
            INI_D(2) = 2
        Else
            INI_D(2) = 0
        End If
        INI_D(3) = CB_3.Checked
        INI_D(4) = CB_4.Checked
        INI_D(5) = CB_5.Checked
        INI_D(6) = CB_6.Checked
        INI_D(7) = CB_7.Checked
        INI_D(8) = CB_8.Checked
        INI_D(9) = TB_9.Text
        INI_D(10) = CB_10.Checked
        INI_WRITE()

        ' Timer1 of the input form reloads the settings and the history.
        z_F_ac_main.CB_ini.Checked = True

        Emsg_t = "保存しました。"
        Eb_num = 1
        Exact_msgbox()
        Me.Close()
        Exit Sub
jump:
        On Error Resume Next
        Debug.Print("Error! B_save_Click")
    End Sub

    Private Sub B_can_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_can.Click
        On Error Resume Next
        Me.Close()
    End Sub
End Class
