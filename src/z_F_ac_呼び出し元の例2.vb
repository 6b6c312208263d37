''' <summary>
''' Runs the same hand-off for two buttons, each tied to its own now_gr value sent through
''' z_M_ac.wri_grn: "3000" for Button1 and "4000" for Button2. form_no records which button opened
''' z_F_ac_main, and T_F_ac_main uses it to pick the button that receives F_ac_main_data once
''' z_F_ac_main is no longer visible. Load runs the z_M_ac sequence once per button, so each button
''' shows the read_serchw produced under its own now_gr.
''' </summary>
Public Class z_F_ac_呼び出し元の例2

    ''' <summary>
    ''' 1 means Button1 and 2 means Button2; with any other value the timer updates neither button.
    ''' </summary>
    Private form_no As Integer

    Private Sub F_ac_呼び出し元の例2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        z_M_ac.top_ex()
        Me.TopMost = True
        z_M_ac.sys_path_ac = Application.StartupPath & "\sys"

        Button1.TextAlign = ContentAlignment.MiddleLeft
        Button2.TextAlign = ContentAlignment.MiddleLeft

        form_no = 1
        ' wri_grn runs first, and read_serchw is read last, after INI_DEF, INI_READ, gr_no_get and
        ' grn_set. Both buttons use this same order.
        z_M_ac.wri_grn("now_gr", "3000")
        z_M_ac.INI_DEF()
        z_M_ac.INI_READ()
        z_M_ac.gr_no_get()
        z_M_ac.grn_set()
        Button1.Text = z_M_ac.read_serchw

        form_no = 2
        z_M_ac.wri_grn("now_gr", "4000")
        z_M_ac.INI_DEF()
        z_M_ac.INI_READ()
        z_M_ac.gr_no_get()
        z_M_ac.grn_set()
        Button2.Text = z_M_ac.read_serchw

    End Sub

    Private Sub T_F_ac_main_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_F_ac_main.Tick
        On Error GoTo L0

        ' This checks Visible rather than Application.OpenForms, so hiding z_F_ac_main is enough
        ' to hand control back.
        If z_F_ac_main.Visible = True Then Exit Sub

        If z_M_ac.F_ac_main_data <> "" Then

            Select Case form_no
                Case 1
                    Button1.Text = z_M_ac.F_ac_main_data
                Case 2
                    Button2.Text = z_M_ac.F_ac_main_data
            End Select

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

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form_no = 1
        ' now_gr has to be rewritten on every click, because Load leaves it at "4000" from the
        ' second button.
        z_M_ac.wri_grn("now_gr", "3000")
        T_F_ac_main.Enabled = True : T_F_ac_main_f.Enabled = True
        z_F_ac_main.Show()
        z_F_ac_main.L_msg.Text = "Auto Complete機能付きで入力可能です。" & Environment.NewLine & _
            "入力して下さい。"
        Me.Enabled = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        form_no = 2
        z_M_ac.wri_grn("now_gr", "4000")
        T_F_ac_main.Enabled = True : T_F_ac_main_f.Enabled = True
        z_F_ac_main.Show()
        z_F_ac_main.L_msg.Text = "Auto Complete機能付きで入力可能です。" & Environment.NewLine & _
            "入力して下さい。"
        Me.Enabled = False

    End Sub

End Class
