Imports System.IO
Imports Auto_Paste

''' <summary>
''' The fixture runs on an STA thread, because the clipboard and WinForms controls that these tests
''' drive need a single-threaded apartment.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class F_ACB_Tests
    ''' <summary>
    ''' Path of the "fdata" folder under the startup path; every test starts with that folder
    ''' absent.
    ''' </summary>
    Private fdata As String

    ''' <summary>
    ''' Runs before each test. It deletes fdata with its files and stores "クリップボード" under the sys
    ''' ini key "fdata", so the form opens on the clipboard source rather than on a file that a
    ''' previous test chose.
    ''' </summary>
    <SetUp> Public Sub Clean()
        fdata = Path.Combine(StartupPath, "fdata")
        If Directory.Exists(fdata) Then Directory.Delete(fdata, True)
        z_M_ini_file.put_sys_ini("fdata", "クリップボード")
    End Sub

    <TearDown> Public Sub Close()
        CloseAll()
    End Sub

    ''' <summary>
    ''' Showing the default instance through Forms also starts the dialog answerer; the 100 ms pump
    ''' lets Load and the first timer ticks run before the asserts.
    ''' </summary>
    Private Function Open() As F_ACB
        Forms.F_ACB.Show()
        Pump(100)
        Return Forms.F_ACB
    End Function

    ''' <summary>
    ''' Joining the list items with "|" lets one assert compare the whole list, for example
    ''' "one|two".
    ''' </summary>
    Private Function Lines(f As F_ACB) As String
        Return String.Join("|", f.LB_cb.Items.Cast(Of String))
    End Function

    ''' <summary>
    ''' The clipboard text "one", "", "two", "" gives two items, so blank lines are dropped, and the
    ''' first line is put back on the clipboard.
    ''' </summary>
    <Test> Public Sub Load_lists_the_clipboard_lines_and_puts_the_first_back()
        Clipboard.SetText("one" & vbCrLf & vbCrLf & "two" & vbCrLf)
        Dim f = Open()
        Assert.AreEqual("one|two", Lines(f))
        Assert.AreEqual("one", Clipboard.GetText())
        Clipboard.Clear()
        Pump(100)
        ' After the clipboard is cleared, the pump lets the form notice and report the empty
        ' clipboard in Label1.
        Assert.AreEqual("クリップボードにデータがありません。", f.Label1.Text)
        ' Start with no lines asks for the window all the same.
        Answer(Press("OK"))
        f.B_start.PerformClick()
        Assert.That(Shown(0), Does.Contain("ウィンドウをクリック"))
        ' Setting start_f and T_mouse_leave_f by hand puts the form in the state of a run whose
        ' pointer has left the paste button; entering it with no lines leaves the clipboard empty.
        f.CB_inc.Checked = True
        f.start_f = True
        f.T_mouse_leave_f = True
        Mouse(f.B_past, "MouseEnter")
        Assert.AreEqual("", Clipboard.GetText())
    End Sub

    ''' <summary>
    ''' A Shift-JIS file in fdata is listed in CB_KIND after the clipboard entry. Choosing it lists
    ''' its lines, copies the first line and stores the file name in the sys ini.
    ''' </summary>
    <Test> Public Sub A_fdata_file_is_listed_chosen_stored_and_read_again()
        Directory.CreateDirectory(fdata)
        File.WriteAllText(Path.Combine(fdata, "list.txt"), "東京" & vbCrLf & "大阪" & vbCrLf, Text.Encoding.GetEncoding(932))
        Clipboard.SetText("x")
        Dim f = Open()
        Assert.AreEqual({"クリップボード", "list.txt"}, f.CB_KIND.Items.Cast(Of String).ToArray())
        f.CB_KIND.SelectedItem = "list.txt"
        Assert.AreEqual("東京|大阪", Lines(f))
        Assert.AreEqual("東京", Clipboard.GetText())
        Assert.AreEqual("list.txt", SysIni("fdata"))

        ' Button1 reads the chosen file again, so the appended line shows up without reopening the
        ' form.
        File.AppendAllText(Path.Combine(fdata, "list.txt"), "名古屋" & vbCrLf, Text.Encoding.GetEncoding(932))
        f.Button1.PerformClick()
        Assert.AreEqual("東京|大阪|名古屋", Lines(f))

        ' Reopening restores the stored file name and its three lines.
        f.Close()
        Pump(50)
        f = Open()
        Assert.AreEqual("list.txt", f.CB_KIND.SelectedItem)
        Assert.AreEqual("東京|大阪|名古屋", Lines(f))

        ' Index 0 is the clipboard source, and B_CBRe reads the clipboard's current two lines.
        f.CB_KIND.SelectedIndex = 0
        Clipboard.SetText("p" & vbCrLf & "q")
        f.B_CBRe.PerformClick()
        Assert.AreEqual("p|q", Lines(f))
    End Sub

    <Test> Public Sub Clicking_a_line_puts_it_on_the_clipboard()
        Clipboard.SetText("a" & vbCrLf & "b" & vbCrLf & "c")
        Dim f = Open()
        ' Selecting index 2 copies the third line, "c".
        f.LB_cb.SelectedIndex = 2
        Assert.AreEqual("c", Clipboard.GetText())
    End Sub

    <Test> Public Sub Start_takes_the_next_window_and_passing_over_paste_moves_on()
        Clipboard.SetText("a" & vbCrLf & "b")
        Dim f = Open()
        f.CB_inc.Checked = True
        f.R_harituke.Checked = True
        Cursor.Position = f.B_start.PointToScreen(New Drawing.Point(5, 5))
        Answer(Press("OK"))
        f.B_start.PerformClick()
        Assert.That(Shown(0), Does.Contain("ウィンドウをクリック"))

        Dim target As New Form With {.Text = "paste target"}
        Dim box As New TextBox
        target.Controls.Add(box)
        target.Show()
        Cursor.Position = target.PointToScreen(New Drawing.Point(5, 5))
        box.Focus()
        ' Pumps for up to 2 s until start_f turns True, meaning the window under the pointer was
        ' taken as the paste target; TrimEnd drops trailing NUL characters from the title.
        Pump(2000, Function() f.start_f)
        Assert.IsTrue(f.start_f)
        Assert.AreEqual("paste target", f.L_past_win.Text.TrimEnd(Chr(0)))

        ' The leave and the 700 ms pump let the leave timer tick. The next enter pastes "a" into
        ' the box and, with CB_inc on, moves to index 1 and copies "b".
        Mouse(f.B_past, "MouseLeave")
        Pump(700)
        Mouse(f.B_past, "MouseEnter")
        Pump(300)
        Assert.AreEqual(1, f.LB_cb.SelectedIndex)
        Assert.AreEqual("b", Clipboard.GetText())
        Assert.AreEqual("a", box.Text)

        ' Entering again without a leave tick does nothing.
        Mouse(f.B_past, "MouseEnter")
        Assert.AreEqual("b", Clipboard.GetText())

        ' The second pass pastes "b" and moves past the last line, so the clipboard ends up empty.
        Mouse(f.B_past, "MouseLeave")
        Pump(700)
        Mouse(f.B_past, "MouseEnter")
        Pump(300)
        Assert.AreEqual("", Clipboard.GetText())
        target.Close()

        f.B_stop.PerformClick()
        Assert.IsFalse(f.start_f)
    End Sub

    <Test> Public Sub Stop_before_any_paste_ends_the_run()
        Clipboard.SetText("a" & vbCrLf & "b")
        Dim f = Open()
        Answer(Press("OK"))
        f.B_start.PerformClick()
        ' Stopping right after Start means that a window shown later under the pointer must not
        ' start the run.
        f.B_stop.PerformClick()
        Dim other As New Form With {.Text = "other"}
        other.Show()
        Cursor.Position = other.PointToScreen(New Drawing.Point(5, 5))
        Pump(500)
        other.Close()
        Assert.IsFalse(f.start_f)
    End Sub

    <Test> Public Sub Without_auto_advance_the_same_line_stays()
        Clipboard.SetText("a" & vbCrLf & "b")
        Dim f = Open()
        ' With CB_inc off, the enter keeps index 0 and leaves "a" on the clipboard.
        f.CB_inc.Checked = False
        f.start_f = True
        f.T_mouse_leave_f = True
        Mouse(f.B_past, "MouseEnter")
        Pump(100)
        Assert.AreEqual(0, f.LB_cb.SelectedIndex)
        Assert.AreEqual("a", Clipboard.GetText())
    End Sub

    <Test> Public Sub Set_tab_choices_are_stored_and_restored()
        Dim f = Open()
        ' Each set-tab choice is written to the sys ini at once: checking R_shift stores True for
        ' it and False for R_harituke.
        f.R_shift.Checked = True
        f.CB_inc.Checked = False
        Assert.AreEqual("True", SysIni("R_shift"))
        Assert.AreEqual("False", SysIni("R_harituke"))
        f.Close()
        Pump(50)
        f = Open()
        Assert.IsTrue(f.R_shift.Checked)
        Assert.IsFalse(f.CB_inc.Checked)
        ' The ini outlives the test, so the defaults are put back for later tests.
        f.R_harituke.Checked = True
        f.CB_inc.Checked = True
    End Sub

    <Test> Public Sub CB_clear_empties_the_clipboard_and_Help_shows_the_help()
        Clipboard.SetText("a")
        Dim f = Open()
        ' Tab 1 holds the clear and help buttons: Button2 empties the clipboard and reports it,
        ' and Button3 opens F_help, whose text mentions 貼付.
        f.TabControl1.SelectedIndex = 1
        Answer(Press("OK"))
        f.Button2.PerformClick()
        Assert.AreEqual("", Clipboard.GetText())
        Assert.AreEqual("クリップボードの内容をクリアしました。", Shown(0))
        f.Button3.PerformClick()
        Assert.That(Forms.F_help.Label1.Text, Does.Contain("貼付"))
        Assert.IsTrue(Forms.F_help.Visible)
    End Sub
End Class
