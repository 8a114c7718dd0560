Option Strict Off
Option Explicit On
Imports System.IO

Module M_復号化csv処理


    '操作
    Public Sub 復号化csv処理()

        On Error GoTo itimadeno_
        Dim io_num As Integer

        Dim row As String
        ' Walks EC_da from DecryptFile line by line, splitting each line into items on commas.
        ' io_num ends as the last line's zero-based index, or -1 for empty text.
        Dim vals As StringReader = New StringReader(EC_da)
        Dim items() As String
        io_num = -1

        '1行ずつる
        While vals.Peek() > -1
            row = vals.ReadLine()

            items = row.Split(",")

            io_num = io_num + 1
        End While
        'ファイルを閉じる
        vals.Close()

        Exit Sub
itimadeno_:
        On Error Resume Next
    End Sub
End Module
