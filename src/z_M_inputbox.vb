''' <summary>
''' Shows the z_F_inputbox dialog after placing the prompt, the initial text and an integer in
''' module globals. Returns whatever ei_msgo holds once the dialog closes; cancel_f is True for any
''' result other than OK.
''' </summary>
Module z_M_inputbox
    Public ei_msgi, ei_init, ei_msgo As String
    Public ei_imen As Integer

    Public Function exact_inputbox(ByVal ei_msgix As String, ByVal ei_initx As String, ByVal ei_imenx As Integer, ByRef cancel_f As Boolean)
        ei_msgi = ei_msgix
        ei_init = ei_initx
        ei_imen = ei_imenx
        ei_msgo = ""

        Dim z_F2 As New z_F_inputbox

        Dim result As DialogResult
        result = z_F2.ShowDialog(z_F_inputbox)
        If result = DialogResult.OK Then
            cancel_f = False
        Else
            cancel_f = True
        End If
        Return ei_msgo
    End Function
End Module
