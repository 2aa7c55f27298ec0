Public Class MainTests

    ''' <summary>Frm_main.Main shows the splash first; START closes it, then the menu shows.</summary>
    <Fact>
    Public Sub Start_shows_the_splash_then_the_menu()
        Dim steps As New List(Of String)
        Ui.Answering(AddressOf Frm_main.Main, {},
            Sub()
                Dim forms = Application.OpenForms.Cast(Of Form)().ToList()
                Dim splash = forms.OfType(Of Opening)().FirstOrDefault(Function(f) f.Visible)
                Dim menu = forms.OfType(Of Frm_main)().FirstOrDefault()
                If splash IsNot Nothing Then
                    steps.Add("splash, menu visible: " & menu.Visible)
                    splash.cmdStart.PerformClick()
                ElseIf menu IsNot Nothing AndAlso menu.Visible Then
                    steps.Add("menu: " & menu.Text)
                    menu.btn_end.PerformClick()
                End If
            End Sub)
        Assert.Equal({"splash, menu visible: False", "menu: ファイルユーティリティマスタ"}, steps)
    End Sub

End Class
