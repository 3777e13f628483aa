Imports System.IO
Imports Mode = thXX_ReplayTableMaker.ListViewItemComparer.ComparerMode

''' <summary>The rules that the jobs rest on: sorting, replay parsing, config.ini and style files.</summary>
Public Class RuleTests

    ''' <summary>
    ''' The first text becomes the item's own text, sub-item 0, and the rest follow as sub-items 1,
    ''' 2 and on.
    ''' </summary>
    Private Shared Function Item(ParamArray texts() As String) As ListViewItem
        Return New ListViewItem(texts)
    End Function

    <Fact>
    Public Sub Comparer_ComparesByModeAndByTheColumnsOwnMode()
        ' In String mode "10" comes before "9", since '1' sorts before '9'; Integer and Long
        ' compare the numbers, Long for a value past Int32's range; Double and DateTime do the
        ' same for fractions and dates.
        Dim comparer As New ListViewItemComparer(0, SortOrder.Ascending, Mode.String)
        Assert.Equal(-1, comparer.Compare(Item("10"), Item("9")))
        comparer.Mode = Mode.Integer
        Assert.Equal(1, comparer.Compare(Item("10"), Item("9")))
        comparer.Mode = Mode.Long
        Assert.Equal(1, comparer.Compare(Item("10000000000"), Item("9")))
        comparer.Mode = Mode.Double
        Assert.Equal(1, comparer.Compare(Item("0.25"), Item("0")))
        comparer.Mode = Mode.DateTime
        Assert.Equal(-1, comparer.Compare(Item("2005/8/9"), Item("2005/10/1")))

        ' Per-column modes take precedence: column 1 is Integer, so 10 beats 9; column 2 lies past
        ' the array, so Mode, still DateTime, applies and 2005/8/9 comes first.
        comparer.ColumnModes = {Mode.String, Mode.Integer}
        comparer.Column = 1
        Assert.Equal(1, comparer.Compare(Item("", "10"), Item("", "9")))
        comparer.Column = 2
        Assert.Equal(-1, comparer.Compare(Item("", "", "2005/8/9"), Item("", "", "2005/10/1")))
    End Sub

    <Fact>
    Public Sub Comparer_SameColumnFlipsOrderNewColumnKeepsItNoneStays()
        ' The default comparer sorts column 0 ascending, so "a" before "b" gives -1.
        Dim comparer As New ListViewItemComparer()
        Dim a = Item("a", "2"), b = Item("b", "1")
        Assert.Equal(-1, comparer.Compare(a, b))
        ' Setting the same column again flips to descending; a new column, 1, keeps descending, so
        ' "2" against "1" gives -1; setting 1 again flips back to ascending.
        comparer.Column = 0
        Assert.Equal(1, comparer.Compare(a, b))
        comparer.Column = 1
        Assert.Equal(-1, comparer.Compare(a, b))
        comparer.Column = 1
        Assert.Equal(1, comparer.Compare(a, b))
        ' With order None, setting the column does not flip it, and Compare returns 0.
        comparer.Order = SortOrder.None
        comparer.Column = 1
        Assert.Equal(0, comparer.Compare(a, b))
        Assert.Equal(SortOrder.None, comparer.Order)
    End Sub

    <Fact>
    Public Sub ReplayParsing_RightmostPlayerBothCharacterKeysLastVersionWordEasyMode()
        Using w As New Workplace()
            ' The player line holds two keys and the rightmost value, trimmed, is expected; the
            ' version's last word is taken, and a match-character key turns the mode column into
            ' the Match form asserted below.
            w.WriteReplayLines("th9_01.rpy",
                          "1P プレイヤー名" & vbTab & "Bob" & vbTab & "2P プレイヤー名" & vbTab & " Carl ",
                          "ゲームのバージョン" & vbTab & "東方花映塚 ver 1.50a",
                          "モード" & vbTab & "Easy",
                          "使用キャラ" & vbTab & "霊夢",
                          "対戦キャラ" & vbTab & "霊夢 vs 魔理沙")
            ' Here the character keys come in the other order and 咲夜 from the later line is
            ' expected, as the later line also wins in the first file.
            w.WriteReplayLines("th9_02.rpy", "対戦キャラ" & vbTab & "霊夢 vs 魔理沙", "使用キャラ" & vbTab & "咲夜")
            Dim f = w.Start()

            Dim first = f.LView_ReplayFiles.Items(0).SubItems
            Assert.Equal({"Carl", "Match 妖怪 vs 妖怪", "霊夢 vs 魔理沙", "1.50a"},
                         {first(3).Text, first(5).Text, first(6).Text, first(8).Text})
            Assert.Equal("咲夜", f.LView_ReplayFiles.Items(1).SubItems(6).Text)
        End Using
    End Sub

    <Fact>
    Public Sub Config_ValueStartsAfterTheKeyAndABadValueStopsReading()
        Using w As New Workplace()
            ' The folder name holds a backtick; the value runs from after the key's backtick to
            ' the end, so the path stays whole and its one replay, though empty, is listed.
            Dim folder = Path.Combine(w.Root, "rep`1")
            Directory.CreateDirectory(folder)
            File.WriteAllText(Path.Combine(folder, "th9_01.rpy"), "")
            w.WriteConfig(replayFolder:=folder)
            Assert.Equal(1, w.Start().LView_ReplayFiles.Items.Count)
        End Using

        Using w As New Workplace(), d As New Dialogs()
            ' "yes" is no valid boolean for the head key: reading stops with the failure notice,
            ' the output name read before it is kept, and mode 3 after it is not applied.
            w.WriteConfig(outName:="Read.txt", head:="yes", mode:=3)
            Dim f = w.Start()
            Assert.Equal("config.iniの読み込みに失敗しました", d.Messages.Last())
            Assert.Equal("Read.txt", f.TBox_OutputName.Text)
            Assert.True(f.RButton_OutputMode1.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub StyleFile_KeepsBackticksSkipsOtherKeysAndKeepsNameWithoutUnderscore()
        Using w As New Workplace()
            ' The value after the first backtick is kept whole, [Note] is skipped and the missing
            ' [Foot] leaves its box empty; with no underscore in the style name the output name
            ' stays Sample.txt.
            w.WriteStyle("mystyle.rts", "[Head]`a`b", "[Note]`x", "[Mid ]`m")
            Dim f = w.Start()
            Assert.Equal({"a`b", "m", ""}, {f.TBox_HeadCode.Text, f.TBox_MidCode.Text, f.TBox_FootCode.Text})
            Assert.Equal("Sample.txt", f.TBox_OutputName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MatchRow_SplitsModeSidesAndPlayersAndAShortOneStopsTheOutput()
        Using w As New Workplace(), d As New Dialogs()
            ' A row with a match-character key splits its characters and strength on " vs ", and
            ' its mode column takes the Match form.
            w.WriteReplayLines("th9_01.rpy", "モード" & vbTab & "Easy", "対戦キャラ" & vbTab & "霊夢 vs 魔理沙",
                          "初期体力" & vbTab & "3 vs 4")
            Dim f = w.Start()
            f.CBox_HeadCode.Checked = False
            f.CBox_FootCode.Checked = False
            f.TBox_MidCode.Text = "\r_mode_1|\r_mode_2|\r_char_1p|\r_char_2p|\r_stren_1p|\r_stren_2p"
            f.Button_Run.PerformClick()
            Assert.Equal("Match|妖怪 vs 妖怪|霊夢|魔理沙|3|4", File.ReadAllText(Path.Combine(w.Out, "Sample.txt"), Workplace.ShiftJis))

            ' A match-character value without " vs " makes Run fail with the message asserted, and
            ' the output-code group is enabled again afterwards.
            w.WriteReplayLines("th9_02.rpy", "モード" & vbTab & "Match", "対戦キャラ" & vbTab & "霊夢", "初期体力" & vbTab & "3 vs 4")
            f.TSMItem_GetList.PerformClick()
            f.Button_Run.PerformClick()
            Assert.StartsWith("出力処理に失敗しました", d.Messages.Last())
            Assert.True(f.GBox_OutputCode.Enabled)
        End Using
    End Sub
End Class
