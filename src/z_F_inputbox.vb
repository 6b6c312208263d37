''' <summary>
''' An input dialog that exchanges data with the caller through shared fields on
''' Auto_Paste.z_M_inputbox. On load it reads the prompt text, the initial text and an IME mode
''' number from those fields. On confirmation it writes the textbox text back to ei_msgo and closes.
''' Cancel closes without touching ei_msgo, so the caller keeps whatever value that field already
''' held.
''' </summary>
Public Class z_F_inputbox

    Private Sub B_cancel_Click(sender As Object, e As EventArgs) Handles B_cancel.Click
        On Error Resume Next
        Close()                                                                             'Close Form[inputbox]
    End Sub

    Private Sub B_set_Click(sender As Object, e As EventArgs) Handles B_set.Click
        On Error Resume Next
        set_ex()                                                                            'Set Input data[ Normal ver. ]
    End Sub

    ''' <summary>
    ''' Public, so code outside the form can confirm the same way as the OK button does. The text is
    ''' copied before Close, so ei_msgo already holds it by the time the form has closed.
    ''' </summary>
    Public Sub set_ex()
        On Error Resume Next
        Auto_Paste.z_M_inputbox.ei_msgo = TB_data.Text                                      'Set inputdata 
        Close()
    End Sub

    Private Sub z_F_inputbox_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error GoTo Err_Rtn
        ' Enter pressed in the textbox only reaches this form-level handler when KeyPreview is on.
        ' PerformClick routes it through B_set_Click, so both paths end in set_ex.
        If e.KeyCode = Keys.Enter Then
            B_set.PerformClick()                                                             'Run OK button
        End If
        Exit Sub
Err_Rtn:
        On Error Resume Next
        Debug.Print("Error! ")
    End Sub

    Private Sub z_F_inputbox_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error GoTo Err_Rtn
        Me.StartPosition = FormStartPosition.CenterScreen                                   'Scr. Position / Center
        ' The IME mode is applied to the textbox before the textbox receives focus on the next
        ' line.
        ime_cont()                                                                          'Call IME Control sub
        TB_data.Select()                                                                    'Select Textbox
        L_msg.Text = Auto_Paste.z_M_inputbox.ei_msgi                                        'Set Message Text
        TB_data.Text = Auto_Paste.z_M_inputbox.ei_init                                      'Set Initial Text.
        Me.TopMost = True                                                                   'Set Top most
        ' This flips the current value rather than assigning one. With the form's default of False
        ' it becomes True, which lets the KeyDown handler see Enter.
        Me.KeyPreview = Not Me.KeyPreview                                                   'Set Key capture ON

        ' Uses the same numbering as ime_cont. Each number labels the mode chosen there, for
        ' example 7 shows hiragana. A number outside 1–10 leaves the label as designed.
        Select Case Auto_Paste.z_M_inputbox.ei_imen
            Case Is = 1
                L_ime.Text = "【制御なし】"
            Case Is = 2
                L_ime.Text = "【無効】"
            Case Is = 3
                L_ime.Text = "【オフ】"
            Case Is = 4
                L_ime.Text = "【オン】"
            Case Is = 5
                L_ime.Text = "【半角英数字】"
            Case Is = 6
                L_ime.Text = "【全角英数字】"
            Case Is = 7
                L_ime.Text = "【ひらがな】"
            Case Is = 8
                L_ime.Text = "【カタカナ】"
            Case Is = 9
                L_ime.Text = "【半角カタカナ】"
            Case Is = 10
                L_ime.Text = "【親コントロールを継承】"
        End Select

        Return
Err_Rtn:
        On Error Resume Next
        Debug.Print("Error! ")
    End Sub

    ''' <summary>
    ''' Maps ei_imen 1–10 onto ImeMode values in a fixed order, for example 5 gives Alpha and 10
    ''' gives Inherit. Any other number leaves the textbox's ImeMode unchanged.
    ''' </summary>
    Sub ime_cont()
        On Error GoTo Err_Rtn
        Select Case Auto_Paste.z_M_inputbox.ei_imen
            Case Is = 1
                TB_data.ImeMode = ImeMode.NoControl
            Case Is = 2
                TB_data.ImeMode = ImeMode.Disable
            Case Is = 3
                TB_data.ImeMode = ImeMode.Off
            Case Is = 4
                TB_data.ImeMode = ImeMode.On
            Case Is = 5
                TB_data.ImeMode = ImeMode.Alpha
            Case Is = 6
                TB_data.ImeMode = ImeMode.AlphaFull
            Case Is = 7
                TB_data.ImeMode = ImeMode.Hiragana
            Case Is = 8
                TB_data.ImeMode = ImeMode.Katakana
            Case Is = 9
                TB_data.ImeMode = ImeMode.KatakanaHalf
            Case Is = 10
                TB_data.ImeMode = ImeMode.Inherit
        End Select
        Return
Err_Rtn:
        On Error Resume Next
        Debug.Print("Error! ")
    End Sub

    Private Sub TB_data_Enter(sender As Object, e As EventArgs) Handles TB_data.Enter
    End Sub

    Private Sub TB_data_TextChanged(sender As Object, e As EventArgs) Handles TB_data.TextChanged

    End Sub
End Class
