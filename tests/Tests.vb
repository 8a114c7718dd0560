Imports System.Reflection

''' <summary>
''' Runs each job through the program's own code under Xvfb, the window opened by Sub main as a
''' user opens it, and ends with "N passed, N failed". The INI and ext.csv lie beside this exe.
''' </summary>
Module Tests

    ''' <summary>
    ''' Incremented only by Run; the two totals are printed at the end, and failed alone decides the
    ''' exit code.
    ''' </summary>
    Private passed As Integer
    Private failed As Integer
    ''' <summary>
    ''' The program under test is expected beside this test exe and is started under mono by
    ''' start_exe.
    ''' </summary>
    Private ReadOnly exe As String = Path.Combine(Application.StartupPath, "EasyCode.exe")
    ''' <summary>
    ''' Holds non-ASCII text and LF line ends; the decrypted output is read back as Shift_JIS and
    ''' compared with this exact string, so a round trip must keep both.
    ''' </summary>
    Private Const memo_text As String = "秘密のメモ" & vbLf & "line 2" & vbLf

    ''' <summary>
    ''' Clipboard calls and the WinForms dialogs need a single-threaded apartment thread.
    ''' </summary>
    <STAThread()>
    Sub Main()
        ' Jobs run one after another in this order and share the INI beside the exe, the global
        ' sSecretKey and the timers armed through when_shown; each job that depends on options
        ' starts its own INI with new_ini.
        Run("the main window restores what was set in it; とじる saves the folder boxes", AddressOf options_restored)
        Run("a new INI gives rireki_get's defaults", AddressOf new_ini_defaults)
        Run("dropped files encrypt under one password and decrypt back", AddressOf drop_round_trip)
        Run("a wrong password writes nothing; a plain file after a good one is an error", AddressOf wrong_password)
        Run("a cancelled decryption leaves no password for the next encryption", AddressOf cancel_then_encrypt)
        Run("clipboard text encrypts into the chosen folder and decrypts back to the clipboard", AddressOf clipboard_round_trip)
        Run("元と同じファイル名 writes the original name", AddressOf same_name)
        Run("enc then dec on the command line", AddressOf command_line)
        Run("a name holding _an stops the command-line encryption", AddressOf an_name_stops)
        Run("a type outside ext.csv is asked about, a listed one is not", AddressOf ext_check)
        Run("kak_sel's extension choices", AddressOf extension_choices)
        Run("CH checks the folders; a folder dropped on TB_ap fills it", AddressOf folder_check)
        Run("対応拡張子リスト lists ext.csv", AddressOf ftype_list)
        Run("Help shows its text", AddressOf help_text)
        Run("the test form's hover box gives 1, 2 or 3 and is sized to its text", AddressOf hover_box)
        Run("with Clickless the plain box gives the button pressed", AddressOf plain_box)
        Run("6297 opens the message-box test form", AddressOf test_form_start)
        Console.WriteLine(passed & " passed, " & failed & " failed")
        ' Exits 0 only when no job failed, so a calling script can tell failure from success.
        Environment.Exit(If(failed = 0, 0, 1))
    End Sub

    Private Sub Run(ByVal name As String, ByVal test As Action)
        ' Clears the shared password so a key left by an earlier job cannot answer a prompt in
        ' this one.
        sSecretKey = ""
        Try
            test()
            passed += 1
            Console.WriteLine("ok   " & name)
        Catch ex As Exception
            failed += 1
            Console.WriteLine("FAIL " & name & ": " & ex.Message)
        End Try
    End Sub

    Private Sub Check(ByVal ok As Boolean, ByVal what As String)
        If Not ok Then
            ' The message is the what text, so a failure prints as "FAIL name: what".
            Throw New Exception(what)
        End If
    End Sub

    ' ---- helpers ----

    ''' <summary>Starts a new INI holding the given key, value pairs.</summary>
    Private Sub new_ini(ByVal ParamArray pairs() As String)
        ' With the file gone, ini_lines starts from the section line alone. File.Delete does not
        ' throw when the file is missing.
        File.Delete(Path.Combine(Application.StartupPath, "EasyCode.ini"))
        ' Pairs are taken two at a time: ("a", "1", "b", "2") gives puti("a", "1") and then
        ' puti("b", "2").
        For i = 0 To pairs.Length - 1 Step 2
            ini_file.puti(pairs(i), pairs(i + 1))
        Next
    End Sub

    Private Function work_dir(ByVal name As String) As String
        ' Each job gets a fresh folder under the temp path, removed with its contents and then
        ' recreated, so output from an earlier run cannot satisfy a File.Exists check.
        Dim d = Path.Combine(Path.GetTempPath(), "easycode-tests", name)
        If Directory.Exists(d) Then
            Directory.Delete(d, True)
        End If
        Directory.CreateDirectory(d)
        Return d
    End Function

    Private Function put_file(ByVal dir As String, ByVal name As String, ByVal text As String) As String
        Dim p = Path.Combine(dir, name)
        File.WriteAllText(p, text)
        Return p
    End Function

    ''' <summary>The decrypted file is written in Shift_JIS.</summary>
    Private Function read_sjis(ByVal p As String) As String
        Return File.ReadAllText(p, System.Text.Encoding.GetEncoding("shift_jis"))
    End Function

    ''' <summary>Runs act on the UI thread once a matching form is shown.</summary>
    Private Sub when_shown(ByVal match As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        ' A WinForms timer ticks on the UI thread only while a message loop runs, such as the loop
        ' of a modal dialog opened by the code under test. It polls the open forms every 150 ms.
        Dim tm As New Timer With {.Interval = 150}
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms
                                    If f.Visible AndAlso match(f) Then
                                        ' The timer is stopped before act runs, so each call
                                        ' handles exactly one form, and a dialog opened by act
                                        ' does not trigger it again.
                                        tm.Stop()
                                        act(f)
                                        Exit For
                                    End If
                                Next
                            End Sub
        tm.Start()
    End Sub

    Private Sub when_open(Of T As Form)(ByVal act As Action(Of T))
        ' TypeOf also matches subclasses of T, so the DirectCast cannot fail.
        when_shown(Function(f) TypeOf f Is T, Sub(f) act(DirectCast(f, T)))
    End Sub

    ''' <summary>Mono's own form behind MessageBox.Show.</summary>
    Private Function is_plain(ByVal f As Form) As Boolean
        ' The form is matched by the name of its runtime type rather than by a type reference.
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    Private Sub answer_password(ByVal pw As String)
        ' The dialog's loop is what runs this timer, so it must be armed before the call that
        ' opens the prompt. Each answer covers one prompt.
        when_open(Of F_password)(Sub(d)
                                     d.TB_pw.Text = pw
                                     d.B_ok.PerformClick()
                                 End Sub)
    End Sub

    ''' <summary>Starts Sub main as the program starts; act runs in the open window, then it closes.</summary>
    Private Sub with_main(ByVal act As Action(Of F_main))
        ' An exception thrown inside a timer tick would surface in main's message loop, not in the
        ' caller. It is kept here and rethrown after main returns, so Run counts it as a failure.
        Dim err As Exception = Nothing
        when_open(Of F_main)(Sub(f)
                                 Try
                                     act(f)
                                 Catch ex As Exception
                                     err = ex
                                 End Try
                                 ' Forms are closed even when act threw, so main can return.
                                 ' ToArray takes a snapshot, because closing a form changes
                                 ' OpenForms during the loop.
                                 For Each o In Application.OpenForms.Cast(Of Form)().ToArray()
                                     o.Close()
                                 Next
                             End Sub)
        ' Blocks until the main window's loop ends; the timer armed above fires from inside that
        ' loop.
        M_main.main()
        If err IsNot Nothing Then
            Throw err
        End If
    End Sub

    Private Sub drop(ByVal f As Form, ByVal handler As String, ByVal ParamArray paths() As String)
        ' Builds the FileDrop data a drop from a file manager carries, at position 0,0 with Copy
        ' allowed and chosen.
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
        ' Calls the form's private handler by name through reflection, with the form as sender, as
        ' the event wiring would. Only non-public instance methods are searched.
        f.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, e})
    End Sub

    ''' <summary>What a pointer passing over the control raises.</summary>
    Private Sub hover(ByVal c As Control)
        ' OnMouseMove is protected, so it is reached through reflection on Control. It runs the
        ' control's own override at point 5,5 with no button pressed, and raises MouseMove.
        GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0)})
    End Sub

    Private Function start(ByVal file As String, ByVal args As String) As Process
        ' Shell execution must be off to redirect standard output.
        Return Process.Start(New ProcessStartInfo(file, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
    End Function

    Private Function start_exe(ByVal args As String) As Process
        ' The exe path is quoted so a StartupPath containing spaces stays one argument.
        Return start("mono", """" & exe & """ " & args)
    End Function

    Private Function run_exe(ByVal args As String) As Integer
        Dim p = start_exe(args)
        ' The window loop runs on while waiting: the program asks this process for the clipboard.
        Dim until = Now.AddSeconds(60)
        ' Waits at most 60 s and pumps this process's messages every 50 ms. If the program is
        ' still running at the deadline, the Check below fails the job and the process is left
        ' running.
        Do Until p.HasExited Or Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Check(p.HasExited, "EasyCode.exe " & args & " ended")
        ' The exit code is read only after HasExited has been confirmed.
        Return p.ExitCode
    End Function

    Private Function sensible_file(ByVal dir As String) As String
        ' Always named a.txt, so the jobs expect names such as a_an.jjjjj and a_fu.txt.
        Return put_file(dir, "a.txt", memo_text)
    End Function

    ' ---- jobs ----

    Sub options_restored()
        new_ini("CB_msg_non", "True")
        Dim dir = work_dir("options")
        with_main(Sub(f)
                      ' The first run sets the options and closes through B_close. The second run
                      ' starts main again and reads them back, which covers both saving and
                      ' restoring.
                      f.RB_enc_dt.Checked = True
                      f.RB_dec_ori.Checked = True
                      f.RB_kak_s.Checked = True
                      f.TB_kak.Text = "dat"
                      f.RB_fukugo_msgb.Checked = True
                      f.CB_MClickless.Checked = True
                      f.TB_ap.Text = dir
                      f.B_close.PerformClick()
                  End Sub)
        with_main(Sub(f)
                      Check(f.RB_enc_dt.Checked And f.RB_dec_ori.Checked, "output folders restored")
                      Check(f.RB_kak_s.Checked And f.TB_kak.Text = "dat", "extension restored")
                      Check(f.RB_fukugo_msgb.Checked And f.CB_MClickless.Checked, "after-decrypt and Clickless restored")
                      Check(f.TB_ap.Text = dir, "folder box saved at close")
                  End Sub)
    End Sub

    Sub new_ini_defaults()
        ' With no pairs the INI holds only its section line, so every option takes its default.
        new_ini()
        with_main(Sub(f)
                      Check(f.RB_enc_mot.Checked And f.RB_dec_mot.Checked And f.RB_kak_j.Checked, "元のパス and jjjjj")
                      Check(f.CB_dc.Checked And f.CB_fukugo_fileout.Checked And f.RB_fukugo_kan.Checked, "clipboard, file output, associated program")
                  End Sub)
    End Sub

    Sub drop_round_trip()
        new_ini("CB_msg_non", "True", "CB_fukugo_fileout", "True", "RB_fukugo_non", "True")
        Dim dir = work_dir("drop")
        Dim a = sensible_file(dir)
        Dim b = put_file(dir, "b.log", "second" & vbLf)
        with_main(Sub(f)
                      ' One answer is armed per drop even though two files are dropped, so a
                      ' second prompt would go unanswered; the job expects one password for all
                      ' the files in a drop.
                      answer_password("pass1")
                      drop(f, "B_drag_moto_DragDrop", a, b)
                      Check(File.Exists(Path.Combine(dir, "a_an.jjjjj")) And File.Exists(Path.Combine(dir, "b_an.jjjjj")), "both files encrypted")
                      ' Removing the plain file before decrypting shows that the output comes from
                      ' the .jjjjj files alone.
                      File.Delete(a)
                      answer_password("pass1")
                      drop(f, "B_drag_ango_DragDrop", Path.Combine(dir, "a_an.jjjjj"), Path.Combine(dir, "b_an.jjjjj"))
                  End Sub)
        ' These checks run after with_main returns, once every form has closed.
        Check(read_sjis(Path.Combine(dir, "a_fu.txt")) = memo_text, "a_fu.txt holds the text")
        Check(read_sjis(Path.Combine(dir, "b_fu.log")) = "second" & vbLf, "b_fu.log holds the text")
    End Sub

    Sub wrong_password()
        new_ini("CB_msg_non", "True", "CB_fukugo_fileout", "True", "RB_fukugo_non", "True")
        Dim dir = work_dir("wrong")
        Dim a = sensible_file(dir)
        with_main(Sub(f)
                      answer_password("right")
                      drop(f, "B_drag_moto_DragDrop", a)
                      answer_password("wrong")
                      drop(f, "B_drag_ango_DragDrop", Path.Combine(dir, "a_an.jjjjj"))
                      Check(Not File.Exists(Path.Combine(dir, "a_fu.txt")), "nothing written")
                      ' The key is set directly and decode_ex is called with an encrypted file
                      ' followed by a plain one; the job expects False.
                      sSecretKey = "right"
                      Check(Not f.decode_ex({Path.Combine(dir, "a_an.jjjjj"), a}), "the plain file fails the decryption")
                  End Sub)
    End Sub

    Sub cancel_then_encrypt()
        new_ini("CB_msg_non", "True", "CB_fukugo_fileout", "True", "RB_fukugo_non", "True")
        Dim dir = work_dir("cancel")
        Dim a = sensible_file(dir)
        Dim asked = False
        with_main(Sub(f)
                      ' On the decrypting path, Cancel leaves "********" in sSecretKey. The second
                      ' answer is armed only after the first drop returns, and asked proves that
                      ' the encryption opened a new prompt instead of using that value.
                      when_open(Of F_password)(Sub(d) d.B_cancel.PerformClick())
                      drop(f, "B_drag_ango_DragDrop", a)
                      when_open(Of F_password)(Sub(d)
                                                   asked = True
                                                   d.TB_pw.Text = "again"
                                                   d.B_ok.PerformClick()
                                               End Sub)
                      drop(f, "B_drag_moto_DragDrop", a)
                  End Sub)
        Check(asked, "the password is asked for again")
    End Sub

    Sub clipboard_round_trip()
        new_ini("CB_msg_non", "True", "CB_dc", "True", "RB_fukugo_non", "True")
        Dim an = Path.Combine(Application.StartupPath, "Easy_Code_an.jjjjj")
        ' Deleted first, so the Exists check proves that this run wrote the file.
        File.Delete(an)
        with_main(Sub(f)
                      Clipboard.SetText("クリップ" & vbLf & "text")
                      answer_password("clip")
                      f.B_cc.PerformClick()
                      Check(File.Exists(an), "Easy_Code_an.jjjjj written")
                      ' The clipboard is overwritten, so the final check proves that the
                      ' decryption put the text back; the expected text gains a trailing LF.
                      Clipboard.SetText("other")
                      answer_password("clip")
                      drop(f, "B_drag_ango_DragDrop", an)
                      Check(Clipboard.GetText() = "クリップ" & vbLf & "text" & vbLf, "clipboard holds the text again")
                  End Sub)
        Dim dir = work_dir("clip")
        ' This INI selects 指定パス with TB_ap set to the new folder, and the job expects the
        ' clipboard output there instead of beside the program.
        new_ini("CB_msg_non", "True", "RB_enc_od", "True", "TB_ap", dir)
        with_main(Sub(f)
                      answer_password("clip")
                      f.B_cc.PerformClick()
                  End Sub)
        Check(File.Exists(Path.Combine(dir, "Easy_Code_an.jjjjj")), "written in 指定パス")
    End Sub

    Sub same_name()
        new_ini("CB_msg_non", "True", "CB_fukugo_fileout", "True", "RB_fukugo_non", "True")
        Dim dir = work_dir("same")
        Dim other = work_dir("same-out")
        Dim a = sensible_file(dir)
        with_main(Sub(f)
                      f.CB_nsame.Checked = True
                      answer_password("pw")
                      drop(f, "B_drag_moto_DragDrop", a)
                      ' Moving the encrypted file away from the original a.txt means the a.txt
                      ' checked afterwards can only be the decrypted output.
                      File.Move(Path.Combine(dir, "a_an.jjjjj"), Path.Combine(other, "a_an.jjjjj"))
                      answer_password("pw")
                      drop(f, "B_drag_ango_DragDrop", Path.Combine(other, "a_an.jjjjj"))
                  End Sub)
        Check(File.Exists(Path.Combine(other, "a.txt")) And Not File.Exists(Path.Combine(other, "a_fu.txt")), "a.txt written")
    End Sub

    Sub command_line()
        new_ini("CB_msg_non", "True", "CB_fukugo_fileout", "True", "RB_fukugo_non", "True")
        Dim dir = work_dir("cli")
        Dim a = sensible_file(dir)
        ' The arguments follow the order the job uses: mode, password, the words a b c, then the
        ' quoted path. The job expects exit code 0.
        Check(run_exe("enc pw1 a b c """ & a & """") = 0, "enc ends")
        File.Delete(a)
        Check(run_exe("dec pw1 a b c """ & Path.Combine(dir, "a_an.jjjjj") & """") = 0, "dec ends")
        Check(read_sjis(Path.Combine(dir, "a_fu.txt")) = memo_text, "a_fu.txt holds the text")
    End Sub

    Sub an_name_stops()
        new_ini("CB_MClickless", "True")
        Dim dir = work_dir("an")
        Dim a = put_file(dir, "x_an.txt", "x")
        Dim p = start_exe("enc pw a b c """ & a & """")
        ' xdotool waits for a window titled exactly "Exact Msgbox" and presses Return there;
        ' timeout bounds the wait to 30 s.
        Dim key = start("timeout", "30 xdotool search --sync --name ""^Exact Msgbox$"" key Return")
        key.WaitForExit()
        Check(p.WaitForExit(30000), "the program ends after the box")
        ' The folder must still hold only x_an.txt.
        Check(Directory.GetFiles(dir).Length = 1, "nothing encrypted")
    End Sub

    Sub ext_check()
        new_ini()
        ' ftype_read loads ext.csv. The single armed handler stays armed through the first call,
        ' which should open no box, and then answers the box for x.xyz. The upper-case .TXT
        ' expects a match regardless of case.
        ftype_read()
        Dim asked As String = ""
        when_open(Of F_msgb)(Sub(b)
                                 asked = b.L_msg.Text
                                 b.Button1.PerformClick()
                             End Sub)
        kakutyousi_chk({"/tmp/list.TXT"})
        Check(asked = "", "no question for a listed type")
        kakutyousi_chk({"/tmp/x.xyz"})
        Check(asked.Contains("x.xyz"), "asked about x.xyz")
    End Sub

    Sub extension_choices()
        new_ini("CB_msg_non", "True", "RB_kak_o", "True")
        Check(kak_sel(".txt") = "txt", "original extension")
        new_ini("CB_msg_non", "True", "RB_kak_j", "True")
        Check(kak_sel(".txt") = "jjjjj", "jjjjj")
        new_ini("CB_msg_non", "True", "RB_kak_s", "True", "TB_kak", "dat")
        Check(kak_sel(".txt") = "dat", "given extension")
        new_ini("CB_msg_non", "True", "RB_kak_s", "True")
        ' An empty given extension should both return jjjjj and rewrite the INI to select jjjjj.
        Check(kak_sel(".txt") = "jjjjj" And ini_file.geti("RB_kak_j") = "True", "empty given extension falls back to jjjjj")
    End Sub

    Sub folder_check()
        Dim dir = work_dir("folder")
        ' TB_ap names a folder that does not exist, so path_chk_a should ask; Button1 gives the
        ' answer the job expects to reset the choice to 元のパス.
        new_ini("RB_enc_od", "True", "TB_ap", Path.Combine(dir, "missing"))
        when_open(Of F_msgb)(Sub(b) b.Button1.PerformClick())
        path_chk_a(False)
        Check(ini_file.geti("RB_enc_mot") = "True" And ini_file.geti("RB_enc_od") = "False", "OK falls back to 元のパス")
        ' Added to the same INI without new_ini, so the reset made just above still holds.
        ini_file.puti("RB_dec_od", "True")
        ini_file.puti("TB_fp", dir)
        ini_file.puti("CB_MClickless", "True")
        with_main(Sub(f)
                      Dim box = ""
                      ' Either kind of box is accepted and its type name recorded; setting
                      ' DialogResult on a modal form closes it.
                      when_shown(Function(b) TypeOf b Is F_msgb OrElse is_plain(b), Sub(b)
                                                                                      box = b.GetType().Name
                                                                                      b.DialogResult = DialogResult.OK
                                                                                  End Sub)
                      f.B_pch_f.PerformClick()
                      Check(box = "MessageBoxForm", "with Clickless CH answers in the plain box")
                      drop(f, "TB_ap_DragDrop", dir)
                      Check(f.TB_ap.Text = dir, "dropped folder in TB_ap")
                  End Sub)
    End Sub

    Sub ftype_list()
        new_ini("CB_msg_non", "True")
        ' One list row is expected for each line of ext.csv, with txt first.
        Dim rows = File.ReadAllLines(Path.Combine(Application.StartupPath, "ext.csv")).Length
        with_main(Sub(f)
                      f.Button1.PerformClick()
                      ' Single throws unless exactly one F_ftype is open, so this also checks that
                      ' the click opened one list.
                      Dim list = Application.OpenForms.OfType(Of F_ftype)().Single()
                      Check(list.ListBox1.Items.Count = rows, "one row a type")
                      Check(list.ListBox1.Items(0).ToString().StartsWith("【txt"), "txt first")
                  End Sub)
    End Sub

    Sub help_text()
        new_ini("CB_msg_non", "True")
        with_main(Sub(f)
                      f.B_help.PerformClick()
                      ' Single also checks that exactly one help form opened.
                      Dim help = Application.OpenForms.OfType(Of F_help)().Single()
                      Check(help.Label2.Text.Contains("暗号化"), "help text shown")
                  End Sub)
    End Sub

    Sub hover_box()
        new_ini()
        ' The form is shown without a loop of its own. Each pick pairs the test form's button
        ' number with the box button to hover.
        Dim form As New F_msgb_test_data
        form.Show()
        Dim width = 0
        For Each pick In {New Integer() {9, 2}, New Integer() {9, 3}, New Integer() {5, 1}}
            Dim button = pick(1)
            when_open(Of F_msgb)(Sub(b)
                                     ' The width is overwritten on each pass, so the size check
                                     ' applies to the last box, the one opened by Button5.
                                     width = b.L_msg.Width
                                     hover(If(button = 1, b.Button1, If(button = 2, b.Button2, b.Button3)))
                                     ' If hovering did not close the box, it is closed here so the
                                     ' loop can go on, and the Exact_msg check then reports the
                                     ' failure.
                                     If b.DialogResult = DialogResult.None Then
                                         b.Close()
                                     End If
                                 End Sub)
            ' Looks the button up by its control Name, such as "Button9".
            DirectCast(form.Controls("Button" & pick(0)), Button).PerformClick()
            Check(M_msgb.Exact_msg = button, "button " & button & " gives " & button)
        Next
        ' セットしました。 is 16 bytes in Shift_JIS, 9 px each.
        Check(width = 16 * 9, "label sized to its text")
        form.Close()
    End Sub

    Sub plain_box()
        new_ini()
        Dim form As New F_msgb_test_data
        ' With CheckBox1 cleared, the job expects the plain MessageBox instead of F_msgb.
        form.CheckBox1.Checked = False
        ' Finds the button by its caption "No"; First throws if no button has that caption.
        when_shown(AddressOf is_plain, Sub(b) b.Controls.OfType(Of Button)().First(Function(x) x.Text = "No").PerformClick())
        ' msg_set is called directly; the form itself is never shown.
        form.msg_set(9)
        Check(M_msgb.Exact_msg = 2, "No gives 2")
        form.Dispose()
    End Sub

    Sub test_form_start()
        new_ini()
        Dim p = start_exe("6297")
        ' The search exits 0 once a window titled exactly F_test appears, or fails when timeout
        ' ends it after 30 s.
        Dim found = start("timeout", "30 xdotool search --sync --name ""^F_test$""")
        found.WaitForExit()
        ' The program has no way to close its window here, so it is killed before the result is
        ' checked.
        p.Kill()
        Check(found.ExitCode = 0, "F_test window shown")
    End Sub

End Module
