''' <summary>
''' Dumps a user-chosen text file into a listing file that shows each line as characters and as two
''' rows of hex, in 100-byte chunks, optionally limited to a range of line numbers. The two file
''' buttons fill the path boxes. The run handler validates the range, then reads the input twice:
''' once to count lines, and once to keep the chosen lines and their hex forms. It then writes a
''' header, one block per record and a totals line. A Share_Class instance created on load carries a
''' busy flag that stops the form closing, and LSTCancel_Flg, set by the cancel button, is polled in
''' every read and write loop through DoEvents. Sub_lst_btn_ctrl puts back the controls a run
''' disabled.
''' </summary>
Public Class Frm_lst

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後に初期化コードを追加してください。

    End Sub

    ''' <summary>
    ''' Set only by the cancel button after the user confirms. The run handler clears it at the
    ''' start of a run and after a cancel is reported, and each of its three loops checks it once
    ''' per iteration.
    ''' </summary>
    Public LSTCancel_Flg As Boolean
    ''' <summary>
    ''' Created in Load, so Closing and the run handler depend on Load having run first. Its
    ''' blExe_Flg is true only while a confirmed run is working.
    ''' </summary>
    Public share_instance As Share_Class

    ''' <summary>
    ''' The range boxes start empty, disabled and grey. They become editable only through the
    ''' checkbox handler, which keeps their enabled state and colour matched to the checkbox.
    ''' </summary>
    Private Sub Frm_lst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '出力範囲指定の全てのテキストボックスを初期化
        Me.txt_lst_op_st.Text = Nothing
        Me.txt_lst_op_ed.Text = Nothing

        Me.txt_lst_op_st.Enabled = False
        Me.txt_lst_op_ed.Enabled = False

        '中止ボタンを使用不可にする
        Me.btn_lst_can.Enabled = False

        '共通関数モジュールをインスタンス化
        share_instance = New Share_Class
        '出力範囲指定テキストボックスの背景色を設定
        txt_lst_op_st.BackColor = Color.Silver
        txt_lst_op_ed.BackColor = Color.Silver
    End Sub

    Private Sub btn_lst_end_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_lst_end.Click
        '終了ボタン押下時処理
        Me.Close()
    End Sub

    ''' <summary>
    ''' CheckFileExists is True, so the dialog accepts only an existing file. On Cancel the path box
    ''' keeps its previous text.
    ''' </summary>
    Private Sub btn_lst_in_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_lst_in.Click
        'ファイルオープンボタン押下処理
        Dim ofd As OpenFileDialog = New OpenFileDialog()

        'フィルター設定：テキスト ファイル (*.txt)|*.txt
        ofd.Filter = "テキスト ファイル (*.txt)|*.txt"
        '存在チェック
        ofd.CheckFileExists = True
        'ダイアログボックスを表示し、戻り値が [OK] の場合取得したファイル名を表示する
        If ofd.ShowDialog() = DialogResult.OK Then
            '対象ファイル項目を初期化
            Me.txt_lst_in.Text = Nothing
            '選択したファイルのパスを表示
            Me.txt_lst_in.Text = ofd.FileName
        End If

        'OpenFileDialogオブジェクトを破棄
        ofd = Nothing
    End Sub

    ''' <summary>
    ''' CheckFileExists is False, so a new output name is allowed and an existing one needs the
    ''' overwrite prompt below. A refused overwrite empties the box, and the run button then reports
    ''' that no output file is set.
    ''' </summary>
    Private Sub btn_lst_out_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_lst_out.Click
        'ファイルオープンボタン押下処理
        Dim ofd As OpenFileDialog = New OpenFileDialog()

        'フィルター設定：テキスト ファイル (*.txt)|*.txt
        ofd.Filter = "テキスト ファイル (*.txt)|*.txt"
        '存在チェック
        ofd.CheckFileExists = False
        'ダイアログを表示してOKだった時の処理
        If ofd.ShowDialog() = DialogResult.OK Then
            '既存ファイルの場合は上書きを確認
            If System.IO.File.Exists(ofd.FileName) Then
                Dim result As String
                ' Only Yes accepts the overwrite.
                result = MsgBox("指定したファイルは既に存在しています。" & vbLf & "上書きしますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ファイルダンプ")

                '「はい」以外が押された時
                If result <> MsgBoxResult.Yes Then
                    '対象ファイル項目を初期化
                    Me.txt_lst_out.Text = Nothing
                    ofd = Nothing
                    Exit Sub
                End If
            End If
            '対象ファイル項目を初期化
            Me.txt_lst_out.Text = Nothing
            '選択したファイルのパスを表示
            Me.txt_lst_out.Text = ofd.FileName
        End If
        'OpenFileDialogオブジェクトを破棄
        ofd = Nothing
    End Sub

    ''' <summary>
    ''' Drives the whole dump. Run-time errors jump to Err_Process, and a cancel jumps to
    ''' Cancel_Process. Both labels are also reached by falling through, which is why each one tests
    ''' its own condition before acting.
    ''' </summary>
    Private Sub btn_lst_run_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_lst_run.Click
        '実行ボタン押下処理
        On Error GoTo Err_Process
        Dim i As Integer
        Dim lenmax As Integer

        'カウンター
        Dim ctr As Integer
        Dim ctr2 As Integer
        Dim ctr3 As Integer
        Dim ctr4 As Integer
        Dim ctr_prog As Integer         '進捗カウンター
        Dim record_no() As Integer      'レコード番号
        Dim Total_rec As Long           '総レコード数
        Dim Start_no As Integer         '開始レコード
        Dim End_no As Integer           '終了レコード
        Dim Antwort As String           '応答保存用
        Dim str_result As String
        Dim str_File As String          '項目名
        Dim str_Byte As String          '項目名
        Dim str_Byte2 As String
        Dim str_Total_rec As String     '項目名
        Dim str_Old As String
        Dim str_New As String
        Dim str_Mode_Old As String
        Dim str_Mode_New As String
        Dim str_Match As String         '項目名
        Dim str_UnMatch As String       '項目名
        Dim File_in_name As String      '入力ファイル名
        Dim File_out_name As String     'ファイル出力時のファイル名
        Dim Output_File_Data() As String
        Dim hexdata() As String         '１６進数に展開された入力データ
        Dim sepdata() As String         '展開された１６進数を半角スペース区切りにしたデータ
        Dim record() As String          'レコード配列
        Dim str_Title As String
        Dim str_Under_title As String
        Dim str_line As String
        Dim str_record As String        '桁目盛り
        Dim strRecord As String         'レコード数設定用の文字列
        Dim strCharacter As String      '罫線
        Dim strSpace As String          '半角スペース
        Dim strSpace_02 As String       '半角スペース
        Dim strSpace_04 As String       '半角スペース
        Dim strSpace_09 As String       '半角スペース
        Dim strSpace_10 As String       '半角スペース
        Dim strSpace_13 As String       '半角スペース
        ' lenmax is not set here and starts at 0 as an Integer default. It later grows to the byte
        ' length of the longest line in the whole file, not just the selected range.
        ctr = 0                       '項目のループ用カウンタ
        ctr2 = 0
        ctr3 = 0
        Total_rec = 0                     '総レコード数カウンター
        ctr_prog = 0
        LSTCancel_Flg = False               '途中終了フラグ初期化処理

        '作業用変数の初期化
        Antwort = Nothing
        str_File = "(FILE)"                 '項目名
        str_Byte = "(BYTE)"
        str_Byte2 = "byte"
        str_Total_rec = "TOTAL-RECORD = "   '項目名
        str_Old = "    OLD "                'データ項目名
        str_New = "    NEW "                '項目名
        str_Mode_Old = "(OLD)"              '項目名
        str_Mode_New = "(NEW)"
        str_Match = "MATCH = "                    '項目名
        str_UnMatch = "UNMATCH = "                '項目名
        str_Title = ""
        str_Under_title = " "
        ' The ruler and digit rows are each exactly 100 columns wide, matching the 100 bytes
        ' printed per chunk line. Both are indented by strSpace_10 so they line up with the data
        ' after the 4-digit offset.
        str_record = "         10        20        30        40        50        60        70        80        90        100"
        strCharacter = "1234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890"
        strSpace = "  "
        strSpace_02 = "    "
        strSpace_04 = "     "
        strSpace_09 = "        "
        strSpace_10 = "         "
        strSpace_13 = "             "
        strRecord = "RECORD = "

        ' Resets a red path colour left by an earlier "input file missing" error.
        Me.txt_lst_in.ForeColor = Color.Black

        '入力チェック
        If txt_lst_in.Text = Nothing Or txt_lst_out.Text = Nothing Then
            If txt_lst_in.Text = Nothing Then
                MsgBox("ファイルダンプを取得するファイルを指定して下さい。", MsgBoxStyle.Critical, "ファイルダンプ")
                Me.ActiveControl = Me.btn_lst_in
            ElseIf txt_lst_out.Text = Nothing Then
                MsgBox("格納結果ファイルを指定して下さい。", MsgBoxStyle.Critical, "ファイルダンプ")
                Me.ActiveControl = Me.btn_lst_out
            End If
        Else
            '範囲指定のチェック(開始)
            If chk_lst_option.Checked = True Then
                ' The start value must be numeric and strictly between 0 and 100000. For example,
                ' "0" and "100000" are both rejected, while "1" and "99999" pass. An empty start
                ' box is reported separately and marked with a red background.
                If IsNumeric(Me.txt_lst_op_st.Text) = True Then
                    If Val(Me.txt_lst_op_st.Text) > 0 And Val(Me.txt_lst_op_st.Text) < 100000 Then
                        Me.txt_lst_op_st.ForeColor = Color.Black
                        Me.txt_lst_op_st.BackColor = Color.White
                    Else
                        MsgBox("指定した値に誤りがあります。", MsgBoxStyle.Critical, "ファイルダンプ")
                        Me.txt_lst_op_st.ForeColor = Color.Red
                        Me.txt_lst_op_st.BackColor = Color.White
                        txt_lst_op_st.Focus()
                        Exit Sub
                    End If
                ElseIf Me.txt_lst_op_st.Text = Nothing Then
                    MsgBox("出力範囲を指定して下さい。", MsgBoxStyle.Critical)
                    Me.txt_lst_op_st.ForeColor = Color.Black
                    Me.txt_lst_op_st.BackColor = Color.Red
                    Me.txt_lst_op_st.Focus()
                    Exit Sub
                Else
                    MsgBox("指定した値に誤りがあります。", MsgBoxStyle.Critical, "ファイルダンプ")
                    Me.txt_lst_op_st.ForeColor = Color.Red
                    Me.txt_lst_op_st.BackColor = Color.White
                    txt_lst_op_st.Focus()
                    Exit Sub
                End If
            Else
                Me.txt_lst_op_st.BackColor = Color.Silver
                Me.txt_lst_op_ed.BackColor = Color.Silver
            End If
            '範囲指定のチェック(終了)
            If chk_lst_option.Checked = True Then
                ' The end value may be left empty, meaning up to the last line. If it is given, it
                ' must pass the same 1 to 99999 range test as the start.
                If Me.txt_lst_op_ed.Text = Nothing Then
                    Me.txt_lst_op_ed.ForeColor = Color.Black
                    Me.txt_lst_op_ed.BackColor = Color.White
                ElseIf IsNumeric(Me.txt_lst_op_ed.Text) = True Then
                    If Val(Me.txt_lst_op_ed.Text) > 0 And Val(Me.txt_lst_op_ed.Text) < 100000 Then
                        Me.txt_lst_op_ed.ForeColor = Color.Black
                        Me.txt_lst_op_ed.BackColor = Color.White
                    Else
                        MsgBox("指定した値に誤りがあります。", MsgBoxStyle.Critical, "ファイルダンプ")
                        Me.txt_lst_op_ed.ForeColor = Color.Red
                        Me.txt_lst_op_ed.BackColor = Color.White
                        txt_lst_op_ed.Focus()
                        Exit Sub
                    End If
                Else
                    MsgBox("指定した値に誤りがあります。", MsgBoxStyle.Critical, "ファイルダンプ")
                    Me.txt_lst_op_ed.ForeColor = Color.Red
                    Me.txt_lst_op_ed.BackColor = Color.White
                    Me.txt_lst_op_ed.Focus()
                    Exit Sub
                End If
            Else
                Me.txt_lst_op_st.BackColor = Color.Silver
                Me.txt_lst_op_ed.BackColor = Color.Silver
            End If
            '出力範囲の指定がされている場合大小関係をチェック
            If chk_lst_option.Checked = True Then
                If Me.txt_lst_op_ed.Text <> Nothing Then
                    ' End must be at least start, so start 5 with end 5 dumps one line, and start
                    ' 5 with end 4 is refused.
                    If Val(Me.txt_lst_op_ed.Text) >= Val(Me.txt_lst_op_st.Text) Then
                        Me.txt_lst_op_ed.ForeColor = Color.Black
                        Me.txt_lst_op_ed.BackColor = Color.White
                    Else
                        MsgBox("出力範囲の値に誤りがあります。", MsgBoxStyle.Critical, "ファイルダンプ")
                        Me.txt_lst_op_ed.ForeColor = Color.Red
                        Me.txt_lst_op_ed.BackColor = Color.White
                        txt_lst_op_ed.Focus()
                        Exit Sub
                    End If
                End If
            End If
            '処理実行確認メッセージの表示
            Antwort = MsgBox("下記のファイルでよろしいですか？" & vbCrLf & vbCrLf & _
                            "ダンプ取得元：" & txt_lst_in.Text & vbCrLf & vbCrLf & _
                            "格納結果　　：" & txt_lst_out.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ファイルダンプ")

            '使用ボタン等の使用不可設定
            btn_lst_in.Enabled = False
            txt_lst_in.Enabled = False
            btn_lst_out.Enabled = False
            txt_lst_out.Enabled = False
            chk_lst_option.Enabled = False
            txt_lst_op_st.Enabled = False
            txt_lst_op_ed.Enabled = False
            btn_lst_run.Enabled = False
            btn_lst_end.Enabled = False
            btn_lst_can.Enabled = True

            '確認メッセージで「はい」が押された時に行う処理
            If Antwort = MsgBoxResult.Yes Then
                '使用不可ボタン設定
                btn_lst_end.Enabled = False
                '実行中フラグ
                Me.share_instance.blExe_Flg = True
                ' Repaints at once so the disabled controls show before the long reads start.
                Me.Update()

                Dim str_Total_rec_val As String

                '入力値格納処理
                File_in_name = txt_lst_in.Text
                '入力ファイルの存在チェック
                If System.IO.File.Exists(File_in_name) = False Then
                    MsgBox("ファイルダンプを取得するファイルが存在しません。", MsgBoxStyle.Critical, "ファイルダンプ")
                    txt_lst_in.ForeColor = Color.Red
                    txt_lst_in.BackColor = Color.White
                    Sub_lst_btn_ctrl()
                    Me.share_instance.blExe_Flg = False
                    btn_lst_in.Focus()
                    Exit Sub
                End If
                '読み込みファイルのバイトレングス取得
                If FileLen(File_in_name) <= 0 Then
                    MsgBox("入力ファイルが０件です。", MsgBoxStyle.Critical, "ファイルダンプ")
                    Sub_lst_btn_ctrl()
                    Me.share_instance.blExe_Flg = False
                    btn_lst_in.Focus()

                    Exit Sub
                End If

                Dim sr As System.IO.StreamReader
                Dim buffer As String
                Dim buffer02 As String

                '入力レコード数を取得
                sr = New System.IO.StreamReader(File_in_name, System.Text.Encoding.Default)
                buffer02 = String.Empty
                Do While sr.Peek() >= 0
                    ' DoEvents lets the cancel button's click run in the middle of the loop, which
                    ' is the only way LSTCancel_Flg can change during a run.
                    System.Windows.Forms.Application.DoEvents()
                    If LSTCancel_Flg = True Then    '中止ボタン押下時の処理
                        Exit Do
                    End If
                    Total_rec = Total_rec + 1
                    buffer = sr.ReadLine()
                Loop

                sr.Close()
                ' A cancel while reading skips the output, so an existing result file stays as it was.
                If LSTCancel_Flg = True Then GoTo Cancel_Process

                '出力範囲指定(開始件数)が入力レコード数を超えていないかチェック
                If Val(txt_lst_op_st.Text) > Total_rec Then
                    MsgBox("出力範囲指定(開始件数)が不正です。", MsgBoxStyle.Critical, "ファイルダンプ")
                    Sub_lst_btn_ctrl()
                    Me.share_instance.blExe_Flg = False
                    txt_lst_op_st.ForeColor = Color.Red
                    txt_lst_op_st.BackColor = Color.White
                    txt_lst_op_st.Focus()
                    Exit Sub
                Else
                    Start_no = CInt(Val(txt_lst_op_st.Text))
                End If
                '出力範囲指定(終了件数)が設定されていない場合、ファイルの全件数を設定
                If txt_lst_op_ed.Text = "" Or Val(txt_lst_op_ed.Text) >= Total_rec Then
                    End_no = Total_rec
                Else
                    End_no = CInt(Val(txt_lst_op_ed.Text))
                End If
                '出力範囲指定が設定されている場合のレコード件数算出
                If chk_lst_option.Checked = True Then
                    i = End_no - Start_no + 1
                Else
                    i = Total_rec
                End If
                'プログレスバーの初期化
                ProgressBar1.Minimum = 0
                ' Each dumped record adds 2 when it is read and 3 when it is written, so the bar
                ' ends exactly at i * 5. For example, i = 4 gives a maximum of 20.
                ProgressBar1.Maximum = i * 5
                ProgressBar1.Value = 0
                ctr_prog = 0
                ' ReDim(i) gives indices 0 to i. Only 0 to i - 1 are filled, indexed by ctr.
                ReDim Output_File_Data(i)
                ReDim hexdata(i)
                ReDim record_no(i)

                '入力ファイルオープン
                sr = New System.IO.StreamReader(File_in_name, System.Text.Encoding.Default)
                Do While sr.Peek() >= 0
                    System.Windows.Forms.Application.DoEvents()
                    If LSTCancel_Flg = True Then    '中止ボタン押下時の処理
                        Exit Do
                    End If
                    'データ読み込み
                    buffer = sr.ReadLine()
                    ' Any empty line aborts the whole run, even one outside the chosen range. The
                    ' output file has not been opened yet, so an existing result file is left
                    ' untouched.
                    If buffer = "" Then
                        sr.Close()
                        MsgBox("入力レコード内容にゼロバイトのレコードがあります。", MsgBoxStyle.Critical, "ファイルダンプ")
                        Sub_lst_btn_ctrl()
                        ProgressBar1.Value = 0
                        Me.share_instance.blExe_Flg = False
                        btn_lst_in.Focus()
                        Exit Sub
                    End If
                    ' ctr2 is the 1-based line number across the whole file. ctr counts only the
                    ' kept lines, and record_no maps each kept slot back to its line number for
                    ' the record heading.
                    ctr2 = ctr2 + 1
                    '16進数への変換処理
                    If chk_lst_option.Checked = True Then
                        If ctr2 >= Start_no And ctr2 <= End_no Then
                            Output_File_Data(ctr) = buffer
                            hexdata(ctr) = share_instance.Fuc_hexdata(buffer)
                            record_no(ctr) = ctr2
                            ctr = ctr + 1
                            ctr_prog = ctr_prog + 2
                            ProgressBar1.Value = ctr_prog
                        End If
                    Else
                        Output_File_Data(ctr) = buffer
                        hexdata(ctr) = share_instance.Fuc_hexdata(buffer)
                        record_no(ctr) = ctr2
                        ctr = ctr + 1
                        ctr_prog = ctr_prog + 2
                        ProgressBar1.Value = ctr_prog
                    End If
                    ' Runs for every line, in or out of range, so the (BYTE) header shows the
                    ' longest line in the whole file.
                    If Share_Class.LenB(buffer) > lenmax Then
                        lenmax = Share_Class.LenB(buffer)
                    End If
                Loop

                sr.Close()
                If LSTCancel_Flg = True Then GoTo Cancel_Process
                '出力ファイルオープン
                File_out_name = txt_lst_out.Text
                Dim sw As System.IO.StreamWriter
                ' The False argument opens the file for overwriting rather than appending. This
                ' was already confirmed when the output path was chosen.
                sw = New System.IO.StreamWriter(File_out_name, False, System.Text.Encoding.Default)

                '出力処理
                sw.WriteLine(str_Title)
                sw.WriteLine(str_Under_title & str_File & File_in_name)
                sw.WriteLine(str_Under_title & str_Byte & CStr(lenmax) & str_Byte2)
                sw.WriteLine(str_Title)
                sw.WriteLine(strSpace_10 & str_record)
                sw.WriteLine(strSpace_10 & strCharacter)
                sw.WriteLine(str_Title)
                '１レコード毎の処理
                Do While ctr3 <= i - 1
                    System.Windows.Forms.Application.DoEvents()
                    If LSTCancel_Flg = True Then    '中止ボタン押下時の処理
                        Exit Do
                    End If
                    '3レコード毎にタイトル部出力
                    If ctr3 Mod 3 = 0 And ctr3 > 0 Then
                        sw.WriteLine(strSpace_10 & str_record)
                        sw.WriteLine(strSpace_10 & strCharacter)
                        sw.WriteLine(str_Title)
                    End If
                    'レコードの分割数を設定
                    ctr4 = CInt(Math.Ceiling(Share_Class.LenB(hexdata(ctr3)) / 200))
                    ReDim sepdata(ctr4)
                    ReDim record(ctr4)
                    'レコード見出し行
                    sw.WriteLine(strSpace & strRecord & CStr(record_no(ctr3)))

                    '１６進数部及び文字データ部の出力
                    For ctr2 = 0 To ctr4 - 1
                        '１バイトデータを半角スペース区切りにする
                        record(ctr2) = Share_Class.MidB(Output_File_Data(ctr3), ctr2 * 100 + 1, 100)
                        sepdata(ctr2) = Mid(hexdata(ctr3), ctr2 * 200 + 1, 200)
                        ' Prints the 1-based byte offset of the chunk, so chunks 0, 1 and 2 are
                        ' labelled 0001, 0101 and 0201.
                        str_line = strSpace_02 & Format(ctr2 * 100 + 1, "0000")
                        sw.WriteLine(str_line & str_Under_title & record(ctr2))
                        ' Fuc_separate is called with selector 1 and then 2 on the same hex slice,
                        ' giving the two hex rows under the character row. A blank line follows
                        ' each chunk.
                        sw.WriteLine(strSpace_10 & share_instance.Fuc_separate(sepdata(ctr2), 1))
                        sw.WriteLine(strSpace_10 & share_instance.Fuc_separate(sepdata(ctr2), 2))
                        sw.WriteLine(str_Title)
                    Next
                    ' ctr2 is reused as the chunk index here, because its role as a line counter
                    ' ended with the read loop.
                    ctr3 = ctr3 + 1
                    ctr_prog = ctr_prog + 3
                    ProgressBar1.Value = ctr_prog
                Loop
                '全行処理終了時の後処理
                str_line = (strSpace & share_instance.Fuc_file_name_get(File_in_name))
                str_Total_rec_val = Format(Total_rec, "00000")
                str_line = str_line & strSpace & str_Total_rec & str_Total_rec_val
                sw.WriteLine(str_Title)
                sw.WriteLine(str_line)
                sw.Close()
            End If
        End If
' Reached by the GoTo after a cancel during reading, or by falling through after writing or after
' a No answer. The block runs only when the flag is set.
Cancel_Process:
        '中止時の処理
        If LSTCancel_Flg = True Then    '中止ボタン押下時の処理
            MsgBox("処理を中断しました。", MsgBoxStyle.Information, "ファイルダンプ")
            Sub_lst_btn_ctrl()
            LSTCancel_Flg = False               '途中終了フラグ初期化処理

            ProgressBar1.Value = 0

            Me.share_instance.blExe_Flg = False
            Exit Sub
        End If
        ' Normal completion and the No answer both clear the busy flag here, before the error
        ' check that follows.
        Me.share_instance.blExe_Flg = False

Err_Process:
        'エラー時の処理
        If Err.Number <> 0 Then
            'エラーメッセージの表示とフラグの設定
            MsgBox("エラー番号" & CStr(Err.Number) & ":" & Err.Description, MsgBoxStyle.Critical, "ファイルダンプ")
            str_result = "1"
            ProgressBar1.Value = 0

            Sub_lst_btn_ctrl()
            Me.share_instance.blExe_Flg = False
            Exit Sub
        End If
        '処理完了時のメッセージ表示
        If Antwort = MsgBoxResult.Yes Then
            Antwort = Nothing
            Dim file_folder As String   '（取得したいファイル名が含まれる）フォルダーへのパス
            Antwort = MsgBox("ファイルダンプが完了しました。" & vbCrLf & _
                        "結果ファイルのあるフォルダを開きますか？", _
                        MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ファイルダンプ")

            If Antwort = MsgBoxResult.Yes Then
                ' Fuc_file_path_get takes the folder from the output path. A non-empty result is
                ' passed to Process.Start, which opens it in the shell.
                file_folder = share_instance.Fuc_file_path_get(File_out_name)
                If file_folder <> Nothing Then
                    System.Diagnostics.Process.Start(file_folder)
                End If
            End If
        End If

        ProgressBar1.Value = 0
        Sub_lst_btn_ctrl()


    End Sub

    Private Sub chk_lst_option_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_lst_option.CheckedChanged
        ' Unchecking clears both boxes, so a later run sees Val = 0 for the start and an empty
        ' end, and dumps every line.
        If chk_lst_option.Checked = True Then
            txt_lst_op_st.Enabled = True
            txt_lst_op_ed.Enabled = True
            txt_lst_op_st.BackColor = Color.White
            txt_lst_op_ed.BackColor = Color.White
            txt_lst_op_st.Focus()
        Else
            txt_lst_op_st.BackColor = Color.Silver
            txt_lst_op_ed.BackColor = Color.Silver
            txt_lst_op_st.Text = Nothing
            txt_lst_op_ed.Text = Nothing
            txt_lst_op_st.Enabled = False
            txt_lst_op_ed.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Called after refused, cancelled, failed and finished runs. The range boxes are re-enabled
    ''' only when the checkbox is on, matching the state the checkbox handler would set.
    ''' </summary>
    Public Sub Sub_lst_btn_ctrl()
        '処理終了時のボタン設定
        btn_lst_in.Enabled = True
        txt_lst_in.Enabled = True
        btn_lst_out.Enabled = True
        txt_lst_out.Enabled = True
        chk_lst_option.Enabled = True
        If chk_lst_option.Checked = True Then
            txt_lst_op_st.Enabled = True
            txt_lst_op_ed.Enabled = True
        End If
        btn_lst_run.Enabled = True
        btn_lst_end.Enabled = True
        btn_lst_can.Enabled = False
    End Sub

    ''' <summary>
    ''' Activates the window whose title is the given text, returning focus to the calling screen.
    ''' </summary>
    Private Sub Frm_lst_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        '共通クラスの終了
        share_instance = Nothing
        'メイン画面へのフォーカス設定
        AppActivate("ファイルユーティリティマスタ")
    End Sub

    ''' <summary>
    ''' Only raises the flag. The running loop notices it at its next iteration, after its own
    ''' DoEvents call.
    ''' </summary>
    Private Sub btn_lst_can_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_lst_can.Click
        '中止ボタン押下処理
        If MsgBox("処理を中止しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ファイルダンプ") = MsgBoxResult.Yes Then    '「はい」ボタンが押された場合
            LSTCancel_Flg = True        '途中終了フラグ処理実行
        End If
    End Sub

    Private Sub Frm_lst_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'プログラム実行中は閉じない
        If share_instance.blExe_Flg = True Then
            e.Cancel = True
        Else
            e.Cancel = False
        End If
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' URLをデフォルトブラウザで開く
        System.Diagnostics.Process.Start("http://www.sample-works.example/")
    End Sub

End Class
