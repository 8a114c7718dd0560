Option Strict Off
Option Explicit On
Imports System.Threading.Thread

Module M_sub

  
    ''' <summary>
    ''' Returns the path with its trailing backslash removed when ex_n is 1 or added when ex_n is 2,
    ''' otherwise unchanged. chk_y tells whether the input ended in "\", and chk_f tells whether the
    ''' folder exists. For example, "C:\a\" with ex_n 1 returns "C:\a" with chk_y True.
    ''' </summary>
    Public Function dara_chk(ByVal path As String, ByVal ex_n As Integer, ByRef chk_f As Boolean, ByRef chk_y As Boolean)

        Dim i_path As Object
        Dim out4 As String

        On Error GoTo saigo

        i_path = path
        If VBStrings.Right(path, 1) = "\" Then
            chk_y = True
            If ex_n = 1 Then
                '削除する場合
                i_path = VBStrings.Left(path, Len(path) - 1)
            End If


        Else
            chk_y = False
            If ex_n = 2 Then
                '追加する場合
                i_path = path & "\"
            End If

        End If


        ' Stripping any trailing backslash lets the test below append exactly one, so "C:\a" and
        ' "C:\a\" both test "C:\a\".
        If VBStrings.Right(path, 1) = "\" Then
            out4 = VBStrings.Left(path, Len(path) - 1)
        Else
            out4 = path
        End If

        '指定されたファイルまたはディレクトリが存在するか調べる
        If System.IO.Directory.Exists(out4 & "\") Then

            chk_f = True
            Return i_path

        Else
            chk_f = False
            Return i_path
        End If

' On an error, i_path is returned as built so far, and chk_f may be left as it was passed in.
saigo:
        On Error Resume Next
        Return i_path

    End Function

    ''' <summary>
    ''' Acts only when RB_enc_od is "True". A good TB_ap folder gives a message only if ok_msg_f is
    ''' set. A missing folder offers the startup folder instead: answer 1 stores RB_enc_mot in place
    ''' of RB_enc_od, and answer 2 asks for the path to be fixed.
    ''' </summary>
    Public Sub path_chk_a(ByVal ok_msg_f As Boolean)

        On Error GoTo old_done
        If ini_file.geti("RB_enc_od") = "True" Then
            If System.IO.Directory.Exists(ini_file.geti("TB_ap")) Then
                If ok_msg_f Then
                    ' Each message fills Exact_mbs, Eb_num and Emsg_t before calling Exact_msgbox,
                    ' and the prompts whose answer is read back from Exact_msg use Eb_num 2.
                    M_msgb.Exact_mbs = Not F_main.CB_MClickless.Checked
                    M_msgb.Eb_num = 1
                    M_msgb.Emsg_t = "フォルダは正常です。"
                    M_msgb.Exact_msgbox()
                End If

            Else

                M_msgb.Exact_mbs = Not F_main.CB_MClickless.Checked
                M_msgb.Eb_num = 2
                M_msgb.Emsg_t = "暗号化の指定パスが異常です。" & _
                vbCrLf & vbCrLf & _
                "元のパス)" & _
                vbCrLf & vbCrLf & _
                "【" & Application.StartupPath & "】" & _
                vbCrLf & vbCrLf & _
                "　として良いですか？"
                M_msgb.Exact_msgbox()
                Select Case M_msgb.Exact_msg
                    Case 1
                        ini_file.puti("RB_enc_mot", "True")
                        ini_file.puti("RB_enc_od", "False")
                    Case 2
                        M_msgb.Exact_mbs = Not F_main.CB_MClickless.Checked
                        M_msgb.Eb_num = 1
                        M_msgb.Emsg_t = "暗号化の指定パスを修正して下さい。"
                        M_msgb.Exact_msgbox()
                        Exit Sub
                End Select
            End If
        End If

        Exit Sub
old_done:
        On Error Resume Next
        Exit Sub
    End Sub

    ''' <summary>
    ''' Runs the same check for RB_dec_od, TB_fp and RB_dec_mot. Here the empty Case 2 drops out of
    ''' the Select to the fix-the-path message, while answer 1 and any other answer leave early, so
    ''' each answer has the same effect as in path_chk_a.
    ''' </summary>
    Public Sub path_chk_f(ByVal ok_msg_f As Boolean)
       
        On Error GoTo old_done
        'fukugo
        If ini_file.geti("RB_dec_od") = "True" Then

            If System.IO.Directory.Exists(ini_file.geti("TB_fp")) Then
                '指定されたファイルまたはディレクトリが存在するか調べる
                If ok_msg_f Then
                    M_msgb.Exact_mbs = Not F_main.CB_MClickless.Checked
                    M_msgb.Eb_num = 1
                    M_msgb.Emsg_t = "フォルダは正常です。"
                    M_msgb.Exact_msgbox()
                End If

            Else
                M_msgb.Exact_mbs = Not F_main.CB_MClickless.Checked
                M_msgb.Eb_num = 2
                M_msgb.Emsg_t = "復号の指定パスが異常です。" & _
                vbCrLf & vbCrLf & _
                "元のパス" & _
                vbCrLf & vbCrLf & _
                "【" & Application.StartupPath & "】" & _
                vbCrLf & vbCrLf & _
                "　として良いですか？"
                M_msgb.Exact_msgbox()
                Select Case M_msgb.Exact_msg
                    Case 1
                        ini_file.puti("RB_dec_mot", "True")
                        ini_file.puti("RB_dec_od", "False")
                        Exit Sub
                    Case 2
                    Case Else
                        Exit Sub

                End Select
                M_msgb.Exact_mbs = Not F_main.CB_MClickless.Checked
                M_msgb.Eb_num = 1
                M_msgb.Emsg_t = "復号の指定パスを修正して下さい。"
                M_msgb.Exact_msgbox()
            End If
        End If

        Exit Sub
old_done:
        On Error Resume Next
        Exit Sub
    End Sub


    ''' <summary>
    ''' When RB_fukugo_kan is "True", opens each path that DecryptFile stored in dec_fpath, from
    ''' index 0 up to the first empty entry, with a 500 ms pause between files.
    ''' </summary>
    Public Sub ThreadMethod()

        Dim i As Integer
        If ini_file.geti("RB_fukugo_kan") = "True" Then
            Do While True
                If dec_fpath(i) = "" Then
                    Exit Do
                End If

                Process.Start(dec_fpath(i))
                Sleep(500)
                i = i + 1
            Loop
        End If

        ' The array is reset to 101 empty entries either way, so one run's paths are not opened
        ' again on the next.
        ReDim dec_fpath(100)
    End Sub

    ''' <summary>
    ''' Returns True if CB_msg_non is "True", which skips all checks, or if any file's extension is
    ''' in the first column of ftype_d, read up to its first empty entry. For a file with no match,
    ''' answer 1 moves on and any other answer ends the program. An empty list returns False.
    ''' </summary>
    Public Function kakutyousi_chk(ByVal strFileName() As String)

        '拡張子チェック
        Dim no_kak As Object

        Dim i As Integer
        Dim list_kak As String
        Dim file_kak As String
        Dim fname As String

        On Error GoTo no_kak_
        no_kak = False

        If ini_file.geti("CB_msg_non") = "True" Then
            no_kak = True
            Return no_kak
        End If

        For Each fname In strFileName

            i = 0
            Do While ftype_d(i, 0) <> ""
                ' Both sides are lowered and the list entry gets a leading dot, so a list entry
                ' "TXT" matches "a.Txt" as ".txt".
                list_kak = "." & ftype_d(i, 0)
                list_kak = list_kak.ToLower()
                file_kak = System.IO.Path.GetExtension(fname)
                file_kak = file_kak.ToLower()
                If list_kak = file_kak Then
                    '一致する拡張子があった
                    no_kak = True
                    ' Jumping to the Next skips the prompt for this file only; later files are
                    ' still checked.
                    GoTo sokushi_
                End If
                i = i + 1
            Loop


            M_msgb.Exact_mbs = Not (ini_file.geti("CB_MClickless") = "True")
            M_msgb.Eb_num = 2
            M_msgb.Emsg_t = fname & _
            vbCrLf & vbCrLf & _
                 "　　が、対応している拡張子リストにありません。" & _
                 vbCrLf & vbCrLf & _
                  "テキストデータですか？" & _
                  vbCrLf & vbCrLf & _
                  "続行するなら、okを選択して下さい。"
            M_msgb.Exact_msgbox()

            If M_msgb.Exact_msg <> 1 Then
                End
            End If

sokushi_:

        Next

        Return no_kak

no_kak_:

        On Error Resume Next
        Return no_kak

    End Function

    ''' <summary>
    ''' Ends the program with a message at the first file whose name, without its folder, contains
    ''' "_an" (case-sensitive). Otherwise it returns True, or False for an empty list, and it
    ''' returns True at once when CB_msg_non is "True".
    ''' </summary>
    Public Function angosumi_chk(ByVal strFileName() As String)

        '拡張子チェック
        Dim an_ok As Object

        Dim fname As String

        On Error GoTo no_kak_
        an_ok = False

        If ini_file.geti("CB_msg_non") = "True" Then
            an_ok = True
            Return an_ok
        End If

        For Each fname In strFileName

            If System.IO.Path.GetFileName(fname).IndexOf("_an") = -1 Then
                an_ok = True
            Else

                M_msgb.Exact_mbs = Not (ini_file.geti("CB_MClickless") = "True")
                M_msgb.Eb_num = 1
                M_msgb.Emsg_t = fname & vbCrLf & vbCrLf & _
                     "　　は、ファイル名に_anが含まれています。既に暗号化済みの為、" & vbCrLf & vbCrLf & _
                     "暗号化処理を中断します。"
                M_msgb.Exact_msgbox()
                End
            End If

        Next
        Return an_ok

no_kak_:

        On Error Resume Next

        Return an_ok
    End Function


    ''' <summary>
    ''' Returns the extension without a dot: the original for RB_kak_o, ango_kaku for RB_kak_j,
    ''' TB_kak for RB_kak_s, or an empty string when none of them is "True".
    ''' </summary>
    Public Function kak_sel(ByVal moto_kaku As String)

        Dim kaku As Object

        On Error GoTo itimadeno_
        kaku = ""
        If ini_file.geti("RB_kak_o") = "True" Then
            ' TrimStart removes every leading dot, so ".txt" gives "txt" and a file with no
            ' extension gives an empty string.
            kaku = moto_kaku.TrimStart("."c)
            Return kaku
        End If
        If ini_file.geti("RB_kak_j") = "True" Then
            kaku = ango_kaku
        ElseIf ini_file.geti("RB_kak_s") = "True" Then
            If ini_file.geti("TB_kak") <> "" Then

                kaku = ini_file.geti("TB_kak")
            Else


                ' An empty TB_kak falls back to ango_kaku. Storing RB_kak_j means later calls take
                ' that branch directly, because it is tested before RB_kak_s.
                If ini_file.geti("CB_msg_non") = "True" Then
                Else
                    M_msgb.Exact_mbs = Not F_main.CB_MClickless.Checked
                    M_msgb.Eb_num = 1
                    M_msgb.Emsg_t = "拡張子指定が不正な為、jjjjjにしました。"
                    M_msgb.Exact_msgbox()
                End If
                ini_file.puti("RB_kak_j", "True")
                kaku = ango_kaku
            End If
        End If

        Return kaku

itimadeno_:
        On Error Resume Next
        Return kaku
    End Function
End Module
