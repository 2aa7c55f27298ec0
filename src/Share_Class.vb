''' <summary>
''' Holds public fields for two input file names and one output file name, ten item start and size
''' pairs, two record lengths, arrays of title and detail records, match and unmatch counts and an
''' error flag. It also holds constants for report labels, space padding and a column ruler. The
''' shared LenB and MidB measure and cut strings by Shift_JIS bytes rather than by characters, and
''' Fuc_separate uses LenB as its loop bound. Fuc_hexdata, Fuc_separate and the two path helpers
''' trap errors with On Error, show the error number and text in a message box, and return whatever
''' value they had reached. Only the path helpers also set strCP_FLG_ERR.
''' </summary>
Public Class Share_Class
    '////////////////////////////////////////////////////////////////////////////////
    '   String変数Initialize
    '////////////////////////////////////////////////////////////////////////////////
    '****************************************************
    '　変数定数定義
    '****************************************************

    '*** パラメータ格納変数の初期化 ************************************************
    ' // 相変数
    Public strCP_INFILENAME1 As String        ' // INファイル名１
    Public strCP_INFILENAME2 As String        ' // INファイル名２
    Public strCP_OTFILENAME As String         ' // OUTファイル名
    Public intCP_INFF1 As Integer             ' // INファイルdll番号１
    Public intCP_INFF2 As Integer             ' // INファイルdll番号２
    Public intCP_OTFF As Integer              ' // OUTファイルdll番号
    ''' <summary>
    ''' intCP_st01 to intCP_st10 pair by their number with intCP_len01 to intCP_len10 below.
    ''' </summary>
    Public intCP_st01 As Integer              ' // 項目１　開始位置
    Public intCP_st02 As Integer              ' // 項目２　開始位置
    Public intCP_st03 As Integer              ' // 項目３　開始位置
    Public intCP_st04 As Integer              ' // 項目４　開始位置
    Public intCP_st05 As Integer              ' // 項目５　開始位置
    Public intCP_st06 As Integer              ' // 項目６　開始位置
    Public intCP_st07 As Integer              ' // 項目７　開始位置
    Public intCP_st08 As Integer              ' // 項目８　開始位置
    Public intCP_st09 As Integer              ' // 項目９　開始位置
    Public intCP_st10 As Integer              ' // 項目10　開始位置
    Public intCP_len01 As Integer             ' // 項目１　サイズ
    Public intCP_len02 As Integer             ' // 項目２　サイズ
    Public intCP_len03 As Integer             ' // 項目３　サイズ
    Public intCP_len04 As Integer             ' // 項目４　サイズ
    Public intCP_len05 As Integer             ' // 項目５　サイズ
    Public intCP_len06 As Integer             ' // 項目６　サイズ
    Public intCP_len07 As Integer             ' // 項目７　サイズ
    Public intCP_len08 As Integer             ' // 項目８　サイズ
    Public intCP_len09 As Integer             ' // 項目９　サイズ
    Public intCP_len10 As Integer             ' // 項目10　サイズ
    Public lngCP_REC1 As Long                 ' // レコード長１
    Public lngCP_REC2 As Long                 ' // レコード長２
    Public strCP_TREC1() As String            ' // 退避データ(タイトル)１
    Public strCP_TREC2() As String            ' // 退避データ(タイトル)２
    Public strCP_REC1() As String             ' // データ(明細)1(比較済み)
    Public strCP_REC2() As String             ' // データ(明細)2(比較済み)
    Public strCP_CTREC1() As String           ' // 退避データ(タイトル)
    Public strCP_CREC1() As String            ' // データ(明細)1(比較済み)
    Public intCP_CNO1() As Integer            ' // チェック項目番号
    Public strCP_CUNM1() As String            ' // チェック項目名称
    Public strCP_CTREC2() As String           ' // 退避データ(タイトル)
    Public strCP_CREC2() As String            ' // データ(明細)1(比較済み)
    Public intCP_CNO2() As Integer            ' // チェック項目番号
    Public strCP_CUNM2() As String            ' // チェック項目名称
    Public intCP_MCH_CNT As Integer           ' // 比較一致レコード数
    Public intCP_UNM1_CNT As Integer          ' // 比較不一致レコード数1
    Public intCP_UNM2_CNT As Integer          ' // 比較不一致レコード数2
    ''' <summary>
    ''' Fuc_file_name_get and Fuc_file_path_get set this to "1" when they trap an error, and nothing
    ''' in this class clears it again.
    ''' </summary>
    Public strCP_FLG_ERR As String            ' // エラーフラグ

    Public Const str_FILE As String = "(FILE)"
    Public Const str_BYTE As String = "(BYTE)"
    Public Const str_BYTE2 As String = "byte"
    Public Const str_TOTALREC As String = "TOTAL-RECORD = "
    Public Const strCP_OLD As String = "    OLD "
    Public Const strCP_NEW As String = "    NEW "
    Public Const strCP_OLD_FILE As String = "(OLD)"
    Public Const strCP_NEW_FILE As String = "(NEW)"
    Public Const strCP_MATCH As String = "MATCH = "
    Public Const strCP_UNMATCH As String = "UNMATCH = "

    Public Const strCST_SPC As String = ""
    Public Const strCST_SPC1 As String = " "
    Public Const strCST_SPC2 As String = "  "
    Public Const strCST_SPC4 As String = "    "
    Public Const strCST_SPC5 As String = "     "
    Public Const strCST_SPC8 As String = "        "
    Public Const strCST_SPC9 As String = "         "
    Public Const strCST_SPC13 As String = "             "

    ''' <summary>
    ''' Each label starts on its own column, so 10 begins at column 10 and 100 at column 100. The
    ''' next line repeats 1 to 0 under it, and the two lines together make a 100-column ruler.
    ''' </summary>
    Public Const strCST_MJR10 As String = "         10        20        30        40        50        60        70        80        90        100"
    Public Const strCST_MJR1 As String = "1234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890"
    Public Const strCST_RECORD As String = "RECORD = "

    '****************************************************
    '* Function Name    : LenB             (バイト数)                *
    '****************************************************
    Public Shared Function LenB(ByVal stTarget As String) As Integer
        ' Counts Shift_JIS bytes, so an ASCII letter counts 1 and a full-width character counts 2;
        ' for example, "aあ" gives 3.
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
    End Function

    ''' <summary>
    ''' iStart is a 1-based byte position. The result is iByteSize bytes, or every byte left when
    ''' fewer remain. For example, "abcde" with iStart 2 and size 10 has 5 - 1 = 4 bytes left, so
    ''' the result is "bcde". An iStart beyond the byte length plus one gives a negative count to
    ''' GetString.
    ''' </summary>
    Public Shared Function MidB(ByVal stTarget As String, ByVal iStart As Integer, ByVal iByteSize As Integer) As String

        Dim b() As Byte
        'その指定文字列をコードページ932(シフトJIS)で
        '見た時のバイト数を調べる
        Dim SJisEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        b = SJisEnc.GetBytes(stTarget)
        Dim bCount As Integer = LenB(stTarget)
        ' The bytes left from iStart onward are compared with the requested size, which picks a
        ' full cut or a cut to the end.
        If bCount - (iStart - 1) >= iByteSize Then
            '切り出し長より元の文字列のバイト数が大きいなら
            '切り出し
            MidB = SJisEnc.GetString(b, iStart - 1, iByteSize)
        Else
            '違うなら切り出し長より元の文字列のバイト数が小さいなら
            '切り出し
            MidB = SJisEnc.GetString(b, iStart - 1, bCount - (iStart - 1))
        End If
    End Function
    '****************************************************
    '* Function Name    : fuc_hexdata                    *
    '*                  :  -ファイルレコードの16進数変換*
    '*                  :  -HEX出力                     *
    '****************************************************
    Public Function Fuc_hexdata(ByVal str_REC As String) As String
        ' On any error the message box is shown, and the hex text built up to that point is
        ' returned.
        On Error GoTo Err_EXIT
        Dim str_TEMP As String
        Dim str_REC2 As String
        Dim int_LENREC As Long
        Dim int_CPNT As Long
        ' An empty record skips the loop, so the function returns Nothing, because Fuc_hexdata is
        ' never assigned.
        int_LENREC = Len(str_REC)
        For int_CPNT = 1 To int_LENREC
            ' The hex digits are padded to at least two, so "A" gives "41" and a tab gives "09". Right
            ' keeps at most four digits for each character.
            str_TEMP = Hex(Asc(Mid(str_REC, int_CPNT, 1))).PadLeft(2, "0"c)
            str_REC2 = Right(str_TEMP, 4)
            ' Digits are appended in character order, so "AB" gives "4142".
            Fuc_hexdata = Fuc_hexdata & str_REC2
        Next
        Exit Function
Err_EXIT:
        MsgBox("エラー番号" & CStr(Err.Number) & ":" & Err.Description)
    End Function
    '****************************************************
    '* Function Name    : fuc_separate                    *
    '*                  : RECORDの一文字毎分割+戻し     *
    '****************************************************
    Public Function Fuc_separate(ByVal str_REC As String, ByVal int_NUM As Integer) As String
        On Error GoTo Err_EXIT
        Dim int_RECLEN As Integer

        ' The bound is the Shift_JIS byte count, not the character count. With full-width text the
        ' loop runs past the last character, where Mid returns an empty string and adds nothing.
        int_RECLEN = Share_Class.LenB(str_REC)

        ' An int_NUM below 1 makes Mid raise an error, which jumps to Err_EXIT.
        While int_NUM <= int_RECLEN
            Fuc_separate = Fuc_separate & Mid(str_REC, int_NUM, 1)
            int_NUM = int_NUM + 2
        End While

        Exit Function
Err_EXIT:
        MsgBox("エラー番号" & CStr(Err.Number) & ":" & Err.Description)
    End Function
    '****************************************************
    '* Function Name    : Fuc_file_name_get              *
    '*                  : フルファイル名からファイル名　*
    '*                  : のみ取得                      *
    '****************************************************
    Public Function Fuc_file_name_get(ByVal strCP_FILENAME As String)
        On Error GoTo Err_EXIT

        Dim int_NUM As Integer

        ' InStrRev gives the 1-based position of the last backslash, or 0 if there is none. The
        ' Mid below then keeps everything after it, for example "in.txt" from "C:\data\in.txt", or
        ' the whole name when no backslash exists.
        int_NUM = InStrRev(strCP_FILENAME, "\")
        If int_NUM > 0 And int_NUM = 0 Then
            Fuc_file_name_get = ""
        Else
            '文字列の最後から１文字目を取得する
            Fuc_file_name_get = Mid(strCP_FILENAME, (int_NUM + 1), (Len(strCP_FILENAME) - int_NUM))
        End If

        Exit Function
Err_EXIT:
        MsgBox("エラー番号" & CStr(Err.Number) & ":" & Err.Description)
        strCP_FLG_ERR = "1"
    End Function
    '****************************************************
    '* Function Name    : Fuc_file_path_get              *
    '*                  : フルファイル名からpath　      *
    '*                  : のみ取得                      *
    '****************************************************
    Public Function Fuc_file_path_get(ByVal strCP_FILENAME As String)
        On Error GoTo Err_EXIT

        Dim int_NUM As Integer
        ' The Mid below keeps everything up to and including the last backslash, so
        ' "C:\data\in.txt" gives "C:\data\". A name without a backslash gives a length of 0 and an
        ' empty result.
        int_NUM = InStrRev(strCP_FILENAME, "\")
        If int_NUM > 0 And int_NUM = 0 Then
            Fuc_file_path_get = ""
        Else
            '文字列の最後から１文字目を取得する
            Fuc_file_path_get = Mid(strCP_FILENAME, 1, int_NUM)
        End If

        Exit Function
Err_EXIT:
        MsgBox("エラー番号" & CStr(Err.Number) & ":" & Err.Description)
        strCP_FLG_ERR = "1"
    End Function

    Public blExe_Flg As Boolean


End Class
