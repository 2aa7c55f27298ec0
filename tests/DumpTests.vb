''' <summary>
''' Exercises the dump window the same way the compare tests exercise theirs: a fresh folder and
''' menu per instance, the window taken from the menu, and everything closed and deleted on Dispose.
''' Fill writes in.txt and sets the path and range boxes; Dump adds the press of run under
''' Ui.Answering. The tests compare the report line by line, or check the refusal message and that
''' no report exists.
''' </summary>
Public Class DumpTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "fum-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly outFile As String = Path.Combine(dir, "out.txt")
    ''' <summary>
    ''' Ui.OpenMenu presses START on the splash so the menu is usable before its button is clicked.
    ''' </summary>
    Private ReadOnly menu As Frm_main = Ui.OpenMenu()
    Private ReadOnly lst As Frm_lst

    Public Sub New()
        Directory.CreateDirectory(dir)
        menu.btn_lst.PerformClick()
        ' Read only after the click that opens the window.
        lst = Frm_main.Instance_lst
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        lst.Close()
        menu.Close()
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>Writes the input, lines split at |, unless it is Nothing, and fills the boxes as the dialogs would.</summary>
    Private Sub Fill(content As String, st As String, ed As String)
        Dim inFile = Path.Combine(dir, "in.txt")
        ' With Nothing, in.txt is not written and the box points at a missing file, which the
        ' not-found case relies on.
        If content IsNot Nothing Then File.WriteAllText(inFile, content.Replace("|", vbCrLf))
        lst.txt_lst_in.Text = inFile
        lst.txt_lst_out.Text = outFile
        ' The range option is checked only when a start is given; ed may still be Nothing or
        ' empty.
        lst.chk_lst_option.Checked = st IsNot Nothing
        lst.txt_lst_op_st.Text = st
        lst.txt_lst_op_ed.Text = ed
    End Sub

    ''' <summary>Fills the boxes, presses 実行 and answers the message boxes.</summary>
    Private Function Dump(content As String, st As String, ed As String, answers As DialogResult(), Optional onTick As Action = Nothing) As List(Of String)
        Fill(content, st, ed)
        Return Ui.Answering(Sub() lst.btn_lst_run.PerformClick(), answers, onTick)
    End Function

    <Fact>
    Public Sub Whole_file_is_dumped_with_rulers_segments_and_footer()
        ' 120 characters, so the record is split into segments of 100, and the second segment is
        ' labelled 0101.
        Dim longLine = String.Concat(Enumerable.Repeat("0123456789", 12))
        Dim msgs = Dump("ABC|" & longLine & "|xyz|Q", Nothing, Nothing, {DialogResult.Yes, DialogResult.No})
        Assert.Equal("ファイルダンプが完了しました。" & vbCrLf & "結果ファイルのあるフォルダを開きますか？", msgs.Last())
        Dim ruler = {"         " & Share_Class.strCST_MJR10, "         " & Share_Class.strCST_MJR1}
        ' The byte header shows the longest record, 120 here.
        Dim expected As New List(Of String) From {"", " (FILE)" & Path.Combine(dir, "in.txt"), " (BYTE)120byte", ""}
        expected.AddRange(ruler)
        expected.AddRange({"", "  RECORD = 1", "    0001 ABC", "         444", "         123", ""})
        expected.AddRange({"  RECORD = 2", "    0001 " & longLine.Substring(0, 100),
                           "         " & New String("3"c, 100), "         " & String.Concat(Enumerable.Repeat("0123456789", 10)), ""})
        expected.AddRange({"    0101 " & longLine.Substring(100), "         " & New String("3"c, 20), "         01234567890123456789", ""})
        expected.AddRange({"  RECORD = 3", "    0001 xyz", "         777", "         89A", ""})
        ' The ruler is expected again before the fourth record.
        expected.AddRange(ruler)
        expected.AddRange({"", "  RECORD = 4", "    0001 Q", "         5", "         1", "", ""})
        Dim report = File.ReadAllLines(outFile)
        Assert.Equal(expected, report.Take(expected.Count))
        Assert.EndsWith("in.txt  TOTAL-RECORD = 00004", report.Last())
        ' The footer is the only line after the expected ones.
        Assert.Equal(expected.Count + 1, report.Length)
        Assert.True(lst.btn_lst_run.Enabled)
    End Sub

    <Fact>
    Public Sub A_character_below_h10_keeps_two_hex_digits()
        Dump("A" & vbTab & "B", Nothing, Nothing, {DialogResult.Yes, DialogResult.No})
        ' Tab is hex 09, so its column shows 0 above 9 rather than a single digit; 'A' and 'B'
        ' show 4/1 and 4/2.
        Assert.Equal({"    0001 A" & vbTab & "B", "         404", "         192"}, File.ReadAllLines(outFile).Skip(8).Take(3))
    End Sub

    <Fact>
    Public Sub Range_dumps_only_its_lines_with_their_numbers()
        Dim lines = "L1|L2|L3|L4|longest5"
        ' The range 2 to 3 dumps only those records. Yet the byte header is 8, the length of
        ' "longest5" outside the range, and the total still counts all 5 records.
        Dump(lines, "2", "3", {DialogResult.Yes, DialogResult.No})
        Dim report = File.ReadAllLines(outFile)
        Assert.Equal({"  RECORD = 2", "  RECORD = 3"}, report.Where(Function(l) l.StartsWith("  RECORD")))
        Assert.Equal(" (BYTE)8byte", report(2))
        Assert.EndsWith("TOTAL-RECORD = 00005", report.Last())

        ' An empty end runs from the start to the last record.
        Dump(lines, "4", "", {DialogResult.Yes, DialogResult.No})
        Assert.Equal({"  RECORD = 4", "  RECORD = 5"}, File.ReadAllLines(outFile).Where(Function(l) l.StartsWith("  RECORD")))
    End Sub

    <Fact>
    Public Sub Cancel_stops_the_run_and_gives_the_buttons_back()
        Dim lines = String.Join("|", Enumerable.Range(1, 3000).Select(Function(i) "line" & i))
        Dim pressed As Boolean
        Dim msgs = Dump(lines, Nothing, Nothing, {DialogResult.Yes, DialogResult.Yes},
                        Sub() If lst.btn_lst_can.Enabled AndAlso Not pressed Then pressed = True : lst.btn_lst_can.PerformClick())
        Assert.Equal({"処理を中止しますか？", "処理を中断しました。"}, msgs.Skip(1))
        Assert.True(lst.btn_lst_run.Enabled)
        Assert.False(lst.btn_lst_can.Enabled)
        Assert.False(File.Exists(outFile))
    End Sub

    ''' <summary>Each wrong input stops the run with its message and writes nothing.</summary>
    <Theory>
    <InlineData(Nothing, "out", Nothing, Nothing, "ファイルダンプを取得するファイルを指定して下さい。")>
    <InlineData(Nothing, "in", Nothing, Nothing, "格納結果ファイルを指定して下さい。")>
    <InlineData("A", "in out", "", Nothing, "出力範囲を指定して下さい。")>
    <InlineData("A", "in out", "a", Nothing, "指定した値に誤りがあります。")>
    <InlineData("A", "in out", "0", Nothing, "指定した値に誤りがあります。")>
    <InlineData("A", "in out", "100000", Nothing, "指定した値に誤りがあります。")>
    <InlineData("A", "in out", "3", "2", "出力範囲の値に誤りがあります。")>
    <InlineData("A|B", "in out", "3", "", "出力範囲指定(開始件数)が不正です。")>
    <InlineData(Nothing, "in out", Nothing, Nothing, "ファイルダンプを取得するファイルが存在しません。")>
    <InlineData("", "in out", Nothing, Nothing, "入力ファイルが０件です。")>
    <InlineData("A||B", "in out", Nothing, Nothing, "入力レコード内容にゼロバイトのレコードがあります。")>
    Public Sub Wrong_input_is_refused_with_its_message(content As String, boxes As String, st As String, ed As String, message As String)
        Fill(content, st, ed)
        ' boxes chooses which path boxes stay filled: a value without "in" empties the input box,
        ' and one without "out" empties the result box.
        If Not boxes.Contains("in") Then lst.txt_lst_in.Text = ""
        If Not boxes.Contains("out") Then lst.txt_lst_out.Text = ""
        ' Ui.Answering is called directly so the cleared boxes are not filled again by Dump.
        Dim msgs = Ui.Answering(Sub() lst.btn_lst_run.PerformClick(), {DialogResult.Yes})
        Assert.Equal(message, msgs.Last())
        Assert.False(File.Exists(outFile))
        Assert.True(lst.btn_lst_run.Enabled)
    End Sub

End Class
