''' <summary>
''' Keeps this help form above all other windows by setting TopMost on load.
''' </summary>
Public Class F_help

    Private Sub F_help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True
    End Sub

End Class
