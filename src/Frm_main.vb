' Starts the application as a single instance and serves as a launcher for a listing form and a
' compare form, each kept as one shared instance that is recreated after disposal. Main takes a
' named mutex without waiting; if another process already holds it, it brings the running window
' forward and exits. On load the main form hides while a modal opening dialog runs, then
' reappears. Closing is cancelled while either child form reports a running operation through its
' shared flag.
Option Strict On
Option Explicit On
Imports System.Threading
Public Class Frm_main
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。 
        InitializeComponent()

    End Sub

#End Region

#Region "プロパティー宣言部--------------"
    ''' <summary>
    ''' Held in a shared field so the named mutex stays referenced and owned for as long as this
    ''' first instance runs.
    ''' </summary>
    Private Shared _mutex As Mutex
    Private Shared _instance_Frm_lst As Frm_lst
    Private Shared _instance_cp_01 As Frm_cp_01


#End Region

#Region "Mainメソッド"
    <STAThread()> Public Shared Sub Main()

        '多重起動を抑止する

        _mutex = New Mutex(False, "FileUtilityMaster")

        ' A zero timeout returns at once; False means another process already owns the name.
        If _mutex.WaitOne(0, False) = False Then

            AppActivate("ファイルユーティリティマスタ")
            Return
        End If

        Application.Run(New Frm_main)

    End Sub


#End Region

#Region "インスタンス"
    'Frm_lst フォームのインスタンス変数
    Public Shared ReadOnly Property Instance_lst() As Frm_lst
        Get
            ' A closed modeless form is disposed, so a disposed instance is replaced rather than
            ' shown again.
            If _instance_Frm_lst Is Nothing OrElse _
            _instance_Frm_lst.IsDisposed = True Then
                _instance_Frm_lst = New Frm_lst
            End If
            Return _instance_Frm_lst
        End Get
    End Property

    'Frm_cp_01 フォームのインスタンス変数
    Public Shared ReadOnly Property Instance_cp() As Frm_cp_01
        Get
            If _instance_cp_01 Is Nothing OrElse _
            _instance_cp_01.IsDisposed = True Then
                _instance_cp_01 = New Frm_cp_01
            End If


            Return _instance_cp_01
        End Get
    End Property

#End Region

#Region "ファイルラスト処理"
    Private Sub btn_lst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_lst.Click

        ' Activating before Show brings an already open form to the front; a newly created form is
        ' simply displayed.
        Instance_lst.Activate()
        Instance_lst.Show()

    End Sub

#End Region

#Region "ファイルコンペア処理"
    Private Sub btn_cp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_cp.Click
        Instance_cp.Activate()
        Instance_cp.Show()

    End Sub

#End Region

#Region "終了処理"
    Private Sub btn_end_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_end.Click
        Close()
    End Sub

#End Region

#Region " Close"
    Private Sub Frm_main_Closing(ByVal sender As Object, _
            ByVal e As System.ComponentModel.CancelEventArgs) _
            Handles MyBase.Closing

        ' Checks the field rather than Instance_cp so that closing never creates a compare form
        ' just to read its flag.
        If Not _instance_cp_01 Is Nothing AndAlso _
            _instance_cp_01.IsDisposed = False Then
            If Frm_cp_01.ShIns.blExe_Flg Then
                e.Cancel = True
                MsgBox("コンペア処理実行中です", _
                    MsgBoxStyle.Information, "ファイルユーテリティマスタ")
            Else
                e.Cancel = False
            End If
        End If

        If Not _instance_Frm_lst Is Nothing AndAlso _
            _instance_Frm_lst.IsDisposed = False Then
            ' The field was checked just above, so this property returns the existing form instead
            ' of creating one.
            If Instance_lst.share_instance.blExe_Flg Then
                e.Cancel = True
                MsgBox("ダンプ処理実行中です", _
                    MsgBoxStyle.Information, "ファイルユーテリティマスタ")
            End If
        End If

    End Sub


#End Region


    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        System.Diagnostics.Process.Start("http://www.sample-works.example/")

    End Sub

    Private Sub Frm_main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The main form stays hidden until the opening dialog closes, because ShowDialog blocks
        ' here.
        Me.Hide()

        Dim frmop As New Opening

        Me.AddOwnedForm(frmop)

        frmop.ShowDialog(Me)

        Me.Show()

    End Sub

End Class
'END OF Frm_main
