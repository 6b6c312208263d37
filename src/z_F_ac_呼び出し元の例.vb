''' <summary>
''' Lets the user change Button1's text through the z_F_ac_main form. Load sets sys_path_ac, runs
''' z_M_ac's INI_DEF, INI_READ, gr_no_get and grn_set in that order, and shows read_serchw on the
''' button. A click shows z_F_ac_main, disables this form and starts both timers. The timers hand
''' control back in one of two ways: T_F_ac_main waits until z_F_ac_main has left the open forms,
''' then copies any non-empty F_ac_main_data onto Button1; T_F_ac_main_f closes z_F_ac_main
''' outright.
''' </summary>
Public Class z_F_ac_呼び出し元の例

    Private Sub F_ac_呼び出し元の例_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.TopMost = True
        z_M_ac.top_ex()

        ' sys_path_ac is assigned before any of the z_M_ac calls that follow.
        z_M_ac.sys_path_ac = Application.StartupPath & "\sys"

        Button1.TextAlign = ContentAlignment.MiddleLeft
        z_M_ac.INI_DEF()
        z_M_ac.INI_READ()
        z_M_ac.gr_no_get()

        z_M_ac.grn_set()
        Button1.Text = z_M_ac.read_serchw

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        T_F_ac_main.Enabled = True
        T_F_ac_main_f.Enabled = True

        z_F_ac_main.Show()
        z_F_ac_main.L_msg.Text = "Auto Complete機能付きで入力可能です。" & Environment.NewLine & _
            "入力して下さい。"
        Me.Enabled = False


    End Sub

    Private Sub T_F_ac_main_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_F_ac_main.Tick
        On Error GoTo L0


        Dim flg_find As Boolean = False
        ' Scanning Application.OpenForms makes the tick wait until z_F_ac_main is closed; hiding
        ' it is not enough.
        For Each f As Form In Application.OpenForms
            If TypeOf f Is z_F_ac_main Then
                flg_find = True
                Exit For
            End If
        Next
        If flg_find = True Then Exit Sub


        ' An empty result keeps the previous text, such as the read_serchw value shown at load.
        If F_ac_main_data <> "" Then
            Button1.Text = F_ac_main_data
        End If

        Me.Visible = True : Me.Enabled = True

        T_F_ac_main.Enabled = False
        T_F_ac_main_f.Enabled = False
        Exit Sub
L0:
        On Error GoTo 0
        Me.Visible = True : Me.Enabled = True
        T_F_ac_main.Enabled = False
        T_F_ac_main_f.Enabled = False
        Debug.Print("Error! T_F_ac_main_Tick")
    End Sub

    Private Sub T_F_ac_main_f_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_F_ac_main_f.Tick
        On Error GoTo L0

        Me.Visible = True : Me.Enabled = True
        z_F_ac_main.Close()

        T_F_ac_main.Enabled = False
        T_F_ac_main_f.Enabled = False

        Exit Sub
L0:
        On Error GoTo 0
        Debug.Print("Error! T_F_ac_main_f_Tick")
        Me.Visible = True : Me.Enabled = True
        T_F_ac_main.Enabled = False
        T_F_ac_main_f.Enabled = False

        z_F_ac_main.Close()

    End Sub

End Class
