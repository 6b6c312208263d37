''' <summary>
''' A test form for the Exact_msgbox dialog. It sets the shared values (Etitle_n, Emsg_t, Eb_num,
''' Eb_n1 to Eb_n3, Exact_mbs) and then calls Exact_msgbox. Where an answer matters, it reads the
''' chosen button back from Exact_msg, where 1 counts as yes. Because those values are shared and
''' outlive each call, every handler must assign what it needs before the call; anything it skips
''' keeps whatever the previous dialog left. Option controls are restored from and saved through
''' geti/puti, and the radio buttons also set Eb_pos. CB_Clickless decides whether Button14 to
''' Button17 run their action when the pointer only moves over them, or only when they are clicked.
''' </summary>
Public Class z_F_msgb_test_data

    Private Sub F_msgb_test_data_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Light green, with RGB values of 153, 255 and 153.
        CB_Clickless.BackColor = Color.FromArgb(&H99, &HFF, &H99)
        Etitle_n = "Clickless Test Demo"
        Emsg_t = "このプログラムは、" & vbCrLf & "【クリック数オーバー防止プロジェクト！】の単なるデモです。" & vbCrLf & vbCrLf _
            & "この機能を使ったソフトを利用すれば楽だろうと言う事です。" & vbCrLf & vbCrLf _
            & "既に、以下のプログラムで使用しています。" & vbCrLf _
            & "●Exact Menu　ネットワーク対応プログラムランチャー" & vbCrLf _
            & "●Easy_Code簡単暗号化ツール"
        ' Eb_num and Exact_mbs are not assigned before this first call, so the dialog uses
        ' whatever they already hold.
        Exact_msgbox()
        Etitle_n = "Clickless Test Demo"
        Emsg_t = "【注意！】" & vbCrLf & vbCrLf _
            & "メッセージが表示されたら、ボタンがブルーになるまで、ボタンに近づかない！" & vbCrLf & vbCrLf _
            & "ボタンの誤操作防止機能により、ブルーになる前は、ボタンからカーソルがはじき出されます。" & vbCrLf & vbCrLf _
            & "従ってこの機能を理解していないと、このプログラムはイライラするなぁ！となります。（笑）" & vbCrLf & vbCrLf _
            & "実際自分でイライラしそうになる。(問題！)テストしすぎに注意下さい。（またはもっと良いアイデアあれば教えて下さい。）" & vbCrLf & vbCrLf _
            & "（ブルーになる時間は、設定可能です。）"
        Exact_msgbox()

        ' Runs only after both intro calls have returned, so the saved settings are restored after
        ' the intro messages.
        switch_show()

    End Sub

    ''' <summary>
    ''' On first run each key is empty, so a default is written with puti and applied to the
    ''' control. Otherwise the stored text is assigned straight to Checked, which relies on VB's
    ''' implicit String-to-Boolean conversion of "True"/"False".
    ''' </summary>
    Sub switch_show()


        If geti("CB_Clickless") = "" Then
            puti("CB_Clickless", "False")
        End If


        If geti("CB_Clickless_bn") = "" Then
            puti("CB_Clickless_bn", "False")
            CB_Clickless_bn.Checked = False
        Else
            ' Setting Checked raises CheckedChanged only when the value actually changes. That
            ' handler calls puti again, and for radio buttons it also sets Eb_pos.
            CB_Clickless_bn.Checked = geti("CB_Clickless_bn")
        End If
        If geti("RB_Clickless_hu") = "" Then
            puti("RB_Clickless_hu", "False")
            RB_Clickless_hu.Checked = False
        Else
            RB_Clickless_hu.Checked = geti("RB_Clickless_hu")
        End If
        If geti("RB_Clickless_mu") = "" Then
            puti("RB_Clickless_mu", "False")
            RB_Clickless_mu.Checked = False
        Else
            RB_Clickless_mu.Checked = geti("RB_Clickless_mu")
        End If
        If geti("RB_Clickless_hs") = "" Then
            puti("RB_Clickless_hs", "False")
            RB_Clickless_hs.Checked = False
        Else
            RB_Clickless_hs.Checked = geti("RB_Clickless_hs")
        End If
        If geti("RB_Clickless_ms") = "" Then
            puti("RB_Clickless_ms", "False")
            RB_Clickless_ms.Checked = False
        Else
            RB_Clickless_ms.Checked = geti("RB_Clickless_ms")
        End If
        ' This is the only key that defaults to True. On a first run, checking it fires
        ' RB_Clickless_c_CheckedChanged, which leaves Eb_pos at 0.
        If geti("RB_Clickless_c") = "" Then
            puti("RB_Clickless_c", "True")
            RB_Clickless_c.Checked = True
        Else
            RB_Clickless_c.Checked = geti("RB_Clickless_c")
        End If
        If geti("TB_Clickless_tim") = "" Then
            ' The default of 300 is only shown in the box and is not saved. The key is written
            ' only by B_Clickless_ts_Click.
            TB_Clickless_tim.Text = "300"
        Else
            TB_Clickless_tim.Text = geti("TB_Clickless_tim")
        End If

        ' Integer.Parse throws FormatException if the stored or default text is not an integer.
        ' Unlike the set button, there is no TryParse guard here.
        Eb_tim = Integer.Parse(TB_Clickless_tim.Text)


    End Sub

    ''' <summary>
    ''' Buttons 1 to 12 pass their own number to msg_set, which picks the button count and message
    ''' length from it.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        msg_set(1)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        msg_set(2)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        msg_set(3)

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        msg_set(4)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        msg_set(5)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        msg_set(6)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        msg_set(7)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        msg_set(8)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        msg_set(9)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        msg_set(10)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        msg_set(11)
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        msg_set(12)
    End Sub
    ''' <summary>
    ''' Cases 1–4 use one button, 5–8 use two and 9–12 use three. Within each group the text grows
    ''' in four steps: heading only, then a paragraph, then the shortcut-key line, then the mouse
    ''' lines. For example, no = 7 gives Eb_num 2 with the heading, the paragraph and the shortcut
    ''' line. A number outside 1–12 matches no case, yet Exact_msgbox is still called with the
    ''' previous values.
    ''' </summary>
    Sub msg_set(ByVal no As Integer)


        Select Case no
            Case 1

                ' The clickless mode is re-read from the checkbox on every call, so toggling it
                ' takes effect on the next dialog.
                Exact_mbs = CB_Clickless.Checked

                Etitle_n = "MSG"
                Eb_num = 1
                ' Custom labels are assigned only when CB_Clickless_bn is checked. Otherwise Eb_n1
                ' to Eb_n3 keep whatever earlier calls left in them. Once set, they stay set even
                ' after the box is unchecked.
                If CB_Clickless_bn.Checked = True Then
                    Eb_n1 = "ボタン１"
                    Eb_n2 = "ボタン２"
                    Eb_n3 = "ボタン３"
                End If
                Emsg_t = "【クリックレスボタンテスト】"

            Case 2

                Exact_mbs = CB_Clickless.Checked

                Etitle_n = "MSG"
                Eb_num = 1
                If CB_Clickless_bn.Checked = True Then
                    Eb_n1 = "ボタン１"
                    Eb_n2 = "ボタン２"
                    Eb_n3 = "ボタン３"
                End If
                Emsg_t = "【クリックレスボタンテスト】" & vbCrLf & vbCrLf _
                   & "★表示されている文字の意味は無し。表示テストです。" & vbCrLf _
                   & "ボタン数、文字数、改行を含めて、一つのプログラムで全てを対応する為のテストです。" & vbCrLf & vbCrLf _
                   & "●　マウスによるクリック数を減らすこと"

            Case 3

                Exact_mbs = CB_Clickless.Checked

                Etitle_n = "MSG"
                Eb_num = 1
                If CB_Clickless_bn.Checked = True Then
                    Eb_n1 = "ボタン１"
                    Eb_n2 = "ボタン２"
                    Eb_n3 = "ボタン３"
                End If
                Emsg_t = "【クリックレスボタンテスト】" & vbCrLf & vbCrLf _
                  & "★表示されている文字の意味は無し。表示テストです。" & vbCrLf _
                  & "ボタン数、文字数、改行を含めて、一つのプログラムで全てを対応する為のテストです。" & vbCrLf & vbCrLf _
                  & "●　マウスによるクリック数を減らすこと" & vbCrLf _
                  & "ショートカットキーを使えば、メニューのドラッグやクリックの数はかなり減らせます。"

            Case 4

                Exact_mbs = CB_Clickless.Checked

                Etitle_n = "MSG"
                Eb_num = 1
                If CB_Clickless_bn.Checked = True Then
                    Eb_n1 = "ボタン１"
                    Eb_n2 = "ボタン２"
                    Eb_n3 = "ボタン３"
                End If
                Emsg_t = "【クリックレスボタンテスト】" & vbCrLf & vbCrLf _
                  & "★表示されている文字の意味は無し。表示テストです。" & vbCrLf _
                  & "ボタン数、文字数、改行を含めて、一つのプログラムで全てを対応する為のテストです。" & vbCrLf & vbCrLf _
                  & "●　マウスによるクリック数を減らすこと" & vbCrLf _
                  & "ショートカットキーを使えば、メニューのドラッグやクリックの数はかなり減らせます。" & vbCrLf _
                  & "●　ボタンの軽いマウスを使うこと" & vbCrLf _
                  & "●ボタンの軽さはメーカーによってかなり違います。"

            Case 5
                Exact_mbs = CB_Clickless.Checked

                Etitle_n = "MSG"
                Eb_num = 2
                If CB_Clickless_bn.Checked = True Then
                    Eb_n1 = "ボタン１"
                    Eb_n2 = "ボタン２"
                    Eb_n3 = "ボタン３"
                End If
                Emsg_t = "【クリックレスボタンテスト】"

            Case 6

                Exact_mbs = CB_Clickless.Checked

                Etitle_n = "MSG"
                Eb_num = 2
                If CB_Clickless_bn.Checked = True Then
                    Eb_n1 = "ボタン１"
                    Eb_n2 = "ボタン２"
                    Eb_n3 = "ボタン３"
                End If
                Emsg_t = "【クリックレスボタンテスト】" & vbCrLf & vbCrLf _
                     & "★表示されている文字の意味は無し。表示テストです。" & vbCrLf _
                     & "ボタン数、文字数、改行を含めて、一つのプログラムで全てを対応する為のテストです。" & vbCrLf & vbCrLf _
                     & "●　マウスによるクリック数を減らすこと"

            Case 7

                Exact_mbs = CB_Clickless.Checked

                Etitle_n = "MSG"
                Eb_num = 2
                If CB_Clickless_bn.Checked = True Then
                    Eb_n1 = "ボタン１"
                    Eb_n2 = "ボタン２"
                    Eb_n3 = "ボタン３"
                End If
                Emsg_t = "【クリックレスボタンテスト】" & vbCrLf & vbCrLf _
                     & "★表示されている文字の意味は無し。表示テストです。" & vbCrLf _
                     & "ボタン数、文字数、改行を含めて、一つのプログラムで全てを対応する為のテストです。" & vbCrLf & vbCrLf _
                     & "●　マウスによるクリック数を減らすこと" & vbCrLf _
                     & "ショートカットキーを使えば、メニューのドラッグやクリックの数はかなり減らせます。"

            Case 8

                Exact_mbs = CB_Clickless.Checked

                Etitle_n = "MSG"
                Eb_num = 2
                If CB_Clickless_bn.Checked = True Then
                    Eb_n1 = "ボタン１"
                    Eb_n2 = "ボタン２"
                    Eb_n3 = "ボタン３"
                End If
                Emsg_t = "【クリックレスボタンテスト】" & vbCrLf & vbCrLf _
                     & "★表示されている文字の意味は無し。表示テストです。" & vbCrLf _
                     & "ボタン数、文字数、改行を含めて、一つのプログラムで全てを対応する為のテストです。" & vbCrLf & vbCrLf _
                     & "●　マウスによるクリック数を減らすこと" & vbCrLf _
                     & "ショートカットキーを使えば、メニューのドラッグやクリックの数はかなり減らせます。" & vbCrLf _
                     & "●　ボタンの軽いマウスを使うこと" & vbCrLf _
                     & "●ボタンの軽さはメーカーによってかなり違います。"

            Case 9
                Exact_mbs = CB_Clickless.Checked

                Etitle_n = "MSG"
                Eb_num = 3
                If CB_Clickless_bn.Checked = True Then
                    Eb_n1 = "ボタン１"
                    Eb_n2 = "ボタン２"
                    Eb_n3 = "ボタン３"
                End If
                Emsg_t = "【クリックレスボタンテスト】"

            Case 10
                Exact_mbs = CB_Clickless.Checked

                Etitle_n = "MSG"
                Eb_num = 3
                If CB_Clickless_bn.Checked = True Then
                    Eb_n1 = "ボタン１"
                    Eb_n2 = "ボタン２"
                    Eb_n3 = "ボタン３"
                End If
                Emsg_t = "【クリックレスボタンテスト】" & vbCrLf & vbCrLf _
                     & "★表示されている文字の意味は無し。表示テストです。" & vbCrLf _
                     & "ボタン数、文字数、改行を含めて、一つのプログラムで全てを対応する為のテストです。" & vbCrLf & vbCrLf _
                     & "●　マウスによるクリック数を減らすこと"

            Case 11

                Exact_mbs = CB_Clickless.Checked

                Etitle_n = "MSG"
                Eb_num = 3
                If CB_Clickless_bn.Checked = True Then
                    Eb_n1 = "ボタン１"
                    Eb_n2 = "ボタン２"
                    Eb_n3 = "ボタン３"
                End If
                Emsg_t = "【クリックレスボタンテスト】" & vbCrLf & vbCrLf _
                     & "★表示されている文字の意味は無し。表示テストです。" & vbCrLf _
                     & "ボタン数、文字数、改行を含めて、一つのプログラムで全てを対応する為のテストです。" & vbCrLf & vbCrLf _
                     & "●　マウスによるクリック数を減らすこと" & vbCrLf _
                     & "ショートカットキーを使えば、メニューのドラッグやクリックの数はかなり減らせます。"

            Case 12

                Exact_mbs = CB_Clickless.Checked

                Etitle_n = "MSG"
                Eb_num = 3
                If CB_Clickless_bn.Checked = True Then
                    Eb_n1 = "ボタン１"
                    Eb_n2 = "ボタン２"
                    Eb_n3 = "ボタン３"
                End If
                Emsg_t = "【クリックレスボタンテスト】" & vbCrLf & vbCrLf _
                     & "★表示されている文字の意味は無し。表示テストです。" & vbCrLf _
                     & "ボタン数、文字数、改行を含めて、一つのプログラムで全てを対応する為のテストです。" & vbCrLf & vbCrLf _
                     & "●　マウスによるクリック数を減らすこと" & vbCrLf _
                     & "ショートカットキーを使えば、メニューのドラッグやクリックの数はかなり減らせます。" & vbCrLf _
                     & "●　ボタンの軽いマウスを使うこと" & vbCrLf _
                     & "●ボタンの軽さはメーカーによってかなり違います。"

        End Select
        ' A single display call is shared by all cases, after the Select has filled in the values.
        Exact_msgbox()

    End Sub

    ''' <summary>
    ''' Shows a three-button box whose text mixes vbCrLf with Environment.NewLine to test line-break
    ''' handling. It asks for the dialog's checkbox through Eb_cb1 and reports the returned state.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click

        Exact_mbs = CB_Clickless.Checked
        Etitle_n = "改行コードを含む"
        Eb_num = 3
        If CB_Clickless_bn.Checked = True Then
            Eb_n1 = "ボタン１"
            Eb_n2 = "ボタン２"
            Eb_n3 = "ボタン３"
        End If
        Emsg_t = "【クリックレスボタンテスト】" & vbCrLf & vbCrLf _
             & "★表示されている文字の意味は無し。表示テストです。" & vbCrLf _
             & "ボタン数、文字数、改行を含めて、一つのプログラムで全てを対応する為のテストです。" & vbCrLf _
             & "どこにいても使えるメモKeep で" & vbCrLf _
             & "作成したメモは Android アプリ（goo.gl/XTJqg）と" & Environment.NewLine _
             & "Google ドライブ（drive.google.com/keep）間で" & vbCrLf & vbCrLf _
             & "シームレスに同期されます。" & vbCrLf _
             & "オフラインでも大丈夫()Keep Chrome"

        ' Must be set before Exact_msgbox so the dialog can see it. Eb_cb1_r is read only after
        ' the call returns.
        Eb_cb1 = True
        Exact_msgbox()
        ' Concatenating a Boolean gives the text "True" or "False" in the standard MsgBox.
        MsgBox("チェックボックス=" & Eb_cb1_r)

    End Sub

    ''' <summary>
    ''' The radio-to-Eb_pos mapping is hu=1, hs=2, mu=3, ms=4 and c=0. The handler runs on
    ''' unchecking as well as checking. When the selection moves, both the old and the new button
    ''' fire, so Eb_pos ends with whichever of the two handlers runs last.
    ''' </summary>
    Private Sub RB_Clickless_hu_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Clickless_hu.CheckedChanged
        Eb_pos = 1
        puti("RB_Clickless_hu", RB_Clickless_hu.Checked)
    End Sub

    Private Sub RB_Clickless_hs_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Clickless_hs.CheckedChanged
        Eb_pos = 2
        puti("RB_Clickless_hs", RB_Clickless_hs.Checked)
    End Sub

    Private Sub RB_Clickless_mu_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Clickless_mu.CheckedChanged
        Eb_pos = 3
        puti("RB_Clickless_mu", RB_Clickless_mu.Checked)
    End Sub

    Private Sub RB_Clickless_ms_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Clickless_ms.CheckedChanged
        Eb_pos = 4
        puti("RB_Clickless_ms", RB_Clickless_ms.Checked)
    End Sub

    Private Sub RB_Clickless_c_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Clickless_c.CheckedChanged
        Eb_pos = 0
        puti("RB_Clickless_c", RB_Clickless_c.Checked)
    End Sub

    ''' <summary>
    ''' Blank or non-integer text does nothing and shows no message. A valid integer sets Eb_tim and
    ''' saves the text as typed.
    ''' </summary>
    Private Sub B_Clickless_ts_Click(sender As Object, e As EventArgs) Handles B_Clickless_ts.Click
        Dim tim As Integer
        If TB_Clickless_tim.Text = "" OrElse Not Integer.TryParse(TB_Clickless_tim.Text, tim) Then

        Else

            Eb_tim = tim
            TB_Clickless_tim.Text = TB_Clickless_tim.Text
            Exact_mbs = CB_Clickless.Checked
            ' The text is saved exactly as entered. TryParse accepts surrounding spaces, and so
            ' does the later Integer.Parse in switch_show.
            puti("TB_Clickless_tim", TB_Clickless_tim.Text)


            ' An OK-only notice; the title para_clear left empty gives the default one.
            Eb_num = 1
            Emsg_t = "セットしました。"
            Exact_msgbox()
        End If

    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        B15()
    End Sub

    ''' <summary>
    ''' With clickless mode off, merely moving the pointer over the button runs B15. MouseMove fires
    ''' for each movement, so the prompt can reappear after it closes if the pointer is still moving
    ''' over the button.
    ''' </summary>
    Private Sub Button15_MouseMove(sender As Object, e As MouseEventArgs) Handles Button15.MouseMove
        If CB_Clickless.Checked = False Then
            B15()
        Else
            Exit Sub
        End If
    End Sub

    Sub B15()
        Etitle_n = "Clickless Test Demo"
        Exact_mbs = CB_Clickless.Checked
        Eb_num = 2
        Emsg_t = "終了しますか？"
        Exact_msgbox()
        ' Only a result of 1 closes the form. Any other answer leaves it open.
        If Exact_msg = 1 Then
            Me.Close()
        End If

    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        B16()

    End Sub

    Private Sub Button16_MouseMove(sender As Object, e As MouseEventArgs) Handles Button16.MouseMove

        If CB_Clickless.Checked = False Then
            B16()
        Else
            Exit Sub
        End If

    End Sub

    Sub B16()

        Etitle_n = "Clickless Test Demo"
        Exact_mbs = CB_Clickless.Checked
        Eb_num = 2
        Emsg_t = "意味の説明を表示しますか？"
        Exact_msgbox()
        If Exact_msg = 1 Then
            ' Uses the VB default instance of z_F_msg_demo_help, so repeated yes answers show the
            ' same form rather than creating new ones.
            z_F_msg_demo_help.Show()

        End If

    End Sub

    ''' <summary>
    ''' Clickless mode locks the position radios and the button-label checkbox. It also clears
    ''' CB_Click, and if that changes CB_Click's state, its handler sets Exact_cll to False.
    ''' </summary>
    Private Sub CB_Clickless_CheckedChanged(sender As Object, e As EventArgs) Handles CB_Clickless.CheckedChanged

        If CB_Clickless.Checked = False Then
            RB_Clickless_hu.Enabled = True
            RB_Clickless_mu.Enabled = True
            RB_Clickless_hs.Enabled = True
            RB_Clickless_ms.Enabled = True
            RB_Clickless_c.Enabled = True
            CB_Clickless_bn.Enabled = True
        Else
            RB_Clickless_hu.Enabled = False
            RB_Clickless_mu.Enabled = False
            RB_Clickless_hs.Enabled = False
            RB_Clickless_ms.Enabled = False
            RB_Clickless_c.Enabled = False
            CB_Clickless_bn.Enabled = False
            CB_Click.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Saved immediately, so the next switch_show restores it.
    ''' </summary>
    Private Sub CB_Clickless_bn_CheckedChanged(sender As Object, e As EventArgs) Handles CB_Clickless_bn.CheckedChanged
        puti("CB_Clickless_bn", CB_Clickless_bn.Checked)
    End Sub

    Private Sub TB_Clickless_tim_TextChanged(sender As Object, e As EventArgs) Handles TB_Clickless_tim.TextChanged

    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        B14()
    End Sub

    ''' <summary>
    ''' Same hover rule as Button15: it runs B14 on pointer movement only when clickless mode is
    ''' off.
    ''' </summary>
    Private Sub Button14_MouseMove(sender As Object, e As MouseEventArgs) Handles Button14.MouseMove
        If CB_Clickless.Checked = False Then
            B14()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Three confirmations are nested, and each one is reached only if the previous result was 1.
    ''' The address is opened only after a yes to all three.
    ''' </summary>
    Sub B14()
        Etitle_n = "Clickless Test Demo"
        Exact_mbs = CB_Clickless.Checked
        Eb_num = 2
        Emsg_t = "ＣＭ していいですか？"
        Exact_msgbox()
        If Exact_msg = 1 Then
            Etitle_n = "Clickless Test Demo"
            Exact_mbs = CB_Clickless.Checked
            Eb_num = 2
            Emsg_t = "本当にいいですか？" & vbCrLf & vbCrLf _
                & "こんなに聞かれてもクリックいらないから、そんなに苦じゃないかも"
            Exact_msgbox()
            If Exact_msg = 1 Then

                Etitle_n = "Clickless Test Demo"
                Exact_mbs = CB_Clickless.Checked
                ' Eb_num is not reassigned here, so this third box keeps the two buttons set
                ' before the second.
                Emsg_t = "でも、こんなに聞かれたら、イラっと来るよね。すみません。"
                Exact_msgbox()
                If Exact_msg = 1 Then
                    ' Hands the address to the system shell, which opens it with its default
                    ' handler.
                    System.Diagnostics.Process.Start("http://demo-menu.example/menu4.htm")
                End If
            End If
        End If
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        hantei()
    End Sub
    ''' <summary>
    ''' Same hover rule again: hantei runs on pointer movement only when clickless mode is off.
    ''' </summary>
    Private Sub Button17_MouseMove(sender As Object, e As MouseEventArgs) Handles Button17.MouseMove
        If CB_Clickless.Checked = False Then
            hantei()
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' A binary question tree with three two-button questions reaching eight results. The first
    ''' answer picks the branch, and the third picks between a pair. For example, yes, no, yes goes
    ''' through the money and helpfulness questions to kekka(3), while no, no, no ends at kekka(8).
    ''' Etitle_n is never set here, so the boxes use whatever title the shared state already holds.
    ''' </summary>
    Sub hantei()


        Exact_mbs = CB_Clickless.Checked
        Eb_num = 2
        Emsg_t = "人付き合いは良い方ですか？"
        Exact_msgbox()
        If Exact_msg = 1 Then
            Exact_mbs = CB_Clickless.Checked
            Eb_num = 2
            Emsg_t = "お金にとても興味ありますか？"
            Exact_msgbox()
            If Exact_msg = 1 Then
                Exact_mbs = CB_Clickless.Checked
                Eb_num = 2
                Emsg_t = "お金結構持ってますか？"
                Exact_msgbox()
                If Exact_msg = 1 Then
                    kekka(1)
                Else
                    kekka(2)
                End If
            Else
                Exact_mbs = CB_Clickless.Checked
                Eb_num = 2
                Emsg_t = "世話好きですか？"
                Exact_msgbox()
                If Exact_msg = 1 Then
                    kekka(3)
                Else
                    kekka(4)
                End If

            End If
        Else
            Exact_mbs = CB_Clickless.Checked
            Eb_num = 2
            Emsg_t = "人のお誘いをはっきり断れますか？"
            Exact_msgbox()
            If Exact_msg = 1 Then
                Exact_mbs = CB_Clickless.Checked
                Eb_num = 2
                Emsg_t = "出来ない事ははっきり断れますか？"
                Exact_msgbox()
                If Exact_msg = 1 Then
                    kekka(5)
                Else
                    kekka(6)


                End If
            Else
                Exact_mbs = CB_Clickless.Checked
                Eb_num = 2
                Emsg_t = "とぼける方ですか？"
                Exact_msgbox()
                If Exact_msg = 1 Then
                    kekka(7)
                Else
                    kekka(8)
                End If

            End If

        End If
    End Sub
    ''' <summary>
    ''' Maps a result number from 1 to 8 to its text and shows it in a one-button box. A value
    ''' outside 1–8 leaves msg as Nothing, and that is what gets passed to Emsg_t.
    ''' </summary>
    Sub kekka(ByVal ke As Integer)
        Dim msg As String
        Select Case ke
            Case 1
                msg = "【結果】もろたもろた言われんよ！　な人" & vbCrLf & vbCrLf & "判定結果は無茶苦茶です。"
            Case 2
                msg = "【結果】ゆるゆるやろ！　な人" & vbCrLf & vbCrLf & "判定結果は無茶苦茶です。"
            Case 3
                msg = "【結果】なんでもきいとん！　な人" & vbCrLf & vbCrLf & "判定結果は無茶苦茶です。"
            Case 4
                msg = "【結果】おせらしなったやろ！　な人" & vbCrLf & vbCrLf & "判定結果は無茶苦茶です。"
            Case 5
                msg = "【結果】できん！　な人" & vbCrLf & vbCrLf & "判定結果は無茶苦茶です。"
            Case 6
                msg = "【結果】いんでこーわい！　な人" & vbCrLf & vbCrLf & "判定結果は無茶苦茶です。"
            Case 7
                msg = "【結果】あれ？いつやったかいね！　な人" & vbCrLf & vbCrLf & "判定結果は無茶苦茶です。"
            Case 8
                msg = "【結果】もーねよわい！　な人" & vbCrLf & vbCrLf & "判定結果は無茶苦茶です。"
        End Select
        Exact_mbs = CB_Clickless.Checked
        Eb_num = 1
        Emsg_t = msg
        Exact_msgbox()

    End Sub

    ''' <summary>
    ''' Exact_cll simply mirrors CB_Click. It is also forced to False when clickless mode clears
    ''' CB_Click.
    ''' </summary>
    Private Sub CB_Click_CheckedChanged(sender As Object, e As EventArgs) Handles CB_Click.CheckedChanged
        Exact_cll = CB_Click.Checked
    End Sub
End Class
