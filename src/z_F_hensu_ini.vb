' Edits a key=value text store held in ini_data and keeps a parsed copy of it in the ini_datah
' array. data_hairetuka splits the text into key and value rows, data_serch looks keys up in those
' rows, and data_modosi rebuilds the text from them, so array edits must be followed by
' data_modosi. Saving runs ango_p, which calls putia and checks enc_ok. Loading runs fukugo_p,
' which calls getia and checks enc_fok, dec_ok and p_match. The form loads when it opens, and
' after each add or update it saves and then reloads.
Imports VBStrings = Microsoft.VisualBasic.Strings

Public Class z_F_hensu_ini
    Private Sub F_hensu_ini_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Debug.Print("*** start ***")
        fukugo_p()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim data_n As Integer
        If TB_ak.Text = "" Then
            Exit Sub
        End If
        If data_serch(TB_ak.Text, data_n) Then
            ' An existing key is overwritten in the array and the text is rebuilt from it, while a
            ' new key is appended to the text and reparsed. Keys are stored in lower case either
            ' way.
            ini_datah(data_n, 0) = TB_ak.Text.ToLower
            ini_datah(data_n, 1) = TB_an.Text
            data_modosi()
        Else
            ini_data = ini_data & TB_ak.Text.ToLower & "=" & TB_an.Text & Environment.NewLine
            data_hairetuka()
        End If
        ' Saving and then reloading at once shows the user the data as it was written.
        ango_p()
        fukugo_p()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MsgBox(ini_data)
    End Sub
    Public Function data_serch(ByVal s_data As String, ByRef data_n As Integer)
        Dim i As Integer
        ' The text is reparsed first so the search sees any edits made to it.
        data_n = 0
        data_hairetuka()
        While True
            ' The first row with an empty key marks the end of the data, and keys are compared
            ' without regard to case.
            If ini_datah(i, 0) = "" Then
                Return (False)
            End If
            If ini_datah(i, 0).ToLower = s_data.ToLower Then
                data_serch = True
                data_n = i
                Exit Function
            End If
            i = i + 1
        End While

    End Function

    Public Sub data_modosi()
        Dim i As Integer
        ' Rows are written back in array order up to the first empty key.
        ini_data = ""
        While True
            If ini_datah(i, 0) = "" Then
                Exit Sub
            End If
            ini_data = ini_data & ini_datah(i, 0) & "=" & ini_datah(i, 1) & Environment.NewLine
            i = i + 1
        End While
    End Sub
    Public Sub data_hairetuka()
        Dim item As Integer '次のアイテム位置
        If ini_data = "" Then
            Exit Sub
        End If
        Dim tr As New System.IO.StringReader(ini_data)
        Dim i As Integer
        Dim da As String
        ' ReDim without Preserve clears every row before the text is reparsed.
        ReDim ini_datah(1000, 1000)
        While tr.Peek > -1
            da = tr.ReadLine

            ' For "ab=cd", item is 2, Left gives "ab" and Mid from position 4 gives "cd". Only the
            ' first "=" splits the line, so a value may contain further "=" signs.
            item = da.IndexOf("=")
            ini_datah(i, 0) = VBStrings.Left(da, item)
            ini_datah(i, 1) = VBStrings.Mid(da, item + 2, Len(da) - item)
            i = i + 1
        End While
        tr.Close()
    End Sub
  
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim data_n As Integer
        If TB_sk.Text = "" Then
            Exit Sub
        End If
        Dim found As Boolean = data_serch(TB_sk.Text.ToLower, data_n)
        MsgBox(found)
        ' The label shows the value when the key is found and is cleared when it is not.
        L_sn.Text = IIf(found, ini_datah(data_n, 1), "")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ango_p()
    End Sub
    Public Sub ango_p()
        sSecretKey = "YOUR_SECRET_KEY"
        putia()
        If enc_ok Then
            MsgBox("暗号化しました。")
        Else
            MsgBox("暗号化異常")
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        fukugo_p()
    End Sub
    Public Sub fukugo_p()
        sSecretKey = "YOUR_SECRET_KEY"
        getia()
        ' A missing file is reported before the decryption result is checked.
        If enc_fok = False Then
            MsgBox("暗号ファイルがありません。")
            Exit Sub
        End If
        If dec_ok Then
            If p_match Then
                MsgBox(ini_data)
            Else
                MsgBox("パスワードが違います。")
            End If
        Else
            MsgBox("復号失敗")
        End If
    End Sub
End Class
