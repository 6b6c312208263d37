Imports System.Reflection

''' <summary>
''' Runs the program's forms on the test's thread: pumps messages so that their timers tick, and
''' answers the modal messages that they show, in turn, as a user would.
''' </summary>
Module Helpers
    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly handled As New HashSet(Of Form)
    Private WithEvents answerer As New Timer With {.Interval = 50}

    Public ReadOnly Property Forms As Auto_Paste.My.MyProject.MyForms
        Get
            answerer.Start()
            Return Auto_Paste.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Queues answers for the next modal dialogs, one each.</summary>
    Public Sub Answer(ParamArray acts() As Action(Of Form))
        For Each a In acts
            answers.Enqueue(a)
        Next
        answerer.Start()
    End Sub

    ''' <summary>Clicks the button with this text (a message's OK, NG, はい ...).</summary>
    Public Function Press(text As String) As Action(Of Form)
        Return Sub(f)
                   Dim b = FindButton(f, text)
                   If b Is Nothing Then Shown.Add("NO BUTTON " & text) : f.Close() Else b.PerformClick()
               End Sub
    End Function

    ''' <summary>Types into the dialog's text box, then clicks the button.</summary>
    Public Function TypeAndPress(typed As String, text As String) As Action(Of Form)
        Return Sub(f)
                   Find(Of TextBox)(f).Text = typed
                   Press(text)(f)
               End Sub
    End Function

    Private unanswered As Integer

    Private Sub answerer_Tick(sender As Object, e As EventArgs) Handles answerer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso Not handled.Contains(f) AndAlso answers.Count = 0 Then
                ' A message that the test didn't expect is closed after 5 s, so the test fails.
                unanswered += 1
                If unanswered > 100 Then
                    Shown.Add("UNANSWERED: " & DialogText(f))
                    Console.WriteLine("UNANSWERED: " & DialogText(f))
                    unanswered = 0
                    f.Close()
                End If
            End If
            If f.Modal AndAlso f.Visible AndAlso Not handled.Contains(f) AndAlso answers.Count > 0 Then
                unanswered = 0
                handled.Add(f)
                Shown.Add(DialogText(f))
                ' Run after this tick, so that a message that the answer opens is answered too.
                Dim act = answers.Dequeue()
                f.BeginInvoke(New Action(Sub() act(f)))
            End If
        Next
    End Sub

    Public Function DialogText(f As Form) As String
        Dim l = f.Controls.Find("L_msg", True)
        If l.Length > 0 Then Return l(0).Text
        Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If fi IsNot Nothing Then Return CStr(fi.GetValue(f))
        Return String.Join("|", f.Controls.Cast(Of Control).Select(Function(c) c.Text))
    End Function

    Public Function Find(Of T As Control)(parent As Control) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then Return CType(c, T)
            Dim inner = Find(Of T)(c)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Public Function FindButton(parent As Control, text As String) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text = text Then Return CType(c, Button)
            Dim inner = FindButton(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Lets the forms run for ms milliseconds, or until done returns True.</summary>
    Public Sub Pump(ms As Integer, Optional done As Func(Of Boolean) = Nothing)
        Dim sw = Diagnostics.Stopwatch.StartNew()
        While sw.ElapsedMilliseconds < ms
            Application.DoEvents()
            If done IsNot Nothing AndAlso done() Then Exit While
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Raises a control's own mouse event, as the pointer passing over it does.</summary>
    Public Sub Mouse(c As Control, what As String)
        Dim m = GetType(Control).GetMethod("On" & what, BindingFlags.Instance Or BindingFlags.NonPublic)
        If what = "MouseMove" Then
            m.Invoke(c, {New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0)})
        Else
            m.Invoke(c, {EventArgs.Empty})
        End If
    End Sub

    Public ReadOnly Property StartupPath As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    Public Function SysIni(key As String) As String
        Return z_M_ini_file.get_sys_ini(key)
    End Function

    ''' <summary>Closes every form the test left open and forgets the answers not used.</summary>
    Public Sub CloseAll()
        ' A form's closing can show another (the option forms show the input again): close again.
        For round = 1 To 3
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                f.Enabled = True    ' a caller waiting for its input is disabled, and won't close
                f.Close()
            Next
            Pump(20)
        Next
        answers.Clear()
        Shown.Clear()
        ' The message box mode is the program's own global: back to its start value.
        Auto_Paste.z_M_msgb.Exact_mbs = False
        Auto_Paste.z_M_msgb.Exact_cll = False
        Pump(50)
    End Sub
End Module

''' <summary>The shipped ini files beside the program, as the build copies them beside the exe.</summary>
<SetUpFixture>
Public Class Setup
    <OneTimeSetUp> Public Sub CopyShippedFiles()
        AddHandler Application.ThreadException, AddressOf Auto_Paste.My.MyApplication.Host_ThreadException
        Dim exeDir = IO.Path.GetDirectoryName(GetType(Auto_Paste.F_ACB).Assembly.Location)
        For Each f In {"Exact_AComp_gr.ini", "Exact_AComp_jb1000.ini"}
            IO.File.Copy(IO.Path.Combine(exeDir, f), IO.Path.Combine(Application.StartupPath, f), True)
        Next
    End Sub
End Class
