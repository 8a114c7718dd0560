''' <summary>
''' Test form for the shared message-box routine in M_msgb. Each of twelve buttons passes its number
''' to msg_set. msg_set fills M_msgb's title, button count, three captions, message text and
''' Exact_mbs flag, then calls Exact_msgbox. The twelve cases form a grid: button count 1 for
''' numbers 1–4, 2 for 5–8 and 3 for 9–12. Within each group the message moves from a short text, to
''' a medium text built from short pieces, to a long text built from pieces, to a long single
''' literal. Button13 bypasses msg_set and sends text with embedded line breaks, always setting
''' every field before calling Exact_msgbox.
''' </summary>
Public Class F_msgb_test_data

    ''' <summary>
    ''' Buttons 1 to 12 differ only in the number they hand to msg_set; that number alone chooses
    ''' the button count and the message text.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        msg_set(1)

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        msg_set(2)

    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        msg_set(3)

    End Sub



    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        msg_set(4)

    End Sub

    ''' <summary>
    ''' From here, buttons 5 to 8 map to the cases that request two buttons.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        msg_set(5)

    End Sub


    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        msg_set(6)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        msg_set(7)

    End Sub


    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        msg_set(8)
    End Sub

    ''' <summary>
    ''' From here, buttons 9 to 12 map to the cases that request three buttons.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        msg_set(9)

    End Sub


    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        msg_set(10)

    End Sub


    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        msg_set(11)
    End Sub


    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        msg_set(12)
    End Sub

    ''' <summary>
    ''' Loads M_msgb's shared fields for the chosen case, then shows the box. There is no Case Else,
    ''' so a number outside 1–12 changes none of the fields. Exact_msgbox would then run with
    ''' whatever an earlier call left in M_msgb, or with the fields' initial values if nothing was
    ''' set yet.
    ''' </summary>
    Sub msg_set(ByVal no As Integer)

        Select Case no

            Case 1

                ' Exact_mbs is read from CheckBox1 at click time, so the same case can be shown
                ' with the checkbox on and then off without any other change.
                M_msgb.Exact_mbs = CheckBox1.Checked
                M_msgb.Etitle_n = "MSG"
                ' Eb_num is 1 here and in cases 2–4. All three captions are still assigned, so no
                ' caption set by an earlier call with more buttons carries over.
                M_msgb.Eb_num = 1
                M_msgb.Eb_n1 = "ボタン１"
                M_msgb.Eb_n2 = "ボタン２"
                M_msgb.Eb_n3 = "ボタン３"
                M_msgb.Emsg_t = "セットしました。"

            Case 2

                M_msgb.Exact_mbs = CheckBox1.Checked
                M_msgb.Etitle_n = "MSG"
                M_msgb.Eb_num = 1
                M_msgb.Eb_n1 = "ボタン１"
                M_msgb.Eb_n2 = "ボタン２"
                M_msgb.Eb_n3 = "ボタン３"
                ' The & joins add no separators or line breaks, so the pieces become one unbroken
                ' line of text; any wrapping on screen must come from the message box itself.
                M_msgb.Emsg_t = "〒100-0000" & _
                                "架空県見本市試験町1-2-3" & _
                                "だよ！okです" & _
                                "か？okならいい" & _
                                "んですが、チェッ" & _
                                "クが必要改行は" & _
                                "どこでされるの" & _
                                "であろうか？"

            Case 3

                M_msgb.Exact_mbs = CheckBox1.Checked
                M_msgb.Etitle_n = "MSG"
                M_msgb.Eb_num = 1
                M_msgb.Eb_n1 = "ボタン１"
                M_msgb.Eb_n2 = "ボタン２"
                M_msgb.Eb_n3 = "ボタン３"
                ' Long text built from pieces with no line breaks. Once joined it is the same
                ' string as in cases 7 and 11, even though one word here is split across two
                ' pieces.
                M_msgb.Emsg_t = "どこにいても使えるメモ" & _
                                "Keep で作成したメモは Android アプリ（goo.gl/XTJqg）と " & _
                                "Google ドライブ（drive.google.com/keep）間でシームレスに同期されます。" & _
                                "オフラインでも大丈夫()" & _
                                "Keep Chrome ウェブ アプリがあれば、オフ" & _
                                "ラインのときにメモを作成しても、オンラインになるとウェブや他の端末にメモが同期されます。" & _
                                "オリジナル(メモを作成)" & _
                                "チェックボックス付きの To-Do リストを作成したり、" & _
                                "写真を保存したり、メモに色を付けたりできます。" & _
                                "このアイテムをインストールすることで、" & _
                                "https://www.google.com/intl/ja/policies/ にある " & _
                                "Google 利用規約とプライバシー ポリシーに同意したことになります。"
            Case 4

                M_msgb.Exact_mbs = CheckBox1.Checked
                M_msgb.Etitle_n = "MSG"
                M_msgb.Eb_num = 1
                M_msgb.Eb_n1 = "ボタン１"
                M_msgb.Eb_n2 = "ボタン２"
                M_msgb.Eb_n3 = "ボタン３"
                ' Similar wording as one literal, but with commas inserted at several points,
                ' including inside one word. This string therefore differs from case 3, and cases
                ' 3 and 4 feed two different long texts at the same button count.
                M_msgb.Emsg_t = "どこにいても使えるメモKeep で作成したメモは Android アプリ（goo.gl/XTJqg）と ,Google ドライブ（drive.google.com/keep）間でシームレスに同期されます。,オフラインでも大丈夫()Keep Chrome ウェブ アプリがあれば、オフ,ラインのときにメモを作成しても、オンラインになるとウェブや他の端末にメモが同期されます。,オリジナル(メモを作成)チェックボックス付きの To-Do リストを作成したり、,写真を保存したり、メモに色を付けたりできます。このアイテムをインストールすることで、,https://www.google.com/intl/ja/policies/ にある Google 利用規約とプライバシー ポリシーに同意したことになります。"

            Case 5
                M_msgb.Exact_mbs = CheckBox1.Checked
                M_msgb.Etitle_n = "MSG"
                ' Cases 5–8 repeat the four texts of cases 1–4 with Eb_num set to 2; the captions
                ' and title stay the same.
                M_msgb.Eb_num = 2
                M_msgb.Eb_n1 = "ボタン１"
                M_msgb.Eb_n2 = "ボタン２"
                M_msgb.Eb_n3 = "ボタン３"
                M_msgb.Emsg_t = "セットしました。"
            Case 6

                M_msgb.Exact_mbs = CheckBox1.Checked
                M_msgb.Etitle_n = "MSG"
                M_msgb.Eb_num = 2
                M_msgb.Eb_n1 = "ボタン１"
                M_msgb.Eb_n2 = "ボタン２"
                M_msgb.Eb_n3 = "ボタン３"
                M_msgb.Emsg_t = "〒100-0000" & _
                                "架空県見本市試験町1-2-3" & _
                                "だよ！okです" & _
                                "か？okならいい" & _
                                "んですが、チェッ" & _
                                "クが必要改行は" & _
                                "どこでされるの" & _
                                "であろうか？"

            Case 7
                M_msgb.Exact_mbs = CheckBox1.Checked
                M_msgb.Etitle_n = "MSG"
                M_msgb.Eb_num = 2
                M_msgb.Eb_n1 = "ボタン１"
                M_msgb.Eb_n2 = "ボタン２"
                M_msgb.Eb_n3 = "ボタン３"
                ' Identical once joined to the case 3 text; here the split word sits inside a
                ' single piece.
                M_msgb.Emsg_t = "どこにいても使えるメモ" & _
                                "Keep で作成したメモは Android アプリ（goo.gl/XTJqg）と " & _
                                "Google ドライブ（drive.google.com/keep）間でシームレスに同期されます。" & _
                                "オフラインでも大丈夫()" & _
                                "Keep Chrome ウェブ アプリがあれば、オフラインのときにメモを作成しても、オンラインになるとウェブや他の端末にメモが同期されます。" & _
                                "オリジナル(メモを作成)" & _
                                "チェックボックス付きの To-Do リストを作成したり、" & _
                                "写真を保存したり、メモに色を付けたりできます。" & _
                                "このアイテムをインストールすることで、" & _
                                "https://www.google.com/intl/ja/policies/ にある " & _
                                "Google 利用規約とプライバシー ポリシーに同意したことになります。"
            Case 8

                M_msgb.Exact_mbs = CheckBox1.Checked
                M_msgb.Etitle_n = "MSG"
                M_msgb.Eb_num = 2
                M_msgb.Eb_n1 = "ボタン１"
                M_msgb.Eb_n2 = "ボタン２"
                M_msgb.Eb_n3 = "ボタン３"
                ' Same comma-bearing literal as case 4, now with two buttons.
                M_msgb.Emsg_t = "どこにいても使えるメモKeep で作成したメモは Android アプリ（goo.gl/XTJqg）と ,Google ドライブ（drive.google.com/keep）間でシームレスに同期されます。,オフラインでも大丈夫()Keep Chrome ウェブ アプリがあれば、オフ,ラインのときにメモを作成しても、オンラインになるとウェブや他の端末にメモが同期されます。,オリジナル(メモを作成)チェックボックス付きの To-Do リストを作成したり、,写真を保存したり、メモに色を付けたりできます。このアイテムをインストールすることで、,https://www.google.com/intl/ja/policies/ にある Google 利用規約とプライバシー ポリシーに同意したことになります。"
            Case 9

                M_msgb.Exact_mbs = CheckBox1.Checked
                M_msgb.Etitle_n = "MSG"
                ' Cases 9–12 repeat the four texts with Eb_num set to 3, completing the grid of
                ' three button counts by four message variants.
                M_msgb.Eb_num = 3
                M_msgb.Eb_n1 = "ボタン１"
                M_msgb.Eb_n2 = "ボタン２"
                M_msgb.Eb_n3 = "ボタン３"
                M_msgb.Emsg_t = "セットしました。"
            Case 10
                M_msgb.Exact_mbs = CheckBox1.Checked
                M_msgb.Etitle_n = "MSG"
                M_msgb.Eb_num = 3
                M_msgb.Eb_n1 = "ボタン１"
                M_msgb.Eb_n2 = "ボタン２"
                M_msgb.Eb_n3 = "ボタン３"
                ' Same pieced medium text as cases 2 and 6, now with three buttons.
                M_msgb.Emsg_t = "〒100-0000" & _
                                "架空県見本市試験町1-2-3" & _
                                "だよ！okです" & _
                                "か？okならいい" & _
                                "んですが、チェッ" & _
                                "クが必要改行は" & _
                                "どこでされるの" & _
                                "であろうか？"

            Case 11

                M_msgb.Exact_mbs = CheckBox1.Checked
                M_msgb.Etitle_n = "MSG"
                M_msgb.Eb_num = 3
                M_msgb.Eb_n1 = "ボタン１"
                M_msgb.Eb_n2 = "ボタン２"
                M_msgb.Eb_n3 = "ボタン３"
                M_msgb.Emsg_t = "どこにいても使えるメモ" & _
                                "Keep で作成したメモは Android アプリ（goo.gl/XTJqg）と " & _
                                "Google ドライブ（drive.google.com/keep）間でシームレスに同期されます。" & _
                                "オフラインでも大丈夫()" & _
                                "Keep Chrome ウェブ アプリがあれば、オフラインのときにメモを作成しても、オンラインになるとウェブや他の端末にメモが同期されます。" & _
                                "オリジナル(メモを作成)" & _
                                "チェックボックス付きの To-Do リストを作成したり、" & _
                                "写真を保存したり、メモに色を付けたりできます。" & _
                                "このアイテムをインストールすることで、" & _
                                "https://www.google.com/intl/ja/policies/ にある " & _
                                "Google 利用規約とプライバシー ポリシーに同意したことになります。"
            Case 12
                M_msgb.Exact_mbs = CheckBox1.Checked
                M_msgb.Etitle_n = "MSG"
                M_msgb.Eb_num = 3
                M_msgb.Eb_n1 = "ボタン１"
                M_msgb.Eb_n2 = "ボタン２"
                M_msgb.Eb_n3 = "ボタン３"
                ' Same comma-bearing literal as cases 4 and 8; with three buttons this is the last
                ' cell of the grid.
                M_msgb.Emsg_t = "どこにいても使えるメモKeep で作成したメモは Android アプリ（goo.gl/XTJqg）と ,Google ドライブ（drive.google.com/keep）間でシームレスに同期されます。,オフラインでも大丈夫()Keep Chrome ウェブ アプリがあれば、オフ,ラインのときにメモを作成しても、オンラインになるとウェブや他の端末にメモが同期されます。,オリジナル(メモを作成)チェックボックス付きの To-Do リストを作成したり、,写真を保存したり、メモに色を付けたりできます。このアイテムをインストールすることで、,https://www.google.com/intl/ja/policies/ にある Google 利用規約とプライバシー ポリシーに同意したことになります。"
        End Select

        '-------------共通msgbox 実行 
        M_msgb.Exact_msgbox()

    End Sub

    ''' <summary>
    ''' Builds a message that already holds line breaks and shows it directly, not through msg_set.
    ''' The title describes the content instead of the fixed "MSG" used by the numbered cases.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click

        M_msgb.Exact_mbs = CheckBox1.Checked
        M_msgb.Etitle_n = "改行コードを含む"
        M_msgb.Eb_num = 3
        M_msgb.Eb_n1 = "ボタン１"
        M_msgb.Eb_n2 = "ボタン２"
        M_msgb.Eb_n3 = "ボタン３"
        ' Breaks come from vbCrLf and, once, from Environment.NewLine, which is also CR+LF on
        ' Windows. Two doubled vbCrLf pairs add blank lines: one after the third segment and one
        ' before the final segment.
        M_msgb.Emsg_t = "どこにいても使えるメモKeep で" & vbCrLf & _
                       "作成したメモは Android アプリ（goo.gl/XTJqg）と" & System.Environment.NewLine & _
                       "Google ドライブ（drive.google.com/keep）間で" & vbCrLf & vbCrLf & _
                       "シームレスに同期されます。" & vbCrLf & _
                       "オフラインでも大丈夫()Keep Chrome" & vbCrLf & _
                       "ウェブ アプリがあれば、オフ,ラインの" & vbCrLf & _
                       "ときにメモを作成しても、オンラインになるとウェブや" & vbCrLf & _
                       "他の端末にメモが同期されます。オリジナル(メモを作成)" & vbCrLf & _
                       "チェックボックス付きの To-Do リストを作成したり、" & vbCrLf & _
                       "写真を保存したり、メモに色を付けたりできます。" & vbCrLf & _
                       "このアイテムをインストールすることで、" & vbCrLf & _
                       "https://www.google.com/intl/ja/policies/ にある" & vbCrLf & _
                       "Google 利用規約とプライバシー ポリシーに同意した" & vbCrLf & vbCrLf & _
                        "ことになります。"

        ' Reached only after every field, including Exact_mbs from CheckBox1, has been set for
        ' this message, so nothing from an earlier numbered case leaks in.
        M_msgb.Exact_msgbox()

    End Sub


End Class
