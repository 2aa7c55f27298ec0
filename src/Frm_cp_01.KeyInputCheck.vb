' Checks the key settings on the comparison form before they are used and returns its verdict in
' the shared err_sw: 0 when every check passes, 1 when one fails. First it resets the colors of
' TextBox1 and the twenty start and length boxes. Then the checks run in a fixed order: TextBox1
' (only while CheckBox1 is ticked), each start and length box for a whole number of at least 1,
' each key for both boxes filled or both empty, and finally that no filled key follows an empty
' one. A failing check shows one message, marks the offending box red, moves focus to it and stops
' the method. The last check calls DoEvents on each pass and returns early when blCancel_Flg is
' set.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Microsoft

Partial Public Class Frm_cp_01
    Inherits System.Windows.Forms.Form

    '================================================================================
    '　機能：キー項目条件入力チェック
    '　引数：なし
    '　戻値：なし
    '================================================================================
    Private Sub Key_data_chk()

        ' err_sw is cleared first so that a 1 left by an earlier call cannot make this run look
        ' failed. Each failing branch below sets it back to 1, so a run in which no check fails
        ' ends with 0.
        err_sw = 0

        ' All twenty start and length boxes get black text again, which removes any red mark left
        ' by an earlier failed call. Only the box that fails on this call is turned red again, so
        ' the user sees one marked box at a time.
        txt_cp_in_st01.ForeColor = Color.Black
        txt_cp_in_st02.ForeColor = Color.Black
        txt_cp_in_st03.ForeColor = Color.Black
        txt_cp_in_st04.ForeColor = Color.Black
        txt_cp_in_st05.ForeColor = Color.Black
        txt_cp_in_st06.ForeColor = Color.Black
        txt_cp_in_st07.ForeColor = Color.Black
        txt_cp_in_st08.ForeColor = Color.Black
        txt_cp_in_st09.ForeColor = Color.Black
        txt_cp_in_st10.ForeColor = Color.Black
        txt_cp_in_len01.ForeColor = Color.Black
        txt_cp_in_len02.ForeColor = Color.Black
        txt_cp_in_len03.ForeColor = Color.Black
        txt_cp_in_len04.ForeColor = Color.Black
        txt_cp_in_len05.ForeColor = Color.Black
        txt_cp_in_len06.ForeColor = Color.Black
        txt_cp_in_len07.ForeColor = Color.Black
        txt_cp_in_len08.ForeColor = Color.Black
        txt_cp_in_len09.ForeColor = Color.Black
        txt_cp_in_len10.ForeColor = Color.Black

        ' TextBox1 is reset along with the key boxes because the result-count check below can also
        ' give it red text.
        TextBox1.ForeColor = Color.Black

        ' Only the text color of txt_cp_in_01 and txt_cp_in_02 is reset. Their background is left
        ' as it is, and nothing else in this method reads or colors them.
        txt_cp_in_01.ForeColor = Color.Black
        txt_cp_in_02.ForeColor = Color.Black

        ' Backgrounds go back to white because the pair and gap checks mark a missing value with a
        ' red background, which the text-color reset above does not clear.
        txt_cp_in_st01.BackColor = Color.White
        txt_cp_in_st02.BackColor = Color.White
        txt_cp_in_st03.BackColor = Color.White
        txt_cp_in_st04.BackColor = Color.White
        txt_cp_in_st05.BackColor = Color.White
        txt_cp_in_st06.BackColor = Color.White
        txt_cp_in_st07.BackColor = Color.White
        txt_cp_in_st08.BackColor = Color.White
        txt_cp_in_st09.BackColor = Color.White
        txt_cp_in_st10.BackColor = Color.White
        txt_cp_in_len01.BackColor = Color.White
        txt_cp_in_len02.BackColor = Color.White
        txt_cp_in_len03.BackColor = Color.White
        txt_cp_in_len04.BackColor = Color.White
        txt_cp_in_len05.BackColor = Color.White
        txt_cp_in_len06.BackColor = Color.White
        txt_cp_in_len07.BackColor = Color.White
        txt_cp_in_len08.BackColor = Color.White
        txt_cp_in_len09.BackColor = Color.White
        txt_cp_in_len10.BackColor = Color.White

        ' TextBox1's background becomes white on every call, even when CheckBox1 is unticked. The
        ' unticked branch below then turns it silver, so its final background always follows the
        ' checkbox.
        TextBox1.BackColor = Color.White

        ' wcnt and CCnt are reused by every character scan below, and ICnt holds each value that
        ' Integer.TryParse reads until the gap check counts keys with it. sv_stKey stays 0 until the
        ' gap check finds the first empty key, then holds that key's number from 1 to 10.
        Dim wcnt As Integer
        Dim CCnt As Integer
        Dim ICnt As Integer

        Dim sv_stKey As Integer

        ' The result-count box is checked only while CheckBox1 is ticked. When it is unticked, its
        ' text is not read at all.
        If CheckBox1.Checked Then
            '２０１０／１１／２２　Ａｄｄ　Ｓｔａｒｔ
            If IsNumeric(TextBox1.Text) Then
                '整数チェック
                '小数点チェック
                wcnt = Len(TextBox1.Text)
                ' The loop walks positions 1 through the text length with Mid and rejects a
                ' decimal point or a comma. IsNumeric accepts 12.5, so the scan is what refuses
                ' it: with 12.5 it stops at position 3 and reports before the range test runs.
                For CCnt = 1 To wcnt
                    If Mid(TextBox1.Text, CCnt, 1) = "." Or _
                        Mid(TextBox1.Text, CCnt, 1) = "," Then
                        ' Every message in this method shows the critical-stop icon with an OK
                        ' button and the same title.
                        MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                        ' A malformed value is marked with red text, not a red background, and
                        ' focus moves to the box so it can be corrected straight away. Setting
                        ' err_sw to 1 before returning is what tells the caller the check failed.
                        TextBox1.ForeColor = System.Drawing.Color.Red
                        TextBox1.Focus()
                        err_sw = 1
                        Exit Sub
                    End If
                Next CCnt
                ' Integer.TryParse reads plain whole numbers only, so forms that IsNumeric also
                ' accepts, such as 1e3, fail here as Integer.Parse would fail on them in the
                ' output. The accepted range is 1 to 99999: 0 and 100000 fail, 99999 passes. The
                ' point and comma scan comes first, so 0.5 gets the whole-number message.
                If Integer.TryParse(TextBox1.Text, ICnt) AndAlso ICnt > 0 AndAlso ICnt < 100000 Then
                    ' A passing value is shown as black on white, the same as the reset above. For
                    ' example, 500 passes because it is above 0 and below 100000.
                    TextBox1.ForeColor = Color.Black
                    TextBox1.BackColor = System.Drawing.Color.White
                Else
                    ' This branch is reached by text that IsNumeric accepts but that fails the
                    ' parse or the range. For example, -5 and 0 fail the lower bound and 100000
                    ' fails the upper bound. The result is red text and a general wrong-value
                    ' message.
                    MsgBox("指定した値に誤りがあります。", MsgBoxStyle.Critical, "ファイルコンペア")
                    err_sw = 1
                    TextBox1.ForeColor = System.Drawing.Color.Red
                    TextBox1.Focus()
                    Exit Sub
                End If
                'スペース入力チェック
            Else
                ' Empty text means no count was given. It gets its own message and, like the other
                ' missing-value cases in this method, a red background rather than red text.
                If TextBox1.Text = vbNullString Then
                    MsgBox("出力比較結果件数を指定して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    err_sw = 1
                    TextBox1.BackColor = System.Drawing.Color.Red
                    TextBox1.Focus()
                    Exit Sub
                Else
                    ' Any other text that IsNumeric refuses, such as abc or a single space, is
                    ' treated as a wrong value and gets red text.
                    MsgBox("指定した値に誤りがあります。", MsgBoxStyle.Critical, "ファイルコンペア")
                    err_sw = 1
                    TextBox1.ForeColor = System.Drawing.Color.Red
                    TextBox1.Focus()
                    Exit Sub
                End If
                '２０１０／１１／２２　Ａｄｄ　Ｅｎｄ
            End If
        Else
            ' With CheckBox1 unticked, the box is greyed with a silver background and whatever it
            ' holds passes.
            TextBox1.BackColor = System.Drawing.Color.Silver
        End If

        '２０１０／１１／２５　Ａｄｄ　Ｓｔａｒｔ
        txt_cp_in_st01.ForeColor = Color.Black
        ' The same check runs for every start and length box, start before length and key 1
        ' through key 10, so the first bad box in that order is the one reported. Text must be
        ' a plain whole number that Integer.TryParse reads, at least 1; 1.5, 1,000 and 1e3 are
        ' not. Empty text is allowed here and means the key is unused. Any other text is rejected.
        If Integer.TryParse(txt_cp_in_st01.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_st01.Text)
            ' Integer.TryParse above already refuses text such as 1.5 or 1,000, so this scan finds
            ' nothing, and ICnt holds the value that the check below tests.
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_st01.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_st01.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_st01.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_st01.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            ' ICnt still holds the parsed value here, because the scan above only reads the text.
            ' Zero and negative values such as 0 or -3 parse without trouble but are refused here
            ' with the greater-than-zero message and red text.
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st01.ForeColor = System.Drawing.Color.Red
                txt_cp_in_st01.Focus()
                err_sw = 1
                Exit Sub
            End If
        Else
            ' A blank box passes here only so that the pair check further down can judge it.
            ' 3000000000 also lands here, because it overflows Integer, so it gets the
            ' enter-an-integer message rather than a range message.
            If txt_cp_in_st01.Text <> "" Then
                MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st01.ForeColor = System.Drawing.Color.Red
                txt_cp_in_st01.Focus()
                err_sw = 1
                Exit Sub
            End If
        End If

        txt_cp_in_len01.ForeColor = Color.Black
        ' Key 1's length follows the same rules as its start: 10 passes and 0 fails with the
        ' greater-than-zero message. No upper limit is applied to any start or length in this
        ' method, so 2147483647 is accepted.
        If Integer.TryParse(txt_cp_in_len01.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_len01.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_len01.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_len01.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_len01.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_len01.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            ' A value such as -1 parses, so it reaches this test and is refused here rather than
            ' by the enter-an-integer branch.
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len01.ForeColor = System.Drawing.Color.Red
                txt_cp_in_len01.Focus()
                err_sw = 1
                Exit Sub
            End If
        Else
            ' A length made only of spaces fails TryParse and is still not empty text, so it is
            ' refused. Only a box with no characters at all goes on to the pair check.
            If txt_cp_in_len01.Text <> "" Then
                MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len01.ForeColor = System.Drawing.Color.Red
                txt_cp_in_len01.Focus()
                err_sw = 1
                Exit Sub
            End If
        End If

        txt_cp_in_st02.ForeColor = Color.Black
        ' Key 2's start accepts surrounding blanks: " 5" parses to 5 and passes. Its raw text
        ' still counts as non-empty in the pair and gap checks, which compare the text itself and
        ' not the number.
        If Integer.TryParse(txt_cp_in_st02.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_st02.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_st02.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_st02.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_st02.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_st02.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            ' ICnt is overwritten by every TryParse, so at this point it holds only key 2's start
            ' value, whatever earlier boxes held.
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st02.ForeColor = System.Drawing.Color.Red
                txt_cp_in_st02.Focus()
                err_sw = 1
                Exit Sub
            End If
        Else
            ' When key 2's start fails, the method returns before key 2's length and all later
            ' boxes are checked, so those boxes keep the colors from the reset.
            If txt_cp_in_st02.Text <> "" Then
                MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st02.ForeColor = System.Drawing.Color.Red
                txt_cp_in_st02.Focus()
                err_sw = 1
                Exit Sub
            End If
        End If

        ' A leading plus sign is accepted by TryParse's default integer style, so +8 in key 2's
        ' length parses to 8 and passes.
        txt_cp_in_len02.ForeColor = Color.Black
        If Integer.TryParse(txt_cp_in_len02.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_len02.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_len02.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_len02.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_len02.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_len02.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            ' Reached only after a successful parse and a clean scan. A length of 0 or below stops
            ' the method here, before key 3 is looked at.
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len02.ForeColor = System.Drawing.Color.Red
                txt_cp_in_len02.Focus()
                err_sw = 1
                Exit Sub
            End If
        Else
            ' Letters, decimals and overflowing numbers in key 2's length all get the same
            ' enter-an-integer message, so the message does not say which kind of bad text was
            ' found.
            If txt_cp_in_len02.Text <> "" Then
                MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len02.ForeColor = System.Drawing.Color.Red
                txt_cp_in_len02.Focus()
                err_sw = 1
                Exit Sub
            End If
        End If

        ' If both key 3 boxes hold bad text, only st03 is reported on this call, because start is
        ' checked before length. len03 is reported on the next call once st03 is fixed.
        txt_cp_in_st03.ForeColor = Color.Black
        If Integer.TryParse(txt_cp_in_st03.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_st03.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_st03.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_st03.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_st03.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_st03.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            ' -0 parses to 0, so it is refused here as not greater than zero rather than as a
            ' non-integer.
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st03.ForeColor = System.Drawing.Color.Red
                txt_cp_in_st03.Focus()
                err_sw = 1
                Exit Sub
            End If
        Else
            If txt_cp_in_st03.Text <> "" Then
                MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st03.ForeColor = System.Drawing.Color.Red
                txt_cp_in_st03.Focus()
                err_sw = 1
                Exit Sub
            End If
        End If

        ' Leading zeros are allowed: 007 in key 3's length parses to 7 and passes.
        txt_cp_in_len03.ForeColor = Color.Black
        If Integer.TryParse(txt_cp_in_len03.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_len03.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_len03.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_len03.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_len03.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_len03.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            ' The greater-than-zero test is the only range rule for key 3's length; any larger
            ' whole number up to the Integer maximum is accepted.
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len03.ForeColor = System.Drawing.Color.Red
                txt_cp_in_len03.Focus()
                err_sw = 1
                Exit Sub
            End If
        Else
            If txt_cp_in_len03.Text <> "" Then
                MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len03.ForeColor = System.Drawing.Color.Red
                txt_cp_in_len03.Focus()
                err_sw = 1
                Exit Sub
            End If
        End If

        ' From key 4 on, the three outcomes are written as one If/ElseIf/Else chain (parsed,
        ' exactly empty, or rejected), but the rules are the same as for keys 1 to 3.
        If Integer.TryParse(txt_cp_in_st04.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_st04.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_st04.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_st04.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_st04.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_st04.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st04.ForeColor = System.Drawing.Color.Red
                txt_cp_in_st04.Focus()
                err_sw = 1
                Exit Sub
            Else
                ' On the passing path the text color is set to black, which matches what the reset
                ' at the top already gave.
                txt_cp_in_st04.ForeColor = Color.Black
            End If
        ElseIf txt_cp_in_st04.Text = "" Then
            ' Only text with no characters takes this branch. A single space fails both TryParse
            ' and this test, so it falls through to the rejection below.
            txt_cp_in_st04.ForeColor = Color.Black
        Else
            ' Everything else ends here with the whole-number message, for example 4.5, 1,000 or
            ' x.
            MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st04.ForeColor = System.Drawing.Color.Red
            txt_cp_in_st04.Focus()
            err_sw = 1
            Exit Sub
        End If

        ' For key 4's length, 2147483647 passes, while 2147483648 overflows Integer, fails
        ' TryParse and is reported as not an integer.
        If Integer.TryParse(txt_cp_in_len04.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_len04.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_len04.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_len04.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_len04.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_len04.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len04.ForeColor = System.Drawing.Color.Red
                txt_cp_in_len04.Focus()
                err_sw = 1
                Exit Sub
            Else
                ' A passing length gets black text here, mirroring the start box above.
                txt_cp_in_len04.ForeColor = Color.Black
            End If
        ElseIf txt_cp_in_len04.Text = "" Then
            txt_cp_in_len04.ForeColor = Color.Black
        Else
            MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_len04.ForeColor = System.Drawing.Color.Red
            txt_cp_in_len04.Focus()
            err_sw = 1
            Exit Sub
        End If

        ' Key 5's start is checked only after all four boxes of keys 3 and 4 have passed, so an
        ' error here means every earlier box is currently valid.
        If Integer.TryParse(txt_cp_in_st05.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_st05.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_st05.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_st05.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_st05.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_st05.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st05.ForeColor = System.Drawing.Color.Red
                txt_cp_in_st05.Focus()
                err_sw = 1
                Exit Sub
            Else
                txt_cp_in_st05.ForeColor = Color.Black
            End If
        ElseIf txt_cp_in_st05.Text = "" Then
            txt_cp_in_st05.ForeColor = Color.Black
        Else
            MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st05.ForeColor = System.Drawing.Color.Red
            txt_cp_in_st05.Focus()
            err_sw = 1
            Exit Sub
        End If

        ' Key 5's length has no cross-check with its start. A start of 3 with a length of 500
        ' passes, and this method does not relate the two values in any way.
        If Integer.TryParse(txt_cp_in_len05.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_len05.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_len05.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_len05.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_len05.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_len05.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len05.ForeColor = System.Drawing.Color.Red
                txt_cp_in_len05.Focus()
                err_sw = 1
                Exit Sub
            Else
                txt_cp_in_len05.ForeColor = Color.Black
            End If
        ElseIf txt_cp_in_len05.Text = "" Then
            txt_cp_in_len05.ForeColor = Color.Black
        Else
            MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_len05.ForeColor = System.Drawing.Color.Red
            txt_cp_in_len05.Focus()
            err_sw = 1
            Exit Sub
        End If

        ' Key 6's start: 12 passes with black text. If len06 is empty, this block still passes,
        ' and the mismatch is caught only by the pair check further down.
        If Integer.TryParse(txt_cp_in_st06.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_st06.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_st06.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_st06.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_st06.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_st06.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st06.ForeColor = System.Drawing.Color.Red
                txt_cp_in_st06.Focus()
                err_sw = 1
                Exit Sub
            Else
                txt_cp_in_st06.ForeColor = Color.Black
            End If
        ElseIf txt_cp_in_st06.Text = "" Then
            txt_cp_in_st06.ForeColor = Color.Black
        Else
            MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st06.ForeColor = System.Drawing.Color.Red
            txt_cp_in_st06.Focus()
            err_sw = 1
            Exit Sub
        End If

        ' Key 6's length is checked on its own merits. Whether key 6 should be filled at all,
        ' given earlier keys, is decided later by the gap loop.
        If Integer.TryParse(txt_cp_in_len06.Text, ICnt) = True Then

            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_len06.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_len06.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_len06.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_len06.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_len06.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len06.ForeColor = System.Drawing.Color.Red
                txt_cp_in_len06.Focus()
                err_sw = 1
                Exit Sub
            Else
                txt_cp_in_len06.ForeColor = Color.Black
            End If
        ElseIf txt_cp_in_len06.Text = "" Then
            txt_cp_in_len06.ForeColor = Color.Black
        Else
            MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_len06.ForeColor = System.Drawing.Color.Red
            txt_cp_in_len06.Focus()
            err_sw = 1
            Exit Sub
        End If

        ' A filled key 7 after an empty key 6 passes here. Only the gap loop later in this method
        ' rejects that layout.
        If Integer.TryParse(txt_cp_in_st07.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_st07.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_st07.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_st07.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_st07.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_st07.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st07.ForeColor = System.Drawing.Color.Red
                txt_cp_in_st07.Focus()
                err_sw = 1
                Exit Sub
            Else
                txt_cp_in_st07.ForeColor = Color.Black
            End If
        ElseIf txt_cp_in_st07.Text = "" Then
            txt_cp_in_st07.ForeColor = Color.Black
        Else
            MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st07.ForeColor = System.Drawing.Color.Red
            txt_cp_in_st07.Focus()
            err_sw = 1
            Exit Sub
        End If

        ' Key 7's length follows the same three outcomes; +7, 7 and " 7 " all parse to 7 and pass.
        If Integer.TryParse(txt_cp_in_len07.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_len07.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_len07.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_len07.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_len07.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_len07.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len07.ForeColor = System.Drawing.Color.Red
                txt_cp_in_len07.Focus()
                err_sw = 1
                Exit Sub
            Else
                txt_cp_in_len07.ForeColor = Color.Black
            End If
        ElseIf txt_cp_in_len07.Text = "" Then
            txt_cp_in_len07.ForeColor = Color.Black
        Else
            MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_len07.ForeColor = System.Drawing.Color.Red
            txt_cp_in_len07.Focus()
            err_sw = 1
            Exit Sub
        End If

        ' Key 8's start: a value such as 1e3 fails TryParse, because the default integer style
        ' allows no exponent, and is rejected as not an integer.
        If Integer.TryParse(txt_cp_in_st08.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_st08.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_st08.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_st08.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_st08.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_st08.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st08.ForeColor = System.Drawing.Color.Red
                txt_cp_in_st08.Focus()
                err_sw = 1
                Exit Sub
            Else
                txt_cp_in_st08.ForeColor = Color.Black
            End If
        ElseIf txt_cp_in_st08.Text = "" Then
            txt_cp_in_st08.ForeColor = Color.Black
        Else
            MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st08.ForeColor = System.Drawing.Color.Red
            txt_cp_in_st08.Focus()
            err_sw = 1
            Exit Sub
        End If

        ' Key 8's length: reaching this block means every box of keys 1 to 7 and key 8's start is
        ' either empty or a whole number of at least 1.
        If Integer.TryParse(txt_cp_in_len08.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_len08.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_len08.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_len08.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_len08.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_len08.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len08.ForeColor = System.Drawing.Color.Red
                txt_cp_in_len08.Focus()
                err_sw = 1
                Exit Sub
            Else
                txt_cp_in_len08.ForeColor = Color.Black
            End If
        ElseIf txt_cp_in_len08.Text = "" Then
            txt_cp_in_len08.ForeColor = Color.Black
        Else
            MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_len08.ForeColor = System.Drawing.Color.Red
            txt_cp_in_len08.Focus()
            err_sw = 1
            Exit Sub
        End If

        ' Key 9's start: 0 parses and is refused by the greater-than-zero test, with red text and
        ' focus on this box.
        If Integer.TryParse(txt_cp_in_st09.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_st09.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_st09.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_st09.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_st09.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_st09.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st09.ForeColor = System.Drawing.Color.Red
                txt_cp_in_st09.Focus()
                err_sw = 1
                Exit Sub
            Else
                txt_cp_in_st09.ForeColor = Color.Black
            End If
        ElseIf txt_cp_in_st09.Text = "" Then
            txt_cp_in_st09.ForeColor = Color.Black
        Else
            MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st09.ForeColor = System.Drawing.Color.Red
            txt_cp_in_st09.Focus()
            err_sw = 1
            Exit Sub
        End If

        ' Key 9's length: an empty box passes here even if st09 is filled. The pair check then
        ' asks for the length.
        If Integer.TryParse(txt_cp_in_len09.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_len09.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_len09.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_len09.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_len09.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_len09.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len09.ForeColor = System.Drawing.Color.Red
                txt_cp_in_len09.Focus()
                err_sw = 1
                Exit Sub
            Else
                txt_cp_in_len09.ForeColor = Color.Black
            End If
        ElseIf txt_cp_in_len09.Text = "" Then
            txt_cp_in_len09.ForeColor = Color.Black
        Else
            MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_len09.ForeColor = System.Drawing.Color.Red
            txt_cp_in_len09.Focus()
            err_sw = 1
            Exit Sub
        End If

        ' Key 10 is the last key, and its start goes through the same parsed, empty or rejected
        ' outcomes.
        If Integer.TryParse(txt_cp_in_st10.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_st10.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_st10.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_st10.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_st10.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_st10.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st10.ForeColor = System.Drawing.Color.Red
                txt_cp_in_st10.Focus()
                err_sw = 1
                Exit Sub
            Else
                txt_cp_in_st10.ForeColor = Color.Black
            End If
        ElseIf txt_cp_in_st10.Text = "" Then
            txt_cp_in_st10.ForeColor = Color.Black
        Else
            MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_st10.ForeColor = System.Drawing.Color.Red
            txt_cp_in_st10.Focus()
            err_sw = 1
            Exit Sub
        End If

        ' This is the last field check. Getting past this block means all twenty boxes are empty
        ' or hold a whole number of at least 1.
        If Integer.TryParse(txt_cp_in_len10.Text, ICnt) = True Then
            '整数チェック
            '小数点チェック
            wcnt = Len(txt_cp_in_len10.Text)
            For CCnt = 1 To wcnt
                If Mid(txt_cp_in_len10.Text, CCnt, 1) = "." Or _
                    Mid(txt_cp_in_len10.Text, CCnt, 1) = "," Then
                    MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                    txt_cp_in_len10.ForeColor = System.Drawing.Color.Red
                    txt_cp_in_len10.Focus()
                    err_sw = 1
                    Exit Sub
                End If
            Next CCnt
            If ICnt < 1 Then
                MsgBox("ゼロより大きい値を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len10.ForeColor = System.Drawing.Color.Red
                txt_cp_in_len10.Focus()
                err_sw = 1
                Exit Sub
            Else
                txt_cp_in_len10.ForeColor = Color.Black
            End If
        ElseIf txt_cp_in_len10.Text = "" Then
            txt_cp_in_len10.ForeColor = Color.Black
        Else
            MsgBox("整数を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
            txt_cp_in_len10.ForeColor = System.Drawing.Color.Red
            txt_cp_in_len10.Focus()
            err_sw = 1
            Exit Sub
        End If


        ' Each key must be all or nothing: start and length both filled or both empty. VB string
        ' equality treats an empty string as equal to vbNullString, so an empty box counts as
        ' blank. For example, st01 = 5 with len01 empty takes the Else branch and asks for the
        ' length.
        If (txt_cp_in_st01.Text = vbNullString And txt_cp_in_len01.Text = vbNullString) Or _
            (txt_cp_in_st01.Text <> vbNullString And txt_cp_in_len01.Text <> vbNullString) Then
        Else
            ' Exactly one of the two boxes is blank here, so testing the start alone decides which
            ' box to ask for. The missing box gets a red background and focus.
            If txt_cp_in_st01.Text = vbNullString Then
                MsgBox("開始桁を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st01.BackColor = System.Drawing.Color.Red
                txt_cp_in_st01.Focus()
            Else
                MsgBox("長さを入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len01.BackColor = System.Drawing.Color.Red
                txt_cp_in_len01.Focus()
            End If
            ' err_sw is set once for both branches, after the message is shown, and the return
            ' stops the later pair checks and the gap loop from running.
            err_sw = 1
            Exit Sub
        End If

        ' For key 2, an empty start beside a length of 4 asks for the start and turns st02's
        ' background red.
        If (txt_cp_in_st02.Text = vbNullString And txt_cp_in_len02.Text = vbNullString) Or _
            (txt_cp_in_st02.Text <> vbNullString And txt_cp_in_len02.Text <> vbNullString) Then
        Else
            If txt_cp_in_st02.Text = vbNullString Then
                MsgBox("開始桁を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st02.BackColor = System.Drawing.Color.Red
                txt_cp_in_st02.Focus()
            Else
                MsgBox("長さを入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len02.BackColor = System.Drawing.Color.Red
                txt_cp_in_len02.Focus()
            End If
            err_sw = 1
            Exit Sub
        End If

        ' By the time the pair checks run, every non-empty box already holds a valid number, so
        ' the only question left for each key is which half is missing.
        If (txt_cp_in_st03.Text = vbNullString And txt_cp_in_len03.Text = vbNullString) Or _
            (txt_cp_in_st03.Text <> vbNullString And txt_cp_in_len03.Text <> vbNullString) Then
        Else
            If txt_cp_in_st03.Text = vbNullString Then
                MsgBox("開始桁を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st03.BackColor = System.Drawing.Color.Red
                txt_cp_in_st03.Focus()
            Else
                MsgBox("長さを入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len03.BackColor = System.Drawing.Color.Red
                txt_cp_in_len03.Focus()
            End If
            err_sw = 1
            Exit Sub
        End If

        ' For key 4, both boxes blank passes, meaning the key is unused; whether an unused key may
        ' sit there is left to the gap loop.
        If (txt_cp_in_st04.Text = vbNullString And txt_cp_in_len04.Text = vbNullString) Or _
            (txt_cp_in_st04.Text <> vbNullString And txt_cp_in_len04.Text <> vbNullString) Then
        Else
            If txt_cp_in_st04.Text = vbNullString Then
                MsgBox("開始桁を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st04.BackColor = System.Drawing.Color.Red
                txt_cp_in_st04.Focus()
            Else
                MsgBox("長さを入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len04.BackColor = System.Drawing.Color.Red
                txt_cp_in_len04.Focus()
            End If
            err_sw = 1
            Exit Sub
        End If

        ' Key 5 follows the same rule. A start of 1 with an empty length asks for the length and
        ' marks len05's background red.
        If (txt_cp_in_st05.Text = vbNullString And txt_cp_in_len05.Text = vbNullString) Or _
            (txt_cp_in_st05.Text <> vbNullString And txt_cp_in_len05.Text <> vbNullString) Then
        Else
            If txt_cp_in_st05.Text = vbNullString Then
                MsgBox("開始桁を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st05.BackColor = System.Drawing.Color.Red
                txt_cp_in_st05.Focus()
            Else
                MsgBox("長さを入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len05.BackColor = System.Drawing.Color.Red
                txt_cp_in_len05.Focus()
            End If
            err_sw = 1
            Exit Sub
        End If

        ' Key 6 pair check; an error here means keys 1 to 5 each had both boxes filled or both
        ' empty.
        If (txt_cp_in_st06.Text = vbNullString And txt_cp_in_len06.Text = vbNullString) Or _
            (txt_cp_in_st06.Text <> vbNullString And txt_cp_in_len06.Text <> vbNullString) Then
        Else
            If txt_cp_in_st06.Text = vbNullString Then
                MsgBox("開始桁を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st06.BackColor = System.Drawing.Color.Red
                txt_cp_in_st06.Focus()
            Else
                MsgBox("長さを入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len06.BackColor = System.Drawing.Color.Red
                txt_cp_in_len06.Focus()
            End If
            err_sw = 1
            Exit Sub
        End If

        ' Key 7 pair check; as with every key, only the first mismatched key in order 1 to 10 is
        ' reported.
        If (txt_cp_in_st07.Text = vbNullString And txt_cp_in_len07.Text = vbNullString) Or _
            (txt_cp_in_st07.Text <> vbNullString And txt_cp_in_len07.Text <> vbNullString) Then
        Else
            If txt_cp_in_st07.Text = vbNullString Then
                MsgBox("開始桁を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st07.BackColor = System.Drawing.Color.Red
                txt_cp_in_st07.Focus()
            Else
                MsgBox("長さを入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len07.BackColor = System.Drawing.Color.Red
                txt_cp_in_len07.Focus()
            End If
            err_sw = 1
            Exit Sub
        End If

        ' Key 8 pair check, same rule: start and length must both be filled or both be empty.
        If (txt_cp_in_st08.Text = vbNullString And txt_cp_in_len08.Text = vbNullString) Or _
            (txt_cp_in_st08.Text <> vbNullString And txt_cp_in_len08.Text <> vbNullString) Then
        Else
            If txt_cp_in_st08.Text = vbNullString Then
                MsgBox("開始桁を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st08.BackColor = System.Drawing.Color.Red
                txt_cp_in_st08.Focus()
            Else
                MsgBox("長さを入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len08.BackColor = System.Drawing.Color.Red
                txt_cp_in_len08.Focus()
            End If
            err_sw = 1
            Exit Sub
        End If

        ' Key 9 pair check; a filled st09 with an empty len09 stops the method here, before key 10
        ' is looked at.
        If (txt_cp_in_st09.Text = vbNullString And txt_cp_in_len09.Text = vbNullString) Or _
            (txt_cp_in_st09.Text <> vbNullString And txt_cp_in_len09.Text <> vbNullString) Then
        Else
            If txt_cp_in_st09.Text = vbNullString Then
                MsgBox("開始桁を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st09.BackColor = System.Drawing.Color.Red
                txt_cp_in_st09.Focus()
            Else
                MsgBox("長さを入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len09.BackColor = System.Drawing.Color.Red
                txt_cp_in_len09.Focus()
            End If
            err_sw = 1
            Exit Sub
        End If

        ' Key 10 is the last pair checked. After it, each key is either fully given or fully
        ' blank, which the gap loop relies on.
        If (txt_cp_in_st10.Text = vbNullString And txt_cp_in_len10.Text = vbNullString) Or _
            (txt_cp_in_st10.Text <> vbNullString And txt_cp_in_len10.Text <> vbNullString) Then
        Else
            If txt_cp_in_st10.Text = vbNullString Then
                MsgBox("開始桁を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st10.BackColor = System.Drawing.Color.Red
                txt_cp_in_st10.Focus()
            Else
                MsgBox("長さを入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_len10.BackColor = System.Drawing.Color.Red
                txt_cp_in_len10.Focus()
            End If
            err_sw = 1
            Exit Sub
        End If

        ' This loop makes one pass per key from 1 to 10 and looks only at the start boxes. After
        ' the pair check, a blank start means a blank length, so the start alone shows whether a
        ' key is used. Keys must be used from key 1 upward with no gap: the first blank key is
        ' kept in sv_stKey, and a filled key after it is an error.
        For ICnt = 1 To 10
            ' DoEvents lets the form handle pending window messages between passes. blCancel_Flg
            ' is then tested, and when it is true the method returns at once without the gap
            ' message.
            System.Windows.Forms.Application.DoEvents()
            If blCancel_Flg Then
                Exit Sub
            End If

            '最初(あるいは強制的に)のキー項目なしのチェック
            If ICnt = 1 Then
                ' Key 1 has no earlier key, so a filled start needs no test. A blank one records
                ' 1, and any later filled key is then reported against key 1. If all ten keys are
                ' blank, sv_stKey is 1 but err_sw stays 0, so the check passes.
                If txt_cp_in_st01.Text = vbNullString Then
                    sv_stKey = 1
                End If
            End If
            If ICnt = 2 Then
                If txt_cp_in_st02.Text = vbNullString Then
                    ' Only the first blank key is kept. Once sv_stKey is set, later blanks leave
                    ' it unchanged, so the message names the earliest gap.
                    If sv_stKey = 0 Then
                        sv_stKey = 2
                    End If
                Else
                    '過去にキーなし(半角スペース)の指定があればエラー
                    If sv_stKey > 0 Then
                        ' A filled key after a blank one is an error. For example, with keys 1 and
                        ' 3 filled and key 2 blank, pass 2 sets sv_stKey to 2 and pass 3 ends up
                        ' here.
                        err_sw = 1
                        ' Assigning 99 to the loop counter ends the loop: Next raises it to 100,
                        ' which is past the bound of 10, so no later key is looked at.
                        ICnt = 99
                    End If
                End If
            End If
            If ICnt = 3 Then
                ' Key 3 follows the same pattern: a blank records 3 only if no earlier key was
                ' blank, and a filled start after a recorded blank fails.
                If txt_cp_in_st03.Text = vbNullString Then
                    If sv_stKey = 0 Then
                        sv_stKey = 3
                    End If
                Else
                    '過去にキーなし(半角スペース)の指定があればエラー
                    If sv_stKey > 0 Then
                        err_sw = 1
                        ICnt = 99
                    End If
                End If
            End If
            ' For key 4, with keys 1 to 3 filled and key 4 blank, sv_stKey becomes 4. A filled key
            ' 5 would then fail, naming key 4.
            If ICnt = 4 Then
                If txt_cp_in_st04.Text = vbNullString Then
                    If sv_stKey = 0 Then
                        sv_stKey = 4
                    End If
                Else
                    '過去にキーなし(半角スペース)の指定があればエラー
                    If sv_stKey > 0 Then
                        err_sw = 1
                        ICnt = 99
                    End If
                End If
            End If
            ' Key 5: blank records 5 when no earlier gap exists; filled after a gap fails.
            If ICnt = 5 Then
                If txt_cp_in_st05.Text = vbNullString Then
                    If sv_stKey = 0 Then
                        sv_stKey = 5
                    End If
                Else
                    '過去にキーなし(半角スペース)の指定があればエラー
                    If sv_stKey > 0 Then
                        err_sw = 1
                        ICnt = 99
                    End If
                End If
            End If
            ' Key 6: blank records 6 when no earlier gap exists; filled after a gap fails.
            If ICnt = 6 Then
                If txt_cp_in_st06.Text = vbNullString Then
                    If sv_stKey = 0 Then
                        sv_stKey = 6
                    End If
                Else
                    '過去にキーなし(半角スペース)の指定があればエラー
                    If sv_stKey > 0 Then
                        err_sw = 1
                        ICnt = 99
                    End If
                End If
            End If
            ' Key 7 records 7 when it is the first blank key.
            If ICnt = 7 Then
                If txt_cp_in_st07.Text = vbNullString Then
                    If sv_stKey = 0 Then
                        sv_stKey = 7
                    End If
                Else
                    '過去にキーなし(半角スペース)の指定があればエラー
                    If sv_stKey > 0 Then
                        err_sw = 1
                    End If
                End If
            End If
            ' For key 8, with keys 1 to 7 filled and key 8 blank, sv_stKey becomes 8. Any filled
            ' key 9 or 10 then fails.
            If ICnt = 8 Then
                If txt_cp_in_st08.Text = vbNullString Then
                    If sv_stKey = 0 Then
                        sv_stKey = 8
                    End If
                Else
                    '過去にキーなし(半角スペース)の指定があればエラー
                    If sv_stKey > 0 Then
                        err_sw = 1
                        ICnt = 99
                    End If
                End If
            End If
            ' Key 9: blank records 9 if it is the first gap. A filled key 9 after an earlier gap
            ' fails.
            If ICnt = 9 Then
                If txt_cp_in_st09.Text = vbNullString Then
                    If sv_stKey = 0 Then
                        sv_stKey = 9
                    End If
                Else
                    '過去にキーなし(半角スペース)の指定があればエラー
                    If sv_stKey > 0 Then
                        err_sw = 1
                        ICnt = 99
                    End If
                End If
            End If
            ' Key 10 can only record a first blank. No key follows it, so sv_stKey = 10 never
            ' leads to an error and has no message branch below.
            If ICnt = 10 Then
                If txt_cp_in_st10.Text = vbNullString Then
                    If sv_stKey = 0 Then
                        sv_stKey = 10
                    End If
                Else
                    '過去にキーなし(半角スペース)の指定があればエラー
                    If sv_stKey > 0 Then
                        err_sw = 1
                        ICnt = 99
                    End If
                End If
            End If
        Next ICnt

        ' err_sw can only be 1 here because of the gap loop, since every earlier failure returned
        ' at once. A gap needs a later filled key, so sv_stKey is then between 1 and 9, and each
        ' of those values has its own branch.
        If err_sw = 1 Then
            ' Both boxes of the first blank key get a red background and its start box takes
            ' focus. The message names that key by its number in parentheses.
            If sv_stKey = 1 Then
                MsgBox("(1)を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st01.BackColor = System.Drawing.Color.Red
                txt_cp_in_len01.BackColor = System.Drawing.Color.Red
                txt_cp_in_st01.Focus()
            End If
            ' Gap starting at key 2: key 2's start and length backgrounds turn red and st02 gets
            ' focus.
            If sv_stKey = 2 Then
                MsgBox("(2)を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st02.BackColor = System.Drawing.Color.Red
                txt_cp_in_len02.BackColor = System.Drawing.Color.Red
                txt_cp_in_st02.Focus()
            End If
            ' Gap starting at key 3: both key 3 boxes turn red and st03 gets focus.
            If sv_stKey = 3 Then
                MsgBox("(3)を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st03.BackColor = System.Drawing.Color.Red
                txt_cp_in_len03.BackColor = System.Drawing.Color.Red
                txt_cp_in_st03.Focus()
            End If
            ' Gap starting at key 4: both key 4 boxes turn red and st04 gets focus.
            If sv_stKey = 4 Then
                MsgBox("(4)を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st04.BackColor = System.Drawing.Color.Red
                txt_cp_in_len04.BackColor = System.Drawing.Color.Red
                txt_cp_in_st04.Focus()
            End If
            ' Gap starting at key 5: both key 5 boxes turn red and st05 gets focus.
            If sv_stKey = 5 Then
                MsgBox("(5)を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st05.BackColor = System.Drawing.Color.Red
                txt_cp_in_len05.BackColor = System.Drawing.Color.Red
                txt_cp_in_st05.Focus()
            End If
            ' Gap starting at key 6: both key 6 boxes turn red and st06 gets focus.
            If sv_stKey = 6 Then
                MsgBox("(6)を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st06.BackColor = System.Drawing.Color.Red
                txt_cp_in_len06.BackColor = System.Drawing.Color.Red
                txt_cp_in_st06.Focus()
            End If
            ' Gap starting at key 7: both key 7 boxes turn red and st07 gets focus.
            If sv_stKey = 7 Then
                MsgBox("(7)を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st07.BackColor = System.Drawing.Color.Red
                txt_cp_in_len07.BackColor = System.Drawing.Color.Red
                txt_cp_in_st07.Focus()
            End If
            ' Gap starting at key 8: both key 8 boxes turn red and st08 gets focus.
            If sv_stKey = 8 Then
                MsgBox("(8)を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st08.BackColor = System.Drawing.Color.Red
                txt_cp_in_len08.BackColor = System.Drawing.Color.Red
                txt_cp_in_st08.Focus()
            End If
            ' Gap starting at key 9, the highest key that can be reported, since only key 10 can
            ' follow it. Both key 9 boxes turn red and st09 gets focus.
            If sv_stKey = 9 Then
                MsgBox("(9)を入力して下さい。", MsgBoxStyle.Critical, "ファイルコンペア")
                txt_cp_in_st09.BackColor = System.Drawing.Color.Red
                txt_cp_in_len09.BackColor = System.Drawing.Color.Red
                txt_cp_in_st09.Focus()
            End If

        End If

    End Sub

End Class
