Option Strict Off
Option Explicit On
Module M_引数指定モジュールで起動してフォーム表示


    ''' <summary>
    ''' Shows the message-box test form only when the first argument after the program path is
    ''' exactly "6297"; with any other argument, or none, the method returns without showing
    ''' anything.
    ''' </summary>
    Sub main_memo()

        Dim commandLines() As String = System.Environment.GetCommandLineArgs

        '変数を宣言する
        Dim strArg As String = Nothing

        '順番に取り出す
        For Each strArg In commandLines
        Next

        ' The length test comes first, so a start with no extra arguments never indexes past the
        ' array.
        If commandLines.Length > 1 AndAlso commandLines(1) = "6297" Then

            Using frm_main As New F_msgb_test_data
                Application.Run(frm_main)

            End Using

        End If

        'commandLines(0)にはアプリケーションのフルパスが入っている。
        '追加の引数は(0)の次("1"以降)に入る。

    End Sub


End Module
