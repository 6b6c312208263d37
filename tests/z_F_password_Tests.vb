Imports Auto_Paste

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class z_F_password_Tests

    ''' <summary>
    ''' Turns the three stored options off and clears the saved password before each test, so every
    ''' test starts from the same state.
    ''' </summary>
    <SetUp> Public Sub Options_off()
        z_M_ini_file.put_password_ini("CB_pone", "False")
        z_M_ini_file.put_password_ini("CB_pvisible", "False")
        z_M_ini_file.put_password_ini("CB_pwsave", "False")
        z_M_password.password_save = ""
    End Sub

    <TearDown> Public Sub Close()
        CloseAll()
    End Sub

    ''' <summary>Types each entry into the password form and presses SET after it.</summary>
    Private Function Enter(ParamArray entries() As String) As Action(Of Form)
        Return Sub(f)
                   ' Each entry is typed into the form's text box and committed with SET. Two
                   ' entries model entering a password and then confirming it.
                   For Each t In entries
                       Find(Of TextBox)(f).Text = t
                       FindButton(f, "SET").PerformClick()
                   Next
               End Sub
    End Function

    Private Function Menu() As z_F_main
        Forms.z_F_main.Show()
        Return Forms.z_F_main
    End Function

    <Test> Public Sub Two_matching_entries_set_the_password_and_a_mismatch_starts_over()
        ' The first OK answers the message shown before the form. pw1 and pw2 differ, so a
        ' mismatch is reported and entry starts over. pw3 entered twice then sets the password.
        ' Skip(2) drops the opening messages, and the last message shows the stored password in
        ' brackets.
        Answer(Press("OK"), Enter("pw1", "pw2", "pw3", "pw3"), Press("OK"), Press("OK"), Press("OK"))
        Menu().Button9.PerformClick()
        Assert.AreEqual({"前回入力のパスワードと異なります。", "パスワードを設定しました。", "[pw3]"}, Shown.Skip(2).ToArray())
    End Sub

    <Test> Public Sub More_than_20_characters_are_refused()
        Answer(Press("OK"),
               Sub(f)
                   ' Each entry has 21 characters, one over the limit. After the refusal, the form
                   ' is closed with とじる, and the stored password still reads 123, not the refused
                   ' entry.
                   Enter("123456789012345678901", "123456789012345678901")(f)
                   FindButton(f, "とじる").PerformClick()
               End Sub, Press("OK"), Press("OK"), Press("OK"))
        Menu().Button9.PerformClick()
        Assert.AreEqual({"パスワードは20文字以内です。", "パスワードが設定出来ませんでした。", "[123]"}, Shown.Skip(2).ToArray())
    End Sub

    <Test> Public Sub One_entry_mode_sets_at_once_and_the_options_are_stored()
        Answer(Press("OK"),
               Sub(f)
                   ' Controls.Find with True also searches nested containers. With CB_pone ticked,
                   ' one entry sets the password.
                   CType(f.Controls.Find("CB_pone", True)(0), CheckBox).Checked = True
                   CType(f.Controls.Find("CB_pvisible", True)(0), CheckBox).Checked = True
                   Enter("solo")(f)
               End Sub, Press("OK"), Press("OK"))
        Menu().Button9.PerformClick()
        Assert.AreEqual({"パスワードを設定しました。", "[solo]"}, Shown.Skip(2).ToArray())
        Assert.AreEqual("True", z_M_ini_file.get_password_ini("CB_pone"))
        Assert.AreEqual("True", z_M_ini_file.get_password_ini("CB_pvisible"))
        Dim restored As Boolean
        Answer(Press("OK"),
               Sub(f)
                   ' Reopening through Button10 must read CB_pone's stored state back into the
                   ' check box.
                   restored = CType(f.Controls.Find("CB_pone", True)(0), CheckBox).Checked
                   Enter("x")(f)
               End Sub, Press("OK"))
        Menu().Button10.PerformClick()
        Assert.IsTrue(restored)
    End Sub

    <Test> Public Sub The_check_accepts_the_right_password_only()
        ' Sets "abc" and then checks it, with the third shown message giving the verdict. "abd"
        ' differs by one character and must fail.
        Answer(Press("OK"), Enter("abc"), Press("OK"))
        Menu().Button10.PerformClick()
        Assert.AreEqual("パスワード OK", Shown(2))
        Shown.Clear()
        Answer(Press("OK"), Enter("abd"), Press("OK"))
        Menu().Button10.PerformClick()
        Assert.AreEqual("パスワード NG", Shown(2))
    End Sub
End Class
