''' <summary>
''' Main window for encrypting files, clipboard text or a fixed test string and decrypting files,
''' with every option and folder restored from and saved to ini_file. Encryption goes through
''' from_file for dropped or command-line files and through code_ex_p for text, and both name their
''' output from an_path. Decryption goes through fukugo_p, which gets the key, runs decode_ex
''' (output named from fu_path) and then reports. The shared sSecretKey is asked for through
''' F_password when empty and cleared after each run. form_ini stays False until Load completes, so
''' handlers that test it skip prompts and saves while rireki_get restores the controls.
''' </summary>
Public Class F_main

    ''' <summary>
    ''' Set True only at the last step of a Load that reaches it; an error earlier in Load jumps
    ''' past it, and the guarded handlers keep their load-time behaviour.
    ''' </summary>
    Public form_ini As Boolean

    Private Sub F_main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Errors from either write are ignored, so a failed write does not stop the form from
        ' closing.
        On Error Resume Next

        ini_file.puti("TB_ap", TB_ap.Text)
        ini_file.puti("TB_fp", TB_fp.Text)

    End Sub

    Private Sub F_main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' An error anywhere in Load jumps to b_L0, which only ends the method, so later steps such
        ' as setting form_ini are skipped.
        On Error GoTo b_L0

        Me.Text = "Easy_Code   Ver.  " & My.Application.Info.Version.ToString

        ' rireki_get restores the text boxes and options before all_pass_Set trims and re-saves
        ' the two folder texts; reversing them would save whatever the boxes held before
        ' restoring.
        rireki_get()
        all_pass_Set()

        ' The returned folders are not used here.
        an_path()
        fu_path()

        debug_m()

        ' When formless_f is set, the work named by cmds_e runs at once: formless_fe selects
        ' encryption through from_file, otherwise decryption through fukugo_p, and the form is
        ' then closed.
        If formless_f Then
            If formless_fe Then
                from_file(cmds_e)
            Else
                fukugo_p(cmds_e)
            End If

            Me.Close()
        End If

        form_jyoutaisaigen()

        ' Both startup-folder radio buttons show the full startup folder as a tooltip.
        ToolTip1.SetToolTip(RB_enc_ori, Application.StartupPath)
        ToolTip1.SetToolTip(RB_dec_ori, Application.StartupPath)

        form_ini = True

        Exit Sub

b_L0:
        On Error Resume Next


    End Sub

    Private Sub F_main_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

    End Sub

    Public Sub form_jyoutaisaigen()

        On Error GoTo b_L0

        ' The decryption destination controls are usable only when decrypted output goes to a
        ' file.
        If CB_fukugo_fileout.Checked Then
            RB_dec_ori.Enabled = True
            RB_dec_dt.Enabled = True
            RB_dec_od.Enabled = True
            B_fp.Enabled = True
            ' TB_fp is enabled here and then narrowed just below, so it ends up enabled only when
            ' RB_dec_od is checked as well.
            TB_fp.Enabled = True
            GroupBox3.Enabled = True
            If RB_dec_od.Checked Then
                TB_fp.Enabled = True
            Else
                TB_fp.Enabled = False
            End If
        Else
            RB_dec_ori.Enabled = False
            RB_dec_dt.Enabled = False
            RB_dec_od.Enabled = False
            B_fp.Enabled = False
            TB_fp.Enabled = False
            GroupBox3.Enabled = False
        End If

        If RB_enc_od.Checked Then
            TB_ap.Enabled = True
        Else
            TB_ap.Enabled = False
        End If

        ' enc_moto_path and dec_moto_path are set by the drop handlers and by code_ex_p, and the
        ' labels show their latest values.
        L_enc_motop.Text = enc_moto_path
        L_dec_motop.Text = dec_moto_path

        ' TB_kak accepts input only while RB_kak_s is checked.
        If RB_kak_s.Checked Then
            TB_kak.Enabled = True
        Else
            TB_kak.Enabled = False
        End If

        Exit Sub

b_L0:
        On Error Resume Next


    End Sub

    Public Sub debug_m()

        On Error GoTo b_L0

        ' The four debug buttons B_fc, B_c, B_vc and B_pas appear only in db_mode.
        If db_mode Then
            B_fc.Visible = True
            B_c.Visible = True
            B_vc.Visible = True
            B_pas.Visible = True
        Else
            B_fc.Visible = False
            B_c.Visible = False
            B_vc.Visible = False
            B_pas.Visible = False
        End If


        Exit Sub

b_L0:
        On Error Resume Next

    End Sub

    Private Sub B_fc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_fc.Click

        On Error GoTo b_L0

        ' Debug path that runs path_chk_a(True) and passes a single empty name to from_file.
        M_sub.path_chk_a(True)

        Dim sSourceFile(0 To 0) As String          '複数ファイルの場合の配列

        sSourceFile(0) = ""                        '入力ファイル
        from_file(sSourceFile)

        Exit Sub
b_L0:
        On Error Resume Next

    End Sub

    Private Sub B_cc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_cc.Click

        On Error GoTo b_L0

        ''暗号化
        ''-------------------------------------------------------------

        If RB_enc_mot.Checked Then
            M_msgb.Exact_mbs = Not CB_MClickless.Checked
            M_msgb.Etitle_n = ""
            M_msgb.Eb_num = 1
            M_msgb.Eb_n1 = ""
            M_msgb.Eb_n2 = ""
            M_msgb.Eb_n3 = ""
            ' code_ex_p takes Application.StartupPath as the original folder, so with RB_enc_mot the
            ' file goes there.
            M_msgb.Emsg_t = "ファイルの作成場所は【規定パス】に固定されます。" & vbCrLf & vbCrLf & Application.StartupPath
            M_msgb.Exact_msgbox()
        End If

        ' With no key held, F_password opens modally with pw_in_mode True; ShowDialog blocks until
        ' it closes, and if sSecretKey is still empty nothing is encrypted.
        If sSecretKey = "" Then
            pw_in_mode = True
            Dim f_pw As New F_password
            f_pw.ShowDialog()
            If sSecretKey = "" Then
                M_msgb.Exact_mbs = Not CB_MClickless.Checked
                M_msgb.Eb_num = 1
                M_msgb.Emsg_t = "パスワードが設定出来ませんでした。"
                M_msgb.Exact_msgbox()
                Exit Sub
            End If
        End If

        ' True makes code_ex_p use the clipboard text in place of the empty string passed here; if
        ' the clipboard holds no text, the empty string is encrypted.
        code_ex_p(True, "")
        ' code_ex_p clears the key when it fails, after showing its error.
        If sSecretKey = "" Then
            Exit Sub
        End If

        ' Clearing the key after a successful run makes the next operation ask for it again.
        sSecretKey = ""

        rireki_put()

        e_msg_a()

        Exit Sub

b_L0:
        On Error Resume Next

        M_msgb.Exact_mbs = Not CB_MClickless.Checked
        M_msgb.Eb_num = 1
        M_msgb.Emsg_t = "暗号化エラー！"
        M_msgb.Exact_msgbox()

    End Sub

    Public Sub e_msg_a()

        On Error GoTo b_L0

        M_msgb.Exact_mbs = Not CB_MClickless.Checked
        ' For the desktop and original-folder destinations, a one-button message is shown. For the
        ' startup folder or a chosen folder, the message has two buttons, and an OK reply passes
        ' an_path() to Process.Start.
        If RB_enc_dt.Checked Or RB_enc_mot.Checked Then
            M_msgb.Eb_num = 1
            M_msgb.Emsg_t = "暗号化しました。" & vbCrLf & vbCrLf & "【" & an_path() & "】"
            M_msgb.Exact_msgbox()
        Else
            M_msgb.Eb_num = 2
            M_msgb.Emsg_t = "暗号化しました。" & vbCrLf & vbCrLf & "【" & an_path() & "】" & vbCrLf & vbCrLf & "フォルダを開きますか？"
            M_msgb.Exact_msgbox()
            If M_msgb.Exact_msg = vbOK Then
                System.Diagnostics.Process.Start(an_path())
            End If
        End If

        Exit Sub

b_L0:
        On Error Resume Next


    End Sub

    Private Sub B_vc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_vc.Click

        On Error GoTo b_L0

        Dim sclip_html As String        '変数内容を記入

        ' Debug check that encrypts this fixed string in place of clipboard text, following the
        ' same key and reporting steps as B_cc_Click.
        sclip_html = "これは変数の暗号化テスト用です。" & Environment.NewLine & "test"

        ''暗号化
        ''-------------------------------------------------------------

        If a_ready = False Then
            ' With a_ready False, the run stops before any key is asked for.
            M_msgb.Exact_mbs = Not CB_MClickless.Checked
            M_msgb.Eb_num = 1
            M_msgb.Emsg_t = "暗号のパス、ファイル設定が異常です。" & vbCrLf & "設定してSETボタンをクリックして下さい。"
            M_msgb.Exact_msgbox()
            Exit Sub
        End If

        If sSecretKey = "" Then
            pw_in_mode = True
            Dim f_pw As New F_password
            f_pw.ShowDialog()
            If sSecretKey = "" Then
                M_msgb.Exact_mbs = Not CB_MClickless.Checked
                M_msgb.Eb_num = 1
                M_msgb.Emsg_t = "パスワードが設定出来ませんでした。"
                M_msgb.Exact_msgbox()
                Exit Sub
            End If
        End If


        ''コード実行
        ''-------------------------------------------------------------
        code_ex_p(False, sclip_html)
        ' code_ex_p clears the key when it fails, after showing its error.
        If sSecretKey = "" Then
            Exit Sub
        End If

        sSecretKey = ""     '変数のクリア

        ''履歴保存
        ''-------------------------------------------------------------
        rireki_put()

        e_msg_a()
        Exit Sub

b_L0:
        On Error Resume Next

        M_msgb.Exact_mbs = Not CB_MClickless.Checked
        M_msgb.Eb_num = 1
        M_msgb.Emsg_t = "暗号化エラー！"
        M_msgb.Exact_msgbox()


    End Sub

    ''' <summary>
    ''' Encrypts each named file into the encryption destination. Returns True on success and False
    ''' when no key was obtained or an error occurred.
    ''' </summary>
    Public Function from_file(ByVal d_fname() As String)

        On Error GoTo b_L0

        from_file = False

        If sSecretKey = "" Then 'パスワードが入力されていない時
            pw_in_mode = True
            Dim f_pw As New F_password
            f_pw.ShowDialog()
            If sSecretKey = "" Then
                M_msgb.Exact_mbs = Not CB_MClickless.Checked
                M_msgb.Eb_num = 1
                M_msgb.Emsg_t = "パスワードが設定出来ませんでした。"
                M_msgb.Exact_msgbox()
                Exit Function
            End If
        End If

        Dim an_fname As String

        ' UBound >= 1 means two or more names; a single name goes through the Else branch. Both
        ' branches build the same name: "C:\a\memo.txt" with an_path "D:\out" becomes
        ' "D:\out\memo_an." followed by what M_sub.kak_sel returns for ".txt", since GetExtension
        ' keeps the dot.
        If UBound(d_fname) >= 1 Then
            Dim ii As Integer
            For ii = 0 To UBound(d_fname)
                an_fname = an_path() & "\" & System.IO.Path.GetFileNameWithoutExtension(d_fname(ii)) & "_an." & M_sub.kak_sel(System.IO.Path.GetExtension(d_fname(ii)))
                暗号化.EncryptFile_a(d_fname(ii), an_fname, sSecretKey)    ' 暗号化
                ' After each file, the file named utf8_fn in the startup folder is removed through
                ' file_delete, which does nothing when the file is missing.
                file_delete(Application.StartupPath & "\" & utf8_fn)
            Next
        Else
            an_fname = an_path() & "\" & System.IO.Path.GetFileNameWithoutExtension(d_fname(0)) & "_an." & M_sub.kak_sel(System.IO.Path.GetExtension(d_fname(0)))
            暗号化.EncryptFile_a(d_fname(0), an_fname, sSecretKey)    ' 暗号化

            file_delete(Application.StartupPath & "\" & utf8_fn)
        End If

        ' The key is cleared here on success and in the error handler, so the next run asks for it
        ' again.
        sSecretKey = ""
        rireki_put()
        e_msg_a()

        from_file = True

        Exit Function

b_L0:
        On Error Resume Next

        sSecretKey = ""

        M_msgb.Exact_mbs = Not CB_MClickless.Checked
        M_msgb.Eb_num = 1
        M_msgb.Emsg_t = "暗号化エラー！"
        M_msgb.Exact_msgbox()

        from_file = False

    End Function

    ''' <summary>
    ''' Picks the encryption destination from the four radio buttons. Each If overrides the one
    ''' before, so if several were checked RB_enc_od would win, and with none checked the result is
    ''' "". For example, RB_enc_dt gives the desktop folder and RB_enc_od gives TB_ap as typed.
    ''' </summary>
    Public Function an_path()

        On Error GoTo b_L0

        an_path = ""
        If RB_enc_mot.Checked Then
            an_path = enc_moto_path
        End If
        If RB_enc_ori.Checked Then
            an_path = Application.StartupPath
        End If
        If RB_enc_dt.Checked Then
            an_path = Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
        End If

        If RB_enc_od.Checked Then
            an_path = TB_ap.Text
        End If

        Exit Function

b_L0:
        On Error Resume Next
    End Function

    ''' <summary>
    ''' Same rules as an_path for the decryption side, reading the RB_dec_ buttons and TB_fp.
    ''' </summary>
    Public Function fu_path()

        On Error GoTo b_L0

        fu_path = ""

        If RB_dec_mot.Checked Then
            fu_path = dec_moto_path
        End If
        If RB_dec_ori.Checked Then
            fu_path = Application.StartupPath
        End If
        If RB_dec_dt.Checked Then
            fu_path = Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
        End If

        If RB_dec_od.Checked Then
            fu_path = TB_fp.Text
        End If

        Exit Function

b_L0:
        On Error Resume Next

    End Function

    ''' <summary>
    ''' Deletes a file if it exists. A read-only attribute is first reset to Normal because
    ''' FileInfo.Delete throws on read-only files; a missing file or any error ends quietly.
    ''' </summary>
    Public Sub file_delete(ByVal stFilePath As String)

        On Error GoTo b_L0

        Dim cFile As System.IO.FileInfo

        cFile = New System.IO.FileInfo(stFilePath)

        If cFile.Exists Then
            If (cFile.Attributes And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                cFile.Attributes = System.IO.FileAttributes.Normal
            End If
            cFile.Delete()
        End If

        Exit Sub

b_L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Only in db_mode, shows F_debug and writes the source name, output name, key and file-out
    ''' flag into its labels between brackets.
    ''' </summary>
    Public Sub debug_p(ByVal ango As String, ByVal fukugo As String, ByVal sSecretKey As String, ByVal fileout As String, ByVal p_match As String)

        On Error GoTo b_L0

        If db_mode Then
            F_debug.Show()
            F_debug.Label6.Text = "【" & ango & "】"
            F_debug.Label7.Text = "【" & fukugo & "】"
            F_debug.Label8.Text = "【" & sSecretKey & "】"
            F_debug.Label9.Text = "【" & fileout & "】"
        End If

        Exit Sub

b_L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Encrypts one piece of text into a file named Easy_Code_an plus the chosen extension in the
    ''' encryption destination. The key is left in place on success, and the callers clear it.
    ''' </summary>
    Public Sub code_ex_p(ByVal cb_f As Boolean, ByVal code_t As String)

        On Error GoTo b_L0

        ''コード実行

        ''クリップボード利用の場合
        If cb_f Then        ''クリップボードのとき
            ' Only when cb_f is True; if the clipboard has no text, code_t keeps the value passed
            ' in.
            If Clipboard.ContainsText Then       ''文字列がクリップボードにある場合

                code_t = Clipboard.GetText

            End If
        End If
        ''------------------------------------

        Dim an_fname As String

        ' The text has no folder of its own, so with RB_enc_mot the startup path is the original
        ' folder. Example: an_path "D:\out" gives "D:\out\Easy_Code_an." followed by what
        ' M_sub.kak_sel returns for "txt".
        enc_moto_path = Application.StartupPath
        an_fname = an_path() & "\" & "Easy_Code" & "_an." & M_sub.kak_sel("txt")

        'パス、クリップボード暗号化
        暗号化.EncryptFile_b(an_fname, sSecretKey, code_t)

        Exit Sub

' The error is handled here. The cleared key tells the caller that nothing was encrypted.
b_L0:
        On Error Resume Next

        sSecretKey = ""

        M_msgb.Exact_mbs = Not CB_MClickless.Checked
        M_msgb.Eb_num = 1
        M_msgb.Emsg_t = "暗号化エラー！"
        M_msgb.Exact_msgbox()

    End Sub

    ''' <summary>
    ''' Returns iret. When msg_f is set, it also reports through M_msgb, and an_f picks the
    ''' encryption or the decryption wording.
    ''' </summary>
    Public Function ini_data_chk(ByVal an_f As Boolean, ByVal msg_f As Boolean) As Boolean

        On Error GoTo b_L0

        Dim iret As Boolean

        iret = True

        If iret Then
            If msg_f Then
                If an_f Then
                    M_msgb.Exact_mbs = Not CB_MClickless.Checked
                    M_msgb.Eb_num = 1
                    M_msgb.Emsg_t = "暗号化の設定値は正常です。"
                    M_msgb.Exact_msgbox()
                Else
                    M_msgb.Exact_mbs = Not CB_MClickless.Checked
                    M_msgb.Eb_num = 1
                    M_msgb.Emsg_t = "復号の設定値は正常です。"
                    M_msgb.Exact_msgbox()
                End If
            End If
        End If

        ini_data_chk = iret

        Exit Function

b_L0:
        On Error Resume Next


    End Function

    Public Sub rireki_put()

        ''-------------------------------------------------
        ''履歴書き込み
        ''-------------------------------------------------

    End Sub

    ''' <summary>
    ''' Restores the option controls from ini_file. A setting is checked only when its stored text
    ''' equals "True"; any other or missing value unchecks it, and defaults then fill the gaps.
    ''' Setting Checked raises CheckedChanged when the value changes, and some of those handlers
    ''' call rireki_get again. That cycle stops once a nested call finds no value left to change.
    ''' </summary>
    Public Sub rireki_get()

        On Error GoTo b_L0

        Dim c_dr As Boolean

        c_dr = False

        ' path_get first restores TB_ap and TB_fp.
        path_get()

        If ini_file.geti("RB_enc_mot") = "True" Then
            RB_enc_mot.Checked = True
        Else
            RB_enc_mot.Checked = False
        End If

        If ini_file.geti("RB_enc_ori") = "True" Then
            RB_enc_ori.Checked = True
        Else
            RB_enc_ori.Checked = False
        End If

        If ini_file.geti("RB_enc_dt") = "True" Then
            RB_enc_dt.Checked = True
        Else
            RB_enc_dt.Checked = False
        End If

        If ini_file.geti("RB_enc_od") = "True" Then
            RB_enc_od.Checked = True
        Else
            RB_enc_od.Checked = False
        End If

        ' With none of ori, dt or od stored as True, RB_enc_mot is checked. An empty ini therefore
        ' makes encryption use enc_moto_path.
        If RB_enc_ori.Checked = False And RB_enc_dt.Checked = False And RB_enc_od.Checked = False Then
            RB_enc_mot.Checked = True
        End If

        If ini_file.geti("RB_dec_mot") = "True" Then
            RB_dec_mot.Checked = True
        Else
            RB_dec_mot.Checked = False
        End If

        If ini_file.geti("RB_dec_ori") = "True" Then
            RB_dec_ori.Checked = True
        Else
            RB_dec_ori.Checked = False
        End If

        If ini_file.geti("RB_dec_dt") = "True" Then
            RB_dec_dt.Checked = True
        Else
            RB_dec_dt.Checked = False
        End If

        If ini_file.geti("RB_dec_od") = "True" Then
            RB_dec_od.Checked = True
        Else
            RB_dec_od.Checked = False
        End If

        ' The decryption side falls back to RB_dec_mot in the same way.
        If RB_dec_ori.Checked = False And RB_dec_dt.Checked = False And RB_dec_od.Checked = False Then
            RB_dec_mot.Checked = True
        End If

        If ini_file.geti("CB_MClickless") = "True" Then
            CB_MClickless.Checked = True
        Else
            CB_MClickless.Checked = False
        End If
        ' The value just read is written straight back.
        ini_file.puti("CB_MClickless", CB_MClickless.Checked)

        ' c_dr records whether any of the six output settings below was stored as True.
        If ini_file.geti("CB_dc") = "True" Then
            CB_dc.Checked = True
            c_dr = True
        Else
            CB_dc.Checked = False
        End If

        If ini_file.geti("CB_fukugo_fileout") = "True" Then
            CB_fukugo_fileout.Checked = True
            c_dr = True
        Else
            CB_fukugo_fileout.Checked = False
        End If

        If ini_file.geti("RB_fukugo_msgb") = "True" Then
            RB_fukugo_msgb.Checked = True
            c_dr = True
        Else
            RB_fukugo_msgb.Checked = False
        End If

        If ini_file.geti("RB_fukugo_npd") = "True" Then
            RB_fukugo_npd.Checked = True
            c_dr = True
        Else
            RB_fukugo_npd.Checked = False
        End If

        If ini_file.geti("RB_fukugo_kan") = "True" Then
            RB_fukugo_kan.Checked = True
            c_dr = True
        Else
            RB_fukugo_kan.Checked = False
        End If

        If ini_file.geti("RB_fukugo_non") = "True" Then
            RB_fukugo_non.Checked = True
            c_dr = True
        Else
            RB_fukugo_non.Checked = False
        End If

        ' For example, an empty ini leaves c_dr False, so clipboard output, file output and
        ' RB_fukugo_kan are all switched on together.
        If c_dr = False Then
            CB_dc.Checked = True
            CB_fukugo_fileout.Checked = True
            RB_fukugo_kan.Checked = True
        End If

        If ini_file.geti("CB_nsame") = "True" Then
            CB_nsame.Checked = True
        Else
            CB_nsame.Checked = False
        End If

        ' B_close's colour follows CB_MClickless: light blue while the hover-to-close in
        ' B_close_MouseMove is active, light gray when it is off.
        If CB_MClickless.Checked Then
            B_close.BackColor = Color.LightGray
        Else
            B_close.BackColor = Color.LightBlue
        End If

        ' CB_msg_non is painted red while it is checked.
        If ini_file.geti("CB_msg_non") = "True" Then
            CB_msg_non.Checked = True
            CB_msg_non.BackColor = Color.Red
        Else
            CB_msg_non.Checked = False
            CB_msg_non.BackColor = Color.LightGray
        End If

        If ini_file.geti("RB_kak_o") = "True" Then
            RB_kak_o.Checked = True
        Else
            RB_kak_o.Checked = False
        End If

        If ini_file.geti("RB_kak_j") = "True" Then
            RB_kak_j.Checked = True
        Else
            RB_kak_j.Checked = False
        End If

        If ini_file.geti("RB_kak_s") = "True" Then
            RB_kak_s.Checked = True
        Else
            RB_kak_s.Checked = False
        End If

        ' RB_kak_j is the fallback when neither RB_kak_o nor RB_kak_s was stored as True.
        If RB_kak_o.Checked = False And RB_kak_s.Checked = False Then
            RB_kak_j.Checked = True
        End If

        Dim ki As String

        ki = ini_file.geti("TB_kak")

        If ki <> "" Then
            TB_kak.Text = ki
        Else
            TB_kak.Text = ""
        End If


        Exit Sub

b_L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Loads TB_ap and TB_fp from ini_file; a missing or empty value leaves the box empty.
    ''' </summary>
    Public Sub path_get()

        On Error GoTo b_L0

        Dim ik As String

        ik = ini_file.geti("TB_ap")
        If ik <> "" Then
            TB_ap.Text = ik
        Else
            TB_ap.Text = ""
        End If


        ik = ini_file.geti("TB_fp")
        If ik <> "" Then
            TB_fp.Text = ik
        Else
            TB_fp.Text = ""
        End If



        Exit Sub

b_L0:
        On Error Resume Next


    End Sub

    ''' <summary>
    ''' Opens the current encryption destination through Process.Start; any error, such as an empty
    ''' path, is ignored.
    ''' </summary>
    Private Sub B_ap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ap.Click

        On Error Resume Next

        System.Diagnostics.Process.Start(an_path())

    End Sub

    ''' <summary>
    ''' Same as B_ap_Click for the decryption destination.
    ''' </summary>
    Private Sub B_fp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_fp.Click

        On Error Resume Next

        System.Diagnostics.Process.Start(fu_path())

    End Sub

    ''' <summary>
    ''' Normalizes and saves both destination folder boxes, encryption side first.
    ''' </summary>
    Public Sub all_pass_Set()

        On Error Resume Next

        Call ango_set()
        Call fukugo_set()


    End Sub

    ''' <summary>
    ''' Removes one trailing backslash from TB_ap so that an_path &amp; "\" &amp; name gives a
    ''' single separator. For example, "D:\out\" becomes "D:\out", while "D:\out\\" keeps one
    ''' backslash. The text is saved only when RB_enc_ori is not checked.
    ''' </summary>
    Public Sub ango_set()

        On Error GoTo b_L0

        If VBStrings.Right(TB_ap.Text, 1) = "\" Then
            TB_ap.Text = VBStrings.Mid(TB_ap.Text, 1, Len(TB_ap.Text) - 1)
        End If


        If RB_enc_ori.Checked = False Then
            ini_file.puti("TB_ap", TB_ap.Text)
        End If


        Exit Sub

b_L0:
        On Error Resume Next


    End Sub

    ''' <summary>
    ''' Same as ango_set for TB_fp, with saving skipped when RB_dec_ori is checked.
    ''' </summary>
    Public Sub fukugo_set()

        On Error Resume Next


        If VBStrings.Right(TB_fp.Text, 1) = "\" Then
            TB_fp.Text = VBStrings.Mid(TB_fp.Text, 1, Len(TB_fp.Text) - 1)
        End If

        If RB_dec_ori.Checked = False Then
            ini_file.puti("TB_fp", TB_fp.Text)
        End If

    End Sub


    ''' <summary>
    ''' Tests whether a file can be created at f_path by creating f_path &amp; "z", closing it and
    ''' deleting it; for example, "D:\out\test" probes "D:\out\testz". A failed create returns False
    ''' through the inner Catch, and the Finally blocks still close and dispose the stream. With no
    ''' error handler here, an exception from the final Delete reaches the caller.
    ''' </summary>
    Public Function file_make_chk(ByVal f_path As String)

        file_make_chk = False
        Dim strm As System.IO.FileStream = Nothing

        Try
            Try
                ' ファイルストリームを取得（F_path + "z"のチェック）
                strm = System.IO.File.Create(f_path & "z")
            Catch 'ファイルが開けなかったとき
                Exit Function
            Finally
                If Not (strm Is Nothing) Then
                    ' ファイルストリームが開いていればクローズする
                    strm.Close()
                End If
            End Try
        Finally
            If Not (strm Is Nothing) Then
                strm.Dispose()
            End If
        End Try

        file_make_chk = True
        System.IO.File.Delete(f_path & "z")

    End Function

    ''' <summary>
    ''' Only the first dropped item is used, and only a folder is accepted. A dropped file brings up
    ''' a message and leaves TB_ap unchanged. The new text is saved later by ango_set, B_pch_a or
    ''' the closing form.
    ''' </summary>
    Private Sub TB_ap_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TB_ap.DragDrop

        On Error GoTo b_L0

        Dim dropFileName As String() = CType(e.Data.GetData(DataFormats.FileDrop, False), String())

        If System.IO.Directory.Exists(dropFileName(0)) Then
            Me.TB_ap.Text = dropFileName(0)
        Else
            M_msgb.Exact_mbs = Not CB_MClickless.Checked
            M_msgb.Eb_num = 1
            M_msgb.Emsg_t = "フォルダをドラッグして下さい。" & vbCrLf & "ファイル名側にファイルをドラッグすると、パス名、ファイル名が一度に設定可能です。"
            M_msgb.Exact_msgbox()
            Exit Sub
        End If

        Exit Sub

b_L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Showing Copy for file drops is what lets the DragDrop event follow; other data is refused.
    ''' The other two DragEnter handlers work the same way.
    ''' </summary>
    Private Sub TB_ap_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TB_ap.DragEnter

        On Error GoTo b_L0

        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            ''ドラッグされているデータがファイル形式ならば
            e.Effect = DragDropEffects.Copy
        Else
            ''ドラッグされているデータがファイル形式以外ならば
            e.Effect = DragDropEffects.None
        End If

        Exit Sub

b_L0:
        On Error Resume Next


    End Sub

    ''' <summary>
    ''' Same rules as TB_ap_DragDrop, for the decryption folder.
    ''' </summary>
    Private Sub TB_fp_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TB_fp.DragDrop

        On Error GoTo b_L0

        Dim dropFileName As String() = CType(e.Data.GetData(DataFormats.FileDrop, False), String())

        If System.IO.Directory.Exists(dropFileName(0)) Then
            Me.TB_fp.Text = dropFileName(0)
        Else
            M_msgb.Exact_mbs = Not CB_MClickless.Checked
            M_msgb.Eb_num = 1
            M_msgb.Emsg_t = "フォルダをドラッグして下さい。" & vbCrLf & "ファイル名側にファイルをドラッグすると、パス名、ファイル名が一度に設定可能です。"
            M_msgb.Exact_msgbox()
            Exit Sub
        End If


        Exit Sub

b_L0:
        On Error Resume Next

    End Sub

    Private Sub TB_fp_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TB_fp.DragEnter

        On Error GoTo b_L0

        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            ''ドラッグされているデータがファイル形式ならば
            e.Effect = DragDropEffects.Copy
        Else
            ''ドラッグされているデータがファイル形式以外ならば
            e.Effect = DragDropEffects.None
        End If


        Exit Sub

b_L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' With ex_f True, both boxes are set to the startup folder without saving. With False, they
    ''' are reloaded from ini_file and normalized again.
    ''' </summary>
    Public Sub ori_set(ByVal ex_f As Boolean)

        On Error GoTo b_L0

        If ex_f Then
            TB_ap.Text = Application.StartupPath
            TB_fp.Text = Application.StartupPath
        Else
            path_get()
            all_pass_Set()
        End If

        Exit Sub

b_L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Saves the setting. Unchecking runs out_chk, which checks the box again when nothing else
    ''' would produce output; that second change saves True and, now being checked, does not call
    ''' out_chk again.
    ''' </summary>
    Private Sub CB_dc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_dc.CheckedChanged


        On Error Resume Next

        ini_file.puti("CB_dc", CB_dc.Checked)

        If CB_dc.Checked = False Then
            out_chk()
        End If

    End Sub

    ''' <summary>
    ''' Turning file output off also clears CB_nsame and RB_fukugo_kan before out_chk makes sure
    ''' some output remains. CB_nsame_CheckedChanged turns file output back on when CB_nsame is
    ''' checked.
    ''' </summary>
    Private Sub CB_fukugo_fileout_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_fukugo_fileout.CheckedChanged

        On Error Resume Next

        ini_file.puti("CB_fukugo_fileout", CB_fukugo_fileout.Checked)
        form_jyoutaisaigen()

        If CB_fukugo_fileout.Checked = False Then
            CB_nsame.Checked = False
            RB_fukugo_kan.Checked = False

            out_chk()
        End If

    End Sub

    Private Sub RB_fukugo_msgb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_fukugo_msgb.CheckedChanged

        ini_file.puti("RB_fukugo_msgb", RB_fukugo_msgb.Checked)

    End Sub

    Private Sub RB_fukugo_npd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_fukugo_npd.CheckedChanged

        On Error Resume Next

        ini_file.puti("RB_fukugo_npd", RB_fukugo_npd.Checked)


    End Sub

    ''' <summary>
    ''' F_password opens non-modal here, so nothing waits for the key.
    ''' </summary>
    Private Sub B_pas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_pas.Click

        On Error Resume Next
        pw_in_mode = True
        F_password.Show()

    End Sub

    Private Sub B_drag_moto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_drag_moto.Click

    End Sub

    ''' <summary>
    ''' Encrypts dropped files. The folder of the first file becomes enc_moto_path before from_file
    ''' runs, because an_path returns it when RB_enc_mot is checked. kakutyousi_chk and angosumi_chk
    ''' receive the whole list first. If the first item is not a file, only a message is shown.
    ''' </summary>
    Private Sub B_drag_moto_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles B_drag_moto.DragDrop

        On Error GoTo b_L0

        M_sub.path_chk_a(False)

        Dim dropFileName As String() = CType(e.Data.GetData(DataFormats.FileDrop, False), String())

        If System.IO.File.Exists(dropFileName(0)) Then
            M_sub.kakutyousi_chk(dropFileName)
            M_sub.angosumi_chk(dropFileName)

            enc_moto_path = System.IO.Path.GetDirectoryName(dropFileName(0))
            form_jyoutaisaigen()

            from_file(dropFileName)
        Else
            M_msgb.Exact_mbs = Not CB_MClickless.Checked
            M_msgb.Eb_num = 1
            M_msgb.Emsg_t = "ファイルをドロップして下さい。"
            M_msgb.Exact_msgbox()
            Exit Sub
        End If

        Exit Sub

b_L0:
        On Error Resume Next

    End Sub

    Private Sub B_drag_moto_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles B_drag_moto.DragEnter

        On Error GoTo b_L0

        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            ''ドラッグされているデータがファイル形式ならば
            e.Effect = DragDropEffects.Copy
        Else
            ''ドラッグされているデータがファイル形式以外ならば
            e.Effect = DragDropEffects.None
        End If


        Exit Sub

b_L0:
        On Error Resume Next


    End Sub

    Private Sub B_drag_ango_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_drag_ango.Click

    End Sub

    ''' <summary>
    ''' Decrypts dropped files, setting dec_moto_path from the first file for fu_path. With two or
    ''' more files and CB_msg_non unchecked, an OK/Cancel prompt comes first and Cancel stops. With
    ''' CB_msg_non checked, the prompt is skipped.
    ''' </summary>
    Private Sub B_drag_ango_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles B_drag_ango.DragDrop
        On Error GoTo b_L0

        M_sub.path_chk_f(False)

        Dim dropFileName As String() = CType(e.Data.GetData(DataFormats.FileDrop, False), String())

        If System.IO.File.Exists(dropFileName(0)) Then
            dec_moto_path = System.IO.Path.GetDirectoryName(dropFileName(0))
            form_jyoutaisaigen()
            If CB_msg_non.Checked = False Then
                If UBound(dropFileName) >= 1 Then
                    M_msgb.Exact_mbs = Not CB_MClickless.Checked
                    M_msgb.Eb_num = 2
                    M_msgb.Emsg_t = "複数ファイル処理なので、ファイルを書き出す処理に固定します。内容表示等は行いません。宜しいですか？"
                    M_msgb.Exact_msgbox()
                    If M_msgb.Exact_msg = vbCancel Then
                        Exit Sub
                    End If
                End If
            End If
            fukugo_p(dropFileName)
        Else
            M_msgb.Exact_mbs = Not CB_MClickless.Checked
            M_msgb.Eb_num = 1
            M_msgb.Emsg_t = "ファイルをドロップして下さい。"
            M_msgb.Exact_msgbox()
            Exit Sub
        End If

        Exit Sub

b_L0:
        On Error Resume Next

    End Sub

    Private Sub B_drag_ango_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles B_drag_ango.DragEnter

        On Error GoTo b_L0

        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            ''ドラッグされているデータがファイル形式ならば
            e.Effect = DragDropEffects.Copy
        Else
            ''ドラッグされているデータがファイル形式以外ならば
            e.Effect = DragDropEffects.None
        End If


        Exit Sub

b_L0:
        On Error Resume Next


    End Sub

    ''' <summary>
    ''' Debug path like B_fc_Click for decryption, passing one empty name to fukugo_p.
    ''' </summary>
    Public Sub B_c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_c.Click

        On Error GoTo b_L0

        M_sub.path_chk_f(True)

        Dim sSourceFile(0 To 0) As String          '複数ファイルの場合の配列
        sSourceFile(0) = ""                        '入力ファイル
        fukugo_p(sSourceFile)

        Exit Sub

b_L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Runs a decryption: key prompt, decode_ex, report, rireki_put, then M_sub.ThreadMethod on a
    ''' new thread. Join blocks the calling thread until that thread ends, so the step runs in line.
    ''' In formless mode, End then terminates the whole application at once.
    ''' </summary>
    Public Sub fukugo_p(ByVal d_fname() As String)

        On Error GoTo b_L0

        ' The encryption paths set pw_in_mode True, whereas this one sets it False before
        ' F_password opens.
        pw_in_mode = False

        Dim thThread As System.Threading.Thread

        ''復号

        If sSecretKey = "" Then
            Dim f_pw As New F_password
            f_pw.ShowDialog()
            ' After the dialog, a key equal to this literal is cleared and the run stops; any
            ' other value, empty included, goes on to decode_ex.
            If sSecretKey = "********" Then
                sSecretKey = ""
                Exit Sub
            End If
        End If

        ' A False result stops here, before the success message, rireki_put and the thread.
        If Not decode_ex(d_fname) Then
            Exit Sub
        End If


        ' With file output on, the report names the folder and may offer to open it; otherwise a
        ' plain message is shown.
        If CB_fukugo_fileout.Checked Then
            e_msg_f()
        Else
            M_msgb.Exact_mbs = Not CB_MClickless.Checked
            M_msgb.Eb_num = 1
            M_msgb.Emsg_t = "復号しました！"
            M_msgb.Exact_msgbox()
        End If

        ''履歴書き込み
        rireki_put()

        thThread = New System.Threading.Thread(AddressOf M_sub.ThreadMethod)
        thThread.Start()
        thThread.Join()   ' スレッド終了まで待機

        If formless_f Then
            End
        End If

        Exit Sub

b_L0:
        On Error Resume Next


    End Sub

    ''' <summary>
    ''' Decryption counterpart of e_msg_a. The desktop and original-folder destinations get a
    ''' one-button message, and the others add an OK/Cancel offer to open fu_path().
    ''' </summary>
    Public Sub e_msg_f()

        On Error GoTo b_L0

        M_msgb.Exact_mbs = Not CB_MClickless.Checked
        If RB_dec_dt.Checked Or RB_dec_mot.Checked Then
            M_msgb.Eb_num = 1
            M_msgb.Emsg_t = "復号しました。" & vbCrLf & vbCrLf & "【" & fu_path() & "】"
            M_msgb.Exact_msgbox()
        Else
            M_msgb.Eb_num = 2
            M_msgb.Emsg_t = "復号しました。" & vbCrLf & vbCrLf & "【" & fu_path() & "】" & vbCrLf & vbCrLf & "フォルダを開きますか？"
            M_msgb.Exact_msgbox()
            If M_msgb.Exact_msg = vbOK Then
                System.Diagnostics.Process.Start(fu_path())
            End If
        End If

        Exit Sub

b_L0:
        On Error Resume Next

    End Sub


    ''' <summary>
    ''' Decrypts each name into fu_path() &amp; "\" &amp; name &amp; "_fu" &amp; extension; for
    ''' example, "C:\a\memo_an.txt" with fu_path "D:\dec" gives "D:\dec\memo_an_fu.txt". Two or more
    ''' files always pass True for file output, along with their index ii. A single file passes
    ''' CB_fukugo_fileout.Checked and index 0.
    ''' </summary>
    Public Function decode_ex(ByVal d_fname() As String)

        On Error GoTo b_L0

        Dim defile As String = ""            'デコード時外部文字列
        Dim moto_fname As String
        Dim moto_kaku As String
        Dim p_match As Boolean
        Dim fukugo_c As String

        moto_fname = Nothing
        moto_kaku = Nothing

        If UBound(d_fname) >= 1 Then
            Dim ii As Integer
            For ii = 0 To UBound(d_fname)
                defile = fu_path() & "\" & System.IO.Path.GetFileNameWithoutExtension(d_fname(ii)) & "_fu" & System.IO.Path.GetExtension(d_fname(ii))
                ' In the loop, debug_p is gated by db_mode here as well as inside debug_p, so the
                ' single-file call below needs no gate.
                If db_mode Then
                    debug_p(d_fname(ii), defile, sSecretKey, CB_fukugo_fileout.Checked, p_match)
                End If
                暗号化.DecryptFile(d_fname(ii), defile, sSecretKey, True, p_match, moto_fname, moto_kaku, ii)
            Next
        Else
            defile = fu_path() & "\" & System.IO.Path.GetFileNameWithoutExtension(d_fname(0)) & "_fu" & System.IO.Path.GetExtension(d_fname(0))
            debug_p(d_fname(0), defile, sSecretKey, CB_fukugo_fileout.Checked, p_match)
            暗号化.DecryptFile(d_fname(0), defile, sSecretKey, CB_fukugo_fileout.Checked, p_match, moto_fname, moto_kaku, 0)
        End If

        ' The key is cleared whether or not decryption matched.
        sSecretKey = ""

        ' p_match starts False. If it is still False here, the error message is shown and no
        ' display step runs.
        If p_match = False Then
            M_msgb.Exact_mbs = Not CB_MClickless.Checked
            M_msgb.Eb_num = 1
            M_msgb.Emsg_t = "復号エラー"
            M_msgb.Exact_msgbox()
            decode_ex = False
            Exit Function
        End If

        ' The display steps run only for a single file; multiple files only produce files.
        ' EC_da_out holds the text that is shown, pasted or copied.
        If UBound(d_fname) < 1 Then

            If RB_fukugo_msgb.Checked Then
                M_msgb.Exact_mbs = Not CB_MClickless.Checked
                M_msgb.Eb_num = 1
                M_msgb.Emsg_t = EC_da_out
                M_msgb.Exact_msgbox()
            End If

            fukugo_c = ""
            ' The current clipboard text is kept so the Notepad path can put it back after
            ' pasting.
            If Clipboard.ContainsText Then      'クリップボードに文字列がある場合
                fukugo_c = Clipboard.GetText
            End If

            ' EC_da_out goes on the clipboard and Notepad is started. After 300 ms, the window
            ' with the given title is activated, and after 100 ms more Ctrl+V pastes before the
            ' saved text is restored. The sleeps give Notepad time to open, and an error from
            ' AppActivate jumps to b_L0.
            If RB_fukugo_npd.Checked Then    'メモ帳で表示するとき
                System.Windows.Forms.Clipboard.SetDataObject(EC_da_out, True)

                Shell("notepad.exe", AppWinStyle.NormalFocus)

                System.Threading.Thread.Sleep(300)
                'メモ帳をアクティブにする
                AppActivate("無題 - メモ帳")
                System.Threading.Thread.Sleep(100)
                '貼り付け
                SendKeys.SendWait("^V")

                System.Windows.Forms.Clipboard.SetDataObject(fukugo_c, True)
            End If

            ' This runs after the Notepad restore, so when both options are set the clipboard ends
            ' up holding EC_da_out. Passing True to SetDataObject keeps the data after the
            ' application exits.
            If CB_dc.Checked Then    ''クリップボード書き込みに設定されていればコードのままクリップボードに入れる
                Clipboard.SetDataObject(EC_da_out, True)
            End If

        End If

        decode_ex = True

        Exit Function

b_L0:
        On Error Resume Next

        ' On error, the key is cleared and the function ends without setting a result.
        sSecretKey = ""

        Exit Function

    End Function

    ''' <summary>
    ''' Any change saves all four encryption choices through masters_enc.
    ''' </summary>
    Private Sub RB_enc_ori_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_enc_ori.CheckedChanged

        On Error Resume Next
        masters_enc()

    End Sub

    Private Sub RB_enc_dt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_enc_dt.CheckedChanged

        On Error Resume Next
        masters_enc()

    End Sub


    Private Sub RB_enc_od_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_enc_od.CheckedChanged

        On Error GoTo b_L0

        ' After Load, checking RB_enc_od runs path_chk_a(True), and the form is then refreshed,
        ' saved and reloaded through rireki_get.
        masters_enc()

        If form_ini Then
            If RB_enc_od.Checked Then
                M_sub.path_chk_a(True)
            End If
            form_jyoutaisaigen()
            ini_file.puti("RB_enc_od", RB_enc_od.Checked)
            rireki_get()
        End If


        Exit Sub

b_L0:
        On Error Resume Next


    End Sub
    ''' <summary>
    ''' Writes all four encryption choices, so whichever button changed, the stored set matches the
    ''' form.
    ''' </summary>
    Public Sub masters_enc()


        On Error Resume Next


        ini_file.puti("RB_enc_mot", RB_enc_mot.Checked)
        ini_file.puti("RB_enc_ori", RB_enc_ori.Checked)
        ini_file.puti("RB_enc_dt", RB_enc_dt.Checked)
        ini_file.puti("RB_enc_od", RB_enc_od.Checked)


    End Sub

    Private Sub RB_dec_ori_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_dec_ori.CheckedChanged

        On Error Resume Next
        masters_dec()

    End Sub

    Private Sub RB_dec_dt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_dec_dt.CheckedChanged

        On Error Resume Next
        masters_dec()

    End Sub

    Private Sub RB_dec_od_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_dec_od.CheckedChanged

        On Error GoTo b_L0

        ' Same steps as RB_enc_od_CheckedChanged for the decryption side, using path_chk_f and
        ' masters_dec.
        masters_dec()

        If form_ini Then
            If RB_dec_od.Checked Then
                M_sub.path_chk_f(True)
            End If
            form_jyoutaisaigen()
            ini_file.puti("RB_dec_od", RB_dec_od.Checked)
            Call rireki_get()
        End If
        Exit Sub

b_L0:
        On Error Resume Next


    End Sub


    ''' <summary>
    ''' Writes all four decryption choices together, as masters_enc does for encryption.
    ''' </summary>
    Public Sub masters_dec()


        On Error Resume Next


        ini_file.puti("RB_dec_mot", RB_dec_mot.Checked)
        ini_file.puti("RB_dec_ori", RB_dec_ori.Checked)
        ini_file.puti("RB_dec_dt", RB_dec_dt.Checked)
        ini_file.puti("RB_dec_od", RB_dec_od.Checked)


    End Sub

    Private Sub B_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_close.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Moving the pointer over B_close closes the form unless CB_MClickless is checked.
    ''' </summary>
    Private Sub B_close_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_close.MouseMove

        On Error GoTo b_L0
        If CB_MClickless.Checked = False Then
            Me.Close()
        End If

        Exit Sub

b_L0:
        On Error Resume Next


    End Sub

    Private Sub CB_MClickless_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_MClickless.CheckedChanged

        On Error Resume Next

        ' Saving before rireki_get lets it repaint B_close for the new setting.
        ini_file.puti("CB_MClickless", CB_MClickless.Checked)
        rireki_get()

    End Sub

    Private Sub B_pch_a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_pch_a.Click

        ' Saves the typed folder first, then runs path_chk_a(True) and reloads the controls.
        ini_file.puti("TB_ap", TB_ap.Text)
        M_sub.path_chk_a(True)
        rireki_get()

    End Sub

    Private Sub B_pch_f_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_pch_f.Click

        On Error Resume Next

        ini_file.puti("TB_fp", TB_fp.Text)
        M_sub.path_chk_f(True)
        rireki_get()

    End Sub

    Private Sub B_drag_moto_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_drag_moto.MouseMove
        ' Hovering this and the following controls brings the form to the foreground.
        Me.Activate()
    End Sub

    Private Sub B_cc_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_cc.MouseMove
        Me.Activate()
    End Sub

    Private Sub B_drag_ango_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_drag_ango.MouseMove
        Me.Activate()
    End Sub

    Private Sub GroupBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox1.MouseMove
        Me.Activate()
    End Sub

    Private Sub GroupBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox2.MouseMove
        Me.Activate()
    End Sub
    Private Sub GroupBox3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox3.MouseMove
        Me.Activate()
    End Sub
    Private Sub CB_nsame_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_nsame.CheckedChanged

        On Error GoTo b_L0

        ' After Load, every change shows how decrypted files will be named. Checking the box also
        ' turns on file output.
        ini_file.puti("CB_nsame", CB_nsame.Checked)

        If form_ini = True Then
            If CB_nsame.Checked Then
                M_msgb.Emsg_t = "復号したファイル名を、暗号前のファイル名と同一とします。"
            Else
                M_msgb.Emsg_t = "復号したファイル名を、暗号前のファイル名 + (_fu) . (暗号前拡張子)とします。"
            End If
            M_msgb.Exact_mbs = Not CB_MClickless.Checked
            M_msgb.Eb_num = 1
            M_msgb.Exact_msgbox()
        End If

        If CB_nsame.Checked Then
            CB_fukugo_fileout.Checked = True
        End If

        Exit Sub

b_L0:
        On Error Resume Next

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        F_ftype.Show()

    End Sub

    Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Enter

    End Sub

    Private Sub RB_fukugo_kan_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_fukugo_kan.CheckedChanged

        On Error GoTo b_L0

        ' Selecting RB_fukugo_kan while file output is off shows a message and selects
        ' RB_fukugo_non instead; the state of RB_fukugo_kan at that point is what gets saved.
        If CB_fukugo_fileout.Checked = False And RB_fukugo_kan.Checked = True Then
            M_msgb.Exact_mbs = Not CB_MClickless.Checked
            M_msgb.Eb_num = 1
            M_msgb.Emsg_t = "ファイル出力が選択されていないので、" & vbCrLf & vbCrLf & "関連付け起動は選択出来ません。"
            M_msgb.Exact_msgbox()
            RB_fukugo_non.Checked = True
        End If

        ini_file.puti("RB_fukugo_kan", RB_fukugo_kan.Checked)


        Exit Sub

b_L0:
        On Error Resume Next


    End Sub

    Private Sub RB_fukugo_non_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_fukugo_non.CheckedChanged

        On Error GoTo b_L0

        ' Only after Load: saves the state, runs out_chk when checked, and shows a warning when
        ' unchecked while CB_msg_non is set.
        If form_ini Then

            ini_file.puti("RB_fukugo_non", RB_fukugo_non.Checked)

            If RB_fukugo_non.Checked Then
                out_chk()
            End If

            If RB_fukugo_non.Checked = False Then
                If CB_msg_non.Checked Then
                    M_msgb.Exact_mbs = Not CB_MClickless.Checked
                    M_msgb.Eb_num = 1
                    M_msgb.Emsg_t = "注意！！！メッセージを一切表示しない設定にします。"
                    M_msgb.Exact_msgbox()
                End If
            End If
        End If

        Exit Sub

b_L0:
        On Error Resume Next

    End Sub

    Public Sub out_chk()

        On Error GoTo b_L0

        ' Example: CB_dc off, file output off and RB_fukugo_non checked gives a message and turns
        ' CB_dc on, so decrypted text at least reaches the clipboard.
        If CB_dc.Checked = False And CB_fukugo_fileout.Checked = False And RB_fukugo_non.Checked Then
            M_msgb.Exact_mbs = Not CB_MClickless.Checked
            M_msgb.Eb_num = 1
            M_msgb.Emsg_t = "ファイル出力せず、表示もしない設定になります。" & vbCrLf & vbCrLf & "クリップボードに入れる事とします。"
            M_msgb.Exact_msgbox()
            CB_dc.Checked = True
        End If

        Exit Sub

b_L0:
        On Error Resume Next

    End Sub

    Private Sub B_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_help.Click
        F_help.Show()

    End Sub

    Private Sub CB_msg_non_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_msg_non.CheckedChanged

        On Error GoTo b_L0

        ' After Load, checking asks for confirmation with Cancel as the default button. Cancel
        ' unchecks the box again, which re-enters this handler without a prompt. The value is
        ' saved only after Load, while rireki_get always runs to recolour the box.
        If form_ini = True Then
            If CB_msg_non.Checked Then
                Dim res As Microsoft.VisualBasic.MsgBoxResult '★ 結果
                Dim message As String
                message = "★この機能は、コマンドより本プログラムを使用する場合に用意しています。★" _
                            & vbCrLf _
                            & vbCrLf _
                            & "従って、メッセージが一切表示されなくなる事を認識してご利用下さい。" _
                            & vbCrLf _
                            & "メッセージを表示しない設定にして良いですか？"
                'デフォルトは「いいえ」にする
                res = MsgBox(message, _
                             MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or _
                             MsgBoxStyle.DefaultButton2, "確認")
                If res = vbCancel Then
                    CB_msg_non.Checked = False
                End If
            End If
            ini_file.puti("CB_msg_non", CB_msg_non.Checked)
        End If

        rireki_get()

        Exit Sub
b_L0:
        On Error Resume Next
    End Sub

    Private Sub TB_kak_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_kak.TextChanged

        ' Every edit is saved at once.
        ini_file.puti("TB_kak", TB_kak.Text)

    End Sub

    Private Sub RB_kak_o_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_kak_o.CheckedChanged
        kak_enc()
    End Sub

    Private Sub RB_kak_j_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_kak_j.CheckedChanged
        kak_enc()
    End Sub

    Private Sub RB_kak_s_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_kak_s.CheckedChanged
        ' RB_kak_s also refreshes the form because it controls whether TB_kak is enabled.
        kak_enc()
        form_jyoutaisaigen()
    End Sub

    Public Sub kak_enc()
        On Error Resume Next
        ' Writes all three RB_kak states, whichever one changed.
        ini_file.puti("RB_kak_o", RB_kak_o.Checked)
        ini_file.puti("RB_kak_j", RB_kak_j.Checked)
        ini_file.puti("RB_kak_s", RB_kak_s.Checked)
    End Sub

    Private Sub TB_fp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_fp.TextChanged

    End Sub
End Class
