''' <summary>
''' Shared globals for the encrypted settings file: plaintext buffers, cipher key strings and status
''' flags.
''' </summary>
Module z_M_hensu_ini
    Public ini_datah(500, 500) As String
    Public ini_data, EC_da_out, EC_da As String

    Public sSecretKey As String
    Public sKey_or As String = "{`_?><*+" '暗号鍵

    Public enc_ok, enc_fok, dec_ok, p_match As Boolean
End Module
