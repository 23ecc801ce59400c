''' <summary>
''' The drawn length of a text as the host measures it: a full-width character (two Shift_JIS
''' bytes) takes the width plus the spacing, a half-width one (one byte) half of that, and the
''' spacing follows the last character too.
''' </summary>
Module StringLenth

    Public Function Moji_Wide(ByVal strText As String, ByVal dblWide As Double, ByVal dblKankaku As Double) As Double
        Dim intBytes As Integer = System.Text.Encoding.GetEncoding(932).GetByteCount(strText)
        Return intBytes * (dblWide + dblKankaku) / 2
    End Function

End Module
