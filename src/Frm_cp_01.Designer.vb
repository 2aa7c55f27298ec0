Partial Public Class Frm_cp_01
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Frm_cp_01))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.btn_cp_in_02 = New System.Windows.Forms.Button
        Me.txt_cp_in_02 = New System.Windows.Forms.TextBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.btn_cp_in_01 = New System.Windows.Forms.Button
        Me.txt_cp_in_01 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btn_cp_out = New System.Windows.Forms.Button
        Me.txt_cp_out = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.txt_cp_in_st10 = New System.Windows.Forms.TextBox
        Me.txt_cp_in_len10 = New System.Windows.Forms.TextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.txt_cp_in_st09 = New System.Windows.Forms.TextBox
        Me.txt_cp_in_len09 = New System.Windows.Forms.TextBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.txt_cp_in_st08 = New System.Windows.Forms.TextBox
        Me.txt_cp_in_len08 = New System.Windows.Forms.TextBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.txt_cp_in_st07 = New System.Windows.Forms.TextBox
        Me.txt_cp_in_len07 = New System.Windows.Forms.TextBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.txt_cp_in_st06 = New System.Windows.Forms.TextBox
        Me.txt_cp_in_len06 = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txt_cp_in_st05 = New System.Windows.Forms.TextBox
        Me.txt_cp_in_len05 = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txt_cp_in_st04 = New System.Windows.Forms.TextBox
        Me.txt_cp_in_len04 = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txt_cp_in_st03 = New System.Windows.Forms.TextBox
        Me.txt_cp_in_len03 = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txt_cp_in_st02 = New System.Windows.Forms.TextBox
        Me.txt_cp_in_len02 = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txt_cp_in_st01 = New System.Windows.Forms.TextBox
        Me.txt_cp_in_len01 = New System.Windows.Forms.TextBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btn_cp_run = New System.Windows.Forms.Button
        Me.btn_cp_can = New System.Windows.Forms.Button
        Me.btn_cp_end = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox15)
        Me.GroupBox1.Controls.Add(Me.GroupBox14)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 112)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 272)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "■比較するテキストファイルの設定"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.btn_cp_in_02)
        Me.GroupBox15.Controls.Add(Me.txt_cp_in_02)
        Me.GroupBox15.Location = New System.Drawing.Point(8, 152)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(288, 96)
        Me.GroupBox15.TabIndex = 3
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "比較先ファイル(NEW)"
        '
        'btn_cp_in_02
        '
        Me.btn_cp_in_02.Image = CType(resources.GetObject("btn_cp_in_02.Image"), System.Drawing.Image)
        Me.btn_cp_in_02.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cp_in_02.Location = New System.Drawing.Point(8, 24)
        Me.btn_cp_in_02.Name = "btn_cp_in_02"
        Me.btn_cp_in_02.Size = New System.Drawing.Size(104, 26)
        Me.btn_cp_in_02.TabIndex = 0
        Me.btn_cp_in_02.Text = "   ファイル選択"
        '
        'txt_cp_in_02
        '
        Me.txt_cp_in_02.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_02.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_02.Location = New System.Drawing.Point(8, 64)
        Me.txt_cp_in_02.MaxLength = 256
        Me.txt_cp_in_02.Name = "txt_cp_in_02"
        Me.txt_cp_in_02.ReadOnly = True
        Me.txt_cp_in_02.Size = New System.Drawing.Size(272, 19)
        Me.txt_cp_in_02.TabIndex = 1
        Me.txt_cp_in_02.TabStop = False
        Me.txt_cp_in_02.Text = ""
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.btn_cp_in_01)
        Me.GroupBox14.Controls.Add(Me.txt_cp_in_01)
        Me.GroupBox14.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(288, 96)
        Me.GroupBox14.TabIndex = 2
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "比較元ファイル(OLD)"
        '
        'btn_cp_in_01
        '
        Me.btn_cp_in_01.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_cp_in_01.Image = CType(resources.GetObject("btn_cp_in_01.Image"), System.Drawing.Image)
        Me.btn_cp_in_01.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cp_in_01.Location = New System.Drawing.Point(8, 24)
        Me.btn_cp_in_01.Name = "btn_cp_in_01"
        Me.btn_cp_in_01.Size = New System.Drawing.Size(104, 26)
        Me.btn_cp_in_01.TabIndex = 0
        Me.btn_cp_in_01.Text = "   ファイル選択"
        '
        'txt_cp_in_01
        '
        Me.txt_cp_in_01.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_01.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_01.Location = New System.Drawing.Point(8, 64)
        Me.txt_cp_in_01.Name = "txt_cp_in_01"
        Me.txt_cp_in_01.ReadOnly = True
        Me.txt_cp_in_01.Size = New System.Drawing.Size(272, 19)
        Me.txt_cp_in_01.TabIndex = 1
        Me.txt_cp_in_01.TabStop = False
        Me.txt_cp_in_01.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox17)
        Me.GroupBox2.Controls.Add(Me.btn_cp_out)
        Me.GroupBox2.Controls.Add(Me.txt_cp_out)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 408)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(304, 192)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "■比較結果を格納するテキストファイルの設定"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.CheckBox1)
        Me.GroupBox17.Controls.Add(Me.TextBox1)
        Me.GroupBox17.Controls.Add(Me.Label2)
        Me.GroupBox17.Location = New System.Drawing.Point(88, 112)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(208, 64)
        Me.GroupBox17.TabIndex = 6
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "出力比較結果件数"
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(8, 24)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(75, 24)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "件数指定"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(88, 26)
        Me.TextBox1.MaxLength = 5
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(56, 19)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = ""
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(152, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "件目まで"
        '
        'btn_cp_out
        '
        Me.btn_cp_out.Image = CType(resources.GetObject("btn_cp_out.Image"), System.Drawing.Image)
        Me.btn_cp_out.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cp_out.Location = New System.Drawing.Point(8, 32)
        Me.btn_cp_out.Name = "btn_cp_out"
        Me.btn_cp_out.Size = New System.Drawing.Size(104, 26)
        Me.btn_cp_out.TabIndex = 0
        Me.btn_cp_out.Text = "   ファイル選択"
        '
        'txt_cp_out
        '
        Me.txt_cp_out.BackColor = System.Drawing.Color.White
        Me.txt_cp_out.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_out.Location = New System.Drawing.Point(8, 72)
        Me.txt_cp_out.MaxLength = 256
        Me.txt_cp_out.Name = "txt_cp_out"
        Me.txt_cp_out.ReadOnly = True
        Me.txt_cp_out.Size = New System.Drawing.Size(288, 19)
        Me.txt_cp_out.TabIndex = 1
        Me.txt_cp_out.TabStop = False
        Me.txt_cp_out.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.GroupBox9)
        Me.GroupBox3.Controls.Add(Me.GroupBox10)
        Me.GroupBox3.Controls.Add(Me.GroupBox11)
        Me.GroupBox3.Controls.Add(Me.GroupBox12)
        Me.GroupBox3.Controls.Add(Me.GroupBox13)
        Me.GroupBox3.Controls.Add(Me.GroupBox8)
        Me.GroupBox3.Controls.Add(Me.GroupBox7)
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(320, 112)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(232, 488)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "■比較するキー項目の設定"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(176, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 19)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "長さ(byte)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(128, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 19)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "開始桁"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(64, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 19)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "長さ(byte)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 19)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "開始桁"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txt_cp_in_st10)
        Me.GroupBox9.Controls.Add(Me.txt_cp_in_len10)
        Me.GroupBox9.Location = New System.Drawing.Point(120, 408)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(104, 64)
        Me.GroupBox9.TabIndex = 9
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "(10)"
        '
        'txt_cp_in_st10
        '
        Me.txt_cp_in_st10.Location = New System.Drawing.Point(8, 24)
        Me.txt_cp_in_st10.MaxLength = 4
        Me.txt_cp_in_st10.Name = "txt_cp_in_st10"
        Me.txt_cp_in_st10.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_st10.TabIndex = 0
        Me.txt_cp_in_st10.Text = ""
        Me.txt_cp_in_st10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cp_in_len10
        '
        Me.txt_cp_in_len10.Location = New System.Drawing.Point(56, 24)
        Me.txt_cp_in_len10.MaxLength = 4
        Me.txt_cp_in_len10.Name = "txt_cp_in_len10"
        Me.txt_cp_in_len10.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_len10.TabIndex = 0
        Me.txt_cp_in_len10.Text = ""
        Me.txt_cp_in_len10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.txt_cp_in_st09)
        Me.GroupBox10.Controls.Add(Me.txt_cp_in_len09)
        Me.GroupBox10.Location = New System.Drawing.Point(120, 320)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(104, 64)
        Me.GroupBox10.TabIndex = 8
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "(09)"
        '
        'txt_cp_in_st09
        '
        Me.txt_cp_in_st09.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_st09.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_st09.Location = New System.Drawing.Point(8, 24)
        Me.txt_cp_in_st09.MaxLength = 4
        Me.txt_cp_in_st09.Name = "txt_cp_in_st09"
        Me.txt_cp_in_st09.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_st09.TabIndex = 0
        Me.txt_cp_in_st09.Text = ""
        Me.txt_cp_in_st09.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cp_in_len09
        '
        Me.txt_cp_in_len09.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_len09.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_len09.Location = New System.Drawing.Point(56, 24)
        Me.txt_cp_in_len09.MaxLength = 4
        Me.txt_cp_in_len09.Name = "txt_cp_in_len09"
        Me.txt_cp_in_len09.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_len09.TabIndex = 0
        Me.txt_cp_in_len09.Text = ""
        Me.txt_cp_in_len09.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.txt_cp_in_st08)
        Me.GroupBox11.Controls.Add(Me.txt_cp_in_len08)
        Me.GroupBox11.Location = New System.Drawing.Point(120, 232)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(104, 64)
        Me.GroupBox11.TabIndex = 7
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "(08)"
        '
        'txt_cp_in_st08
        '
        Me.txt_cp_in_st08.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_st08.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_st08.Location = New System.Drawing.Point(8, 24)
        Me.txt_cp_in_st08.MaxLength = 4
        Me.txt_cp_in_st08.Name = "txt_cp_in_st08"
        Me.txt_cp_in_st08.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_st08.TabIndex = 0
        Me.txt_cp_in_st08.Text = ""
        Me.txt_cp_in_st08.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cp_in_len08
        '
        Me.txt_cp_in_len08.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_len08.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_len08.Location = New System.Drawing.Point(56, 24)
        Me.txt_cp_in_len08.MaxLength = 4
        Me.txt_cp_in_len08.Name = "txt_cp_in_len08"
        Me.txt_cp_in_len08.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_len08.TabIndex = 0
        Me.txt_cp_in_len08.Text = ""
        Me.txt_cp_in_len08.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txt_cp_in_st07)
        Me.GroupBox12.Controls.Add(Me.txt_cp_in_len07)
        Me.GroupBox12.Location = New System.Drawing.Point(120, 144)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(104, 64)
        Me.GroupBox12.TabIndex = 6
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "(07)"
        '
        'txt_cp_in_st07
        '
        Me.txt_cp_in_st07.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_st07.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_st07.Location = New System.Drawing.Point(8, 24)
        Me.txt_cp_in_st07.MaxLength = 4
        Me.txt_cp_in_st07.Name = "txt_cp_in_st07"
        Me.txt_cp_in_st07.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_st07.TabIndex = 0
        Me.txt_cp_in_st07.Text = ""
        Me.txt_cp_in_st07.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cp_in_len07
        '
        Me.txt_cp_in_len07.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_len07.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_len07.Location = New System.Drawing.Point(56, 24)
        Me.txt_cp_in_len07.MaxLength = 4
        Me.txt_cp_in_len07.Name = "txt_cp_in_len07"
        Me.txt_cp_in_len07.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_len07.TabIndex = 0
        Me.txt_cp_in_len07.Text = ""
        Me.txt_cp_in_len07.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.txt_cp_in_st06)
        Me.GroupBox13.Controls.Add(Me.txt_cp_in_len06)
        Me.GroupBox13.Location = New System.Drawing.Point(120, 56)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(104, 64)
        Me.GroupBox13.TabIndex = 5
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "(06)"
        '
        'txt_cp_in_st06
        '
        Me.txt_cp_in_st06.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_st06.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_st06.Location = New System.Drawing.Point(8, 24)
        Me.txt_cp_in_st06.MaxLength = 4
        Me.txt_cp_in_st06.Name = "txt_cp_in_st06"
        Me.txt_cp_in_st06.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_st06.TabIndex = 0
        Me.txt_cp_in_st06.Text = ""
        Me.txt_cp_in_st06.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cp_in_len06
        '
        Me.txt_cp_in_len06.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_len06.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_len06.Location = New System.Drawing.Point(56, 24)
        Me.txt_cp_in_len06.MaxLength = 4
        Me.txt_cp_in_len06.Name = "txt_cp_in_len06"
        Me.txt_cp_in_len06.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_len06.TabIndex = 0
        Me.txt_cp_in_len06.Text = ""
        Me.txt_cp_in_len06.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txt_cp_in_st05)
        Me.GroupBox8.Controls.Add(Me.txt_cp_in_len05)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 408)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(104, 64)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "(05)"
        '
        'txt_cp_in_st05
        '
        Me.txt_cp_in_st05.Location = New System.Drawing.Point(8, 24)
        Me.txt_cp_in_st05.MaxLength = 4
        Me.txt_cp_in_st05.Name = "txt_cp_in_st05"
        Me.txt_cp_in_st05.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_st05.TabIndex = 0
        Me.txt_cp_in_st05.Text = ""
        Me.txt_cp_in_st05.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cp_in_len05
        '
        Me.txt_cp_in_len05.Location = New System.Drawing.Point(56, 24)
        Me.txt_cp_in_len05.MaxLength = 4
        Me.txt_cp_in_len05.Name = "txt_cp_in_len05"
        Me.txt_cp_in_len05.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_len05.TabIndex = 0
        Me.txt_cp_in_len05.Text = ""
        Me.txt_cp_in_len05.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txt_cp_in_st04)
        Me.GroupBox7.Controls.Add(Me.txt_cp_in_len04)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 320)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(104, 64)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "(04)"
        '
        'txt_cp_in_st04
        '
        Me.txt_cp_in_st04.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_st04.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_st04.Location = New System.Drawing.Point(8, 24)
        Me.txt_cp_in_st04.MaxLength = 4
        Me.txt_cp_in_st04.Name = "txt_cp_in_st04"
        Me.txt_cp_in_st04.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_st04.TabIndex = 0
        Me.txt_cp_in_st04.Text = ""
        Me.txt_cp_in_st04.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cp_in_len04
        '
        Me.txt_cp_in_len04.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_len04.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_len04.Location = New System.Drawing.Point(56, 24)
        Me.txt_cp_in_len04.MaxLength = 4
        Me.txt_cp_in_len04.Name = "txt_cp_in_len04"
        Me.txt_cp_in_len04.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_len04.TabIndex = 0
        Me.txt_cp_in_len04.Text = ""
        Me.txt_cp_in_len04.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txt_cp_in_st03)
        Me.GroupBox6.Controls.Add(Me.txt_cp_in_len03)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 232)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(104, 64)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "(03)"
        '
        'txt_cp_in_st03
        '
        Me.txt_cp_in_st03.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_st03.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_st03.Location = New System.Drawing.Point(8, 24)
        Me.txt_cp_in_st03.MaxLength = 4
        Me.txt_cp_in_st03.Name = "txt_cp_in_st03"
        Me.txt_cp_in_st03.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_st03.TabIndex = 0
        Me.txt_cp_in_st03.Text = ""
        Me.txt_cp_in_st03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cp_in_len03
        '
        Me.txt_cp_in_len03.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_len03.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_len03.Location = New System.Drawing.Point(56, 24)
        Me.txt_cp_in_len03.MaxLength = 4
        Me.txt_cp_in_len03.Name = "txt_cp_in_len03"
        Me.txt_cp_in_len03.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_len03.TabIndex = 0
        Me.txt_cp_in_len03.Text = ""
        Me.txt_cp_in_len03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txt_cp_in_st02)
        Me.GroupBox5.Controls.Add(Me.txt_cp_in_len02)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(104, 64)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "(02)"
        '
        'txt_cp_in_st02
        '
        Me.txt_cp_in_st02.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_st02.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_st02.Location = New System.Drawing.Point(8, 24)
        Me.txt_cp_in_st02.MaxLength = 4
        Me.txt_cp_in_st02.Name = "txt_cp_in_st02"
        Me.txt_cp_in_st02.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_st02.TabIndex = 0
        Me.txt_cp_in_st02.Text = ""
        Me.txt_cp_in_st02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cp_in_len02
        '
        Me.txt_cp_in_len02.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_len02.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_len02.Location = New System.Drawing.Point(56, 24)
        Me.txt_cp_in_len02.MaxLength = 4
        Me.txt_cp_in_len02.Name = "txt_cp_in_len02"
        Me.txt_cp_in_len02.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_len02.TabIndex = 0
        Me.txt_cp_in_len02.Text = ""
        Me.txt_cp_in_len02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txt_cp_in_st01)
        Me.GroupBox4.Controls.Add(Me.txt_cp_in_len01)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 56)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(104, 64)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "(01)"
        '
        'txt_cp_in_st01
        '
        Me.txt_cp_in_st01.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_st01.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_st01.Location = New System.Drawing.Point(8, 24)
        Me.txt_cp_in_st01.MaxLength = 4
        Me.txt_cp_in_st01.Name = "txt_cp_in_st01"
        Me.txt_cp_in_st01.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_st01.TabIndex = 0
        Me.txt_cp_in_st01.Text = ""
        Me.txt_cp_in_st01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cp_in_len01
        '
        Me.txt_cp_in_len01.BackColor = System.Drawing.Color.White
        Me.txt_cp_in_len01.ForeColor = System.Drawing.Color.Black
        Me.txt_cp_in_len01.Location = New System.Drawing.Point(56, 24)
        Me.txt_cp_in_len01.MaxLength = 4
        Me.txt_cp_in_len01.Name = "txt_cp_in_len01"
        Me.txt_cp_in_len01.Size = New System.Drawing.Size(40, 19)
        Me.txt_cp_in_len01.TabIndex = 0
        Me.txt_cp_in_len01.Text = ""
        Me.txt_cp_in_len01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 616)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(544, 24)
        Me.ProgressBar1.TabIndex = 2
        '
        'btn_cp_run
        '
        Me.btn_cp_run.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_cp_run.Image = CType(resources.GetObject("btn_cp_run.Image"), System.Drawing.Image)
        Me.btn_cp_run.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cp_run.Location = New System.Drawing.Point(8, 654)
        Me.btn_cp_run.Name = "btn_cp_run"
        Me.btn_cp_run.Size = New System.Drawing.Size(60, 26)
        Me.btn_cp_run.TabIndex = 3
        Me.btn_cp_run.Text = "     実行"
        '
        'btn_cp_can
        '
        Me.btn_cp_can.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_cp_can.Image = CType(resources.GetObject("btn_cp_can.Image"), System.Drawing.Image)
        Me.btn_cp_can.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cp_can.Location = New System.Drawing.Point(424, 654)
        Me.btn_cp_can.Name = "btn_cp_can"
        Me.btn_cp_can.Size = New System.Drawing.Size(60, 26)
        Me.btn_cp_can.TabIndex = 3
        Me.btn_cp_can.Text = "     中止"
        '
        'btn_cp_end
        '
        Me.btn_cp_end.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_cp_end.Image = CType(resources.GetObject("btn_cp_end.Image"), System.Drawing.Image)
        Me.btn_cp_end.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cp_end.Location = New System.Drawing.Point(492, 654)
        Me.btn_cp_end.Name = "btn_cp_end"
        Me.btn_cp_end.Size = New System.Drawing.Size(60, 26)
        Me.btn_cp_end.TabIndex = 3
        Me.btn_cp_end.Text = "     終了"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.TabIndex = 38
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkViolet
        Me.Label4.Location = New System.Drawing.Point(71, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(272, 37)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "File Utility Master"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.LinkLabel1.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel1.Image = CType(resources.GetObject("LinkLabel1.Image"), System.Drawing.Image)
        Me.LinkLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LinkLabel1.Location = New System.Drawing.Point(461, 48)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(90, 48)
        Me.LinkLabel1.TabIndex = 35
        '
        'LinkLabel2
        '
        Me.LinkLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.LinkLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.CornflowerBlue
        Me.LinkLabel2.Location = New System.Drawing.Point(328, 76)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(144, 24)
        Me.LinkLabel2.TabIndex = 39
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Example Studio"
        '
        'Frm_cp_01
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(558, 691)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.btn_cp_run)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btn_cp_can)
        Me.Controls.Add(Me.btn_cp_end)
        Me.Controls.Add(Me.LinkLabel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Frm_cp_01"
        Me.Text = "ファイルコンペア"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
