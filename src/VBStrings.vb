Option Explicit On


Public Class VBStrings

    Public Shared Function LenB(ByVal stTarget As String) As Integer
        ' Counts bytes in Shift_JIS, where ASCII characters count 1 and full-width Japanese
        ' characters count 2, so "aあ" gives 3.
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
    End Function

    Public Shared Function Left(ByVal stTarget As String, ByVal iLength As Integer) As String
        ' Left, Right and Mid defer to the Strings functions, which clip an oversized length to
        ' the string; Mid counts from 1.
        Return Strings.Left(stTarget, iLength)
    End Function

    Public Shared Function Right(ByVal stTarget As String, ByVal iLength As Integer) As String
        Return Strings.Right(stTarget, iLength)
    End Function

    Public Shared Function Mid(ByVal stTarget As String, ByVal iStart As Integer, ByVal iLength As Integer) As String
        Return Strings.Mid(stTarget, iStart, iLength)
    End Function

End Class
