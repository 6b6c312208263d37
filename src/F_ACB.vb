''' <summary>
''' Pastes a list of text lines one at a time into another window. The list comes from the clipboard
''' text or from a .txt file in the fdata folder, and it is held in z_M_main.c_data, shown in LB_cb,
''' with the current position in z_M_main.lb_selno. After Start, T_handle records the first
''' foreground window that is not this form as the target and sets start_f. A paste is triggered
''' either by holding a chosen key, polled in Timer1_Tick, or by the mouse passing over B_past.
''' Either way next_up activates the target, sends Ctrl+V and then puts the next line on the
''' clipboard. Option and file choices are saved through z_M_ini_file and restored at load.
''' </summary>
Public Class F_ACB

    ''' <summary>
    ''' Handle of the window that receives pastes. It is set at Start and on each T_handle tick, and
    ''' next_up brings it to the front before sending Ctrl+V.
    ''' </summary>
    Public awhund_m As Long

    ''' <summary>
    ''' Set by every T_mouse_leave tick and cleared when entering B_past fires a paste, so a second
    ''' paste needs the mouse to leave and the timer to tick again.
    ''' </summary>
    Public T_mouse_leave_f As Boolean   'マウスが出た判定
    ''' <summary>
    ''' Set by T_handle_Tick once a target is captured and cleared by B_stop. It gates B_past pastes
    ''' and the button's red colour.
    ''' </summary>
    Public start_f As Boolean   'スタートがおされているか
    
    ''' <summary>
    ''' Refreshed on every activation of this form, so T_handle_Tick can skip this form when picking
    ''' a target.
    ''' </summary>
    Public me_handole As Long   '自分のウィンドウハンドル
    '■ウィンドウを１つと決められている場合は、disable
    Public handle_one As Boolean    '開始時のハンドルを保持するか

    ''' <summary>
    ''' False until the end of Load. kind_exe uses it to tell the startup selection from later user
    ''' changes.
    ''' </summary>
    Public ini_end As Boolean



#Region "api定義"

    'Win api定義:ウィンドウを識別するハンドル値を取得する
    Declare Function GetForegroundWindow Lib "user32" () As Long

    ''' <summary>
    ''' ANSI version: copies at most cch characters of the window title into the caller's
    ''' preallocated lpString buffer.
    ''' </summary>
    Declare Function GetWindowText Lib "user32" Alias "GetWindowTextA" (ByVal hwnd As Long, ByVal lpString As String, ByVal cch As Long) As Long

    ''' <summary>
    ''' 開かれているウィンドウを最前面に表示
    ''' </summary>
    ''' <param name="hWnd">ウィンドウハンドル</param>
    ''' <remarks>
    ''' </remarks>
    Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As Long) As Long

    Private Declare Function GetActiveWindow Lib "USER32" () As Long
    '指定されているキーを確認
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Keys) As Short


#End Region





    ''' <summary>
    ''' Order matters: the fdata folder must exist before cb_add lists it. cbox_tserch must run
    ''' before ini_end becomes True so its selection change runs kind_exe in startup mode.
    ''' </summary>
    Private Sub F_main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Auto_Paste Ver.  " & My.Application.Info.Version.ToString
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.TopMost = True

        Call F_DATA_CHK()

        Call ini_ex()

        ' CB_KIND is still empty here, so SelectedItem is Nothing. The path ends in a separator,
        ' GetFileName gives "" and fdata_read returns at once.
        fdata_read(System.Windows.Forms.Application.StartupPath & "\fdata\" & CB_KIND.SelectedItem)

        T_mouse_leave.Enabled = True    'マウスがはなれたか確認するタイマースタート
        Label1.ForeColor = Color.Red

        'コンボボックスの内容をセット　クリップボードとファイルの数
        Call cb_add()

        'コンボボックスの前回の選択位置
        Call cbox_tserch()
        ini_end = True

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '指定されているキーを確認

        Dim key_det As Boolean

        ' GetAsyncKeyState sets the high bit while the key is down, which makes the Short
        ' negative.
        If R_ctrl.Checked = True And GetAsyncKeyState(Keys.ControlKey) < 0 Then
            key_det = True
        End If

        If R_harituke.Checked = True And GetAsyncKeyState(Keys.Alt) < 0 Then
            key_det = True
        End If

        If R_shift.Checked = True And GetAsyncKeyState(Keys.ShiftKey) < 0 Then
            key_det = True
        End If


        ' ones_f1 latches a press: holding Ctrl over five ticks pastes once, and it is reset only
        ' on a tick where none of the chosen keys is down.
        If key_det = True Then
            '次のデータをアクティブ
            If z_M_main.ones_f1 = False Then    '２重動作を抑止
                z_M_main.ones_f1 = True
                Call next_up()
            End If
        Else
            z_M_main.ones_f1 = False
        End If

        If R_harituke.Checked = True And start_f = True Then
            '「貼付」ボタンが押されていれば
            B_past.BackColor = Color.Red
        Else
            B_past.BackColor = Color.Gray
        End If


        ' Index 0 is the clipboard entry that cb_add adds first. An empty clipboard clears the
        ' list and sets lb_icount to 0.
        If CB_KIND.SelectedIndex = 0 Then
            If System.Windows.Forms.Clipboard.GetText = "" Then
                Label1.Text = "クリップボードにデータがありません。"
                LB_cb.Items.Clear()
                z_M_main.lb_icount = 0
            Else
                Label1.Text = ""
            End If

        Else
            Label1.Text = ""
        End If
    End Sub

    Private Sub F_ACB_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        me_handole = GetForegroundWindow()    '自分のウィンドウハンドルを取得
    End Sub

    Sub cbox_tserch()
        '前回の選択項目を探す
        Dim l_ini As String
        l_ini = z_M_ini_file.get_sys_ini("fdata")

        ' FindStringExact gives -1 when the saved name is no longer listed, such as a deleted
        ' file, and the clipboard entry is used instead. Setting SelectedIndex raises kind_exe.
        CB_KIND.SelectedIndex = CB_KIND.FindStringExact(l_ini)

        If CB_KIND.SelectedIndex = -1 Then
            CB_KIND.SelectedIndex = 0
        End If


    End Sub

    Sub cb_add()
        Dim l_id As String = String.Empty
        ' Rebuilds the list as the clipboard entry followed by each .txt file name. Only names are
        ' stored, and callers rebuild full paths from them.
        CB_KIND.Items.Clear()

        CB_KIND.Items.Add("クリップボード")


        For Each l_id In System.IO.Directory.GetFiles(System.Windows.Forms.Application.StartupPath & "\fdata\", "*.txt")
            CB_KIND.Items.Add(System.IO.Path.GetFileName(l_id))
        Next

    End Sub

    Sub F_DATA_CHK()
        Const C_FDATA_MAIN As String = "\fdata"

        Dim M_FDATA_MAIN As String = System.Windows.Forms.Application.StartupPath & C_FDATA_MAIN

        If System.IO.Directory.Exists(M_FDATA_MAIN) = True Then 'データ格納フォルダチェック
            'なにもしない
        Else
            System.IO.Directory.CreateDirectory(M_FDATA_MAIN)
        End If

    End Sub

    ''' <summary>
    ''' Splits the current clipboard text into lines and skips empty ones. For example "a", "", "b"
    ''' gives c_data(0)="a", c_data(1)="b" and two list items, so list index and c_data index always
    ''' match.
    ''' </summary>
    Sub ini_ex()
        Dim yyy_m As Integer
        Dim sr As System.IO.StringReader

        sr = New System.IO.StringReader(System.Windows.Forms.Clipboard.GetText())
        '元データの作成
        LB_cb.Items.Clear()
        Do While sr.Peek() > -1
            Dim line As String = sr.ReadLine()
            If line <> "" Then
                z_M_main.c_data(yyy_m) = line
                LB_cb.Items.Add(z_M_main.c_data(yyy_m))
                yyy_m = yyy_m + 1
            End If
        Loop
        sr.Close()

        '前回の状態を復活
        ini_ini()


        sw_ini()    '各種ボタンの過去設定


    End Sub

    Sub sw_ini()

        ' Setting Checked here raises the CheckedChanged handlers below, which write the value
        ' back to the ini.
        If z_M_ini_file.get_sys_ini("R_shift") = "True" Then
            R_shift.Checked = True
        End If

        If z_M_ini_file.get_sys_ini("R_ctrl") = "True" Then
            R_ctrl.Checked = True
        End If

        If z_M_ini_file.get_sys_ini("R_harituke") = "True" Then
            R_harituke.Checked = True
        End If

        ' At least one trigger is kept: with none saved, the paste-button mode is chosen.
        If R_shift.Checked = False And R_ctrl.Checked = False And R_harituke.Checked = False Then
            'すべてなし
            R_harituke.Checked = True
        End If


        If z_M_ini_file.get_sys_ini("CB_inc") = "True" Then
            CB_inc.Checked = True
        Else
            ' CB_inc ends unchecked only when the stored value is exactly "False". Any other
            ' value, such as an empty one, checks it.
            If z_M_ini_file.get_sys_ini("CB_inc") <> "False" Then
                CB_inc.Checked = True
            End If

        End If

    End Sub

    Sub ini_ini()

        ' lb_icount is the bound next_up checks before advancing. Selecting index 0 also raises
        ' LB_cb_SelectedIndexChanged.
        z_M_main.lb_icount = LB_cb.Items.Count

        If z_M_main.lb_icount <> 0 Then
            LB_cb.SelectedIndex = 0
            z_M_main.lb_selno = LB_cb.SelectedIndex
            System.Windows.Forms.Clipboard.SetDataObject(z_M_main.c_data(z_M_main.lb_selno), True)
        End If

    End Sub

    ''' <summary>
    ''' 次のデータを、ハンドルの前面へ送る
    ''' </summary>
    ''' <remarks></remarks>
    Sub next_up()

        ' T_handle stays off after this, so the target is fixed from the first paste until Start
        ' is pressed again.
        T_handle.Enabled = False    'handle_tickを一時停止


        SetForegroundWindow(awhund_m)
        ' Gives the target a moment to become foreground, because SendWait sends keys to whatever
        ' window has focus.
        System.Threading.Thread.Sleep(10)    'm秒待機


        ' Pastes the line already on the clipboard; the steps below only prepare the next one.
        SendKeys.SendWait("^v")

        If CB_inc.Checked = True Then               '「次の項目に自動移行」指定されていれば
            z_M_main.lb_selno = z_M_main.lb_selno + 1

            ' With 3 lines and lb_selno 1 → 2: 3 >= 3, so index 2 is selected. From 2 → 3: 3 >= 4
            ' fails, the clipboard is emptied and later triggers paste nothing.
            If z_M_main.lb_icount >= z_M_main.lb_selno + 1 Then
                ' Changing the selection also raises LB_cb_SelectedIndexChanged, which sets the
                ' same line on the clipboard.
                LB_cb.SelectedIndex = z_M_main.lb_selno
                System.Windows.Forms.Clipboard.SetDataObject(z_M_main.c_data(z_M_main.lb_selno), True)
            Else
                'もう存在しない場合、クリップボードをクリア
                System.Windows.Forms.Clipboard.SetDataObject(New DataObject)
            End If

        Else
            ' Without auto-advance the same line is put back, so each trigger pastes it again.
            System.Windows.Forms.Clipboard.SetDataObject(z_M_main.c_data(z_M_main.lb_selno), True)
        End If

    End Sub

    Private Function HandleKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs, ByVal vShow As String) As Boolean
        MsgBox("aa")

        HandleKeyDown = False
        ' F1 shows vShow as a popup at the cursor. Ctrl+C/V/X are forwarded to sender through late
        ' binding, and the function returns True after any key.
        If e.KeyCode = Keys.F1 Then
            Help.ShowPopup(Me, vShow, System.Windows.Forms.Cursor.Position)
        End If
        If e.KeyCode = Keys.C AndAlso e.Modifiers = Keys.Control Then
            sender.Copy()
        ElseIf e.KeyCode = Keys.V AndAlso e.Modifiers = Keys.Control Then
            sender.Paste()
        ElseIf e.KeyCode = Keys.X AndAlso e.Modifiers = Keys.Control Then
            sender.Cut()
        Else
            System.Console.WriteLine(String.Format("Modifiers:{0} KeyCode:{1} KeyData:{2} KeyValue:{3} ", e.Modifiers.ToString(), e.KeyCode.ToString(), e.KeyData.ToString(), e.KeyValue.ToString()))
        End If

        HandleKeyDown = True

    End Function


    'クリップボードのリストをクリックした時、そのテキストをクリップボードに送る
    Private Sub LB_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LB_cb.SelectedIndexChanged
        ' Clearing the list selects -1, which has no line.
        If LB_cb.SelectedIndex = -1 Then Exit Sub
        ' A clicked line becomes the next one to paste and the base that next_up advances from.
        z_M_main.lb_selno = LB_cb.SelectedIndex
        System.Threading.Thread.Sleep(10)
        System.Windows.Forms.Clipboard.SetDataObject(z_M_main.c_data(z_M_main.lb_selno), True)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' cb_add clears the combo and cbox_tserch reselects it. The selection change runs
        ' kind_exe, which may reload the chosen file.
        Call ini_ex()   'クリップボード全体の再読込

        Call cb_add()   'コンボボックスの内容をセット　クリップボードとファイルの数
        Call cbox_tserch()  'コンボボックスの前回の選択位置
    End Sub

    Private Sub Button1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove
        ' Hovering activates the form, and the Activated handler refreshes me_handole.
        Me.Activate()
    End Sub

    Private Sub F_main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    End Sub


    '「貼付」ボタンをクリックしたとき
    Private Sub B_past_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_past.Click
        MsgBox("クリックしないで下さい。" & Environment.NewLine & "このボタンは通過するだけです。")
    End Sub


    '「貼付」ボタンに入ったとき
    Private Sub B_past_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_past.MouseEnter
        ' Entering fires only in paste-button mode, after Start, and once T_mouse_leave has ticked
        ' since the last leave. Re-entering before that tick does nothing.
        If R_harituke.Checked = True Then
            If start_f = True Then
                If T_mouse_leave_f = True Then
                    T_mouse_leave_f = False

                    ' The timer stays off so the flag cannot turn True again until MouseLeave
                    ' restarts it.
                    T_mouse_leave.Enabled = False
                    Call next_up()
                End If
            End If
        End If

    End Sub

    '「貼付」ボタンから離れたとき
    Private Sub B_past_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_past.MouseLeave
        T_mouse_leave.Enabled = True    'マウスが離れた判定用タイマィオン
    End Sub

    Private Sub T_mouse_leave_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_mouse_leave.Tick
        ' Stays True while the timer runs, and the timer is enabled from Load onward, so the first
        ' entry works once it has ticked.
        T_mouse_leave_f = True  '退出判定ＯＮ
    End Sub


    Private Sub R_shift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R_shift.CheckedChanged
        Call z_M_ini_file.put_sys_ini("R_shift", R_shift.Checked)
    End Sub

    Private Sub R_ctrl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R_ctrl.CheckedChanged
        Call z_M_ini_file.put_sys_ini("R_ctrl", R_ctrl.Checked)
    End Sub
    Private Sub R_harituke_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R_harituke.CheckedChanged
        Call z_M_ini_file.put_sys_ini("R_harituke", R_harituke.Checked)
    End Sub


    Private Sub B_stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_stop.Click
        ' Only B_past pastes check start_f. Timer1_Tick's key triggers call next_up without it.
        start_f = False
        T_handle.Enabled = False
    End Sub


    Private Sub CB_inc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_inc.CheckedChanged
        Call z_M_ini_file.put_sys_ini("CB_inc", CB_inc.Checked)
    End Sub

    Private Sub B_start_Click(sender As Object, e As EventArgs) Handles B_start.Click

        ' SelectedIndex is never equal to Items.Count, so every start with lines selects the first.
        If LB_cb.Items.Count > 0 And (LB_cb.SelectedIndex = LB_cb.Items.Count) = False Then
            LB_cb.SelectedIndex = 0
        End If

        z_M_msgb.Exact_msgc("msg", "データを張り付けるウィンドウをクリックしてスタートします。", 1, False, False, z_M_msgb.Exact_mbs, 0, "", "", "", z_M_msgb.clpbn, z_M_msgb.clk)

        ' If this form is in front, awhund_m holds its own handle until T_handle_Tick finds
        ' another window.
        awhund_m = GetForegroundWindow()    '開始時のウィンドウを確定

        'ボタンが押されたらタイマーのイベントを開始
        T_handle.Enabled = True


    End Sub


    Private Sub T_handle_Tick(sender As Object, e As EventArgs) Handles T_handle.Tick


        Dim key_handl As Long
        key_handl = GetForegroundWindow()    'ハンドルの値を保持

        ' While enabled, each window the user brings forward other than this form becomes the
        ' target, until next_up or Stop turns the timer off.
        If me_handole <> key_handl Then 'ファイによらず、自分のウィンドウはさける
            awhund_m = key_handl
            Call forwindow_txt()
            start_f = True
        End If

    End Sub

    Sub forwindow_txt()

        Dim buf As String = String.Empty : Dim bufsize As Long
        'バッファサイズを設定
        buf = New String(Chr(0), 250)
        bufsize = Len(buf)

        ''ウィンドウのタイトルを取得
        Dim key_handl As Long
        ' Reads the foreground window again rather than awhund_m. Within T_handle_Tick both come
        ' from the same moment.
        key_handl = GetForegroundWindow()    'ハンドルの値を保持

        Dim retval As Long
        retval = GetWindowText(key_handl, buf, bufsize)

        L_past_win.Text = buf
    End Sub


    Private Sub CB_KIND_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_KIND.SelectedIndexChanged
        Call kind_exe()
    End Sub


    Sub kind_exe()

        Dim kc_flg As Boolean

        ' GetFileName leaves only the entry name, so the clipboard entry is matched by its text.
        If System.IO.Path.GetFileName(System.Windows.Forms.Application.StartupPath & "\fdata\" & CB_KIND.SelectedItem) = "クリップボード" Then
            kc_flg = True   'クリップボードの場合
        End If

        'CB_KINDのシンパターンの時は、必ずファイルを読み込みゆく
        If ini_end = True Or ini_end = False And kc_flg = False Then
            z_M_ini_file.put_sys_ini("fdata", CStr(CB_KIND.SelectedItem))
            ' For the clipboard entry fdata_read returns at once, and ini_ex re-reads the current
            ' clipboard.
            fdata_read(System.Windows.Forms.Application.StartupPath & "\fdata\" & CB_KIND.SelectedItem)

            Call ini_ex()
        End If

    End Sub


    ''' <summary>
    ''' フォルダをオープン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub B_fdata_sel_Click(sender As Object, e As EventArgs) Handles B_fdata_sel.Click

        ' Opens the fdata folder with the shell's default handler so files can be edited or added.
        System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath & "\fdata")

        Call z_M_msgb.Exact_msgc("msg", "ファイルの内容編集、ファイル追加を行って下さい。", 1, False, False, z_M_msgb.Exact_mbs, 0, "", "", "", z_M_msgb.clpbn, z_M_msgb.clk)

    End Sub

    Sub fdata_read(ByVal fpath As String)


        If System.IO.Path.GetFileName(fpath) = "" Then
            Exit Sub    'fpath読み込み未のときは、そのまま出る。（起動時に呼び出されたとき用）
        ElseIf System.IO.Path.GetFileName(fpath) = "クリップボード" Then
            Exit Sub    'クリップボードが選択された時、クリップボードの内容を読み直す必要なし。
        End If

        ' Reads with the system default ANSI encoding. Each line is joined with NewLine and the
        ' whole text goes to the clipboard, where ini_ex splits it again.
        Dim sr As New System.IO.StreamReader(fpath, System.Text.Encoding.Default)

        Dim lline As String
        Dim pasteline As String = String.Empty

        '**クリップボードに貼付
        Do While sr.Peek() >= 0
            lline = sr.ReadLine()
            pasteline = pasteline + lline + Environment.NewLine
        Loop

        '最終閉じる
        sr.Close()

        System.Windows.Forms.Clipboard.SetDataObject(pasteline, True)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' The list is left as is, but Timer1_Tick clears it while the clipboard entry is selected.
        System.Windows.Forms.Clipboard.Clear()

        MsgBox("クリップボードの内容をクリアしました。")

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        F_help.Show()

    End Sub

    Private Sub B_CBRe_Click(sender As Object, e As EventArgs) Handles B_CBRe.Click
        ' After load ini_end is True, so this always reloads the selected file or re-reads the
        ' clipboard.
        Call kind_exe()
    End Sub
End Class
