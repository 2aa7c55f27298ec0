' Compares two text files record by record. Sub_cp_main reads the OLD and NEW paths and up to ten
' key start/length pairs from the text boxes into the shared ShIns object, counts each file's
' lines, then loads every line twice: raw, and as returned by ShIns.Fuc_hexdata. These go into
' arrays sized from those counts. After the length and key checks it calls Sub_cp_compare, which
' pairs lines by position when the first key start is zero, or else hands over to
' Sub_cp_key_compare for a merge on extracted key fields. Unmatched lines land in parallel result
' arrays sharing one slot index, with a space/asterisk mark from FucCP_byte_compare. Long loops
' call DoEvents and poll blCancel_Flg, and the progress bar covers 0–40 while reading and 40–70
' while comparing.
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports System.Text

Partial Public Class Frm_cp_01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the ShIns instance that every routine below reads and writes, and puts the text box,
    ''' error switch, cancel button and progress bar into their idle state.
    ''' </summary>
    Private Sub Frm_cp_01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '共通クラスのインスタンス生成
        ShIns = New Share_Class

        '初期設定
        TextBox1.Enabled = False
        TextBox1.Text = Nothing
        err_sw = 0
        btn_cp_can.Enabled = False
        TextBox1.BackColor = Color.Silver
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 100
        ProgressBar1.Value = 0
        intPB_Value = 0

    End Sub

    ''' <summary>
    ''' Drops the shared ShIns reference when the form closes and brings the window with the given
    ''' title to the front.
    ''' </summary>
    Private Sub Frm_cp_01_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        'メニュー画面のアクティベートはここで
        ShIns = Nothing
        AppActivate("ファイルユーティリティマスタ")
    End Sub

    ''' <summary>
    ''' チェック条件チェック処理
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Ticking the box makes TextBox1 editable and focused; unticking greys it out and clears
        ' its text, so a stale value never stays behind a disabled box.
        If CheckBox1.Checked = True Then
            TextBox1.Enabled = True
            TextBox1.BackColor = Color.White
            TextBox1.ForeColor = Color.Black
            TextBox1.Focus()
        Else
            TextBox1.BackColor = Color.Silver
            TextBox1.Enabled = False
            TextBox1.Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' コンペア_m処理
    ''' </summary>
    Public Sub Sub_cp_main()

        ' WKREC1/WKREC2 are the next free index in each file's arrays during the load pass, and
        ' WKCNT holds the current progress percentage.
        Dim WKREC1 As Integer = 0
        Dim WKREC2 As Integer = 0
        Dim WKCNT As Double
        Dim Fs1 As StreamReader
        Dim Fs2 As StreamReader

        '入力レコード件数リセット
        ShIns.lngCP_REC1 = 0
        ' The line counts must start at zero because the counting passes below add to them and
        ' later size every array.
        ShIns.lngCP_REC2 = 0

        '導入パラメータ項目代入
        ShIns.strCP_INFILENAME1 = txt_cp_in_01.Text
        ' The output path is only stored here; this routine does not open or check it.
        ShIns.strCP_INFILENAME2 = txt_cp_in_02.Text
        ShIns.strCP_OTFILENAME = txt_cp_out.Text


        ' A blank start box becomes 0, and a start of 0 in the first box later selects whole-line
        ' comparison. Non-empty text must convert with CInt, otherwise the exception leaves this
        ' routine before any file is opened.
        If txt_cp_in_st01.Text = vbNullString Then
            ShIns.intCP_st01 = 0
        Else
            ShIns.intCP_st01 = CInt(txt_cp_in_st01.Text)
        End If
        If txt_cp_in_st02.Text = vbNullString Then
            ShIns.intCP_st02 = 0
        Else
            ShIns.intCP_st02 = CInt(txt_cp_in_st02.Text)
        End If
        If txt_cp_in_st03.Text = vbNullString Then
            ShIns.intCP_st03 = 0
        Else
            ShIns.intCP_st03 = CInt(txt_cp_in_st03.Text)
        End If
        If txt_cp_in_st04.Text = vbNullString Then
            ShIns.intCP_st04 = 0
        Else
            ShIns.intCP_st04 = CInt(txt_cp_in_st04.Text)
        End If
        If txt_cp_in_st05.Text = vbNullString Then
            ShIns.intCP_st05 = 0
        Else
            ShIns.intCP_st05 = CInt(txt_cp_in_st05.Text)
        End If
        If txt_cp_in_st06.Text = vbNullString Then
            ShIns.intCP_st06 = 0
        Else
            ShIns.intCP_st06 = CInt(txt_cp_in_st06.Text)
        End If
        If txt_cp_in_st07.Text = vbNullString Then
            ShIns.intCP_st07 = 0
        Else
            ShIns.intCP_st07 = CInt(txt_cp_in_st07.Text)
        End If
        If txt_cp_in_st08.Text = vbNullString Then
            ShIns.intCP_st08 = 0
        Else
            ShIns.intCP_st08 = CInt(txt_cp_in_st08.Text)
        End If
        If txt_cp_in_st09.Text = vbNullString Then
            ShIns.intCP_st09 = 0
        Else
            ShIns.intCP_st09 = CInt(txt_cp_in_st09.Text)
        End If
        If txt_cp_in_st10.Text = vbNullString Then
            ShIns.intCP_st10 = 0
        Else
            ShIns.intCP_st10 = CInt(txt_cp_in_st10.Text)
        End If

        ' Lengths default to 0 like the starts; a key slot with start above zero and length 0 adds
        ' an empty piece to the key.
        If txt_cp_in_len01.Text = vbNullString Then
            ShIns.intCP_len01 = 0
        Else
            ShIns.intCP_len01 = CInt(txt_cp_in_len01.Text)
        End If
        If txt_cp_in_len02.Text = vbNullString Then
            ShIns.intCP_len02 = 0
        Else
            ShIns.intCP_len02 = CInt(txt_cp_in_len02.Text)
        End If
        If txt_cp_in_len03.Text = vbNullString Then
            ShIns.intCP_len03 = 0
        Else
            ShIns.intCP_len03 = CInt(txt_cp_in_len03.Text)
        End If
        If txt_cp_in_len04.Text = vbNullString Then
            ShIns.intCP_len04 = 0
        Else
            ShIns.intCP_len04 = CInt(txt_cp_in_len04.Text)
        End If
        If txt_cp_in_len05.Text = vbNullString Then
            ShIns.intCP_len05 = 0
        Else
            ShIns.intCP_len05 = CInt(txt_cp_in_len05.Text)
        End If
        If txt_cp_in_len06.Text = vbNullString Then
            ShIns.intCP_len06 = 0
        Else
            ShIns.intCP_len06 = CInt(txt_cp_in_len06.Text)
        End If
        If txt_cp_in_len07.Text = vbNullString Then
            ShIns.intCP_len07 = 0
        Else
            ShIns.intCP_len07 = CInt(txt_cp_in_len07.Text)
        End If
        If txt_cp_in_len08.Text = vbNullString Then
            ShIns.intCP_len08 = 0
        Else
            ShIns.intCP_len08 = CInt(txt_cp_in_len08.Text)
        End If
        If txt_cp_in_len09.Text = vbNullString Then
            ShIns.intCP_len09 = 0
        Else
            ShIns.intCP_len09 = CInt(txt_cp_in_len09.Text)
        End If
        If txt_cp_in_len10.Text = vbNullString Then
            ShIns.intCP_len10 = 0
        Else
            ShIns.intCP_len10 = CInt(txt_cp_in_len10.Text)
        End If


        'ファイルの存在チェック
        If Not File.Exists(ShIns.strCP_INFILENAME1) Then
            MsgBox("比較元ファイル(OLD)が存在しません。", MsgBoxStyle.Critical, "ファイルコンペア")
            err_sw = 1
            Me.ActiveControl = btn_cp_in_01
            txt_cp_in_01.ForeColor = Color.Red
            Exit Sub
        End If

        'ファイルの存在チェック
        If Not File.Exists(ShIns.strCP_INFILENAME2) Then
            MsgBox("比較先ファイル(NEW)が存在しません。", MsgBoxStyle.Critical, "ファイルコンペア")
            err_sw = 1
            Me.ActiveControl = btn_cp_in_02
            txt_cp_in_02.ForeColor = Color.Red
            Exit Sub
        End If

        ' A zero-byte file is rejected here, which also guarantees each file yields at least one
        ' line, so the total used as a progress divisor below is never zero.
        If FileLen(ShIns.strCP_INFILENAME1) <= 0 Then
            ShIns.strCP_FLG_ERR = "1"
            MsgBox("比較元ファイル(OLD)が０件です。", MsgBoxStyle.Critical, "ファイルコンペア")
            err_sw = 1
            Exit Sub
        End If

        If FileLen(ShIns.strCP_INFILENAME2) <= 0 Then
            ShIns.strCP_FLG_ERR = "1"
            MsgBox("比較先ファイル(NEW)が０件です。", MsgBoxStyle.Critical, "ファイルコンペア")
            err_sw = 1
            Exit Sub
        End If


        'ファイルの存在チェック
        If Not File.Exists(ShIns.strCP_INFILENAME1) Then
            MsgBox("比較元ファイル(OLD)が存在しません。", MsgBoxStyle.Critical, "ファイルコンペア")
            err_sw = 1
            Me.ActiveControl = btn_cp_in_01
            txt_cp_in_01.ForeColor = Color.Red
            Exit Sub
        End If
        ' First pass only counts lines, reading with the system default encoding, so the arrays
        ' can be allocated at exact size before the second pass.
        Fs1 = New StreamReader(ShIns.strCP_INFILENAME1, System.Text.Encoding.Default)

        ' Peek returns -1 only at end of stream, so a last line without a trailing newline is
        ' still counted.
        Do While Fs1.Peek() >= 0
            ' DoEvents lets pending UI messages run between lines, which is the only way
            ' blCancel_Flg can change while this loop is busy.
            Application.DoEvents()
            '現在処理を中止する場合
            If blCancel_Flg = True Then
                Fs1.Close()
                Exit Sub
            End If
            Fs1.ReadLine()
            ShIns.lngCP_REC1 = ShIns.lngCP_REC1 + 1
        Loop

        Fs1.Close()

        'ファイルの存在チェック
        If Not File.Exists(ShIns.strCP_INFILENAME2) Then
            MsgBox("比較先ファイル(NEW)が存在しません。", MsgBoxStyle.Critical, "ファイルコンペア")
            err_sw = 1
            Me.ActiveControl = btn_cp_in_02
            txt_cp_in_02.ForeColor = Color.Red
            Exit Sub
        End If
        ' Same counting pass for the NEW file, using the same encoding so both files' line
        ' splitting agrees.
        Fs2 = New StreamReader(ShIns.strCP_INFILENAME2, System.Text.Encoding.Default)
        Do While Fs2.Peek() >= 0
            Application.DoEvents()
            '現在処理を中止する場合
            If blCancel_Flg = True Then
                Fs2.Close()
                Exit Sub
            End If
            Fs2.ReadLine()
            ShIns.lngCP_REC2 = ShIns.lngCP_REC2 + 1
        Loop

        Fs2.Close()


        '入力件数（file1 + file2）
        Dim WKALL As Long = ShIns.lngCP_REC1 + ShIns.lngCP_REC2

        ' WKALL is the combined line count; e.g. 50 OLD lines and 150 NEW lines give 200, the
        ' denominator for the 0–40 reading part of the bar.
        WKCNT = 0

        '--file1読み込み
        ReDim ShIns.strCP_REC1((ShIns.lngCP_REC1) - 1)
        ' The upper bound is count minus one, so each array holds exactly one element per counted
        ' line, with index k for line k+1.
        ReDim ShIns.strCP_TREC1((ShIns.lngCP_REC1) - 1)

        'ファイルの存在チェック
        If Not File.Exists(ShIns.strCP_INFILENAME1) Then
            MsgBox("比較元ファイル(OLD)が存在しません。", MsgBoxStyle.Critical, "ファイルコンペア")
            err_sw = 1
            Me.ActiveControl = btn_cp_in_01
            txt_cp_in_01.ForeColor = Color.Red
            Exit Sub
        End If

        ' Second pass of the OLD file; it must see the same number of lines as the counting pass
        ' or the array index runs past its bound.
        Fs1 = New StreamReader(ShIns.strCP_INFILENAME1, System.Text.Encoding.Default)
        Do While Fs1.Peek() >= 0
            Application.DoEvents()
            '現在処理を中止する場合
            If blCancel_Flg = True Then
                Fs1.Close()
                Exit Sub
            End If
            ShIns.strCP_TREC1(WKREC1) = Fs1.ReadLine()
            ' strCP_TREC1 keeps the line as read for output, while strCP_REC1 holds the
            ' Fuc_hexdata form that all comparisons and key extraction work on.
            ShIns.strCP_REC1(WKREC1) = ShIns.Fuc_hexdata(ShIns.strCP_TREC1(WKREC1))
            WKREC1 = WKREC1 + 1
            ' With the 200-line example, after all 50 OLD lines the bar shows 50*40/200 = 10.
            WKCNT = (WKREC1 * 40) / WKALL
            ProgressBar1.Value = CInt(WKCNT)
        Loop

        Fs1.Close()


        '--file2読み込み
        ReDim ShIns.strCP_REC2((ShIns.lngCP_REC2) - 1)
        ' NEW-file arrays are sized the same way, from the second counting pass.
        ReDim ShIns.strCP_TREC2((ShIns.lngCP_REC2) - 1)


        'ファイルの存在チェック
        If Not File.Exists(ShIns.strCP_INFILENAME2) Then
            MsgBox("比較先ファイル(NEW)が存在しません。", MsgBoxStyle.Critical, "ファイルコンペア")
            err_sw = 1
            Me.ActiveControl = btn_cp_in_02
            txt_cp_in_02.ForeColor = Color.Red
            Exit Sub
        End If


        Fs2 = New StreamReader(ShIns.strCP_INFILENAME2, System.Text.Encoding.Default)
        Do While Fs2.Peek() >= 0
            Application.DoEvents()
            '現在処理を中止する場合
            If blCancel_Flg = True Then
                Fs2.Close()
                Exit Sub
            End If
            ShIns.strCP_TREC2(WKREC2) = Fs2.ReadLine()
            ShIns.strCP_REC2(WKREC2) = ShIns.Fuc_hexdata(ShIns.strCP_TREC2(WKREC2))
            WKREC2 = WKREC2 + 1
            ' Progress counts both files' loaded lines, so after all 150 NEW lines it reaches
            ' (50+150)*40/200 = 40.
            WKCNT = ((WKREC1 + WKREC2) * 40) / WKALL
            ProgressBar1.Value = CInt(WKCNT)
        Loop

        Fs2.Close()
        '４０％
        ProgressBar1.Value = 40

        'INファイルLENGTHチェック
        Sub_cp_infile_lenchk()
        ' The checks run in this order and each stops the run as soon as it sets strCP_FLG_ERR to
        ' "1", so comparison only sees inputs that passed both.
        If ShIns.strCP_FLG_ERR = "1" Then
            err_sw = 1
            Exit Sub
        End If

        'INファイルキー項目のチェック
        Sub_cp_infile_keychk()
        If ShIns.strCP_FLG_ERR = "1" Then
            err_sw = 1
            Exit Sub
        End If

        'ファイルコンペア処理
        Sub_cp_compare()
        ' Output is written only when comparison finished without setting the error flag.
        If ShIns.strCP_FLG_ERR <> "1" Then
            'ファイルコンペア処理リストファイル出力処理
            Sub_cp_output()
        End If

        ' Reports any error still recorded in the Err object after the steps above and marks both
        ' error switches.
        If Err.Number <> 0 Then
            MsgBox("エラー番号" & CStr(Err.Number) & ":" & Err.Description, MsgBoxStyle.Critical, "ファイルコンペア")
            ShIns.strCP_FLG_ERR = "1"
            err_sw = 1
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' コンペア処理
    ''' </summary>
    Public Sub Sub_cp_compare()
        ' Errors jump to the label at the end, which the normal path also falls through to with
        ' Err.Number 0.
        On Error GoTo Err_Process

        ' WKREC1 and WKREC2 point at the next unread record of each file; WKREC3 is the result
        ' slot, advanced once per loop pass.
        Dim WKREC1 As Integer = 0
        Dim WKREC2 As Integer = 0
        Dim WKREC3 As Integer = 0

        '結果のカウンタＣＬＥＡＲ
        ShIns.intCP_MCH_CNT = 0
        ShIns.intCP_UNM1_CNT = 0
        ShIns.intCP_UNM2_CNT = 0

        ' The bound is REC1+REC2, giving one spare element. Each pass advances at least one file
        ' pointer, so there are never more passes than records and WKREC3 stays in range.
        ' Sub_cp_key_compare writes into these same arrays, so this allocation and the counter
        ' reset must come first.
        ReDim ShIns.strCP_CTREC1(ShIns.lngCP_REC1 + ShIns.lngCP_REC2)
        ReDim ShIns.strCP_CREC1(ShIns.lngCP_REC1 + ShIns.lngCP_REC2)

        ReDim ShIns.intCP_CNO1(ShIns.lngCP_REC1 + ShIns.lngCP_REC2)
        ReDim ShIns.strCP_CUNM1(ShIns.lngCP_REC1 + ShIns.lngCP_REC2)

        ReDim ShIns.strCP_CTREC2(ShIns.lngCP_REC1 + ShIns.lngCP_REC2)
        ReDim ShIns.strCP_CREC2(ShIns.lngCP_REC1 + ShIns.lngCP_REC2)

        ReDim ShIns.intCP_CNO2(ShIns.lngCP_REC1 + ShIns.lngCP_REC2)
        ReDim ShIns.strCP_CUNM2(ShIns.lngCP_REC1 + ShIns.lngCP_REC2)

        ' WKCNT is the total record count, used as the divisor for the 40–70 part of the bar.
        Dim WKCNT As Long = ShIns.lngCP_REC1 + ShIns.lngCP_REC2

        '全件コンペア判定
        If ShIns.intCP_st01 = 0 Then
            ' The loop ends only when both pointers are past their last record; a shorter file
            ' keeps contributing the sentinel until the longer one is used up.
            Do Until WKREC1 > (ShIns.lngCP_REC1 - 1) And WKREC2 > (ShIns.lngCP_REC2 - 1)
                Application.DoEvents()
                '現在処理を中止する場合
                If blCancel_Flg = True Then
                    Exit Sub
                End If
                Dim strWREC1 As String
                Dim strWREC2 As String
                'キー項目取得

                If WKREC1 > ShIns.lngCP_REC1 - 1 Then
                    ' "FFFF" stands in for an exhausted file, so each remaining record of the
                    ' other file compares unequal and is reported alone.
                    strWREC1 = "FFFF"
                Else
                    strWREC1 = ShIns.strCP_REC1(WKREC1)
                End If

                If WKREC2 > ShIns.lngCP_REC2 - 1 Then
                    strWREC2 = "FFFF"
                Else
                    strWREC2 = ShIns.strCP_REC2(WKREC2)
                End If

                'コンペア_m処理
                If strWREC1 = strWREC2 Then
                    ' Line i of OLD matches line i of NEW; both advance together and no result
                    ' slot is filled, so that slot stays Nothing.
                    ShIns.intCP_MCH_CNT = ShIns.intCP_MCH_CNT + 1
                    WKREC1 = WKREC1 + 1
                    WKREC2 = WKREC2 + 1
                Else
                    ' On a mismatch both present sides advance, so lines are paired purely by
                    ' position and an inserted line shifts every later pair.
                    If strWREC1 <> "FFFF" Then
                        ShIns.strCP_CTREC1(WKREC3) = ShIns.strCP_TREC1(WKREC1)
                        ShIns.strCP_CREC1(WKREC3) = ShIns.strCP_REC1(WKREC1)
                        ShIns.intCP_CNO1(WKREC3) = WKREC1 + 1
                        ' Both sides get the same mark string, built from the two compared values;
                        ' when one side is the sentinel the mark is made against "FFFF".
                        ShIns.strCP_CUNM1(WKREC3) = FucCP_byte_compare(strWREC1, strWREC2)
                        ShIns.intCP_UNM1_CNT = ShIns.intCP_UNM1_CNT + 1
                        WKREC1 = WKREC1 + 1
                    End If
                    If strWREC2 <> "FFFF" Then
                        ShIns.strCP_CTREC2(WKREC3) = ShIns.strCP_TREC2(WKREC2)
                        ShIns.strCP_CREC2(WKREC3) = ShIns.strCP_REC2(WKREC2)
                        ShIns.intCP_CNO2(WKREC3) = WKREC2 + 1
                        ShIns.strCP_CUNM2(WKREC3) = FucCP_byte_compare(strWREC1, strWREC2)
                        ShIns.intCP_UNM2_CNT = ShIns.intCP_UNM2_CNT + 1
                        WKREC2 = WKREC2 + 1
                    End If
                End If
                'プログレスバー表示
                intPB_Value = CInt(((WKREC3 * 30) / WKCNT) + 40)
                ' Progress is 40 plus this pass's share of 30, e.g. slot 100 of 200 total gives
                ' 55; values of 70 or more are left for the final assignment.
                If intPB_Value < 70 Then
                    ProgressBar1.Value = intPB_Value
                End If
                ' The slot counter moves on every pass, including matches, so result rows line up
                ' with loop passes, not with unmatched records.
                WKREC3 = WKREC3 + 1
            Loop
        Else
            'キー項目指定の場合
            Sub_cp_key_compare()
        End If

        '７０％
        ProgressBar1.Value = 70

' Reached both after normal completion and after a jump from an error; only the error case shows a
' message and sets the flag.
Err_Process:
        If Err.Number <> 0 Then
            MsgBox("エラー番号" & CStr(Err.Number) & ":" & Err.Description, MsgBoxStyle.Critical, "ファイルコンペア")
            ShIns.strCP_FLG_ERR = "1"
            Exit Sub
        End If

    End Sub

    ''' <summary>
    '''キー項目ファイルコンペア処理
    ''' </summary>
    Public Sub Sub_cp_key_compare()
        ' Runs only when a first key start was given, and relies on the counters and result arrays
        ' already set up by Sub_cp_compare.
        On Error GoTo Err_Process

        Dim WKREC1 As Integer = 0
        Dim WKREC2 As Integer = 0
        Dim WKREC3 As Integer = 0

        Dim WKCNT As Long = ShIns.lngCP_REC1 + ShIns.lngCP_REC2

        ' Merge-style walk: the lower key advances alone and equal keys advance together, which
        ' pairs records correctly only when both files are in ascending order of the concatenated
        ' key under string comparison.
        Do Until WKREC1 > (ShIns.lngCP_REC1 - 1) And WKREC2 > (ShIns.lngCP_REC2 - 1)
            Application.DoEvents()
            '現在処理を中止する場合
            If blCancel_Flg = True Then
                Exit Sub
            End If
            Dim strWREC1 As String
            Dim strWREC12 As String
            Dim strWREC2 As String
            Dim strWREC22 As String
            'キー項目の取得
            If WKREC1 > ShIns.lngCP_REC1 - 1 Then
                strWREC1 = "FFFF"
            Else
                ' Key field 1 is always taken; start and length are doubled and the start shifted
                ' to 2*st−1. For example, st01=3 and len01=4 give MidB(record, 5, 8).
                strWREC1 = Share_Class.MidB(ShIns.strCP_REC1(WKREC1), ((ShIns.intCP_st01 * 2) - 1), ShIns.intCP_len01 * 2)
                ' Fields 2 to 10 are appended only when their start is above zero, in slot order,
                ' so the key is the concatenation of the chosen slices.
                If ShIns.intCP_st02 > 0 Then
                    strWREC1 = strWREC1 & Share_Class.MidB(ShIns.strCP_REC1(WKREC1), ((ShIns.intCP_st02 * 2) - 1), ShIns.intCP_len02 * 2)
                End If
                If ShIns.intCP_st03 > 0 Then
                    strWREC1 = strWREC1 & Share_Class.MidB(ShIns.strCP_REC1(WKREC1), ((ShIns.intCP_st03 * 2) - 1), ShIns.intCP_len03 * 2)
                End If
                If ShIns.intCP_st04 > 0 Then
                    strWREC1 = strWREC1 & Share_Class.MidB(ShIns.strCP_REC1(WKREC1), ((ShIns.intCP_st04 * 2) - 1), ShIns.intCP_len04 * 2)
                End If
                If ShIns.intCP_st05 > 0 Then
                    strWREC1 = strWREC1 & Share_Class.MidB(ShIns.strCP_REC1(WKREC1), ((ShIns.intCP_st05 * 2) - 1), ShIns.intCP_len05 * 2)
                End If
                If ShIns.intCP_st06 > 0 Then
                    strWREC1 = strWREC1 & Share_Class.MidB(ShIns.strCP_REC1(WKREC1), ((ShIns.intCP_st06 * 2) - 1), ShIns.intCP_len06 * 2)
                End If
                If ShIns.intCP_st07 > 0 Then
                    strWREC1 = strWREC1 & Share_Class.MidB(ShIns.strCP_REC1(WKREC1), ((ShIns.intCP_st07 * 2) - 1), ShIns.intCP_len07 * 2)
                End If
                If ShIns.intCP_st08 > 0 Then
                    strWREC1 = strWREC1 & Share_Class.MidB(ShIns.strCP_REC1(WKREC1), ((ShIns.intCP_st08 * 2) - 1), ShIns.intCP_len08 * 2)
                End If
                If ShIns.intCP_st09 > 0 Then
                    strWREC1 = strWREC1 & Share_Class.MidB(ShIns.strCP_REC1(WKREC1), ((ShIns.intCP_st09 * 2) - 1), ShIns.intCP_len09 * 2)
                End If
                If ShIns.intCP_st10 > 0 Then
                    strWREC1 = strWREC1 & Share_Class.MidB(ShIns.strCP_REC1(WKREC1), ((ShIns.intCP_st10 * 2) - 1), ShIns.intCP_len10 * 2)
                End If
                ' The whole record is kept as well, so records with equal keys can still be
                ' checked for differences in other columns.
                strWREC12 = ShIns.strCP_REC1(WKREC1)
            End If
            If WKREC2 > ShIns.lngCP_REC2 - 1 Then
                strWREC2 = "FFFF"
            Else
                ' The NEW record's key is built with the same slots and offsets, so both keys have
                ' the same layout and compare field by field.
                strWREC2 = Share_Class.MidB(ShIns.strCP_REC2(WKREC2), ((ShIns.intCP_st01 * 2) - 1), ShIns.intCP_len01 * 2)
                If ShIns.intCP_st02 > 0 Then
                    strWREC2 = strWREC2 & Share_Class.MidB(ShIns.strCP_REC2(WKREC2), ((ShIns.intCP_st02 * 2) - 1), ShIns.intCP_len02 * 2)
                End If
                If ShIns.intCP_st03 > 0 Then
                    strWREC2 = strWREC2 & Share_Class.MidB(ShIns.strCP_REC2(WKREC2), ((ShIns.intCP_st03 * 2) - 1), ShIns.intCP_len03 * 2)
                End If
                If ShIns.intCP_st04 > 0 Then
                    strWREC2 = strWREC2 & Share_Class.MidB(ShIns.strCP_REC2(WKREC2), ((ShIns.intCP_st04 * 2) - 1), ShIns.intCP_len04 * 2)
                End If
                If ShIns.intCP_st05 > 0 Then
                    strWREC2 = strWREC2 & Share_Class.MidB(ShIns.strCP_REC2(WKREC2), ((ShIns.intCP_st05 * 2) - 1), ShIns.intCP_len05 * 2)
                End If
                If ShIns.intCP_st06 > 0 Then
                    strWREC2 = strWREC2 & Share_Class.MidB(ShIns.strCP_REC2(WKREC2), ((ShIns.intCP_st06 * 2) - 1), ShIns.intCP_len06 * 2)
                End If
                If ShIns.intCP_st07 > 0 Then
                    strWREC2 = strWREC2 & Share_Class.MidB(ShIns.strCP_REC2(WKREC2), ((ShIns.intCP_st07 * 2) - 1), ShIns.intCP_len07 * 2)
                End If
                If ShIns.intCP_st08 > 0 Then
                    strWREC2 = strWREC2 & Share_Class.MidB(ShIns.strCP_REC2(WKREC2), ((ShIns.intCP_st08 * 2) - 1), ShIns.intCP_len08 * 2)
                End If
                If ShIns.intCP_st09 > 0 Then
                    strWREC2 = strWREC2 & Share_Class.MidB(ShIns.strCP_REC2(WKREC2), ((ShIns.intCP_st09 * 2) - 1), ShIns.intCP_len09 * 2)
                End If
                If ShIns.intCP_st10 > 0 Then
                    strWREC2 = strWREC2 & Share_Class.MidB(ShIns.strCP_REC2(WKREC2), ((ShIns.intCP_st10 * 2) - 1), ShIns.intCP_len10 * 2)
                End If
                strWREC22 = ShIns.strCP_REC2(WKREC2)
            End If

            'コンペア_m処理
            If strWREC1 = strWREC2 Then
                'キー項目が一致した場合
                If strWREC12 = strWREC22 Then
                    '全項目が一致した場合
                    ShIns.intCP_MCH_CNT = ShIns.intCP_MCH_CNT + 1
                Else
                    '全項目が不一致の場合
                    ShIns.strCP_CTREC1(WKREC3) = ShIns.strCP_TREC1(WKREC1)
                    ShIns.strCP_CREC1(WKREC3) = ShIns.strCP_REC1(WKREC1)
                    ShIns.intCP_CNO1(WKREC3) = WKREC1 + 1
                    ' Same key but different content: the pair shares one result slot, and both
                    ' sides get a mark string made from the two full records.
                    ShIns.strCP_CUNM1(WKREC3) = FucCP_byte_compare(strWREC12, strWREC22)
                    ShIns.intCP_UNM1_CNT = ShIns.intCP_UNM1_CNT + 1
                    ShIns.strCP_CTREC2(WKREC3) = ShIns.strCP_TREC2(WKREC2)
                    ShIns.strCP_CREC2(WKREC3) = ShIns.strCP_REC2(WKREC2)
                    ShIns.intCP_CNO2(WKREC3) = WKREC2 + 1
                    ShIns.strCP_CUNM2(WKREC3) = FucCP_byte_compare(strWREC12, strWREC22)
                    ShIns.intCP_UNM2_CNT = ShIns.intCP_UNM2_CNT + 1
                End If
                ' Equal keys consume one record from each file whether or not the rest of the
                ' record matched.
                WKREC1 = WKREC1 + 1
                WKREC2 = WKREC2 + 1
            Else
                'キー項目が一致していない場合
                If strWREC1 < strWREC2 Then
                    'INFLE1のキーが低い時
                    ShIns.strCP_CTREC1(WKREC3) = ShIns.strCP_TREC1(WKREC1)
                    ' OLD key is lower, so this record has no partner in NEW; it is stored without
                    ' a mark string and only the OLD pointer advances.
                    ShIns.strCP_CREC1(WKREC3) = ShIns.strCP_REC1(WKREC1)
                    ShIns.intCP_CNO1(WKREC3) = WKREC1 + 1
                    ShIns.intCP_UNM1_CNT = ShIns.intCP_UNM1_CNT + 1
                    WKREC1 = WKREC1 + 1
                Else
                    'INFLE2のキーが低い時
                    ShIns.strCP_CTREC2(WKREC3) = ShIns.strCP_TREC2(WKREC2)
                    ' Otherwise NEW is lower, or OLD is the sentinel, and the NEW record is
                    ' reported alone, again without a mark.
                    ShIns.strCP_CREC2(WKREC3) = ShIns.strCP_REC2(WKREC2)
                    ShIns.intCP_CNO2(WKREC3) = WKREC2 + 1
                    ShIns.intCP_UNM2_CNT = ShIns.intCP_UNM2_CNT + 1
                    WKREC2 = WKREC2 + 1
                End If
            End If
            'プログレスバー表示
            intPB_Value = CInt(((WKREC3 * 30) / WKCNT) + 40)
            ' Same 40–70 progress scaling as the whole-line comparison, with the final 70 set by
            ' the caller.
            If intPB_Value < 70 Then
                ProgressBar1.Value = intPB_Value
            End If
            WKREC3 = WKREC3 + 1
        Loop

' Reached after normal completion as well; only a non-zero Err.Number produces the message and
' sets strCP_FLG_ERR.
Err_Process:
        If Err.Number <> 0 Then
            MsgBox("エラー番号" & CStr(Err.Number) & ":" & Err.Description, MsgBoxStyle.Critical, "ファイルコンペア")
            ShIns.strCP_FLG_ERR = "1"
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' コンペア_m結果の不一致位置マークを作成
    ''' </summary>
    Public Function FucCP_byte_compare(ByVal str_WREC1 As String, ByVal str_WREC2 As String) As String
        ' Any runtime error jumps to Err_Process, which reports it and sets strCP_FLG_ERR.
        On Error GoTo Err_Process

        Dim Col_CNT1 As Integer
        Dim Col_CNT2 As Integer
        ' The loop limits come from LenB for each input, and the walk stops at the shorter one, so
        ' extra trailing characters in the longer input get no mark.
        Dim Col_LEN1 As Integer = LenB(str_WREC1)
        Dim Col_LEN2 As Integer = LenB(str_WREC2)

        ' Both positions start at the first character and move together in steps of two, comparing
        ' aligned two-character units.
        Col_CNT1 = 1
        Col_CNT2 = 1
        ' On cancel the function returns whatever mark string it has built so far.
        Do Until Col_CNT1 > Col_LEN1 Or Col_CNT2 > Col_LEN2
            Application.DoEvents()
            '現在処理を中止する場合
            If blCancel_Flg = True Then
                Exit Function
            End If
            ' Each equal pair of units adds a space, and each unequal pair adds an asterisk. For
            ' example, "4142" against "4143" gives " *" if LenB allows two steps.
            If Mid(str_WREC1, Col_CNT1, 2) = Mid(str_WREC2, Col_CNT2, 2) Then
                FucCP_byte_compare = FucCP_byte_compare & " "
            Else
                FucCP_byte_compare = FucCP_byte_compare & "*"
            End If
            ' Both positions advance by two because the inputs are handled as pairs of characters,
            ' matching the doubled offsets used for key extraction.
            Col_CNT1 = Col_CNT1 + 2
            Col_CNT2 = Col_CNT2 + 2
        Loop

' Success also ends here with Err.Number 0 and returns the accumulated marks; an error shows a
' message, sets the flag, and returns the marks built before it.
Err_Process:
        If Err.Number <> 0 Then
            MsgBox("エラー番号" & CStr(Err.Number) & ":" & Err.Description, MsgBoxStyle.Critical, "ファイルコンペア")
            ShIns.strCP_FLG_ERR = "1"
            Exit Function
        End If
    End Function


End Class
