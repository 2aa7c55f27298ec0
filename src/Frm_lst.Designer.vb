Partial Class Frm_lst
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents txt_lst_in As System.Windows.Forms.TextBox
    Friend WithEvents btn_lst_in As System.Windows.Forms.Button
    Friend WithEvents txt_lst_out As System.Windows.Forms.TextBox
    Friend WithEvents btn_lst_out As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_lst_run As System.Windows.Forms.Button
    Friend WithEvents btn_lst_can As System.Windows.Forms.Button
    Friend WithEvents btn_lst_end As System.Windows.Forms.Button
    Friend WithEvents chk_lst_option As System.Windows.Forms.CheckBox
    Friend WithEvents txt_lst_op_st As System.Windows.Forms.TextBox
    Friend WithEvents txt_lst_op_ed As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Frm_lst))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btn_lst_in = New System.Windows.Forms.Button
        Me.txt_lst_in = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chk_lst_option = New System.Windows.Forms.CheckBox
        Me.txt_lst_op_st = New System.Windows.Forms.TextBox
        Me.txt_lst_op_ed = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btn_lst_out = New System.Windows.Forms.Button
        Me.txt_lst_out = New System.Windows.Forms.TextBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btn_lst_run = New System.Windows.Forms.Button
        Me.btn_lst_can = New System.Windows.Forms.Button
        Me.btn_lst_end = New System.Windows.Forms.Button
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.btn_lst_in)
        Me.GroupBox1.Controls.Add(Me.txt_lst_in)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 112)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(408, 120)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "■ファイルダンプを取得するテキストファイルの設定"
        '
        'btn_lst_in
        '
        Me.btn_lst_in.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_lst_in.Image = CType(resources.GetObject("btn_lst_in.Image"), System.Drawing.Image)
        Me.btn_lst_in.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_lst_in.Location = New System.Drawing.Point(16, 32)
        Me.btn_lst_in.Name = "btn_lst_in"
        Me.btn_lst_in.Size = New System.Drawing.Size(104, 26)
        Me.btn_lst_in.TabIndex = 0
        Me.btn_lst_in.Text = "   ファイル選択"
        '
        'txt_lst_in
        '
        Me.txt_lst_in.BackColor = System.Drawing.Color.White
        Me.txt_lst_in.ForeColor = System.Drawing.Color.Black
        Me.txt_lst_in.Location = New System.Drawing.Point(16, 72)
        Me.txt_lst_in.MaxLength = 256
        Me.txt_lst_in.Name = "txt_lst_in"
        Me.txt_lst_in.ReadOnly = True
        Me.txt_lst_in.Size = New System.Drawing.Size(376, 19)
        Me.txt_lst_in.TabIndex = 1
        Me.txt_lst_in.TabStop = False
        Me.txt_lst_in.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.btn_lst_out)
        Me.GroupBox2.Controls.Add(Me.txt_lst_out)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 256)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(408, 224)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "■ファイルダンプ結果を格納するテキストファイルの設定"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.chk_lst_option)
        Me.GroupBox3.Controls.Add(Me.txt_lst_op_st)
        Me.GroupBox3.Controls.Add(Me.txt_lst_op_ed)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(176, 112)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(216, 88)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "出力範囲"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(152, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 19)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "件目から"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_lst_option
        '
        Me.chk_lst_option.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_lst_option.Location = New System.Drawing.Point(8, 22)
        Me.chk_lst_option.Name = "chk_lst_option"
        Me.chk_lst_option.Size = New System.Drawing.Size(80, 24)
        Me.chk_lst_option.TabIndex = 3
        Me.chk_lst_option.Text = "範囲指定"
        '
        'txt_lst_op_st
        '
        Me.txt_lst_op_st.BackColor = System.Drawing.Color.White
        Me.txt_lst_op_st.ForeColor = System.Drawing.Color.Black
        Me.txt_lst_op_st.Location = New System.Drawing.Point(96, 24)
        Me.txt_lst_op_st.MaxLength = 5
        Me.txt_lst_op_st.Name = "txt_lst_op_st"
        Me.txt_lst_op_st.Size = New System.Drawing.Size(50, 19)
        Me.txt_lst_op_st.TabIndex = 4
        Me.txt_lst_op_st.Text = ""
        Me.txt_lst_op_st.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_lst_op_ed
        '
        Me.txt_lst_op_ed.BackColor = System.Drawing.Color.White
        Me.txt_lst_op_ed.Location = New System.Drawing.Point(96, 56)
        Me.txt_lst_op_ed.MaxLength = 5
        Me.txt_lst_op_ed.Name = "txt_lst_op_ed"
        Me.txt_lst_op_ed.Size = New System.Drawing.Size(50, 19)
        Me.txt_lst_op_ed.TabIndex = 5
        Me.txt_lst_op_ed.Text = ""
        Me.txt_lst_op_ed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(152, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 19)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "件目まで"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_lst_out
        '
        Me.btn_lst_out.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_lst_out.Image = CType(resources.GetObject("btn_lst_out.Image"), System.Drawing.Image)
        Me.btn_lst_out.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_lst_out.Location = New System.Drawing.Point(16, 32)
        Me.btn_lst_out.Name = "btn_lst_out"
        Me.btn_lst_out.Size = New System.Drawing.Size(104, 26)
        Me.btn_lst_out.TabIndex = 1
        Me.btn_lst_out.Text = "   ファイル選択"
        '
        'txt_lst_out
        '
        Me.txt_lst_out.BackColor = System.Drawing.Color.White
        Me.txt_lst_out.ForeColor = System.Drawing.Color.Black
        Me.txt_lst_out.Location = New System.Drawing.Point(16, 72)
        Me.txt_lst_out.MaxLength = 256
        Me.txt_lst_out.Name = "txt_lst_out"
        Me.txt_lst_out.ReadOnly = True
        Me.txt_lst_out.Size = New System.Drawing.Size(376, 19)
        Me.txt_lst_out.TabIndex = 3
        Me.txt_lst_out.TabStop = False
        Me.txt_lst_out.Text = ""
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 495)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(408, 24)
        Me.ProgressBar1.TabIndex = 4
        '
        'btn_lst_run
        '
        Me.btn_lst_run.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_lst_run.Image = CType(resources.GetObject("btn_lst_run.Image"), System.Drawing.Image)
        Me.btn_lst_run.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_lst_run.Location = New System.Drawing.Point(8, 535)
        Me.btn_lst_run.Name = "btn_lst_run"
        Me.btn_lst_run.Size = New System.Drawing.Size(60, 26)
        Me.btn_lst_run.TabIndex = 6
        Me.btn_lst_run.Text = "     実行"
        '
        'btn_lst_can
        '
        Me.btn_lst_can.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_lst_can.Image = CType(resources.GetObject("btn_lst_can.Image"), System.Drawing.Image)
        Me.btn_lst_can.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_lst_can.Location = New System.Drawing.Point(280, 535)
        Me.btn_lst_can.Name = "btn_lst_can"
        Me.btn_lst_can.Size = New System.Drawing.Size(60, 26)
        Me.btn_lst_can.TabIndex = 7
        Me.btn_lst_can.Text = "     中止"
        '
        'btn_lst_end
        '
        Me.btn_lst_end.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_lst_end.Image = CType(resources.GetObject("btn_lst_end.Image"), System.Drawing.Image)
        Me.btn_lst_end.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_lst_end.Location = New System.Drawing.Point(356, 535)
        Me.btn_lst_end.Name = "btn_lst_end"
        Me.btn_lst_end.Size = New System.Drawing.Size(60, 26)
        Me.btn_lst_end.TabIndex = 8
        Me.btn_lst_end.Text = "     終了"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.LinkLabel1.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel1.Image = CType(resources.GetObject("LinkLabel1.Image"), System.Drawing.Image)
        Me.LinkLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LinkLabel1.Location = New System.Drawing.Point(326, 49)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(90, 48)
        Me.LinkLabel1.TabIndex = 12
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.TabIndex = 34
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkViolet
        Me.Label3.Location = New System.Drawing.Point(71, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(272, 37)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "File Utility Master"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.LinkLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.CornflowerBlue
        Me.LinkLabel2.Location = New System.Drawing.Point(194, 77)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(144, 24)
        Me.LinkLabel2.TabIndex = 36
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Sample Works"
        '
        'Frm_lst
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(422, 571)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_lst_run)
        Me.Controls.Add(Me.btn_lst_can)
        Me.Controls.Add(Me.btn_lst_end)
        Me.Controls.Add(Me.LinkLabel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Frm_lst"
        Me.Text = "ファイルダンプ"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
