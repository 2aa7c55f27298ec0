''' <summary>
''' Drives the compare window through its boxes and buttons, then checks either the report it writes
''' or the message that refuses the input. Each test instance gets its own temporary folder and its
''' own menu. The constructor opens the compare window from that menu, and Dispose closes both
''' windows and deletes the folder. Compare writes the two inputs, fills every key box and presses
''' run inside Ui.Answering, which answers each message box in turn and returns their texts. The
''' tests then read the report file or check that none was written.
''' </summary>
Public Class CompareTests
    Implements IDisposable

    ''' <summary>
    ''' A new GUID per instance keeps the folders of different tests apart; the three paths below
    ''' are built from this field, so it must be declared first.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "fum-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly oldFile As String = Path.Combine(dir, "old.txt")
    Private ReadOnly newFile As String = Path.Combine(dir, "new.txt")
    Private ReadOnly outFile As String = Path.Combine(dir, "out.txt")
    Private ReadOnly menu As Frm_main = Ui.OpenMenu()
    Private ReadOnly cp As Frm_cp_01

    Public Sub New()
        Directory.CreateDirectory(dir)
        menu.btn_cp.PerformClick()
        ' The window is read from Frm_main.Instance_cp only after the menu button has been
        ' pressed.
        cp = Frm_main.Instance_cp
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cp.Close()
        menu.Close()
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Writes the two files (lines split at |, none when Nothing), fills the boxes as the dialogs
    ''' would, keys as "start,length;start,length", the 件数指定 box when count is given, then
    ''' presses 実行 and answers the message boxes.
    ''' </summary>
    Private Function Compare(oldLines As String, newLines As String, keys As String, count As String,
                             answers As DialogResult(), Optional onTick As Action = Nothing) As List(Of String)
        ' When a side is Nothing its file is not written, so its box names a path that does not
        ' exist; an empty string writes an empty file.
        If oldLines IsNot Nothing Then File.WriteAllText(oldFile, oldLines.Replace("|", vbCrLf))
        If newLines IsNot Nothing Then File.WriteAllText(newFile, newLines.Replace("|", vbCrLf))
        cp.txt_cp_in_01.Text = oldFile
        cp.txt_cp_in_02.Text = newFile
        cp.txt_cp_out.Text = outFile
        ' For "1,2;4,1", pairs is ("1,2","4,1"): key 1 gets start 1 and length 2, key 2 gets start
        ' 4 and length 1, and keys 3 to 10 split "," into two empty strings. For Nothing, pairs is
        ' {""}, so key 1 is left empty too.
        Dim pairs = If(keys, "").Split(";"c)
        For n = 1 To 10
            Dim pair = If(n <= pairs.Length, pairs(n - 1), ",").Split(","c)
            cp.Controls.Find("txt_cp_in_st" & n.ToString("00"), True)(0).Text = pair(0)
            ' A pair without a comma, as in "1", has one part and leaves the length box empty.
            cp.Controls.Find("txt_cp_in_len" & n.ToString("00"), True)(0).Text = If(pair.Length > 1, pair(1), "")
        Next
        ' Nothing leaves 件数指定 unchecked with an empty box, while "" checks it with an empty box;
        ' the theory uses the second case for the missing-count message.
        cp.CheckBox1.Checked = count IsNot Nothing
        cp.TextBox1.Text = count
        Return Ui.Answering(Sub() cp.btn_cp_run.PerformClick(), answers, onTick)
    End Function

    ''' <summary>The lines of the report that number its entries.</summary>
    Private Function Entries() As String()
        ' Entry numbers are the only non-empty lines made of digits alone; ruler lines start with
        ' spaces and are skipped.
        Return File.ReadAllLines(outFile).Where(Function(l) l <> "" AndAlso l.All(AddressOf Char.IsDigit)).ToArray()
    End Function

    <Fact>
    Public Sub Whole_lines_are_compared_into_old_and_new_blocks()
        ' The first box is answered Yes and the completion question No, so no folder is opened.
        Dim msgs = Compare("AAAA|BBBB|CCCC|DDDD", "AAAA|BXBB|CCCC", Nothing, Nothing, {DialogResult.Yes, DialogResult.No})
        Assert.Equal("コンペアが完了しました。" & vbCrLf & "結果ファイルのあるフォルダを開きますか？", msgs.Last())
        Dim report = File.ReadAllLines(outFile)
        Assert.Equal({"", "  (OLD)" & oldFile, "  (NEW)" & newFile, "",
                      "                      10        20        30        40        50        60        70        80        90        100",
                      "             1234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890",
                      "1",
                      "    RECORD = 2", "    OLD 0001 BBBB", "             4444", "             2222", "              *  ",
                      "    RECORD = 2", "    NEW 0001 BXBB", "             4544", "             2822", "              *  ",
                      "2",
                      "    RECORD = 4", "    OLD 0001 DDDD", "             4444", "             4444", "             **",
                      "", ""}, report.Take(report.Length - 3))
        ' OLD has 4 records with 2 matches, so 2 unmatched; NEW has 3 records, 2 matching and 1
        ' not.
        Assert.EndsWith("old.txt  RECORD =  00004  MATCH =  00002  UNMATCH =  00002", report(report.Length - 3))
        Assert.EndsWith("new.txt  RECORD =  00003  MATCH =  00002  UNMATCH =  00001", report.Last())
        Assert.True(cp.btn_cp_run.Enabled)
    End Sub

    <Fact>
    Public Sub Key_sorted_files_are_merged_on_one_or_two_keys()
        ' With key columns 1 to 2, 02 pairs with 02 and shows one differing column, 03 exists only
        ' in OLD, and 04 only in NEW. The ruler reappears in the report before entry 3.
        Compare("01AAAA|02BBBB|03CCCC|05EEEE", "01AAAA|02BXBB|04DDDD|05EEEE", "1,2", Nothing, {DialogResult.Yes, DialogResult.No})
        Dim report = File.ReadAllLines(outFile)
        Assert.Equal({"    RECORD = 2", "    OLD 0001 02BBBB", "             334444", "             022222", "                *  ",
                      "    RECORD = 2", "    NEW 0001 02BXBB", "             334544", "             022822", "                *  ",
                      "2", "    RECORD = 3", "    OLD 0001 03CCCC", "             334444", "             033333", "             ",
                      "", "                      10        20        30        40        50        60        70        80        90        100",
                      "             1234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890",
                      "3", "    RECORD = 3", "    NEW 0001 04DDDD"}, report.Skip(7).Take(22))
        Assert.EndsWith("RECORD =  00004  MATCH =  00002  UNMATCH =  00002", report.Last())

        ' The second key orders 01-A before 01+B, so 01-A stands alone and 01-B pairs with 01+B.
        Compare("01-A|01-B", "01+B", "1,2;4,1", Nothing, {DialogResult.Yes, DialogResult.No})
        report = File.ReadAllLines(outFile)
        Assert.Equal({"1", "    RECORD = 1", "    OLD 0001 01-A"}, report.Skip(6).Take(3))
        ' '-' is hex 2D and '+' is 2B, so only column 3 differs, and the two records count as
        ' unmatched though their first key is equal.
        Assert.Equal({"2", "    RECORD = 2", "    OLD 0001 01-B", "             3324", "             01D2", "               * ",
                      "    RECORD = 1", "    NEW 0001 01+B"}, report.Skip(12).Take(8))
        Assert.EndsWith("RECORD =  00002  MATCH =  00000  UNMATCH =  00002", report(report.Length - 3))

        ' 件数指定 stops the report after that many entries.
        Compare("01AAAA|02BBBB|03CCCC|05EEEE", "01AAAA|02BXBB|04DDDD|05EEEE", "1,2", "1", {DialogResult.Yes, DialogResult.No})
        ' Entries() holds only "1", so the report stops after its first entry.
        Assert.Equal({"1"}, Entries())
    End Sub

    <Fact>
    Public Sub Cancel_stops_the_run_and_gives_the_buttons_back()
        ' 3000 records keep the run going long enough for a tick to find the cancel button
        ' enabled.
        Dim lines = String.Join("|", Enumerable.Range(1, 3000).Select(Function(i) i.ToString("00000")))
        Dim pressed As Boolean
        ' The flag presses cancel only once. The first Yes answers the opening box and the second
        ' confirms the cancel question; the closing notice then gets OK.
        Dim msgs = Compare(lines, lines, Nothing, Nothing, {DialogResult.Yes, DialogResult.Yes},
                           Sub() If cp.btn_cp_can.Enabled AndAlso Not pressed Then pressed = True : cp.btn_cp_can.PerformClick())
        Assert.Equal({"処理を中止しますか？", "処理を中断しました。"}, msgs.Skip(1))
        Assert.True(cp.btn_cp_run.Enabled)
        Assert.False(cp.btn_cp_can.Enabled)
        ' A cancelled run leaves no report behind.
        Assert.False(File.Exists(outFile))
    End Sub

    ''' <summary>Each wrong input, found before or during the run, stops it with its message and writes nothing.</summary>
    <Theory>
    <InlineData("A", "A", "1.5,1", Nothing, "整数を入力して下さい。")>
    <InlineData("A", "A", "1,a", Nothing, "整数を入力して下さい。")>
    <InlineData("A", "A", "1e3,1", Nothing, "整数を入力して下さい。")>
    <InlineData("A", "A", "0,1", Nothing, "ゼロより大きい値を入力して下さい。")>
    <InlineData("A", "A", "1,", Nothing, "長さを入力して下さい。")>
    <InlineData("A", "A", ",1", Nothing, "開始桁を入力して下さい。")>
    <InlineData("A", "A", "1,1;,;1,1", Nothing, "(2)を入力して下さい。")>
    <InlineData("A", "A", Nothing, "", "出力比較結果件数を指定して下さい。")>
    <InlineData("A", "A", Nothing, "0", "指定した値に誤りがあります。")>
    <InlineData("A", "A", Nothing, "1.5", "整数を入力して下さい。")>
    <InlineData("A", "A", Nothing, "1e3", "指定した値に誤りがあります。")>
    <InlineData(Nothing, "A", Nothing, Nothing, "比較元ファイル(OLD)が存在しません。")>
    <InlineData("A", Nothing, Nothing, Nothing, "比較先ファイル(NEW)が存在しません。")>
    <InlineData("", "A", Nothing, Nothing, "比較元ファイル(OLD)が０件です。")>
    <InlineData("AB|A", "AB", Nothing, Nothing, "比較元ファイル(OLD)のレコードレングスが統一されていません。")>
    <InlineData("AB", "AB|A", Nothing, Nothing, "比較先ファイル(NEW)のレコードレングスが統一されていません。")>
    <InlineData("AB", "ABC", Nothing, Nothing, "比較元ファイル(OLD)、比較先ファイル(NEW)のレコードレングスが一致しません。")>
    <InlineData("AB", "AB", "2,2", Nothing, "キー項目（１）の開始桁・長さがオーバーしています。")>
    Public Sub Wrong_input_is_refused_with_its_message(oldLines As String, newLines As String, keys As String, count As String, message As String)
        ' Only the first box is answered Yes, and later ones get OK. The refusal must be the last
        ' text recorded, whether it was found before the run or during it.
        Dim msgs = Compare(oldLines, newLines, keys, count, {DialogResult.Yes})
        Assert.Equal(message, msgs.Last())
        Assert.False(File.Exists(outFile))
        Assert.True(cp.btn_cp_run.Enabled)
        ' Both buttons are usable again after a refusal.
        Assert.True(cp.btn_cp_end.Enabled)
    End Sub

End Class
