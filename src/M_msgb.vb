''' <summary>
''' Shows a message box described by public fields that the caller fills in first: title, button
''' set, text, and whether to use the custom F_msgb dialog. Exact_msgbox picks the dialog, records
''' the pressed button in Exact_msg as 1, 2 or 3, and then para_clear resets the parameters. Callers
''' set the fields before each call and read Exact_msg afterwards.
''' </summary>
Module M_msgb
    Public Etitle_n As String
    Public Eb_num As Integer
    Public Eb_num_r As Integer
    Public Eb_n1 As String
    Public Eb_n2 As String
    Public Eb_n3 As String
    Public Emsg_t As String
    Public Exact_mbs As Boolean
    Public Exact_msg As Integer
    Public w1_size As Integer
    Public h1_size As Integer
    Public cl_stop As Boolean

    Public Sub Exact_msgbox()
        On Error GoTo err_
        ' When this setting is True the call returns before para_clear, so the fields keep their
        ' values for the next call.
        If ini_file.geti("CB_msg_non") = "True" Then
            Exit Sub
        End If
        Eb_num_r = 0
        If Exact_mbs = True Then
            Dim obj_MSGB As New F_msgb
            Dim result
            result = obj_MSGB.ShowDialog()
            obj_MSGB.Dispose()
            ' OK maps to 1, the same as Yes in the standard box, and any other result leaves
            ' Exact_msg unchanged.
            If result = System.Windows.Forms.DialogResult.OK Then
                Exact_msg = 1
            ElseIf result = System.Windows.Forms.DialogResult.No Then
                Exact_msg = 2
            ElseIf result = System.Windows.Forms.DialogResult.Cancel Then
                Exact_msg = 3
            End If
        Else
            nomal_msgbox()
        End If
        para_clear() 'パラメータークリア
        Exit Sub
err_:
        On Error Resume Next
        para_clear() 'パラメータークリア
        Eb_num_r = 0

    End Sub
    Public Sub nomal_msgbox()
        On Error GoTo err_
        Dim mg_s() As String
        ' Each comma in Emsg_t becomes a line break, so a,b shows a and b on two lines, each
        ' followed by a newline.
        mg_s = Emsg_t.Split(",")
        Dim mg As String
        Dim mg_tmp As String
        mg = Nothing
        mg_tmp = Nothing
        For i = 0 To UBound(mg_s)
            mg_tmp = mg_tmp & mg_s(i) & vbNewLine
        Next
        Dim msg_t As String
        If Etitle_n = "" Then
            msg_t = "Exact Msgbox"
        Else
            msg_t = Etitle_n
        End If
        'メッセージボックスを表示する
        Select Case Eb_num
            Case 1 'OK
                System.Windows.Forms.MessageBox.Show(mg_tmp, msg_t)

            Case 2 'はい・いいえ
                ' Making Button2 the default means Enter answers No.
                Dim btn As System.Windows.Forms.DialogResult = _
                System.Windows.Forms.MessageBox.Show(mg_tmp, msg_t, _
                System.Windows.Forms.MessageBoxButtons.YesNo, _
                System.Windows.Forms.MessageBoxIcon.Exclamation, _
                System.Windows.Forms.MessageBoxDefaultButton.Button2)

                'ボタンのクリックされたほうによって処理を分岐する
                If btn = DialogResult.Yes Then
                    Exact_msg = 1
                    Console.WriteLine("「はい」が選択されました")
                ElseIf btn = DialogResult.No Then
                    Exact_msg = 2
                    Console.WriteLine("「いいえ」が選択されました")
                End If
            Case 3 'はい・いいえ・キャンセル
                Dim btn As System.Windows.Forms.DialogResult = _
                System.Windows.Forms.MessageBox.Show(mg_tmp, msg_t, _
                System.Windows.Forms.MessageBoxButtons.YesNoCancel, _
                System.Windows.Forms.MessageBoxIcon.Exclamation, _
                System.Windows.Forms.MessageBoxDefaultButton.Button2)
                If btn = DialogResult.Yes Then
                    Exact_msg = 1
                    Console.WriteLine("「はい」が選択されました")
                ElseIf btn = DialogResult.No Then
                    Exact_msg = 2
                    Console.WriteLine("「いいえ」が選択されました")
                ElseIf btn = DialogResult.Cancel Then
                    Exact_msg = 3
                    Console.WriteLine("「キャンセル」が選択されました")
                End If
        End Select
        Exit Sub
err_:
        On Error Resume Next
    End Sub

    Sub para_clear()
        On Error Resume Next
        Exact_mbs = False
        Etitle_n = ""
        ' Eb_num goes back to 1, so a next call that leaves it unset shows an OK-only box.
        Eb_num = 1
        Eb_n1 = ""
        Eb_n2 = ""
        Eb_n3 = ""
        Emsg_t = ""
    End Sub
End Module
