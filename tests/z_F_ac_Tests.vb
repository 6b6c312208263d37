Imports System.IO
Imports Auto_Paste

''' <summary>
''' The fixture runs on an STA thread for the clipboard and the forms.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class z_F_ac_Tests
    ''' <summary>
    ''' The "sys" folder under the startup path, where the input keeps its ini and history files.
    ''' </summary>
    Private sys As String

    ''' <summary>
    ''' Before each test the module's sys path is pointed at that folder and sys_fini runs. The last
    ''' test shows that sys_fini leaves only the two shipped ini files. The clipboard is set to "x"
    ''' so that no history No. marker from an earlier test remains.
    ''' </summary>
    <SetUp> Public Sub Fresh_sys()
        sys = Path.Combine(StartupPath, "sys")
        z_M_ac.sys_path_ac = StartupPath & "\sys"
        z_M_ac.sys_fini()
        Clipboard.SetText("x")
    End Sub

    <TearDown> Public Sub Close()
        CloseAll()
    End Sub

    ''' <summary>
    ''' Button11 of the menu shows the example caller form.
    ''' </summary>
    Private Function Caller() As z_F_ac_呼び出し元の例
        Forms.z_F_main.Show()
        Forms.z_F_main.Button11.PerformClick()
        Return Forms.z_F_ac_呼び出し元の例
    End Function

    ''' <summary>Opens the input from the caller's button; returns the input window.</summary>
    Private Function Input(button As Button) As z_F_ac_main
        ' The 100 ms pump gives the input form time to load and show.
        button.PerformClick()
        Pump(100)
        Return Forms.z_F_ac_main
    End Function

    ''' <summary>
    ''' Types the text, confirms it, then pumps for up to 1 s until the caller form is enabled
    ''' again, which signals that the result has been delivered.
    ''' </summary>
    Private Sub Enter(button As Button, text As String)
        Dim ac = Input(button)
        ac.CB_AC.Text = text
        ac.B_ac_set.PerformClick()
        Pump(1000, Function() button.FindForm().Enabled)
    End Sub

    ''' <summary>
    ''' Reads the current No.'s log, Exact_AComp_log&lt;gr_n&gt;.txt, as Shift-JIS and skips blank
    ''' lines.
    ''' </summary>
    Private Function History() As String()
        Return File.ReadAllLines(Path.Combine(sys, "Exact_AComp_log" & z_M_ac.gr_n & ".txt"), Text.Encoding.GetEncoding(932)).Where(Function(l) l <> "").ToArray()
    End Function

    ''' <summary>
    ''' The text is trimmed ("  hello " becomes "hello") and reaches the caller's button and the
    ''' clipboard. Entering hello, world and hello again leaves the history as hello, world: newest
    ''' first, with no duplicate.
    ''' </summary>
    <Test> Public Sub Input_reaches_the_caller_and_the_history()
        Dim c = Caller()
        Enter(c.Button1, "  hello ")
        Assert.IsTrue(c.Enabled)
        Assert.AreEqual("hello", c.Button1.Text)
        Assert.AreEqual("hello", Clipboard.GetText())
        Enter(c.Button1, "world")
        Enter(c.Button1, "hello")
        Assert.AreEqual({"hello", "world"}, History())

        Dim ac = Input(c.Button1)
        Assert.AreEqual({"hello", "world"}, ac.CB_AC.Items.Cast(Of String).ToArray())
        ' CB_acstop empties the candidate list while it is checked, and clearing it restores both
        ' entries.
        ac.CB_acstop.Checked = True
        Assert.AreEqual(0, ac.CB_AC.Items.Count)
        ac.CB_acstop.Checked = False
        Assert.AreEqual(2, ac.CB_AC.Items.Count)
        ' Cancelling discards "zzz", and the caller keeps "hello".
        ac.CB_AC.Text = "zzz"
        ac.B_ac_can.PerformClick()
        Pump(500, Function() c.Enabled)
        Assert.AreEqual("hello", c.Button1.Text)
    End Sub

    ''' <summary>
    ''' Button12 opens a caller with two buttons; each result must land only on the button that
    ''' opened the input.
    ''' </summary>
    <Test> Public Sub With_two_callers_the_result_goes_to_the_button_that_opened_the_input()
        Forms.z_F_main.Show()
        Forms.z_F_main.Button12.PerformClick()
        Dim c = Forms.z_F_ac_呼び出し元の例2
        Dim before = c.Button1.Text
        Enter(c.Button2, "second")
        Assert.AreEqual("second", c.Button2.Text)
        Assert.AreEqual(before, c.Button1.Text)
        Enter(c.Button1, "first")
        Assert.AreEqual("first", c.Button1.Text)
        Assert.AreEqual("second", c.Button2.Text)
    End Sub

    ''' <summary>
    ''' The clipboard text "Exact_AComp,autos_logno,&lt;No&gt;" switches to that No. when it exists
    ''' (2000 is created first) and makes it now_gr. The unknown 7777 leaves 2000 in place.
    ''' </summary>
    <Test> Public Sub The_clipboard_marker_selects_an_existing_history_No()
        z_M_ac.wri_gr_n("2000")
        Dim c = Caller()
        Clipboard.SetText("Exact_AComp,autos_logno,2000")
        Dim ac = Input(c.Button1)
        Assert.AreEqual("[ 2000 ]", ac.L_gr_n.Text)
        Assert.AreEqual("2000", z_M_ac.read_grn("now_gr"))
        ac.Close()
        Pump(500, Function() c.Enabled)
        Clipboard.SetText("Exact_AComp,autos_logno,7777")
        ac = Input(c.Button1)
        Assert.AreEqual("[ 2000 ]", ac.L_gr_n.Text)
    End Sub

    ''' <summary>
    ''' BT_ME hides the input and opens FM_AC with the default limit of 30.
    ''' </summary>
    <Test> Public Sub Settings_are_saved_per_No_and_in_force_after_the_reload()
        Dim c = Caller()
        Dim ac = Input(c.Button1)
        ac.BT_ME.PerformClick()
        Dim s = Forms.FM_AC
        Assert.IsFalse(ac.Visible)
        Assert.AreEqual(30D, s.NUD_log.Value)
        s.NUD_log.Value = 5
        s.CB_7.Checked = True
        s.TB_9.Text = "確認"
        Answer(Press("OK"))
        s.B_save.PerformClick()
        Assert.AreEqual("保存しました。", Shown(0))
        Pump(500, Function() ac.BT_OK.Text = "確認")
        Assert.IsTrue(ac.Visible)
        Assert.AreEqual("5", z_M_ac.INI_D(1))
        Assert.AreEqual("5", File.ReadAllLines(Path.Combine(sys, "Exact_AComp1000.ini"))(1))
        ac.Close()
        ' Six entries at a limit of 5 keep the newest five, A6 down to A2, upper-cased under the
        ' settings just saved.
        For Each t In {"a1", "a2", "a3", "a4", "a5", "a6"}
            Enter(c.Button1, t)
        Next
        Assert.AreEqual("A6", c.Button1.Text)
        Assert.AreEqual({"A6", "A5", "A4", "A3", "A2"}, History())

        ac = Input(c.Button1)
        ac.BT_ME.PerformClick()
        Forms.FM_AC.NUD_log.Value = 40
        ' Cancelling FM_AC discards the 40, so INI_D(1) stays "5".
        Forms.FM_AC.B_can.PerformClick()
        Assert.AreEqual("5", z_M_ac.INI_D(1))
    End Sub

    <Test> Public Sub History_edit_clears_backs_up_and_lists_the_data()
        Dim c = Caller()
        Enter(c.Button1, "keep")
        Dim ac = Input(c.Button1)
        ' Button1 of the input opens z_F_ac_option. Button5 answers two messages and leaves a .bak
        ' copy of the log.
        ac.Button1.PerformClick()
        Dim o = Forms.z_F_ac_option
        Answer(Press("OK"), Press("OK"))
        o.Button5.PerformClick()
        Assert.IsTrue(File.Exists(Path.Combine(sys, "Exact_AComp_log1000.bak")))
        Answer(Press("OK"))
        ' Button9 lists INI_D and RIREKI_D in the third message, where "keep" appears at RIREKI_D(
        ' 29) with 30 lines set, and puts A_COMP text on the clipboard.
        o.Button9.PerformClick()
        Assert.That(Shown(2), Does.Contain("INI_D( 1)=【30】").And.Contain("RIREKI_D( 29)=【keep】"))
        Assert.That(Clipboard.GetText(), Does.Contain("A_COMP("))
        ' Answered NG, Button3 keeps RIREKI_TF; answered OK, it deletes the file, and Button1 then
        ' leaves the input with no candidates.
        Answer(Press("NG"))
        o.Button3.PerformClick()
        Assert.IsTrue(File.Exists(z_M_ac.RIREKI_TF))
        Answer(Press("OK"))
        o.Button3.PerformClick()
        Assert.IsFalse(File.Exists(z_M_ac.RIREKI_TF))
        o.Button1.PerformClick()
        Assert.AreEqual(0, ac.CB_AC.Items.Count)
    End Sub

    <Test> Public Sub Edit_backs_up_and_opens_the_history_in_Notepad()
        ' A Notepad ahead of the stand-in on PATH notes the file it is given, then runs the stand-in.
        Dim bin = Path.Combine(Path.GetTempPath(), "ap_notepad")
        Directory.CreateDirectory(bin)
        ' The script writes its first argument to "opened", then removes the first PATH entry
        ' (${PATH#*:}) and runs the next Notepad found.
        File.WriteAllText(Path.Combine(bin, "Notepad"), "#!/bin/sh" & vbLf & "printf %s ""$1"" > " & bin & "/opened" & vbLf & "PATH=${PATH#*:} exec Notepad ""$1""" & vbLf)
        Process.Start("chmod", "+x " & bin & "/Notepad").WaitForExit()
        File.Delete(Path.Combine(bin, "opened"))
        ' The folder is put first on PATH so that this script is found before any other Notepad.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim c = Caller()
        Enter(c.Button1, "memo")
        Input(c.Button1).Button1.PerformClick()
        Answer(Press("OK"), Press("OK"), Press("OK"))
        ' Button4 answers three messages, backs up the log and opens the history; the pump waits
        ' up to 3 s for the "opened" file.
        Forms.z_F_ac_option.Button4.PerformClick()
        Pump(3000, Function() File.Exists(Path.Combine(bin, "opened")))
        Assert.IsTrue(File.Exists(Path.Combine(sys, "Exact_AComp_log1000.bak")))
        ' Mono drops the backslashes of the argument; the stand-in finds the file by its pieces.
        Assert.AreEqual(z_M_ac.RIREKI_TF.Replace("\", ""), File.ReadAllText(Path.Combine(bin, "opened")))
    End Sub

    <Test> Public Sub With_no_history_No_recorded_a_new_one_is_created_and_becomes_current()
        ' The gr ini keeps only No. 1000 and its name, with no now_gr key. Opening the caller then
        ' reports that no No. exists and shows z_F_ac_mgn.
        File.WriteAllText(Path.Combine(sys, "Exact_AComp_gr.ini"), "[sys]" & vbCrLf & "1000=標準" & vbCrLf)
        Answer(Press("OK"))
        Dim c = Caller()
        Assert.AreEqual("履歴No.がまだ作成されていません。新規作成して下さい。", Shown(0))
        Dim mgn = Forms.z_F_ac_mgn
        Assert.IsTrue(mgn.Visible)
        mgn.NUD_no.Value = 3000
        Answer(Press("OK"))
        ' Creating 3000 makes it the current No., and no z_F_ac_mgna window is opened.
        mgn.B_set.PerformClick()
        Assert.AreEqual("3000", z_M_ac.read_grn("now_gr"))
        Assert.IsFalse(Application.OpenForms.OfType(Of z_F_ac_mgna).Any())
    End Sub

    <Test> Public Sub Choosing_with_no_No_picked_keeps_the_history()
        Dim c = Caller()
        Enter(c.Button1, "one")
        Enter(c.Button1, "two")
        Dim ac = Input(c.Button1)
        ' Saving in z_F_ac_mgse with nothing selected keeps the current No., so "three" goes on
        ' top of the same history.
        ac.B_gr_n.PerformClick()
        Pump(300)
        Forms.z_F_ac_mgse.B_save.PerformClick()
        Pump(300, Function() ac.Visible)
        ac.CB_AC.Text = "three"
        ac.B_ac_set.PerformClick()
        Pump(1000, Function() c.Enabled)
        Assert.AreEqual({"three", "two", "one"}, History())
    End Sub

    <Test> Public Sub Choosing_naming_and_creating_history_Nos()
        Dim c = Caller()
        Dim ac = Input(c.Button1)
        ac.B_gr_na.PerformClick()
        Dim na = Forms.z_F_ac_mgna
        ' Button1 of z_F_ac_mgna opens z_F_ac_mgn. No. 1000 already exists and is refused; 2500 is
        ' created as Exact_AComp_jb2500.ini.
        na.Button1.PerformClick()
        Dim mgn = Forms.z_F_ac_mgn
        mgn.NUD_no.Value = 1000
        Answer(Press("OK"))
        mgn.B_set.PerformClick()
        Assert.AreEqual("履歴No.1000は既にあります。", Shown(0))
        mgn.NUD_no.Value = 2500
        Answer(Press("OK"))
        mgn.B_set.PerformClick()
        Assert.IsTrue(File.Exists(Path.Combine(sys, "Exact_AComp_jb2500.ini")))
        ' The name list reloads on its own; the new No. is listed as "2500 : " with an empty name
        ' until B_set and B_save store "請求書" under key 2500.
        Pump(500, Function() na.LB_grname.Items.Count = 2)
        na.LB_grname.SelectedItem = "2500 : "
        na.TB_sel.Text = "請求書"
        na.B_set.PerformClick()
        Answer(Press("OK"))
        na.B_save.PerformClick()
        Assert.AreEqual("請求書", z_M_ac.read_grn("2500"))

        ac.B_gr_n.PerformClick()
        Dim se = Forms.z_F_ac_mgse
        CollectionAssert.AreEquivalent({"1000 : 標準", "2500 : 請求書"}, se.LB_grname.Items)
        ' Choosing "2500 : 請求書" makes 2500 the current No.; the labels show the No. and the name
        ' in brackets.
        se.LB_grname.SelectedItem = "2500 : 請求書"
        se.B_save.PerformClick()
        Pump(300, Function() ac.L_gr_na.Text = "[ 請求書 ]")
        Assert.AreEqual("[ 2500 ]", ac.L_gr_n.Text)
        Assert.AreEqual("[ 請求書 ]", ac.L_gr_na.Text)
        Assert.AreEqual("2500", z_M_ac.read_grn("now_gr"))

        ' sys_fini removes the jb2500 file created here, leaving the two shipped files.
        z_M_ac.sys_fini()
        Assert.AreEqual({"Exact_AComp_gr.ini", "Exact_AComp_jb1000.ini"}, Directory.GetFiles(sys).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
    End Sub
End Class
