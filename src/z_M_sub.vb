Imports Microsoft.VisualBasic
Imports System.IO

Module z_M_sub

    ''' <summary>
    ''' Returns path with its trailing backslash removed when ex_n is 1, or added when ex_n is 2;
    ''' other values return it unchanged. chk_y reports whether path ended in a backslash, chk_f
    ''' whether the folder exists. Example: C:\a\ with ex_n 1 gives C:\a and chk_y True.
    ''' </summary>
    Public Function dara_chk(ByVal path As String, ByVal ex_n As Integer, ByRef chk_f As Boolean, ByRef chk_y As Boolean)
        'パスの最後が￥ならば.￥なし。pathで返すのが￥なし 
        dara_chk = path
        Dim path_r As String
        If VBStrings.Right(path, 1) = "\" Then
            chk_y = True
            If ex_n = 1 Then
                dara_chk = VBStrings.Left(path, Len(path) - 1)
            End If
        Else
            chk_y = False
            If ex_n = 2 Then
                dara_chk = path & "\"
            End If
        End If

        If VBStrings.Right(path, 1) = "\" Then
            path_r = VBStrings.Left(path, Len(path) - 1)
        Else
            path_r = path
        End If
        If System.IO.Directory.Exists(path_r & "\") Then
            chk_f = True
        Else
            chk_f = False
        End If
    End Function

End Module
