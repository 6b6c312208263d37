''' <summary>
''' Takes a text entry in the CB_AC combo box, reformats it according to INI_D settings and passes
''' it on when the user confirms. On Load, cb_get reads the clipboard and may set gr_n and
''' excel_putm. fol_chk then makes sure the sys folder under the startup path exists, and
''' fm_main_ini loads the settings and fills the labels. Confirming with Enter or B_ac_set runs
''' GO_P, stores the text in F_ac_main_data and through wri_serchw, can type the text into a running
''' Excel window, and closes the form. Most handlers trap errors with On Error and only print a
''' debug message.
''' </summary>
Public Class z_F_ac_main
    ''' <summary>
    ''' Runs after the form is first displayed, so the selection and TopMost apply to the visible
    ''' window. Selecting all lets typing replace the text that fm_main_ini filled in from
    ''' read_serchw.
    ''' </summary>
    Private Sub F_ac_main_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        CB_AC.SelectAll()
        Me.TopMost = True
    End Sub

    ''' <summary>
    ''' Runs on every close: from B_ac_set, from B_ac_can or from the window's own close box.
    ''' </summary>
    Private Sub Fm_main_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error GoTo ERR_Detail

        If INI_D(0) Then
            RIREKI_WRITE()
        End If
        Exit Sub
ERR_Detail:
        On Error Resume Next
        Debug.Print("Error! Fm_main_FormClosing")
    End Sub
    ''' <summary>
    ''' sys_path_ac must be set before fol_chk uses it. cb_get runs before fm_main_ini, so gr_n and
    ''' excel_putm from the clipboard are in place before the settings load and the labels are
    ''' built.
    ''' </summary>
    Private Sub Fm_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ERR_Detail

        sys_path_ac = Application.StartupPath & "\sys"
        ' This stays empty unless B_ac_set stores the entry, so cancelling or closing the window
        ' leaves it blank.
        F_ac_main_data = ""

        cb_get()
        fol_chk()
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

        fm_main_ini()
        Exit Sub
ERR_Detail:
        On Error Resume Next
        Debug.Print("Error! Fm_main_Load")
    End Sub
    ''' <summary>
    ''' Timer1_Tick also calls this, so it must be repeatable. Each call runs INI_DEF before
    ''' INI_READ and then rebuilds the button text, the combo text and both group labels.
    ''' </summary>
    Public Sub fm_main_ini()
        On Error GoTo ERR_Detail
        INI_DEF()
        INI_READ()
        grn_set()
        If INI_D(0) Then
            ini_p()
        End If
        BT_OK.Text = INI_D(9)

        CB_AC.Select()
        CB_AC.Text = read_serchw()
        ' The labels wrap values in brackets; for example, a gr_n of 3 shows as "[ 3 ]".
        L_gr_n.Text = "[ " & gr_n & " ]"
        L_gr_na.Text = "[ " & read_grn(gr_n) & " ]"

        Exit Sub
ERR_Detail:
        On Error Resume Next
        Debug.Print("Error! fm_main_ini")
    End Sub

    ''' <summary>
    ''' Expects clipboard text shaped like Exact_AComp,autos_logno,&lt;number&gt;[,excel]. gr_n
    ''' takes the number whether or not it appears in gno_get, but only a match is saved through
    ''' wri_grn and can turn on excel_putm. A non-numeric third field makes Integer.Parse raise,
    ''' which jumps to the handler and leaves gr_n unchanged.
    ''' </summary>
    Public Sub cb_get()
        On Error GoTo ERR_Detail

        Dim sCBGet() As String
        gr_no_get()

        Dim i As Integer
        Dim sCBData As String

        ' With no text on the clipboard this stays empty, Split returns one element, and the check
        ' below skips the rest.
        sCBData = ""
        If Clipboard.ContainsText Then
            sCBData = Clipboard.GetText
        End If
        sCBGet = sCBData.Split(","c)
        ' UBound above 1 means at least three fields. "Exact_AComp,autos_logno,5" has UBound 2 and
        ' passes, while "a,b" has UBound 1 and is skipped.
        If 1 < UBound(sCBGet) Then
            If sCBGet(0) = "Exact_AComp" And sCBGet(1) = "autos_logno" Then
                Debug.Print(sCBGet(2))
                If rireki_check(sCBGet(2)) Then
                    gr_n = Integer.Parse(sCBGet(2))
                Else
                    gr_n = Integer.Parse(sCBGet(2))

                End If
                For i = 0 To UBound(gno_get)
                    If gr_n = Integer.Parse(gno_get(i)) Then
                        wri_grn("now_gr", gr_n)
                        ' The fourth field is read only when it exists, and the ToLower comparison
                        ' lets "EXCEL" or "Excel" match too.
                        If 2 < UBound(sCBGet) Then
                            If sCBGet(3).ToLower = "excel" Then
                                excel_putm = True
                            End If
                        End If
                        Exit For
                    End If
                Next
            End If
        End If

        Exit Sub
ERR_Detail:
        On Error Resume Next
        Debug.Print("Error! cb_get")
    End Sub

    Public Sub fol_chk()
        On Error GoTo ERR_Detail

        ' CreateDirectory also builds any missing parent folders; a failure only prints a debug
        ' message.
        If System.IO.Directory.Exists(sys_path_ac) = False Then
            System.IO.Directory.CreateDirectory(sys_path_ac)
        End If

        Exit Sub
ERR_Detail:
        On Error Resume Next
        Debug.Print("Error! fol_chk")
    End Sub

    Private Sub BT_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_OK.Click
        On Error Resume Next
        GO_P()
    End Sub

    Private Sub CB_acstop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_acstop.CheckedChanged
        On Error GoTo ERR_Detail

        ' Checking empties the drop-down list, and unchecking refills it through AUTO_CONP.
        If CB_acstop.Checked Then
            CB_AC.Items.Clear()
        Else
            AUTO_CONP()
        End If
        Exit Sub
ERR_Detail:
        On Error Resume Next
        Debug.Print("Error! CB_acstop_CheckedChanged")
    End Sub

    Public Sub GO_P()
        On Error GoTo ERR_Detail

        ' An empty entry only flashes the button red for half a second when INI_D(10) is set;
        ' nothing is converted or stored.
        If CB_AC.Text = "" Then
            If INI_D(10) Then
                BT_OK.BackColor = Color.Red
                ' DoEvents lets the new colour paint before Sleep blocks the UI thread.
                Application.DoEvents()
                System.Threading.Thread.Sleep(500)
            End If
            If INI_D(10) Then
                BT_OK.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Control)
            End If
        Else
            CB_AC.Text = CB_AC.Text.Trim
            CB_AC.Text = zh_ls_p()

            If INI_D(4) Then
                Clipboard.SetText(CB_AC.Text)
            End If

            ' Unless INI_D(3) is set, the entry goes to T_ADD and the list is refreshed, but only
            ' while CB_acstop is unchecked.
            If Not CBool(INI_D(3)) Then
                T_ADD()
                If Not CB_acstop.Checked Then
                    AUTO_CONP()
                End If
            End If

            If INI_D(10) Then
                BT_OK.BackColor = Color.Green
            End If
            ' This pause runs even when INI_D(10) is off, so each non-empty confirm blocks the UI
            ' for 500 ms.
            Application.DoEvents()
            System.Threading.Thread.Sleep(500)
            BT_OK.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Control)
        End If
        CB_AC.Select()
        Exit Sub
ERR_Detail:
        On Error Resume Next
        Debug.Print("Error! GO_P")
        ' Resets the colour so that an error partway through does not leave the button red or
        ' green.
        BT_OK.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Control)
    End Sub
    ''' <summary>
    ''' The conversions apply in the order wide, narrow, upper, lower. With both INI_D(5) and
    ''' INI_D(6) set the text ends narrow, and with both 7 and 8 set it ends lower case. For
    ''' example, "ab" with 5 and 7 set becomes full-width "ＡＢ".
    ''' </summary>
    Public Function zh_ls_p()
        On Error GoTo ERR_Detail

        Dim st_ph
        st_ph = CB_AC.Text
        If INI_D(5) Then '全角
            '半角から全角
            st_ph = StrConv(st_ph, vbWide)
        End If
        If INI_D(6) Then '半角
            '全角から半角
            st_ph = StrConv(st_ph, vbNarrow)
        End If
        If INI_D(7) Then
            st_ph = st_ph.ToUpper
        End If
        If INI_D(8) Then
            st_ph = st_ph.ToLower
        End If
        Return st_ph
' On error, the partly converted text is returned so the caller still gets a value.
ERR_Detail:
        On Error Resume Next
        Debug.Print("Error! zh_ls_p")
        Return st_ph
    End Function
    Private Sub BT_ME_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_ME.Click
        On Error Resume Next

        FM_AC.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        z_F_ac_option.Show()
    End Sub

    Private Sub B_ac_set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ac_set.Click
        On Error GoTo ERR_Detail

        ' GO_P runs first, so F_ac_main_data and wri_serchw receive the trimmed and converted
        ' text.
        GO_P()
        F_ac_main_data = CB_AC.Text
        wri_serchw(CB_AC.Text)

        ' An empty entry becomes a single space before the Excel step and the close.
        If CB_AC.Text = "" Then
            CB_AC.Text = " "
        End If
        If excel_putm = True Then
            Dim iProcs() As System.Diagnostics.Process
            ' Only the first EXCEL process found is activated. The sleeps give it time to take
            ' focus, and "{enter}" commits the cell. + ^ % ~ ( ) [ ] and braces in the text go in
            ' braces, so that SendKeys types them rather than reading them as key codes.
            iProcs = System.Diagnostics.Process.GetProcessesByName("EXCEL")
            If 0 < iProcs.Length Then
                AppActivate(iProcs(0).Id)
                System.Threading.Thread.Sleep(50)
                System.Windows.Forms.SendKeys.SendWait(System.Text.RegularExpressions.Regex.Replace(CB_AC.Text, "[+^%~(){}\[\]]", "{$0}"))
                System.Threading.Thread.Sleep(50)
                System.Windows.Forms.SendKeys.SendWait("{enter}")

            End If
        End If
        Me.Close()

        Exit Sub
ERR_Detail:
        On Error Resume Next
        Debug.Print("Error! B_ac_set_Click")
    End Sub

    Private Sub B_ac_can_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ac_can.Click
        On Error GoTo ERR_Detail
        ' Sets the fixed text "Exact Cancell" and closes without writing F_ac_main_data, which
        ' keeps the empty value set in Load.
        CB_AC.Text = "Exact Cancell"
        Me.Close()
        Exit Sub
ERR_Detail:
        On Error Resume Next
        Debug.Print("Error! B_ac_can_Click")

    End Sub

    Private Sub CB_AC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CB_AC.KeyDown
        On Error GoTo ERR_Detail
        ' Enter goes through B_ac_set, so confirming from the keyboard stores the value and closes
        ' the form just like the button.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            B_ac_set.PerformClick()
        End If
        Exit Sub
ERR_Detail:
        On Error Resume Next
        Debug.Print("Error! CB_AC_KeyDown")

    End Sub

    Private Sub B_gr_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_gr_n.Click
        On Error Resume Next
        z_F_ac_mgse.Show()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error GoTo ERR_Detail
        ' Checking CB_ini requests a reload. Clearing it before calling fm_main_ini makes each
        ' check reload once instead of on every tick.
        If CB_ini.Checked Then
            CB_ini.Checked = False
            fm_main_ini()
        End If
        Exit Sub
ERR_Detail:
        On Error Resume Next
        Debug.Print("Error! Timer1_Tick")
    End Sub

    Private Sub B_gr_na_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_gr_na.Click
        On Error Resume Next
        z_F_ac_mgna.Show()
    End Sub

    Private Sub CB_AC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_AC.SelectedIndexChanged

    End Sub
End Class
