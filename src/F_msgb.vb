' Lays out and positions a small always-on-top message box whose text, title, button count and
' captions come from shared fields (Emsg_t, Etitle_n, Eb_num, Eb_n1 to Eb_n3). On load it names
' the buttons, sizes the label from the comma-separated pieces of the message using moji_m, ori_n
' and txt_ent_count, then places the form near the mouse cursor. The shared cl_stop flag ties the
' handlers together: while it is False, moving the mouse over a button performs that button's
' click. Any click on a child control sets it True, and closing or loading resets it.
Imports System.IO

Public Class F_msgb


    ''' <summary>
    ''' Walks the control tree depth-first and attaches AllControl_Click to every descendant; the
    ''' form itself gets no handler, so only clicks on child controls set cl_stop.
    ''' </summary>
    Private Sub SetAll_Click(ByVal ctrl As Control)
        If ctrl.HasChildren Then
            For Each cc As Control In ctrl.Controls
                SetAll_Click(cc)
                AddHandler cc.Click, AddressOf AllControl_Click  ' のハンドラを追加
            Next
        End If
    End Sub

    Public Sub AllControl_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        cl_stop = True
    End Sub

    Private Sub Button1_MouseMove1(sender As Object, e As MouseEventArgs) Handles Button1.MouseMove
        ' Errors from PerformClick are ignored so that a failing click handler cannot interrupt
        ' mouse tracking; the other two buttons use the same guard.
        On Error Resume Next
        If cl_stop = False Then
            Button1.PerformClick()
        End If

    End Sub

    Private Sub Button2_MouseMove1(sender As Object, e As MouseEventArgs) Handles Button2.MouseMove
        On Error Resume Next
        If cl_stop = False Then
            Button2.PerformClick()
        End If

    End Sub

    Private Sub Button3_MouseMove1(sender As Object, e As MouseEventArgs) Handles Button3.MouseMove
        On Error Resume Next
        If cl_stop = False Then
            Button3.PerformClick()
        End If
    End Sub

    Private Sub F_msgb_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Reset so that the next box opened starts with hover-to-click armed again.
        cl_stop = False
    End Sub

    Private Sub F_msgb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo L0
        ' Mono closes the box before the pressed button's Click sets cl_stop, so it is reset here too.
        cl_stop = False
        Dim sp_msg() As String, num_bai As Integer, row As Integer, rst_char As String
        Dim len_num As Integer
        Dim leng_lim As Integer = 9, win_siz As Size, TB_size As Integer, box_siz As Integer = 300, heig_lim As Integer = 10000
        Dim anz_n As Integer, pos_x As Integer, msg_okiku_x As Integer = 10
        Dim pdl As Integer, pt_h As Integer, bh_minus As Integer = 50, monitor As Rectangle, l_ent_n As Integer
        Dim pos_y As Integer
        Dim btn1_siz As Integer = 120

        sp_msg = Emsg_t.Split(","c) '表示文字を最後に","を入れてから","で別れてるか検出する
        rst_char = Nothing
        TopMost = True
        ' Runs before layout so that every child control, including the label, turns off
        ' hover-clicking once it is clicked.
        SetAll_Click(Me)
        Me.Width = 150
        Me.Height = 100
        '===================================================================ボタン設定========
        Select Case Eb_num
            Case 1
            Case 2
            Case 3
        End Select
        '===============================================================ボタンネーム設定
        Call bot_neme()


        monitor = Screen.PrimaryScreen.Bounds

        ' The screen width is kept in w1_size and is used below to keep the form from running past
        ' the right edge.
        w1_size = monitor.Width
        h1_size = monitor.Height

        ' Gives 33 units per line: Int(300 / 9) with the 300-pixel box and 9 pixels per unit.
        num_bai = CInt(Int(box_siz / leng_lim))
        '======================================================全部の文字が指定幅より小さいか
        L_msg.MaximumSize = New Size(box_siz, heig_lim)
        TB_size = VBStrings.LenB(Emsg_t)
        ' Short messages (LenB under 66, two lines' worth) get 9 pixels per unit, e.g. 20 gives
        ' 180. Longer ones use the widest comma piece at 6.3 pixels per unit, e.g. 40 gives 252.
        ' MaximumSize caps the width at 300.
        If TB_size < num_bai * 2 Then
            L_msg.Width = TB_size * leng_lim
        Else

            len_num = CInt(moji_m(sp_msg, num_bai))
            L_msg.Width = CInt(len_num * (leng_lim * 0.7))
        End If
        '==============================================ボタン1幅を設定=========================
        Select Case Eb_num
            Case 1
                ' A single button spans the label width but is never narrower than 120 pixels.
                If btn1_siz > L_msg.Width Then
                    Button1.Width = btn1_siz
                Else
                    Button1.Width = L_msg.Width
                End If
                Button2.Visible = False
                Button3.Visible = False
            Case 2
                Button2.Visible = True
                Button3.Visible = False
            Case 3
                Button2.Visible = True
                Button3.Visible = True
        End Select
        '=========================================================表示するメッセージをLに入れる========
        For row = 0 To UBound(sp_msg) - 1
            rst_char = rst_char & sp_msg(row) & vbCrLf
            If VBStrings.LenB(sp_msg(row)) > num_bai Then
            End If
        Next
        rst_char = rst_char + sp_msg(UBound(sp_msg))
        L_msg.Text = rst_char
        '============================================================Labelの高さを計算する==========
        anz_n = CInt(ori_n(sp_msg, num_bai))
        l_ent_n = CInt(txt_ent_count(Emsg_t))
        ' Three height cases at 9 pixels per line: a short single piece gets (0 + 2) × 9 = 18. A
        ' one-line single piece with LenB 100 gets (1 + Int(100/33) + 1) × 9 = 45. Several pieces
        ' add the line count, the wrapped lines and the number of commas plus one.
        If num_bai > TB_size And UBound(sp_msg) = 0 Then
            L_msg.Height = (anz_n + 2) * leng_lim
        ElseIf UBound(sp_msg) = 0 Then
            L_msg.Height = CInt((l_ent_n + Int(TB_size / num_bai) + 1) * leng_lim)
        Else
            L_msg.Height = (l_ent_n + anz_n + UBound(sp_msg) + 1) * leng_lim
        End If

        Me.AutoSize = True
        win_siz = Me.ClientSize '=======================================================フォーム高さ、幅をsubより受け取る
        pdl = System.Windows.Forms.Cursor.Position.X
        pt_h = System.Windows.Forms.Cursor.Position.Y
        Me.StartPosition = FormStartPosition.Manual '====================================フォームの位置をMANアルにする
        Me.Opacity = 1      '===================↓幅=====
        ' The form is centred horizontally on the cursor. If its right half would pass the screen
        ' width, it moves left of the cursor with a 10-pixel gap. If its left half would go below
        ' zero, it starts at the cursor, e.g. cursor x 100 and width 300 give -50, so x = 100.
        anz_n = CInt(pdl - (Me.Width / 2))
        If anz_n >= 0 Then
            If w1_size < pdl + (Me.Width / 2) Then
                pos_x = pdl - Me.Width - msg_okiku_x
            Else
                pos_x = anz_n
            End If
        Else
            pos_x = pdl
        End If                          '====高さ===========
        ' The form sits 50 pixels above the cursor when there is room, otherwise 50 pixels below
        ' it.
        anz_n = CInt(pt_h - Me.Height - bh_minus)
        If anz_n >= 0 Then
            pos_y = anz_n
        Else
            pos_y = pt_h + bh_minus
        End If
        '===============================================================FORM位置を指定=========
        Me.DesktopLocation = New Point(pos_x, pos_y)
        '=============================================================フォームを最前面に表示=========

        TopMost = True

        Exit Sub
' Any error during layout skips the remaining steps and leaves the form as far as it got.
L0:
        On Error Resume Next
    End Sub


    ''' <summary>
    ''' Returns the largest LenB among the pieces, or 0 when all are empty; the second argument
    ''' plays no part. On error, the maximum found so far is returned.
    ''' </summary>
    Function moji_m(ByVal stArrayData() As String, ByVal orikaesi_n As Integer)
        On Error GoTo L0
        Dim mojisi_n As Integer, row As Integer, buffa As Object = 0
    
        For row = 0 To UBound(stArrayData, 1)
            mojisi_n = VBStrings.LenB(stArrayData(row))
            If mojisi_n > buffa Then
                buffa = mojisi_n
            End If
        Next
        Return buffa
L0:
        On Error Resume Next : Return buffa
    End Function

    ''' <summary>
    ''' Sums Int(LenB / orikaesi_n) over all pieces, e.g. pieces of 70 and 20 with 33 give 2 + 0 =
    ''' 2. A single piece returns 0 because the caller's height formula covers that case on its own.
    ''' </summary>
    Function ori_n(ByVal stArrayData() As String, ByVal orikaesi_n As Integer)
        On Error GoTo L0
        Dim mojisi_n As Integer, buffa As Object = 0, row As Integer
        If UBound(stArrayData, 1) = 0 Then
        Else
            For row = 0 To UBound(stArrayData, 1)
                mojisi_n = CInt(Int(VBStrings.LenB(stArrayData(row)) / orikaesi_n))
                buffa = buffa + mojisi_n
            Next
        End If
        Return buffa
L0:
        On Error Resume Next : Return buffa
    End Function

    ''' <summary>
    ''' Each empty shared caption falls back to a fixed default, so callers can leave any of them
    ''' blank.
    ''' </summary>
    Sub bot_neme()
        On Error GoTo L0
        If Etitle_n = "" Then
            Text = "Exact Msgbox"
        Else
            Text = Etitle_n
        End If
        If Eb_n1 = "" Then
            Button1.Text = "OK"
        Else
            Button1.Text = Eb_n1
        End If
        If Eb_n2 = "" Then
            Button2.Text = "NG"
        Else
            Button2.Text = Eb_n2
        End If
        If Eb_n3 = "" Then
            Button3.Text = "Cancel"
        Else
            Button3.Text = Eb_n3
        End If
        Exit Sub
L0:
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' Counts lines as StringReader.ReadLine splits them: an empty string gives 0, "a" CRLF "b"
    ''' gives 2, and a trailing line break adds no extra line.
    ''' </summary>
    Function txt_ent_count(ByVal txt_data As String)
        Dim sr As StringReader, ln As String
        Dim ent_n As Integer
        sr = New StringReader(txt_data)
        Do While sr.Peek() > -1
            ln = sr.ReadLine()
            ent_n = ent_n + 1
        Loop
        sr.Close()
        Return ent_n
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

    End Sub


End Class
