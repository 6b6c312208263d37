Module z_VBStrings1

    ''' <summary>
    ''' Length in bytes in Shift-JIS (code page 932): a full-width character counts 2.
    ''' </summary>
    Public Function LenB(ByVal str As String) As Integer
        If str Is Nothing Then Return 0
        Return System.Text.Encoding.GetEncoding(932).GetByteCount(str)
    End Function

End Module
