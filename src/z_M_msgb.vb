''' <summary>
''' Custom message box. Exact_msgc copies its arguments into module globals and calls Exact_msgbox,
''' then hands back the chosen button number and checkbox state through ByRef parameters.
''' Exact_msgbox either opens the z_F_msgb form or falls back to a standard MessageBox in
''' nomal_msgbox, mapping the outcome to 1, 2, 3 or 0; para_clear then resets the text globals.
''' Because all state lives in shared fields, each call overwrites the previous call's inputs.
''' </summary>
Module z_M_msgb
    Public Etitle_n As String
    Public Eb_num As Integer
    Public Eb_cb1 As Boolean
    Public Eb_pos As Integer
    Public Eb_num_r As Integer
    Public Eb_cb1_r As Boolean
    Public Eb_n1, Eb_n2, Eb_n3 As String
    Public Emsg_t As String
    Public Exact_mbs As Boolean
    Public Exact_cll As Boolean
    Public Exact_msg As Integer
    Public w1_size, h1_size As Integer
    Public cl_stop As Boolean
    Public Eb_tim As Integer 'タイマー値
    Public Const Eb_timd As Integer = 1000    'デフォルト値
    Public Const Eb_tim_max As Integer = 5000    '最大値
    Public Const Eb_tim_min As Integer = 50    '最小値
    Public button_enable As Integer
    Public clpbn As Integer
    Public clk As Boolean


    ''' <summary>
    ''' The function's own Object result is never set, so callers get the outcome only through clpbn
    ''' and clk; those parameters hide the module fields of the same names.
    ''' </summary>
    Public Function Exact_msgc(ByVal title_d As String, ByVal msg_d As String, ByVal pb_n As Integer, ByVal cb_f As Boolean, ByVal nm_f As Boolean, ByVal cl_f As Boolean, ByVal time_D As Integer, ByVal pb1n As String, ByVal pb2n As String, ByVal pb3n As String, ByRef clpbn As Integer, ByRef clk As Boolean)
        Etitle_n = title_d
        Emsg_t = msg_d
        Eb_num = pb_n
        Eb_cb1 = cb_f
        Exact_mbs = nm_f
        Exact_cll = cl_f
        Eb_tim = time_D
        Eb_n1 = pb1n
        Eb_n2 = pb2n
        Eb_n3 = pb3n
        Exact_msgbox()
        clpbn = Exact_msg
        clk = Eb_cb1_r
    End Function

    Public Sub Exact_msgbox()
        On Error GoTo e_ho

        ' Both results start at 0, so a closed dialog or an unmapped result reports 0.
        Eb_num_r = 0
        Exact_msg = 0

        If Exact_mbs = False Then
            Dim z_F14_r As New z_F_msgb
            ' OK maps to 1, No to 2 and Cancel to 3; Yes or any other result leaves 0.
            Select Case z_F14_r.ShowDialog()
                Case DialogResult.OK
                    Exact_msg = 1
                Case DialogResult.No
                    Exact_msg = 2
                Case DialogResult.Cancel
                    Exact_msg = 3
                Case Else  '何もしない
            End Select
            z_F14_r.Dispose()
        Else
            ' nm_f True routes to the standard message box instead of the custom form.
            nomal_msgbox()
        End If
        ' para_clear runs on both the normal and the error path, so titles, button names and
        ' message text never carry into the next call.
        para_clear()
        Exit Sub
e_ho:
        On Error Resume Next
        Debug.Print("Error! msgbox_or")
        para_clear()
        Eb_num_r = 0
    End Sub

    Public Sub nomal_msgbox()
        On Error GoTo e_ho

        Dim fmsgc As System.Windows.Forms.DialogResult
        Dim fmsgd As System.Windows.Forms.DialogResult
        Dim title_t, msg_t2 As String
        ' The message is split on commas and each piece is shown on its own line, so a comma
        ' cannot appear as text. Example: A,B displays A and B on separate lines.
        Dim parts As String() = Emsg_t.Split(","c)

        title_t = Nothing
        msg_t2 = Nothing
        For t1 As Integer = 0 To UBound(parts)
            msg_t2 = msg_t2 & parts(t1) & vbCrLf
        Next

        ' An empty title falls back to Exact Msgbox.
        If Etitle_n = "" Then
            title_t = "Exact Msgbox"
        Else
            title_t = Etitle_n
        End If

        ' Case 1 shows only OK and leaves Exact_msg at 0; values other than 1 to 3 show nothing at
        ' all.
        Select Case Eb_num
            Case 1 'OKのみ
                System.Windows.Forms.MessageBox.Show(msg_t2, title_t)
            Case 2 'yes no

                ' 「はい」「いいえ」をパラメータにした場合は「いいえ」が選択される
                fmsgc = System.Windows.Forms.MessageBox.Show(msg_t2, _
                           title_t, _
                           System.Windows.Forms.MessageBoxButtons.YesNo, _
                           System.Windows.Forms.MessageBoxIcon.Exclamation, _
                           System.Windows.Forms.MessageBoxDefaultButton.Button2)

                ' 「はい」がクリックされたとき
                If fmsgc = System.Windows.Forms.DialogResult.Yes Then
                    Exact_msg = 1
                    Console.WriteLine("「はい」が選択されました")
                    ' 「いいえ」がクリックされたとき
                ElseIf fmsgc = System.Windows.Forms.DialogResult.No Then
                    Exact_msg = 2
                    Console.WriteLine("「いいえ」が選択されました")
                End If

            Case 3

                ' 「はい」「いいえ」「キャンセル」をパラメータにした場合は「いいえ」が選択される
                fmsgd = System.Windows.Forms.MessageBox.Show(msg_t2, _
                           title_t, _
                           System.Windows.Forms.MessageBoxButtons.YesNoCancel, _
                           System.Windows.Forms.MessageBoxIcon.Exclamation, _
                           System.Windows.Forms.MessageBoxDefaultButton.Button2)

                ' 「はい」がクリックされたとき
                If fmsgd = System.Windows.Forms.DialogResult.Yes Then
                    Exact_msg = 1
                    Console.WriteLine("「はい」が選択されました")
                    ' 「いいえ」がクリックされたとき
                ElseIf fmsgd = System.Windows.Forms.DialogResult.No Then
                    Exact_msg = 2
                    Console.WriteLine("「いいえ」が選択されました")
                ElseIf fmsgd = System.Windows.Forms.DialogResult.Cancel Then
                    Exact_msg = 3
                    Console.WriteLine("「キャンセル」が選択されました")
                Else
                    '該当なし
                End If

        End Select
        Exit Sub
e_ho:
        On Error Resume Next
        Debug.Print("Error! nomal_msgbox")
    End Sub

    ''' <summary>
    ''' Eb_num, Eb_tim, Exact_mbs and the result fields are left as they are until the next
    ''' Exact_msgc.
    ''' </summary>
    Public Sub para_clear()
        On Error Resume Next
        Etitle_n = ""
        Eb_n1 = ""
        Eb_n2 = ""
        Eb_n3 = ""
        Emsg_t = ""

        Eb_cb1 = False
    End Sub


End Module
