Option Explicit On

''' <summary>
''' The options store: key=value lines under one section in EasyCode.ini beside the program.
''' Keys match without regard to case, as in a Windows INI file.
''' </summary>
Module ini_file

    Private Const ini_section As String = "[Easy_Code]"

    Private Function ini_path() As String
        Return System.Windows.Forms.Application.StartupPath & "\EasyCode.ini"
    End Function

    Private Function ini_lines() As System.Collections.Generic.List(Of String)
        Dim lines As New System.Collections.Generic.List(Of String)
        If System.IO.File.Exists(ini_path()) Then
            lines.AddRange(System.IO.File.ReadAllLines(ini_path()))
        Else
            lines.Add(ini_section)
        End If
        Return lines
    End Function

    Private Function key_index(ByVal lines As System.Collections.Generic.List(Of String), ByVal key As String) As Integer
        For i = 0 To lines.Count - 1
            If lines(i).StartsWith(key & "=", StringComparison.OrdinalIgnoreCase) Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Returns the stored text, "" when the key or the file is missing.
    ''' </summary>
    Public Function geti(ByVal key As String) As String
        Dim lines = ini_lines()
        Dim i = key_index(lines, key)
        If i = -1 Then
            Return ""
        End If
        Return lines(i).Substring(key.Length + 1)
    End Function

    ''' <summary>
    ''' Stores the value at once. A Boolean arrives as "True" or "False".
    ''' </summary>
    Public Sub puti(ByVal key As String, ByVal value As String)
        Dim lines = ini_lines()
        Dim i = key_index(lines, key)
        If i = -1 Then
            lines.Add(key & "=" & value)
        Else
            lines(i) = key & "=" & value
        End If
        System.IO.File.WriteAllLines(ini_path(), lines)
    End Sub

End Module
