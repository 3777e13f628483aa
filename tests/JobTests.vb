Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>One test for each job of the main window, worked through its controls.</summary>
Public Class JobTests

    ''' <summary>
    ''' Reads the file-name column, sub-item 1, of every row in the order the ListView shows them,
    ''' so asserts on it check both which replays are listed and how they are sorted.
    ''' </summary>
    Private Shared Function Names(form As Form1) As String()
        Return form.LView_ReplayFiles.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text).ToArray()
    End Function

    ''' <summary>
    ''' Single throws when no row or more than one row carries the name, so a missing or doubled
    ''' listing fails the test here rather than at a later assert.
    ''' </summary>
    Private Shared Function Row(form As Form1, name As String) As ListViewItem
        Return form.LView_ReplayFiles.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = name)
    End Function

    ''' <summary>
    ''' Every row is visited and set to selected or not, so the rows end up selected exactly as
    ''' named; calling it with no names clears the selection.
    ''' </summary>
    Private Shared Sub SelectRows(form As Form1, ParamArray names() As String)
        For Each item As ListViewItem In form.LView_ReplayFiles.Items
            item.Selected = names.Contains(item.SubItems(1).Text)
        Next
    End Sub

    ''' <summary>Raises a header click, as the ListView does when the user clicks the header.</summary>
    Private Shared Sub ClickColumn(form As Form1, column As Integer)
        ' OnColumnClick is protected, so reflection calls it on the list itself; it raises
        ' ColumnClick just as a header click would, and the form's own handler does the sorting.
        GetType(ListView).GetMethod("OnColumnClick", BindingFlags.Instance Or BindingFlags.NonPublic) _
            .Invoke(form.LView_ReplayFiles, {New ColumnClickEventArgs(column)})
    End Sub

    <Fact>
    Public Sub Start_RestoresSettingsListStylesAndMacros()
        ' Workplace(False) skips the default config so the next line can write one with other
        ' values; the Dialogs with an empty queue would answer OK to any box and record it, which
        ' the final Assert.Empty rules out.
        Using w As New Workplace(False), d As New Dialogs()
            w.WriteConfig(outName:="Result.txt", footKey:="False", mode:=3, autoExtension:=0)
            w.WriteReplay("th9_01.rpy", "2005/08/15 12:34", "Alice", "Story", "霊夢")
            w.WriteReplay("th9_02.rpy", "2005/09/01 08:00", "Bob", "Match 人間 vs 人間", "魔理沙 vs 咲夜")
            ' The two [Head] lines are expected back as two lines of the head box, the [Mid ] and
            ' [Foot] lines as single lines.
            w.WriteStyle("mystyle.rts", "[Head]`H1", "[Head]`H2", "[Mid ]`M", "[Foot]`F")
            w.WriteStyle("table_html.rts", "[Head]`<table>")
            Dim f = w.Start()

            Assert.Equal(w.Replays, f.Label_ReplayFolderPath.Text)
            Assert.Equal(w.Out, f.Label_OutputFolderPath.Text)
            Assert.Equal("Result.txt", f.TBox_OutputName.Text)
            Assert.True(f.CBox_HeadCode.Checked)
            Assert.False(f.CBox_MidCode.Checked)
            Assert.True(f.CBox_FootCode.Checked)
            ' Mode 3 and AutoExtension 0 from the config select the third output mode and the Off
            ' button.
            Assert.True(f.RButton_OutputMode3.Checked)
            Assert.True(f.RButton_AutoExtension_Off.Checked)
            Assert.Equal(2, f.LView_ReplayFiles.Items.Count)
            Assert.Equal({"H1", "H2"}, f.TBox_HeadCode.Lines)
            Assert.Equal("M", f.TBox_MidCode.Text)
            Assert.Equal("F", f.TBox_FootCode.Text)
            ' mystyle.rts fills the code boxes at start but is not offered in the style list; only
            ' the other .rts file is.
            Assert.Equal({"table_html.rts"}, f.CBox_StyleFiles.Items.Cast(Of String)())
            ' The macro labels and the encoding box hold fixed start-up values, checked here by
            ' two sample labels and the default encoding.
            Assert.Equal("\s_fpath", f.Label_OCode1.Text)
            Assert.Equal("\r_ver", f.Label_OCode15.Text)
            Assert.Equal("：バージョン", f.Label_OCode15_Text.Text)
            Assert.Equal("Shift-JIS", f.CBox_CharCode.Text)
            Assert.Empty(d.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ReplayList_ReadsEachReplayAndRefetches()
        ' The default config points at the "rep" folder, where three files are written but only
        ' one is expected in the list.
        Using w As New Workplace()
            w.WriteReplay("th9_02.rpy", "2005/09/01 08:00", "Bob", "Match 人間 vs 人間", "魔理沙 vs 咲夜", "3 vs 4")
            w.WriteReplay("other.rpy", "2005/09/01 08:00", "X", "Story", "霊夢")
            w.WriteReplay("th9_03.txt", "2005/09/01 08:00", "X", "Story", "霊夢")
            Dim f = w.Start()

            Dim item = Row(f, "th9_02.rpy")
            ' A row has eleven sub-items: full path, file name, play time, player, difficulty,
            ' mode, characters, strength, the last word of the version line, and two empty ones.
            Assert.Equal({Path.Combine(w.Replays, "th9_02.rpy"), "th9_02.rpy", "2005/09/01 08:00", "Bob", "Normal",
                          "Match 人間 vs 人間", "魔理沙 vs 咲夜", "3 vs 4", "ver1.50a", "", ""},
                         item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
            ' other.rpy, with another prefix, and th9_03.txt, with another extension, are both
            ' left out, so only th9_02.rpy is listed.
            Assert.Single(Names(f))

            w.WriteReplay("th9_04.rpy", "2005/09/02 08:00", "Dan", "Story", "霊夢")
            ' The Get List item rereads the folder, so a replay written after start appears; the
            ' row order is not what is tested, hence the OrderBy.
            f.TSMItem_GetList.PerformClick()
            Assert.Equal({"th9_02.rpy", "th9_04.rpy"}, Names(f).OrderBy(Function(n) n))
        End Using
    End Sub

    <Fact>
    Public Sub SelectingARow_ShowsItsDetails()
        Using w As New Workplace()
            w.WriteReplay("th9_01.rpy", "2005/08/15 12:34", "Alice", "Story", "霊夢")
            Dim f = w.Start()
            ' DoEvents lets the selection change be handled before the labels are read.
            f.LView_ReplayFiles.Items(0).Selected = True
            Application.DoEvents()

            ' The eight labels show sub-items 1 to 8 of the selected row, from file name to
            ' version.
            Assert.Equal({"th9_01.rpy", "2005/08/15 12:34", "Alice", "Normal", "Story", "霊夢", "5 vs 5", "ver1.50a"},
                         {f.Label_SubItem1.Text, f.Label_SubItem2.Text, f.Label_SubItem3.Text, f.Label_SubItem4.Text,
                          f.Label_SubItem5.Text, f.Label_SubItem6.Text, f.Label_SubItem7.Text, f.Label_SubItem8.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ColumnClick_SortsPlayTimeAsDateAndReversesOnSecondClick()
        Using w As New Workplace()
            w.WriteReplay("th9_a.rpy", "2005/10/01 09:00", "A", "Story", "霊夢")
            w.WriteReplay("th9_b.rpy", "2005/8/9 10:00", "B", "Story", "霊夢")
            w.WriteReplay("th9_c.rpy", "2005/12/24 23:00", "C", "Story", "霊夢")
            Dim f = w.Start()

            ' Sorting the play-time column as dates puts 2005/8/9 first; as plain strings it would
            ' come last, since '8' sorts after the '1' of "2005/10/01" and "2005/12/24".
            ClickColumn(f, 2)
            Assert.Equal({"th9_b.rpy", "th9_a.rpy", "th9_c.rpy"}, Names(f))
            ' A second click on the same column reverses the order.
            ClickColumn(f, 2)
            Assert.Equal({"th9_c.rpy", "th9_a.rpy", "th9_b.rpy"}, Names(f))
        End Using
    End Sub

    <Fact>
    Public Sub ClearList_EmptiesTheList()
        Using w As New Workplace()
            w.WriteReplay("th9_01.rpy", "2005/08/15 12:34", "Alice", "Story", "霊夢")
            Dim f = w.Start()
            f.TSMItem_ClearList.PerformClick()
            Assert.Empty(f.LView_ReplayFiles.Items)
        End Using
    End Sub

    <Fact>
    Public Sub RemoveFromList_DropsSelectedRowsOnlyAndSaysWhenNoneSelected()
        Using w As New Workplace()
            For Each name In {"th9_01.rpy", "th9_02.rpy", "th9_03.rpy"}
                w.WriteReplay(name, "2005/08/15 12:34", "Alice", "Story", "霊夢")
            Next
            Dim f = w.Start()
            SelectRows(f, "th9_01.rpy", "th9_03.rpy")
            ' Removing from the list drops only the selected rows and leaves their files on disk,
            ' as the next assert checks.
            f.TSMItem_ItemRemove.PerformClick()
            Assert.Equal({"th9_02.rpy"}, Names(f))
            Assert.True(File.Exists(Path.Combine(w.Replays, "th9_01.rpy")))

            Using d As New Dialogs()
                ' With nothing selected the same item shows one box, the no-selection notice, and
                ' keeps the list as it was.
                SelectRows(f)
                f.TSMItem_ItemRemove.PerformClick()
                Assert.Equal({"ファイルが選択されていません"}, d.Messages)
            End Using
            Assert.Equal({"th9_02.rpy"}, Names(f))
        End Using
    End Sub

    <Fact>
    Public Sub RemoveFromDisk_DeletesAfterYesKeepsOnNoRefusesReadOnly()
        Using w As New Workplace()
            Dim one = w.WriteReplay("th9_01.rpy", "2005/08/15 12:34", "Alice", "Story", "霊夢")
            Dim two = w.WriteReplay("th9_02.rpy", "2005/08/15 12:34", "Alice", "Story", "霊夢")
            Dim three = w.WriteReplay("th9_03.rpy", "2005/08/15 12:34", "Alice", "Story", "霊夢")
            ' The third replay is made read-only so the last part can check that deletion refuses
            ' it; Workplace.Dispose clears the attribute before deleting the folder.
            File.SetAttributes(three, FileAttributes.ReadOnly)
            Dim f = w.Start()

            ' The first box, the delete confirmation, is answered No, and the notice that follows
            ' is acknowledged with OK; the last message recorded is that notice.
            Using d As New Dialogs("No", "OK")
                SelectRows(f, "th9_01.rpy")
                f.TSMItem_FileRemove.PerformClick()
                Assert.Equal("削除を中止しました", d.Messages.Last())
            End Using
            Assert.True(File.Exists(one))

            ' Answering Yes deletes both selected files and drops their rows.
            Using New Dialogs("Yes")
                SelectRows(f, "th9_01.rpy", "th9_02.rpy")
                f.TSMItem_FileRemove.PerformClick()
            End Using
            Assert.False(File.Exists(one) OrElse File.Exists(two))
            Assert.Equal({"th9_03.rpy"}, Names(f))

            ' Yes is followed by a notice that the file is read-only; the file and its row both
            ' stay.
            Using d As New Dialogs("Yes", "OK")
                SelectRows(f, "th9_03.rpy")
                f.TSMItem_FileRemove.PerformClick()
                Assert.Equal("読み取り専用に設定されているため削除できません", d.Messages.Last())
            End Using
            Assert.True(File.Exists(three))
            Assert.Equal({"th9_03.rpy"}, Names(f))
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingReplayFolder_ListsItAndCancelKeepsTheOld()
        Using w As New Workplace()
            w.WriteReplay("th9_01.rpy", "2005/08/15 12:34", "Alice", "Story", "霊夢")
            Dim other = Path.Combine(w.Root, "rep2")
            Directory.CreateDirectory(other)
            ' The second folder's replay holds only a player line, yet it is expected to be
            ' listed.
            File.WriteAllText(Path.Combine(other, "th9_09.rpy"), "プレイヤー名" & vbTab & "Eve", Workplace.ShiftJis)
            Dim f = w.Start()

            ' The folder dialog opens on SelectedPath, so setting it first and answering OK makes
            ' that folder the choice; the button and the menu item open the same dialog.
            f.FBDialog_ReplayFolder.SelectedPath = other
            Using New Dialogs("OK")
                f.Button_ReplayFolderPath.PerformClick()
            End Using
            Assert.Equal(other, f.Label_ReplayFolderPath.Text)
            Assert.Equal({"th9_09.rpy"}, Names(f))

            f.FBDialog_ReplayFolder.SelectedPath = w.Replays
            Using New Dialogs("OK")
                f.TSMItem_SelectRpyFolder.PerformClick()
            End Using
            Assert.Equal({"th9_01.rpy"}, Names(f))

            f.FBDialog_ReplayFolder.SelectedPath = other
            ' Cancel closes the folder dialog and a notice follows; the label and list keep the
            ' previous folder.
            Using d As New Dialogs("Cancel", "OK")
                f.Button_ReplayFolderPath.PerformClick()
                Assert.Equal("キャンセルしました", d.Messages.Last())
            End Using
            Assert.Equal(w.Replays, f.Label_ReplayFolderPath.Text)
            Assert.Equal({"th9_01.rpy"}, Names(f))
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingOutputFolder_SetsWhereTheOutputGoes()
        Using w As New Workplace()
            Dim other = Path.Combine(w.Root, "out2")
            Directory.CreateDirectory(other)
            Dim f = w.Start()

            ' The menu item and the button both choose the output folder; the last choice, out2,
            ' is where Run writes.
            f.FBDialog_OutputFolder.SelectedPath = w.Root
            Using New Dialogs("OK")
                f.TSMItem_SelectOutFolder.PerformClick()
            End Using
            Assert.Equal(w.Root, f.Label_OutputFolderPath.Text)

            f.FBDialog_OutputFolder.SelectedPath = other
            Using New Dialogs("OK")
                f.Button_OutputFolderPath.PerformClick()
            End Using
            ' Run is clicked outside any Dialogs, so a modal box here would block the test;
            ' Sample.txt, the default name, does not yet exist in out2.
            f.Button_Run.PerformClick()
            Assert.True(File.Exists(Path.Combine(other, "Sample.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub StyleBox_LoadsTemplatesAfterOkKeepsThemOnCancel()
        Using w As New Workplace()
            w.WriteStyle("mystyle.rts", "[Head]`mine", "[Mid ]`mine", "[Foot]`mine")
            w.WriteStyle("list_csv.rts", "[Head]`h,h", "[Mid ]`m,m", "[Foot]`f,f")
            w.WriteStyle("table_html.rts", "[Head]`<table>", "[Mid ]`<tr>", "[Mid ]`</tr>", "[Foot]`</table>")
            Dim f = w.Start()
            ' The style box is expected to list two files, mystyle.rts being left out, so their
            ' indices are 0 and 1.
            Dim html = f.CBox_StyleFiles.Items.IndexOf("table_html.rts")

            ' Choosing a style asks before loading; Cancel leaves the boxes as mystyle.rts filled
            ' them and records the interrupted-load notice.
            Using d As New Dialogs("Cancel", "OK")
                f.CBox_StyleFiles.SelectedIndex = html
                Assert.Equal("読み込みを中断しました", d.Messages.Last())
            End Using
            Assert.Equal("mine", f.TBox_HeadCode.Text)

            Using d As New Dialogs("OK")
                ' 1 - html picks the other entry, 0 when html is at 1 and the reverse, so
                ' list_csv.rts is chosen whichever order the box uses.
                f.CBox_StyleFiles.SelectedIndex = 1 - html
                ' Only the confirmation appears when OK loads the style.
                Assert.Single(d.Messages)
            End Using
            Assert.Equal({"h,h", "m,m", "f,f"}, {f.TBox_HeadCode.Text, f.TBox_MidCode.Text, f.TBox_FootCode.Text})
            ' The part of the style name after the underscore, csv, becomes the output extension,
            ' since the default config turns AutoExtension on.
            Assert.Equal("Sample.csv", f.TBox_OutputName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SaveCode_WritesMyStyleAfresh()
        Using w As New Workplace()
            Dim f = w.Start()
            f.TBox_HeadCode.Text = "見出し  "
            f.TBox_MidCode.Text = "m1" & vbCrLf & "m2"
            f.TBox_FootCode.Text = "f"
            ' Saving twice checks that mystyle.rts is written afresh each time, not appended to,
            ' so each line appears once.
            f.Button_SaveCode.PerformClick()
            f.Button_SaveCode.PerformClick()

            ' Blank lines are filtered out before comparing; the head text loses its trailing
            ' spaces and each mid line gets its own [Mid ] key.
            Assert.Equal({"[Head]`見出し", "[Mid ]`m1", "[Mid ]`m2", "[Foot]`f"},
                         File.ReadAllLines(Path.Combine(w.Root, "style", "mystyle.rts"), Workplace.ShiftJis).Where(Function(l) l <> ""))
            Assert.Equal("設定の保存が完了しました", f.Label_Information.Text)
            ' A second window reads the saved file back, joining the two [Mid ] lines with CRLF in
            ' the mid box.
            Dim g = w.Start()
            Assert.Equal({"見出し", "m1" & vbCrLf & "m2", "f"}, {g.TBox_HeadCode.Text, g.TBox_MidCode.Text, g.TBox_FootCode.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Run_WritesHeaderRowsAndFooterWithMacrosExpanded()
        Using w As New Workplace(), d As New Dialogs()
            w.WriteReplay("th9_01.rpy", "2005/08/15 12:34", "Alice", "Story", "霊夢", "5")
            w.WriteReplay("th9_02.rpy", "2005/09/01 08:00", "Bob", "Match 人間 vs 人間", "魔理沙 vs 咲夜", "3 vs 4")
            Dim f = w.Start()
            ' The head and mid boxes end in a line break, yet the output shows one CRLF after each
            ' line, not two.
            f.TBox_HeadCode.Text = "<t>\s_today \s_time" & vbCrLf
            ' \lcnt counts rows from 1; a Story row leaves \r_mode_2, \r_char_2p and \r_stren_2p
            ' empty, while "Match 人間 vs 人間" splits into Match and 人間 vs 人間, "魔理沙 vs 咲夜" into the
            ' two characters and "3 vs 4" into 3 and 4.
            f.TBox_MidCode.Text = "\lcnt \r_pname \r_mode_1 [\r_mode_2] \r_char_1p/\r_char_2p \r_stren_1p/\r_stren_2p \s_fname \s_today \s_time" & vbCrLf
            f.TBox_FootCode.Text = "</t>\s_today \s_time"
            f.Button_Run.PerformClick()

            Dim text = File.ReadAllText(Path.Combine(w.Out, "Sample.txt"), Workplace.ShiftJis)
            ' Clock times vary, so any h:mm:ss, with an optional AM or PM, becomes TIME; the date
            ' is compared as CStr(Date.Today) gives it in the current culture.
            text = Regex.Replace(text, "\d{1,2}:\d{2}:\d{2}( ?[AP]M)?", "TIME")
            Dim today = CStr(Date.Today)
            Assert.Equal("<t>" & today & " TIME" & vbCrLf &
                         "1 Alice Story [] 霊夢/ 5/ th9_01.rpy " & today & " TIME" & vbCrLf &
                         "2 Bob Match [人間 vs 人間] 魔理沙/咲夜 3/4 th9_02.rpy " & today & " TIME" & vbCrLf &
                         "</t>" & today & " TIME", text)
            Assert.Equal("出力が完了しました", f.Label_Information.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Run_WritesInTheChosenEncoding()
        Using w As New Workplace(), d As New Dialogs()
            Dim f = w.Start()
            f.TBox_HeadCode.Text = "見出し"
            f.CBox_MidCode.Checked = False
            f.CBox_FootCode.Checked = False
            ' Box indices 0 to 4 are expected to pick these code pages in order: Shift-JIS,
            ' EUC-JP, UTF-16 little-endian, UTF-8 and UTF-7.
            Dim codePages = {932, 51932, 1200, 65001, 65000}
            For index = 0 To 4
                f.CBox_CharCode.SelectedIndex = index
                ' From the second pass on the file exists, and the Dialogs answers the overwrite
                ' prompt with OK.
                f.Button_Run.PerformClick()
                Dim chosen = Encoding.GetEncoding(codePages(index))
                ' With mid and foot off the file holds just the head text, without a line break,
                ' after the encoding's preamble: a byte order mark for UTF-16 and UTF-8, nothing
                ' for the other three.
                Assert.Equal(chosen.GetPreamble().Concat(chosen.GetBytes("見出し")),
                             File.ReadAllBytes(Path.Combine(w.Out, "Sample.txt")))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Run_StoryAndMatchModesKeepOnlyTheirRows()
        Using w As New Workplace(), d As New Dialogs()
            w.WriteReplay("th9_01.rpy", "2005/08/15 12:34", "Alice", "Story", "霊夢")
            w.WriteReplay("th9_02.rpy", "2005/08/15 12:34", "Alice", "Extra", "霊夢")
            w.WriteReplay("th9_03.rpy", "2005/09/01 08:00", "Bob", "Match 人間 vs 人間", "魔理沙 vs 咲夜")
            Dim f = w.Start()
            f.CBox_HeadCode.Checked = False
            f.CBox_FootCode.Checked = False
            f.TBox_MidCode.Text = "\s_fname;"
            Dim output = Path.Combine(w.Out, "Sample.txt")

            ' Mode 2 keeps the Story and Extra rows and drops the Match one; mode 3 keeps only the
            ' Match row.
            f.RButton_OutputMode2.Checked = True
            f.Button_Run.PerformClick()
            ' The text is pure ASCII here, so reading with the default UTF-8 is enough; the next
            ' read needs Shift-JIS for the Japanese.
            Assert.Equal("th9_01.rpy;th9_02.rpy;", File.ReadAllText(output))
            f.RButton_OutputMode3.Checked = True
            f.TBox_MidCode.Text = "\s_fname \r_mode_2 \r_char_2p;"
            f.Button_Run.PerformClick()
            Assert.Equal("th9_03.rpy 人間 vs 人間 咲夜;", File.ReadAllText(output, Workplace.ShiftJis))
        End Using
    End Sub

    <Fact>
    Public Sub Run_RefusesAnEmptyNameAndOverwritesOnlyAfterOk()
        Using w As New Workplace()
            Dim f = w.Start()
            f.TBox_HeadCode.Text = "new"
            f.CBox_MidCode.Checked = False
            f.CBox_FootCode.Checked = False
            Dim output = Path.Combine(w.Out, "Sample.txt")
            File.WriteAllText(output, "old")

            ' The output already exists, so Run asks first; Cancel leaves the old content and is
            ' the only box shown.
            Using d As New Dialogs("Cancel")
                f.Button_Run.PerformClick()
                Assert.Single(d.Messages)
            End Using
            Assert.Equal("old", File.ReadAllText(output))
            Using New Dialogs("OK")
                f.Button_Run.PerformClick()
            End Using
            Assert.Equal("new", File.ReadAllText(output))

            ' A name of only a space counts as empty: Run refuses with the missing-name message
            ' and writes no other file into the output folder.
            f.TBox_OutputName.Text = " "
            Using d As New Dialogs()
                f.Button_Run.PerformClick()
                Assert.Equal({"出力ファイル名が設定されていません"}, d.Messages)
            End Using
            Assert.Equal({output}, Directory.GetFiles(w.Out))
        End Using
    End Sub

    <Fact>
    Public Sub LeavingOutputName_StripsForbiddenCharacters()
        Using w As New Workplace()
            Dim f = w.Start()
            f.TBox_OutputName.Text = "a\b/c:d,e;f*g?h<i>j|k""l.txt "
            ' Moving focus into the name box and out again runs its leave handling, which strips \
            ' / : , ; * ? < > | and the double quote, and the trailing space too.
            f.ActiveControl = f.TBox_OutputName
            f.ActiveControl = f.CBox_CharCode
            Assert.Equal("abcdefghijkl.txt", f.TBox_OutputName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Closing_WritesConfigThatTheNextStartReadsBack()
        Using w As New Workplace(), d As New Dialogs("OK", "Cancel")
            ' A replay folder with a Japanese name checks that config.ini is written and read back
            ' in the same code page.
            Dim replays = Path.Combine(w.Root, "リプレイ")
            Directory.CreateDirectory(replays)
            w.WriteConfig(replayFolder:=replays)
            Dim f = w.Start()
            f.TBox_OutputName.Text = "Next.csv"
            f.CBox_HeadCode.Checked = False
            f.CBox_FootCode.Checked = False
            ' These choices should survive closing; the mid box is left checked.
            f.RButton_OutputMode2.Checked = True
            f.RButton_AutoExtension_Off.Checked = True
            f.Close()
            ' Either outcome of closing counts, a disposed form or a hidden one.
            Assert.True(f.IsDisposed OrElse Not f.Visible)

            Dim g = w.Start()
            Assert.Equal(replays, g.Label_ReplayFolderPath.Text)
            Assert.Equal(w.Out, g.Label_OutputFolderPath.Text)
            Assert.Equal("Next.csv", g.TBox_OutputName.Text)
            ' Head and foot off and mid on come back as they were set.
            Assert.Equal({False, True, False}, {g.CBox_HeadCode.Checked, g.CBox_MidCode.Checked, g.CBox_FootCode.Checked})
            Assert.True(g.RButton_OutputMode2.Checked)
            Assert.True(g.RButton_AutoExtension_Off.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub Closing_WithReadOnlyConfigAsksBeforeClosingUnsaved()
        Using w As New Workplace()
            Dim config = Path.Combine(w.Root, "config.ini")
            Dim before = File.ReadAllText(config)
            ' With config.ini read-only the settings cannot be saved on closing.
            File.SetAttributes(config, FileAttributes.ReadOnly)
            Dim f = w.Start()

            ' Closing shows the read-only notice, acknowledged with OK, then asks whether to quit
            ' without saving; No keeps the window open and visible.
            Using d As New Dialogs("OK", "No")
                f.Close()
                Assert.Equal({"config.iniは読み取り専用属性に設定されています", "設定を保存せずに終了しますか？"}, d.Messages)
            End Using
            Assert.False(f.IsDisposed)
            Assert.True(f.Visible)

            ' Answering Yes this time closes the window, and config.ini keeps the content it had
            ' before.
            Using New Dialogs("OK", "Yes")
                f.Close()
            End Using
            Assert.True(f.IsDisposed OrElse Not f.Visible)
            Assert.Equal(before, File.ReadAllText(config))
        End Using
    End Sub
End Class
