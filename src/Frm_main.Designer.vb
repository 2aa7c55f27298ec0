Option Strict On
Option Explicit On
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    Friend WithEvents btn_lst As System.Windows.Forms.Button
    Friend WithEvents btn_cp As System.Windows.Forms.Button
    Friend WithEvents btn_end As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel

    'フォームはコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。 
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。 
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。 
    'Windows フォーム デザイナと使用して変更できます。  
    'コード エディタを使って変更しないでください。 
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Frm_main))
        Me.btn_lst = New System.Windows.Forms.Button
        Me.btn_cp = New System.Windows.Forms.Button
        Me.btn_end = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'btn_lst
        '
        Me.btn_lst.BackColor = System.Drawing.SystemColors.Control
        Me.btn_lst.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_lst.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_lst.Location = New System.Drawing.Point(104, 128)
        Me.btn_lst.Name = "btn_lst"
        Me.btn_lst.Size = New System.Drawing.Size(208, 32)
        Me.btn_lst.TabIndex = 0
        Me.btn_lst.Text = "ファイルダンプ"
        '
        'btn_cp
        '
        Me.btn_cp.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_cp.Location = New System.Drawing.Point(104, 180)
        Me.btn_cp.Name = "btn_cp"
        Me.btn_cp.Size = New System.Drawing.Size(208, 32)
        Me.btn_cp.TabIndex = 1
        Me.btn_cp.Text = "ファイルコンペア"
        '
        'btn_end
        '
        Me.btn_end.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_end.Image = CType(resources.GetObject("btn_end.Image"), System.Drawing.Image)
        Me.btn_end.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_end.Location = New System.Drawing.Point(345, 222)
        Me.btn_end.Name = "btn_end"
        Me.btn_end.Size = New System.Drawing.Size(63, 29)
        Me.btn_end.TabIndex = 2
        Me.btn_end.Text = "      終了"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkViolet
        Me.Label3.Location = New System.Drawing.Point(71, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(272, 37)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "File Utility Master"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(326, 49)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(90, 48)
        Me.PictureBox4.TabIndex = 29
        Me.PictureBox4.TabStop = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.LinkLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.CornflowerBlue
        Me.LinkLabel2.Location = New System.Drawing.Point(200, 80)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(144, 24)
        Me.LinkLabel2.TabIndex = 37
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Sample Works"
        '
        'Frm_main
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(422, 264)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_end)
        Me.Controls.Add(Me.btn_cp)
        Me.Controls.Add(Me.btn_lst)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Frm_main"
        Me.Text = "ファイルユーティリティマスタ"
        Me.ResumeLayout(False)

    End Sub

End Class
