''' <summary>
''' A start-up form: the cmdStart button only closes it, and LinkLabel1 passes a fixed web address
''' to Process.Start so the system's default browser opens it.
''' </summary>
Public Class Opening

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.contoso-tools.example/")

    End Sub
End Class
