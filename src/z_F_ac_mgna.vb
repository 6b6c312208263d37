''' <summary>
''' Lets the user rename the entries of a numbered list while the main form is hidden, then store
''' all names at once. Loading runs gr_no_get and ini_ex. ini_ex reads the stored names through
''' grn_read and fills LB_grname from the parallel arrays gno_get (numbers) and gno_d_tmp (names).
''' Picking a row copies its name into TB_sel, B_set writes TB_sel back into gno_d_tmp only, and
''' B_save stores every pair through wri_grn. Checking CB_INI makes Timer1 rerun the whole load, and
''' closing the form shows the main form again.
''' </summary>
Public Class z_F_ac_mgna
    Private Sub F_ac_mgna_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        TopMost = True
    End Sub

    Private Sub F_ac_mgna_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        z_F_ac_main.Visible = True

    End Sub

    Private Sub F_bunruiset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next

        Me.FormBorderStyle = FormBorderStyle.FixedSingle

        load_ini()

    End Sub
    ''' <summary>
    ''' Shared by Load and Timer1_Tick; it hides the main form each time, and only FormClosing shows
    ''' it again.
    ''' </summary>
    Sub load_ini()
        On Error Resume Next

        z_F_ac_main.Visible = False

        TopMost = True
        Me.ShowInTaskbar = False

        '印刷するグラブ番号get_>gr_no 
        gr_no_get()
        ini_ex()

    End Sub
    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick
        On Error GoTo sub_e
        ' CB_INI acts as a one-shot reload flag: it is unchecked before reloading, so later ticks
        ' do nothing until something checks it again.
        If CB_INI.Checked = True Then
            CB_INI.Checked = False
            load_ini()
        End If
        Exit Sub

sub_e:
        On Error Resume Next
        Debug.Print("Error! Timer1_Tick")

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
            ' Each row is the number right-aligned in four characters and then the name, e.g.
            ' number 12 with name A gives "  12 : A"; the row index equals the array index, which
            ' B_set and the selection handler rely on.
            LB_grname.Items.Add(no_Tmp.PadLeft(4) & " : " & gno_d_tmp(i))
        Next


        Exit Sub

sub_e:
        On Error Resume Next
        Debug.Print("Error! lb_add")

    End Sub
    Private Sub B_set_Click(sender As System.Object, e As System.EventArgs) Handles B_set.Click
        On Error GoTo sub_e
        If LB_grname.SelectedIndex <> -1 Then
            ' Only the in-memory name changes, and nothing is stored until B_save; lb_add then
            ' rebuilds the list, which clears the selection.
            gno_d_tmp(LB_grname.SelectedIndex) = TB_sel.Text
            lb_add()
        Else
            MsgBox("項目を選択して下さい。")
        End If

        Exit Sub

sub_e:
        On Error Resume Next
        Debug.Print("Error! B_set_Click")

    End Sub

    Private Sub B_save_Click(sender As System.Object, e As System.EventArgs) Handles B_save.Click
        On Error GoTo sub_e

        'レジストリに登録
        For i As Integer = 0 To UBound(gno_get)
            wri_grn(gno_get(i), gno_d_tmp(i))
        Next

        z_F_ac_main.CB_ini.Checked = True

        Emsg_t = "保存しました。"
        Eb_num = 1
        Exact_msgbox()

        Me.Close()

        Exit Sub

sub_e:
        On Error Resume Next
        Debug.Print("Error! B_save_Click")

    End Sub

    Private Sub B_can_Click(sender As System.Object, e As System.EventArgs) Handles B_can.Click
        On Error Resume Next
        Me.Close()

    End Sub

    Private Sub LB_grname_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles LB_grname.SelectedIndexChanged
        On Error GoTo sub_e

        ' When the list is cleared the index becomes -1, and the failed array access is caught and
        ' only printed.
        TB_sel.Text = gno_d_tmp(LB_grname.SelectedIndex)

        Exit Sub

sub_e:
        On Error Resume Next
        Debug.Print("Error! LB_grname_SelectedIndexChanged")

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next

        z_F_ac_mgn.Show()

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        ' Cancel is the default button, and choosing it leaves all data untouched.
        If MsgBox("履歴名関係のデータを全て初期化します。", vbOKCancel + vbQuestion + vbDefaultButton2, "確認") = vbCancel Then
            Exit Sub
        End If

        ' After sys_fini, End stops the whole application immediately instead of closing the forms
        ' normally.
        sys_fini()

        End

    End Sub
End Class
