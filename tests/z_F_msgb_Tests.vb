Imports Auto_Paste

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class z_F_msgb_Tests

    ''' <summary>
    ''' Closes every form after each test, so the next test's Demo opens a fresh main menu and demo
    ''' form.
    ''' </summary>
    <TearDown> Public Sub Close()
        CloseAll()
    End Sub

    ''' <summary>
    ''' Opens the demo form from the main menu. The two OK replies answer the messages shown on the
    ''' way, and the second of those must begin with the notice prefix. Shown is cleared before
    ''' returning, so each test counts its own messages from index zero.
    ''' </summary>
    Private Function Demo() As z_F_msgb_test_data
        Shown.Clear()
        Answer(Press("OK"), Press("OK"))
        Forms.z_F_main.Show()
        Forms.z_F_main.Button3.PerformClick()
        Assert.That(Shown(1), Does.StartWith("【注意！】"))
        Shown.Clear()
        Return Forms.z_F_msgb_test_data
    End Function

    ''' <summary>Answers with the button that has this text, and notes the visible buttons.</summary>
    Private Function Reply(text As String, buttons As List(Of Integer)) As Action(Of Form)
        Return Sub(f)
                   ' Counts only visible buttons, so the number shows how many choices that
                   ' message offered.
                   buttons.Add(f.Controls.OfType(Of Button).Count(Function(b) b.Visible))
                   FindButton(f, text).PerformClick()
               End Sub
    End Function

    <Test> Public Sub Twelve_messages_with_one_two_or_three_buttons_give_1_2_3()
        Dim d = Demo()
        Dim buttons As New List(Of Integer), results As New List(Of Integer)
        Dim all = {d.Button1, d.Button2, d.Button3, d.Button4, d.Button5, d.Button6, d.Button7, d.Button8, d.Button9, d.Button10, d.Button11, d.Button12}
        For i = 0 To 11
            ' i \ 4 picks one reply for each group of four buttons: i = 0 to 3 answers "OK", 4 to
            ' 7 answers "NG", and 8 to 11 answers "Cancel". This matches messages with one, two
            ' and three buttons.
            Answer(Reply({"OK", "NG", "Cancel"}(i \ 4), buttons))
            all(i).PerformClick()
            ' After each message, Exact_msg is expected to hold the number of the pressed button.
            ' The group order therefore yields 1, 2 and 3.
            results.Add(z_M_msgb.Exact_msg)
        Next
        Assert.AreEqual({1, 1, 1, 1, 2, 2, 2, 2, 3, 3, 3, 3}, results.ToArray())
        Assert.AreEqual({1, 1, 1, 1, 2, 2, 2, 2, 3, 3, 3, 3}, buttons.ToArray())
    End Sub

    ''' <summary>Passes over the first button at once and after the delay; notes when it answered.</summary>
    Private Function PassOver(answeredEarly As List(Of Boolean)) As Action(Of Form)
        Return Sub(f)
                   Dim b = f.Controls.OfType(Of Button).First(Function(x) x.Name = "Button1")
                   ' The first move comes before the delay and must not answer. The second move
                   ' comes after 1700 ms, which is past the 1500 ms the test sets. If the second
                   ' move leaves DialogResult at None, a second entry is added and the button is
                   ' clicked so the dialog still closes. A count of two therefore means only a
                   ' click answered.
                   Mouse(b, "MouseMove")
                   Pump(50)
                   answeredEarly.Add(f.DialogResult <> DialogResult.None)
                   Pump(1700)
                   Mouse(b, "MouseMove")
                   Pump(50)
                   If f.DialogResult = DialogResult.None Then answeredEarly.Add(Nothing) : FindButton(f, b.Text).PerformClick()
               End Sub
    End Function

    <Test> Public Sub A_pass_answers_only_after_the_delay_and_not_with_click_or_check_box()
        Dim d = Demo()
        Dim early As New List(Of Boolean)
        ' Sets a 1500 ms delay. B_Clickless_ts stores it and confirms with the first shown
        ' message.
        d.TB_Clickless_tim.Text = "1500"
        Answer(Press("OK"))
        d.B_Clickless_ts.PerformClick()
        Assert.AreEqual("セットしました。", Shown(0))

        Answer(PassOver(early))
        d.Button1.PerformClick()
        ' A single False entry means the second pass answered, so no click was needed.
        Assert.AreEqual({False}, early.ToArray(), "the pass after the delay answers")
        Assert.AreEqual(1, z_M_msgb.Exact_msg)

        early.Clear()
        d.CB_Click.Checked = True
        Answer(PassOver(early))
        d.Button1.PerformClick()
        Assert.AreEqual(2, early.Count, "with CB_Click only a click answers")
        d.CB_Click.Checked = False

        early.Clear()
        Answer(Sub(f)
                   PassOver(early)(f)
               End Sub, Press("OK"))
        ' Button13 shows a message with a check box, then a second message reporting the box's
        ' state, which the trailing Press("OK") answers.
        d.Button13.PerformClick()
        Assert.AreEqual(2, early.Count, "with the check box only a click answers")
        Assert.AreEqual("チェックボックス=False", Shown.Last())

        Answer(Sub(f)
                   ' Ticking the box before OK turns the report to True.
                   Find(Of CheckBox)(f).Checked = True
                   FindButton(f, "OK").PerformClick()
               End Sub, Press("OK"))
        d.Button13.PerformClick()
        Assert.AreEqual("チェックボックス=True", Shown.Last())
    End Sub

    <Test> Public Sub Position_names_and_delay_are_stored_and_restored()
        Dim d = Demo()
        d.RB_Clickless_hu.Checked = True
        d.CB_Clickless_bn.Checked = True
        d.TB_Clickless_tim.Text = "800"
        Answer(Press("OK"))
        d.B_Clickless_ts.PerformClick()
        ' The dialog's desktop location is captured. With RB_Clickless_hu set, the dialog is
        ' expected at (0, 0), and the first button is expected to read "ボタン１".
        Dim where As Drawing.Point
        Answer(Sub(f)
                   where = f.DesktopLocation
                   FindButton(f, "ボタン１").PerformClick()
               End Sub)
        d.Button1.PerformClick()
        Assert.AreEqual(New Drawing.Point(0, 0), where)
        Assert.AreEqual("True", z_M_ini_file.geti("RB_Clickless_hu"))

        ' Button15 asks before closing the form: NG keeps it open, and OK disposes it.
        Answer(Press("NG"), Press("OK"))
        d.Button15.PerformClick()
        Assert.IsTrue(d.Visible, "終了 answered No stays open")
        d.Button15.PerformClick()
        Assert.IsTrue(d.IsDisposed)

        ' Reopening must read the stored choices back into the controls and the 800 ms delay into
        ' Eb_tim.
        d = Demo()
        Assert.IsTrue(d.RB_Clickless_hu.Checked)
        Assert.IsTrue(d.CB_Clickless_bn.Checked)
        Assert.AreEqual("800", d.TB_Clickless_tim.Text)
        Assert.AreEqual(800, z_M_msgb.Eb_tim)
        ' Stores different values again: the c position, the bn option off, and a 300 ms delay.
        d.RB_Clickless_c.Checked = True
        d.CB_Clickless_bn.Checked = False
        d.TB_Clickless_tim.Text = "300"
        Answer(Press("OK"))
        d.B_Clickless_ts.PerformClick()
    End Sub

    <Test> Public Sub Quiz_reaches_its_result_and_help_and_plain_message_box()
        Dim d = Demo()
        ' The four replies steer Button17's quiz, and the fourth shown message is expected to be
        ' the result.
        Answer(Press("NG"), Press("OK"), Press("NG"), Press("OK"))
        d.Button17.PerformClick()
        Assert.That(Shown(3), Does.StartWith("【結果】いんでこーわい！"))

        Answer(Press("OK"))
        ' Button16 opens the help form, which must stay on top.
        d.Button16.PerformClick()
        Assert.IsTrue(Forms.z_F_msg_demo_help.Visible)
        Assert.IsTrue(Forms.z_F_msg_demo_help.TopMost)
        Assert.That(Forms.z_F_msg_demo_help.Label1.Text, Does.Contain("クリックレス"))

        Shown.Clear()
        ' With CB_Clickless on, Button5 shows the clickless test message. Answering "No" gives
        ' Exact_msg 2.
        d.CB_Clickless.Checked = True
        Answer(Press("No"))
        d.Button5.PerformClick()
        Assert.AreEqual(2, z_M_msgb.Exact_msg)
        Assert.That(Shown(0), Does.StartWith("【クリックレスボタンテスト】"))
        d.CB_Clickless.Checked = False
    End Sub
End Class
