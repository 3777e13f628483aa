''' <summary>
''' Builds a text table from replay files. It scans a folder for th9_*.rpy files, pulls labelled
''' fields from each into an 11-column ListView row, and writes a header, one filled-in row template
''' per listed replay, and a footer to an output file in the chosen code page. Settings come from
''' config.ini at load and go back to it on close; row templates come from .rts files in a style
''' folder, and mystyle.rts is loaded into the editors and rewritten by the save button.
''' GetReplayFileDetail returns a tab-joined line that GetAllFiles splits into subitems, and Output
''' reads those subitems by fixed index, so the field order in both must agree. ControlEnable(False)
''' blocks closing while output or saving runs, because DoEvents lets other UI events fire in the
''' meantime.
''' </summary>
Public Class Form1
    '=====[ 変数定義 ]=====

    Private fileWriter As New FileWriter     '外部クラスのインスタンス
    ''' <summary>
    ''' Created and assigned to the ListView by SortInitialize, which Initialize calls at load.
    ''' LView_ReplayFiles_ColumnClick sets its Column, so a click before that setup has run would
    ''' find it Nothing.
    ''' </summary>
    Private listViewItemSorter As ListViewItemComparer     'リストビューソート用変数
    ''' <summary>
    ''' Read by Form1_Closing to cancel a close. ControlEnable sets it False for the length of
    ''' Output and Save_MyStyle and sets it back to True afterwards.
    ''' </summary>
    Private FormCloseEnabled As Boolean = True             '閉じることができるかどうかを格納

    '=====[ 定数定義 ]=====

    '---[ バージョン ]---
    Private Const Version As String = "東方花映塚 ReplayTable Maker ver.0.01β"

    '---[ 文字コード ]---
    Private CharCode() As String = {"Shift-JIS", "EUC-JP", "Unicode", "UTF-8", "UTF-7"}
    ''' <summary>
    ''' Parallel to CharCode: the name at index i in the combo box maps to the code page at the same
    ''' index, so both arrays must keep the same order and length. For example, index 3 gives
    ''' "UTF-8" and 65001.
    ''' </summary>
    Private CharCodeNo() As Integer = {932, 51932, 1200, 65001, 65000}

    '---[ iniファイル読み込み用 ]---
    Private Const Ini_SaveItem0 As String = "[RepFolderPath  ]"
    ''' <summary>
    ''' Each key is padded to 17 characters. In a saved line such as "[OutFileName    ]`name" the
    ''' backtick is character 18, so ReadFile takes the value with Mid from character 19.
    ''' Form1_Closing writes these same key texts as literals, so a change here has to be made there
    ''' as well.
    ''' </summary>
    Private Const Ini_SaveItem1 As String = "[OutFolderPath  ]"
    Private Const Ini_SaveItem2 As String = "[OutFileName    ]"
    Private Const Ini_SaveItem3 As String = "[OutCode_Head_YN]"
    Private Const Ini_SaveItem4 As String = "[OutCode_Foot_YN]"
    Private Const Ini_SaveItem5 As String = "[OutCode_Mid_YN ]"
    Private Const Ini_SaveItem6 As String = "[OutRepMode     ]"
    Private Const Ini_SaveItem7 As String = "[AutoExtension  ]"

    '---[ .rtsファイル読み込み用 ]---
    Private Const Style_SaveItem0 As String = "[Head]"
    ''' <summary>
    ''' Each style key is six characters long, so in a line "[Mid ]`text" the backtick is character
    ''' 7 and ReadFile takes the text from character 8. Save_MyStyle writes one such line for each
    ''' editor line.
    ''' </summary>
    Private Const Style_SaveItem1 As String = "[Mid ]"
    Private Const Style_SaveItem2 As String = "[Foot]"

    '---[ ファイルリストビュー用 ]---
    Private Const Item0_Name As String = "フルパス"
    ''' <summary>
    ''' Headings in subitem order: index 0 full path through index 8 version. Item9 and Item10 are
    ''' empty, and only indices 0 to 8 get a ListView column.
    ''' </summary>
    Private Const Item1_Name As String = "ファイル名"
    Private Const Item2_Name As String = "プレイ時刻"
    Private Const Item3_Name As String = "プレイヤー名"
    Private Const Item4_Name As String = "難易度"
    Private Const Item5_Name As String = "モード"
    Private Const Item6_Name As String = "キャラ"
    Private Const Item7_Name As String = "初期体力"
    Private Const Item8_Name As String = "バージョン"
    Private Const Item9_Name As String = ""
    Private Const Item10_Name As String = ""

    '---[ キーワード ]---
    Private Const Item1_InputKeyWord As String = ""
    ''' <summary>
    ''' GetReplayFileDetail compares these with the first tab field of a replay line, except the
    ''' player-name keyword, which it matches with EndsWith against any field. The two character
    ''' keywords both fill the same character value.
    ''' </summary>
    Private Const Item2_InputKeyWord As String = "プレイ時刻"
    Private Const Item3_InputKeyWord As String = "プレイヤー名"
    Private Const Item4_InputKeyWord As String = "難易度"
    Private Const Item5_InputKeyWord As String = "モード"
    Private Const Item6_InputKeyWord As String = "使用キャラ"
    Private Const Item6_2_InputKeyWord As String = "対戦キャラ"
    Private Const Item7_InputKeyWord As String = "初期体力"
    Private Const Item8_InputKeyWord As String = "ゲームのバージョン"
    Private Const Item9_InputKeyWord As String = ""
    Private Const Item10_InputKeyWord As String = ""

    ''' <summary>
    ''' Template placeholders replaced per row in Output. Several base keywords are prefixes of
    ''' their _1/_2 or _1p/_2p forms, which is why Output replaces the longer forms first.
    ''' </summary>
    Private Const Item0_OutputKeyWord As String = "\s_fpath"
    Private Const Item1_OutputKeyWord As String = "\s_fname"
    Private Const Item2_OutputKeyWord As String = "\r_date"
    Private Const Item3_OutputKeyWord As String = "\r_pname"
    Private Const Item4_OutputKeyWord As String = "\r_deff"
    Private Const Item5_OutputKeyWord As String = "\r_mode"
    ''' <summary>
    ''' Output fills _1 with the first word of the mode text, and _2 with words 2 and 4 joined by "
    ''' vs " for Match rows only.
    ''' </summary>
    Private Const Item5_OutputKeyWord_1 As String = "\r_mode_1"
    Private Const Item5_OutputKeyWord_2 As String = "\r_mode_2"
    Private Const Item6_OutputKeyWord As String = "\r_char"
    Private Const Item6_OutputKeyWord_1 As String = "\r_char_1p"
    Private Const Item6_OutputKeyWord_2 As String = "\r_char_2p"
    Private Const Item7_OutputKeyWord As String = "\r_stren"
    Private Const Item7_OutputKeyWord_1 As String = "\r_stren_1p"
    Private Const Item7_OutputKeyWord_2 As String = "\r_stren_2p"
    Private Const Item8_OutputKeyWord As String = "\r_ver"
    Private Const Item9_OutputKeyWord As String = ""
    Private Const Item10_OutputKeyWord As String = ""

    ''' <summary>
    ''' Help texts shown next to each placeholder on the form; Initialize copies them into the
    ''' Label_OCode*_Text labels in the same order as the keywords.
    ''' </summary>
    Private Const Item0_OutputKeyWord_Text As String = "：ファイルパス"
    Private Const Item1_OutputKeyWord_Text As String = "：ファイル名"
    Private Const Item2_OutputKeyWord_Text As String = "：プレイ時刻"
    Private Const Item3_OutputKeyWord_Text As String = "：プライヤー名"
    Private Const Item4_OutputKeyWord_Text As String = "：難易度"
    Private Const Item5_OutputKeyWord_Text As String = "：モード(XXXX YY vs ZZ)"
    Private Const Item5_OutputKeyWord_Text_1 As String = "：モード(XXXX)"
    Private Const Item5_OutputKeyWord_Text_2 As String = "：モード(YY vs ZZ)"
    Private Const Item6_OutputKeyWord_Text As String = "：キャラ"
    Private Const Item6_OutputKeyWord_Text_1 As String = "：キャラ(1P)"
    Private Const Item6_OutputKeyWord_Text_2 As String = "：キャラ(2P)"
    Private Const Item7_OutputKeyWord_Text As String = "：初期体力"
    Private Const Item7_OutputKeyWord_Text_1 As String = "：初期体力(1P)"
    Private Const Item7_OutputKeyWord_Text_2 As String = "：初期体力(2P)"
    Private Const Item8_OutputKeyWord_Text As String = "：バージョン"
    Private Const Item9_OutputKeyWord_Text As String = ""
    Private Const Item10_OutputKeyWord_Text As String = ""

    ''' <summary>
    ''' Radio button captions. The buttons pick which rows Output writes and are stored in
    ''' config.ini as 1, 2 or 3.
    ''' </summary>
    Private Const OutputMode1_Text As String = "全てのリプレイファイル"
    Private Const OutputMode2_Text As String = "StoryModeのリプレイファイルのみ"
    Private Const OutputMode3_Text As String = "MatchModeのリプレイファイルのみ"


    '---[ 独自変数 ]---
    Private ReplayFolderPath As String = ""    '初期値用
    ''' <summary>
    ''' Replaced by the config.ini value if there is one. Initialize resets it to the desktop again
    ''' if the folder it names no longer exists.
    ''' </summary>
    Private OutputFolderPath As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)    '初期値用


    '=====[ イベント：フォーム ]=====
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initialize's Boolean result is ignored, so a failure while setting up controls shows no
        ' message here.
        Initialize()
    End Sub

    Private Sub Form1_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Set False by ControlEnable during output or saving; cancelling here stops a close from
        ' tearing down the form while DoEvents is running that work.
        If FormCloseEnabled = False Then
            e.Cancel = True
            Beep()
            Exit Sub
        End If

        'iniファイル書き込み用
        Dim Item0 As String
        Dim Item1 As String
        Dim Item2 As String
        Dim Item3 As String
        Dim Item4 As String
        Dim Item5 As String
        Dim Item6 As String
        Dim Item7 As String
        Dim FileOK As Boolean
        Dim RepMode As Integer

        'iniファイルが存在しているかを確認し、存在していなければ書き込み可能状態とする（確実に上書きするため）
        If FileExist("config.ini") = True Then
            If ReadOnlyType("config.ini") = False Then
                System.IO.File.Delete("config.ini")
                FileOK = True
            Else
                FileOK = False
            End If
        Else
            FileOK = True
        End If

        '出力モードをIniファイル形式に変換
        If RButton_OutputMode2.Checked Then
            RepMode = 2
        ElseIf RButton_OutputMode3.Checked Then
            RepMode = 3
        Else
            RepMode = 1
        End If

        '拡張子同期をIniファイル形式に変換
        If Me.RButton_AutoExtension_Off.Checked Then
            Item7 = 0
        Else
            Item7 = 1
        End If

        If FileOK = True Then
            '設定の書き込み（Ini_SaveItemX定数をキーとして認識させる）
            Item0 = "[RepFolderPath  ]`" & ReplayFolderPath & vbCrLf
            Item1 = "[OutFolderPath  ]`" & OutputFolderPath & vbCrLf
            Item2 = "[OutFileName    ]`" & Me.TBox_OutputName.Text & vbCrLf
            Item3 = "[OutCode_Head_YN]`" & Me.CBox_HeadCode.Checked & vbCrLf
            Item4 = "[OutCode_Foot_YN]`" & Me.CBox_MidCode.Checked & vbCrLf
            Item5 = "[OutCode_Mid_YN ]`" & Me.CBox_FootCode.Checked & vbCrLf
            Item6 = "[OutRepMode     ]`" & RepMode & vbCrLf
            Item7 = "[AutoExtension  ]`" & Item7
            fileWriter.Ini_Writer(Item0 & Item1 & Item2 & Item3 & Item4 & Item5 & Item6 & Item7, "config.ini")
        Else
            MsgBox("config.iniは読み取り専用属性に設定されています", MsgBoxStyle.Critical)
            ' Answering No cancels the close, so the form stays open with unsaved settings.
            If MsgBox("設定を保存せずに終了しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                e.Cancel = True
                Beep()
                Exit Sub
            End If
        End If
    End Sub

    '=====[ イベント：リストビュー ]=====
    Private Sub LView_ReplayFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LView_ReplayFiles.SelectedIndexChanged
        Try
            ' The labels show subitems 1 to 10, which every row has because GetAllFiles always
            ' builds 11. Labels 9 and 10 are hidden by ControlVisible. Any failure while reading
            ' them is reported as a single message.
            If LView_ReplayFiles.SelectedItems.Count > 0 Then
                Me.Label_SubItem1.Text = LView_ReplayFiles.SelectedItems(0).SubItems(1).Text
                Me.Label_SubItem2.Text = LView_ReplayFiles.SelectedItems(0).SubItems(2).Text
                Me.Label_SubItem3.Text = LView_ReplayFiles.SelectedItems(0).SubItems(3).Text
                Me.Label_SubItem4.Text = LView_ReplayFiles.SelectedItems(0).SubItems(4).Text
                Me.Label_SubItem5.Text = LView_ReplayFiles.SelectedItems(0).SubItems(5).Text
                Me.Label_SubItem6.Text = LView_ReplayFiles.SelectedItems(0).SubItems(6).Text
                Me.Label_SubItem7.Text = LView_ReplayFiles.SelectedItems(0).SubItems(7).Text
                Me.Label_SubItem8.Text = LView_ReplayFiles.SelectedItems(0).SubItems(8).Text
                Me.Label_SubItem9.Text = LView_ReplayFiles.SelectedItems(0).SubItems(9).Text
                Me.Label_SubItem10.Text = LView_ReplayFiles.SelectedItems(0).SubItems(10).Text
            End If
        Catch
            MsgBox("データの取得に失敗しました")
        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause; SortInitialize attaches it with AddHandler. The clicked column index
    ''' is passed to the comparer, and Sort reorders the rows with it.
    ''' </summary>
    Private Sub LView_ReplayFiles_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        ' クリックされた列番号を渡す
        Me.listViewItemSorter.Column = e.Column

        ' ソートする
        Me.LView_ReplayFiles.Sort()
    End Sub

    Private Sub TSMItem_GetList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMItem_GetList.Click
        ' Nothing happens when the stored folder is missing or empty, and no message is shown.
        If FolderExist(ReplayFolderPath) = True Then
            GetAllFiles(ReplayFolderPath, "th9_*.rpy")
        End If
    End Sub

    Private Sub TSMItem_ClearList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMItem_ClearList.Click
        Me.LView_ReplayFiles.Items.Clear()
    End Sub

    Private Sub TSMItem_ItemRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMItem_ItemRemove.Click
        ListItemRemove()
    End Sub

    Private Sub TSMItem_FileRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMItem_FileRemove.Click
        ListFileRemove()
    End Sub


    Private Sub TSMItem_SelectRpyFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMItem_SelectRpyFolder.Click
        RepFolderSelect()
    End Sub

    Private Sub TSMItem_SelectOutFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMItem_SelectOutFolder.Click
        OutFolderSelect()
    End Sub

    '=====[ イベント：ボタン ]=====
    Private Sub Button_ReplayFolderPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ReplayFolderPath.Click
        RepFolderSelect()
    End Sub

    Private Sub Button_OutputFolderPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OutputFolderPath.Click
        OutFolderSelect()
    End Sub

    Private Sub Button_SaveCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SaveCode.Click
        Save_MyStyle()
    End Sub

    Private Sub Button_Run_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Run.Click
        Output()
    End Sub


    '=====[ イベント：コンボボックス ]=====
    Private Sub CBox_StyleFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBox_StyleFiles.SelectedIndexChanged
        ' Cancelling leaves the current templates untouched. On OK, all three editors are cleared
        ' first because ReadFile appends style lines to whatever text is already in them.
        If MsgBox("スタイルファイルを読み込もうとしています" & vbCrLf & "現在の出力コードは破棄されますが続行しますか？", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            '一旦、現在の出力コードをクリア
            Me.TBox_HeadCode.Clear()
            Me.TBox_MidCode.Clear()
            Me.TBox_FootCode.Clear()

            ' "style" is a relative path, so it is resolved against the current directory, as in
            ' Initialize and Save_MyStyle.
            If System.IO.File.Exists(System.IO.Path.Combine("style", Me.CBox_StyleFiles.Text)) = True Then
                If ReadFile(System.IO.Path.Combine("style", Me.CBox_StyleFiles.Text), "style") = False Then
                    MsgBox("スタイルファイルの読み込みに失敗しました", MsgBoxStyle.Critical)
                End If
            Else
                MsgBox(Me.CBox_StyleFiles.Text & "は存在しません", MsgBoxStyle.Critical)
            End If
        Else
            MsgBox("読み込みを中断しました", MsgBoxStyle.Information)
        End If
    End Sub

    '=====[ イベント：テキストボックス ]=====
    Private Sub TBox_OutputName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBox_OutputName.Leave
        ' On leaving the box, strips characters Windows forbids in file names plus comma and
        ' semicolon, then trims. For example " a:b?.txt " becomes "ab.txt".
        Me.TBox_OutputName.Text = Me.TBox_OutputName.Text.Replace("\", "").Replace("/", "").Replace(":", "").Replace(",", "").Replace(";", "").Replace("*", "").Replace("?", "").Replace("<", "").Replace(">", "").Replace("|", "").Replace("""", "").Trim
    End Sub

    '=====[ メソッド：情報の最適化 ]=====
    Private Sub th9_Optimize_Mode(ByRef Mode As String)
        ' Only the exact text "Easy" is rewritten. The new text starts with "Match" and has four
        ' words, so Output's Match split gives "妖怪 vs 妖怪" as the battle mode.
        If Mode = "Easy" Then
            Mode = "Match 妖怪 vs 妖怪"
        End If
    End Sub

    ''' <summary>
    ''' Keeps the last space-separated word. For example "A B C" splits into three parts and becomes
    ''' "C"; text with no space is kept whole.
    ''' </summary>
    Private Sub th9_Optimize_Version(ByRef Version As String)
        Dim cut() As String
        cut = Version.Split(" ")

        Version = cut(cut.Length - 1)
    End Sub

    '=====[ メソッド：その他 ]=====
    Private Sub ControlVisible()
        ' Subitems 9 and 10 have no column heading and always hold empty text in this code, so
        ' their detail labels are hidden.
        Me.Label_SubItem9.Visible = False
        Me.Label_SubItem10.Visible = False
    End Sub

    ''' <summary>
    ''' Wires the column-click handler with AddHandler, because LView_ReplayFiles_ColumnClick has
    ''' no Handles clause. Sort modes follow subitem order; only the play-time column is compared
    ''' as DateTime.
    ''' </summary>
    Private Function SortInitialize() As Boolean
        ' Returns False and leaves the sorter unset if any step throws. Initialize ignores the
        ' result.
        SortInitialize = False

        Try
            ' Listビューのｲﾍﾞﾝﾄ
            AddHandler Me.LView_ReplayFiles.ColumnClick, AddressOf Me.LView_ReplayFiles_ColumnClick

            ' Listビューのｵｰﾀﾞｰｸﾗｽのｲﾝｽﾀﾝｽを作る
            Me.listViewItemSorter = New ListViewItemComparer

            ' 各列のｿｰﾄ・ﾓｰﾄﾞを設定する
            Me.listViewItemSorter.ColumnModes = New ListViewItemComparer.ComparerMode() _
                            { _
                                ListViewItemComparer.ComparerMode.String, _
                                ListViewItemComparer.ComparerMode.String, _
                                ListViewItemComparer.ComparerMode.DateTime, _
                                ListViewItemComparer.ComparerMode.String, _
                                ListViewItemComparer.ComparerMode.String, _
                                ListViewItemComparer.ComparerMode.String, _
                                ListViewItemComparer.ComparerMode.String, _
                                ListViewItemComparer.ComparerMode.String, _
                                ListViewItemComparer.ComparerMode.String, _
                                ListViewItemComparer.ComparerMode.String _
                            }
            ' ListViewItemSorterプロパティにインスタンスを代入
            Me.LView_ReplayFiles.ListViewItemSorter = Me.listViewItemSorter

            SortInitialize = True
        Catch ex As Exception
            SortInitialize = False
        End Try
    End Function


    Private Function ListItemRemove() As Boolean
        ' Nothing is removed from disk here; only list rows are removed.
        If Me.LView_ReplayFiles.SelectedItems.Count > 0 Then
            Dim i As Integer
            For i = 0 To Me.LView_ReplayFiles.SelectedItems.Count - 1
                ' The loop count is fixed when the loop starts. Each removal takes the item out of
                ' the selection, so index 0 always points at the next selected item. For example,
                ' with rows 2, 5 and 7 selected, three passes remove them in that order.
                Me.LView_ReplayFiles.Items.RemoveAt(Me.LView_ReplayFiles.SelectedIndices(0))
            Next i
        Else
            MsgBox("ファイルが選択されていません", MsgBoxStyle.Exclamation)
        End If
    End Function

    Private Function ListFileRemove() As Boolean
        If Me.LView_ReplayFiles.SelectedItems.Count > 0 Then
            ' Lets pending UI messages run before the file list and the confirmation box are
            ' built.
            Application.DoEvents()

            Dim FileList As String = ""                     '旧ファイルパス
            Dim ActionCount As Integer = 0    ' カウント
            Dim ErrorCount As Integer = 0    ' カウント
            Dim i As Integer
            Dim File As String

            ' Subitem 0 is the full path, including when column 0 is hidden by its zero width.
            For i = 0 To LView_ReplayFiles.SelectedItems.Count - 1
                FileList = FileList & vbCrLf & LView_ReplayFiles.SelectedItems(i).SubItems(0).Text
            Next

            If MsgBox("以下のファイルをディスク上より削除しますか？(Y)/(N)" & vbCrLf & FileList, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                For i = 0 To Me.LView_ReplayFiles.SelectedItems.Count - 1
                    ' ActionCount is the position in the selection of the next file to try. Files
                    ' that fail stay selected, so the next file to try sits after them.
                    File = Me.LView_ReplayFiles.SelectedItems(ActionCount).SubItems(0).Text
                    If System.IO.File.Exists(File) = True Then
                        ' A read-only file is neither deleted nor removed from the list; it stays
                        ' selected and is counted as skipped.
                        If (System.IO.File.GetAttributes(File) And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
                            MsgBox("読み取り専用に設定されているため削除できません", MsgBoxStyle.Critical)
                            ErrorCount = ErrorCount + 1
                            ' ActionCount tracks ErrorCount because every skipped item stays at
                            ' the front of the selection. Example: with three selected, the first
                            ' read-only, ActionCount becomes 1; deleting the second then leaves
                            ' [first, third], and index 1 reaches the third.
                            ActionCount = ErrorCount
                        Else
                            System.IO.File.Delete(File)
                            ' Removing the row also removes it from SelectedIndices, so
                            ' ActionCount is left unchanged and the next item shifts into its
                            ' place.
                            Me.LView_ReplayFiles.Items.RemoveAt(Me.LView_ReplayFiles.SelectedIndices(ActionCount))
                        End If
                    Else
                        If MsgBox(File & vbCrLf & "上記のファイルは存在しません" & vbCrLf & "リストより削除しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            ' A missing file can still be taken off the list. If the user
                            ' declines, it counts as skipped like a read-only file.
                            Me.LView_ReplayFiles.Items.RemoveAt(Me.LView_ReplayFiles.SelectedIndices(ActionCount))
                        Else
                            ErrorCount = ErrorCount + 1
                            ActionCount = ErrorCount
                        End If
                    End If
                Next i
            Else
                MsgBox("削除を中止しました", MsgBoxStyle.Information)
                Exit Function
            End If
        Else
            MsgBox("ファイルが選択されていません", MsgBoxStyle.Exclamation)
        End If
    End Function

    '=====[ メソッド：フォームコントロール ]=====
    Private Function Initialize() As Boolean
        '---[ 設定の読み込み ]---
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            ' GetProcessesByName includes this process, so UBound is 0 when it runs alone and
            ' above 0 when another process has the same name. Exit Function stops the rest of the
            ' setup after the exit request.
            MsgBox("多重起動はできません。", MsgBoxStyle.Information)
            Application.Exit()
            Exit Function
        End If

        'リストビューソートの初期化
        SortInitialize()

        ' Sorting and label visibility are set before config.ini is read, so the settings are
        ' applied to controls that are already prepared.
        ControlVisible()
        'Iniファイルの存在を確認し、存在している場合は変数／フォームコントロールに書き込む
        If FileExist("config.ini") = True Then
            ' Reading config.ini sets ReplayFolderPath and OutputFolderPath, which the folder
            ' checks below rely on.
            If ReadFile("config.ini", "config") = False Then
                MsgBox("config.iniの読み込みに失敗しました", MsgBoxStyle.Critical)
            End If
        End If

        '旧インストールのパスが存在しているか確認
        If FolderExist(ReplayFolderPath) = True Then
            ' The order is: the saved folder, then a fixed install path, then asking the user. The
            ' first folder found fills the list.
            GetAllFiles(ReplayFolderPath, "th9_*.rpy")
        ElseIf FolderExist("C:\Program Files\上海アリス幻楽団\東方花映塚\replay") = True Then
            ReplayFolderPath = "C:\Program Files\上海アリス幻楽団\東方花映塚\replay"
            Me.Label_ReplayFolderPath.Text = ReplayFolderPath
            GetAllFiles(ReplayFolderPath, "th9_*.rpy")
        Else
            MsgBox("リプレイフォルダを指定してください", MsgBoxStyle.Information)
            ' RepFolderSelect fills the list itself on OK; a cancel only changes the label text.
            If RepFolderSelect() = False Then
                Me.Label_ReplayFolderPath.Text = "リプレイフォルダは選択されていません"
            End If
        End If

        '存在しないディレクトリを出力先に指定している、あるいは初期値の空白状態のままの場合
        If FolderExist(OutputFolderPath) = False Or OutputFolderPath = "" Then
            ' The emptiness test is also covered by FolderExist, since Directory.Exists returns
            ' False for an empty path.
            OutputFolderPath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            Me.Label_OutputFolderPath.Text = OutputFolderPath
        End If

        'スタイルフォルダが存在している場合は使用できるスタイルファイルを読み込んでコンボボックスに格納する
        If FolderExist("style") = True Then
            'mystyle.rtsが存在していたら読み込む
            If FileExist(System.IO.Path.Combine("style", "mystyle.rts")) = True Then
                ' Loaded before the combo box is filled, so adding items does not change the
                ' selection and the style-load prompt does not fire at startup.
                If ReadFile(System.IO.Path.Combine("style", "mystyle.rts"), "style") = False Then
                    MsgBox("mystyle.rtsの読み込みに失敗しました", MsgBoxStyle.Critical)
                End If
            End If

            '拡張子 .rts のファイル一覧を取得する
            Dim files As String() = System.IO.Directory.GetFiles("style", "*.rts")

            ' VB array bounds are inclusive, so FileNames has files.Length + 1 slots; the last one
            ' stays Nothing, and the loop below stops before it.
            Dim FileNames(files.Length) As String
            Dim i As Integer
            For i = 0 To files.Length - 1
                FileNames(i) = System.IO.Path.GetFileName(files(i))
            Next i

            'mystyle.rts以外のファイルをコンボボックスに格納（mystyle.rtsコピーユーザーとの合わせ技）
            For i = 0 To FileNames.Length - 2
                ' The compare is exact and case-sensitive, so "MyStyle.rts" would still be listed.
                If FileNames(i) <> "mystyle.rts" Then
                    Me.CBox_StyleFiles.Items.Add(FileNames(i))
                End If
            Next i
        End If


        '---[ 各種フォームコントロールの初期化 ]---
        Try
            ' Setting up controls is the only part wrapped in Try; a failure skips the rest of
            ' this block and returns False.
            Me.Label_Information.Text = Version

            Me.Label_OutputFolderPath.Text = OutputFolderPath

            Me.CBox_CharCode.Items.AddRange(CharCode)
            ' Index 0 is Shift-JIS; Output also falls back to code page 932 for any index outside
            ' 1 to 4.
            Me.CBox_CharCode.SelectedIndex = 0 '初期値をShift-JISに設定

            ' Each of the 15 placeholder labels pairs with the help label of the same number, set
            ' below in the same order.
            Me.Label_OCode1.Text = Item0_OutputKeyWord
            Me.Label_OCode2.Text = Item1_OutputKeyWord
            Me.Label_OCode3.Text = Item2_OutputKeyWord
            Me.Label_OCode4.Text = Item3_OutputKeyWord
            Me.Label_OCode5.Text = Item4_OutputKeyWord
            Me.Label_OCode6.Text = Item5_OutputKeyWord
            Me.Label_OCode7.Text = Item5_OutputKeyWord_1
            Me.Label_OCode8.Text = Item5_OutputKeyWord_2
            Me.Label_OCode9.Text = Item6_OutputKeyWord
            Me.Label_OCode10.Text = Item6_OutputKeyWord_1
            Me.Label_OCode11.Text = Item6_OutputKeyWord_2
            Me.Label_OCode12.Text = Item7_OutputKeyWord
            Me.Label_OCode13.Text = Item7_OutputKeyWord_1
            Me.Label_OCode14.Text = Item7_OutputKeyWord_2
            Me.Label_OCode15.Text = Item8_OutputKeyWord
            Me.Label_OCode1_Text.Text = Item0_OutputKeyWord_Text
            Me.Label_OCode2_Text.Text = Item1_OutputKeyWord_Text
            Me.Label_OCode3_Text.Text = Item2_OutputKeyWord_Text
            Me.Label_OCode4_Text.Text = Item3_OutputKeyWord_Text
            Me.Label_OCode5_Text.Text = Item4_OutputKeyWord_Text
            Me.Label_OCode6_Text.Text = Item5_OutputKeyWord_Text
            Me.Label_OCode7_Text.Text = Item5_OutputKeyWord_Text_1
            Me.Label_OCode8_Text.Text = Item5_OutputKeyWord_Text_2
            Me.Label_OCode9_Text.Text = Item6_OutputKeyWord_Text
            Me.Label_OCode10_Text.Text = Item6_OutputKeyWord_Text_1
            Me.Label_OCode11_Text.Text = Item6_OutputKeyWord_Text_2
            Me.Label_OCode12_Text.Text = Item7_OutputKeyWord_Text
            Me.Label_OCode13_Text.Text = Item7_OutputKeyWord_Text_1
            Me.Label_OCode14_Text.Text = Item7_OutputKeyWord_Text_2
            Me.Label_OCode15_Text.Text = Item8_OutputKeyWord_Text

            '列見出しを追加
            Me.LView_ReplayFiles.Columns.Add(Item0_Name, 0, HorizontalAlignment.Left)
            ' The full-path column above has width 0, so it is hidden but still holds subitem 0,
            ' which deletion and output use.
            Me.LView_ReplayFiles.Columns.Add(Item1_Name, 100, HorizontalAlignment.Left)
            Me.LView_ReplayFiles.Columns.Add(Item2_Name, 70, HorizontalAlignment.Left)
            Me.LView_ReplayFiles.Columns.Add(Item3_Name, 80, HorizontalAlignment.Left)
            Me.LView_ReplayFiles.Columns.Add(Item4_Name, 60, HorizontalAlignment.Left)
            Me.LView_ReplayFiles.Columns.Add(Item5_Name, 120, HorizontalAlignment.Left)
            Me.LView_ReplayFiles.Columns.Add(Item6_Name, 130, HorizontalAlignment.Left)
            Me.LView_ReplayFiles.Columns.Add(Item7_Name, 70, HorizontalAlignment.Left)
            Me.LView_ReplayFiles.Columns.Add(Item8_Name, 60, HorizontalAlignment.Left)

            ' Labels 9 and 10 receive empty headings and are hidden by ControlVisible.
            Me.Label_Item1.Text = Item1_Name
            Me.Label_Item2.Text = Item2_Name
            Me.Label_Item3.Text = Item3_Name
            Me.Label_Item4.Text = Item4_Name
            Me.Label_Item5.Text = Item5_Name
            Me.Label_Item6.Text = Item6_Name
            Me.Label_Item7.Text = Item7_Name
            Me.Label_Item8.Text = Item8_Name
            Me.Label_Item9.Text = Item9_Name
            Me.Label_Item10.Text = Item10_Name

            Me.RButton_OutputMode1.Text = OutputMode1_Text
            Me.RButton_OutputMode2.Text = OutputMode2_Text
            Me.RButton_OutputMode3.Text = OutputMode3_Text

            ' Returns True only when every control setup step succeeds; the config and folder
            ' steps above report their own errors with messages.
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Disables the list and the option groups, not the buttons or menus. Callers pair False with
    ''' True in Finally, or on every early exit, so closing is not left blocked.
    ''' </summary>
    Private Sub ControlEnable(ByVal Enable As Boolean)
        Me.LView_ReplayFiles.Enabled = Enable
        Me.GBox_OutputCode.Enabled = Enable
        Me.GBox_OutputMode.Enabled = Enable
        Me.GBox_FileExtension.Enabled = Enable

        FormCloseEnabled = Enable
    End Sub


    '=====[ メソッド：リプレイ読み込み、必要項目の抽出処理 ]=====
    Private Function RepFolderSelect() As Boolean
        ' The result is True only on OK. Any dialog result other than OK or Cancel also returns
        ' False, with no message.
        Dim dr As DialogResult = FBDialog_ReplayFolder.ShowDialog()
        RepFolderSelect = False
        If dr = DialogResult.OK Then
            ReplayFolderPath = FBDialog_ReplayFolder.SelectedPath
            Me.Label_ReplayFolderPath.Text = ReplayFolderPath

            ' Picking a folder clears the list and reloads it right away.
            GetAllFiles(ReplayFolderPath, "th9_*.rpy")

            RepFolderSelect = True
        ElseIf dr = DialogResult.Cancel Then
            MsgBox("キャンセルしました")
            RepFolderSelect = False
        End If
    End Function

    Private Function OutFolderSelect() As Boolean
        Dim dr As DialogResult = FBDialog_OutputFolder.ShowDialog()
        OutFolderSelect = False
        If dr = DialogResult.OK Then
            OutputFolderPath = FBDialog_OutputFolder.SelectedPath
            Me.Label_OutputFolderPath.Text = OutputFolderPath

            OutFolderSelect = True
        ElseIf dr = DialogResult.Cancel Then
            MsgBox("キャンセルしました")
            OutFolderSelect = False
        End If
    End Function

    Private Sub GetAllFiles(ByVal folder As String, ByVal searchPattern As String)
        ' The list is cleared first, so a folder with no matching files leaves it empty.
        Me.LView_ReplayFiles.Items.Clear()

        Dim files As String() = System.IO.Directory.GetFiles(folder, searchPattern)

        Dim file As String
        Dim i As Integer
        Dim cut() As String             '再生時刻結合用

        For i = 0 To files.Length - 1
            ' Every result has 11 tab-separated fields, even when the file could not be read, so
            ' cut(0) to cut(10) always exist.
            file = GetReplayFileDetail(files(i))

            cut = file.Split(vbTab)

            Me.LView_ReplayFiles.Items.Add( _
                New ListViewItem( _
                    New String() {cut(0), cut(1), cut(2), cut(3), cut(4), cut(5), cut(6), cut(7), cut(8), cut(9), cut(10)} _
                ) _
            )
        Next
    End Sub

    ''' <summary>
    ''' Reads a replay file as Shift-JIS text and returns 11 tab-separated fields in the column
    ''' order of the list. Fields that were not found stay empty, and the last two are always empty
    ''' here. A file that no longer exists still yields its path and name.
    ''' </summary>
    Private Function GetReplayFileDetail(ByVal FilePath As String) As String
        'ファイル名定義、オリジナル型を格納
        Dim MaterialsFileName As String = FilePath

        '戻り値初期化
        Dim ReturnLine As String = ""

        'フルパス
        Dim FileFullPath As String = FilePath

        'ファイル名
        Dim FileName As String = System.IO.Path.GetFileName(MaterialsFileName)

        '必要情報格納変数（旧日付は必要項目ではないためバンパイ格納としておく）
        Dim Scene As String = ""                '再生時刻格納
        ' A later line with the same keyword overwrites an earlier value, so the last match in the
        ' file wins.
        Dim PlayerName As String = ""           'プレイヤー名格納
        Dim Difficulty As String = ""           '難易度格納
        Dim Mode As String = ""                 'モード格納
        Dim UseChar As String = ""              '対戦キャラ格納
        Dim InitialPower As String = ""         '初期体力格納
        Dim GameVer As String = ""              'ゲームバージョン格納
        Dim Item10 As String = ""               '未定
        Dim SceneAt As String = ""          '旧再生時刻結合格納

        '一時格納変数
        Dim Readline As String = ""             '読み込み行格納
        Dim Line() As String                    'ラインカット用
        Dim LineCounter As Integer              '二次行カウンタ

        ' A file that vanished since the folder scan is not opened and gives an all-empty detail
        ' row.
        If System.IO.File.Exists(MaterialsFileName) = True Then
            ' Code page 932 is Shift-JIS; the keywords are Japanese text and only match if the
            ' file is decoded this way.
            Dim sr As New System.IO.StreamReader( _
                        MaterialsFileName, _
                        System.Text.Encoding.GetEncoding(932))

            Try
                ' Peek returns -1 at end of stream, so the loop ends after the last line.
                Do While sr.Peek() > -1
                    Try
                        'ファイル内容読み込み
                        Readline = sr.ReadLine()

                        '一行分からパラメータを取得
                        Line = Readline.Split(vbTab)

                        'パラメータ名（最終サブアイテム）からプレイヤーを識別
                        For LineCounter = Line.Length - 1 To 0 Step -1
                            ' Scans fields from the last to the first and takes the field after
                            ' the first one from the right that ends with the keyword. If that
                            ' field is the last one, the index is out of range and the Catch skips
                            ' the rest of the line.
                            If Line(LineCounter).EndsWith(Item3_InputKeyWord) = True Then
                                PlayerName = Line(LineCounter + 1).Trim
                                Exit For
                            End If
                        Next LineCounter

                        '必要アイテムのパラメータを取得
                        Select Case Line(0)
                            'このキーのサブアイテムを識別し、左端にある場合の時刻を読み込み
                            Case Item2_InputKeyWord
                                ' Every value below is the last tab field, trimmed. For a line
                                ' "難易度<tab>Normal" the difficulty becomes "Normal".
                                Scene = Line(Line.Length - 1).Trim


                                'このキーのサブアイテムを識別し、左端にある場合の難易度を読み込み
                            Case Item4_InputKeyWord
                                Difficulty = Line(Line.Length - 1).Trim


                                'このキーのサブアイテムを識別し、左端にある場合のモードを読み込み
                            Case Item5_InputKeyWord
                                ' The value is normalized before it is stored; Output later splits
                                ' it on spaces to get the mode and battle words.
                                Mode = Line(Line.Length - 1).Trim

                                '読み込んだ名称を最適化
                                th9_Optimize_Mode(Mode)


                                'このキーのサブアイテムを識別し、左端にある場合の対戦キャラを読み込み
                                '先読み込みの都合上２種類を判断
                            Case Item6_InputKeyWord, Item6_2_InputKeyWord
                                ' Output treats words 1 and 3 of this text as the 1P and 2P
                                ' characters, with the word in between as the separator.
                                UseChar = Line(Line.Length - 1).Trim


                                'このキーのサブアイテムを識別し、左端にある場合の初期体力を読み込み
                            Case Item7_InputKeyWord
                                InitialPower = Line(Line.Length - 1).Trim


                                'このキーのサブアイテムを識別し、左端にある場合のゲームのバージョンを読み込み
                            Case Item8_InputKeyWord
                                ' Only the last space-separated word of the version text is kept.
                                GameVer = Line(Line.Length - 1).Trim

                                '読み込んだ名称を最適化
                                th9_Optimize_Version(GameVer)

                        End Select
                    Catch
                        '読み込めない行は読み飛ばす
                    End Try
                Loop
            Finally
                sr.Close()
            End Try

        End If

        '読み込んだ文字を結合する
        ReturnLine = FileFullPath  'フルパス
        ' Field order must match the column headings and Output's subitem indices 0 to 10.
        ReturnLine &= vbTab & FileName  'ファイル名
        ReturnLine &= vbTab & Scene     'プレイ時刻
        ReturnLine &= vbTab & PlayerName    'プレイヤー名
        ReturnLine &= vbTab & Difficulty    '難易度
        ReturnLine &= vbTab & Mode          'モード
        ReturnLine &= vbTab & UseChar       '対戦キャラ
        ReturnLine &= vbTab & InitialPower  '初期体力
        ReturnLine &= vbTab & GameVer       'バージョン
        ReturnLine &= vbTab & Item10        '予備項目
        ReturnLine &= vbTab & SceneAt       '旧形式の時刻データを吸収変数

        '結合した文字を吐き出す
        GetReplayFileDetail = ReturnLine

    End Function

    '=====[ メソッド：出力処理 ]=====
    Private Sub Output()

        ' Only an empty name is checked here; the Leave handler has already removed forbidden
        ' characters.
        Dim FileName As String = Me.TBox_OutputName.Text.Trim
        Dim CodePage As Integer
        Dim dr As DialogResult
        Dim ProgressCount As Integer
        Dim i As Integer
        Dim LastIndex As Integer            '最終行番号
        Dim OutputFullPath As String
        Dim ModeNode() As String            'モード格納
        Dim Mode As String           '0, Easy, Extra, Normal, Hard, Lunatic 1, 1P 2P, IA
        Dim ModeName As String       'モード名
        Dim BattleMode As String     '対戦モード
        Dim UseChar() As String             '対戦キャラ格納
        Dim UseChar1P As String     '1pキャラ
        Dim UseChar2P As String     '2pキャラ
        Dim Power() As String               '初期体力格納
        Dim Power1P As String       '1p体力
        Dim Power2P As String       '2p体力

        '=====[ 入力チェック ]=====
        If FileName = "" Then
            MsgBox("出力ファイル名が設定されていません", MsgBoxStyle.Exclamation)
            Me.TBox_OutputName.Focus()
            Exit Sub
        End If

        ' Disabled before any file work; every early exit below and the Finally block enable the
        ' controls again.
        ControlEnable(False)

        ' Taken from the label, which Initialize, ReadFile and OutFolderSelect all keep equal to
        ' OutputFolderPath.
        OutputFullPath = System.IO.Path.Combine(Me.Label_OutputFolderPath.Text, FileName)

        ProgressCount = 0

        Me.PBar_Output.Minimum = 0
        ' One step per list row, so the bar reaches Maximum on the last row whether or not that
        ' row is written.
        Me.PBar_Output.Maximum = Me.LView_ReplayFiles.Items.Count

        If FileExist(OutputFullPath) Then       '既にファイルが存在している
            ' A read-only file ends the output with a message. Otherwise the existing file is
            ' deleted only after the user confirms.
            If ReadOnlyType(OutputFullPath) = False Then            '書き込み専用でないことを確認
                dr = MsgBox(OutputFullPath & "は既に存在します" & vbCrLf & "上書きしますか？", MsgBoxStyle.OkCancel)
                If dr = DialogResult.OK Then
                    ' Deleting here means that when the header is not written, the row and footer
                    ' writes start from a new file.
                    System.IO.File.Delete(OutputFullPath)
                ElseIf dr = DialogResult.Cancel Then
                    ControlEnable(True)
                    Exit Sub
                End If
            Else
                MsgBox(OutputFullPath & "は読み取り専用属性に設定されています", MsgBoxStyle.Critical)
                ControlEnable(True)
                Exit Sub
            End If
        End If

        Try

            '文字コード設定
            Select Case Me.CBox_CharCode.SelectedIndex
                ' Indices 1 to 4 pick the matching entry in CharCodeNo. Index 0, or -1 when
                ' nothing is selected, gives code page 932.
                Case 1
                    CodePage = Me.CharCodeNo(1)
                Case 2
                    CodePage = Me.CharCodeNo(2)
                Case 3
                    CodePage = Me.CharCodeNo(3)
                Case 4
                    CodePage = Me.CharCodeNo(4)
                Case Else
                    CodePage = Me.CharCodeNo(0)
            End Select

            '=====[ 先頭行書き込み ]=====
            If Me.CBox_HeadCode.Checked = True Then
                ' Every part expands \s_today and \s_time. Rows also expand \lcnt, \now and \time,
                ' and the footer \today, \now and \time.
                fileWriter.FileWrite(OutputFullPath, _
                      Me.TBox_HeadCode.Text.Replace("\s_today", Today).Replace("\s_time", TimeOfDay), False, CodePage)
            End If

            ' -1 when the list is empty, so the row loop below does not run and only the header
            ' and footer are written.
            LastIndex = Me.LView_ReplayFiles.Items.Count - 1


            '=====[ 中央部書き込み ]=====
            If Me.CBox_MidCode.Checked = True Then
                For i = 0 To LastIndex

                    Application.DoEvents()
                    ' ProgressCount counts every row, including those the mode filter skips, so the
                    ' bar reaches Maximum (the row count) exactly on the last row.
                    ProgressCount = ProgressCount + 1

                    ' Shows the row number, the total and the file name of the row being
                    ' processed.
                    Me.Label_Information.Text = "出力中です　 全体( " & ProgressCount & " / " & (LastIndex + 1) & " )" & Me.LView_ReplayFiles.Items(i).SubItems(1).Text

                    Me.PBar_Output.Value = ProgressCount


                    '=====[ モードの分解 ]=====
                    ModeNode = Me.LView_ReplayFiles.Items(i).SubItems(5).Text.Split(" ")
                    ' Mode and ModeName both hold the first word. For "Match 妖怪 vs 妖怪", ModeNode
                    ' is {"Match", "妖怪", "vs", "妖怪"}.
                    Mode = ModeNode(0)
                    ModeName = ModeNode(0)
                    BattleMode = ""


                    '=====[ 対戦キャラの分解 ]=====
                    UseChar = Me.LView_ReplayFiles.Items(i).SubItems(6).Text.Split(" ")
                    ' UseChar(0) is the 1P character; 2P stays empty unless the row is a Match.
                    UseChar1P = UseChar(0)
                    UseChar2P = ""

                    '=====[ VS戦OutputKeyWordのカスタマイズ ]=====
                    If Me.RButton_OutputMode2.Checked = True Then
                        ' In StoryMode-only output, rows whose first mode word is neither "Story"
                        ' nor "Extra" jump to the end of the loop and write nothing.
                        If Not (Mode = "Story" Or Mode = "Extra") Then
                            GoTo Output_EndScript
                        End If
                        'モードコンボ取得（複数の場合はVSで結合）
                    ElseIf Me.RButton_OutputMode3.Checked = True Then
                        ' In MatchMode-only output, rows are written only when the first mode word
                        ' is exactly "Match".
                        If Mode <> "Match" Then
                            GoTo Output_EndScript
                        End If
                    End If

                    ' In the all-replays and Match-only modes alike, a Match row needs at least
                    ' four mode words and three character words. A row with fewer throws, and the
                    ' Catch below ends the whole output.
                    If Mode = "Match" Then
                        ' Words 1 and 3 are joined with " vs ". For example "Match 妖怪 vs 妖怪" gives
                        ' "妖怪 vs 妖怪", and a character text "A vs B" gives B as 2P.
                        BattleMode = ModeNode(1) & " vs " & ModeNode(3)
                        UseChar2P = UseChar(2)
                    End If


                    '=====[ 初期体力の分解 ]=====
                    Power = Me.LView_ReplayFiles.Items(i).SubItems(7).Text.Split(" ")
                    ' 1P is at index 0 and 2P at index 2. A strength text of fewer than three
                    ' words, such as an empty one when the line is absent, leaves 2P empty.
                    Power1P = Power(0)
                    Power2P = ""
                    If Power.Length > 2 Then Power2P = Power(2)

                    '=====[ 書き込み ]=====
                    fileWriter.FileWrite(OutputFullPath, _
                          Me.TBox_MidCode.Text.Replace("\s_today", Today).Replace("\s_time", TimeOfDay).Replace("\lcnt", i + 1).Replace("\now", Now).Replace("\time", TimeOfDay).Replace(Item0_OutputKeyWord, Me.LView_ReplayFiles.Items(i).SubItems(0).Text).Replace(Item1_OutputKeyWord, Me.LView_ReplayFiles.Items(i).SubItems(1).Text).Replace(Item2_OutputKeyWord, Me.LView_ReplayFiles.Items(i).SubItems(2).Text).Replace(Item3_OutputKeyWord, Me.LView_ReplayFiles.Items(i).SubItems(3).Text).Replace(Item4_OutputKeyWord, Me.LView_ReplayFiles.Items(i).SubItems(4).Text).Replace(Item5_OutputKeyWord_1, ModeName).Replace(Item5_OutputKeyWord_2, BattleMode).Replace(Item5_OutputKeyWord, Me.LView_ReplayFiles.Items(i).SubItems(5).Text).Replace(Item6_OutputKeyWord_1, UseChar1P).Replace(Item6_OutputKeyWord_2, UseChar2P).Replace(Item6_OutputKeyWord, Me.LView_ReplayFiles.Items(i).SubItems(6).Text).Replace(Item7_OutputKeyWord_1, Power1P).Replace(Item7_OutputKeyWord_2, Power2P).Replace(Item7_OutputKeyWord, Me.LView_ReplayFiles.Items(i).SubItems(7).Text).Replace(Item8_OutputKeyWord, Me.LView_ReplayFiles.Items(i).SubItems(8).Text), True, CodePage)
' Target of the mode filter's GoTo. The row still counts toward progress, but no text is written
' for it.
Output_EndScript:
                Next
            End If


            '=====[ フッタ部書き込み ]=====
            If Me.CBox_FootCode.Checked = True Then
                ' The footer also expands \today, which the row template leaves in place. The
                ' boolean passed here is True, as for rows, while the header call passes False.
                fileWriter.FileWrite(OutputFullPath, _
                      Me.TBox_FootCode.Text.Replace("\s_today", Today).Replace("\s_time", TimeOfDay).Replace("\today", Today).Replace("\now", Now).Replace("\time", TimeOfDay), True, CodePage)
            End If

            ' The bar is reset only on success; after an exception it keeps its last value.
            Me.PBar_Output.Value = 0

            Me.Label_Information.Text = "出力が完了しました"

        Catch ex As Exception
            ' Any exception, such as a short Match row or a write failure, stops the remaining
            ' rows and the footer. Lines already written stay in the file.
            MsgBox("出力処理に失敗しました" & vbCrLf & "処理を中断します" & ex.Message, MsgBoxStyle.Critical, "東方永夜抄 ReplayTable Maker")
        Finally
            ' Runs on success and on failure, so closing is allowed again and the controls come
            ' back.
            ControlEnable(True)
        End Try

    End Sub

    '=====[ メソッド：ファイル入出力 ]=====
    Private Function ReadFile(ByVal FileName As String, ByVal ReadType As String) As Boolean
        Dim sr As System.IO.StreamReader
        ' Callers show their own message on False; this method also shows the exception text
        ' before returning it.
        ReadFile = False             '成否を返す関数

        Try
            ' Config and style files are read as Shift-JIS, code page 932, the same page
            ' Ini_Writer's output is read back with here.
            sr = New System.IO.StreamReader( _
                        FileName, _
                        System.Text.Encoding.GetEncoding(932))

            'ファイルを読み込む
            Select Case ReadType
                Case "config" '設定ファイル
                    Dim Item As String
                    Dim Item0() As String
                    Dim Value As String
                    Do While sr.Peek() > -1
                        Item = sr.ReadLine()
                        ' Only the text before the first backtick is used as the key; the value is
                        ' taken by position instead, so a value may itself contain backticks.
                        Item0 = Item.Split("`")

                        ' The key is 17 characters and the backtick is the 18th, so the value
                        ' starts at 19. A line with an unknown key is ignored.
                        Value = Mid(Item, 19)

                        Select Case Item0(0)
                            Case Ini_SaveItem0
                                ReplayFolderPath = Value
                                Me.Label_ReplayFolderPath.Text = ReplayFolderPath
                            Case Ini_SaveItem1
                                OutputFolderPath = Value
                                Me.Label_OutputFolderPath.Text = OutputFolderPath
                            Case Ini_SaveItem2
                                Me.TBox_OutputName.Text = Value
                            Case Ini_SaveItem3
                                ' The text "True" or "False" converts implicitly to Boolean; any
                                ' other text throws and ends reading with a failure.
                                Me.CBox_HeadCode.Checked = Value
                            Case Ini_SaveItem4
                                Me.CBox_MidCode.Checked = Value
                            Case Ini_SaveItem5
                                Me.CBox_FootCode.Checked = Value
                            Case Ini_SaveItem6
                                ' CDbl lets "2" and "2.0" both select StoryMode-only. Any number
                                ' other than 2 or 3 selects all replays, and non-numeric text
                                ' throws.
                                If CDbl(Value) = 2 Then
                                    Me.RButton_OutputMode2.Checked = True
                                ElseIf CDbl(Value) = 3 Then
                                    Me.RButton_OutputMode3.Checked = True
                                Else
                                    Me.RButton_OutputMode1.Checked = True
                                End If
                            Case Ini_SaveItem7
                                ' 0 turns extension syncing off; any other number turns it on.
                                If CDbl(Value) = 0 Then
                                    Me.RButton_AutoExtension_Off.Checked = True
                                Else
                                    Me.RButton_AutoExtension_On.Checked = True
                                End If
                        End Select
                    Loop
                Case "style" 'スタイルファイル
                    Dim Item As String
                    Dim Item0() As String
                    Dim Value As String
                    Do While sr.Peek() > -1
                        Item = sr.ReadLine()
                        Item0 = Item.Split("`")

                        ' "[Head]" is six characters and the backtick the seventh, so the text
                        ' starts at 8. This reverses the line format Save_MyStyle writes.
                        Value = Mid(Item, 8)

                        Select Case Item0(0)
                            Case Style_SaveItem0
                                ' The first line replaces the empty text and later lines are added
                                ' with CrLf, so repeated keys rebuild the editor line by line.
                                If Me.TBox_HeadCode.Text = "" Then
                                    Me.TBox_HeadCode.Text = Value
                                Else
                                    Me.TBox_HeadCode.Text = Me.TBox_HeadCode.Text & vbCrLf & Value
                                End If
                            Case Style_SaveItem1
                                If Me.TBox_MidCode.Text = "" Then
                                    Me.TBox_MidCode.Text = Value
                                Else
                                    Me.TBox_MidCode.Text = Me.TBox_MidCode.Text & vbCrLf & Value
                                End If
                            Case Style_SaveItem2
                                If Me.TBox_FootCode.Text = "" Then
                                    Me.TBox_FootCode.Text = Value
                                Else
                                    Me.TBox_FootCode.Text = Me.TBox_FootCode.Text & vbCrLf & Value
                                End If
                        End Select
                    Loop

                    'コンボボックスから読み込み時に、拡張子同期が有効の場合は拡張子を自動整合後、ファイル名と結合
                    If Me.RButton_AutoExtension_On.Checked = True Then
                        ' The last "_" part of the style file name becomes the extension. For
                        ' example, "table_html.rts" splits into {"table", "html"}, and an output
                        ' name "result.txt" becomes "result.html".
                        Dim splitfile() As String = System.IO.Path.GetFileNameWithoutExtension(FileName).Split("_")
                        Dim ext As String = splitfile(splitfile.Length - 1)
                        Dim splitextensionname() As String = System.IO.Path.GetFileNameWithoutExtension(Me.TBox_OutputName.Text).Split(".")
                        Dim extensionname As String = splitextensionname(0)
                        ' A style name without "_", such as mystyle.rts, leaves the output name
                        ' unchanged.
                        If splitfile.Length > 1 Then
                            Me.TBox_OutputName.Text = extensionname & "." & ext
                        End If
                    End If
            End Select

            ' True means the whole file was read without an exception; unknown lines do not count
            ' as failures.
            ReadFile = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            ReadFile = False
        Finally
            ' sr is Nothing when the file could not be opened.
            If Not sr Is Nothing Then sr.Close()
        End Try

    End Function

    '=====[ メソッド：ファイル・フォルダ関連 ]=====
    Private Function FolderExist(ByVal FolderPath As String) As Boolean
        ' The default is False; Directory.Exists returns False for an empty or invalid path rather
        ' than throwing.
        FolderExist = False

        If System.IO.Directory.Exists(FolderPath) Then       'フォルダが存在している
            FolderExist = True
        Else
            FolderExist = False
        End If
    End Function

    Private Function FileExist(ByVal FilePath As String) As Boolean
        FileExist = False

        If System.IO.File.Exists(FilePath) Then       'ファイルが存在している
            FileExist = True
        Else
            FileExist = False
        End If
    End Function

    Private Function ReadOnlyType(ByVal FileName As String) As Boolean
        ReadOnlyType = False
        ' GetAttributes throws when the file is missing, so every caller checks FileExist first.
        If (System.IO.File.GetAttributes(FileName) And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
            ReadOnlyType = True
        Else
            ReadOnlyType = False
        End If
    End Function

    Private Sub Save_MyStyle()
        Try
            ' Disabled inside the Try, so the Finally re-enables the controls on both success and
            ' failure.
            ControlEnable(False)

            Me.Label_Information.Text = "設定を保存中です"
            ' Lets the label update paint before the file work starts.
            Application.DoEvents()

            Dim OKStyle As Boolean = False

            If FolderExist("style") = True Then
                ' An existing mystyle.rts is deleted before writing so that the new content fully
                ' replaces it. A read-only one is left as it is and nothing is saved.
                If FileExist(System.IO.Path.Combine("style", "mystyle.rts")) = True Then
                    If ReadOnlyType(System.IO.Path.Combine("style", "mystyle.rts")) = False Then
                        '上書き用に新規作成する前に、一旦削除
                        System.IO.File.Delete(System.IO.Path.Combine("style", "mystyle.rts"))

                        ' OKStyle is True on every path except a read-only mystyle.rts.
                        OKStyle = True
                    Else
                        OKStyle = False
                    End If
                Else
                    OKStyle = True
                End If
            Else
                'styleフォルダが存在していなければフォルダを作る
                System.IO.Directory.CreateDirectory("style")
                ' After creating the folder, the file cannot exist yet, so saving can go ahead.
                OKStyle = True
            End If

            If OKStyle Then
                Dim CountInt As Integer
                Dim Items As String = ""

                ' Each editor line becomes key, backtick and the line with trailing spaces
                ' removed. For example, a mid line "a  " is saved as "[Mid ]`a".
                For CountInt = 0 To Me.TBox_HeadCode.Lines.Length - 1
                    Items = Items & Style_SaveItem0 & "`" & Me.TBox_HeadCode.Lines(CountInt).TrimEnd & vbCrLf
                Next
                For CountInt = 0 To Me.TBox_MidCode.Lines.Length - 1
                    Items = Items & Style_SaveItem1 & "`" & Me.TBox_MidCode.Lines(CountInt).TrimEnd & vbCrLf
                Next
                For CountInt = 0 To Me.TBox_FootCode.Lines.Length - 1
                    Items = Items & Style_SaveItem2 & "`" & Me.TBox_FootCode.Lines(CountInt).TrimEnd & vbCrLf
                Next

                ' The header lines come first, then mid, then foot. ReadFile routes each line by
                ' its key, so the order does not affect loading.
                fileWriter.Ini_Writer(Items, System.IO.Path.Combine("style", "mystyle.rts"))
                Me.Label_Information.Text = "設定の保存が完了しました"
            Else
                MsgBox("mystyle.rtsは読み取り専用属性に設定されています", MsgBoxStyle.Critical)
                Me.Label_Information.Text = "設定の保存に失敗しました"
            End If

        Catch
            MsgBox("設定の保存に失敗しました", MsgBoxStyle.Critical)
            Me.Label_Information.Text = "設定の保存に失敗しました"
        Finally
            ControlEnable(True)
        End Try
    End Sub

End Class
