<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_main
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_main))
        Me.B_fc = New System.Windows.Forms.Button()
        Me.B_c = New System.Windows.Forms.Button()
        Me.B_vc = New System.Windows.Forms.Button()
        Me.B_cc = New System.Windows.Forms.Button()
        Me.CB_dc = New System.Windows.Forms.CheckBox()
        Me.TB_ap = New System.Windows.Forms.TextBox()
        Me.TB_fp = New System.Windows.Forms.TextBox()
        Me.B_ap = New System.Windows.Forms.Button()
        Me.B_fp = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.B_drag_moto = New System.Windows.Forms.Button()
        Me.B_drag_ango = New System.Windows.Forms.Button()
        Me.RB_fukugo_kan = New System.Windows.Forms.RadioButton()
        Me.B_pas = New System.Windows.Forms.Button()
        Me.CB_fukugo_fileout = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RB_fukugo_non = New System.Windows.Forms.RadioButton()
        Me.RB_fukugo_npd = New System.Windows.Forms.RadioButton()
        Me.RB_fukugo_msgb = New System.Windows.Forms.RadioButton()
        Me.CB_nsame = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.L_enc_motop = New System.Windows.Forms.Label()
        Me.RB_enc_mot = New System.Windows.Forms.RadioButton()
        Me.B_pch_a = New System.Windows.Forms.Button()
        Me.RB_enc_od = New System.Windows.Forms.RadioButton()
        Me.RB_enc_dt = New System.Windows.Forms.RadioButton()
        Me.RB_enc_ori = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.L_dec_motop = New System.Windows.Forms.Label()
        Me.RB_dec_mot = New System.Windows.Forms.RadioButton()
        Me.B_pch_f = New System.Windows.Forms.Button()
        Me.RB_dec_od = New System.Windows.Forms.RadioButton()
        Me.RB_dec_dt = New System.Windows.Forms.RadioButton()
        Me.RB_dec_ori = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TB_kak = New System.Windows.Forms.TextBox()
        Me.RB_kak_s = New System.Windows.Forms.RadioButton()
        Me.RB_kak_j = New System.Windows.Forms.RadioButton()
        Me.RB_kak_o = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.B_close = New System.Windows.Forms.Button()
        Me.CB_MClickless = New System.Windows.Forms.CheckBox()
        Me.B_help = New System.Windows.Forms.Button()
        Me.CB_msg_non = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_fc
        '
        Me.B_fc.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.B_fc.Location = New System.Drawing.Point(15, 377)
        Me.B_fc.Name = "B_fc"
        Me.B_fc.Size = New System.Drawing.Size(95, 23)
        Me.B_fc.TabIndex = 0
        Me.B_fc.Text = "ファイルから"
        Me.B_fc.UseVisualStyleBackColor = False
        '
        'B_c
        '
        Me.B_c.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.B_c.Location = New System.Drawing.Point(15, 377)
        Me.B_c.Name = "B_c"
        Me.B_c.Size = New System.Drawing.Size(95, 21)
        Me.B_c.TabIndex = 1
        Me.B_c.Text = "復号"
        Me.B_c.UseVisualStyleBackColor = False
        '
        'B_vc
        '
        Me.B_vc.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.B_vc.Location = New System.Drawing.Point(15, 406)
        Me.B_vc.Name = "B_vc"
        Me.B_vc.Size = New System.Drawing.Size(95, 23)
        Me.B_vc.TabIndex = 2
        Me.B_vc.Text = "変数から"
        Me.B_vc.UseVisualStyleBackColor = False
        '
        'B_cc
        '
        Me.B_cc.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.B_cc.Location = New System.Drawing.Point(435, 11)
        Me.B_cc.Name = "B_cc"
        Me.B_cc.Size = New System.Drawing.Size(84, 40)
        Me.B_cc.TabIndex = 3
        Me.B_cc.Text = "クリップボードから暗号化"
        Me.ToolTip1.SetToolTip(Me.B_cc, "クリップボードから暗号化ファイルを作成します。")
        Me.B_cc.UseVisualStyleBackColor = False
        '
        'CB_dc
        '
        Me.CB_dc.AutoSize = True
        Me.CB_dc.Location = New System.Drawing.Point(15, 20)
        Me.CB_dc.Name = "CB_dc"
        Me.CB_dc.Size = New System.Drawing.Size(127, 17)
        Me.CB_dc.TabIndex = 4
        Me.CB_dc.Text = "クリップボードに入れる"
        Me.CB_dc.UseVisualStyleBackColor = True
        '
        'TB_ap
        '
        Me.TB_ap.AllowDrop = True
        Me.TB_ap.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TB_ap.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TB_ap.Location = New System.Drawing.Point(32, 139)
        Me.TB_ap.Name = "TB_ap"
        Me.TB_ap.Size = New System.Drawing.Size(113, 18)
        Me.TB_ap.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.TB_ap, "フォルダをドラッグして設定可能")
        '
        'TB_fp
        '
        Me.TB_fp.AllowDrop = True
        Me.TB_fp.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TB_fp.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_fp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TB_fp.Location = New System.Drawing.Point(31, 139)
        Me.TB_fp.Name = "TB_fp"
        Me.TB_fp.Size = New System.Drawing.Size(113, 18)
        Me.TB_fp.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.TB_fp, "フォルダをドラッグして設定可能")
        '
        'B_ap
        '
        Me.B_ap.Location = New System.Drawing.Point(151, 69)
        Me.B_ap.Name = "B_ap"
        Me.B_ap.Size = New System.Drawing.Size(30, 28)
        Me.B_ap.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.B_ap, "フォルダを開く")
        Me.B_ap.UseVisualStyleBackColor = True
        '
        'B_fp
        '
        Me.B_fp.Location = New System.Drawing.Point(150, 68)
        Me.B_fp.Name = "B_fp"
        Me.B_fp.Size = New System.Drawing.Size(30, 28)
        Me.B_fp.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.B_fp, "フォルダを開く")
        Me.B_fp.UseVisualStyleBackColor = True
        '
        'B_drag_moto
        '
        Me.B_drag_moto.AllowDrop = True
        Me.B_drag_moto.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.B_drag_moto.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.B_drag_moto.Location = New System.Drawing.Point(12, 12)
        Me.B_drag_moto.Name = "B_drag_moto"
        Me.B_drag_moto.Size = New System.Drawing.Size(196, 40)
        Me.B_drag_moto.TabIndex = 34
        Me.B_drag_moto.Text = "暗号化するファイルをドロップ"
        Me.ToolTip1.SetToolTip(Me.B_drag_moto, "暗号化したいファイルをドロップして下さい。複数ファイル可能です。")
        Me.B_drag_moto.UseVisualStyleBackColor = False
        '
        'B_drag_ango
        '
        Me.B_drag_ango.AllowDrop = True
        Me.B_drag_ango.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.B_drag_ango.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.B_drag_ango.Location = New System.Drawing.Point(258, 11)
        Me.B_drag_ango.Name = "B_drag_ango"
        Me.B_drag_ango.Size = New System.Drawing.Size(171, 40)
        Me.B_drag_ango.TabIndex = 35
        Me.B_drag_ango.Text = "復号するファイルをドロップ"
        Me.ToolTip1.SetToolTip(Me.B_drag_ango, "復号したいファイルをドロップして下さい。複数ファイル可能です。")
        Me.B_drag_ango.UseVisualStyleBackColor = False
        '
        'RB_fukugo_kan
        '
        Me.RB_fukugo_kan.AutoSize = True
        Me.RB_fukugo_kan.Location = New System.Drawing.Point(15, 157)
        Me.RB_fukugo_kan.Name = "RB_fukugo_kan"
        Me.RB_fukugo_kan.Size = New System.Drawing.Size(172, 17)
        Me.RB_fukugo_kan.TabIndex = 39
        Me.RB_fukugo_kan.TabStop = True
        Me.RB_fukugo_kan.Text = "関連付けされたプログラムで開く"
        Me.ToolTip1.SetToolTip(Me.RB_fukugo_kan, "どれも選択されていなければ強制関連起動になります")
        Me.RB_fukugo_kan.UseVisualStyleBackColor = True
        '
        'B_pas
        '
        Me.B_pas.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.B_pas.Location = New System.Drawing.Point(116, 377)
        Me.B_pas.Name = "B_pas"
        Me.B_pas.Size = New System.Drawing.Size(95, 21)
        Me.B_pas.TabIndex = 29
        Me.B_pas.Text = "パスワード設定"
        Me.B_pas.UseVisualStyleBackColor = False
        '
        'CB_fukugo_fileout
        '
        Me.CB_fukugo_fileout.AutoSize = True
        Me.CB_fukugo_fileout.Location = New System.Drawing.Point(15, 43)
        Me.CB_fukugo_fileout.Name = "CB_fukugo_fileout"
        Me.CB_fukugo_fileout.Size = New System.Drawing.Size(103, 17)
        Me.CB_fukugo_fileout.TabIndex = 32
        Me.CB_fukugo_fileout.Text = "ファイル出力する"
        Me.CB_fukugo_fileout.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RB_fukugo_non)
        Me.GroupBox1.Controls.Add(Me.RB_fukugo_kan)
        Me.GroupBox1.Controls.Add(Me.RB_fukugo_npd)
        Me.GroupBox1.Controls.Add(Me.RB_fukugo_msgb)
        Me.GroupBox1.Controls.Add(Me.CB_nsame)
        Me.GroupBox1.Controls.Add(Me.CB_dc)
        Me.GroupBox1.Controls.Add(Me.CB_fukugo_fileout)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 189)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(197, 182)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "復号後処理"
        '
        'RB_fukugo_non
        '
        Me.RB_fukugo_non.AutoSize = True
        Me.RB_fukugo_non.Location = New System.Drawing.Point(15, 89)
        Me.RB_fukugo_non.Name = "RB_fukugo_non"
        Me.RB_fukugo_non.Size = New System.Drawing.Size(78, 17)
        Me.RB_fukugo_non.TabIndex = 40
        Me.RB_fukugo_non.TabStop = True
        Me.RB_fukugo_non.Text = "表示しない"
        Me.RB_fukugo_non.UseVisualStyleBackColor = True
        '
        'RB_fukugo_npd
        '
        Me.RB_fukugo_npd.AutoSize = True
        Me.RB_fukugo_npd.Location = New System.Drawing.Point(15, 134)
        Me.RB_fukugo_npd.Name = "RB_fukugo_npd"
        Me.RB_fukugo_npd.Size = New System.Drawing.Size(107, 17)
        Me.RB_fukugo_npd.TabIndex = 38
        Me.RB_fukugo_npd.TabStop = True
        Me.RB_fukugo_npd.Text = "メモ帳で表示する"
        Me.RB_fukugo_npd.UseVisualStyleBackColor = True
        '
        'RB_fukugo_msgb
        '
        Me.RB_fukugo_msgb.AutoSize = True
        Me.RB_fukugo_msgb.Location = New System.Drawing.Point(15, 111)
        Me.RB_fukugo_msgb.Name = "RB_fukugo_msgb"
        Me.RB_fukugo_msgb.Size = New System.Drawing.Size(143, 17)
        Me.RB_fukugo_msgb.TabIndex = 37
        Me.RB_fukugo_msgb.TabStop = True
        Me.RB_fukugo_msgb.Text = "内容表示する(メッセージ)"
        Me.RB_fukugo_msgb.UseVisualStyleBackColor = True
        '
        'CB_nsame
        '
        Me.CB_nsame.AutoSize = True
        Me.CB_nsame.Location = New System.Drawing.Point(46, 66)
        Me.CB_nsame.Name = "CB_nsame"
        Me.CB_nsame.Size = New System.Drawing.Size(113, 17)
        Me.CB_nsame.TabIndex = 35
        Me.CB_nsame.Text = "元と同じファイル名"
        Me.CB_nsame.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.L_enc_motop)
        Me.GroupBox2.Controls.Add(Me.RB_enc_mot)
        Me.GroupBox2.Controls.Add(Me.B_pch_a)
        Me.GroupBox2.Controls.Add(Me.TB_ap)
        Me.GroupBox2.Controls.Add(Me.RB_enc_od)
        Me.GroupBox2.Controls.Add(Me.RB_enc_dt)
        Me.GroupBox2.Controls.Add(Me.RB_enc_ori)
        Me.GroupBox2.Controls.Add(Me.B_ap)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 13)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(196, 165)
        Me.GroupBox2.TabIndex = 36
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "パス"
        '
        'L_enc_motop
        '
        Me.L_enc_motop.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_enc_motop.Location = New System.Drawing.Point(18, 40)
        Me.L_enc_motop.Name = "L_enc_motop"
        Me.L_enc_motop.Size = New System.Drawing.Size(152, 25)
        Me.L_enc_motop.TabIndex = 36
        '
        'RB_enc_mot
        '
        Me.RB_enc_mot.AutoSize = True
        Me.RB_enc_mot.Location = New System.Drawing.Point(15, 20)
        Me.RB_enc_mot.Name = "RB_enc_mot"
        Me.RB_enc_mot.Size = New System.Drawing.Size(66, 17)
        Me.RB_enc_mot.TabIndex = 35
        Me.RB_enc_mot.Text = "元のパス"
        Me.RB_enc_mot.UseVisualStyleBackColor = True
        '
        'B_pch_a
        '
        Me.B_pch_a.Location = New System.Drawing.Point(151, 139)
        Me.B_pch_a.Name = "B_pch_a"
        Me.B_pch_a.Size = New System.Drawing.Size(30, 22)
        Me.B_pch_a.TabIndex = 34
        Me.B_pch_a.Text = "CH"
        Me.B_pch_a.UseVisualStyleBackColor = True
        '
        'RB_enc_od
        '
        Me.RB_enc_od.AutoSize = True
        Me.RB_enc_od.Location = New System.Drawing.Point(15, 116)
        Me.RB_enc_od.Name = "RB_enc_od"
        Me.RB_enc_od.Size = New System.Drawing.Size(68, 17)
        Me.RB_enc_od.TabIndex = 33
        Me.RB_enc_od.Text = "指定パス"
        Me.RB_enc_od.UseVisualStyleBackColor = True
        '
        'RB_enc_dt
        '
        Me.RB_enc_dt.AutoSize = True
        Me.RB_enc_dt.Location = New System.Drawing.Point(15, 91)
        Me.RB_enc_dt.Name = "RB_enc_dt"
        Me.RB_enc_dt.Size = New System.Drawing.Size(76, 17)
        Me.RB_enc_dt.TabIndex = 32
        Me.RB_enc_dt.Text = "デスクトップ"
        Me.RB_enc_dt.UseVisualStyleBackColor = True
        '
        'RB_enc_ori
        '
        Me.RB_enc_ori.AutoSize = True
        Me.RB_enc_ori.Location = New System.Drawing.Point(15, 68)
        Me.RB_enc_ori.Name = "RB_enc_ori"
        Me.RB_enc_ori.Size = New System.Drawing.Size(117, 17)
        Me.RB_enc_ori.TabIndex = 31
        Me.RB_enc_ori.Text = "規定パス(起動パス)"
        Me.RB_enc_ori.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.L_dec_motop)
        Me.GroupBox3.Controls.Add(Me.RB_dec_mot)
        Me.GroupBox3.Controls.Add(Me.B_pch_f)
        Me.GroupBox3.Controls.Add(Me.TB_fp)
        Me.GroupBox3.Controls.Add(Me.B_fp)
        Me.GroupBox3.Controls.Add(Me.RB_dec_od)
        Me.GroupBox3.Controls.Add(Me.RB_dec_dt)
        Me.GroupBox3.Controls.Add(Me.RB_dec_ori)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 20)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(197, 165)
        Me.GroupBox3.TabIndex = 37
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "復号化パス"
        '
        'L_dec_motop
        '
        Me.L_dec_motop.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_dec_motop.Location = New System.Drawing.Point(18, 40)
        Me.L_dec_motop.Name = "L_dec_motop"
        Me.L_dec_motop.Size = New System.Drawing.Size(152, 25)
        Me.L_dec_motop.TabIndex = 39
        '
        'RB_dec_mot
        '
        Me.RB_dec_mot.AutoSize = True
        Me.RB_dec_mot.Location = New System.Drawing.Point(15, 20)
        Me.RB_dec_mot.Name = "RB_dec_mot"
        Me.RB_dec_mot.Size = New System.Drawing.Size(66, 17)
        Me.RB_dec_mot.TabIndex = 38
        Me.RB_dec_mot.Text = "元のパス"
        Me.RB_dec_mot.UseVisualStyleBackColor = True
        '
        'B_pch_f
        '
        Me.B_pch_f.Location = New System.Drawing.Point(150, 139)
        Me.B_pch_f.Name = "B_pch_f"
        Me.B_pch_f.Size = New System.Drawing.Size(30, 22)
        Me.B_pch_f.TabIndex = 37
        Me.B_pch_f.Text = "CH"
        Me.B_pch_f.UseVisualStyleBackColor = True
        '
        'RB_dec_od
        '
        Me.RB_dec_od.AutoSize = True
        Me.RB_dec_od.Location = New System.Drawing.Point(15, 116)
        Me.RB_dec_od.Name = "RB_dec_od"
        Me.RB_dec_od.Size = New System.Drawing.Size(68, 17)
        Me.RB_dec_od.TabIndex = 36
        Me.RB_dec_od.Text = "指定パス"
        Me.RB_dec_od.UseVisualStyleBackColor = True
        '
        'RB_dec_dt
        '
        Me.RB_dec_dt.AutoSize = True
        Me.RB_dec_dt.Location = New System.Drawing.Point(15, 91)
        Me.RB_dec_dt.Name = "RB_dec_dt"
        Me.RB_dec_dt.Size = New System.Drawing.Size(76, 17)
        Me.RB_dec_dt.TabIndex = 35
        Me.RB_dec_dt.Text = "デスクトップ"
        Me.RB_dec_dt.UseVisualStyleBackColor = True
        '
        'RB_dec_ori
        '
        Me.RB_dec_ori.AutoSize = True
        Me.RB_dec_ori.Location = New System.Drawing.Point(15, 68)
        Me.RB_dec_ori.Name = "RB_dec_ori"
        Me.RB_dec_ori.Size = New System.Drawing.Size(117, 17)
        Me.RB_dec_ori.TabIndex = 34
        Me.RB_dec_ori.Text = "規定パス(起動パス)"
        Me.RB_dec_ori.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.GroupBox2)
        Me.GroupBox4.Controls.Add(Me.B_fc)
        Me.GroupBox4.Controls.Add(Me.B_vc)
        Me.GroupBox4.Controls.Add(Me.B_pas)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 59)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(226, 434)
        Me.GroupBox4.TabIndex = 38
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "暗号化"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TB_kak)
        Me.GroupBox6.Controls.Add(Me.RB_kak_s)
        Me.GroupBox6.Controls.Add(Me.RB_kak_j)
        Me.GroupBox6.Controls.Add(Me.RB_kak_o)
        Me.GroupBox6.Location = New System.Drawing.Point(15, 232)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(196, 133)
        Me.GroupBox6.TabIndex = 38
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "暗号化時拡張子"
        '
        'TB_kak
        '
        Me.TB_kak.Location = New System.Drawing.Point(32, 91)
        Me.TB_kak.Name = "TB_kak"
        Me.TB_kak.Size = New System.Drawing.Size(63, 20)
        Me.TB_kak.TabIndex = 41
        '
        'RB_kak_s
        '
        Me.RB_kak_s.AutoSize = True
        Me.RB_kak_s.Location = New System.Drawing.Point(15, 68)
        Me.RB_kak_s.Name = "RB_kak_s"
        Me.RB_kak_s.Size = New System.Drawing.Size(49, 17)
        Me.RB_kak_s.TabIndex = 40
        Me.RB_kak_s.TabStop = True
        Me.RB_kak_s.Text = "指定"
        Me.RB_kak_s.UseVisualStyleBackColor = True
        '
        'RB_kak_j
        '
        Me.RB_kak_j.AutoSize = True
        Me.RB_kak_j.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB_kak_j.Location = New System.Drawing.Point(15, 43)
        Me.RB_kak_j.Name = "RB_kak_j"
        Me.RB_kak_j.Size = New System.Drawing.Size(88, 19)
        Me.RB_kak_j.TabIndex = 39
        Me.RB_kak_j.TabStop = True
        Me.RB_kak_j.Text = "j j j j j　にする"
        Me.RB_kak_j.UseVisualStyleBackColor = True
        '
        'RB_kak_o
        '
        Me.RB_kak_o.AutoSize = True
        Me.RB_kak_o.Location = New System.Drawing.Point(15, 20)
        Me.RB_kak_o.Name = "RB_kak_o"
        Me.RB_kak_o.Size = New System.Drawing.Size(111, 17)
        Me.RB_kak_o.TabIndex = 38
        Me.RB_kak_o.TabStop = True
        Me.RB_kak_o.Text = "元の拡張子のまま"
        Me.RB_kak_o.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(15, 195)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 24)
        Me.Button1.TabIndex = 37
        Me.Button1.Text = "対応拡張子リスト"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox1)
        Me.GroupBox5.Controls.Add(Me.B_c)
        Me.GroupBox5.Controls.Add(Me.GroupBox3)
        Me.GroupBox5.Location = New System.Drawing.Point(270, 59)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(228, 434)
        Me.GroupBox5.TabIndex = 39
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "復号"
        '
        'B_close
        '
        Me.B_close.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.B_close.Location = New System.Drawing.Point(45, 510)
        Me.B_close.Name = "B_close"
        Me.B_close.Size = New System.Drawing.Size(73, 28)
        Me.B_close.TabIndex = 40
        Me.B_close.Text = "とじる"
        Me.B_close.UseVisualStyleBackColor = False
        '
        'CB_MClickless
        '
        Me.CB_MClickless.AutoSize = True
        Me.CB_MClickless.Location = New System.Drawing.Point(285, 502)
        Me.CB_MClickless.Name = "CB_MClickless"
        Me.CB_MClickless.Size = New System.Drawing.Size(193, 17)
        Me.CB_MClickless.TabIndex = 41
        Me.CB_MClickless.Text = "メッセージボックスをClicklessにしない" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.CB_MClickless.UseVisualStyleBackColor = True
        '
        'B_help
        '
        Me.B_help.BackColor = System.Drawing.SystemColors.Control
        Me.B_help.Location = New System.Drawing.Point(124, 510)
        Me.B_help.Name = "B_help"
        Me.B_help.Size = New System.Drawing.Size(73, 28)
        Me.B_help.TabIndex = 42
        Me.B_help.Text = "Help"
        Me.B_help.UseVisualStyleBackColor = False
        '
        'CB_msg_non
        '
        Me.CB_msg_non.AutoSize = True
        Me.CB_msg_non.Location = New System.Drawing.Point(285, 525)
        Me.CB_msg_non.Name = "CB_msg_non"
        Me.CB_msg_non.Size = New System.Drawing.Size(164, 17)
        Me.CB_msg_non.TabIndex = 43
        Me.CB_msg_non.Text = "全てのメッセージを表示しない" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.CB_msg_non.UseVisualStyleBackColor = True
        '
        'F_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(527, 558)
        Me.ControlBox = False
        Me.Controls.Add(Me.CB_msg_non)
        Me.Controls.Add(Me.B_help)
        Me.Controls.Add(Me.CB_MClickless)
        Me.Controls.Add(Me.B_close)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.B_drag_moto)
        Me.Controls.Add(Me.B_cc)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.B_drag_ango)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "F_main"
        Me.Text = "テキスト暗号化"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents B_fc As System.Windows.Forms.Button
    Friend WithEvents B_c As System.Windows.Forms.Button
    Friend WithEvents B_vc As System.Windows.Forms.Button
    Friend WithEvents B_cc As System.Windows.Forms.Button
    Friend WithEvents CB_dc As System.Windows.Forms.CheckBox
    Friend WithEvents TB_ap As System.Windows.Forms.TextBox
    Friend WithEvents TB_fp As System.Windows.Forms.TextBox
    Friend WithEvents B_ap As System.Windows.Forms.Button
    Friend WithEvents B_fp As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents B_pas As System.Windows.Forms.Button
    Friend WithEvents CB_fukugo_fileout As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents B_drag_moto As System.Windows.Forms.Button
    Friend WithEvents B_drag_ango As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_enc_od As System.Windows.Forms.RadioButton
    Friend WithEvents RB_enc_dt As System.Windows.Forms.RadioButton
    Friend WithEvents RB_enc_ori As System.Windows.Forms.RadioButton
    Friend WithEvents RB_dec_od As System.Windows.Forms.RadioButton
    Friend WithEvents RB_dec_dt As System.Windows.Forms.RadioButton
    Friend WithEvents RB_dec_ori As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents B_close As System.Windows.Forms.Button
    Friend WithEvents CB_MClickless As System.Windows.Forms.CheckBox
    Friend WithEvents B_pch_a As System.Windows.Forms.Button
    Friend WithEvents B_pch_f As System.Windows.Forms.Button
    Friend WithEvents RB_enc_mot As System.Windows.Forms.RadioButton
    Friend WithEvents RB_dec_mot As System.Windows.Forms.RadioButton
    Friend WithEvents L_enc_motop As System.Windows.Forms.Label
    Friend WithEvents L_dec_motop As System.Windows.Forms.Label
    Friend WithEvents CB_nsame As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents RB_fukugo_kan As System.Windows.Forms.RadioButton
    Friend WithEvents RB_fukugo_npd As System.Windows.Forms.RadioButton
    Friend WithEvents RB_fukugo_msgb As System.Windows.Forms.RadioButton
    Friend WithEvents RB_fukugo_non As System.Windows.Forms.RadioButton
    Friend WithEvents B_help As System.Windows.Forms.Button
    Friend WithEvents CB_msg_non As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_kak_s As System.Windows.Forms.RadioButton
    Friend WithEvents RB_kak_j As System.Windows.Forms.RadioButton
    Friend WithEvents RB_kak_o As System.Windows.Forms.RadioButton
    Friend WithEvents TB_kak As System.Windows.Forms.TextBox

End Class
