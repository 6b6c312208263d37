' Converts Shift-JIS text to UTF-8 by reading the whole file with one encoding and writing it with
' the other; sjis_to_utf8 applies this to a fixed file beside the executable.
Imports System.IO
Module z_M_code_conv


    'シフトJIS　→　utf8
    Public Sub sjis_to_utf8()
        Dim j_path As String
        Dim u_path As String

        '対象のpath記載

        j_path = Application.StartupPath + "\P514DIR.txt"
        u_path = Application.StartupPath + "\P514DIR_utf.txt"

        Call sjis_utf8(j_path, u_path)
    End Sub
    Public Sub sjis_utf8(ByVal j_path As String, ByVal u_path As String)

        ' A missing source only shows a message; an existing target is overwritten because append
        ' is False.
        If File.Exists(j_path) Then
            Dim sr As New StreamReader(j_path, System.Text.Encoding.GetEncoding("SHIFT-JIS"))
            Dim sw As StreamWriter
            Dim s As String = sr.ReadToEnd()
            sr.Close()

            sw = New StreamWriter(u_path, False, System.Text.Encoding.GetEncoding("UTF-8"))
            sw.Write(s)
            sw.Close()
        Else
            MsgBox(j_path + "がありません。")
        End If

    End Sub


    'シフトJISファイルの読み込み
    Public Sub code_convert()
        Dim s As String
        ' Reads a fixed path and discards the text.
        Dim sr As New StreamReader("c:\Tmp\i_sjis.txt", System.Text.Encoding.GetEncoding("SHIFT-JIS"))
        s = sr.ReadToEnd()
        sr.Close()

    End Sub
End Module
