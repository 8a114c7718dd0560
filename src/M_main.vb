''' <summary>
''' Starts the application by loading the extension table, running path checks, and then choosing
''' between a form-driven start and a command-line start. In command-line mode the operation, file
''' list and optional key go into public module fields rather than being returned, so other code
''' reads this shared state. start_pch can end the program before F_main appears.
''' </summary>
Module M_main

    'Secret Key
    Public sKey_or As String = "KEY1HERE"
    Public Const sSecretKey_ec = "KEY2HERE"
    Public sSecretKey As String
    Public Const ango_kaku As String = "jjjjj"

    'ファイルパス
    Public file_ori As String
    Public file_enc As String
    Public file_dec As String
    Public file_ori_k As String
    Public file_enc_k As String
    Public file_dec_k As String
    Public dec_fpath(100)
    Public pass_tmp As String
    Public cmds_e() As String

    Public pw_in_mode As Boolean
    Public EC_da As String
    Public EC_da_out As String
    Public m_ready As Boolean
    Public a_ready As Boolean
    Public f_ready As Boolean
    Public db_mode As Boolean
    Public formless_f As Boolean
    Public formless_fe As Boolean
    Public password_save As String
    Public enc_moto_path As String
    Public dec_moto_path As String
    Public utf8_fn As String = "utf8.tmp"

    <System.STAThread()>
    Sub main()
        ftype_read()
        path_chk_a(False)
        path_chk_f(False)
        'コマンドラインから七つ以上の引数が与えられている場合

        'method 暗号化/復号(enc/dec) password key
        Dim cmds = System.Environment.GetCommandLineArgs() 'コマンドライン取得
        ' cmds(0) is the program path, cmds(1) is enc or dec, cmds(2) is the key or the word Null,
        ' and files begin at cmds(6).
        If 7 <= cmds.Length Then
            formless_f = True
            Dim fm_st_n = 6 '開始番号(ファイル先頭指定位置)
            ' Any other operation word ends the program at once, before the form is shown.
            If cmds(1) = "enc" Then
                formless_fe = True
                ' The source folder is taken from the first file only.
                enc_moto_path = System.IO.Path.GetDirectoryName(cmds(fm_st_n))
            ElseIf cmds(1) = "dec" Then
                formless_fe = False
                dec_moto_path = System.IO.Path.GetDirectoryName(cmds(fm_st_n))
            Else
                End
            End If
            ' The upper bound is Length minus 7, so with nine entries cmds_e gets three slots,
            ' filled from cmds(6) through cmds(8).
            ReDim cmds_e(cmds.Length - (fm_st_n + 1))
            Dim ii As Integer
            For ii = fm_st_n To cmds.Length - 1
                cmds_e(ii - fm_st_n) = cmds(ii)
            Next
            If cmds(1) = "enc" Then
                kakutyousi_chk(cmds_e)
                angosumi_chk(cmds_e)
            End If
            ' Passing Null keeps sSecretKey as it was.
            If Not cmds(2) = "Null" Then
                sSecretKey = cmds(2)
            End If

        Else
            formless_f = False
            main_memo()
        End If

        start_pch()
        Using objForm As F_main = F_main
            System.Windows.Forms.Application.Run(objForm)
        End Using

    End Sub

    Sub start_pch()
        On Error GoTo err_
        ' Only an exact match with the desktop folder is refused, and errors during the check are
        ' ignored so startup goes on.
        If System.Windows.Forms.Application.StartupPath = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) Then
            MsgBox("このプログラムはデスクトップには置けません。")
            End
        End If
        Exit Sub
err_:
        On Error Resume Next
    End Sub
    ''' <summary>
    ''' Lists every running process name, one per line, in a single message box, and an error skips
    ''' the box.
    ''' </summary>
    Sub double_che()
        On Error GoTo err_
        Dim result As String = String.Empty
        For Each p As System.Diagnostics.Process In System.Diagnostics.Process.GetProcesses
            ' プロセス名を取得。
            result += p.ProcessName & System.Environment.NewLine
        Next

        ' 内容をポップアップ表示。
        System.Windows.Forms.MessageBox.Show(result)
        Exit Sub
err_:
        On Error Resume Next
    End Sub


End Module
