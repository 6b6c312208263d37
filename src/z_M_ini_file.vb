''' <summary>
''' Reads and writes values in a Windows INI file through the kernel32 ANSI profile APIs. GetIni and
''' PutIni wrap the raw calls. The short helpers fix the file as the assembly-named .ini in the
''' startup folder and pick the section: Main, Edit, password or system. Readers pass an empty
''' default, so a missing key comes back as an empty string.
''' </summary>
Module z_M_ini_file
    Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" _
    Alias "WritePrivateProfileStringA" _
    (ByVal lpAppName As String, ByVal lpKeyName As String, _
    ByVal lpString As String, ByVal lpFileName As String) As Integer

    Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" _
   Alias "GetPrivateProfileStringA" _
   (ByVal lpAppName As String, _
   ByVal lpKeyName As String, ByVal lpDefault As String, _
   ByVal lpReturnedString As String, ByVal nSize As Integer, _
   ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Fills a 255-space buffer, and the API writes the value plus a terminating NUL into it; the
    ''' text before the first NUL is returned, so values longer than 254 characters come back cut
    ''' short. Example: value abc leaves abc, NUL, spaces; InStr finds the NUL at 4 and Left takes 3
    ''' characters.
    ''' </summary>
    Public Function GetIni(ByVal ApName As String, _
  ByVal KeyName As String, _
  ByVal Defaults As String, _
  ByVal Filename As String) As String
        Dim Buffer As String
        Buffer = Space(255)
        GetPrivateProfileString(ApName, KeyName, Defaults, Buffer, Len(Buffer), Filename)
        GetIni = Left(Buffer, InStr(Buffer, vbNullChar) - 1)
    End Function

    '**********************************
    '**           PutIni()           **
    '** PURPOSE:書き込み関数         **
    '**********************************
    Public Sub PutIni(ByVal ApName As String, _
   ByVal KeyName As String, _
   ByVal Param As String, _
   ByVal Filename As String)

        ' Under the API's rules a Nothing KeyName deletes the whole section and a Nothing Param
        ' deletes the key.
        WritePrivateProfileString(ApName, KeyName, Param, Filename)
    End Sub


    Public Sub puti(ByVal item As String, ByVal data As String)
        On Error Resume Next
        ' Writes to section Main; On Error Resume Next means any failure is skipped without
        ' notice.
        PutIni("Main", item, data, Application.StartupPath & "\" & My.Application.Info.AssemblyName & ".ini")
    End Sub

    ''' <summary>
    ''' Declared without a return type, so the string comes back as Object; it is empty when the key
    ''' is missing or an error occurs.
    ''' </summary>
    Public Function geti(ByVal item As String)
        On Error Resume Next
        geti = GetIni("Main", item, "", Application.StartupPath & "\" & My.Application.Info.AssemblyName & ".ini")
    End Function

    Public Sub puti_e(ByVal item As String, ByVal data As String)
        On Error Resume Next
        PutIni("Edit", item, data, Application.StartupPath & "\" & My.Application.Info.AssemblyName & ".ini")
    End Sub

    ''' <summary>
    ''' Same as geti but reads section Edit, the counterpart of puti_e.
    ''' </summary>
    Public Function geti_e(ByVal item As String)
        On Error Resume Next
        geti_e = GetIni("Edit", item, "", Application.StartupPath & "\" & My.Application.Info.AssemblyName & ".ini")
    End Function

    '**************************************************************
    '**           PASSW のINIファイル　
    '**************************************************************
    Public Function get_password_ini(ByVal g_name As String)
        ' Password values are stored here as plain text in section password of the same file.
        get_password_ini = GetIni("password", g_name, "", Application.StartupPath & "\" & My.Application.Info.AssemblyName & ".ini")
    End Function

    Public Sub put_password_ini(ByVal p_name As String, ByVal p_data As String)
        PutIni("password", p_name, p_data, Application.StartupPath & "\" & My.Application.Info.AssemblyName & ".ini")
    End Sub

    '**************************************************************
    '**           system のINIファイル　
    '**************************************************************
    Public Function get_sys_ini(ByVal sw As String)
        ' Section system; like the other readers, a missing key yields an empty string.
        get_sys_ini = GetIni("system", sw, "", Application.StartupPath & "\" & My.Application.Info.AssemblyName & ".ini")
    End Function

    Public Sub put_sys_ini(ByVal sw_name As String, ByVal sw_data As String)
        PutIni("system", sw_name, sw_data, Application.StartupPath & "\" & My.Application.Info.AssemblyName & ".ini")
    End Sub

End Module
