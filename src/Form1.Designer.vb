<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TControl_Replaydata = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.LView_ReplayFiles = New System.Windows.Forms.ListView
        Me.CMStrip_ReplayFiles = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMItem_GetList = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMItem_ClearList = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMItem_ItemRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMItem_FileRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMItem_SelectRpyFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMItem_SelectOutFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.Replaydata_GBox = New System.Windows.Forms.GroupBox
        Me.Label_SubItem10 = New System.Windows.Forms.Label
        Me.Label_SubItem9 = New System.Windows.Forms.Label
        Me.Label_SubItem8 = New System.Windows.Forms.Label
        Me.Label_SubItem7 = New System.Windows.Forms.Label
        Me.Label_SubItem6 = New System.Windows.Forms.Label
        Me.Label_SubItem5 = New System.Windows.Forms.Label
        Me.Label_SubItem4 = New System.Windows.Forms.Label
        Me.Label_SubItem3 = New System.Windows.Forms.Label
        Me.Label_SubItem2 = New System.Windows.Forms.Label
        Me.Label_SubItem1 = New System.Windows.Forms.Label
        Me.Label_Item10 = New System.Windows.Forms.Label
        Me.Label_Item9 = New System.Windows.Forms.Label
        Me.Label_Item8 = New System.Windows.Forms.Label
        Me.Label_Item7 = New System.Windows.Forms.Label
        Me.Label_Item6 = New System.Windows.Forms.Label
        Me.Label_Item5 = New System.Windows.Forms.Label
        Me.Label_Item4 = New System.Windows.Forms.Label
        Me.Label_Item3 = New System.Windows.Forms.Label
        Me.Label_Item2 = New System.Windows.Forms.Label
        Me.Label_Item1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TBox_HeadCode = New System.Windows.Forms.TextBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TBox_MidCode = New System.Windows.Forms.TextBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TBox_FootCode = New System.Windows.Forms.TextBox
        Me.System_TControl = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GBox_FileExtension = New System.Windows.Forms.GroupBox
        Me.RButton_AutoExtension_Off = New System.Windows.Forms.RadioButton
        Me.RButton_AutoExtension_On = New System.Windows.Forms.RadioButton
        Me.GBox_OutputMode = New System.Windows.Forms.GroupBox
        Me.RButton_OutputMode3 = New System.Windows.Forms.RadioButton
        Me.RButton_OutputMode2 = New System.Windows.Forms.RadioButton
        Me.RButton_OutputMode1 = New System.Windows.Forms.RadioButton
        Me.GBox_OutputCode = New System.Windows.Forms.GroupBox
        Me.CBox_FootCode = New System.Windows.Forms.CheckBox
        Me.CBox_MidCode = New System.Windows.Forms.CheckBox
        Me.CBox_HeadCode = New System.Windows.Forms.CheckBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label_OCode1 = New System.Windows.Forms.Label
        Me.Label_OCode2 = New System.Windows.Forms.Label
        Me.Label_OCode3 = New System.Windows.Forms.Label
        Me.Label_OCode4 = New System.Windows.Forms.Label
        Me.Label_OCode5 = New System.Windows.Forms.Label
        Me.Label_OCode6 = New System.Windows.Forms.Label
        Me.Label_OCode7 = New System.Windows.Forms.Label
        Me.Label_OCode8 = New System.Windows.Forms.Label
        Me.Label_OCode9 = New System.Windows.Forms.Label
        Me.Label_OCode10 = New System.Windows.Forms.Label
        Me.Label_OCode11 = New System.Windows.Forms.Label
        Me.Label_OCode12 = New System.Windows.Forms.Label
        Me.Label_OCode13 = New System.Windows.Forms.Label
        Me.Label_OCode14 = New System.Windows.Forms.Label
        Me.Label_OCode15 = New System.Windows.Forms.Label
        Me.Label_OCode15_Text = New System.Windows.Forms.Label
        Me.Label_OCode14_Text = New System.Windows.Forms.Label
        Me.Label_OCode13_Text = New System.Windows.Forms.Label
        Me.Label_OCode12_Text = New System.Windows.Forms.Label
        Me.Label_OCode11_Text = New System.Windows.Forms.Label
        Me.Label_OCode10_Text = New System.Windows.Forms.Label
        Me.Label_OCode9_Text = New System.Windows.Forms.Label
        Me.Label_OCode8_Text = New System.Windows.Forms.Label
        Me.Label_OCode7_Text = New System.Windows.Forms.Label
        Me.Label_OCode6_Text = New System.Windows.Forms.Label
        Me.Label_OCode5_Text = New System.Windows.Forms.Label
        Me.Label_OCode4_Text = New System.Windows.Forms.Label
        Me.Label_OCode3_Text = New System.Windows.Forms.Label
        Me.Label_OCode2_Text = New System.Windows.Forms.Label
        Me.Label_OCode1_Text = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PBar_Output = New System.Windows.Forms.ProgressBar
        Me.CBox_StyleFiles = New System.Windows.Forms.ComboBox
        Me.TBox_OutputName = New System.Windows.Forms.TextBox
        Me.CBox_CharCode = New System.Windows.Forms.ComboBox
        Me.Button_SaveCode = New System.Windows.Forms.Button
        Me.Button_Run = New System.Windows.Forms.Button
        Me.Button_ReplayFolderPath = New System.Windows.Forms.Button
        Me.Button_OutputFolderPath = New System.Windows.Forms.Button
        Me.Label_ReplayFolderPath = New System.Windows.Forms.Label
        Me.Label_OutputFolderPath = New System.Windows.Forms.Label
        Me.Label_Information = New System.Windows.Forms.Label
        Me.FBDialog_ReplayFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.FBDialog_OutputFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.TControl_Replaydata.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.CMStrip_ReplayFiles.SuspendLayout()
        Me.Replaydata_GBox.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.System_TControl.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GBox_FileExtension.SuspendLayout()
        Me.GBox_OutputMode.SuspendLayout()
        Me.GBox_OutputCode.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TControl_Replaydata
        '
        Me.TControl_Replaydata.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TControl_Replaydata.Controls.Add(Me.TabPage1)
        Me.TControl_Replaydata.Controls.Add(Me.TabPage2)
        Me.TControl_Replaydata.Controls.Add(Me.TabPage5)
        Me.TControl_Replaydata.Controls.Add(Me.TabPage6)
        Me.TControl_Replaydata.Location = New System.Drawing.Point(0, 0)
        Me.TControl_Replaydata.Name = "TControl_Replaydata"
        Me.TControl_Replaydata.SelectedIndex = 0
        Me.TControl_Replaydata.Size = New System.Drawing.Size(380, 283)
        Me.TControl_Replaydata.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LView_ReplayFiles)
        Me.TabPage1.Controls.Add(Me.Replaydata_GBox)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(372, 258)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "リプレイ一覧"
        '
        'LView_ReplayFiles
        '
        Me.LView_ReplayFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LView_ReplayFiles.ContextMenuStrip = Me.CMStrip_ReplayFiles
        Me.LView_ReplayFiles.FullRowSelect = True
        Me.LView_ReplayFiles.GridLines = True
        Me.LView_ReplayFiles.Location = New System.Drawing.Point(3, 119)
        Me.LView_ReplayFiles.Name = "LView_ReplayFiles"
        Me.LView_ReplayFiles.Size = New System.Drawing.Size(364, 134)
        Me.LView_ReplayFiles.TabIndex = 1
        Me.LView_ReplayFiles.UseCompatibleStateImageBehavior = False
        Me.LView_ReplayFiles.View = System.Windows.Forms.View.Details
        '
        'CMStrip_ReplayFiles
        '
        Me.CMStrip_ReplayFiles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMItem_GetList, Me.TSMItem_ClearList, Me.TSMItem_ItemRemove, Me.TSMItem_FileRemove, Me.ToolStripSeparator1, Me.TSMItem_SelectRpyFolder, Me.TSMItem_SelectOutFolder})
        Me.CMStrip_ReplayFiles.Name = "CMStrip_ReplayFiles"
        Me.CMStrip_ReplayFiles.Size = New System.Drawing.Size(213, 142)
        '
        'TSMItem_GetList
        '
        Me.TSMItem_GetList.Name = "TSMItem_GetList"
        Me.TSMItem_GetList.Size = New System.Drawing.Size(212, 22)
        Me.TSMItem_GetList.Text = "リストの再取得"
        '
        'TSMItem_ClearList
        '
        Me.TSMItem_ClearList.Name = "TSMItem_ClearList"
        Me.TSMItem_ClearList.Size = New System.Drawing.Size(212, 22)
        Me.TSMItem_ClearList.Text = "リストのクリア"
        '
        'TSMItem_ItemRemove
        '
        Me.TSMItem_ItemRemove.Name = "TSMItem_ItemRemove"
        Me.TSMItem_ItemRemove.Size = New System.Drawing.Size(212, 22)
        Me.TSMItem_ItemRemove.Text = "選択ファイルをリストより削除"
        '
        'TSMItem_FileRemove
        '
        Me.TSMItem_FileRemove.Name = "TSMItem_FileRemove"
        Me.TSMItem_FileRemove.Size = New System.Drawing.Size(212, 22)
        Me.TSMItem_FileRemove.Text = "選択ファイルをディスクより削除"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(209, 6)
        '
        'TSMItem_SelectRpyFolder
        '
        Me.TSMItem_SelectRpyFolder.Name = "TSMItem_SelectRpyFolder"
        Me.TSMItem_SelectRpyFolder.Size = New System.Drawing.Size(212, 22)
        Me.TSMItem_SelectRpyFolder.Text = "リプレイフォルダを設定"
        '
        'TSMItem_SelectOutFolder
        '
        Me.TSMItem_SelectOutFolder.Name = "TSMItem_SelectOutFolder"
        Me.TSMItem_SelectOutFolder.Size = New System.Drawing.Size(212, 22)
        Me.TSMItem_SelectOutFolder.Text = "出力フォルダを設定"
        '
        'Replaydata_GBox
        '
        Me.Replaydata_GBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Replaydata_GBox.BackColor = System.Drawing.SystemColors.Control
        Me.Replaydata_GBox.Controls.Add(Me.Label_SubItem10)
        Me.Replaydata_GBox.Controls.Add(Me.Label_SubItem9)
        Me.Replaydata_GBox.Controls.Add(Me.Label_SubItem8)
        Me.Replaydata_GBox.Controls.Add(Me.Label_SubItem7)
        Me.Replaydata_GBox.Controls.Add(Me.Label_SubItem6)
        Me.Replaydata_GBox.Controls.Add(Me.Label_SubItem5)
        Me.Replaydata_GBox.Controls.Add(Me.Label_SubItem4)
        Me.Replaydata_GBox.Controls.Add(Me.Label_SubItem3)
        Me.Replaydata_GBox.Controls.Add(Me.Label_SubItem2)
        Me.Replaydata_GBox.Controls.Add(Me.Label_SubItem1)
        Me.Replaydata_GBox.Controls.Add(Me.Label_Item10)
        Me.Replaydata_GBox.Controls.Add(Me.Label_Item9)
        Me.Replaydata_GBox.Controls.Add(Me.Label_Item8)
        Me.Replaydata_GBox.Controls.Add(Me.Label_Item7)
        Me.Replaydata_GBox.Controls.Add(Me.Label_Item6)
        Me.Replaydata_GBox.Controls.Add(Me.Label_Item5)
        Me.Replaydata_GBox.Controls.Add(Me.Label_Item4)
        Me.Replaydata_GBox.Controls.Add(Me.Label_Item3)
        Me.Replaydata_GBox.Controls.Add(Me.Label_Item2)
        Me.Replaydata_GBox.Controls.Add(Me.Label_Item1)
        Me.Replaydata_GBox.Location = New System.Drawing.Point(3, 1)
        Me.Replaydata_GBox.Name = "Replaydata_GBox"
        Me.Replaydata_GBox.Size = New System.Drawing.Size(364, 115)
        Me.Replaydata_GBox.TabIndex = 0
        Me.Replaydata_GBox.TabStop = False
        Me.Replaydata_GBox.Text = "リプレイ詳細"
        '
        'Label_SubItem10
        '
        Me.Label_SubItem10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_SubItem10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_SubItem10.Location = New System.Drawing.Point(232, 96)
        Me.Label_SubItem10.Name = "Label_SubItem10"
        Me.Label_SubItem10.Size = New System.Drawing.Size(120, 14)
        Me.Label_SubItem10.TabIndex = 19
        '
        'Label_SubItem9
        '
        Me.Label_SubItem9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_SubItem9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_SubItem9.Location = New System.Drawing.Point(232, 80)
        Me.Label_SubItem9.Name = "Label_SubItem9"
        Me.Label_SubItem9.Size = New System.Drawing.Size(120, 14)
        Me.Label_SubItem9.TabIndex = 18
        '
        'Label_SubItem8
        '
        Me.Label_SubItem8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_SubItem8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_SubItem8.Location = New System.Drawing.Point(232, 64)
        Me.Label_SubItem8.Name = "Label_SubItem8"
        Me.Label_SubItem8.Size = New System.Drawing.Size(120, 14)
        Me.Label_SubItem8.TabIndex = 17
        '
        'Label_SubItem7
        '
        Me.Label_SubItem7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_SubItem7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_SubItem7.Location = New System.Drawing.Point(232, 48)
        Me.Label_SubItem7.Name = "Label_SubItem7"
        Me.Label_SubItem7.Size = New System.Drawing.Size(120, 14)
        Me.Label_SubItem7.TabIndex = 16
        '
        'Label_SubItem6
        '
        Me.Label_SubItem6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_SubItem6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_SubItem6.Location = New System.Drawing.Point(72, 96)
        Me.Label_SubItem6.Name = "Label_SubItem6"
        Me.Label_SubItem6.Size = New System.Drawing.Size(140, 14)
        Me.Label_SubItem6.TabIndex = 15
        '
        'Label_SubItem5
        '
        Me.Label_SubItem5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_SubItem5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_SubItem5.Location = New System.Drawing.Point(72, 80)
        Me.Label_SubItem5.Name = "Label_SubItem5"
        Me.Label_SubItem5.Size = New System.Drawing.Size(140, 14)
        Me.Label_SubItem5.TabIndex = 14
        '
        'Label_SubItem4
        '
        Me.Label_SubItem4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_SubItem4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_SubItem4.Location = New System.Drawing.Point(72, 64)
        Me.Label_SubItem4.Name = "Label_SubItem4"
        Me.Label_SubItem4.Size = New System.Drawing.Size(100, 14)
        Me.Label_SubItem4.TabIndex = 13
        '
        'Label_SubItem3
        '
        Me.Label_SubItem3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_SubItem3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_SubItem3.Location = New System.Drawing.Point(72, 48)
        Me.Label_SubItem3.Name = "Label_SubItem3"
        Me.Label_SubItem3.Size = New System.Drawing.Size(100, 14)
        Me.Label_SubItem3.TabIndex = 12
        '
        'Label_SubItem2
        '
        Me.Label_SubItem2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_SubItem2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_SubItem2.Location = New System.Drawing.Point(72, 32)
        Me.Label_SubItem2.Name = "Label_SubItem2"
        Me.Label_SubItem2.Size = New System.Drawing.Size(280, 14)
        Me.Label_SubItem2.TabIndex = 11
        '
        'Label_SubItem1
        '
        Me.Label_SubItem1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_SubItem1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_SubItem1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_SubItem1.Location = New System.Drawing.Point(72, 16)
        Me.Label_SubItem1.Name = "Label_SubItem1"
        Me.Label_SubItem1.Size = New System.Drawing.Size(280, 14)
        Me.Label_SubItem1.TabIndex = 10
        '
        'Label_Item10
        '
        Me.Label_Item10.AutoSize = True
        Me.Label_Item10.Location = New System.Drawing.Point(180, 96)
        Me.Label_Item10.Name = "Label_Item10"
        Me.Label_Item10.Size = New System.Drawing.Size(39, 12)
        Me.Label_Item10.TabIndex = 9
        Me.Label_Item10.Text = "Item10"
        '
        'Label_Item9
        '
        Me.Label_Item9.AutoSize = True
        Me.Label_Item9.Location = New System.Drawing.Point(180, 80)
        Me.Label_Item9.Name = "Label_Item9"
        Me.Label_Item9.Size = New System.Drawing.Size(33, 12)
        Me.Label_Item9.TabIndex = 8
        Me.Label_Item9.Text = "Item9"
        '
        'Label_Item8
        '
        Me.Label_Item8.AutoSize = True
        Me.Label_Item8.Location = New System.Drawing.Point(180, 64)
        Me.Label_Item8.Name = "Label_Item8"
        Me.Label_Item8.Size = New System.Drawing.Size(33, 12)
        Me.Label_Item8.TabIndex = 7
        Me.Label_Item8.Text = "Item8"
        '
        'Label_Item7
        '
        Me.Label_Item7.AutoSize = True
        Me.Label_Item7.Location = New System.Drawing.Point(180, 48)
        Me.Label_Item7.Name = "Label_Item7"
        Me.Label_Item7.Size = New System.Drawing.Size(33, 12)
        Me.Label_Item7.TabIndex = 6
        Me.Label_Item7.Text = "Item7"
        '
        'Label_Item6
        '
        Me.Label_Item6.AutoSize = True
        Me.Label_Item6.Location = New System.Drawing.Point(8, 96)
        Me.Label_Item6.Name = "Label_Item6"
        Me.Label_Item6.Size = New System.Drawing.Size(33, 12)
        Me.Label_Item6.TabIndex = 5
        Me.Label_Item6.Text = "Item6"
        '
        'Label_Item5
        '
        Me.Label_Item5.AutoSize = True
        Me.Label_Item5.Location = New System.Drawing.Point(8, 80)
        Me.Label_Item5.Name = "Label_Item5"
        Me.Label_Item5.Size = New System.Drawing.Size(33, 12)
        Me.Label_Item5.TabIndex = 4
        Me.Label_Item5.Text = "Item5"
        '
        'Label_Item4
        '
        Me.Label_Item4.AutoSize = True
        Me.Label_Item4.Location = New System.Drawing.Point(8, 64)
        Me.Label_Item4.Name = "Label_Item4"
        Me.Label_Item4.Size = New System.Drawing.Size(33, 12)
        Me.Label_Item4.TabIndex = 3
        Me.Label_Item4.Text = "Item4"
        '
        'Label_Item3
        '
        Me.Label_Item3.AutoSize = True
        Me.Label_Item3.Location = New System.Drawing.Point(8, 48)
        Me.Label_Item3.Name = "Label_Item3"
        Me.Label_Item3.Size = New System.Drawing.Size(33, 12)
        Me.Label_Item3.TabIndex = 2
        Me.Label_Item3.Text = "Item3"
        '
        'Label_Item2
        '
        Me.Label_Item2.AutoSize = True
        Me.Label_Item2.Location = New System.Drawing.Point(8, 32)
        Me.Label_Item2.Name = "Label_Item2"
        Me.Label_Item2.Size = New System.Drawing.Size(33, 12)
        Me.Label_Item2.TabIndex = 1
        Me.Label_Item2.Text = "Item2"
        '
        'Label_Item1
        '
        Me.Label_Item1.AutoSize = True
        Me.Label_Item1.Location = New System.Drawing.Point(8, 16)
        Me.Label_Item1.Name = "Label_Item1"
        Me.Label_Item1.Size = New System.Drawing.Size(33, 12)
        Me.Label_Item1.TabIndex = 0
        Me.Label_Item1.Text = "Item1"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.TBox_HeadCode)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(372, 258)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "先頭コード"
        '
        'TBox_HeadCode
        '
        Me.TBox_HeadCode.AcceptsTab = True
        Me.TBox_HeadCode.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBox_HeadCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TBox_HeadCode.Location = New System.Drawing.Point(5, 5)
        Me.TBox_HeadCode.Multiline = True
        Me.TBox_HeadCode.Name = "TBox_HeadCode"
        Me.TBox_HeadCode.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TBox_HeadCode.Size = New System.Drawing.Size(364, 244)
        Me.TBox_HeadCode.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.TBox_MidCode)
        Me.TabPage5.Location = New System.Drawing.Point(4, 21)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(372, 258)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "中央コード"
        '
        'TBox_MidCode
        '
        Me.TBox_MidCode.AcceptsTab = True
        Me.TBox_MidCode.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBox_MidCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TBox_MidCode.Location = New System.Drawing.Point(5, 5)
        Me.TBox_MidCode.Multiline = True
        Me.TBox_MidCode.Name = "TBox_MidCode"
        Me.TBox_MidCode.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TBox_MidCode.Size = New System.Drawing.Size(364, 244)
        Me.TBox_MidCode.TabIndex = 2
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.TBox_FootCode)
        Me.TabPage6.Location = New System.Drawing.Point(4, 21)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(372, 258)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "最終コード"
        '
        'TBox_FootCode
        '
        Me.TBox_FootCode.AcceptsTab = True
        Me.TBox_FootCode.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBox_FootCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TBox_FootCode.Location = New System.Drawing.Point(5, 5)
        Me.TBox_FootCode.Multiline = True
        Me.TBox_FootCode.Name = "TBox_FootCode"
        Me.TBox_FootCode.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TBox_FootCode.Size = New System.Drawing.Size(364, 244)
        Me.TBox_FootCode.TabIndex = 3
        '
        'System_TControl
        '
        Me.System_TControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.System_TControl.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.System_TControl.Controls.Add(Me.TabPage3)
        Me.System_TControl.Controls.Add(Me.TabPage4)
        Me.System_TControl.Location = New System.Drawing.Point(382, 0)
        Me.System_TControl.Name = "System_TControl"
        Me.System_TControl.SelectedIndex = 0
        Me.System_TControl.Size = New System.Drawing.Size(250, 216)
        Me.System_TControl.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GBox_FileExtension)
        Me.TabPage3.Controls.Add(Me.GBox_OutputMode)
        Me.TabPage3.Controls.Add(Me.GBox_OutputCode)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(242, 188)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "出力設定"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GBox_FileExtension
        '
        Me.GBox_FileExtension.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBox_FileExtension.Controls.Add(Me.RButton_AutoExtension_Off)
        Me.GBox_FileExtension.Controls.Add(Me.RButton_AutoExtension_On)
        Me.GBox_FileExtension.Location = New System.Drawing.Point(0, 130)
        Me.GBox_FileExtension.Name = "GBox_FileExtension"
        Me.GBox_FileExtension.Size = New System.Drawing.Size(242, 46)
        Me.GBox_FileExtension.TabIndex = 2
        Me.GBox_FileExtension.TabStop = False
        Me.GBox_FileExtension.Text = "拡張子の同期"
        '
        'RButton_AutoExtension_Off
        '
        Me.RButton_AutoExtension_Off.AutoSize = True
        Me.RButton_AutoExtension_Off.Location = New System.Drawing.Point(120, 18)
        Me.RButton_AutoExtension_Off.Name = "RButton_AutoExtension_Off"
        Me.RButton_AutoExtension_Off.Size = New System.Drawing.Size(92, 16)
        Me.RButton_AutoExtension_Off.TabIndex = 1
        Me.RButton_AutoExtension_Off.Text = "人為的に設定"
        Me.RButton_AutoExtension_Off.UseVisualStyleBackColor = True
        '
        'RButton_AutoExtension_On
        '
        Me.RButton_AutoExtension_On.AutoSize = True
        Me.RButton_AutoExtension_On.Checked = True
        Me.RButton_AutoExtension_On.Location = New System.Drawing.Point(6, 18)
        Me.RButton_AutoExtension_On.Name = "RButton_AutoExtension_On"
        Me.RButton_AutoExtension_On.Size = New System.Drawing.Size(92, 16)
        Me.RButton_AutoExtension_On.TabIndex = 0
        Me.RButton_AutoExtension_On.TabStop = True
        Me.RButton_AutoExtension_On.Text = "自動的に設定"
        Me.RButton_AutoExtension_On.UseVisualStyleBackColor = True
        '
        'GBox_OutputMode
        '
        Me.GBox_OutputMode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBox_OutputMode.Controls.Add(Me.RButton_OutputMode3)
        Me.GBox_OutputMode.Controls.Add(Me.RButton_OutputMode2)
        Me.GBox_OutputMode.Controls.Add(Me.RButton_OutputMode1)
        Me.GBox_OutputMode.Location = New System.Drawing.Point(0, 65)
        Me.GBox_OutputMode.Name = "GBox_OutputMode"
        Me.GBox_OutputMode.Size = New System.Drawing.Size(242, 65)
        Me.GBox_OutputMode.TabIndex = 1
        Me.GBox_OutputMode.TabStop = False
        Me.GBox_OutputMode.Text = "出力モード"
        '
        'RButton_OutputMode3
        '
        Me.RButton_OutputMode3.AutoSize = True
        Me.RButton_OutputMode3.Location = New System.Drawing.Point(6, 44)
        Me.RButton_OutputMode3.Name = "RButton_OutputMode3"
        Me.RButton_OutputMode3.Size = New System.Drawing.Size(90, 16)
        Me.RButton_OutputMode3.TabIndex = 2
        Me.RButton_OutputMode3.Text = "OutputMode3"
        Me.RButton_OutputMode3.UseVisualStyleBackColor = True
        '
        'RButton_OutputMode2
        '
        Me.RButton_OutputMode2.AutoSize = True
        Me.RButton_OutputMode2.Location = New System.Drawing.Point(6, 28)
        Me.RButton_OutputMode2.Name = "RButton_OutputMode2"
        Me.RButton_OutputMode2.Size = New System.Drawing.Size(90, 16)
        Me.RButton_OutputMode2.TabIndex = 1
        Me.RButton_OutputMode2.Text = "OutputMode2"
        Me.RButton_OutputMode2.UseVisualStyleBackColor = True
        '
        'RButton_OutputMode1
        '
        Me.RButton_OutputMode1.AutoSize = True
        Me.RButton_OutputMode1.Checked = True
        Me.RButton_OutputMode1.Location = New System.Drawing.Point(6, 12)
        Me.RButton_OutputMode1.Name = "RButton_OutputMode1"
        Me.RButton_OutputMode1.Size = New System.Drawing.Size(90, 16)
        Me.RButton_OutputMode1.TabIndex = 0
        Me.RButton_OutputMode1.TabStop = True
        Me.RButton_OutputMode1.Text = "OutputMode1"
        Me.RButton_OutputMode1.UseVisualStyleBackColor = True
        '
        'GBox_OutputCode
        '
        Me.GBox_OutputCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBox_OutputCode.Controls.Add(Me.CBox_FootCode)
        Me.GBox_OutputCode.Controls.Add(Me.CBox_MidCode)
        Me.GBox_OutputCode.Controls.Add(Me.CBox_HeadCode)
        Me.GBox_OutputCode.Location = New System.Drawing.Point(0, 0)
        Me.GBox_OutputCode.Name = "GBox_OutputCode"
        Me.GBox_OutputCode.Size = New System.Drawing.Size(242, 65)
        Me.GBox_OutputCode.TabIndex = 0
        Me.GBox_OutputCode.TabStop = False
        Me.GBox_OutputCode.Text = "出力コード"
        '
        'CBox_FootCode
        '
        Me.CBox_FootCode.AutoSize = True
        Me.CBox_FootCode.Checked = True
        Me.CBox_FootCode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBox_FootCode.Location = New System.Drawing.Point(6, 44)
        Me.CBox_FootCode.Name = "CBox_FootCode"
        Me.CBox_FootCode.Size = New System.Drawing.Size(128, 16)
        Me.CBox_FootCode.TabIndex = 2
        Me.CBox_FootCode.Text = "最終コード（非ループ）"
        Me.CBox_FootCode.UseVisualStyleBackColor = True
        '
        'CBox_MidCode
        '
        Me.CBox_MidCode.AutoSize = True
        Me.CBox_MidCode.Checked = True
        Me.CBox_MidCode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBox_MidCode.Location = New System.Drawing.Point(6, 28)
        Me.CBox_MidCode.Name = "CBox_MidCode"
        Me.CBox_MidCode.Size = New System.Drawing.Size(116, 16)
        Me.CBox_MidCode.TabIndex = 1
        Me.CBox_MidCode.Text = "中央コード（ループ）"
        Me.CBox_MidCode.UseVisualStyleBackColor = True
        '
        'CBox_HeadCode
        '
        Me.CBox_HeadCode.AutoSize = True
        Me.CBox_HeadCode.Checked = True
        Me.CBox_HeadCode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBox_HeadCode.Location = New System.Drawing.Point(6, 12)
        Me.CBox_HeadCode.Name = "CBox_HeadCode"
        Me.CBox_HeadCode.Size = New System.Drawing.Size(128, 16)
        Me.CBox_HeadCode.TabIndex = 0
        Me.CBox_HeadCode.Text = "先頭コード（非ループ）"
        Me.CBox_HeadCode.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(242, 188)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "マクロ一覧"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Panel1)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(242, 179)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "マクロ一覧"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.Label_OCode1)
        Me.Panel1.Controls.Add(Me.Label_OCode2)
        Me.Panel1.Controls.Add(Me.Label_OCode3)
        Me.Panel1.Controls.Add(Me.Label_OCode4)
        Me.Panel1.Controls.Add(Me.Label_OCode5)
        Me.Panel1.Controls.Add(Me.Label_OCode6)
        Me.Panel1.Controls.Add(Me.Label_OCode7)
        Me.Panel1.Controls.Add(Me.Label_OCode8)
        Me.Panel1.Controls.Add(Me.Label_OCode9)
        Me.Panel1.Controls.Add(Me.Label_OCode10)
        Me.Panel1.Controls.Add(Me.Label_OCode11)
        Me.Panel1.Controls.Add(Me.Label_OCode12)
        Me.Panel1.Controls.Add(Me.Label_OCode13)
        Me.Panel1.Controls.Add(Me.Label_OCode14)
        Me.Panel1.Controls.Add(Me.Label_OCode15)
        Me.Panel1.Controls.Add(Me.Label_OCode15_Text)
        Me.Panel1.Controls.Add(Me.Label_OCode14_Text)
        Me.Panel1.Controls.Add(Me.Label_OCode13_Text)
        Me.Panel1.Controls.Add(Me.Label_OCode12_Text)
        Me.Panel1.Controls.Add(Me.Label_OCode11_Text)
        Me.Panel1.Controls.Add(Me.Label_OCode10_Text)
        Me.Panel1.Controls.Add(Me.Label_OCode9_Text)
        Me.Panel1.Controls.Add(Me.Label_OCode8_Text)
        Me.Panel1.Controls.Add(Me.Label_OCode7_Text)
        Me.Panel1.Controls.Add(Me.Label_OCode6_Text)
        Me.Panel1.Controls.Add(Me.Label_OCode5_Text)
        Me.Panel1.Controls.Add(Me.Label_OCode4_Text)
        Me.Panel1.Controls.Add(Me.Label_OCode3_Text)
        Me.Panel1.Controls.Add(Me.Label_OCode2_Text)
        Me.Panel1.Controls.Add(Me.Label_OCode1_Text)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(2, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(237, 157)
        Me.Panel1.TabIndex = 0
        '
        'Label_OCode1
        '
        Me.Label_OCode1.AutoSize = True
        Me.Label_OCode1.Location = New System.Drawing.Point(4, 64)
        Me.Label_OCode1.Name = "Label_OCode1"
        Me.Label_OCode1.Size = New System.Drawing.Size(45, 12)
        Me.Label_OCode1.TabIndex = 8
        Me.Label_OCode1.Text = "OCode1"
        '
        'Label_OCode2
        '
        Me.Label_OCode2.AutoSize = True
        Me.Label_OCode2.Location = New System.Drawing.Point(4, 76)
        Me.Label_OCode2.Name = "Label_OCode2"
        Me.Label_OCode2.Size = New System.Drawing.Size(45, 12)
        Me.Label_OCode2.TabIndex = 9
        Me.Label_OCode2.Text = "OCode2"
        '
        'Label_OCode3
        '
        Me.Label_OCode3.AutoSize = True
        Me.Label_OCode3.Location = New System.Drawing.Point(4, 87)
        Me.Label_OCode3.Name = "Label_OCode3"
        Me.Label_OCode3.Size = New System.Drawing.Size(45, 12)
        Me.Label_OCode3.TabIndex = 10
        Me.Label_OCode3.Text = "OCode3"
        '
        'Label_OCode4
        '
        Me.Label_OCode4.AutoSize = True
        Me.Label_OCode4.Location = New System.Drawing.Point(4, 98)
        Me.Label_OCode4.Name = "Label_OCode4"
        Me.Label_OCode4.Size = New System.Drawing.Size(45, 12)
        Me.Label_OCode4.TabIndex = 11
        Me.Label_OCode4.Text = "OCode4"
        '
        'Label_OCode5
        '
        Me.Label_OCode5.AutoSize = True
        Me.Label_OCode5.Location = New System.Drawing.Point(4, 110)
        Me.Label_OCode5.Name = "Label_OCode5"
        Me.Label_OCode5.Size = New System.Drawing.Size(45, 12)
        Me.Label_OCode5.TabIndex = 12
        Me.Label_OCode5.Text = "OCode5"
        '
        'Label_OCode6
        '
        Me.Label_OCode6.AutoSize = True
        Me.Label_OCode6.Location = New System.Drawing.Point(4, 122)
        Me.Label_OCode6.Name = "Label_OCode6"
        Me.Label_OCode6.Size = New System.Drawing.Size(45, 12)
        Me.Label_OCode6.TabIndex = 13
        Me.Label_OCode6.Text = "OCode6"
        '
        'Label_OCode7
        '
        Me.Label_OCode7.AutoSize = True
        Me.Label_OCode7.Location = New System.Drawing.Point(4, 134)
        Me.Label_OCode7.Name = "Label_OCode7"
        Me.Label_OCode7.Size = New System.Drawing.Size(45, 12)
        Me.Label_OCode7.TabIndex = 14
        Me.Label_OCode7.Text = "OCode7"
        '
        'Label_OCode8
        '
        Me.Label_OCode8.AutoSize = True
        Me.Label_OCode8.Location = New System.Drawing.Point(4, 146)
        Me.Label_OCode8.Name = "Label_OCode8"
        Me.Label_OCode8.Size = New System.Drawing.Size(45, 12)
        Me.Label_OCode8.TabIndex = 15
        Me.Label_OCode8.Text = "OCode8"
        '
        'Label_OCode9
        '
        Me.Label_OCode9.AutoSize = True
        Me.Label_OCode9.Location = New System.Drawing.Point(4, 158)
        Me.Label_OCode9.Name = "Label_OCode9"
        Me.Label_OCode9.Size = New System.Drawing.Size(45, 12)
        Me.Label_OCode9.TabIndex = 16
        Me.Label_OCode9.Text = "OCode9"
        '
        'Label_OCode10
        '
        Me.Label_OCode10.AutoSize = True
        Me.Label_OCode10.Location = New System.Drawing.Point(4, 170)
        Me.Label_OCode10.Name = "Label_OCode10"
        Me.Label_OCode10.Size = New System.Drawing.Size(51, 12)
        Me.Label_OCode10.TabIndex = 17
        Me.Label_OCode10.Text = "OCode10"
        '
        'Label_OCode11
        '
        Me.Label_OCode11.AutoSize = True
        Me.Label_OCode11.Location = New System.Drawing.Point(4, 182)
        Me.Label_OCode11.Name = "Label_OCode11"
        Me.Label_OCode11.Size = New System.Drawing.Size(51, 12)
        Me.Label_OCode11.TabIndex = 18
        Me.Label_OCode11.Text = "OCode11"
        '
        'Label_OCode12
        '
        Me.Label_OCode12.AutoSize = True
        Me.Label_OCode12.Location = New System.Drawing.Point(4, 194)
        Me.Label_OCode12.Name = "Label_OCode12"
        Me.Label_OCode12.Size = New System.Drawing.Size(51, 12)
        Me.Label_OCode12.TabIndex = 19
        Me.Label_OCode12.Text = "OCode12"
        '
        'Label_OCode13
        '
        Me.Label_OCode13.AutoSize = True
        Me.Label_OCode13.Location = New System.Drawing.Point(4, 206)
        Me.Label_OCode13.Name = "Label_OCode13"
        Me.Label_OCode13.Size = New System.Drawing.Size(51, 12)
        Me.Label_OCode13.TabIndex = 20
        Me.Label_OCode13.Text = "OCode13"
        '
        'Label_OCode14
        '
        Me.Label_OCode14.AutoSize = True
        Me.Label_OCode14.Location = New System.Drawing.Point(4, 218)
        Me.Label_OCode14.Name = "Label_OCode14"
        Me.Label_OCode14.Size = New System.Drawing.Size(51, 12)
        Me.Label_OCode14.TabIndex = 34
        Me.Label_OCode14.Text = "OCode14"
        '
        'Label_OCode15
        '
        Me.Label_OCode15.AutoSize = True
        Me.Label_OCode15.Location = New System.Drawing.Point(4, 230)
        Me.Label_OCode15.Name = "Label_OCode15"
        Me.Label_OCode15.Size = New System.Drawing.Size(51, 12)
        Me.Label_OCode15.TabIndex = 36
        Me.Label_OCode15.Text = "OCode15"
        '
        'Label_OCode15_Text
        '
        Me.Label_OCode15_Text.AutoSize = True
        Me.Label_OCode15_Text.Location = New System.Drawing.Point(66, 232)
        Me.Label_OCode15_Text.Name = "Label_OCode15_Text"
        Me.Label_OCode15_Text.Size = New System.Drawing.Size(84, 12)
        Me.Label_OCode15_Text.TabIndex = 37
        Me.Label_OCode15_Text.Text = "：OCode15_Text"
        '
        'Label_OCode14_Text
        '
        Me.Label_OCode14_Text.AutoSize = True
        Me.Label_OCode14_Text.Location = New System.Drawing.Point(66, 220)
        Me.Label_OCode14_Text.Name = "Label_OCode14_Text"
        Me.Label_OCode14_Text.Size = New System.Drawing.Size(84, 12)
        Me.Label_OCode14_Text.TabIndex = 35
        Me.Label_OCode14_Text.Text = "：OCode14_Text"
        '
        'Label_OCode13_Text
        '
        Me.Label_OCode13_Text.AutoSize = True
        Me.Label_OCode13_Text.Location = New System.Drawing.Point(66, 208)
        Me.Label_OCode13_Text.Name = "Label_OCode13_Text"
        Me.Label_OCode13_Text.Size = New System.Drawing.Size(84, 12)
        Me.Label_OCode13_Text.TabIndex = 33
        Me.Label_OCode13_Text.Text = "：OCode13_Text"
        '
        'Label_OCode12_Text
        '
        Me.Label_OCode12_Text.AutoSize = True
        Me.Label_OCode12_Text.Location = New System.Drawing.Point(66, 196)
        Me.Label_OCode12_Text.Name = "Label_OCode12_Text"
        Me.Label_OCode12_Text.Size = New System.Drawing.Size(84, 12)
        Me.Label_OCode12_Text.TabIndex = 32
        Me.Label_OCode12_Text.Text = "：OCode12_Text"
        '
        'Label_OCode11_Text
        '
        Me.Label_OCode11_Text.AutoSize = True
        Me.Label_OCode11_Text.Location = New System.Drawing.Point(66, 184)
        Me.Label_OCode11_Text.Name = "Label_OCode11_Text"
        Me.Label_OCode11_Text.Size = New System.Drawing.Size(84, 12)
        Me.Label_OCode11_Text.TabIndex = 31
        Me.Label_OCode11_Text.Text = "：OCode11_Text"
        '
        'Label_OCode10_Text
        '
        Me.Label_OCode10_Text.AutoSize = True
        Me.Label_OCode10_Text.Location = New System.Drawing.Point(66, 172)
        Me.Label_OCode10_Text.Name = "Label_OCode10_Text"
        Me.Label_OCode10_Text.Size = New System.Drawing.Size(84, 12)
        Me.Label_OCode10_Text.TabIndex = 30
        Me.Label_OCode10_Text.Text = "：OCode10_Text"
        '
        'Label_OCode9_Text
        '
        Me.Label_OCode9_Text.AutoSize = True
        Me.Label_OCode9_Text.Location = New System.Drawing.Point(66, 160)
        Me.Label_OCode9_Text.Name = "Label_OCode9_Text"
        Me.Label_OCode9_Text.Size = New System.Drawing.Size(78, 12)
        Me.Label_OCode9_Text.TabIndex = 29
        Me.Label_OCode9_Text.Text = "：OCode9_Text"
        '
        'Label_OCode8_Text
        '
        Me.Label_OCode8_Text.AutoSize = True
        Me.Label_OCode8_Text.Location = New System.Drawing.Point(66, 148)
        Me.Label_OCode8_Text.Name = "Label_OCode8_Text"
        Me.Label_OCode8_Text.Size = New System.Drawing.Size(78, 12)
        Me.Label_OCode8_Text.TabIndex = 28
        Me.Label_OCode8_Text.Text = "：OCode8_Text"
        '
        'Label_OCode7_Text
        '
        Me.Label_OCode7_Text.AutoSize = True
        Me.Label_OCode7_Text.Location = New System.Drawing.Point(66, 136)
        Me.Label_OCode7_Text.Name = "Label_OCode7_Text"
        Me.Label_OCode7_Text.Size = New System.Drawing.Size(78, 12)
        Me.Label_OCode7_Text.TabIndex = 27
        Me.Label_OCode7_Text.Text = "：OCode7_Text"
        '
        'Label_OCode6_Text
        '
        Me.Label_OCode6_Text.AutoSize = True
        Me.Label_OCode6_Text.Location = New System.Drawing.Point(66, 124)
        Me.Label_OCode6_Text.Name = "Label_OCode6_Text"
        Me.Label_OCode6_Text.Size = New System.Drawing.Size(78, 12)
        Me.Label_OCode6_Text.TabIndex = 26
        Me.Label_OCode6_Text.Text = "：OCode6_Text"
        '
        'Label_OCode5_Text
        '
        Me.Label_OCode5_Text.AutoSize = True
        Me.Label_OCode5_Text.Location = New System.Drawing.Point(66, 112)
        Me.Label_OCode5_Text.Name = "Label_OCode5_Text"
        Me.Label_OCode5_Text.Size = New System.Drawing.Size(78, 12)
        Me.Label_OCode5_Text.TabIndex = 25
        Me.Label_OCode5_Text.Text = "：OCode5_Text"
        '
        'Label_OCode4_Text
        '
        Me.Label_OCode4_Text.AutoSize = True
        Me.Label_OCode4_Text.Location = New System.Drawing.Point(66, 100)
        Me.Label_OCode4_Text.Name = "Label_OCode4_Text"
        Me.Label_OCode4_Text.Size = New System.Drawing.Size(78, 12)
        Me.Label_OCode4_Text.TabIndex = 24
        Me.Label_OCode4_Text.Text = "：OCode4_Text"
        '
        'Label_OCode3_Text
        '
        Me.Label_OCode3_Text.AutoSize = True
        Me.Label_OCode3_Text.Location = New System.Drawing.Point(66, 88)
        Me.Label_OCode3_Text.Name = "Label_OCode3_Text"
        Me.Label_OCode3_Text.Size = New System.Drawing.Size(78, 12)
        Me.Label_OCode3_Text.TabIndex = 23
        Me.Label_OCode3_Text.Text = "：OCode3_Text"
        '
        'Label_OCode2_Text
        '
        Me.Label_OCode2_Text.AutoSize = True
        Me.Label_OCode2_Text.Location = New System.Drawing.Point(66, 76)
        Me.Label_OCode2_Text.Name = "Label_OCode2_Text"
        Me.Label_OCode2_Text.Size = New System.Drawing.Size(78, 12)
        Me.Label_OCode2_Text.TabIndex = 22
        Me.Label_OCode2_Text.Text = "：OCode2_Text"
        '
        'Label_OCode1_Text
        '
        Me.Label_OCode1_Text.AutoSize = True
        Me.Label_OCode1_Text.Location = New System.Drawing.Point(66, 64)
        Me.Label_OCode1_Text.Name = "Label_OCode1_Text"
        Me.Label_OCode1_Text.Size = New System.Drawing.Size(78, 12)
        Me.Label_OCode1_Text.TabIndex = 21
        Me.Label_OCode1_Text.Text = "：OCode1_Text"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(66, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 12)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "：現在時刻(hh:mm:ss)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(66, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(133, 12)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "：現在日付(yyyy/mm/dd)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "\s_time"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "\s_today"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(201, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "-中央コードのみで使用できるマクロ-----"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(198, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "-全コードで使用できるマクロ----------"
        '
        'PBar_Output
        '
        Me.PBar_Output.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBar_Output.Location = New System.Drawing.Point(0, 281)
        Me.PBar_Output.Name = "PBar_Output"
        Me.PBar_Output.Size = New System.Drawing.Size(380, 19)
        Me.PBar_Output.TabIndex = 2
        '
        'CBox_StyleFiles
        '
        Me.CBox_StyleFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBox_StyleFiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_StyleFiles.FormattingEnabled = True
        Me.CBox_StyleFiles.Location = New System.Drawing.Point(480, 222)
        Me.CBox_StyleFiles.Name = "CBox_StyleFiles"
        Me.CBox_StyleFiles.Size = New System.Drawing.Size(148, 20)
        Me.CBox_StyleFiles.TabIndex = 3
        '
        'TBox_OutputName
        '
        Me.TBox_OutputName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBox_OutputName.Location = New System.Drawing.Point(450, 248)
        Me.TBox_OutputName.Name = "TBox_OutputName"
        Me.TBox_OutputName.Size = New System.Drawing.Size(94, 19)
        Me.TBox_OutputName.TabIndex = 4
        Me.TBox_OutputName.Text = "Sample.txt"
        '
        'CBox_CharCode
        '
        Me.CBox_CharCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBox_CharCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_CharCode.FormattingEnabled = True
        Me.CBox_CharCode.Location = New System.Drawing.Point(550, 247)
        Me.CBox_CharCode.Name = "CBox_CharCode"
        Me.CBox_CharCode.Size = New System.Drawing.Size(78, 20)
        Me.CBox_CharCode.TabIndex = 5
        '
        'Button_SaveCode
        '
        Me.Button_SaveCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_SaveCode.Location = New System.Drawing.Point(386, 273)
        Me.Button_SaveCode.Name = "Button_SaveCode"
        Me.Button_SaveCode.Size = New System.Drawing.Size(114, 23)
        Me.Button_SaveCode.TabIndex = 6
        Me.Button_SaveCode.Text = "出力コード保存"
        Me.Button_SaveCode.UseVisualStyleBackColor = True
        '
        'Button_Run
        '
        Me.Button_Run.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Run.Location = New System.Drawing.Point(506, 273)
        Me.Button_Run.Name = "Button_Run"
        Me.Button_Run.Size = New System.Drawing.Size(121, 23)
        Me.Button_Run.TabIndex = 7
        Me.Button_Run.Text = "出力開始"
        Me.Button_Run.UseVisualStyleBackColor = True
        '
        'Button_ReplayFolderPath
        '
        Me.Button_ReplayFolderPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_ReplayFolderPath.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_ReplayFolderPath.Location = New System.Drawing.Point(550, 300)
        Me.Button_ReplayFolderPath.Name = "Button_ReplayFolderPath"
        Me.Button_ReplayFolderPath.Size = New System.Drawing.Size(81, 14)
        Me.Button_ReplayFolderPath.TabIndex = 8
        Me.Button_ReplayFolderPath.Text = "..."
        Me.Button_ReplayFolderPath.UseVisualStyleBackColor = True
        '
        'Button_OutputFolderPath
        '
        Me.Button_OutputFolderPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OutputFolderPath.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_OutputFolderPath.Location = New System.Drawing.Point(550, 315)
        Me.Button_OutputFolderPath.Name = "Button_OutputFolderPath"
        Me.Button_OutputFolderPath.Size = New System.Drawing.Size(81, 13)
        Me.Button_OutputFolderPath.TabIndex = 9
        Me.Button_OutputFolderPath.Text = "..."
        Me.Button_OutputFolderPath.UseVisualStyleBackColor = True
        '
        'Label_ReplayFolderPath
        '
        Me.Label_ReplayFolderPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_ReplayFolderPath.BackColor = System.Drawing.Color.Black
        Me.Label_ReplayFolderPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_ReplayFolderPath.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label_ReplayFolderPath.Location = New System.Drawing.Point(-1, 300)
        Me.Label_ReplayFolderPath.Name = "Label_ReplayFolderPath"
        Me.Label_ReplayFolderPath.Size = New System.Drawing.Size(552, 14)
        Me.Label_ReplayFolderPath.TabIndex = 10
        Me.Label_ReplayFolderPath.Text = "Label1"
        '
        'Label_OutputFolderPath
        '
        Me.Label_OutputFolderPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_OutputFolderPath.BackColor = System.Drawing.Color.Black
        Me.Label_OutputFolderPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_OutputFolderPath.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label_OutputFolderPath.Location = New System.Drawing.Point(-1, 314)
        Me.Label_OutputFolderPath.Name = "Label_OutputFolderPath"
        Me.Label_OutputFolderPath.Size = New System.Drawing.Size(552, 14)
        Me.Label_OutputFolderPath.TabIndex = 11
        Me.Label_OutputFolderPath.Text = "Label2"
        '
        'Label_Information
        '
        Me.Label_Information.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Information.BackColor = System.Drawing.Color.Black
        Me.Label_Information.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Information.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label_Information.Location = New System.Drawing.Point(-1, 328)
        Me.Label_Information.Name = "Label_Information"
        Me.Label_Information.Size = New System.Drawing.Size(632, 14)
        Me.Label_Information.TabIndex = 12
        Me.Label_Information.Text = "Label3"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 349)
        Me.Controls.Add(Me.Label_Information)
        Me.Controls.Add(Me.Label_OutputFolderPath)
        Me.Controls.Add(Me.Label_ReplayFolderPath)
        Me.Controls.Add(Me.Button_OutputFolderPath)
        Me.Controls.Add(Me.Button_ReplayFolderPath)
        Me.Controls.Add(Me.Button_Run)
        Me.Controls.Add(Me.Button_SaveCode)
        Me.Controls.Add(Me.CBox_CharCode)
        Me.Controls.Add(Me.TBox_OutputName)
        Me.Controls.Add(Me.CBox_StyleFiles)
        Me.Controls.Add(Me.PBar_Output)
        Me.Controls.Add(Me.System_TControl)
        Me.Controls.Add(Me.TControl_Replaydata)
        Me.MinimumSize = New System.Drawing.Size(640, 380)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.TControl_Replaydata.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.CMStrip_ReplayFiles.ResumeLayout(False)
        Me.Replaydata_GBox.ResumeLayout(False)
        Me.Replaydata_GBox.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.System_TControl.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GBox_FileExtension.ResumeLayout(False)
        Me.GBox_FileExtension.PerformLayout()
        Me.GBox_OutputMode.ResumeLayout(False)
        Me.GBox_OutputMode.PerformLayout()
        Me.GBox_OutputCode.ResumeLayout(False)
        Me.GBox_OutputCode.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TControl_Replaydata As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents System_TControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents PBar_Output As System.Windows.Forms.ProgressBar
    Friend WithEvents CBox_StyleFiles As System.Windows.Forms.ComboBox
    Friend WithEvents TBox_OutputName As System.Windows.Forms.TextBox
    Friend WithEvents CBox_CharCode As System.Windows.Forms.ComboBox
    Friend WithEvents Button_SaveCode As System.Windows.Forms.Button
    Friend WithEvents Button_Run As System.Windows.Forms.Button
    Friend WithEvents Button_ReplayFolderPath As System.Windows.Forms.Button
    Friend WithEvents Button_OutputFolderPath As System.Windows.Forms.Button
    Friend WithEvents Label_ReplayFolderPath As System.Windows.Forms.Label
    Friend WithEvents Label_OutputFolderPath As System.Windows.Forms.Label
    Friend WithEvents Label_Information As System.Windows.Forms.Label
    Friend WithEvents Replaydata_GBox As System.Windows.Forms.GroupBox
    Friend WithEvents LView_ReplayFiles As System.Windows.Forms.ListView
    Friend WithEvents Label_Item1 As System.Windows.Forms.Label
    Friend WithEvents GBox_FileExtension As System.Windows.Forms.GroupBox
    Friend WithEvents GBox_OutputMode As System.Windows.Forms.GroupBox
    Friend WithEvents GBox_OutputCode As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Item10 As System.Windows.Forms.Label
    Friend WithEvents Label_Item9 As System.Windows.Forms.Label
    Friend WithEvents Label_Item8 As System.Windows.Forms.Label
    Friend WithEvents Label_Item7 As System.Windows.Forms.Label
    Friend WithEvents Label_Item6 As System.Windows.Forms.Label
    Friend WithEvents Label_Item5 As System.Windows.Forms.Label
    Friend WithEvents Label_Item4 As System.Windows.Forms.Label
    Friend WithEvents Label_Item3 As System.Windows.Forms.Label
    Friend WithEvents Label_Item2 As System.Windows.Forms.Label
    Friend WithEvents Label_SubItem3 As System.Windows.Forms.Label
    Friend WithEvents Label_SubItem2 As System.Windows.Forms.Label
    Friend WithEvents Label_SubItem1 As System.Windows.Forms.Label
    Friend WithEvents Label_SubItem10 As System.Windows.Forms.Label
    Friend WithEvents Label_SubItem9 As System.Windows.Forms.Label
    Friend WithEvents Label_SubItem8 As System.Windows.Forms.Label
    Friend WithEvents Label_SubItem7 As System.Windows.Forms.Label
    Friend WithEvents Label_SubItem6 As System.Windows.Forms.Label
    Friend WithEvents Label_SubItem5 As System.Windows.Forms.Label
    Friend WithEvents Label_SubItem4 As System.Windows.Forms.Label
    Friend WithEvents FBDialog_ReplayFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents RButton_AutoExtension_Off As System.Windows.Forms.RadioButton
    Friend WithEvents RButton_AutoExtension_On As System.Windows.Forms.RadioButton
    Friend WithEvents RButton_OutputMode3 As System.Windows.Forms.RadioButton
    Friend WithEvents RButton_OutputMode2 As System.Windows.Forms.RadioButton
    Friend WithEvents RButton_OutputMode1 As System.Windows.Forms.RadioButton
    Friend WithEvents CBox_FootCode As System.Windows.Forms.CheckBox
    Friend WithEvents CBox_MidCode As System.Windows.Forms.CheckBox
    Friend WithEvents CBox_HeadCode As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label_OCode13 As System.Windows.Forms.Label
    Friend WithEvents Label_OCode12 As System.Windows.Forms.Label
    Friend WithEvents Label_OCode11 As System.Windows.Forms.Label
    Friend WithEvents Label_OCode10 As System.Windows.Forms.Label
    Friend WithEvents Label_OCode9 As System.Windows.Forms.Label
    Friend WithEvents Label_OCode8 As System.Windows.Forms.Label
    Friend WithEvents Label_OCode7 As System.Windows.Forms.Label
    Friend WithEvents Label_OCode6 As System.Windows.Forms.Label
    Friend WithEvents Label_OCode5 As System.Windows.Forms.Label
    Friend WithEvents Label_OCode4 As System.Windows.Forms.Label
    Friend WithEvents Label_OCode3 As System.Windows.Forms.Label
    Friend WithEvents Label_OCode2 As System.Windows.Forms.Label
    Friend WithEvents Label_OCode1 As System.Windows.Forms.Label
    Friend WithEvents Label_OCode13_Text As System.Windows.Forms.Label
    Friend WithEvents Label_OCode12_Text As System.Windows.Forms.Label
    Friend WithEvents Label_OCode11_Text As System.Windows.Forms.Label
    Friend WithEvents Label_OCode10_Text As System.Windows.Forms.Label
    Friend WithEvents Label_OCode9_Text As System.Windows.Forms.Label
    Friend WithEvents Label_OCode8_Text As System.Windows.Forms.Label
    Friend WithEvents Label_OCode7_Text As System.Windows.Forms.Label
    Friend WithEvents Label_OCode6_Text As System.Windows.Forms.Label
    Friend WithEvents Label_OCode5_Text As System.Windows.Forms.Label
    Friend WithEvents Label_OCode4_Text As System.Windows.Forms.Label
    Friend WithEvents Label_OCode3_Text As System.Windows.Forms.Label
    Friend WithEvents Label_OCode2_Text As System.Windows.Forms.Label
    Friend WithEvents Label_OCode1_Text As System.Windows.Forms.Label
    Friend WithEvents TBox_HeadCode As System.Windows.Forms.TextBox
    Friend WithEvents Label_OCode15_Text As System.Windows.Forms.Label
    Friend WithEvents Label_OCode15 As System.Windows.Forms.Label
    Friend WithEvents Label_OCode14_Text As System.Windows.Forms.Label
    Friend WithEvents Label_OCode14 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TBox_MidCode As System.Windows.Forms.TextBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TBox_FootCode As System.Windows.Forms.TextBox
    Friend WithEvents FBDialog_OutputFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CMStrip_ReplayFiles As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMItem_GetList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMItem_ClearList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMItem_ItemRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMItem_FileRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMItem_SelectRpyFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMItem_SelectOutFolder As System.Windows.Forms.ToolStripMenuItem

End Class
