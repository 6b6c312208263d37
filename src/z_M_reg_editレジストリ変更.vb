Imports System.IO
Module z_M_reg_editレジストリ変更
    ''' <summary>
    ''' Writes a VBScript to reg.vbs beside the executable, launches it through its file
    ''' association, waits, then deletes it. The script sets a DWORD value under the current user's
    ''' Internet Settings zone 1 key.
    ''' </summary>
    Public Sub reg_edit1()
        On Error GoTo e_ho

        'VBSファイルパス設定
        Dim vbsFilePath As String = Application.StartupPath & "\reg.vbs"

        ' Deleting first means the append-mode StreamWriter starts from an empty file.
        If System.IO.File.Exists(vbsFilePath) = True Then
            System.IO.File.Delete(vbsFilePath)
        End If

        Dim sw As New StreamWriter(vbsFilePath, True, System.Text.Encoding.Default)

        'VBSファイルにスクリプトを書き込む
        sw.WriteLine("Dim objWshShell")
        sw.WriteLine("Set objWshShell = WScript.CreateObject(""WScript.Shell"")")
        sw.WriteLine("If Err.Number = 0 Then")
        sw.WriteLine("objWshShell.RegWrite ""HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Internet Settings\Zones\1\Flags"", 219, ""REG_DWORD""")
        sw.WriteLine("Else")
        sw.WriteLine("WScript.Echo ""エラー: "" & Err.Description")
        sw.WriteLine("End If")
        sw.WriteLine("Set objWshShell = Nothing")
        sw.Close()

        '確実に書き込まれる秒数待つ
        System.Threading.Thread.Sleep(1000)

        '書き込まれたファイルを実行する
        System.Diagnostics.Process.Start(vbsFilePath)


        ' Process.Start returns without waiting for the script, so this fixed pause is all that
        ' separates launch from deletion.
        System.Threading.Thread.Sleep(3000)


        If System.IO.File.Exists(vbsFilePath) = True Then
            System.IO.File.Delete(vbsFilePath)
        End If
        Exit Sub

e_ho:
        On Error Resume Next
        Debug.Print("Error! ")
    End Sub

End Module
