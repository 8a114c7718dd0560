' Fills the list with code and description pairs from ftype_d when the form loads. Its button
' shows a notice through M_msgb, then opens ext.csv from the startup folder in Notepad.
Imports System.io
Public Class F_ftype


    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub F_ftype_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        On Error GoTo Eroor1
        Dim i As Integer, ftypes As String, Mtypes As String

        Dim msize As Integer
        msize = 30

        For i = 0 To 255   'F_lvform.Show()には各オブジェクトが読み込まれる事を前提に.Showの後にコードを記述する。

            ' Stops at the first row with an empty code, so rows after it are never listed.
            If ftype_d(i, 0) = "" Then Exit Sub
            ' Pads the code to five characters and cuts the description to msize (30) characters,
            ' so code "txt" becomes "txt  ".
            ftypes = ftype_d(i, 0).PadRight(5)
            Mtypes = Strings.Left(ftype_d(i, 1), msize)

            ListBox1.Items.Add("【" & ftypes & " 】【" & Mtypes & " 】")

        Next

Eroor1:

        On Error Resume Next


    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error GoTo Eroor1

        M_msgb.Exact_mbs = Not (F_main.CB_MClickless.Checked) '起動時のサイレントをNOTで反転
        M_msgb.Etitle_n = ""
        M_msgb.Eb_num = 1
        M_msgb.Eb_n1 = ""
        M_msgb.Eb_n2 = ""
        M_msgb.Eb_n3 = ""
        M_msgb.Emsg_t = "メモ帳で開きますので、編集して保存して下さい。" & vbCrLf & vbCrLf & "データ更新には再起動が必要です。"
        M_msgb.Exact_msgbox()
        Process.Start("Notepad", Application.StartupPath & "\ext.csv")
        Exit Sub
Eroor1:
        On Error Resume Next

    End Sub

End Class
