' Validates and reports a comparison of two record files whose data sits in the shared ShIns
' object, and manages the form's controls while the comparison runs. The length check requires all
' OLD records to share one length and all NEW records to share one length, and it requires the two
' lengths to match. The key check then tests up to ten key ranges against the length of the first
' OLD record. Any failure shows a message and sets ShIns.strCP_FLG_ERR to "1" for the caller. The
' output routine walks the paired comparison arrays, writes each non-empty side in 100-column
' blocks under a column ruler, and then appends record, match and unmatch totals;
' Func_cp_btn_Activ sets ShIns.blExe_Flg for the Closing handler, and the cancel button sets
' blCancel_Flg, which the output loops poll.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Text

Partial Public Class Frm_cp_01
    Inherits System.Windows.Forms.Form

    '****************************************
    '***   内部変数定義                   ***
    '****************************************


    'ファイルコンペア キー項目チェック
    Sub Sub_cp_infile_keychk()
        ' The record length in bytes is taken from the first OLD record only. This relies on all
        ' records sharing one length, which is the condition Sub_cp_infile_lenchk checks.
        Dim intWork_len As Integer

        '====================================
        '=====　エラー時処理           =====
        '====================================  
        On Error GoTo L_Sub_cp_infile_key_chk_end
        '====================================
        '=====　レコード長取得         =====
        '====================================  
        intWork_len = LenB(ShIns.strCP_TREC1(0))
        '====================================
        '=====　キー項目（１）範囲チェック     =====
        '====================================  
        If intWork_len < ShIns.intCP_st01 + ShIns.intCP_len01 - 1 Then

            ' The last byte a key covers is start + length - 1. For an 80-byte record, start 75
            ' with length 10 reaches byte 84 and fails here. A key left at start 0 and length 0
            ' gives -1 and always passes.
            MsgBox("キー項目（１）の開始桁・長さがオーバーしています。", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st01.Focus()
            ' "1" in strCP_FLG_ERR is the failure signal every check in this file leaves for the
            ' caller.
            ShIns.strCP_FLG_ERR = "1"

            ' The checks stop at the first bad key, so only one message appears and focus lands on
            ' that key's start box.
            Exit Sub

        End If

        '====================================
        '=====　キー項目（２）範囲チェック     =====
        '====================================  
        If intWork_len < ShIns.intCP_st02 + ShIns.intCP_len02 - 1 Then

            MsgBox("キー項目（２）の開始桁・長さがオーバーしています。", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st02.Focus()
            ShIns.strCP_FLG_ERR = "1"

            Exit Sub

        End If

        '====================================
        '=====　キー項目（３）範囲チェック     =====
        '====================================  
        If intWork_len < ShIns.intCP_st03 + ShIns.intCP_len03 - 1 Then

            MsgBox("キー項目（３）の開始桁・長さがオーバーしています。", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st03.Focus()
            ShIns.strCP_FLG_ERR = "1"

            Exit Sub

        End If

        '====================================
        '=====　キー項目（４）範囲チェック     =====
        '====================================  
        If intWork_len < ShIns.intCP_st04 + ShIns.intCP_len04 - 1 Then

            MsgBox("キー項目（４）の開始桁・長さがオーバーしています。", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st04.Focus()
            ShIns.strCP_FLG_ERR = "1"

            Exit Sub

        End If

        '====================================
        '=====　キー項目（５）範囲チェック     =====
        '====================================  
        If intWork_len < ShIns.intCP_st05 + ShIns.intCP_len05 - 1 Then

            MsgBox("キー項目（５）の開始桁・長さがオーバーしています。", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st05.Focus()
            ShIns.strCP_FLG_ERR = "1"

            Exit Sub

        End If

        '====================================
        '=====　キー項目（６）範囲チェック     =====
        '====================================  
        If intWork_len < ShIns.intCP_st06 + ShIns.intCP_len06 - 1 Then
            MsgBox("キー項目（６）の開始桁・長さがオーバーしています。", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st06.Focus()
            ShIns.strCP_FLG_ERR = "1"
            Exit Sub
        End If

        '====================================
        '=====　キー項目（７）範囲チェック     =====
        '====================================  
        If intWork_len < ShIns.intCP_st07 + ShIns.intCP_len07 - 1 Then
            MsgBox("キー項目（７）の開始桁・長さがオーバーしています。", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st07.Focus()
            ShIns.strCP_FLG_ERR = "1"
            Exit Sub
        End If

        '====================================
        '=====　キー項目（８）範囲チェック     =====
        '====================================  
        If intWork_len < ShIns.intCP_st08 + ShIns.intCP_len08 - 1 Then
            MsgBox("キー項目（８）の開始桁・長さがオーバーしています。", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st08.Focus()
            ShIns.strCP_FLG_ERR = "1"
            Exit Sub
        End If

        '====================================
        '=====　キー項目（９）範囲チェック     =====
        '====================================  
        If intWork_len < ShIns.intCP_st09 + ShIns.intCP_len09 - 1 Then
            MsgBox("キー項目（９）の開始桁・長さがオーバーしています。", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st09.Focus()
            ShIns.strCP_FLG_ERR = "1"
            Exit Sub
        End If

        '====================================
        '=====　キー項目（１０）範囲チェック     =====
        '====================================  
        If intWork_len < ShIns.intCP_st10 + ShIns.intCP_len10 - 1 Then
            ' Keys six to ten follow the same rule as key one, each returning focus to its own
            ' start box.
            MsgBox("キー項目（１０）の開始桁・長さがオーバーしています。", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st10.Focus()
            ShIns.strCP_FLG_ERR = "1"
            Exit Sub
        End If



' This label is reached both by falling through after all checks and by a runtime error.
' Err.Number tells the two apart, so the normal path leaves the flag untouched.
L_Sub_cp_infile_key_chk_end:

        If Err.Number <> 0 Then
            'エラー発生時の処理
            MsgBox("エラー番号" & Err.Number & ":" & Err.Description, MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
            ShIns.strCP_FLG_ERR = "1"

            Exit Sub
        End If

    End Sub

    'ファイルコンペア　レコード長チェック
    Sub Sub_cp_infile_lenchk()
        ' These hold the byte lengths of the first OLD and first NEW record, which every other
        ' record on the same side must match.
        Dim intWork_OLD As Integer
        Dim intWork_NEW As Integer
        Dim Count01 As Integer

        '====================================
        '=====　エラー時処理           =====
        '====================================  
        On Error GoTo L_Sub_cp_infile_lenchk_end

        '====================================
        '=====　比較元　ファイルサイズ取得     =====
        '====================================  
        intWork_OLD = LenB(ShIns.strCP_TREC1(0))

        '====================================
        '=====　比較元　レコード長チェック     =====
        '====================================  
        For Count01 = 0 To ShIns.lngCP_REC1 - 1
            ' Indices run from 0 to lngCP_REC1 - 1, so the array must hold at least that many
            ' entries. The first mismatch ends the check.
            If intWork_OLD <> LenB(ShIns.strCP_TREC1(Count01)) Then
                MsgBox("比較元ファイル(OLD)のレコードレングスが統一されていません。", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
                ShIns.strCP_FLG_ERR = "1"
                ' Jumping to the label with Err.Number still 0 simply ends the routine, skipping
                ' the NEW check and the cross-check.
                GoTo L_Sub_cp_infile_lenchk_end
            End If
        Next
        '====================================
        '=====　比較先　ファイルサイズ取得     =====
        '====================================  
        intWork_NEW = LenB(ShIns.strCP_TREC2(0))

        '====================================
        '=====　比較先　レコード長チェック     =====
        '====================================  
        For Count01 = 0 To ShIns.lngCP_REC2 - 1
            If intWork_NEW <> LenB(ShIns.strCP_TREC2(Count01)) Then
                MsgBox("比較先ファイル(NEW)のレコードレングスが統一されていません。", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
                ShIns.strCP_FLG_ERR = "1"
                GoTo L_Sub_cp_infile_lenchk_end
            End If
        Next
        '====================================
        '=====　比較元・比較先　最大レコードチェック     =====
        '====================================  
        If intWork_OLD <> intWork_NEW Then
            ' This is reached only when each file is internally uniform; for example, 120-byte OLD
            ' records against 128-byte NEW records fail here.
            MsgBox("比較元ファイル(OLD)、比較先ファイル(NEW)のレコードレングスが一致しません。", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
            ShIns.strCP_FLG_ERR = "1"

            Exit Sub
        End If

L_Sub_cp_infile_lenchk_end:

        ' This path reports the runtime error number and text, then sets the same failure flag as
        ' the checks.
        If Err.Number <> 0 Then
            'エラー発生時の処理
            MsgBox("エラー番号" & Err.Number & ":" & Err.Description, MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
            ShIns.strCP_FLG_ERR = "1"

            Exit Sub
        End If

    End Sub

    'ファイルコンペア出力処理
    Sub Sub_cp_output()

        '====================================
        '=====　エラー時処理           =====
        '====================================  
        On Error GoTo L_Sub_cp_output_end

        '====================================
        '=====　ファイル設定処理       =====
        '====================================  
        Dim sw As New StreamWriter(ShIns.strCP_OTFILENAME, False, System.Text.Encoding.Default)


        '****************************************
        '***   内部変数定義                   ***
        '****************************************
        Dim CountALL As Integer     '印字行数
        Dim CountRE As Integer      '比較キー順番
        Dim k As Long               '最大レコード数
        Dim Countlen1 As Integer    '印字改行数（比較元）
        Dim Countlen2 As Integer     '印字改行数（比較先）
        Dim Count1 As Integer
        Dim Count2 As Integer

        ' These arrays hold the per-block pieces of a single record and are resized for each
        ' record printed.
        Dim strOLDT_SP() As String     '比較元一時文字列
        Dim strNEWT_SP() As String     '比較先一時文字列
        Dim strOLDT_REC() As String    '比較元一時レコード文字列
        Dim strNEWT_REC() As String    '比較先一時レコード文字列

        Dim strOLDT_UNM() As String     '比較元未マッチフラグ
        Dim strNEWT_UNM() As String     '比較先未マッチフラグ

        Dim strCP_KEY_FLG As String '比較フラグ

        Dim strRECORD_OLD As String '比較元レコード出力
        Dim strRECORD_NEW As String '比較先レコード出力
        Dim strTITLE_OLD As String  '比較元タイトル出力
        Dim strTITLE_NEW As String  '比較先タイトル出力
        Dim intLenKEY_OLD As Integer   '比較元キー合計サイズ
        Dim intLenKEY_NEW As Integer   '比較先キー合計サイズ
        Dim intMAX_Len As Integer  '最大キーサイズ
        Dim Sp_msg As String        '空白文字
        Dim strKEY_CNT_OLD As String    '比較元キータイトル空白位置
        Dim strKEY_CNT_NEW As String    '比較先キータイトル空白位置


        '====================================
        '=====　変数設定               =====
        '==================================== 
        CountRE = 0
        ' CountALL numbers the printed comparison entries starting at 1. It also drives the ruler
        ' repeats and the optional entry limit.
        CountALL = 1
        ' k is the combined record count, used as the divisor for the progress value.
        k = ShIns.lngCP_REC1 + ShIns.lngCP_REC2

        '====================================
        '///　配列・変数クリア・定義    ///
        '====================================  
        sw.WriteLine("")
        ' The header names both input files. The writer was opened to overwrite any existing file,
        ' using Encoding.Default, the system ANSI code page.
        sw.WriteLine("  (OLD)" & ShIns.strCP_INFILENAME1)
        sw.WriteLine("  (NEW)" & ShIns.strCP_INFILENAME2)
        sw.WriteLine("")

        ' The ruler marks 100 columns, numbered every ten, matching the 100-byte blocks each
        ' record is split into below.
        sw.WriteLine("                      10        20        30        40        50        60        70        80        90        100")
        sw.WriteLine("             1234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890")

        '====================================
        '=====　チェックレコード数のマッチング処理      =====
        '==================================== 
        Do While (CountRE <= (ShIns.lngCP_REC1 + ShIns.lngCP_REC2))
            ' CountRE runs from 0 up to and including lngCP_REC1 + lngCP_REC2, indexing
            ' strCP_CREC1 and strCP_CREC2 in step. DoEvents lets the cancel Click run; the flag is
            ' then seen here and in the inner loops, which close the file and leave without
            ' writing the totals.
            Application.DoEvents()

            If blCancel_Flg = True Then
                sw.Close()
                Exit Sub
            End If

            ' This flag is set to "1" once either side of the entry is printed; only then does
            ' CountALL advance at the end of the pass.
            strCP_KEY_FLG = "0"

            If CheckBox1.Checked = True Then
                ' With the limit box checked, the loop ends once CountALL passes the number, so a
                ' limit of 50 prints entries 1 to 50. A non-numeric value makes Integer.Parse
                ' raise an error, which goes to the error label.
                If TextBox1.Text <> vbNullString AndAlso CountALL > Integer.Parse(TextBox1.Text) Then
                    Exit Do
                End If
            End If

            '====================================
            '=====　比較レコードファイル比較出力判定      =====
            '====================================             
            If Not (ShIns.strCP_CREC1(CountRE) = "" And ShIns.strCP_CREC2(CountRE) = "") AndAlso (CountALL Mod 2) = 1 And CountALL > 1 Then

                ' A fresh ruler precedes every odd-numbered entry after the first (3, 5, 7, ...),
                ' so each ruler heads two entries.
                sw.WriteLine("")
                sw.WriteLine("                      10        20        30        40        50        60        70        80        90        100")
                sw.WriteLine("             1234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890")
            End If

            '====================================
            '=====　比較レコードファイル比較出力処理      =====
            '==================================== 
            If Not (ShIns.strCP_CREC1(CountRE) = "" And ShIns.strCP_CREC2(CountRE) = "") Then

                ' The entry number is CountALL rather than CountRE, so indices where both sides
                ' are empty leave no gaps in the numbering.
                sw.WriteLine(CountALL)

            End If


            '------------------------------
            ' ●比較元レコード処理
            '------------------------------
            If ShIns.strCP_CREC1(CountRE) <> "" Then

                ' The block count is the byte length divided by 200, rounded up; a 450-byte string
                ' gives 3 blocks. Each block shows 100 bytes of strCP_CTREC1, 200 characters of
                ' strCP_CREC1 and 100 characters of strCP_CUNM1.
                Countlen1 = CInt(Math.Ceiling(LenB(ShIns.strCP_CREC1(CountRE)) / 200))

                ' ReDim to Countlen1 allocates Countlen1 + 1 elements, of which indices 0 to
                ' Countlen1 - 1 are filled.
                ReDim strOLDT_SP(Countlen1)
                ReDim strOLDT_REC(Countlen1)
                ReDim strOLDT_UNM(Countlen1)


                ' intCP_CNO1 supplies the record number shown for this OLD entry.
                sw.WriteLine("    RECORD = " & ShIns.intCP_CNO1(CountRE))

                For Count1 = 0 To Countlen1 - 1
                    Application.DoEvents()

                    If blCancel_Flg = True Then
                        sw.Close()
                        Exit Sub
                    End If
                    ' Share_Class.MidB slices strCP_CTREC1 by bytes, while Mid slices the other
                    ' two strings by characters, so their offsets use different units.
                    strOLDT_SP(Count1) = Share_Class.MidB(ShIns.strCP_CTREC1(CountRE), (Count1 * 100 + 1), 100)
                    strOLDT_REC(Count1) = Mid(ShIns.strCP_CREC1(CountRE), (Count1 * 200 + 1), 200)
                    strOLDT_UNM(Count1) = Mid(ShIns.strCP_CUNM1(CountRE), (Count1 * 100 + 1), 100)

                    If Count1 = 0 Then
                        ' The offset label is block index * 100 + 1 in four digits, giving 0001,
                        ' 0101, 0201; only the first block carries the OLD tag.
                        strTITLE_OLD = "    OLD " & Format((Count1 * 100 + 1), "0000") & " "
                    Else
                        strTITLE_OLD = "        " & Format((Count1 * 100 + 1), "0000") & " "
                    End If

                    sw.WriteLine(strTITLE_OLD & strOLDT_SP(Count1))
                    ' Each 200-character slice becomes two rows from ShIns.Fuc_separate with
                    ' selector 1 and then 2, followed by the unmatch slice. All three are indented
                    ' 13 spaces so they sit under column 1 of the ruler.
                    sw.WriteLine("             " & ShIns.Fuc_separate(strOLDT_REC(Count1), 1))
                    sw.WriteLine("             " & ShIns.Fuc_separate(strOLDT_REC(Count1), 2))
                    sw.WriteLine("             " & strOLDT_UNM(Count1))
                Next

                strCP_KEY_FLG = "1"

            End If

            '------------------------------
            ' ●比較先レコード処理
            '------------------------------

            If ShIns.strCP_CREC2(CountRE) <> "" Then

                ' The NEW side uses the same block layout as the OLD side, with the NEW arrays and
                ' intCP_CNO2 in their place.
                Countlen2 = CInt(Math.Ceiling(LenB(ShIns.strCP_CREC2(CountRE)) / 200))

                ReDim strNEWT_SP(Countlen2)
                ReDim strNEWT_REC(Countlen2)
                ReDim strNEWT_UNM(Countlen2)

                sw.WriteLine("    RECORD = " & ShIns.intCP_CNO2(CountRE))

                For Count2 = 0 To Countlen2 - 1
                    Application.DoEvents()

                    If blCancel_Flg = True Then
                        sw.Close()
                        Exit Sub
                    End If

                    strNEWT_SP(Count2) = Share_Class.MidB(ShIns.strCP_CTREC2(CountRE), (Count2 * 100 + 1), 100)
                    strNEWT_REC(Count2) = Mid(ShIns.strCP_CREC2(CountRE), (Count2 * 200 + 1), 200)
                    strNEWT_UNM(Count2) = Mid(ShIns.strCP_CUNM2(CountRE), (Count2 * 100 + 1), 100)

                    If Count2 = 0 Then
                        strTITLE_NEW = "    NEW " & Format((Count2 * 100 + 1), "0000") & " "
                    Else
                        strTITLE_NEW = "        " & Format((Count2 * 100 + 1), "0000") & " "
                    End If
                    sw.WriteLine(strTITLE_NEW & strNEWT_SP(Count2))
                    sw.WriteLine("             " & ShIns.Fuc_separate(strNEWT_REC(Count2), 1))
                    sw.WriteLine("             " & ShIns.Fuc_separate(strNEWT_REC(Count2), 2))
                    sw.WriteLine("             " & strNEWT_UNM(Count2))

                Next
                strCP_KEY_FLG = "1"
            End If

            ' Progress is mapped into the range 70 to 100; with k = 200 and CountRE = 100 the
            ' value is 85. Values of 100 or more are skipped here, and 100 is set only after the
            ' file is complete.
            intPB_Value = CInt((CountRE * 30) / k + 70)
            If intPB_Value < 100 Then
                ProgressBar1.Value = intPB_Value
            End If

            ' CountRE advances on every pass, whether or not anything was printed.
            CountRE = CountRE + 1

            '====================================
            '=====　ページング処理       =====
            '==================================== 
            If strCP_KEY_FLG = "1" Then
                CountALL = CountALL + 1
            End If
        Loop

        '====================================
        '=====　ＭＡＴＣＨ・UNMATCH出力       =====
        '==================================== 
        strKEY_CNT_OLD = ShIns.Fuc_file_name_get(ShIns.strCP_INFILENAME1)
        ' strKEY_CNT_OLD and strKEY_CNT_NEW first hold the bare file names from
        ' ShIns.Fuc_file_name_get, so their lengths can be measured. They are then reused for the
        ' formatted counts.
        strKEY_CNT_NEW = ShIns.Fuc_file_name_get(ShIns.strCP_INFILENAME2)


        strRECORD_OLD = "         (OLD)" & ShIns.Fuc_file_name_get(ShIns.strCP_INFILENAME1)
        strRECORD_NEW = "         (NEW)" & ShIns.Fuc_file_name_get(ShIns.strCP_INFILENAME2)

        intLenKEY_OLD = LenB(strKEY_CNT_OLD)
        intLenKEY_NEW = LenB(strKEY_CNT_NEW)

        intMAX_Len = Math.Max(intLenKEY_OLD, intLenKEY_NEW)

        Sp_msg = ""

        strRECORD_OLD = strRECORD_OLD & Sp_msg.PadRight(intMAX_Len - intLenKEY_OLD + 2)
        Sp_msg = ""
        strRECORD_NEW = strRECORD_NEW & Sp_msg.PadRight(intMAX_Len - intLenKEY_NEW + 2)

        ' Counts are written as five digits with leading zeros, so 42 becomes 00042.
        strKEY_CNT_OLD = Format(ShIns.lngCP_REC1, "00000")
        strKEY_CNT_NEW = Format(ShIns.lngCP_REC2, "00000")


        strRECORD_OLD = strRECORD_OLD & "RECORD = " & " " & strKEY_CNT_OLD & "  "
        strRECORD_NEW = strRECORD_NEW & "RECORD = " & " " & strKEY_CNT_NEW & "  "

        ' Both lines show the same intCP_MCH_CNT, whereas the unmatch counts differ per side.
        strKEY_CNT_OLD = Format(ShIns.intCP_MCH_CNT, "00000")
        strKEY_CNT_NEW = Format(ShIns.intCP_MCH_CNT, "00000")

        strRECORD_OLD = strRECORD_OLD & "MATCH = " & " " & strKEY_CNT_OLD & "  "
        strRECORD_NEW = strRECORD_NEW & "MATCH = " & " " & strKEY_CNT_NEW & "  "

        strKEY_CNT_OLD = Format(ShIns.intCP_UNM1_CNT, "00000")
        strKEY_CNT_NEW = Format(ShIns.intCP_UNM2_CNT, "00000")

        strRECORD_OLD = strRECORD_OLD & "UNMATCH = " & " " & strKEY_CNT_OLD
        strRECORD_NEW = strRECORD_NEW & "UNMATCH = " & " " & strKEY_CNT_NEW

        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine(strRECORD_OLD)
        sw.WriteLine("")

        sw.WriteLine(strRECORD_NEW)


        ' Closing the writer flushes the report before the bar shows completion.
        sw.Close()

        ProgressBar1.Value = 100

L_Sub_cp_output_end:

        ' On error, the writer is closed if it exists so the file is released, then the error is
        ' reported and the failure flag is set.
        If Err.Number <> 0 Then
            'エラー発生時の処理
            If sw IsNot Nothing Then sw.Close()

            MsgBox("エラー番号" & Err.Number & ":" & Err.Description, MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "ファイルコンペア")
            ShIns.strCP_FLG_ERR = "1"

            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' This handler only sets blCancel_Flg after the user confirms; the running output loops act on
    ''' it at their next check.
    ''' </summary>
    Private Sub btn_cp_can_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_cp_can.Click
        'キャンセルボタン（比較）クリック処理


        If MsgBox("処理を中止しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "ファイルコンペア") = MsgBoxResult.Yes Then

            'データ比較処理　中止
            blCancel_Flg = True

        End If

    End Sub

    'ファイルコンペア　OKボタン使用切替
    Function Func_cp_btn_Activ(ByVal blBtn_Stat As Boolean)
        ' blExe_Flg is the inverse of the argument. Passing False disables the inputs and marks a
        ' run as active, and the Closing handler uses that to refuse closing.
        If blBtn_Stat = True Then
            ShIns.blExe_Flg = False
        Else
            ShIns.blExe_Flg = True
        End If

        btn_cp_in_01.Enabled = blBtn_Stat
        btn_cp_in_02.Enabled = blBtn_Stat

        txt_cp_in_01.Enabled = blBtn_Stat
        txt_cp_in_02.Enabled = blBtn_Stat

        txt_cp_out.Enabled = blBtn_Stat
        btn_cp_out.Enabled = blBtn_Stat

        txt_cp_in_st01.Enabled = blBtn_Stat
        txt_cp_in_st02.Enabled = blBtn_Stat
        txt_cp_in_st03.Enabled = blBtn_Stat
        txt_cp_in_st04.Enabled = blBtn_Stat
        txt_cp_in_st05.Enabled = blBtn_Stat

        btn_cp_run.Enabled = blBtn_Stat
        If blBtn_Stat = True Then

            ' The cancel button is enabled opposite to every other control, so it is usable only
            ' while a run is active.
            btn_cp_can.Enabled = False
        Else

            btn_cp_can.Enabled = True
        End If
        btn_cp_end.Enabled = blBtn_Stat

        txt_cp_in_len01.Enabled = blBtn_Stat
        txt_cp_in_len02.Enabled = blBtn_Stat
        txt_cp_in_len03.Enabled = blBtn_Stat
        txt_cp_in_len04.Enabled = blBtn_Stat
        txt_cp_in_len05.Enabled = blBtn_Stat

        txt_cp_in_st10.Enabled = blBtn_Stat
        txt_cp_in_len10.Enabled = blBtn_Stat
        txt_cp_in_st09.Enabled = blBtn_Stat
        txt_cp_in_len09.Enabled = blBtn_Stat
        txt_cp_in_st08.Enabled = blBtn_Stat
        txt_cp_in_len08.Enabled = blBtn_Stat
        txt_cp_in_st07.Enabled = blBtn_Stat
        txt_cp_in_len07.Enabled = blBtn_Stat
        txt_cp_in_st06.Enabled = blBtn_Stat
        txt_cp_in_len06.Enabled = blBtn_Stat

        CheckBox1.Enabled = blBtn_Stat
        TextBox1.Enabled = blBtn_Stat
    End Function

    Private Sub Frm_cp_01_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        '処理実行中は終了できなくする


        '処理実行中か調べる
        If ShIns.blExe_Flg = True Then
            'e.Cancelはフォームを閉じるかどうか
            'Trueにすると閉じない
            e.Cancel = True
        Else
            ' e.Cancel is cleared when no run is active, so the form closes normally.
            e.Cancel = False
        End If

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("http://www.vendor-site.example/")
    End Sub

End Class
