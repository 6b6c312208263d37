''' <summary>
''' Help window that keeps itself above other windows after loading.
''' </summary>
Public Class z_F_msg_demo_help

    ''' <summary>
    ''' TopMost is set in Load, so the window stays on top from the moment it first appears.
    ''' </summary>
    Private Sub z_F_msg_demo_help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True
    End Sub

End Class
