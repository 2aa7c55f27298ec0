' Windows Forms window that holds a progress bar, the run, can and end buttons, the in_01, in_02
' and out text boxes (each with its own button), and ten numbered st and len text box pairs. The
' constructor builds the controls before anything else runs, and Dispose releases the component
' container before the base form's own cleanup. The three public fields and the Shared ShIns hold
' state that any other code can read and set through the form: err_sw, the progress value
' intPB_Value and blCancel_Flg.
Partial Public Class Frm_cp_01
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------*
    '   概要：メッセージ等
    '
    '　解説：処理の主制御を行う
    '　　　：
    '
    'Frm_cp_01
    '
    '---------------------------------------------------------------------*
    Public Shared ShIns As Share_Class                               ''#### 20090310 Add
    '-----------------------------------------------*
    '
    ''#### 20090305 Add 機能拡張(エラーチェック追加)
    Public err_sw As Integer                             ''ファイル存在check用ｽｲｯﾁ
    '
    Public intPB_Value As Integer                        ''ProgressBar
    ''' <summary>
    ''' Like err_sw and intPB_Value, this starts at its type's default on each new form (False here,
    ''' 0 for the two integers), while ShIns, being Shared, is a single value common to every
    ''' Frm_cp_01 instance.
    ''' </summary>
    Public blCancel_Flg As Boolean                       ''キャンセルフラグ
#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' Any code added here that touches a control must come after the InitializeComponent call,
    ''' since every control field below holds Nothing until something assigns it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call, so the container is released only
        ' then. components is tested first because it can be Nothing, and calling Dispose on
        ' Nothing throws NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on both paths, outside the If, so the base Form's own cleanup is never
        ' skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on each control field lets methods with Handles clauses receive that control's
    ''' events. Assigning a different control to the field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btn_cp_in_01 As System.Windows.Forms.Button
    Friend WithEvents btn_cp_in_02 As System.Windows.Forms.Button
    Friend WithEvents txt_cp_in_01 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_02 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_out As System.Windows.Forms.TextBox
    Friend WithEvents btn_cp_out As System.Windows.Forms.Button
    ''' <summary>
    ''' The st and len boxes pair by their two-digit number, 01 to 10. Boxes 06 to 10 are declared
    ''' in descending order with st before len, which does not change the pairing.
    ''' </summary>
    Friend WithEvents txt_cp_in_st01 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_st02 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_st03 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_st04 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_st05 As System.Windows.Forms.TextBox
    Friend WithEvents btn_cp_run As System.Windows.Forms.Button
    Friend WithEvents btn_cp_can As System.Windows.Forms.Button
    Friend WithEvents btn_cp_end As System.Windows.Forms.Button
    Friend WithEvents txt_cp_in_len01 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_len02 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_len03 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_len04 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_len05 As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents txt_cp_in_st10 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_len10 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_st09 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_len09 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_st08 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_len08 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_st07 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_len07 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_st06 As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp_in_len06 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

#End Region

End Class
