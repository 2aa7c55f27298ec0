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

    ''' <summary>
    ''' The menu keeps one live window of each kind, and refuses to close while a dump or a
    ''' compare runs; each run is then cancelled, as a run that goes on under the test's timer
    ''' after a message box of the menu can crawl under Mono.
    ''' </summary>
    <Fact>
    Public Sub Menu_keeps_one_window_of_each_kind_and_stays_open_while_a_run_goes()
        Dim menu = Ui.OpenMenu()
        Dim data = Path.GetTempFileName()
        Try
            File.WriteAllText(data, String.Join(vbCrLf, Enumerable.Range(1, 3000).Select(Function(i) i.ToString("00000"))))
            menu.btn_lst.PerformClick()
            menu.btn_lst.PerformClick()
            Dim lst = Application.OpenForms.OfType(Of Frm_lst)().Single()
            menu.btn_cp.PerformClick()
            menu.btn_cp.PerformClick()
            Dim cp = Application.OpenForms.OfType(Of Frm_cp_01)().Single()

            lst.txt_lst_in.Text = data
            lst.txt_lst_out.Text = data & ".out"
            Dim tried As Boolean
            Dim msgs = Ui.Answering(Sub() lst.btn_lst_run.PerformClick(), {DialogResult.Yes, DialogResult.OK, DialogResult.Yes},
                                    Sub() If lst.btn_lst_can.Enabled AndAlso Not tried Then tried = True : menu.Close() : lst.btn_lst_can.PerformClick())
            Assert.Equal("ダンプ処理実行中です", msgs(1))

            cp.txt_cp_in_01.Text = data
            cp.txt_cp_in_02.Text = data
            cp.txt_cp_out.Text = data & ".out"
            tried = False
            msgs = Ui.Answering(Sub() cp.btn_cp_run.PerformClick(), {DialogResult.Yes, DialogResult.OK, DialogResult.Yes},
                                Sub() If cp.btn_cp_can.Enabled AndAlso Not tried Then tried = True : menu.Close() : cp.btn_cp_can.PerformClick())
            Assert.Equal("コンペア処理実行中です", msgs(1))
            Assert.False(menu.IsDisposed)

            lst.Close()
            menu.btn_lst.PerformClick()
            Assert.NotSame(lst, Application.OpenForms.OfType(Of Frm_lst)().Single())
        Finally
            For Each f In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
                f.Close()
            Next
            File.Delete(data)
            File.Delete(data & ".out")
        End Try
    End Sub

End Class
