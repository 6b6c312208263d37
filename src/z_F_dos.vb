''' <summary>
''' Runs Windows command-interpreter work from a form in three ways. Single commands go through
''' ComSpec with their standard output returned as a string. Multi-line scripts are fed line by line
''' into one interpreter's standard input. Batch files are either launched through Shell or written
''' to disk and then run. The multi-line path shares state through class fields: dos_dm_o holds the
''' lines to send, and dos_dm_odr appends each output line to dos_dm_t. batch_make must run before
''' batch_exe, because batch_exe runs the file and then deletes it.
''' </summary>
Public Class z_F_dos

    ''' <summary>
    ''' Reset to empty at the start of each dos_direct_multiline run, then grows by one line per
    ''' output event.
    ''' </summary>
    Public dos_dm_t As String '複数行をひとかたまりの文字列にする、取得方法を変えるため、入力でなく、出力方法にて保持することにした。
    ''' <summary>
    ''' Lines that dos_direct_multiline writes to the interpreter's input; callers fill it before
    ''' the call.
    ''' </summary>
    Public dos_dm_o As New ArrayList '複数行の入力を取ってくる仕組みなしで、モジュール単独で動きたいので。

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        dos_bat_exe("C:\tmp\test.bat", 2, True, 10) 'バッチファイルパス,   (バッチが表示される、バッチが見えない、それに正常修了したらウィンドウ消去)も良い感じだが、見えると作業に影響。2だけにする。
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        MsgBox(dos_bat_real("dir c:\", False))
    End Sub

    ''' <summary>
    ''' Runs cmd_t through ComSpec with /c, so the interpreter exits after the command, and returns
    ''' everything it wrote to standard output. tf True hides the console window.
    ''' </summary>
    Public Function dos_bat_real(ByVal cmd_t As String, ByVal tf As Boolean) As Object
        Dim p As New Process
        p.StartInfo.FileName = Environment.GetEnvironmentVariable("ComSpec")
        p.StartInfo.UseShellExecute = False
        p.StartInfo.RedirectStandardOutput = True
        p.StartInfo.RedirectStandardInput = False
        p.StartInfo.CreateNoWindow = tf
        p.StartInfo.Arguments = "/c " & cmd_t & " /w"
        p.Start()
        ' Reading to the end before WaitForExit keeps the child from stalling once the output pipe
        ' fills.
        Dim results As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        p.Close()
        Console.WriteLine(results)
        Return results
    End Function

    ''' <summary>
    ''' Maps aws 1 to 6 onto a Shell window style; for example, 2 gives NormalFocus, as Button1
    ''' uses. Any other value leaves id at 0. With tf True, Shell blocks up to tout milliseconds.
    ''' The function always returns Nothing.
    ''' </summary>
    Public Function dos_bat_exe(ByVal cmd_t As String, ByVal aws As Integer, ByVal tf As Boolean, ByVal tout As Integer) As Object
        ' Quotes wrap the path so a path with spaces reaches cmd as one argument.
        Dim cmd As String = "cmd.exe /c """ & cmd_t & """"
        Dim id As Integer
        Select Case aws
            Case 1
                id = Shell(cmd, AppWinStyle.Hide, tf, tout)
            Case 2
                id = Shell(cmd, AppWinStyle.NormalFocus, tf, tout)
            Case 3
                id = Shell(cmd, AppWinStyle.MaximizedFocus, tf, tout)
            Case 4
                id = Shell(cmd, AppWinStyle.MinimizedNoFocus, tf, tout)
            Case 5
                id = Shell(cmd, AppWinStyle.NormalNoFocus, tf, tout)
            Case 6
                id = Shell(cmd, AppWinStyle.MinimizedFocus, tf, tout)
        End Select
        ' With tf True, Shell gives 0 when the batch ended within tout, which is no error.
        If id = 0 And (Not tf Or aws < 1 Or aws > 6) Then MsgBox("エラーしました。")
        Return Nothing
    End Function

    ''' <summary>
    ''' batch_make and batch_exe both read this, so they work on the same file.
    ''' </summary>
    Public batch_path As String = Application.StartupPath & "\batch.bat" 'この場所で作成すると、vbプロジェクトの参照が更新されて、バッチ変更によるコンパイルが実行されてしまうので、注意。

    '外部ツールを使用せず、単純にTXTファイル作成するだけならdosバッチの作成は不要である。dosコマンドにより、TXTファイル作成

    '2行以上の場合は
    '別解 行数の多いdosは、バッチをつくって、実行という手間をとらせる方法もある。
    'この方法なら、cmd、cd、、ipconfig、、dir c:\、echor、こうゆうのも実行可能だと思われる。実績が無いので、やるなら自己責任で。


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'エラーが表示されるコマンドに関しては、出力を受け取るコードが無いので情報を受け取れない。
        'エラーに関しては、cmd回避型のコードを使えばよい。くだらない警告が出るけど。
        'バッチの場合は、コマンドプロンプトを立ち上げたいので、配列を使った複数行実行は実行しない。

        'バッチファイルを作成してconsoleに対応する方法は保留する。 
        'コンソール を使うことにより、バッチファイル を生成しないプログラム を作る ことが可能 であると 考える

        'その①(xcopyのコードはOK)
        Dim psinfo As New ProcessStartInfo
        Dim p As Process

        MsgBox("これは特殊なディレクトリ削除を実行させているので、結果は無しと表示されます。")
        psinfo.FileName = Environment.GetEnvironmentVariable("ComSpec")   'cmd実行
        psinfo.RedirectStandardInput = True                               'コンソールから入力
        psinfo.RedirectStandardOutput = True                              'コンソールへ出力
        psinfo.UseShellExecute = False
        psinfo.CreateNoWindow = True                                      'コンソールを開かない
        ' /Y suppresses overwrite prompts and /C continues past errors, so the unanswered
        ' redirected input does not hold up the copy.
        psinfo.Arguments = "/c C:\Windows\System32\xcopy /d /Y /C /I C:\tmp\*.* C:\tmp"


        p = System.Diagnostics.Process.Start(psinfo)
        Dim dos_stdout As String = p.StandardOutput.ReadToEnd
        Debug.Print(dos_stdout)
        MsgBox(dos_stdout)
        p.WaitForExit()
        p.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        dos_dm_o.Clear()
        dos_dm_o.Add("dir c:\")
        dos_dm_o.Add("dir c:\tmp")
        '↑複数行実行に関しては、文字列配列を使い実行する。内部で一行ずつ実行されるが、テキストでは複数行である。
        Dim dm() As String = Nothing
        ' The commands come from dos_dm_o, filled above.
        dos_direct_multiline(dm)
        If dos_dm_t <> "" Then
            MsgBox(dos_dm_t)
        Else
            Dim AYC As String = "実行結果の表示はありません。" & Environment.NewLine & "コマンドの内容によっては、正常実行されると、表示無しの場合があります。"
            MsgBox(AYC)
        End If
    End Sub

    ''' <summary>
    ''' Starts one interpreter, writes each entry of dos_dm_o and then exit, and waits for the
    ''' process to end. Output lines arrive asynchronously through dos_dm_odr after
    ''' BeginOutputReadLine.
    ''' </summary>
    Public Sub dos_direct_multiline(ByVal args As String())
        dos_dm_t = "" 'この変数はクラス変数とする。

        Dim p As New Process
        p.StartInfo.UseShellExecute = False
        p.StartInfo.RedirectStandardInput = True
        p.StartInfo.RedirectStandardOutput = True
        ' The handler is attached before Start and BeginOutputReadLine so no line is missed.
        AddHandler p.OutputDataReceived, AddressOf dos_dm_odr
        p.StartInfo.FileName = Environment.GetEnvironmentVariable("ComSpec")
        p.StartInfo.CreateNoWindow = True
        p.Start()
        p.BeginOutputReadLine()

        Dim sw As System.IO.StreamWriter = p.StandardInput

        If sw.BaseStream.CanWrite = True Then 'exitまで達しなかった場合、ここで終わる。ここを通らないと、p.WaitForExit()が帰ってこない。
            For Each arg As String In dos_dm_o
                sw.WriteLine(arg)
            Next
            sw.WriteLine("exit") 'exitが無いと終わらないので
        End If
        ' Closing input ends the interpreter's input stream, so it can finish even without
        ' reaching exit.
        sw.Close()
        p.WaitForExit()
        p.Close()
        Console.ReadLine()
    End Sub

    ''' <summary>
    ''' Called once per output line on a worker thread. At end of stream e.Data is Nothing, which
    ''' appends only a newline.
    ''' </summary>
    Public Sub dos_dm_odr(ByVal sender As Object, ByVal e As DataReceivedEventArgs)
        Console.WriteLine(e.Data)
        dos_dm_t = dos_dm_t & e.Data & Environment.NewLine
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        'バッチ作成後、それを実行する。
        batch_make()
        batch_exe()
    End Sub


    Sub batch_make()
        Dim AYA As New ArrayList
        AYA.Add("copy C:\tmp\test\*.* C:\tmp\test1")
        AYA.Add("pause")
        'バッチ作成。ファイルや置き場所が違うので一旦閉じる。エンコード問題もあり。
        Dim objSW As System.IO.StreamWriter
        ' False overwrites any earlier batch file instead of appending to it.
        objSW = New System.IO.StreamWriter(batch_path, False, System.Text.Encoding.GetEncoding("shift_jis"))

        For Each item As String In AYA
            objSW.WriteLine(item)
        Next
        objSW.Close()
        objSW.Close()
        '↑この辺、エラーがあったかもしれないので、取り敢えず、閉じる。
    End Sub


    Sub batch_exe()
        'バッチファイル実行
        Dim p As System.Diagnostics.Process
        Dim psInfo2 As New System.Diagnostics.ProcessStartInfo()
        psInfo2.FileName = batch_path
        psInfo2.WindowStyle = ProcessWindowStyle.Normal
        ' The pause line written by batch_make keeps the window open, so WaitForExit returns only
        ' after a key is pressed.
        p = System.Diagnostics.Process.Start(psInfo2)
        'ここまで
        p.WaitForExit() 'これがないと動作がおかしい
        ' Deleting only after WaitForExit keeps the file present while cmd is still running it.
        System.IO.File.Delete(batch_path)
    End Sub


End Class
