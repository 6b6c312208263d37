''' <summary>
''' Creates a new history No. (Exact_AComp_jb&lt;N&gt;.ini) whose name is then edited in z_F_ac_mgna.
''' </summary>
Public Class z_F_ac_mgn

    Private Sub F_ac_mgn_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        TopMost = True
    End Sub

    Private Sub F_ac_mgn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        ' Four digits at most: z_F_ac_mgse reads the No. back from the first four characters.
        NUD_no.Minimum = minlog_n1g
        NUD_no.Maximum = maxlog_n1g
    End Sub

    Private Sub B_set_Click(sender As System.Object, e As System.EventArgs) Handles B_set.Click
        On Error GoTo sub_e
        Dim no As String = CStr(NUD_no.Value)

        gr_no_get()
        If rireki_check(no) Then
            Emsg_t = "履歴No." & no & "は既にあります。"
            Eb_num = 1
            Exact_msgbox()
            Exit Sub
        End If

        wri_gr_n(no)
        ' With no history No. recorded yet (grn_set), the new one becomes the current one.
        If read_grn("now_gr") = "" Then
            wri_grn("now_gr", no)
        End If

        ' The name list reloads on its next tick when it is open.
        For Each f As Form In Application.OpenForms
            If TypeOf f Is z_F_ac_mgna Then
                CType(f, z_F_ac_mgna).CB_INI.Checked = True
            End If
        Next

        Emsg_t = "履歴No." & no & "を作成しました。"
        Eb_num = 1
        Exact_msgbox()
        Me.Close()
        Exit Sub

sub_e:
        On Error Resume Next
        Debug.Print("Error! B_set_Click")
    End Sub

    Private Sub B_can_Click(sender As System.Object, e As System.EventArgs) Handles B_can.Click
        On Error Resume Next
        Me.Close()
    End Sub
End Class
