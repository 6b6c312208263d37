''' <summary>
''' Password entry, checking and change, built on the z_F_password dialog and Exact_msgc. After the
''' dialog closes, the entered value is read from passw_sSecretKey; pw_in_mode is set True before
''' setting a password and False before checking one. passw_set, passw_chk and passw_cha each start
''' from a fixed literal password and display the outcome. The _function versions do the work and
''' clear passw_sSecretKey after reading it.
''' </summary>
Module z_M_password
    Public reinput As Boolean 'パスワードを再入力する
    Public f_pass_ini As Boolean
    Public pass_tmp As String
    Public password_save As String
    Public pw_in_mode As Boolean
    Public passw_sSecretKey As String 'パスワード入力

    Public Sub passw_set()
        On Error GoTo e_ho

        Dim p_ori_pw As String = "123"
        Dim new_pw As String

        MsgBox("現在のパスワードは　[" & p_ori_pw & "]　が入っているものとして開始します。。")
        ' p_ori_pw changes only when a new password was accepted; otherwise the original is shown
        ' again.
        If passw_set_function(p_ori_pw, new_pw) = True Then
            p_ori_pw = new_pw
            MsgBox("[" & p_ori_pw & "]")
        Else
            MsgBox("[" & p_ori_pw & "]")

        End If

        Exit Sub
e_ho:
        On Error Resume Next
        Debug.Print("Error! passw_set")

    End Sub

    Public Sub passw_chk()
        On Error GoTo e_ho

        Dim p_ori_pw As String = "abc"

        MsgBox("現在のパスワードは　[" & p_ori_pw & "]　が入っているものとしてチェックします。")
        ' Both outcomes simply exit; the only visible effect is the OK or NG message that
        ' passw_chk_function shows.
        If passw_chk_function(p_ori_pw) = True Then
            Exit Sub
        Else
            Exit Sub
        End If
        Exit Sub
e_ho:
        On Error Resume Next
        Debug.Print("Error! passw_chk")

    End Sub

    Public Sub passw_cha()
        On Error GoTo e_ho

        Dim p_ori_pw As String = "123"
        Dim new_pw As String

        MsgBox("現在のパスワードは　[" & p_ori_pw & "]　が入っているものとして開始します。。")
        If passw_cha_function(p_ori_pw, new_pw) = True Then
            p_ori_pw = new_pw
            MsgBox("[" & p_ori_pw & "]")
        Else
            MsgBox("[" & p_ori_pw & "]")
        End If

        Exit Sub
e_ho:
        On Error Resume Next
        Debug.Print("Error! passw_set")

    End Sub

    '*********************************************************
    '   関数名
    '       パスワード変更処理
    '   パラメータ
    '      変更するパスワード　前	,変更するパスワード　後	
    '     戻り値 True	false


    Public Function passw_cha_function(ByVal ori_pw As String, ByRef new_pw As String)
        ' The flow confirms, verifies the current password, then sets a new one. An empty ori_pw
        ' skips confirmation and verification and goes straight to setting.
        On Error GoTo e_ho
        Dim passw_msg As String = Nothing
        If ori_pw = "" Then
        Else
            passw_msg = "パスワードを変更します。" & System.Environment.NewLine &
               "現在のパスワードを入力して下さい。"
            Exact_msgc("", passw_msg, 2, False, False, Exact_mbs, 0, "", "", "", clpbn, clk)
            ' Answering No (2) exits without Return, so the Object result is Nothing, which a
            ' caller comparing to True treats as failure.
            If clpbn = 2 Then
                Exit Function
            End If
            If passw_chk_function(ori_pw) = True Then

            Else
                Return False
            End If

            passw_msg = "新しいパスワードを入力して下さい。"
            Exact_msgc("", passw_msg, 1, False, False, Exact_mbs, 0, "", "", "", clpbn, clk)
        End If

        If passw_set_function(ori_pw, new_pw) = True Then
            Return True
        Else
            Return False
        End If

' Reached only on an error; the result is then Nothing.
e_ho:
        On Error Resume Next
        Debug.Print("Error! passw_cha")
    End Function

    '*********************************************************
    '   関数名
    '       パスワード設定処理
    '   パラメータ
    '      変更前のパスワード	
    '   戻り値
    '      True	パスワード設定



    Public Function passw_set_function(ByVal ori_pw As String, ByRef new_pw As String)

        On Error GoTo e_ho
        Dim passw_msg As String = Nothing

        ' Marks the dialog as being used to set a new password rather than to check one.
        pw_in_mode = True

        Dim z_F21 As New z_F_password
        Dim result As DialogResult = z_F21.ShowDialog()
        If result = DialogResult.OK Then
        Else
        End If

        ' An empty entry counts as failure: new_pw becomes password_save and False is returned.
        If passw_sSecretKey = "" Then
            new_pw = password_save
            Exact_msgc("", "パスワードが設定出来ませんでした。", 1, False, False, Exact_mbs, 0, "", "", "", clpbn, clk)

            passw_sSecretKey = ""

            Return False
        End If

        new_pw = passw_sSecretKey
        passw_msg = "パスワードを設定しました。"
        Exact_msgc("", passw_msg, 1, False, False, Exact_mbs, 0, "", "", "", clpbn, clk)

        ' Cleared on every outcome so that the next dialog use starts from an empty entry.
        passw_sSecretKey = ""
        Return True

e_ho:
        On Error Resume Next
        Debug.Print("Error! passw_set")
    End Function


    '*************************************************************************************
    '*
    '*     ファンクション：passw_chk_function() パスワード入力　チェック
    '*     返り値：True パスワード一致
    '*
    '**************************************************************************************
    Public Function passw_chk_function(ByVal pw_d As String)
        On Error GoTo e_ho
        ' The dialog is used for checking, and the result defaults to False.
        pw_in_mode = False
        passw_chk_function = False

        Dim z_F21 As New z_F_password
        Dim result As DialogResult = z_F21.ShowDialog()
        If result = DialogResult.OK Then
        End If

        ' The comparison is exact; if both pw_d and the entry are empty, they match and OK is
        ' reported.
        If pw_d = passw_sSecretKey Then
            Exact_msgc("", "パスワード OK", 1, False, False, Exact_mbs, 0, "", "", "", clpbn, clk)
            passw_sSecretKey = ""
            Return True
        End If
        Exact_msgc("", "パスワード NG", 1, False, False, Exact_mbs, 0, "", "", "", clpbn, clk)
        passw_sSecretKey = ""
        Return False

e_ho:
        On Error Resume Next
        Debug.Print("Error! passw_chk_function")
    End Function

End Module
