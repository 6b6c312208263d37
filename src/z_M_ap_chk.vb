' Scans the machine-wide Uninstall registry key and returns True if any display name contains
' "Visual Studio 201" or "Visual Studio 202", or contains both "Visual C++ 201" and "x86".
' Otherwise it warns that the x86 Visual C++ 2010-or-later redistributable may be missing and
' returns False.
Imports Microsoft.Win32
Module z_M_ap_chk

    Public Const UNINST_PATH As String = "Software\Microsoft\Windows\CurrentVersion\Uninstall"

    Public Function inst_ap()
        Dim c As Boolean
        Dim disp As String = ""
        Dim rgeKey As RegistryKey
        Dim sd As String
        Dim rKey As RegistryKey
        Dim disp_name As String
        Dim iconpath As String
        Dim item As ListViewItem
        ' The key is opened read-only.
        rgeKey = Registry.LocalMachine.OpenSubKey(UNINST_PATH, False)
        'レジストリエントリの下の階層にある
        'サブキー名を取得する
        For Each sd In rgeKey.GetSubKeyNames()
            'Software\Microsoft\Windows\CurrentVersion\Uninstall以下の
            'サブキーの'DisplayName'という名前の値の内容を調べる
            rKey = Registry.LocalMachine.OpenSubKey(UNINST_PATH + "\" + sd, False)

            ' Subkeys without a DisplayName return Nothing and are skipped below.
            disp_name = rKey.GetValue("DisplayName")

            '値が存在しない時は読み飛ばす
            If disp_name IsNot Nothing Then
                'パスの値を取得する
                iconpath = rKey.GetValue("DisplayIcon")
                'ItemObjectオブジェクトの初期化
                item = New ListViewItem

                disp = disp + disp_name + Environment.NewLine
                If 0 <= disp_name.IndexOf("Visual Studio 201") Then
                    c = True
                End If
                If 0 <= disp_name.IndexOf("Visual Studio 202") Then
                    c = True
                End If
                ' The Visual C++ match needs x86 in the same name, so an x64-only entry does not
                ' count.
                If (0 <= disp_name.IndexOf("Visual C++ 201")) And 0 <= disp_name.IndexOf("x86") Then
                    c = True
                End If

            End If

            rKey.Close()
        Next
        rgeKey.Close()

        If c = True Then
            inst_ap = True

        Else
            Dim msgt As String
            inst_ap = False
            msgt = "Visual C++ 2010 再頒布可能パッケージx86(2010以後)が" + vbCrLf +
                "インストールされていない可能性があります。" + vbCrLf +
                "★x64ではありません、x86です。" + vbCrLf +
                "Microsoftよりダウンロードして下さい。" + vbCrLf +
                "動作不良の可能性があります。"
            MsgBox(msgt)
        End If
        ' Lists every display name found, whatever the result.
        MsgBox(disp)
    End Function
End Module
