''' <summary>
''' Options window that hides the main window while it is open and shows it again on close,
''' re-reading history and calling AUTO_CONP there when INI_D(0) is True. Its buttons back up the
''' history after confirmation, open the history file in Notepad or its folder, clear via clear_ac,
''' and run DBUG_R only when INI_D(1) is 100 or less. Dialogs go through the shared Emsg_t, Eb_num
''' and Exact_msg values.
''' </summary>
Public Class z_F_ac_option

    ''' <summary>
    ''' Setting TopMost after the first display keeps this window in front while the main window is
    ''' hidden.
    ''' </summary>
    Private Sub F_ac_option_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        '2012.02.10再表示用
        Me.TopMost = True
    End Sub

    Private Sub FM_acoption_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error GoTo jump
        '本体を表示
        z_F_ac_main.Visible = True
        '履歴再表示用
        If INI_D(0) = True Then
            RIREKI_READ()
            AUTO_CONP()
        End If
        Exit Sub
jump:
        On Error Resume Next
        Debug.Print("Error! FM_acoption_FormClosing")
    End Sub

    Private Sub FM_acoption_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo jump
        '固定ウインドウ
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ' RIREKI_WRITE runs once on load, before any button here can back up or open the history
        ' file.
        z_F_ac_main.Visible = False
        RIREKI_WRITE()
        'Gn設定
        L_gn.Text = gr_n
        Exit Sub
jump:
        On Error Resume Next
        Debug.Print("Error! FM_acoption_Load")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        ' Errors from clear_ac are ignored.
        clear_ac(True)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        On Error GoTo jump
        '現在の履歴データのバックアップ
        Emsg_t = "現在の履歴データをバックアップします。"
        Eb_num = 2
        Exact_msgbox()
        ' Exact_msgbox reads Emsg_t and Eb_num, which must be set first, and D_BACK runs only when
        ' it leaves Exact_msg at 1.
        If Exact_msg = 1 Then
            D_BACK()
        End If

        Exit Sub
jump:
        On Error Resume Next
        Debug.Print("Error! Button5_Click")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        On Error GoTo jump
        '編集（現在の履歴をバックアップ後に、ファイルを開く）
        Button4.BackColor = Color.Green

        Emsg_t = "現在の履歴データをバックアップします。"
        Eb_num = 2
        Exact_msgbox()
        If Exact_msg = 1 Then
            D_BACK()
        End If
        If IO.File.Exists(RIREKI_TF) = True Then
            ' The hint shows INI_D(1) as the maximum log count before the file opens.
            Dim h_er_m As String = "★編集方法★" & vbNewLine & "現在の最大LOG設定値は【" & INI_D(1) & "】です。" & vbNewLine & "●最大LOGより行数が多い場合は、下が切り捨てられます。" & vbNewLine & "●上のデータが最新で下が古いデータです。"
            Emsg_t = h_er_m
            Eb_num = 1
            Exact_msgbox()
            ' Notepad starts with RIREKI_TF as its argument, and this handler does not wait for it
            ' to exit.
            System.Diagnostics.Process.Start("Notepad", RIREKI_TF)
        Else
            Emsg_t = "ファイルがありません。消去したか、まだ使用していない為に作成されていません。"
            Eb_num = 1
            Exact_msgbox()
        End If

        Exit Sub
jump:
        On Error Resume Next
        Debug.Print("Error! Button4_Click")
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' A failure to open the folder is ignored.
        On Error Resume Next
        '履歴データのフォルダを開く
        System.Diagnostics.Process.Start(sys_path_ac)

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        On Error GoTo jump
        'DEBUG
        '限界数を超えた場合は表示しない
        If INI_D(1) > 100 Then
            Emsg_t = "最大LOG数が、100を超えるため、本機能は利用出来ません。"
            Eb_num = 1
            Exact_msgbox()
            Exit Sub
        End If

        DBUG_R()

        Exit Sub
jump:
        On Error Resume Next
        Debug.Print("Error! Button9_Click")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing raises FormClosing, which shows the main window again.
        Me.Close()
    End Sub

    Private Sub FM_acoption_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub
End Class
