Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.FileIO.FileSystem


Module z_M_EMenu_chk
    Public Function exact_mas_chk()
        On Error GoTo e_ho
        exact_mas_chk = False

        ' Scans every running process; only one whose name is exactly Exact_mas sets the result
        ' True and ends the scan.
        Dim pcs() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcesses()
        Dim result As String = String.Empty
        Dim pc As Process
        For Each pc In pcs
            If pc.ProcessName = "Exact_mas" Then
                exact_mas_chk = True
                Exit For
            End If
        Next pc


        ' Without that process the user is told and End stops the whole application, so a False
        ' result never reaches the caller.
        If Not exact_mas_chk Then
            MsgBox("Quick-SQLを使用するには、Exact Menuの起動が必要です。")
            End
        End If
        Exit Function
e_ho:
        On Error Resume Next
        Debug.Print("Error! exact_mas_chk")
        Dim v As String = InputBox("Exact Menu起動チェックエラーしました！" & vbCrLf & "パスワードを入力すれば、プログラムは続けて動作可能です。入力して下さい。", "", "", -1, -1)

        ' Only this exact entry lets the function return, with whatever result was set before the
        ' error; anything else ends the program.
        If v = "6297" Then
            Exit Function
        End If
        MsgBox("パスワードが違います。")
        End
    End Function
End Module
