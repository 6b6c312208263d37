' Shows a custom message box whose text, captions, button count and timing come from shared fields
' in z_M_msgb; the text is split on commas into lines and sized from character counts. Load resets
' the shared click state, sets the delay through waite_time and the captions through bot_neme,
' sizes the label with moji_m, ori_n and txt_ent_count, and then places the form near the mouse
' pointer or in a corner of the primary screen. Once the form is shown, T_mouse_waite waits out
' the delay and arms button_enable. After that, moving the mouse over a visible button clicks it
' once, unless Exact_cll or Eb_cb1 is set or any control has been clicked. Closing the form resets
' cl_stop and Eb_num for the next message.
Imports System.IO
Public Class z_F_msgb
    Private Sub F_msgbox_or_Load(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles Me.Load
        On Error GoTo Err_Hand

        ' Moji_px is the pixel cost of one character and is used for both width and height. Emsg_w
        ' caps the label width, and Emsg_h is a large height cap that in practice leaves the
        ' height unbounded.
        Dim Moji_px As Integer = 9
        Dim Emsg_s() As String
        Dim Emsg_w As Integer = 300
        Dim Emsg_h As Integer = 10000
        Dim Emsg_b As Integer

        Dim Move_h As Integer = 10
        Dim Mwaite_z As Integer = 50

        ' Each comma in Emsg_t starts a new line. "a,b" gives two pieces with UBound 1, and text
        ' with no comma gives one piece with UBound 0.
        Emsg_s = z_M_msgb.Emsg_t.Split(","c)

        Dim Emsg_r As String = vbNullString
        Dim Emsg_i As Integer
        Dim Emsg_l As Integer
        Dim Etxt_ent_count As Integer
        Dim Emsg_n As Integer
        Dim Button_d_w1 As Integer = 120
        z_M_msgb.Eb_cb1_r = False
        ' So do the arming and the click stop: an arming left from a message answered by a click
        ' would let a pass answer this one before its delay.
        z_M_msgb.button_enable = 0
        z_M_msgb.cl_stop = False

        ' A zero button count, which FormClosing leaves behind, falls back to a single button.
        If z_M_msgb.Eb_num = 0 Then
            z_M_msgb.Eb_num = 1
        End If

        ' The wait cursor stays until T_mouse_waite ticks and restores the default.
        Me.Cursor = Cursors.WaitCursor
        ' This must run before the form is shown, so that a click on any child control can stop
        ' the hover clicks.
        SetAll_Click(Me)

        ' This only sets the interval. The timer starts in F_msgb_Shown, so the delay counts from
        ' when the form appears.
        Call Me.waite_time()

        'フォーム初期設定
        Me.Width = 150
        Me.Height = 100

        Select Case z_M_msgb.Eb_num
            Case 1

            Case 2

            Case 3

        End Select

        Call bot_neme()

        Dim CSA_SD_b As Rectangle
        CSA_SD_b = System.Windows.Forms.Screen.PrimaryScreen.Bounds
        z_M_msgb.w1_size = CSA_SD_b.Width
        z_M_msgb.h1_size = CSA_SD_b.Height

        'メッセージの設定
        Emsg_i = Int(Emsg_w / Moji_px)
        L_msg.MaximumSize = New System.Drawing.Size(Emsg_w, Emsg_h)

        Emsg_b = z_VBStrings1.LenB(z_M_msgb.Emsg_t)

        ' Short text sizes by its own length: a LenB of 20 is under 66 and gives 180 px. Longer
        ' text sizes by its longest comma piece at 6.3 px each, so a longest piece of 80 gives 504
        ' px.
        If Emsg_b < (Emsg_i * 2) Then
            L_msg.Width = Emsg_b * Moji_px

        Else
            Emsg_n = moji_m(Emsg_s, Emsg_i)
            L_msg.Width = Emsg_n * (Moji_px * 0.7)
        End If


        Select Case z_M_msgb.Eb_num
            Case 1
                ' With one button, that button is stretched to the label width but never made
                ' narrower than 120 px.
                If Button_d_w1 > L_msg.Width Then
                    Button1.Width = Button_d_w1
                Else
                    Button1.Width = L_msg.Width
                End If
                Button2.Visible = False
                Button3.Visible = False
            Case 2
                Button2.Visible = True
                Button3.Visible = False
            Case 3
                Button2.Visible = True
                Button3.Visible = True
        End Select

        If z_M_msgb.Eb_cb1 Then
            CB1.Visible = True
        Else
            CB1.Visible = False
        End If

        ' The pieces are joined with CRLF and the last piece is added without a trailing break, so
        ' N pieces give N lines.
        For Emsg_l = 0 To UBound(Emsg_s) - 1
            Emsg_r = Emsg_r & Emsg_s(Emsg_l) & vbCrLf
            If z_VBStrings1.LenB(Emsg_s(Emsg_l)) > Emsg_i Then
            End If
        Next Emsg_l
        Emsg_r = Emsg_r & Emsg_s(UBound(Emsg_s))
        L_msg.Text = Emsg_r

        Emsg_n = ori_n(Emsg_s, Emsg_i)
        ' This counts real line breaks in the raw text, which is separate from the comma splits
        ' counted by UBound.
        Etxt_ent_count = txt_ent_count(z_M_msgb.Emsg_t)

        '高さの取得
        If Emsg_i > Emsg_b And UBound(Emsg_s) = 0 Then
            L_msg.Height = (Emsg_n + 2) * Moji_px
        Else
            If UBound(Emsg_s) = 0 Then
                ' One long piece: a LenB of 70 on a single line gives (1 + Int(70 / 33) + 1) × 9 =
                ' (1 + 2 + 1) × 9 = 36 px.
                L_msg.Height = (Etxt_ent_count + Int(Emsg_b / Emsg_i) + 1) * Moji_px
            Else
                ' Several pieces: pieces of 10 and 40 give an ori_n of 0 + 1. With one text line
                ' and UBound 1, the height is (1 + 1 + 1 + 1) × 9 = 36 px.
                L_msg.Height = (Etxt_ent_count + Emsg_n + UBound(Emsg_s) + 1) * Moji_px
            End If
        End If


        ' AutoSize is turned on only after the label is sized, so the form grows from 150 × 100 to
        ' fit the label and buttons before its size is used for placement.
        Me.AutoSize = True

        Dim Cl_size As Size
        Dim Emsg_x As Integer
        Dim Emsg_y As Integer

        Dim Mwaite_w As Integer

        If z_M_msgb.Eb_pos <> 0 Then
            Dim S_wait As Integer = 100

            ' Positions 1 to 4 are top-left, bottom-left, top-right and bottom-right of the
            ' primary screen. Any other nonzero value leaves the form at 0,0.
            Select Case z_M_msgb.Eb_pos
                Case 1
                    Emsg_x = 0
                    Emsg_y = 0
                Case 2
                    Emsg_x = 0
                    Emsg_y = (CSA_SD_b.Height - Me.Height)
                Case 3
                    Emsg_x = (CSA_SD_b.Width - Me.Width)
                    Emsg_y = 0
                Case 4
                    Emsg_x = (CSA_SD_b.Width - Me.Width)
                    Emsg_y = (CSA_SD_b.Height - Me.Height)
            End Select

        Else

            Cl_size = ClientSize
            Dim cursor_x As Integer = Cursor.Position.X
            Dim cursor_y As Integer = Cursor.Position.Y
            Mwaite_w = 50

            Me.StartPosition = FormStartPosition.Manual
            Me.Opacity = 1

            Dim Sapo_h As Integer
            Dim R_k As Integer

            ' Sapo_h is the left edge that would centre the form on the pointer.
            Sapo_h = cursor_x - (Me.Width / 2)

            If Sapo_h >= 0 Then
                ' If the centred form would pass the right edge, it is placed wholly left of the
                ' pointer with a 10 px gap. For example, a width of 200 with the pointer at 1900
                ' on a 1920 px screen gives 1900 - 200 - 10 = 1690. Near the left edge, the form
                ' starts at the pointer instead.
                If z_M_msgb.w1_size < cursor_x + (Me.Width / 2) Then
                    Emsg_x = cursor_x - Me.Width - Move_h
                    R_k = 1
                Else
                    Emsg_x = Sapo_h
                    R_k = 2
                End If
            Else
                Emsg_x = cursor_x
                R_k = 3
            End If

            ' The form goes 50 px above the pointer when it fits there and 50 px below it
            ' otherwise.
            Sapo_h = cursor_y - Me.Height - Mwaite_z
            If Sapo_h >= 0 Then
                Emsg_y = Sapo_h
            Else
                Emsg_y = cursor_y + Mwaite_z
            End If

        End If

        Me.DesktopLocation = New System.Drawing.Point(Emsg_x, Emsg_y)
        Me.TopMost = True

        Exit Sub


' On any error, the form keeps whatever size and location it had reached, and only the cursor clip
' is cleared.
Err_Hand:
        On Error Resume Next
        Debug.Print("Error! F_msgbox_or_Load")
        Cursor.Clip = Rectangle.Empty
    End Sub


    ''' <summary>
    ''' This recurses through all descendants and attaches the click handler to each child, but not
    ''' to the form itself. A control with no children exits early, but its parent's loop has
    ''' already attached the handler to it.
    ''' </summary>
    Private Sub SetAll_Click(ByVal ctrl As Control)
        If ctrl.HasChildren = False Then
            Exit Sub
        End If
        ' ctrl子コントロールを設定
        For Each ChildCtrl As Control In ctrl.Controls
            SetAll_Click(ChildCtrl)
            AddHandler ChildCtrl.Click, AddressOf AllControl_Click
        Next ChildCtrl
    End Sub

    ''' <summary>
    ''' Any click on a child control sets cl_stop, which stops every later hover click until the
    ''' form closes or loads again.
    ''' </summary>
    Public Sub AllControl_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        z_M_msgb.cl_stop = True
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    End Sub

    ''' <summary>
    ''' A hover click needs all of the following: Exact_cll off, no checkbox, the delay armed, and
    ''' no earlier click. button_enable is cleared first, so a second move cannot click again.
    ''' </summary>
    Private Sub Button1_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove

        On Error Resume Next
        If z_M_msgb.Exact_cll = False Then
            If z_M_msgb.Eb_cb1 = False Then
                If z_M_msgb.button_enable <> 0 Then
                    z_M_msgb.button_enable = 0
                    If z_M_msgb.cl_stop = False Then
                        Button1.PerformClick()
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub Button2_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseMove
        On Error Resume Next
        If z_M_msgb.Exact_cll = False Then
            If z_M_msgb.Eb_cb1 = False Then
                If z_M_msgb.button_enable <> 0 Then
                    z_M_msgb.button_enable = 0
                    If z_M_msgb.cl_stop = False Then
                        Button2.PerformClick()
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub Button3_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseMove
        On Error Resume Next
        If z_M_msgb.Exact_cll = False Then
            If z_M_msgb.Eb_cb1 = False Then
                If z_M_msgb.button_enable <> 0 Then
                    z_M_msgb.button_enable = 0
                    If z_M_msgb.cl_stop = False Then
                        Button3.PerformClick()
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Resetting Eb_num to 0 makes the next load fall back to one button unless the caller sets the
    ''' count again.
    ''' </summary>
    Private Sub F_msgb_FormClosing(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.FormClosingEventArgs) _
        Handles Me.FormClosing


        z_M_msgb.cl_stop = False
        z_M_msgb.Eb_num = 0
    End Sub

    Private Sub z_F_msgb_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    Public Sub waite_time()
        On Error GoTo Err_Hand

        ' With Exact_cll or the checkbox, hover clicks never fire, so the timer only needs to tick
        ' at once to restore the cursor and colours.
        If z_M_msgb.Exact_cll = True Or z_M_msgb.Eb_cb1 = True Then
            T_mouse_waite.Interval = 1
        Else
            ' An Eb_tim of 0 selects Eb_timd. Other values are clamped, so if Eb_tim_min were 200
            ' and Eb_tim were 50, the interval would be 200. A Timer interval below 1 raises an
            ' error, which the handler catches, leaving the interval unchanged.
            If z_M_msgb.Eb_tim = 0 Then
                T_mouse_waite.Interval = z_M_msgb.Eb_timd
            ElseIf z_M_msgb.Eb_tim > z_M_msgb.Eb_tim_max Then
                T_mouse_waite.Interval = z_M_msgb.Eb_tim_max
            ElseIf z_M_msgb.Eb_tim < z_M_msgb.Eb_tim_min Then
                T_mouse_waite.Interval = z_M_msgb.Eb_tim_min
            Else
                T_mouse_waite.Interval = z_M_msgb.Eb_tim
            End If
        End If


        Exit Sub


Err_Hand:
        On Error Resume Next
        Debug.Print("Error! waite_time")
    End Sub

    Public Function moji_m(ByVal stArrayData() As String, _
                      ByVal orikaesi_n As Integer) As Object
        On Error GoTo Err_Hand

        '配列の内で一番長い文字列の文字数を求めて返す
        moji_m = 0

        Dim i_m As Integer
        Dim i_moji As Integer
        ' On an error, the largest value found so far is returned.
        For i_m = 0 To UBound(stArrayData)
            i_moji = z_VBStrings1.LenB(stArrayData(i_m))
            If i_moji > moji_m Then
                moji_m = i_moji
            End If
        Next i_m

        Exit Function


Err_Hand:
        On Error Resume Next
        Debug.Print("Error! moji_m")
        Return moji_m

    End Function

    Public Function ori_n(ByVal stArrayData() As String, _
                      ByVal orikaesi_n As Integer) As Object
        On Error GoTo Err_Hand

        ori_n = 0
        ' A single piece counts as no extra wrapped lines, and the height code relies on that 0.
        If UBound(stArrayData) = 0 Then
            Exit Function
        End If

        Dim i_m As Integer
        Dim i_ori As Integer
        For i_m = 0 To UBound(stArrayData)
            ' Each piece adds Int(LenB / orikaesi_n), so pieces of 40 and 70 at 33 add 1 + 2 = 3.
            i_ori = Int(z_VBStrings1.LenB(stArrayData(i_m)) / orikaesi_n)
            ori_n = ori_n + i_ori

        Next i_m


        Exit Function


Err_Hand:
        On Error Resume Next
        Debug.Print("Error! ori_n")
        Return ori_n

    End Function
    Public Sub bot_neme()
        On Error GoTo Err_Hand

        ' A Nothing value also matches "" under VB string comparison, so unset captions get the
        ' defaults.
        If z_M_msgb.Etitle_n = "" Then
            Me.Text = "Exact Msgbox"
        Else
            Me.Text = z_M_msgb.Etitle_n
        End If

        If z_M_msgb.Eb_n1 = "" Then
            Me.Button1.Text = "OK"
        Else
            Me.Button1.Text = z_M_msgb.Eb_n1
        End If

        If z_M_msgb.Eb_n2 = "" Then
            Me.Button2.Text = "NG"
        Else
            Me.Button2.Text = z_M_msgb.Eb_n2
        End If

        If z_M_msgb.Eb_n3 = "" Then
            Me.Button3.Text = "Cancel"
        Else
            Me.Button3.Text = z_M_msgb.Eb_n3
        End If

        Exit Sub


Err_Hand:
        On Error Resume Next
        Debug.Print("Error! bot_neme")

    End Sub

    ''' <summary>
    ''' Each ReadLine consumes one line. "" gives 0, "a" + CRLF + "b" gives 2, and "a" + CRLF gives
    ''' 1, because Peek returns -1 after the final break.
    ''' </summary>
    Public Function txt_ent_count(ByVal txt_data As String) As Object
        Dim txt_ent_coun As Integer
        Dim setueo_z As StringReader = New StringReader(txt_data)
        While setueo_z.Peek() > -1
            setueo_z.ReadLine()
            txt_ent_coun += 1
        End While
        txt_ent_count = txt_ent_coun
        setueo_z.Close()

    End Function

#Region "OBJ_SET"
    ''' <summary>
    ''' The delay timer starts only when the form is first shown, after Load has set its interval.
    ''' </summary>
    Private Sub F_msgb_Shown(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles Me.Shown
        Me.T_mouse_waite.Enabled = True
    End Sub

    Private Sub T_mouse_waite_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_mouse_waite.Tick

        ' The button colour shows whether hover clicks will fire: GradientActiveCaption means they
        ' are armed, and ActiveBorder means only real clicks count.
        If z_M_msgb.Eb_cb1 = False And z_M_msgb.Exact_cll = False Then
            Button1.BackColor = Drawing.SystemColors.GradientActiveCaption
            Button2.BackColor = Drawing.SystemColors.GradientActiveCaption
            Button3.BackColor = Drawing.SystemColors.GradientActiveCaption
        Else
            Button1.BackColor = Drawing.SystemColors.ActiveBorder
            Button2.BackColor = Drawing.SystemColors.ActiveBorder
            Button3.BackColor = Drawing.SystemColors.ActiveBorder
        End If
        ' This arms the MouseMove handlers. The timer is one-shot because it disables itself
        ' below.
        z_M_msgb.button_enable = -1
        Me.Cursor = Cursors.Default

        T_mouse_waite.Enabled = False
        ' The pointer-pull timer is also disabled here, so it runs only during the delay, if at
        ' all.
        T_mouse_pchk.Enabled = False
    End Sub


    Private Sub T_mouse_pchk_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_mouse_pchk.Tick
        Dim Cursor_x As Integer = Cursor.Position.X
        Dim Cursor_y As Integer = Cursor.Position.Y
        ' dwt is a 20 px margin around each button that counts as near.
        Dim dwt As Integer = 20

        Dim Button1_point1 As Point
        Dim Button2_point1 As Point
        Dim Button3_point1 As Point
        Dim Button1_x As Integer
        Dim Button1_y As Integer
        Dim Button2_x As Integer
        Dim Button2_y As Integer
        Dim Button3_x As Integer
        Dim Button3_y As Integer

        Button1_point1 = Button1.PointToScreen(New Point(0, 0))
        Button1_x = Button1_point1.X
        Button1_y = Button1_point1.Y
        Button2_point1 = Button2.PointToScreen(New Point(0, 0))
        Button2_x = Button2_point1.X
        Button2_y = Button2_point1.Y
        Button3_point1 = Button3.PointToScreen(New Point(0, 0))
        Button3_x = Button3_point1.X
        Button3_y = Button3_point1.Y

        Dim Button1_s As Size
        Dim Button2_s As Size
        Dim Button3_s As Size

        Button1_s = Button1.ClientSize
        Button2_s = Button2.ClientSize
        Button3_s = Button3.ClientSize

        Dim Button1_ck As Boolean
        Dim Button2_ck As Boolean
        Dim Button3_ck As Boolean

        If Cursor_x >= Button1_x - dwt And Cursor_x <= Button1_x + Button1_s.Width + dwt Then
            If Cursor_y >= Button1_y - dwt And Cursor_y <= Button1_y + Button1_s.Height + dwt Then
                Button1_ck = True
            End If
        End If
        If Cursor_x >= Button2_x - dwt And Cursor_x <= Button2_x + Button2_s.Width + dwt Then
            If Cursor_y >= Button2_y - dwt And Cursor_y <= Button2_y + Button2_s.Height + dwt Then
                Button2_ck = True
            End If
        End If
        If Cursor_x >= Button3_x - dwt And Cursor_x <= Button3_x + Button3_s.Width + dwt Then
            If Cursor_y >= Button3_y - dwt And Cursor_y <= Button3_y + Button3_s.Height + dwt Then
                Button3_ck = True
            End If
        End If

        ' When the pointer is within the margin of any button, it is moved away to a point 20 px
        ' below button 1, or 20 px above it if that point would reach the screen height.
        If Button1_ck = True Or Button2_ck = True Or Button3_ck = True Then

            Dim Bwt_x1, Bwt_x2, Bwt_x3 As Object
            Dim Bwt_y1, Bwt_y2, Bwt_y3 As Object
            Dim Bwt_w As Integer
            Dim Bwt_h As Integer

            Bwt_x1 = Button1_x + (Button1_s.Width / 2)
            Bwt_y1 = Button1_y + Button1_s.Height + dwt

            If Bwt_y1 >= z_M_msgb.h1_size Then
                Bwt_y1 = Button1_y - dwt
            End If

            Bwt_x2 = Button2_x + (Button2_s.Width / 2)
            Bwt_y2 = Button2_y + Button2_s.Height + dwt
            If Bwt_y2 >= z_M_msgb.h1_size Then
                Bwt_y2 = Button2_y - dwt
            End If

            Bwt_x3 = Button3_x + (Button3_s.Width / 2)
            Bwt_y3 = Button3_y + Button3_s.Height + dwt
            If Bwt_y3 >= z_M_msgb.h1_size Then
                Bwt_y3 = Button3_y - dwt
            End If

            ' The horizontal target is the centre of button 1 for one button, the midpoint between
            ' the centres of buttons 1 and 2 for two, and the centre of button 2 for three. A
            ' count outside 1 to 3 leaves the target at 0,0.
            Select Case z_M_msgb.Eb_num
                Case 1
                    Bwt_w = Bwt_x1
                    Bwt_h = Bwt_y1

                Case 2
                    Bwt_w = ((Bwt_x1 + Bwt_x2) / 2)
                    Bwt_h = Bwt_y1
                Case 3
                    Bwt_w = Bwt_x2
                    Bwt_h = Bwt_y1
            End Select

            Cursor.Position = New Point(Bwt_w, Bwt_h)

        End If

    End Sub


#End Region

    Private Sub CB1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB1.CheckedChanged
        ' This mirrors the checkbox into Eb_cb1_r. Load resets that field to False for each
        ' message.
        z_M_msgb.Eb_cb1_r = CB1.Checked
    End Sub
End Class
