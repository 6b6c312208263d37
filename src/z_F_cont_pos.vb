''' <summary>
''' Keeps the mouse pointer away from Button1. On each Timer1 tick, the button's screen rectangle is
''' widened by 30 pixels on every side. If the cursor lies inside that area, it is moved to the
''' button's horizontal centre, 30 pixels below the button.
''' </summary>
Public Class z_F_cont_pos

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim flg_control As Boolean

        Dim cont_pos As Point = Button1.PointToScreen(New Point(0, 0))
        Dim cont_left As Integer = cont_pos.X
        Dim cont_top As Integer = cont_pos.Y
        Dim cont_size As Size = Button1.ClientSize

        Dim mouse_x As Integer = Cursor.Position.X
        Dim mouse_y As Integer = Cursor.Position.Y

        Dim cont_fagpos As Integer = 30

        If mouse_x >= cont_left - cont_fagpos And mouse_x <= cont_left + cont_size.Width + cont_fagpos Then
            If mouse_y >= cont_top - cont_fagpos And mouse_y <= cont_top + cont_size.Height + cont_fagpos Then
                flg_control = True
            End If
        End If


        If flg_control = True Then
            ' Width / 2 is floating-point division. For example, left 100 and width 75 give 137.5,
            ' which New Point converts to the Integer 138.
            Dim x = cont_left + cont_size.Width / 2
            Dim y = cont_top + cont_size.Height + cont_fagpos
            Cursor.Position = New Point(x, y)  ' マウスの位置を移動
        End If

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    End Sub
End Class
