Imports System.IO
Imports Auto_Paste

''' <summary>
''' These tests expect C:\ to reach the same files as /, so C:\tmp\ap_dos\src.txt is
''' /tmp/ap_dos/src.txt.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class z_F_dos_Tests

    <TearDown> Public Sub Close()
        CloseAll()
    End Sub

    ''' <summary>
    ''' Button14 of the menu opens the command form.
    ''' </summary>
    Private Function Dos() As z_F_dos
        Forms.z_F_main.Show()
        Forms.z_F_main.Button14.PerformClick()
        Return Forms.z_F_dos
    End Function

    <Test> Public Sub Dir_through_cmd_c_shows_the_listing()
        Answer(Press("OK"))
        ' Button3 runs dir through cmd /c and shows the listing in one message, with the tmp
        ' folder shown as "[tmp]".
        Dos().Button3.PerformClick()
        Assert.That(Shown(0), Does.Contain("[tmp]").And.Contain("のディレクトリ"))
    End Sub

    <Test> Public Sub Two_dir_commands_through_standard_input_at_each_click()
        Answer(Press("OK"), Press("OK"))
        ' Each click sends dir for c:\ and for c:\tmp through standard input. The second click's
        ' message must hold exactly two listings: splitting on "のディレクトリ" gives one piece more than
        ' there are matches.
        Dos().Button4.PerformClick()
        Forms.z_F_dos.Button4.PerformClick()
        Assert.That(Shown(1), Does.Contain("c:\ のディレクトリ").And.Contain("c:\tmp のディレクトリ"))
        Assert.AreEqual(2, Split(Shown(1), "のディレクトリ").Length - 1)
    End Sub

    <Test> Public Sub Xcopy_and_a_batch_file_copy_the_files()
        Directory.CreateDirectory("/tmp/ap_dos")
        File.WriteAllText("/tmp/ap_dos/src.txt", "x")
        File.Delete("/tmp/ap_dos/dst.txt")
        Answer(Press("OK"), Press("OK"))
        ' Button2's xcopy reports the copy count in its second message.
        Dos().Button2.PerformClick()
        Assert.That(Shown(1), Does.Contain("個のファイルをコピーしました"))

        File.WriteAllText("/tmp/test.bat", "copy C:\tmp\ap_dos\src.txt C:\tmp\ap_dos\dst.txt" & vbCrLf)
        Answer(Press("OK"))
        ' Button1 runs /tmp/test.bat; the pump waits up to 5 s for dst.txt to appear.
        Forms.z_F_dos.Button1.PerformClick()
        Pump(5000, Function() File.Exists("/tmp/ap_dos/dst.txt"))
        Assert.AreEqual("x", File.ReadAllText("/tmp/ap_dos/dst.txt"))
        ' A batch that ends within the wait is no error.
        Forms.z_F_dos.dos_bat_exe("C:\tmp\test.bat", 2, True, 5000)
        Assert.That(Shown, Has.None.Contains("エラー"))
    End Sub

    <Test> Public Sub Inst_ap_finds_the_x86_runtime_in_the_registry()
        ' Builds a file-based registry under the temp folder: one uninstall subkey folder per
        ' entry, each with a values.xml that holds its DisplayName. MONO_REGISTRY_PATH points
        ' Mono's registry there.
        Dim reg = Path.Combine(Path.GetTempPath(), "ap_registry")
        Dim uninstall = Path.Combine(reg, "LocalMachine/software/microsoft/windows/currentversion/uninstall")
        If Directory.Exists(reg) Then Directory.Delete(reg, True)
        For Each entry In {"vc|Microsoft Visual C++ 2015-2019 Redistributable (x86) - 14.29", "other|Other Tool 1.0"}
            Dim p = entry.Split("|"c)
            Directory.CreateDirectory(Path.Combine(uninstall, p(0)))
            File.WriteAllText(Path.Combine(uninstall, p(0), "values.xml"), "<values><value name=""DisplayName"" type=""string"">" & p(1) & "</value></values>")
        Next
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", reg)
        Answer(Press("OK"))
        ' With the x86 runtime entry present, inst_ap returns True and lists every display name.
        Assert.IsTrue(z_M_ap_chk.inst_ap())
        Assert.That(Shown(0), Does.Contain("Other Tool 1.0").And.Contain("Visual C++ 2015-2019"))

        ' Without the vc key, inst_ap returns False after two messages, the second starting with
        ' the Visual C++ 2010 x86 notice.
        Directory.Delete(Path.Combine(uninstall, "vc"), True)
        Answer(Press("OK"), Press("OK"))
        Assert.IsFalse(z_M_ap_chk.inst_ap())
        Assert.That(Shown(1), Does.StartWith("Visual C++ 2010 再頒布可能パッケージx86"))
    End Sub
End Class
