Imports System.IO
Imports Auto_Paste

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class z_F_main_Tests

    <TearDown> Public Sub Close()
        CloseAll()
    End Sub

    ''' <summary>
    ''' Shows the menu and pumps 50 ms so that it finishes loading.
    ''' </summary>
    Private Function Menu() As z_F_main
        Forms.z_F_main.Show()
        Pump(50)
        Return Forms.z_F_main
    End Function

    ''' <summary>
    ''' Button1 asks for a path, then reports the path, whether the folder exists and whether the
    ''' path ends in ￥. Skip(1) drops the input dialog itself. The cases are dir with "\" (True,
    ''' True), dir with "/nothing" (False, False) and dir alone (True, False).
    ''' </summary>
    <Test> Public Sub Folder_check_reports_the_folder_and_the_trailing_backslash()
        Dim m = Menu()
        Dim dir = StartupPath
        Answer(TypeAndPress(dir & "\", "OK"), Press("OK"), Press("OK"), Press("OK"))
        m.Button1.PerformClick()
        Pump(3000, Function() Shown.Count = 4)
        Assert.AreEqual({dir & "\", "フォルダがあるか＝True", "￥があるか＝True"}, Shown.Skip(1).ToArray())
        Shown.Clear()
        Answer(TypeAndPress(dir & "/nothing", "OK"), Press("OK"), Press("OK"), Press("OK"))
        m.Button1.PerformClick()
        Pump(3000, Function() Shown.Count = 4)
        Assert.AreEqual({dir & "/nothing", "フォルダがあるか＝False", "￥があるか＝False"}, Shown.Skip(1).ToArray())
        Shown.Clear()
        Answer(TypeAndPress(dir, "OK"), Press("OK"), Press("OK"), Press("OK"))
        m.Button1.PerformClick()
        Pump(3000, Function() Shown.Count = 4)
        Assert.AreEqual({dir, "フォルダがあるか＝True", "￥があるか＝False"}, Shown.Skip(1).ToArray())
    End Sub

    <Test> Public Sub The_called_form_writes_its_text_back_into_the_caller()
        Menu().Button2.PerformClick()
        Dim caller = Forms.z_F_呼び出し元フォーム
        ' The caller disables itself while the called form is open; closing it writes the text
        ' back, and an empty text is written back as "".
        caller.Button1.PerformClick()
        Assert.IsFalse(caller.Enabled)
        Forms.z_F_呼び出されフォーム.TextBox1.Text = "入力"
        Forms.z_F_呼び出されフォーム.Button1.PerformClick()
        Assert.AreEqual("入力", caller.TextBox1.Text)
        Assert.IsTrue(caller.Enabled)
        caller.Button1.PerformClick()
        Forms.z_F_呼び出されフォーム.Button1.PerformClick()
        Assert.AreEqual("", caller.TextBox1.Text)
        Assert.IsTrue(caller.Enabled)
    End Sub

    <Test> Public Sub Data1_is_written_and_read_back()
        Dim m = Menu()
        ' Button4 writes data1; Button5 reads it back and shows "テストデータ".
        m.Button4.PerformClick()
        Answer(Press("OK"))
        m.Button5.PerformClick()
        Assert.AreEqual("テストデータ", Shown(0))
        Assert.AreEqual("テストデータ", z_M_ini_file.geti("data1"))
    End Sub

    <Test> Public Sub Encrypted_ini_adds_updates_searches_and_refuses_another_key()
        ' With no file and empty ini_data, Button6 reports the missing file.
        File.Delete(Path.Combine(StartupPath, "AutoPaste_dec.ini"))
        z_M_hensu_ini.ini_data = ""
        Answer(Press("OK"))
        Menu().Button6.PerformClick()
        Assert.AreEqual("暗号ファイルがありません。", Shown(0))
        Dim h = Forms.z_F_hensu_ini
        h.TB_ak.Text = "Color"
        h.TB_an.Text = "red"
        Answer(Press("OK"), Press("OK"))
        ' Button1 stores the key in lower case, and "COLOR" replaces the earlier value instead of
        ' adding a line. Button3 finds "Color" whatever its case, reports True and shows blue. The
        ' file holds no plain "b" byte.
        h.Button1.PerformClick()
        Assert.AreEqual({"暗号ファイルがありません。", "暗号化しました。", "color=red" & Environment.NewLine}, Shown.ToArray())
        h.TB_ak.Text = "COLOR"
        h.TB_an.Text = "blue"
        Answer(Press("OK"), Press("OK"))
        h.Button1.PerformClick()
        Assert.AreEqual("color=blue" & Environment.NewLine, Shown(4))
        h.TB_sk.Text = "Color"
        Answer(Press("OK"))
        h.Button3.PerformClick()
        Assert.AreEqual("True", Shown(5))
        Assert.AreEqual("blue", h.L_sn.Text)
        Assert.That(File.ReadAllBytes(Path.Combine(StartupPath, "AutoPaste_dec.ini")), Has.No.Member(AscW("b"c)))
        ' The key line goes into the file only, not into the values.
        Answer(Press("OK"), Press("OK"))
        h.Button4.PerformClick()
        h.Button2.PerformClick()
        Assert.AreEqual("color=blue" & Environment.NewLine, Shown(7))

        z_M_hensu_ini.ini_data = "x=1" & Environment.NewLine
        ' The file is re-encrypted with another key, so Button5 must report a wrong password.
        z_M_ini_file暗号化.EncryptFile_b(Path.Combine(StartupPath, "AutoPaste_dec.ini"), "OTHER_KEY")
        Answer(Press("OK"))
        h.Button5.PerformClick()
        Assert.AreEqual("パスワードが違います。", Shown(8))
    End Sub

    <Test> Public Sub Passing_over_close_closes_the_menu()
        Dim m = Menu()
        ' Merely moving over Button7 closes and disposes the menu.
        Mouse(m.Button7, "MouseMove")
        Assert.IsTrue(m.IsDisposed)
    End Sub

    <Test> Public Sub The_pointer_near_the_button_is_moved_below_it()
        ' The pointer starts 5 px inside the button and, within 1.5 s, is moved to the button's
        ' centre x and 30 px below its bottom. For example, a 100 by 40 button at (200, 100) sends
        ' it to (250, 170).
        Menu().Button8.PerformClick()
        Dim b = Forms.z_F_cont_pos.Button1
        Dim p = b.PointToScreen(New Drawing.Point(0, 0))
        Cursor.Position = New Drawing.Point(p.X + 5, p.Y + 5)
        Pump(1500, Function() Cursor.Position.Y > p.Y + b.Height)
        Assert.AreEqual(New Drawing.Point(p.X + CInt(b.ClientSize.Width / 2), p.Y + b.ClientSize.Height + 30), Cursor.Position)
    End Sub

    <Test> Public Sub Input_box_returns_the_text_or_reports_cancel()
        Dim m = Menu()
        ' Confirming with "確定" makes the next message show the typed "abc"; キャンセル makes the fourth
        ' message report the cancel.
        Answer(TypeAndPress("abc", "確定"), Press("OK"))
        m.Button15.PerformClick()
        Assert.AreEqual("abc", Shown(1))
        Answer(Press("キャンセル"), Press("OK"))
        m.Button15.PerformClick()
        Assert.AreEqual("キャンセルされました。", Shown(3))
    End Sub
End Class
