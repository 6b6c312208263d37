''' <summary>
''' Keeps a fixed-size input history for an auto-complete combo box, one history per numbered group,
''' and stores it and its settings as text and ini files under sys_path_ac. top_ex checks the
''' template ini files and rebuilds the sys folder. grn_set needs the group list that gr_no_get
''' fills, and ini_p needs the gr_n and RIREKI_TF that grn_set sets. RIREKI_D holds the oldest entry
''' at index 0 and the newest at INI_D(1)-1: stock_p moves new text to the top, RIREKI_WRITE saves
''' it, and AUTO_CONP rebuilds the list from a sorted copy. Every routine shares the module fields,
''' so INI_D(1) must be loaded before any array is sized.
''' </summary>
Module z_M_ac

    '  F_ac_main     -> Auto_complete-main

    '-------------------------------------
    '   変数の定義
    '-------------------------------------
    '   フォーム変数定義
    Public F_ac_main_data
    Public excel_putm As Boolean
    '   入力履歴最大数
    Public Const maxlog_n1 As Integer = 10000
    Public Const minlog_n As Integer = 5
    ''' <summary>
    ''' Default history size, written into INI_D(1) by INI_DEF.
    ''' </summary>
    Public Const D_RIREKI As Integer = 30
    Public Const maxlog_n1g As Integer = 9999
    Public Const minlog_n1g As Integer = 1000
    Public Const minlog_ng As Integer = 1

    ''' <summary>
    ''' Default written into INI_D(11) by INI_DEF.
    ''' </summary>
    Public Const d_menu As Integer = 3

    '   文字列連結用バッファ
    Public set_tmp As String

    '   一時保存用変数
    Public logn_ch As Boolean

    ''' <summary>
    ''' Base folder for every data file; the ini helpers below refuse to run while it is empty.
    ''' </summary>
    Public sys_path_ac As String
    ''' <summary>
    ''' Current group number, which names the group's log and ini files; 0 means no group, which
    ''' blanks the log paths and stops RIREKI_WRITE.
    ''' </summary>
    Public gr_n As Integer
    Public mnom_ch As Boolean

    Public gset_tmp As String

    '------  入力前自動補完用変数

    Public RIREKI_NN As Integer
    ''' <summary>
    ''' Twenty-one settings held as strings, indices 0 to 20 matching the lines of the group's ini
    ''' file; index 0 turns completion on, 1 is the history size and 2 picks the sort used by
    ''' AUTO_CONP.
    ''' </summary>
    Public INI_D(20) As String
    ''' <summary>
    ''' History entries, oldest at index 0 and newest at INI_D(1)-1; unfilled slots hold Nothing or
    ''' empty strings.
    ''' </summary>
    Public RIREKI_D() As String
    ''' <summary>
    ''' Sorted copy of RIREKI_D that feeds the combo box, kept apart so that sorting never disturbs
    ''' the history order.
    ''' </summary>
    Public A_COMP() As String

    ''' <summary>
    ''' Log path and its backup path, both set by grn_set from gr_n.
    ''' </summary>
    Public RIREKI_TF As String
    Public RIREKI_TFB As String

    '-----ver.2.0拡張
    Public gno_get() As String
    ''' <summary>
    ''' Values per group read by grn_read, index-aligned with gno_get; fixed at 1001 slots.
    ''' </summary>
    Public gno_d_tmp(1000) As String


    '  Massage対応_281012  入力履歴削除の確認（Yes/No）の方法修正
    Public Sub clear_ac(ByVal del_f As Boolean)
        On Error GoTo ERR_CLEARF
        ' With del_f True the user must confirm and the log file is deleted; with del_f False only
        ' the in-memory history and the list are reset.
        If del_f = False Then
        Else
            Emsg_t = "入力履歴データを削除します。"
            Eb_num = 2                ' [Yes/No] ボタンを表示
            Exact_msgbox()
            ' An answer of 1 continues; any other answer leaves the history untouched.
            If Exact_msg = 1 Then
            Else
                Exit Sub
            End If

        End If

        If System.IO.File.Exists(RIREKI_TF) = True And del_f = True Then
            System.IO.File.Delete(RIREKI_TF)
        End If
        ' ReDim without Preserve empties both arrays at the configured size.
        ReDim RIREKI_D(INI_D(1) - 1)
        ReDim A_COMP(INI_D(1) - 1)
        z_F_ac_main.CB_AC.Items.Clear()
        ' -1 marks an empty history, the same result NN_make gives when slot 0 is empty.
        RIREKI_NN = -1


        Exit Sub
ERR_CLEARF:
        Debug.Print("Error! clear_ac")
    End Sub

    Public Sub T_ADD()
        ' Any error raised inside stock_p is ignored here.
        On Error Resume Next
        Call stock_p()
    End Sub

    '-------------------------------------------
    '        テキストファイルから文字列の配列へ読み込む
    '-------------------------------------------
    Public Sub RIREKI_READ()
        On Error GoTo ERR_READ
        ' Resizing first clears the old entries, so slots beyond the end of the file stay Nothing.
        ReDim RIREKI_D(INI_D(1) - 1)

        If System.IO.File.Exists(RIREKI_TF) = True Then
            Dim i As Integer
            Dim sr As New System.IO.StreamReader(RIREKI_TF, System.Text.Encoding.GetEncoding(932))
            ' The file stores the newest entry first, so its first line fills the top index; with
            ' size 30 and a 3-line file, the lines land in 29, 28 and 27, and ReadLine's Nothing
            ' fills 26 down to 0.
            For i = (INI_D(1) - 1) To 0 Step -1
                RIREKI_D(i) = sr.ReadLine()
            Next
            Call NN_make()
            sr.Close()
        Else
            ' No file means an empty history.
            RIREKI_NN = -1
        End If
        Exit Sub
ERR_READ:
        Debug.Print("Error! RIREKI_READ")
    End Sub

    '-------------------------------------------
    '       入力履歴番号、RIREKI_NNの作成
    '-------------------------------------------
    Public Sub NN_make()
        On Error GoTo ERR_SORT
        Dim n As Integer
        ' Scans from index 0 to the first empty slot; a Nothing slot also compares equal to "".
        For n = 0 To (INI_D(1) - 1)
            If RIREKI_D(n) = "" Then
                Exit For
            End If
        Next
        ' After Exit For, n is the first empty index, so the result is -1 if slot 0 is empty and
        ' INI_D(1)-1 if no slot is.
        RIREKI_NN = n - 1
        Exit Sub
ERR_SORT:
        Debug.Print("Error! NN_make")
    End Sub

    '-------------------------------------------
    '       入力履歴をテキストファイルにする
    '-------------------------------------------
    Public Sub RIREKI_WRITE()
        On Error GoTo ERR_WRITE
        ' Group 0 has no log path, so nothing is saved.
        If gr_n = 0 Then Exit Sub
        ' Deleting first makes the append-mode writer start a fresh file.
        If System.IO.File.Exists(RIREKI_TF) = True Then
            System.IO.File.Delete(RIREKI_TF)
        End If
        Dim i As Integer
        Dim sw As New System.IO.StreamWriter(RIREKI_TF, True, System.Text.Encoding.GetEncoding(932))
        ' Writes from the top index down, the order RIREKI_READ reads back, so saving and loading
        ' keeps every position.
        For i = (INI_D(1) - 1) To 0 Step -1
            sw.WriteLine(RIREKI_D(i))
        Next

        sw.Close()
        Call NN_make()
        Exit Sub
ERR_WRITE:
        Debug.Print("Error! RIREKI_WRITE")
    End Sub

    '-------------------------------------------
    '       履歴データストック  _V_2.1.0_141125
    '                                         (重複削除修正）
    '-------------------------------------------
    Public Sub stock_p()
        Dim MA_flag As Boolean
        On Error GoTo ERR_STP
        Dim i, j As Integer
        Dim d0 As String

        ' The combo box's current text is the entry to record.
        d0 = z_F_ac_main.CB_AC.Text

        For i = 0 To (INI_D(1) - 1)

            ' A match is moved to the top instead of being stored twice: with size 30 and a match
            ' at index 5, slots 6 to 29 shift down to 5 to 28 and the text goes into 29.
            If RIREKI_D(i) = d0 Then
                MA_flag = True
                ' The upper bound reduces to INI_D(1)-2, so j+1 never passes the last index.
                For j = i To (i + (INI_D(1) - 1 - i) - 1)
                    RIREKI_D(j) = RIREKI_D(j + 1)
                Next j
                RIREKI_D(INI_D(1) - 1) = d0
                Exit For
            Else
                MA_flag = False
            End If
        Next i

        ' With no match, the oldest entry at index 0 is dropped, everything shifts down one slot,
        ' and the new text takes the top slot.
        If MA_flag = False Then

            Dim k As Integer
            For k = 0 To (INI_D(1) - 1 - 1)
                RIREKI_D(k) = RIREKI_D(k + 1)
            Next k
            RIREKI_D(INI_D(1) - 1) = d0
        End If

        Exit Sub
ERR_STP:
        Debug.Print("Error! stock_p")
    End Sub

    '-------------------------------------------
    '       どの処理を行っているかがわかる、処理名のみの文字列の返却セット
    '-------------------------------------------
    Public Function HPRO_P()
        ' Returns the name of the running process; Close and Dispose release the Process object.
        On Error GoTo ERR_HPRO
        Dim myProcess As System.Diagnostics.Process
        myProcess = System.Diagnostics.Process.GetCurrentProcess()
        HPRO_P = myProcess.ProcessName
        myProcess.Close()
        myProcess.Dispose()
        Exit Function
ERR_HPRO:
        Debug.Print("Error! HPRO_P")
    End Function


    '-------------------------------------------
    '       入力文字と、履歴を比較し、同じ番号の履歴と一緒なら、True
    '　　　　　　　　　　　　　　　　　　　違えばFalse　+　RIREKI_Dの最後の項目に文字を書く。
    '-------------------------------------------
    Public Function D_MATCH(ByVal IN_T As String)
        On Error GoTo ERR_DMATCH
        Dim i As Integer


        ' Returns True at the first slot equal to IN_T.
        For i = 0 To (INI_D(1) - 1)
            If RIREKI_D(i) = IN_T Then
                D_MATCH = True
                Exit Function
            End If
        Next
        ' With no match, the top slot is overwritten with the combo box text, not IN_T, and
        ' nothing is shifted, so the newest entry is replaced.
        RIREKI_D(INI_D(1) - 1) = z_F_ac_main.CB_AC.Text
        D_MATCH = False

        Exit Function
ERR_DMATCH:
        Debug.Print("Error! D_MATCH")
    End Function

    '-------------------------------------------
    '       履歴を最新のものにする（別ファイルとしてコピーを作る）
    '-------------------------------------------
    Public Sub D_BACK()
        On Error GoTo ERR_DBACK


        ' Overwrites any earlier backup; if the log file is missing, the error goes to the handler
        ' and no message appears.
        System.IO.File.Copy(RIREKI_TF, RIREKI_TFB, True)
        Emsg_t = RIREKI_TFB + vbCrLf + "として、現状ファイルをバックアップしました。"
        Eb_num = 1                ' OKボタンのみ
        Exact_msgbox()
        Exit Sub
ERR_DBACK:
        Debug.Print("Error! D_BACK")
    End Sub

    Public Sub ini_p()
        On Error GoTo ERR_ML
        ' Defaults come first so that the group's ini file, read next, overrides them; the arrays
        ' are then sized from the loaded INI_D(1) before the history is read into them.
        Call INI_DEF()
        Call INI_READ()
        ReDim RIREKI_D(INI_D(1) - 1)
        ReDim A_COMP(INI_D(1) - 1)
        Call RIREKI_READ()
        Call AUTO_CONP()
        z_F_ac_main.CB_AC.Select()

        Exit Sub
ERR_ML:
        Debug.Print("Error! Fm_main_Load")
    End Sub

    '-------------------------------------------
    '       初期設定ファイルをテキストファイルに書く
    '-------------------------------------------
    Public Sub INI_WRITE()
        On Error GoTo ERR_INI_WRITE

        Dim i As Integer
        Dim Path As String
        ' One settings file per group, named by gr_n.
        Path = sys_path_ac + "\Exact_AComp" + CStr(gr_n) + ".ini"

        If (System.IO.File.Exists(Path) = True) Then
            System.IO.File.Delete(Path)
        End If
        Dim sw As New System.IO.StreamWriter(Path, True, System.Text.Encoding.GetEncoding(932))


        ' Always writes all 21 slots, one per line, including those INI_DEF never sets.
        For i = 0 To 20

            sw.WriteLine(INI_D(i))

        Next
        sw.Close()
        Exit Sub
ERR_INI_WRITE:
        Debug.Print("Error! INI_WRITE")
    End Sub

    '-------------------------------------------
    '       ファイルから、初期設定の変数へ代入
    '-------------------------------------------
    Public Sub INI_READ()
        On Error GoTo ERR_INI_READ

        Dim i As Integer

        Dim Path As String
        Path = sys_path_ac + "\Exact_AComp" + CStr(gr_n) + ".ini"

        ' A missing file leaves the current values, usually the INI_DEF defaults; a short file
        ' leaves Nothing in the remaining slots.
        If System.IO.File.Exists(Path) = True Then
            Dim str As New System.IO.StreamReader(Path, System.Text.Encoding.GetEncoding(932))
            For i = 0 To 20
                INI_D(i) = str.ReadLine()
            Next
            str.Close()
        End If
        Exit Sub
ERR_INI_READ:
        Debug.Print("Error! INI_READ")

    End Sub

    '-------------------------------------------
    '       全項目デフォルト値セット
    '-------------------------------------------
    Public Sub INI_DEF()
        On Error GoTo ERR_INI_DEF
        ' Only indices 0 to 11 get defaults; booleans and numbers are stored in string form, such
        ' as "True" and "30".
        INI_D(0) = True
        INI_D(1) = D_RIREKI
        INI_D(2) = 1
        INI_D(3) = False
        INI_D(4) = True
        INI_D(5) = False
        INI_D(6) = False
        INI_D(7) = False
        INI_D(8) = False
        INI_D(9) = "OK"
        INI_D(10) = True
        INI_D(11) = d_menu

        Exit Sub
ERR_INI_DEF:
        Debug.Print("Error! INI_DEF")
    End Sub

    Public Sub grn_set()
        On Error GoTo ERR_GRNSET

        ' The stored current group is used only if gr_no_get found a file for it; otherwise the
        ' first group found is used.
        If read_grn("now_gr") <> "" Then
            If (rireki_check(read_grn("now_gr"))) Then
                gr_n = Integer.Parse(read_grn("now_gr"))
            Else
                ' Needs gno_get filled by gr_no_get; if it is empty, the index error goes to the
                ' handler.
                gr_n = Integer.Parse(gno_get(0))

            End If

        Else
            ' With no stored group, gr_n keeps its old value and the group management form opens.
            Emsg_t = "履歴No.がまだ作成されていません。新規作成して下さい。"
            Eb_num = 1
            Call Exact_msgbox()
            z_F_ac_mgn.Show()
        End If

        If gr_n <> 0 Then

            RIREKI_TF = sys_path_ac + "\Exact_AComp_log" + CStr(gr_n) + ".txt"
            RIREKI_TFB = sys_path_ac + "\Exact_AComp_log" + CStr(gr_n) + ".bak"
        Else
            RIREKI_TF = ""
            RIREKI_TFB = ""
        End If

        Exit Sub
ERR_GRNSET:
        Debug.Print("Error! grn_set")
    End Sub

    '   入力自動補完機能
    Public Sub AUTO_CONP()
        On Error GoTo ERR_AUTO
        Dim j As Integer
        ' INI_D(0) is a string, converted to Boolean for this test.
        If INI_D(0) = True Then


            ' The clone keeps RIREKI_D in history order while A_COMP is sorted.
            A_COMP = CType(RIREKI_D.Clone, String())

            ' "1" sorts ascending, "2" sorts descending, and any other value keeps history order,
            ' oldest first.
            Select Case INI_D(2)

                Case "1"
                    Array.Sort(A_COMP)

                Case "2"
                    Array.Sort(A_COMP)
                    Array.Reverse(A_COMP)

                Case Else
            End Select

            z_F_ac_main.CB_AC.Items.Clear()

            For j = 0 To (INI_D(1) - 1)
                ' Empty and Nothing slots are left out of the list.
                If Not A_COMP(j) = "" Then
                    z_F_ac_main.CB_AC.Items.Add(A_COMP(j))
                End If


            Next
            ' Suggestions come only from the items just added.
            z_F_ac_main.CB_AC.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            z_F_ac_main.CB_AC.AutoCompleteSource = AutoCompleteSource.ListItems

        Else
            ' With completion off, the list is simply emptied.
            z_F_ac_main.CB_AC.Items.Clear()
        End If


        Exit Sub
ERR_AUTO:
        Debug.Print("Error! AUTO_CONP")
    End Sub

    Public Sub wri_serchw(ByVal serchw As String)
        If sys_path_ac = "" Then
            MsgBox("error! sys_path_acがセットされていません。")

        Else
            ' Stores serchw in section sys of the current group's jb ini file.
            Call PutIni("sys", "serchw", serchw, sys_path_ac + "\Exact_AComp_jb" + CStr(gr_n) + ".ini")
        End If

    End Sub

    Public Function read_serchw()
        If sys_path_ac = "" Then
            MsgBox("error! sys_path_acがセットされていません。")

        Else
            ' With sys_path_ac empty, the function returns Nothing after the message.
            read_serchw = GetIni("sys", "serchw", "", sys_path_ac + "\Exact_AComp_jb" + CStr(gr_n) + ".ini")
        End If

    End Function

    Public Sub wri_gr_n(ByVal gr_n As String)

        If sys_path_ac = "" Then
            MsgBox("error! sys_path_acがセットされていません。")

        Else
            ' The parameter hides the module's gr_n, so the file name comes from the passed
            ' string, not from the current group.
            Call PutIni("sys", "gr_n", gr_n, sys_path_ac + "\Exact_AComp_jb" + gr_n + ".ini")
        End If

    End Sub

    Public Function read_gr_n()
        If sys_path_ac = "" Then
            MsgBox("error! sys_path_acがセットされていません。")

        Else
            ' Unlike wri_gr_n, this reads the file of the module's current gr_n.
            read_gr_n = GetIni("sys", "gr_n", "", sys_path_ac + "\Exact_AComp_jb" + CStr(gr_n) + ".ini")

        End If
    End Function

    Public Sub wri_grn(ByVal gn As String, ByVal gna As String)
        If sys_path_ac = "" Then
            MsgBox("error! sys_path_acがセットされていません。")

        Else
            ' Writes key gn with value gna into the shared group list file.
            Call PutIni("sys", gn, gna, sys_path_ac + "\Exact_AComp_gr.ini")
        End If
    End Sub

    Public Function read_grn(ByVal gr_n As String)
        If sys_path_ac = "" Then
            MsgBox("error! sys_path_acがセットされていません。")

        Else
            ' Here gr_n is the key name and hides the module field; a missing key yields the
            ' empty-string default.
            read_grn = GetIni("sys", gr_n, "", sys_path_ac + "\Exact_AComp_gr.ini")

        End If
    End Function

    '------  Ver2.0 拡張

    Public Sub gr_no_get()
        On Error GoTo ERR_GRNO_GET


        If sys_path_ac = "" Then
            MsgBox("error! sys_path_acがセットされていません。")

            Exit Sub
        End If

        ' Searches sys_path_ac and all its subfolders for the per-group jb files.
        Dim fs As String() = System.IO.Directory.GetFiles(sys_path_ac, "Exact_AComp_jb*.*", System.IO.SearchOption.AllDirectories)
        ' With no files, UBound is -1 and gno_get becomes an empty array.
        ReDim gno_get(UBound(fs))
        Dim kn As String
        Dim i As Integer
        For i = 0 To UBound(fs)
            kn = System.IO.Path.GetFileNameWithoutExtension(fs(i))
            ' "Exact_AComp_jb" is 14 characters, so taking from character 15 leaves the group
            ' number: "Exact_AComp_jb1000" gives "1000".
            gno_get(i) = Mid(kn, 15, Len(kn))
        Next i

        Exit Sub
ERR_GRNO_GET:
        Debug.Print("Error! gr_no_get")

    End Sub

    Public Sub grn_read()
        On Error GoTo ERR_GRN_READ
        Dim i As Integer

        ' More than 1001 groups raise an index error, and the handler ends the loop.
        For i = 0 To UBound(gno_get)
            gno_d_tmp(i) = read_grn(gno_get(i))
        Next i
        Exit Sub

ERR_GRN_READ:
        Debug.Print("Error! grn_read")

    End Sub

    '-------------------------------------------
    '       履歴ファイルリストに同じ履歴ファイル名があるかチェック
    '-------------------------------------------
    Public Function rireki_check(ByVal chk_d As String)
        Dim i As Integer
        On Error GoTo ERR_RRKCHECK
        Dim ret As Boolean
        ret = False


        ' Linear scan that stops at the first empty entry or at a match; running past the end of
        ' gno_get raises an error whose handler still returns False.
        Do

            If gno_get(i) = "" Then
                Exit Do
            ElseIf gno_get(i) = chk_d Then
                ret = True
                Exit Do
            Else
                i = i + 1
            End If
        Loop

        rireki_check = ret
        Exit Function
ERR_RRKCHECK:
        Debug.Print("Error! rireki_check")
        rireki_check = ret
    End Function

    '   条件不足で起動不可の場合、すぐに終了させる。

    Public Sub top_ex()

        ' End closes the application at once when a template file is missing.
        If ini_ex() = False Then
            End
        End If
        Call sys_fjilech()

    End Sub

    Public Function ini_ex()
        ' true 続行 / false 終了。
        ini_ex = True

        If System.IO.File.Exists(Application.StartupPath + "\Exact_AComp_gr.ini") Then

        Else
            MsgBox(System.Windows.Forms.Application.StartupPath + "\Exact_AComp_gr.ini" + "　がありません。" + vbCrLf + "再インストールまたはファイルをコピーして下さい。")

            ini_ex = False
        End If

        ' Both files are checked even when the first is missing, so each missing file gets its own
        ' message.
        If System.IO.File.Exists(Application.StartupPath + "\Exact_AComp_jb1000.ini") Then

        Else
            MsgBox(System.Windows.Forms.Application.StartupPath + "\Exact_AComp_jb1000.ini" + "　がありません。" + vbCrLf + "再インストールまたはファイルをコピーして下さい。")

            ini_ex = False
        End If
    End Function

    Public Function sys_fjilech()
        On Error GoTo ERR_SYS_EXCH
        Dim as_exist As String
        sys_fjilech = False
        as_exist = String.Empty

        Dim file As String
        ' Listing a sys folder that does not exist throws and jumps to the handler.
        For Each file In System.IO.Directory.GetFiles( _
         Application.StartupPath + "\sys\", "*.*")

            as_exist = file
            sys_fjilech = True
        Next

        ' A folder with at least one file exits here returning True; an empty folder falls through
        ' into ERR_SYS_EXCH, returning False and rebuilding the folder.
        If sys_fjilech = False Then
        Else
            Exit Function
        End If
ERR_SYS_EXCH:
        Call sys_fini()
    End Function

    Public Sub sys_fini()
        ' Resume Next lets each step run even if an earlier one fails.
        On Error Resume Next
        If System.IO.Directory.Exists(Application.StartupPath + "\sys\") = False Then
        Else
            ' The folder is removed with its contents, then recreated with fresh copies of the two
            ' template ini files from the application folder.
            System.IO.Directory.Delete(Application.StartupPath + "\sys\", True)
        End If
        System.IO.Directory.CreateDirectory(Application.StartupPath + "\sys\")
        System.IO.File.Copy(Application.StartupPath + "\Exact_AComp_gr.ini", Application.StartupPath + "\sys\Exact_AComp_gr.ini", True)
        System.IO.File.Copy(Application.StartupPath + "\Exact_AComp_jb1000.ini", Application.StartupPath + "\sys\Exact_AComp_jb1000.ini", True)

    End Sub

    Public Sub DBUG_R()

        On Error GoTo ERR_DBUG_R
        Dim i As Integer
        Dim print_t As String = ""
        ' Dumps only INI_D 0 to 10, then every history slot and sorted slot, to the console, a
        ' message box and the clipboard; Nothing slots print as empty brackets.
        For i = 0 To 10
            Dim a = "INI_D( " + CStr(i) + ")=【" + INI_D(i) + "】"
            Console.WriteLine(a)
            print_t = print_t + a + vbCrLf
        Next
        Dim b As String = ""
        For i = 0 To (INI_D(1) - 1)
            Dim a = "RIREKI_D( " + CStr(i) + ")=【" + RIREKI_D(i) + "】"
            Console.WriteLine(a)
            b = b + a + vbCrLf
        Next

        Dim C As String = ""
        For i = 0 To (INI_D(1) - 1)
            Dim a = "A_COMP( " + CStr(i) + ")=【" + A_COMP(i) + "】"
            Console.WriteLine(a)
            C = C + a + vbCrLf

        Next

        Dim D_data As String = print_t + vbCrLf + b + vbCrLf + C

        Emsg_t = D_data + vbCrLf + "クリップボードにも入れました。"
        Eb_num = 1                ' OKボタンのみ
        Exact_msgbox()
        ' The clipboard is set only after the message box returns.
        Clipboard.SetText(D_data)

        Exit Sub
ERR_DBUG_R:
        Debug.Print("Error! DBUG_R")

    End Sub
End Module
