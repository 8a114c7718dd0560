''' <summary>
''' Reads ext.csv from the startup folder into the shared table ftype_d, one row per line, with the
''' first field in column 0 and the second in column 1.
''' </summary>
Module M_filetype
    'File種別設定
    Public ftype_d(300, 300) As String
    Public Sub ftype_read()
        On Error GoTo err_
        Dim fpath = System.Windows.Forms.Application.StartupPath & "\ext.csv"
        ' With no file, ftype_d is left as it was.
        If System.IO.File.Exists(fpath) = False Then
            Exit Sub
        End If

        Dim sr As New System.IO.StreamReader(fpath, System.Text.Encoding.Default)
        Dim f_nn As String 'ファイル名
        Dim f_ex As String 'ファイル拡張子名
        Dim q_r As String
        Dim i As Integer
        While sr.Peek() >= 0 'ファイルが読み込めるか
            Dim tmp_r(1) As String
            q_r = sr.ReadLine() '１行読み込み
            ' A line with no comma gives one field, so tmp_r(1) raises an error and jumps to err_,
            ' which stops the load and keeps the rows already read.
            tmp_r = q_r.Split(",")
            f_nn = tmp_r(0)
            f_ex = tmp_r(1)
            ftype_d(i, 0) = f_nn
            ftype_d(i, 1) = f_ex
            i += 1
        End While
        sr.Close()
        Exit Sub
err_:
        On Error Resume Next
        If sr IsNot Nothing Then
            sr.Close()
        End If
    End Sub

End Module
