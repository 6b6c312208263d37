''' <summary>
''' Password entry dialog whose accepted text is left in passw_sSecretKey. Load restores three
''' checkbox states from get_password_ini and sets masking, and Shown prompts and, when CB_pwsave is
''' checked, pre-fills TB_pw from password_save. Enter or B_set runs set_p, which may ask for the
''' password twice before accepting. Accepting goes through passw_set(True) and closes the form.
''' Checkbox changes are written back with put_password_ini, and each handler sends errors to Debug
''' instead of raising them.
''' </summary>
Public Class z_F_password
    Private Sub F_password_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0

        Me.TopMost = True
        Me.Activate()

        Call pass_visible()
        If get_password_ini("CB_pvisible") = "True" Then
            CB_pvisible.Checked = True
        Else
            CB_pvisible.Checked = False
        End If

        If get_password_ini("CB_pone") = "True" Then
            CB_pone.Checked = True
        Else
            CB_pone.Checked = False
        End If

        If get_password_ini("CB_pwsave") = "True" Then
            CB_pwsave.Checked = True
        Else
            CB_pwsave.Checked = False
        End If
        CB_pwsave.Enabled = False 'チェック表示はするがEnable しない
        ' False means the next set_p call treats the box as a first entry rather than a
        ' confirmation.
        reinput = False
        Exit Sub
L0:     On Error Resume Next
        Debug.Print("Error! F_password_Load")
    End Sub
    Private Sub F_password_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        On Error Resume Next
        L_msg.Text = "パスワードを入力して下さい"
        Call passw_set(False)
        ' Until this flag is set, CB_pwsave_CheckedChanged skips its notice and its write-back, so
        ' the state Load restored is not saved again or announced.
        f_pass_ini = True
    End Sub

    Sub pass_visible()
        On Error GoTo L0
        If CB_pvisible.Checked = True Then
            TB_pw.PasswordChar = Nothing
        Else
            TB_pw.PasswordChar = "＊"
        End If
        Exit Sub
L0:     On Error Resume Next
        Debug.Print("Error! pass_visible")
    End Sub

    Private Sub B_set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_set.Click
        On Error Resume Next
        Call set_p()
    End Sub
    Public Sub set_p()
        On Error GoTo L0
        ' The key is cleared first, so closing without accepting, or an error before passw_set,
        ' leaves passw_sSecretKey empty.
        passw_sSecretKey = ""
        If pw_in_mode = True Then
            If reinput = False Then
                ' Confirmation is only asked for when single entry is off and no password is held
                ' in memory: typing "abc" stores it in pass_tmp, empties the box and waits for a
                ' second entry.
                If CB_pone.Checked = False And password_save = "" Then
                    pass_tmp = TB_pw.Text
                    reinput = True
                    TB_pw.Text = ""
                    L_msg.Text = "再度パスワードを入力して下さい"
                    TB_pw.Focus()
                Else
                    Call passw_set(True) 'OK
                    Me.Close()
                End If
            Else
                ' Length is checked only on the second entry; if it is over the limit, pass_len
                ' has already reset reinput and the dialog stays open.
                If pass_len() Then
                    ' A mismatch returns to first-entry state, so the user must type both entries
                    ' again.
                    If pass_tmp <> TB_pw.Text Then
                        Call Exact_msgc("", "前回入力のパスワードと異なります。", 1, False, False, Exact_mbs, 0, "", "", "", clpbn, clk)
                        TB_pw.Text = ""
                        L_msg.Text = "パスワードを入力して下さい"
                        reinput = False
                        TB_pw.Focus()
                        Exit Sub
                    End If
                    Call passw_set(True) 'OK
                    Me.Close()
                Else
                End If
                ' Reached after a length failure (or after Close), so the next press starts from a
                ' first entry.
                reinput = False
            End If
        Else 'one mode
            Call passw_set(True)
            Me.Close()
        End If
        Exit Sub
L0:     On Error Resume Next
        Debug.Print("Error! set_p")
    End Sub

    Public Sub passw_set(ByVal set_f As Boolean)
        On Error GoTo L1
        If set_f Then
            passw_sSecretKey = TB_pw.Text
            ' password_save only keeps the text while saving is checked, which lets the next Shown
            ' pre-fill it.
            If CB_pwsave.Checked Then
                password_save = TB_pw.Text
            End If
        Else
            ' False is the pre-fill path, and it sets nothing in passw_sSecretKey.
            If CB_pwsave.Checked Then
                TB_pw.Text = password_save
            End If
        End If
        Exit Sub
L1:     On Error Resume Next
        Debug.Print("Error! passw_set")
    End Sub

    ''' <summary>
    ''' Returns True up to 20 characters; 21 characters shows a message, resets reinput and returns
    ''' False.
    ''' </summary>
    Function pass_len()
        On Error GoTo L0
        pass_len = False
        If Len(TB_pw.Text) > 20 Then
            Call Exact_msgc("", "パスワードは20文字以内です。", 1, False, False, Exact_mbs, 0, "", "", "", clpbn, clk)
            reinput = False
        Else
            pass_len = True
        End If
        Exit Function
L0:     On Error Resume Next
        Debug.Print("Error! pass_len")
    End Function
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub TB_pw_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_pw.KeyPress
        On Error GoTo L0
        ' Enter does the same as clicking B_set.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Call set_p()
        End If
        Exit Sub
L0:     On Error Resume Next
        Debug.Print("Error! TB_pw_KeyPress")
    End Sub

    Private Sub TB_pw_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_pw.TextChanged
    End Sub


    Private Sub CB_pvisible_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_pvisible.CheckedChanged
        On Error Resume Next
        Call pass_visible()
        ' CB_pvisible is saved whenever it changes, including when Load sets its state.
        Call put_password_ini("CB_pvisible", CB_pvisible.Checked)
        TB_pw.Focus()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error GoTo L0
        ' Polled on each tick, so the label follows Caps Lock changes made while the dialog is
        ' open.
        If Control.IsKeyLocked(Keys.Capital) Then
            L_caps.ForeColor = Color.Red
            L_caps.Text = "CapsLock On (大文字)"

        Else
            L_caps.ForeColor = Color.Black
            L_caps.Text = "CapsLock Off (小文字)"
        End If
        Exit Sub
L0:     On Error Resume Next
        Debug.Print("Error! Timer1_Tick")
    End Sub

    Private Sub CB_pone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_pone.CheckedChanged
        On Error Resume Next
        ' Saved on every change, including the one Load makes.
        Call put_password_ini("CB_pone", CB_pone.Checked)
        TB_pw.Focus()
    End Sub


    Private Sub CB_pwsave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_pwsave.CheckedChanged
        On Error GoTo L0
        Dim msg As String = String.Empty
        If f_pass_ini Then
            ' The notice is shown only when saving is turned on, not when it is turned off.
            If CB_pwsave.Checked Then
                msg = "パスワードをメモリ上に記憶します。" & vbCrLf & vbCrLf _
                    & "ファイル等に記憶するわけではありません。" & vbCrLf _
                    & "フォームが閉じると消去されますので、" & vbCrLf _
                & "フォームが表示されて最初の一回目は、入力が必要です。" & vbCrLf _
                & "次回からEnterか、SETのクリックは必要です。"
                Call Exact_msgc("", msg, 1, False, False, Exact_mbs, 0, "", "", "", clpbn, clk)
            End If
            Call put_password_ini("CB_pwsave", CB_pwsave.Checked)
        End If
        TB_pw.Focus()
        Exit Sub
L0:     On Error Resume Next
        Debug.Print("Error! CB_pwsave_CheckedChanged")
    End Sub
End Class
