' Lets the user pick two text files, an old one and a new one, plus a result file, then runs a
' comparison of the two. Each browse button fills its own text box from a file dialog. The run
' button reads those three paths and checks that none is empty. It then calls Key_data_chk, asks
' for confirmation and calls Sub_cp_main. Run state is shared through blCancel_Flg, err_sw and
' ShIns.strCP_FLG_ERR, so the run handler resets the flags before starting and reads them after
' each step. LenB counts bytes under Shift_JIS, so "Aあ" counts as 1 + 2 = 3.
Partial Public Class Frm_cp_01
    Inherits System.Windows.Forms.Form

    Public Shared Function LenB(ByVal stTarget As String) As Integer
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
    End Function

    Private Sub btn_cp_end_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cp_end.Click

        Close()
    End Sub

    Private Sub btn_cp_in_01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cp_in_01.Click

        Dim ofdl_mn As OpenFileDialog = New OpenFileDialog

        ofdl_mn.Filter = "テキスト ファイル (*.txt)|*.txt"
        ' Only existing files can be chosen as comparison inputs.
        ofdl_mn.CheckFileExists = True

        If ofdl_mn.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txt_cp_in_01.Text = Nothing

            txt_cp_in_01.Text = ofdl_mn.FileName

        End If
        ofdl_mn = Nothing

    End Sub

    Private Sub btn_cp_in_02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cp_in_02.Click

        Dim ofdl_mn As OpenFileDialog = New OpenFileDialog

        ofdl_mn.Filter = "テキスト ファイル (*.txt)|*.txt"
        ofdl_mn.CheckFileExists = True

        If ofdl_mn.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txt_cp_in_02.Text = Nothing

            txt_cp_in_02.Text = ofdl_mn.FileName

        End If
        ofdl_mn = Nothing


    End Sub

    Private Sub btn_cp_out_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cp_out.Click

        Dim ofdl_mn As OpenFileDialog = New OpenFileDialog
        Dim stMSG As String


        ofdl_mn.Filter = "テキスト ファイル (*.txt)|*.txt"
        ' Existing-file checking is off so a new result file name can be typed; an existing file
        ' triggers the overwrite prompt below.
        ofdl_mn.CheckFileExists = False


        If ofdl_mn.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            ' An overwrite prompt appears only when the chosen result file already exists.
            If System.IO.File.Exists(ofdl_mn.FileName) Then

                ' Any answer but Yes clears the result path and keeps nothing.
                stMSG = MsgBox("指定したファイルは既に存在しています。" & Chr(10) & _
                               "上書きしますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ファイルコンペア")

                If Not stMSG = MsgBoxResult.Yes Then

                    txt_cp_out.Text = Nothing
                    ofdl_mn = Nothing
                    Exit Sub
                End If

            End If
            txt_cp_out.Text = Nothing
            txt_cp_out.Text = ofdl_mn.FileName

        End If
        ofdl_mn = Nothing


    End Sub

    Private Sub btn_cp_run_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cp_run.Click

        Dim stMSG As String

        ' The progress bar and cancel flag are reset at each run so a previous run's state does
        ' not carry over.
        ProgressBar1.Value = 0
        blCancel_Flg = False

        'エラー
        ShIns.strCP_FLG_ERR = "0"

        ' Any empty path stops the run; only the first missing one, in the order old, new, result,
        ' is reported and its browse button gets focus.
        If txt_cp_in_01.Text = Nothing Or _
           txt_cp_in_02.Text = Nothing Or _
           txt_cp_out.Text = Nothing Then

            '０件
            If txt_cp_in_01.Text = Nothing Then
                MsgBox("比較元ファイル(OLD)を指定して下さい。", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ファイルコンペア")
                Me.ActiveControl = Me.btn_cp_in_01
            ElseIf txt_cp_in_02.Text = Nothing Then
                MsgBox("比較先ファイル(NEW)を指定して下さい。", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ファイルコンペア")
                Me.ActiveControl = Me.btn_cp_in_02
            ElseIf txt_cp_out.Text = Nothing Then
                MsgBox("格納結果ファイルを指定して下さい。", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ファイルコンペア")
                Me.ActiveControl = Me.btn_cp_out
            End If

        Else
            '処理開始
            Call Key_data_chk()

            ' err_sw is read after Key_data_chk, and the confirmation appears only when it is 0.
            If err_sw = 0 Then

                stMSG = MsgBox("下記のファイルでよろしいですか？" & ControlChars.CrLf & ControlChars.CrLf & _
                               "比較元(OLD)：" & txt_cp_in_01.Text & ControlChars.CrLf _
                               & ControlChars.CrLf & _
                               "比較先(NEW)：" & txt_cp_in_02.Text & ControlChars.CrLf _
                               & ControlChars.CrLf & _
                               "格納結果     ：" & txt_cp_out.Text _
                               , MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ファイルコンペア")

                If stMSG = MsgBoxResult.Yes Then

                    ' The end button and the other buttons are disabled, and Update repaints the
                    ' form before the comparison runs on the UI thread.
                    btn_cp_end.Enabled = False

                    Func_cp_btn_Activ(False)

                    Me.Update()
                    'コンペア
                    Call Sub_cp_main()

                    ' On cancellation the user is told, the buttons are restored, the flag and bar
                    ' are reset and the handler exits early.
                    If blCancel_Flg = True Then
                        'キャンセル
                        MsgBox("処理を中断しました。", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "ファイルコンペア")
                        Func_cp_btn_Activ(True)

                        blCancel_Flg = False
                        ProgressBar1.Value = 0
                        Exit Sub
                    End If


                    ' Success needs both err_sw at 0 and the comparison error flag not set to "1";
                    ' otherwise no completion message appears.
                    If err_sw = 0 And _
                       ShIns.strCP_FLG_ERR <> "1" Then

                        stMSG = MsgBox("コンペアが完了しました。" & ControlChars.CrLf & "結果ファイルのあるフォルダを開きますか？" _
                                       , MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ファイルコンペア")

                        btn_cp_end.Enabled = True
                        If stMSG = MsgBoxResult.Yes Then
                            Dim fpath As String
                            ' The folder is taken from the result file name, and Process.Start on
                            ' that folder path opens it in the shell.
                            fpath = ShIns.Fuc_file_path_get(ShIns.strCP_OTFILENAME)
                            If fpath <> Nothing Then
                                Me.Update()
                                Process.Start(fpath)
                            End If

                        End If

                    End If
                    ProgressBar1.Value = 0


                End If
            End If

        End If
        ' Buttons are restored on every path except cancellation, which restores them itself
        ' before exiting.
        Func_cp_btn_Activ(True)

    End Sub

End Class
