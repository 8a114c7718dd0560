<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_password
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TB_pw = New System.Windows.Forms.TextBox()
        Me.B_ok = New System.Windows.Forms.Button()
        Me.B_cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "パスワードを入力して下さい。"
        '
        'TB_pw
        '
        Me.TB_pw.Location = New System.Drawing.Point(15, 36)
        Me.TB_pw.Name = "TB_pw"
        Me.TB_pw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TB_pw.Size = New System.Drawing.Size(250, 20)
        Me.TB_pw.TabIndex = 1
        '
        'B_ok
        '
        Me.B_ok.Location = New System.Drawing.Point(109, 68)
        Me.B_ok.Name = "B_ok"
        Me.B_ok.Size = New System.Drawing.Size(75, 23)
        Me.B_ok.TabIndex = 2
        Me.B_ok.Text = "OK"
        Me.B_ok.UseVisualStyleBackColor = True
        '
        'B_cancel
        '
        Me.B_cancel.Location = New System.Drawing.Point(190, 68)
        Me.B_cancel.Name = "B_cancel"
        Me.B_cancel.Size = New System.Drawing.Size(75, 23)
        Me.B_cancel.TabIndex = 3
        Me.B_cancel.Text = "キャンセル"
        Me.B_cancel.UseVisualStyleBackColor = True
        '
        'F_password
        '
        Me.AcceptButton = Me.B_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.B_cancel
        Me.ClientSize = New System.Drawing.Size(280, 103)
        Me.Controls.Add(Me.B_cancel)
        Me.Controls.Add(Me.B_ok)
        Me.Controls.Add(Me.TB_pw)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_password"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "パスワード"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TB_pw As System.Windows.Forms.TextBox
    Friend WithEvents B_ok As System.Windows.Forms.Button
    Friend WithEvents B_cancel As System.Windows.Forms.Button
End Class
