Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Imports System
Imports System.Security.Principal


Module z_M_ini_file暗号化
    ''' <summary>
    ''' Encrypts ini_data with DES into the given file. The plaintext is UTF-8 (code page 65001) and
    ''' has a header line made of sKey followed by ,reserved1,reserved2, then ini_data. DecryptFile
    ''' expects this layout. enc_ok becomes True only after both streams close without error.
    ''' </summary>
    Public Sub EncryptFile_b(ByVal sOutputFilename As String, ByVal sKey As String)

        On Error GoTo e_ho
        enc_ok = False
        Dim fsOutput As New FileStream(sOutputFilename, FileMode.Create, FileAccess.Write)
        Dim desencrypt As DESCryptoServiceProvider
        Dim cryptostream As CryptoStream
        Dim ic_da As Byte()

        'DESCryptoServiceProviderオブジェクトの作成 
        desencrypt = New DESCryptoServiceProvider()

        ' 暗号化に使用する鍵を設定 
        desencrypt.Key = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey_or)
        ' The same bytes of sKey_or serve as both key and IV, so DecryptFile must set them
        ' identically; DES needs exactly 8 bytes for each.
        desencrypt.IV = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey_or)
        ' 暗号化ストリームオブジェクトの作成 
        Dim ict As ICryptoTransform = desencrypt.CreateEncryptor()
        cryptostream = New CryptoStream(fsOutput, ict,
                                        CryptoStreamMode.Write)
        ic_da = System.Text.Encoding.GetEncoding(65001).GetBytes(sKey + ",reserved1,reserved2" + System.Environment.NewLine + ini_data)
        ' 暗号化されたデータを書き込む 
        cryptostream.Write(ic_da, 0, ic_da.Length)
        ' すべてのデータが書き込まれるように，_ 
        ' クローズする前に最後の破棄を行う 
        cryptostream.Close()

        ' クローズする 
        fsOutput.Close()
        enc_ok = True

        Exit Sub
e_ho:
        On Error Resume Next
        cryptostream.Close()
        ' クローズする 
        fsOutput.Close()

        Debug.Print("Error! EncryptFile_b")
    End Sub

    ''' <summary>
    ''' Decrypts the file into EC_da, then checks that the first comma field of the header line
    ''' equals sSecretKey. On a match, every later line is appended to EC_da_out with a NewLine.
    ''' enc_fok records whether the file exists, dec_ok whether decryption finished, and p_match
    ''' whether the key matched.
    ''' </summary>
    Public Sub DecryptFile(ByVal sInputFilename As String)

        On Error GoTo e_ho
        Dim desencrypt As DESCryptoServiceProvider = New DESCryptoServiceProvider()
        Dim fsread As FileStream
        EC_da = ""
        EC_da_out = ""
        p_match = False
        dec_ok = False


        ' For a missing file dec_ok stays False and EC_da_out stays empty, so getia stores an
        ' empty ini_data.
        If System.IO.File.Exists(sInputFilename) = False Then
            enc_fok = False
            Exit Sub
        End If
        enc_fok = True

        ' 暗号化に使用する鍵を設定 
        desencrypt.Key = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey_or)
        desencrypt.IV = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey_or)
        ' 暗号データをリードする 
        'ファイルストリームオブジェクトの作成 
        fsread = New FileStream(sInputFilename, FileMode.Open, FileAccess.Read)
        '復号化解読オブジェクトの作成 

        Dim ict As ICryptoTransform = desencrypt.CreateDecryptor()
        'CryptoStreamオブジェクトの作成 
        Dim cryptostreamDecr As CryptoStream = New CryptoStream(fsread, ict,
        CryptoStreamMode.Read)

        'すべてリードする 
        EC_da = New StreamReader(cryptostreamDecr).ReadToEnd()
        Dim sr As New StringReader(EC_da)
        Dim fl As Boolean
        dec_ok = True
        While sr.Peek > -1

            ' The first pass reads only the header; a mismatch stops the loop at once, leaving
            ' EC_da_out empty. Example: with header k1,reserved1,reserved2 and sSecretKey k1, all
            ' following lines are kept.
            If fl = True Then
                EC_da_out = EC_da_out + sr.ReadLine + System.Environment.NewLine
            Else
                fl = True
                Dim line As String = sr.ReadLine
                Dim parts As String() = line.Split(","c)
                If parts(0) = sSecretKey Then
                    p_match = True
                Else
                    p_match = False
                    Exit While
                End If
            End If

        End While
        'クローズする 
        sr.Close()
        fsread.Close()
        Exit Sub
e_ho:
        ' A wrong key or damaged file throws while reading; dec_ok then stays False and EC_da is
        ' cleared.
        On Error Resume Next
        Debug.Print("Error! DecryptFile")
        fsread.Close()
        EC_da = ""
    End Sub

    Public Sub putia()
        On Error Resume Next
        ' The target is <AssemblyName>_dec.ini in the startup folder, with sSecretKey as the
        ' header key, so ini_data must be set before this call.
        EncryptFile_b(Application.StartupPath & "\" & My.Application.Info.AssemblyName & "_dec.ini", sSecretKey)
    End Sub

    Public Sub getia()
        On Error Resume Next
        ' ini_data is replaced even when the file is missing, decryption fails or the key does not
        ' match; in those cases it becomes empty.
        DecryptFile(Application.StartupPath & "\" & My.Application.Info.AssemblyName & "_dec.ini")
        ini_data = EC_da_out
    End Sub

End Module
