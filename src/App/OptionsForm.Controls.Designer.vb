Namespace App
Partial Class OptionsForm
    Inherits System.Windows.Forms.Form

    '常駐タブのホットキー欄（スロット0～6）の行パネルとラベル
    Friend WithEvents Slot0Panel As System.Windows.Forms.Panel
    Friend WithEvents Slot0Label As System.Windows.Forms.Label
    Friend WithEvents Slot1Panel As System.Windows.Forms.Panel
    Friend WithEvents Slot1Label As System.Windows.Forms.Label
    Friend WithEvents Slot2Panel As System.Windows.Forms.Panel
    Friend WithEvents Slot2Label As System.Windows.Forms.Label
    Friend WithEvents Slot3Panel As System.Windows.Forms.Panel
    Friend WithEvents Slot3Label As System.Windows.Forms.Label
    Friend WithEvents Slot4Panel As System.Windows.Forms.Panel
    Friend WithEvents Slot4Label As System.Windows.Forms.Label
    Friend WithEvents Slot5Panel As System.Windows.Forms.Panel
    Friend WithEvents Slot5Label As System.Windows.Forms.Label
    Friend WithEvents Slot6Panel As System.Windows.Forms.Panel
    Friend WithEvents Slot6Label As System.Windows.Forms.Label

    '設定画面のコントロールを作成して配置します。（生成されるコンストラクタから呼ばれます）
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        'ホットキーに使えるキーの名前（TopForm.GetKeyNum が知っている名前と空欄）
        Dim keyNames() As Object = New Object() {"", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", _
            "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "0", "1", "2", "3", "4", "5", "6", "7", "8", _
            "9", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "Up", _
            "Down", "Left", "Right", "Space", "Insert", "Delete", "Home", "End", "PageUp", _
            "PageDown", "テンキー0", "テンキー1", "テンキー2", "テンキー3", "テンキー4", "テンキー5", "テンキー6", "テンキー7", _
            "テンキー8", "テンキー9"}
        Me.SettingsTabs = New System.Windows.Forms.TabControl
        Me.VersionPanel = New System.Windows.Forms.Panel
        Me.ConfirmButton = New System.Windows.Forms.Button
        Me.MemoTab = New System.Windows.Forms.TabPage
        Me.ResidentTab = New System.Windows.Forms.TabPage
        Me.StickyNoteTab = New System.Windows.Forms.TabPage
        Me.ContentsSearchTab = New System.Windows.Forms.TabPage
        Me.TemplateTab = New System.Windows.Forms.TabPage
        Me.DateFormatTab = New System.Windows.Forms.TabPage
        Me.CategoryTab = New System.Windows.Forms.TabPage
        Me.BackupTab = New System.Windows.Forms.TabPage
        Me.DesignTab = New System.Windows.Forms.TabPage
        Me.InfoTab = New System.Windows.Forms.TabPage
        Me.MemoWindowGroup = New System.Windows.Forms.GroupBox
        Me.TopMostCheck = New System.Windows.Forms.CheckBox
        Me.SizeMoveGuardCheck = New System.Windows.Forms.CheckBox
        Me.KeyInputSaveCheck = New System.Windows.Forms.CheckBox
        Me.NoAutoFontCheck = New System.Windows.Forms.CheckBox
        Me.MemoOpacityGroup = New System.Windows.Forms.GroupBox
        Me.MemoOpacityLabel = New System.Windows.Forms.Label
        Me.MemoOpacityInput = New System.Windows.Forms.NumericUpDown
        Me.IndexGroup = New System.Windows.Forms.GroupBox
        Me.IndexHeightLabel = New System.Windows.Forms.Label
        Me.IndexHeightInput = New System.Windows.Forms.NumericUpDown
        Me.MemoFontGroup = New System.Windows.Forms.GroupBox
        Me.FontButton = New System.Windows.Forms.Button
        Me.FontInfoLabel = New System.Windows.Forms.Label
        Me.FontSampleLabel = New System.Windows.Forms.Label
        Me.ResidentGroup = New System.Windows.Forms.GroupBox
        Me.ResidentCheck = New System.Windows.Forms.CheckBox
        Me.FastOpenCheck = New System.Windows.Forms.CheckBox
        Me.HotKeyGroup = New System.Windows.Forms.GroupBox
        Me.Slot0Panel = New System.Windows.Forms.Panel
        Me.Slot0Label = New System.Windows.Forms.Label
        Me.Slot0CtrlShiftRadio = New System.Windows.Forms.RadioButton
        Me.Slot0CtrlAltRadio = New System.Windows.Forms.RadioButton
        Me.Slot0ComboBox = New System.Windows.Forms.ComboBox
        Me.Slot1Panel = New System.Windows.Forms.Panel
        Me.Slot1Label = New System.Windows.Forms.Label
        Me.Slot1CtrlShiftRadio = New System.Windows.Forms.RadioButton
        Me.Slot1CtrlAltRadio = New System.Windows.Forms.RadioButton
        Me.Slot1ComboBox = New System.Windows.Forms.ComboBox
        Me.Slot2Panel = New System.Windows.Forms.Panel
        Me.Slot2Label = New System.Windows.Forms.Label
        Me.Slot2CtrlShiftRadio = New System.Windows.Forms.RadioButton
        Me.Slot2CtrlAltRadio = New System.Windows.Forms.RadioButton
        Me.Slot2ComboBox = New System.Windows.Forms.ComboBox
        Me.Slot3Panel = New System.Windows.Forms.Panel
        Me.Slot3Label = New System.Windows.Forms.Label
        Me.Slot3CtrlShiftRadio = New System.Windows.Forms.RadioButton
        Me.Slot3CtrlAltRadio = New System.Windows.Forms.RadioButton
        Me.Slot3ComboBox = New System.Windows.Forms.ComboBox
        Me.Slot4Panel = New System.Windows.Forms.Panel
        Me.Slot4Label = New System.Windows.Forms.Label
        Me.Slot4CtrlShiftRadio = New System.Windows.Forms.RadioButton
        Me.Slot4CtrlAltRadio = New System.Windows.Forms.RadioButton
        Me.Slot4ComboBox = New System.Windows.Forms.ComboBox
        Me.Slot5Panel = New System.Windows.Forms.Panel
        Me.Slot5Label = New System.Windows.Forms.Label
        Me.Slot5CtrlShiftRadio = New System.Windows.Forms.RadioButton
        Me.Slot5CtrlAltRadio = New System.Windows.Forms.RadioButton
        Me.Slot5ComboBox = New System.Windows.Forms.ComboBox
        Me.Slot6Panel = New System.Windows.Forms.Panel
        Me.Slot6Label = New System.Windows.Forms.Label
        Me.Slot6CtrlShiftRadio = New System.Windows.Forms.RadioButton
        Me.Slot6CtrlAltRadio = New System.Windows.Forms.RadioButton
        Me.Slot6ComboBox = New System.Windows.Forms.ComboBox
        Me.Slot7Panel = New System.Windows.Forms.Panel
        Me.Slot7Label = New System.Windows.Forms.Label
        Me.Slot7CtrlShiftRadio = New System.Windows.Forms.RadioButton
        Me.Slot7CtrlAltRadio = New System.Windows.Forms.RadioButton
        Me.Slot7ComboBox = New System.Windows.Forms.ComboBox
        Me.Slot8Panel = New System.Windows.Forms.Panel
        Me.Slot8Label = New System.Windows.Forms.Label
        Me.Slot8CtrlShiftRadio = New System.Windows.Forms.RadioButton
        Me.Slot8CtrlAltRadio = New System.Windows.Forms.RadioButton
        Me.Slot8ComboBox = New System.Windows.Forms.ComboBox
        Me.NoteOpacityGroup = New System.Windows.Forms.GroupBox
        Me.NoteOpacityLabel = New System.Windows.Forms.Label
        Me.NoteOpacityInput = New System.Windows.Forms.NumericUpDown
        Me.TitleLineGroup = New System.Windows.Forms.GroupBox
        Me.TitleLineOnRadio = New System.Windows.Forms.RadioButton
        Me.TitleLineOffRadio = New System.Windows.Forms.RadioButton
        Me.NoteColorGroup = New System.Windows.Forms.GroupBox
        Me.RandomColorRadio = New System.Windows.Forms.RadioButton
        Me.FixedColorRadio = New System.Windows.Forms.RadioButton
        Me.NoteColorBox = New System.Windows.Forms.PictureBox
        Me.NoteColorButton = New System.Windows.Forms.Button
        Me.CornerGroup = New System.Windows.Forms.GroupBox
        Me.CornerNormalRadio = New System.Windows.Forms.RadioButton
        Me.CornerSquareRadio = New System.Windows.Forms.RadioButton
        Me.CornerSmallRoundRadio = New System.Windows.Forms.RadioButton
        Me.CornerLargeRoundRadio = New System.Windows.Forms.RadioButton
        Me.ArrangeGroup = New System.Windows.Forms.GroupBox
        Me.SortByTitleCheck = New System.Windows.Forms.CheckBox
        Me.SameSizeCheck = New System.Windows.Forms.CheckBox
        Me.NoteWidthLabel = New System.Windows.Forms.Label
        Me.NoteWidthInput = New System.Windows.Forms.NumericUpDown
        Me.NoteHeightLabel = New System.Windows.Forms.Label
        Me.NoteHeightInput = New System.Windows.Forms.NumericUpDown
        Me.ColumnSpaceLabel = New System.Windows.Forms.Label
        Me.ColumnSpaceInput = New System.Windows.Forms.NumericUpDown
        Me.NoteTopMostGroup = New System.Windows.Forms.GroupBox
        Me.TopMostOffRadio = New System.Windows.Forms.RadioButton
        Me.TopMostOnRadio = New System.Windows.Forms.RadioButton
        Me.DesktopRadio = New System.Windows.Forms.RadioButton
        Me.ScrollBarGroup = New System.Windows.Forms.GroupBox
        Me.ScrollBarOnRadio = New System.Windows.Forms.RadioButton
        Me.ScrollBarOffRadio = New System.Windows.Forms.RadioButton
        Me.ContentsGroup = New System.Windows.Forms.GroupBox
        Me.ContentsDescendingRadio = New System.Windows.Forms.RadioButton
        Me.ContentsAscendingRadio = New System.Windows.Forms.RadioButton
        Me.NumberOrderGroup = New System.Windows.Forms.GroupBox
        Me.FromLargestRadio = New System.Windows.Forms.RadioButton
        Me.FromSmallestRadio = New System.Windows.Forms.RadioButton
        Me.SortCountLabel = New System.Windows.Forms.Label
        Me.SortCountInput = New System.Windows.Forms.NumericUpDown
        Me.ContentsFileRadio = New System.Windows.Forms.RadioButton
        Me.ContentsFileGroup = New System.Windows.Forms.GroupBox
        Me.IndexedListRadio = New System.Windows.Forms.RadioButton
        Me.PlainListRadio = New System.Windows.Forms.RadioButton
        Me.FindSortGroup = New System.Windows.Forms.GroupBox
        Me.FindAscendingRadio = New System.Windows.Forms.RadioButton
        Me.FindDescendingRadio = New System.Windows.Forms.RadioButton
        Me.FindListGroup = New System.Windows.Forms.GroupBox
        Me.FindListAllSaveCheck = New System.Windows.Forms.CheckBox
        Me.TemplateGroup = New System.Windows.Forms.GroupBox
        Me.TemplateNumberLabel = New System.Windows.Forms.Label
        Me.TemplateNumberCombo = New System.Windows.Forms.ComboBox
        Me.TemplateNameLabel = New System.Windows.Forms.Label
        Me.TemplateNameBox = New System.Windows.Forms.TextBox
        Me.TemplateTextLabel = New System.Windows.Forms.Label
        Me.TemplateTextBox = New System.Windows.Forms.RichTextBox
        Me.DateFormatGroup = New System.Windows.Forms.GroupBox
        Me.CalendarGroup = New System.Windows.Forms.GroupBox
        Me.WesternYearRadio = New System.Windows.Forms.RadioButton
        Me.JapaneseEraRadio = New System.Windows.Forms.RadioButton
        Me.DateSeparatorGroup = New System.Windows.Forms.GroupBox
        Me.SlashRadio = New System.Windows.Forms.RadioButton
        Me.HyphenRadio = New System.Windows.Forms.RadioButton
        Me.KanjiDateRadio = New System.Windows.Forms.RadioButton
        Me.ZeroPadCheck = New System.Windows.Forms.CheckBox
        Me.FullWidthCheck = New System.Windows.Forms.CheckBox
        Me.WeekdayCheck = New System.Windows.Forms.CheckBox
        Me.AddTimeCheck = New System.Windows.Forms.CheckBox
        Me.TimeSeparatorGroup = New System.Windows.Forms.GroupBox
        Me.ColonTimeRadio = New System.Windows.Forms.RadioButton
        Me.KanjiTimeRadio = New System.Windows.Forms.RadioButton
        Me.ClockGroup = New System.Windows.Forms.GroupBox
        Me.Clock24Radio = New System.Windows.Forms.RadioButton
        Me.Clock12Radio = New System.Windows.Forms.RadioButton
        Me.AmPmGroup = New System.Windows.Forms.GroupBox
        Me.EnglishAmPmRadio = New System.Windows.Forms.RadioButton
        Me.JapaneseAmPmRadio = New System.Windows.Forms.RadioButton
        Me.PreviewCaptionLabel = New System.Windows.Forms.Label
        Me.DatePreviewLabel = New System.Windows.Forms.Label
        Me.CategoryGroup = New System.Windows.Forms.GroupBox
        Me.CategoryHintLabel = New System.Windows.Forms.Label
        Me.CategoryTextBox = New System.Windows.Forms.TextBox
        Me.BackupGroup = New System.Windows.Forms.GroupBox
        Me.BackupHintLabel = New System.Windows.Forms.Label
        Me.BackupFolderLabel = New System.Windows.Forms.Label
        Me.BackupFolderBox = New System.Windows.Forms.TextBox
        Me.BackupBrowseButton = New System.Windows.Forms.Button
        Me.BackupButton = New System.Windows.Forms.Button
        Me.BackupStatusLabel = New System.Windows.Forms.Label
        Me.DesignHintLabel = New System.Windows.Forms.Label
        Me.Design1Box = New System.Windows.Forms.PictureBox
        Me.Design1Label = New System.Windows.Forms.Label
        Me.Design2Box = New System.Windows.Forms.PictureBox
        Me.Design2Label = New System.Windows.Forms.Label
        Me.Design3Box = New System.Windows.Forms.PictureBox
        Me.Design3Label = New System.Windows.Forms.Label
        Me.Design4Box = New System.Windows.Forms.PictureBox
        Me.Design4Label = New System.Windows.Forms.Label
        Me.Design5Box = New System.Windows.Forms.PictureBox
        Me.Design5Label = New System.Windows.Forms.Label
        Me.Design6Box = New System.Windows.Forms.PictureBox
        Me.Design6Label = New System.Windows.Forms.Label
        Me.Design7Box = New System.Windows.Forms.PictureBox
        Me.Design7Label = New System.Windows.Forms.Label
        Me.Design8Box = New System.Windows.Forms.PictureBox
        Me.Design8Label = New System.Windows.Forms.Label
        Me.InfoNameCaptionLabel = New System.Windows.Forms.Label
        Me.InfoNameLabel = New System.Windows.Forms.Label
        Me.InfoVersionCaptionLabel = New System.Windows.Forms.Label
        Me.InfoVersionLabel = New System.Windows.Forms.Label
        Me.InfoExeCaptionLabel = New System.Windows.Forms.Label
        Me.InfoExeLabel = New System.Windows.Forms.Label
        Me.InfoDataFolderCaptionLabel = New System.Windows.Forms.Label
        Me.InfoDataFolderLabel = New System.Windows.Forms.Label
        Me.InfoSettingsFileCaptionLabel = New System.Windows.Forms.Label
        Me.InfoSettingsFileLabel = New System.Windows.Forms.Label
        Me.InfoHomepageLink = New System.Windows.Forms.LinkLabel
        Me.PanelNameCaptionLabel = New System.Windows.Forms.Label
        Me.PanelNameLabel = New System.Windows.Forms.Label
        Me.PanelVersionCaptionLabel = New System.Windows.Forms.Label
        Me.PanelVersionLabel = New System.Windows.Forms.Label
        Me.PanelExeCaptionLabel = New System.Windows.Forms.Label
        Me.PanelExeLabel = New System.Windows.Forms.Label
        Me.PanelDataFolderCaptionLabel = New System.Windows.Forms.Label
        Me.PanelDataFolderLabel = New System.Windows.Forms.Label
        Me.PanelSettingsFileCaptionLabel = New System.Windows.Forms.Label
        Me.PanelSettingsFileLabel = New System.Windows.Forms.Label
        Me.PanelHomepageLink = New System.Windows.Forms.LinkLabel
        Me.SettingsTabs.SuspendLayout()
        Me.VersionPanel.SuspendLayout()
        Me.MemoTab.SuspendLayout()
        Me.ResidentTab.SuspendLayout()
        Me.StickyNoteTab.SuspendLayout()
        Me.ContentsSearchTab.SuspendLayout()
        Me.TemplateTab.SuspendLayout()
        Me.DateFormatTab.SuspendLayout()
        Me.CategoryTab.SuspendLayout()
        Me.BackupTab.SuspendLayout()
        Me.DesignTab.SuspendLayout()
        Me.InfoTab.SuspendLayout()
        Me.MemoWindowGroup.SuspendLayout()
        Me.MemoOpacityGroup.SuspendLayout()
        Me.IndexGroup.SuspendLayout()
        Me.MemoFontGroup.SuspendLayout()
        Me.ResidentGroup.SuspendLayout()
        Me.HotKeyGroup.SuspendLayout()
        Me.Slot0Panel.SuspendLayout()
        Me.Slot1Panel.SuspendLayout()
        Me.Slot2Panel.SuspendLayout()
        Me.Slot3Panel.SuspendLayout()
        Me.Slot4Panel.SuspendLayout()
        Me.Slot5Panel.SuspendLayout()
        Me.Slot6Panel.SuspendLayout()
        Me.Slot7Panel.SuspendLayout()
        Me.Slot8Panel.SuspendLayout()
        Me.NoteOpacityGroup.SuspendLayout()
        Me.TitleLineGroup.SuspendLayout()
        Me.NoteColorGroup.SuspendLayout()
        Me.CornerGroup.SuspendLayout()
        Me.ArrangeGroup.SuspendLayout()
        Me.NoteTopMostGroup.SuspendLayout()
        Me.ScrollBarGroup.SuspendLayout()
        Me.ContentsGroup.SuspendLayout()
        Me.NumberOrderGroup.SuspendLayout()
        Me.ContentsFileGroup.SuspendLayout()
        Me.FindSortGroup.SuspendLayout()
        Me.FindListGroup.SuspendLayout()
        Me.TemplateGroup.SuspendLayout()
        Me.DateFormatGroup.SuspendLayout()
        Me.CalendarGroup.SuspendLayout()
        Me.DateSeparatorGroup.SuspendLayout()
        Me.TimeSeparatorGroup.SuspendLayout()
        Me.ClockGroup.SuspendLayout()
        Me.AmPmGroup.SuspendLayout()
        Me.CategoryGroup.SuspendLayout()
        Me.BackupGroup.SuspendLayout()
        CType(Me.MemoOpacityInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IndexHeightInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoteOpacityInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoteColorBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoteWidthInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoteHeightInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnSpaceInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SortCountInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Design1Box, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Design2Box, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Design3Box, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Design4Box, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Design5Box, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Design6Box, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Design7Box, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Design8Box, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SettingsTabs
        '
        Me.SettingsTabs.Controls.Add(Me.MemoTab)
        Me.SettingsTabs.Controls.Add(Me.ResidentTab)
        Me.SettingsTabs.Controls.Add(Me.StickyNoteTab)
        Me.SettingsTabs.Controls.Add(Me.ContentsSearchTab)
        Me.SettingsTabs.Controls.Add(Me.TemplateTab)
        Me.SettingsTabs.Controls.Add(Me.DateFormatTab)
        Me.SettingsTabs.Controls.Add(Me.CategoryTab)
        Me.SettingsTabs.Controls.Add(Me.BackupTab)
        Me.SettingsTabs.Controls.Add(Me.DesignTab)
        Me.SettingsTabs.Controls.Add(Me.InfoTab)
        Me.SettingsTabs.Location = New System.Drawing.Point(12, 12)
        Me.SettingsTabs.Size = New System.Drawing.Size(560, 404)
        Me.SettingsTabs.Name = "SettingsTabs"
        Me.SettingsTabs.TabIndex = 0
        '
        'VersionPanel
        '
        Me.VersionPanel.Controls.Add(Me.PanelNameCaptionLabel)
        Me.VersionPanel.Controls.Add(Me.PanelNameLabel)
        Me.VersionPanel.Controls.Add(Me.PanelVersionCaptionLabel)
        Me.VersionPanel.Controls.Add(Me.PanelVersionLabel)
        Me.VersionPanel.Controls.Add(Me.PanelExeCaptionLabel)
        Me.VersionPanel.Controls.Add(Me.PanelExeLabel)
        Me.VersionPanel.Controls.Add(Me.PanelDataFolderCaptionLabel)
        Me.VersionPanel.Controls.Add(Me.PanelDataFolderLabel)
        Me.VersionPanel.Controls.Add(Me.PanelSettingsFileCaptionLabel)
        Me.VersionPanel.Controls.Add(Me.PanelSettingsFileLabel)
        Me.VersionPanel.Controls.Add(Me.PanelHomepageLink)
        Me.VersionPanel.Location = New System.Drawing.Point(12, 12)
        Me.VersionPanel.Size = New System.Drawing.Size(560, 404)
        Me.VersionPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VersionPanel.Visible = False
        Me.VersionPanel.Name = "ContentPanel2"
        Me.VersionPanel.TabIndex = 1
        '
        'ConfirmButton
        '
        Me.ConfirmButton.Location = New System.Drawing.Point(497, 425)
        Me.ConfirmButton.Size = New System.Drawing.Size(75, 25)
        Me.ConfirmButton.Text = "閉じる"
        Me.ConfirmButton.Name = "ConfirmButton"
        Me.ConfirmButton.TabIndex = 2
        '
        'MemoTab
        '
        Me.MemoTab.Controls.Add(Me.MemoWindowGroup)
        Me.MemoTab.Controls.Add(Me.MemoOpacityGroup)
        Me.MemoTab.Controls.Add(Me.IndexGroup)
        Me.MemoTab.Controls.Add(Me.MemoFontGroup)
        Me.MemoTab.Padding = New System.Windows.Forms.Padding(3)
        Me.MemoTab.Text = "メモ画面"
        Me.MemoTab.UseVisualStyleBackColor = True
        Me.MemoTab.Name = "GeneralTab"
        Me.MemoTab.TabIndex = 0
        '
        'ResidentTab
        '
        Me.ResidentTab.Controls.Add(Me.ResidentGroup)
        Me.ResidentTab.Controls.Add(Me.HotKeyGroup)
        Me.ResidentTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ResidentTab.Text = "常駐"
        Me.ResidentTab.UseVisualStyleBackColor = True
        Me.ResidentTab.Name = "ShortcutsTab"
        Me.ResidentTab.TabIndex = 1
        '
        'StickyNoteTab
        '
        Me.StickyNoteTab.Controls.Add(Me.NoteOpacityGroup)
        Me.StickyNoteTab.Controls.Add(Me.TitleLineGroup)
        Me.StickyNoteTab.Controls.Add(Me.NoteColorGroup)
        Me.StickyNoteTab.Controls.Add(Me.CornerGroup)
        Me.StickyNoteTab.Controls.Add(Me.ArrangeGroup)
        Me.StickyNoteTab.Controls.Add(Me.NoteTopMostGroup)
        Me.StickyNoteTab.Controls.Add(Me.ScrollBarGroup)
        Me.StickyNoteTab.Padding = New System.Windows.Forms.Padding(3)
        Me.StickyNoteTab.Text = "付箋"
        Me.StickyNoteTab.UseVisualStyleBackColor = True
        Me.StickyNoteTab.Name = "ExportTab"
        Me.StickyNoteTab.TabIndex = 2
        '
        'ContentsSearchTab
        '
        Me.ContentsSearchTab.Controls.Add(Me.ContentsGroup)
        Me.ContentsSearchTab.Controls.Add(Me.FindSortGroup)
        Me.ContentsSearchTab.Controls.Add(Me.FindListGroup)
        Me.ContentsSearchTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ContentsSearchTab.Text = "目次・検索"
        Me.ContentsSearchTab.UseVisualStyleBackColor = True
        Me.ContentsSearchTab.Name = "GeneralTab2"
        Me.ContentsSearchTab.TabIndex = 3
        '
        'TemplateTab
        '
        Me.TemplateTab.Controls.Add(Me.TemplateGroup)
        Me.TemplateTab.Padding = New System.Windows.Forms.Padding(3)
        Me.TemplateTab.Text = "定型文"
        Me.TemplateTab.UseVisualStyleBackColor = True
        Me.TemplateTab.Name = "TabPageOne"
        Me.TemplateTab.TabIndex = 4
        '
        'DateFormatTab
        '
        Me.DateFormatTab.Controls.Add(Me.DateFormatGroup)
        Me.DateFormatTab.Padding = New System.Windows.Forms.Padding(3)
        Me.DateFormatTab.Text = "日付書式"
        Me.DateFormatTab.UseVisualStyleBackColor = True
        Me.DateFormatTab.Name = "TabPageTwo"
        Me.DateFormatTab.TabIndex = 5
        '
        'CategoryTab
        '
        Me.CategoryTab.Controls.Add(Me.CategoryGroup)
        Me.CategoryTab.Padding = New System.Windows.Forms.Padding(3)
        Me.CategoryTab.Text = "分類"
        Me.CategoryTab.UseVisualStyleBackColor = True
        Me.CategoryTab.Name = "GeneralTab3"
        Me.CategoryTab.TabIndex = 6
        '
        'BackupTab
        '
        Me.BackupTab.Controls.Add(Me.BackupGroup)
        Me.BackupTab.Padding = New System.Windows.Forms.Padding(3)
        Me.BackupTab.Text = "バックアップ"
        Me.BackupTab.UseVisualStyleBackColor = True
        Me.BackupTab.Name = "GeneralTab4"
        Me.BackupTab.TabIndex = 7
        '
        'DesignTab
        '
        Me.DesignTab.Controls.Add(Me.DesignHintLabel)
        Me.DesignTab.Controls.Add(Me.Design1Box)
        Me.DesignTab.Controls.Add(Me.Design1Label)
        Me.DesignTab.Controls.Add(Me.Design2Box)
        Me.DesignTab.Controls.Add(Me.Design2Label)
        Me.DesignTab.Controls.Add(Me.Design3Box)
        Me.DesignTab.Controls.Add(Me.Design3Label)
        Me.DesignTab.Controls.Add(Me.Design4Box)
        Me.DesignTab.Controls.Add(Me.Design4Label)
        Me.DesignTab.Controls.Add(Me.Design5Box)
        Me.DesignTab.Controls.Add(Me.Design5Label)
        Me.DesignTab.Controls.Add(Me.Design6Box)
        Me.DesignTab.Controls.Add(Me.Design6Label)
        Me.DesignTab.Controls.Add(Me.Design7Box)
        Me.DesignTab.Controls.Add(Me.Design7Label)
        Me.DesignTab.Controls.Add(Me.Design8Box)
        Me.DesignTab.Controls.Add(Me.Design8Label)
        Me.DesignTab.Padding = New System.Windows.Forms.Padding(3)
        Me.DesignTab.Text = "デザイン"
        Me.DesignTab.UseVisualStyleBackColor = True
        Me.DesignTab.Name = "AdvancedTab2"
        Me.DesignTab.TabIndex = 8
        '
        'InfoTab
        '
        Me.InfoTab.Controls.Add(Me.InfoNameCaptionLabel)
        Me.InfoTab.Controls.Add(Me.InfoNameLabel)
        Me.InfoTab.Controls.Add(Me.InfoVersionCaptionLabel)
        Me.InfoTab.Controls.Add(Me.InfoVersionLabel)
        Me.InfoTab.Controls.Add(Me.InfoExeCaptionLabel)
        Me.InfoTab.Controls.Add(Me.InfoExeLabel)
        Me.InfoTab.Controls.Add(Me.InfoDataFolderCaptionLabel)
        Me.InfoTab.Controls.Add(Me.InfoDataFolderLabel)
        Me.InfoTab.Controls.Add(Me.InfoSettingsFileCaptionLabel)
        Me.InfoTab.Controls.Add(Me.InfoSettingsFileLabel)
        Me.InfoTab.Controls.Add(Me.InfoHomepageLink)
        Me.InfoTab.Padding = New System.Windows.Forms.Padding(3)
        Me.InfoTab.Text = "情報"
        Me.InfoTab.UseVisualStyleBackColor = True
        Me.InfoTab.Name = "ThemeTab"
        Me.InfoTab.TabIndex = 9
        '
        'MemoWindowGroup
        '
        Me.MemoWindowGroup.Controls.Add(Me.TopMostCheck)
        Me.MemoWindowGroup.Controls.Add(Me.SizeMoveGuardCheck)
        Me.MemoWindowGroup.Controls.Add(Me.KeyInputSaveCheck)
        Me.MemoWindowGroup.Controls.Add(Me.NoAutoFontCheck)
        Me.MemoWindowGroup.Location = New System.Drawing.Point(6, 6)
        Me.MemoWindowGroup.Size = New System.Drawing.Size(540, 124)
        Me.MemoWindowGroup.Text = "メモ画面"
        Me.MemoWindowGroup.Name = "ViewGroup"
        Me.MemoWindowGroup.TabIndex = 0
        '
        'TopMostCheck
        '
        Me.TopMostCheck.Location = New System.Drawing.Point(12, 20)
        Me.TopMostCheck.Text = "常に手前に表示する"
        Me.TopMostCheck.AutoSize = True
        Me.TopMostCheck.Name = "AutoSaveCheck"
        Me.TopMostCheck.TabIndex = 0
        '
        'SizeMoveGuardCheck
        '
        Me.SizeMoveGuardCheck.Location = New System.Drawing.Point(12, 44)
        Me.SizeMoveGuardCheck.Text = "画面の移動・サイズ変更をしない"
        Me.SizeMoveGuardCheck.AutoSize = True
        Me.SizeMoveGuardCheck.Name = "EnableCheckBox"
        Me.SizeMoveGuardCheck.TabIndex = 1
        '
        'KeyInputSaveCheck
        '
        Me.KeyInputSaveCheck.Location = New System.Drawing.Point(12, 68)
        Me.KeyInputSaveCheck.Text = "入力するたびにメモを保存する"
        Me.KeyInputSaveCheck.AutoSize = True
        Me.KeyInputSaveCheck.Name = "ShowCheckBox"
        Me.KeyInputSaveCheck.TabIndex = 2
        '
        'NoAutoFontCheck
        '
        Me.NoAutoFontCheck.Location = New System.Drawing.Point(12, 92)
        Me.NoAutoFontCheck.Text = "日本語入力でフォントを自動で切り替えない（次回の起動から）"
        Me.NoAutoFontCheck.AutoSize = True
        Me.NoAutoFontCheck.Name = "AutoStartCheck"
        Me.NoAutoFontCheck.TabIndex = 3
        '
        'MemoOpacityGroup
        '
        Me.MemoOpacityGroup.Controls.Add(Me.MemoOpacityLabel)
        Me.MemoOpacityGroup.Controls.Add(Me.MemoOpacityInput)
        Me.MemoOpacityGroup.Location = New System.Drawing.Point(6, 134)
        Me.MemoOpacityGroup.Size = New System.Drawing.Size(268, 52)
        Me.MemoOpacityGroup.Text = "メモ画面の透明度"
        Me.MemoOpacityGroup.Name = "SourceGroup"
        Me.MemoOpacityGroup.TabIndex = 1
        '
        'MemoOpacityLabel
        '
        Me.MemoOpacityLabel.Location = New System.Drawing.Point(12, 24)
        Me.MemoOpacityLabel.Text = "不透明度（％）"
        Me.MemoOpacityLabel.AutoSize = True
        Me.MemoOpacityLabel.Name = "SourceLabel"
        Me.MemoOpacityLabel.TabIndex = 0
        '
        'MemoOpacityInput
        '
        Me.MemoOpacityInput.Location = New System.Drawing.Point(150, 20)
        Me.MemoOpacityInput.Size = New System.Drawing.Size(70, 19)
        Me.MemoOpacityInput.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.MemoOpacityInput.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.MemoOpacityInput.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.MemoOpacityInput.Name = "IntervalNumeric"
        Me.MemoOpacityInput.TabIndex = 1
        '
        'IndexGroup
        '
        Me.IndexGroup.Controls.Add(Me.IndexHeightLabel)
        Me.IndexGroup.Controls.Add(Me.IndexHeightInput)
        Me.IndexGroup.Location = New System.Drawing.Point(280, 134)
        Me.IndexGroup.Size = New System.Drawing.Size(266, 52)
        Me.IndexGroup.Text = "インデックス"
        Me.IndexGroup.Name = "ScaleGroup"
        Me.IndexGroup.TabIndex = 2
        '
        'IndexHeightLabel
        '
        Me.IndexHeightLabel.Location = New System.Drawing.Point(12, 24)
        Me.IndexHeightLabel.Text = "インデックスの高さ"
        Me.IndexHeightLabel.AutoSize = True
        Me.IndexHeightLabel.Name = "ScaleLabel2"
        Me.IndexHeightLabel.TabIndex = 0
        '
        'IndexHeightInput
        '
        Me.IndexHeightInput.Location = New System.Drawing.Point(150, 20)
        Me.IndexHeightInput.Size = New System.Drawing.Size(70, 19)
        Me.IndexHeightInput.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.IndexHeightInput.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.IndexHeightInput.Value = New Decimal(New Integer() {50, 0, 0, 0})
        Me.IndexHeightInput.Name = "ScaleInput"
        Me.IndexHeightInput.TabIndex = 1
        '
        'MemoFontGroup
        '
        Me.MemoFontGroup.Controls.Add(Me.FontButton)
        Me.MemoFontGroup.Controls.Add(Me.FontInfoLabel)
        Me.MemoFontGroup.Controls.Add(Me.FontSampleLabel)
        Me.MemoFontGroup.Location = New System.Drawing.Point(6, 190)
        Me.MemoFontGroup.Size = New System.Drawing.Size(540, 110)
        Me.MemoFontGroup.Text = "メモのフォント"
        Me.MemoFontGroup.Name = "ExtraGroup"
        Me.MemoFontGroup.TabIndex = 3
        '
        'FontButton
        '
        Me.FontButton.Location = New System.Drawing.Point(12, 20)
        Me.FontButton.Size = New System.Drawing.Size(120, 25)
        Me.FontButton.Text = "フォントの選択..."
        Me.FontButton.Name = "CloseButton"
        Me.FontButton.TabIndex = 0
        '
        'FontInfoLabel
        '
        Me.FontInfoLabel.Location = New System.Drawing.Point(140, 26)
        Me.FontInfoLabel.Size = New System.Drawing.Size(388, 18)
        Me.FontInfoLabel.Name = "WarningLabel"
        Me.FontInfoLabel.TabIndex = 1
        '
        'FontSampleLabel
        '
        Me.FontSampleLabel.Location = New System.Drawing.Point(12, 54)
        Me.FontSampleLabel.Size = New System.Drawing.Size(516, 46)
        Me.FontSampleLabel.BackColor = System.Drawing.Color.White
        Me.FontSampleLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FontSampleLabel.Text = "あいうえお　アイウエオ　漢字　ABCabc123"
        Me.FontSampleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FontSampleLabel.Name = "EmptyStateLabel"
        Me.FontSampleLabel.TabIndex = 2
        '
        'ResidentGroup
        '
        Me.ResidentGroup.Controls.Add(Me.ResidentCheck)
        Me.ResidentGroup.Controls.Add(Me.FastOpenCheck)
        Me.ResidentGroup.Location = New System.Drawing.Point(6, 6)
        Me.ResidentGroup.Size = New System.Drawing.Size(540, 70)
        Me.ResidentGroup.Text = "常駐"
        Me.ResidentGroup.Name = "LayoutGroup"
        Me.ResidentGroup.TabIndex = 0
        '
        'ResidentCheck
        '
        Me.ResidentCheck.Location = New System.Drawing.Point(12, 20)
        Me.ResidentCheck.Text = "タスクトレイに常駐する"
        Me.ResidentCheck.AutoSize = True
        Me.ResidentCheck.Name = "ShowHiddenCheck"
        Me.ResidentCheck.TabIndex = 0
        '
        'FastOpenCheck
        '
        Me.FastOpenCheck.Location = New System.Drawing.Point(28, 44)
        Me.FastOpenCheck.Text = "起動時にメモ画面を開く"
        Me.FastOpenCheck.AutoSize = True
        Me.FastOpenCheck.Name = "AutoCheckBox"
        Me.FastOpenCheck.TabIndex = 1
        '
        'HotKeyGroup
        '
        Me.HotKeyGroup.Controls.Add(Me.Slot0Panel)
        Me.HotKeyGroup.Controls.Add(Me.Slot1Panel)
        Me.HotKeyGroup.Controls.Add(Me.Slot2Panel)
        Me.HotKeyGroup.Controls.Add(Me.Slot3Panel)
        Me.HotKeyGroup.Controls.Add(Me.Slot4Panel)
        Me.HotKeyGroup.Controls.Add(Me.Slot5Panel)
        Me.HotKeyGroup.Controls.Add(Me.Slot6Panel)
        Me.HotKeyGroup.Controls.Add(Me.Slot7Panel)
        Me.HotKeyGroup.Controls.Add(Me.Slot8Panel)
        Me.HotKeyGroup.Location = New System.Drawing.Point(6, 80)
        Me.HotKeyGroup.Size = New System.Drawing.Size(540, 260)
        Me.HotKeyGroup.Text = "ホットキー（常駐中に使えます）"
        Me.HotKeyGroup.Name = "LockOptionsGroup"
        Me.HotKeyGroup.TabIndex = 1
        '
        'Slot0Panel
        '
        Me.Slot0Panel.Controls.Add(Me.Slot0Label)
        Me.Slot0Panel.Controls.Add(Me.Slot0CtrlShiftRadio)
        Me.Slot0Panel.Controls.Add(Me.Slot0CtrlAltRadio)
        Me.Slot0Panel.Controls.Add(Me.Slot0ComboBox)
        Me.Slot0Panel.Location = New System.Drawing.Point(8, 18)
        Me.Slot0Panel.Size = New System.Drawing.Size(524, 26)
        Me.Slot0Panel.Name = "Slot0Panel"
        Me.Slot0Panel.TabIndex = 0
        '
        'Slot0Label
        '
        Me.Slot0Label.Location = New System.Drawing.Point(4, 6)
        Me.Slot0Label.Size = New System.Drawing.Size(200, 14)
        Me.Slot0Label.Text = "メモ画面の表示/非表示"
        Me.Slot0Label.Name = "Slot0Label"
        Me.Slot0Label.TabIndex = 0
        '
        'Slot0CtrlShiftRadio
        '
        Me.Slot0CtrlShiftRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot0CtrlShiftRadio.Text = "Ctrl+Shift+"
        Me.Slot0CtrlShiftRadio.AutoSize = True
        Me.Slot0CtrlShiftRadio.Name = "Slot0ZeroRadio"
        Me.Slot0CtrlShiftRadio.TabIndex = 1
        '
        'Slot0CtrlAltRadio
        '
        Me.Slot0CtrlAltRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot0CtrlAltRadio.Text = "Ctrl+Alt+"
        Me.Slot0CtrlAltRadio.AutoSize = True
        Me.Slot0CtrlAltRadio.Name = "Slot0OneRadio"
        Me.Slot0CtrlAltRadio.TabIndex = 2
        '
        'Slot0ComboBox
        '
        Me.Slot0ComboBox.Location = New System.Drawing.Point(420, 2)
        Me.Slot0ComboBox.Size = New System.Drawing.Size(100, 20)
        Me.Slot0ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Slot0ComboBox.MaxDropDownItems = 20
        Me.Slot0ComboBox.Items.AddRange(keyNames)
        Me.Slot0ComboBox.Name = "Slot0ComboBox"
        Me.Slot0ComboBox.TabIndex = 3
        '
        'Slot1Panel
        '
        Me.Slot1Panel.Controls.Add(Me.Slot1Label)
        Me.Slot1Panel.Controls.Add(Me.Slot1CtrlShiftRadio)
        Me.Slot1Panel.Controls.Add(Me.Slot1CtrlAltRadio)
        Me.Slot1Panel.Controls.Add(Me.Slot1ComboBox)
        Me.Slot1Panel.Location = New System.Drawing.Point(8, 44)
        Me.Slot1Panel.Size = New System.Drawing.Size(524, 26)
        Me.Slot1Panel.Name = "Slot1Panel"
        Me.Slot1Panel.TabIndex = 1
        '
        'Slot1Label
        '
        Me.Slot1Label.Location = New System.Drawing.Point(4, 6)
        Me.Slot1Label.Size = New System.Drawing.Size(200, 14)
        Me.Slot1Label.Text = "しおりを付ける/はずす"
        Me.Slot1Label.Name = "Slot1Label"
        Me.Slot1Label.TabIndex = 0
        '
        'Slot1CtrlShiftRadio
        '
        Me.Slot1CtrlShiftRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot1CtrlShiftRadio.Text = "Ctrl+Shift+"
        Me.Slot1CtrlShiftRadio.AutoSize = True
        Me.Slot1CtrlShiftRadio.Name = "Slot1ZeroRadio"
        Me.Slot1CtrlShiftRadio.TabIndex = 1
        '
        'Slot1CtrlAltRadio
        '
        Me.Slot1CtrlAltRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot1CtrlAltRadio.Text = "Ctrl+Alt+"
        Me.Slot1CtrlAltRadio.AutoSize = True
        Me.Slot1CtrlAltRadio.Name = "Slot1OneRadio"
        Me.Slot1CtrlAltRadio.TabIndex = 2
        '
        'Slot1ComboBox
        '
        Me.Slot1ComboBox.Location = New System.Drawing.Point(420, 2)
        Me.Slot1ComboBox.Size = New System.Drawing.Size(100, 20)
        Me.Slot1ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Slot1ComboBox.MaxDropDownItems = 20
        Me.Slot1ComboBox.Items.AddRange(keyNames)
        Me.Slot1ComboBox.Name = "Slot1ComboBox"
        Me.Slot1ComboBox.TabIndex = 3
        '
        'Slot2Panel
        '
        Me.Slot2Panel.Controls.Add(Me.Slot2Label)
        Me.Slot2Panel.Controls.Add(Me.Slot2CtrlShiftRadio)
        Me.Slot2Panel.Controls.Add(Me.Slot2CtrlAltRadio)
        Me.Slot2Panel.Controls.Add(Me.Slot2ComboBox)
        Me.Slot2Panel.Location = New System.Drawing.Point(8, 70)
        Me.Slot2Panel.Size = New System.Drawing.Size(524, 26)
        Me.Slot2Panel.Name = "Slot2Panel"
        Me.Slot2Panel.TabIndex = 2
        '
        'Slot2Label
        '
        Me.Slot2Label.Location = New System.Drawing.Point(4, 6)
        Me.Slot2Label.Size = New System.Drawing.Size(200, 14)
        Me.Slot2Label.Text = "検索"
        Me.Slot2Label.Name = "Slot2Label"
        Me.Slot2Label.TabIndex = 0
        '
        'Slot2CtrlShiftRadio
        '
        Me.Slot2CtrlShiftRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot2CtrlShiftRadio.Text = "Ctrl+Shift+"
        Me.Slot2CtrlShiftRadio.AutoSize = True
        Me.Slot2CtrlShiftRadio.Name = "Slot2ZeroRadio"
        Me.Slot2CtrlShiftRadio.TabIndex = 1
        '
        'Slot2CtrlAltRadio
        '
        Me.Slot2CtrlAltRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot2CtrlAltRadio.Text = "Ctrl+Alt+"
        Me.Slot2CtrlAltRadio.AutoSize = True
        Me.Slot2CtrlAltRadio.Name = "Slot2OneRadio"
        Me.Slot2CtrlAltRadio.TabIndex = 2
        '
        'Slot2ComboBox
        '
        Me.Slot2ComboBox.Location = New System.Drawing.Point(420, 2)
        Me.Slot2ComboBox.Size = New System.Drawing.Size(100, 20)
        Me.Slot2ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Slot2ComboBox.MaxDropDownItems = 20
        Me.Slot2ComboBox.Items.AddRange(keyNames)
        Me.Slot2ComboBox.Name = "Slot2ComboBox"
        Me.Slot2ComboBox.TabIndex = 3
        '
        'Slot3Panel
        '
        Me.Slot3Panel.Controls.Add(Me.Slot3Label)
        Me.Slot3Panel.Controls.Add(Me.Slot3CtrlShiftRadio)
        Me.Slot3Panel.Controls.Add(Me.Slot3CtrlAltRadio)
        Me.Slot3Panel.Controls.Add(Me.Slot3ComboBox)
        Me.Slot3Panel.Location = New System.Drawing.Point(8, 96)
        Me.Slot3Panel.Size = New System.Drawing.Size(524, 26)
        Me.Slot3Panel.Name = "Slot3Panel"
        Me.Slot3Panel.TabIndex = 3
        '
        'Slot3Label
        '
        Me.Slot3Label.Location = New System.Drawing.Point(4, 6)
        Me.Slot3Label.Size = New System.Drawing.Size(200, 14)
        Me.Slot3Label.Text = "前のメモへ"
        Me.Slot3Label.Name = "Slot3Label"
        Me.Slot3Label.TabIndex = 0
        '
        'Slot3CtrlShiftRadio
        '
        Me.Slot3CtrlShiftRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot3CtrlShiftRadio.Text = "Ctrl+Shift+"
        Me.Slot3CtrlShiftRadio.AutoSize = True
        Me.Slot3CtrlShiftRadio.Name = "Slot3ZeroRadio"
        Me.Slot3CtrlShiftRadio.TabIndex = 1
        '
        'Slot3CtrlAltRadio
        '
        Me.Slot3CtrlAltRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot3CtrlAltRadio.Text = "Ctrl+Alt+"
        Me.Slot3CtrlAltRadio.AutoSize = True
        Me.Slot3CtrlAltRadio.Name = "Slot3OneRadio"
        Me.Slot3CtrlAltRadio.TabIndex = 2
        '
        'Slot3ComboBox
        '
        Me.Slot3ComboBox.Location = New System.Drawing.Point(420, 2)
        Me.Slot3ComboBox.Size = New System.Drawing.Size(100, 20)
        Me.Slot3ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Slot3ComboBox.MaxDropDownItems = 20
        Me.Slot3ComboBox.Items.AddRange(keyNames)
        Me.Slot3ComboBox.Name = "Slot3ComboBox"
        Me.Slot3ComboBox.TabIndex = 3
        '
        'Slot4Panel
        '
        Me.Slot4Panel.Controls.Add(Me.Slot4Label)
        Me.Slot4Panel.Controls.Add(Me.Slot4CtrlShiftRadio)
        Me.Slot4Panel.Controls.Add(Me.Slot4CtrlAltRadio)
        Me.Slot4Panel.Controls.Add(Me.Slot4ComboBox)
        Me.Slot4Panel.Location = New System.Drawing.Point(8, 122)
        Me.Slot4Panel.Size = New System.Drawing.Size(524, 26)
        Me.Slot4Panel.Name = "Slot4Panel"
        Me.Slot4Panel.TabIndex = 4
        '
        'Slot4Label
        '
        Me.Slot4Label.Location = New System.Drawing.Point(4, 6)
        Me.Slot4Label.Size = New System.Drawing.Size(200, 14)
        Me.Slot4Label.Text = "メモの削除"
        Me.Slot4Label.Name = "Slot4Label"
        Me.Slot4Label.TabIndex = 0
        '
        'Slot4CtrlShiftRadio
        '
        Me.Slot4CtrlShiftRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot4CtrlShiftRadio.Text = "Ctrl+Shift+"
        Me.Slot4CtrlShiftRadio.AutoSize = True
        Me.Slot4CtrlShiftRadio.Name = "Slot4ZeroRadio"
        Me.Slot4CtrlShiftRadio.TabIndex = 1
        '
        'Slot4CtrlAltRadio
        '
        Me.Slot4CtrlAltRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot4CtrlAltRadio.Text = "Ctrl+Alt+"
        Me.Slot4CtrlAltRadio.AutoSize = True
        Me.Slot4CtrlAltRadio.Name = "Slot4OneRadio"
        Me.Slot4CtrlAltRadio.TabIndex = 2
        '
        'Slot4ComboBox
        '
        Me.Slot4ComboBox.Location = New System.Drawing.Point(420, 2)
        Me.Slot4ComboBox.Size = New System.Drawing.Size(100, 20)
        Me.Slot4ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Slot4ComboBox.MaxDropDownItems = 20
        Me.Slot4ComboBox.Items.AddRange(keyNames)
        Me.Slot4ComboBox.Name = "Slot4ComboBox"
        Me.Slot4ComboBox.TabIndex = 3
        '
        'Slot5Panel
        '
        Me.Slot5Panel.Controls.Add(Me.Slot5Label)
        Me.Slot5Panel.Controls.Add(Me.Slot5CtrlShiftRadio)
        Me.Slot5Panel.Controls.Add(Me.Slot5CtrlAltRadio)
        Me.Slot5Panel.Controls.Add(Me.Slot5ComboBox)
        Me.Slot5Panel.Location = New System.Drawing.Point(8, 148)
        Me.Slot5Panel.Size = New System.Drawing.Size(524, 26)
        Me.Slot5Panel.Name = "Slot5Panel"
        Me.Slot5Panel.TabIndex = 5
        '
        'Slot5Label
        '
        Me.Slot5Label.Location = New System.Drawing.Point(4, 6)
        Me.Slot5Label.Size = New System.Drawing.Size(200, 14)
        Me.Slot5Label.Text = "検索画面の表示/非表示"
        Me.Slot5Label.Name = "Slot5Label"
        Me.Slot5Label.TabIndex = 0
        '
        'Slot5CtrlShiftRadio
        '
        Me.Slot5CtrlShiftRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot5CtrlShiftRadio.Text = "Ctrl+Shift+"
        Me.Slot5CtrlShiftRadio.AutoSize = True
        Me.Slot5CtrlShiftRadio.Name = "Slot5ZeroRadio"
        Me.Slot5CtrlShiftRadio.TabIndex = 1
        '
        'Slot5CtrlAltRadio
        '
        Me.Slot5CtrlAltRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot5CtrlAltRadio.Text = "Ctrl+Alt+"
        Me.Slot5CtrlAltRadio.AutoSize = True
        Me.Slot5CtrlAltRadio.Name = "Slot5OneRadio"
        Me.Slot5CtrlAltRadio.TabIndex = 2
        '
        'Slot5ComboBox
        '
        Me.Slot5ComboBox.Location = New System.Drawing.Point(420, 2)
        Me.Slot5ComboBox.Size = New System.Drawing.Size(100, 20)
        Me.Slot5ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Slot5ComboBox.MaxDropDownItems = 20
        Me.Slot5ComboBox.Items.AddRange(keyNames)
        Me.Slot5ComboBox.Name = "Slot5ComboBox"
        Me.Slot5ComboBox.TabIndex = 3
        '
        'Slot6Panel
        '
        Me.Slot6Panel.Controls.Add(Me.Slot6Label)
        Me.Slot6Panel.Controls.Add(Me.Slot6CtrlShiftRadio)
        Me.Slot6Panel.Controls.Add(Me.Slot6CtrlAltRadio)
        Me.Slot6Panel.Controls.Add(Me.Slot6ComboBox)
        Me.Slot6Panel.Location = New System.Drawing.Point(8, 174)
        Me.Slot6Panel.Size = New System.Drawing.Size(524, 26)
        Me.Slot6Panel.Name = "Slot6Panel"
        Me.Slot6Panel.TabIndex = 6
        '
        'Slot6Label
        '
        Me.Slot6Label.Location = New System.Drawing.Point(4, 6)
        Me.Slot6Label.Size = New System.Drawing.Size(200, 14)
        Me.Slot6Label.Text = "添付ファイルを開く"
        Me.Slot6Label.Name = "Slot6Label"
        Me.Slot6Label.TabIndex = 0
        '
        'Slot6CtrlShiftRadio
        '
        Me.Slot6CtrlShiftRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot6CtrlShiftRadio.Text = "Ctrl+Shift+"
        Me.Slot6CtrlShiftRadio.AutoSize = True
        Me.Slot6CtrlShiftRadio.Name = "Slot6ZeroRadio"
        Me.Slot6CtrlShiftRadio.TabIndex = 1
        '
        'Slot6CtrlAltRadio
        '
        Me.Slot6CtrlAltRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot6CtrlAltRadio.Text = "Ctrl+Alt+"
        Me.Slot6CtrlAltRadio.AutoSize = True
        Me.Slot6CtrlAltRadio.Name = "Slot6OneRadio"
        Me.Slot6CtrlAltRadio.TabIndex = 2
        '
        'Slot6ComboBox
        '
        Me.Slot6ComboBox.Location = New System.Drawing.Point(420, 2)
        Me.Slot6ComboBox.Size = New System.Drawing.Size(100, 20)
        Me.Slot6ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Slot6ComboBox.MaxDropDownItems = 20
        Me.Slot6ComboBox.Items.AddRange(keyNames)
        Me.Slot6ComboBox.Name = "Slot6ComboBox"
        Me.Slot6ComboBox.TabIndex = 3
        '
        'Slot7Panel
        '
        Me.Slot7Panel.Controls.Add(Me.Slot7Label)
        Me.Slot7Panel.Controls.Add(Me.Slot7CtrlShiftRadio)
        Me.Slot7Panel.Controls.Add(Me.Slot7CtrlAltRadio)
        Me.Slot7Panel.Controls.Add(Me.Slot7ComboBox)
        Me.Slot7Panel.Location = New System.Drawing.Point(8, 200)
        Me.Slot7Panel.Size = New System.Drawing.Size(524, 26)
        Me.Slot7Panel.Name = "OptionsPanel"
        Me.Slot7Panel.TabIndex = 7
        '
        'Slot7Label
        '
        Me.Slot7Label.Location = New System.Drawing.Point(4, 6)
        Me.Slot7Label.Size = New System.Drawing.Size(200, 14)
        Me.Slot7Label.Text = "付箋の表示/非表示"
        Me.Slot7Label.Name = "HeaderLabel"
        Me.Slot7Label.TabIndex = 0
        '
        'Slot7CtrlShiftRadio
        '
        Me.Slot7CtrlShiftRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot7CtrlShiftRadio.Text = "Ctrl+Shift+"
        Me.Slot7CtrlShiftRadio.AutoSize = True
        Me.Slot7CtrlShiftRadio.Name = "Slot7ZeroRadio"
        Me.Slot7CtrlShiftRadio.TabIndex = 1
        '
        'Slot7CtrlAltRadio
        '
        Me.Slot7CtrlAltRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot7CtrlAltRadio.Text = "Ctrl+Alt+"
        Me.Slot7CtrlAltRadio.AutoSize = True
        Me.Slot7CtrlAltRadio.Name = "Slot7OneRadio"
        Me.Slot7CtrlAltRadio.TabIndex = 2
        '
        'Slot7ComboBox
        '
        Me.Slot7ComboBox.Location = New System.Drawing.Point(420, 2)
        Me.Slot7ComboBox.Size = New System.Drawing.Size(100, 20)
        Me.Slot7ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Slot7ComboBox.MaxDropDownItems = 20
        Me.Slot7ComboBox.Items.AddRange(keyNames)
        Me.Slot7ComboBox.Name = "Slot7ComboBox"
        Me.Slot7ComboBox.TabIndex = 3
        '
        'Slot8Panel
        '
        Me.Slot8Panel.Controls.Add(Me.Slot8Label)
        Me.Slot8Panel.Controls.Add(Me.Slot8CtrlShiftRadio)
        Me.Slot8Panel.Controls.Add(Me.Slot8CtrlAltRadio)
        Me.Slot8Panel.Controls.Add(Me.Slot8ComboBox)
        Me.Slot8Panel.Location = New System.Drawing.Point(8, 226)
        Me.Slot8Panel.Size = New System.Drawing.Size(524, 26)
        Me.Slot8Panel.Name = "ButtonPanel"
        Me.Slot8Panel.TabIndex = 8
        '
        'Slot8Label
        '
        Me.Slot8Label.Location = New System.Drawing.Point(4, 6)
        Me.Slot8Label.Size = New System.Drawing.Size(200, 14)
        Me.Slot8Label.Text = "付箋の最前面表示の切替"
        Me.Slot8Label.Name = "ThemeLabel"
        Me.Slot8Label.TabIndex = 0
        '
        'Slot8CtrlShiftRadio
        '
        Me.Slot8CtrlShiftRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot8CtrlShiftRadio.Text = "Ctrl+Shift+"
        Me.Slot8CtrlShiftRadio.AutoSize = True
        Me.Slot8CtrlShiftRadio.Name = "Slot8ZeroRadio"
        Me.Slot8CtrlShiftRadio.TabIndex = 1
        '
        'Slot8CtrlAltRadio
        '
        Me.Slot8CtrlAltRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot8CtrlAltRadio.Text = "Ctrl+Alt+"
        Me.Slot8CtrlAltRadio.AutoSize = True
        Me.Slot8CtrlAltRadio.Name = "Slot8OneRadio"
        Me.Slot8CtrlAltRadio.TabIndex = 2
        '
        'Slot8ComboBox
        '
        Me.Slot8ComboBox.Location = New System.Drawing.Point(420, 2)
        Me.Slot8ComboBox.Size = New System.Drawing.Size(100, 20)
        Me.Slot8ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Slot8ComboBox.MaxDropDownItems = 20
        Me.Slot8ComboBox.Items.AddRange(keyNames)
        Me.Slot8ComboBox.Name = "Slot8ComboBox"
        Me.Slot8ComboBox.TabIndex = 3
        '
        'NoteOpacityGroup
        '
        Me.NoteOpacityGroup.Controls.Add(Me.NoteOpacityLabel)
        Me.NoteOpacityGroup.Controls.Add(Me.NoteOpacityInput)
        Me.NoteOpacityGroup.Location = New System.Drawing.Point(6, 6)
        Me.NoteOpacityGroup.Size = New System.Drawing.Size(268, 50)
        Me.NoteOpacityGroup.Text = "付箋の透明度"
        Me.NoteOpacityGroup.Name = "GroupBoxOne"
        Me.NoteOpacityGroup.TabIndex = 0
        '
        'NoteOpacityLabel
        '
        Me.NoteOpacityLabel.Location = New System.Drawing.Point(12, 22)
        Me.NoteOpacityLabel.Text = "不透明度（％）"
        Me.NoteOpacityLabel.AutoSize = True
        Me.NoteOpacityLabel.Name = "LabelOne"
        Me.NoteOpacityLabel.TabIndex = 0
        '
        'NoteOpacityInput
        '
        Me.NoteOpacityInput.Location = New System.Drawing.Point(150, 18)
        Me.NoteOpacityInput.Size = New System.Drawing.Size(70, 19)
        Me.NoteOpacityInput.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NoteOpacityInput.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NoteOpacityInput.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NoteOpacityInput.Name = "NumberInputOne"
        Me.NoteOpacityInput.TabIndex = 1
        '
        'TitleLineGroup
        '
        Me.TitleLineGroup.Controls.Add(Me.TitleLineOnRadio)
        Me.TitleLineGroup.Controls.Add(Me.TitleLineOffRadio)
        Me.TitleLineGroup.Location = New System.Drawing.Point(6, 60)
        Me.TitleLineGroup.Size = New System.Drawing.Size(268, 50)
        Me.TitleLineGroup.Text = "タイトルの下の線"
        Me.TitleLineGroup.Name = "OutputGroup"
        Me.TitleLineGroup.TabIndex = 1
        '
        'TitleLineOnRadio
        '
        Me.TitleLineOnRadio.Location = New System.Drawing.Point(12, 20)
        Me.TitleLineOnRadio.Text = "表示する"
        Me.TitleLineOnRadio.AutoSize = True
        Me.TitleLineOnRadio.Name = "RadioOne"
        Me.TitleLineOnRadio.TabIndex = 0
        '
        'TitleLineOffRadio
        '
        Me.TitleLineOffRadio.Location = New System.Drawing.Point(120, 20)
        Me.TitleLineOffRadio.Text = "表示しない"
        Me.TitleLineOffRadio.AutoSize = True
        Me.TitleLineOffRadio.Name = "RadioTwo"
        Me.TitleLineOffRadio.TabIndex = 1
        '
        'NoteColorGroup
        '
        Me.NoteColorGroup.Controls.Add(Me.RandomColorRadio)
        Me.NoteColorGroup.Controls.Add(Me.FixedColorRadio)
        Me.NoteColorGroup.Controls.Add(Me.NoteColorBox)
        Me.NoteColorGroup.Controls.Add(Me.NoteColorButton)
        Me.NoteColorGroup.Location = New System.Drawing.Point(6, 114)
        Me.NoteColorGroup.Size = New System.Drawing.Size(268, 78)
        Me.NoteColorGroup.Text = "新しい付箋の色"
        Me.NoteColorGroup.Name = "GroupBoxThree"
        Me.NoteColorGroup.TabIndex = 2
        '
        'RandomColorRadio
        '
        Me.RandomColorRadio.Location = New System.Drawing.Point(12, 20)
        Me.RandomColorRadio.Text = "ランダム"
        Me.RandomColorRadio.AutoSize = True
        Me.RandomColorRadio.Name = "RadioFour"
        Me.RandomColorRadio.TabIndex = 0
        '
        'FixedColorRadio
        '
        Me.FixedColorRadio.Location = New System.Drawing.Point(12, 46)
        Me.FixedColorRadio.Text = "指定した色"
        Me.FixedColorRadio.AutoSize = True
        Me.FixedColorRadio.Name = "RadioThree"
        Me.FixedColorRadio.TabIndex = 1
        '
        'NoteColorBox
        '
        Me.NoteColorBox.Location = New System.Drawing.Point(110, 44)
        Me.NoteColorBox.Size = New System.Drawing.Size(40, 20)
        Me.NoteColorBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoteColorBox.TabStop = False
        Me.NoteColorBox.Name = "PictureOne"
        Me.NoteColorBox.TabIndex = 2
        '
        'NoteColorButton
        '
        Me.NoteColorButton.Location = New System.Drawing.Point(156, 42)
        Me.NoteColorButton.Size = New System.Drawing.Size(70, 24)
        Me.NoteColorButton.Text = "色..."
        Me.NoteColorButton.Name = "ButtonOne"
        Me.NoteColorButton.TabIndex = 3
        '
        'CornerGroup
        '
        Me.CornerGroup.Controls.Add(Me.CornerNormalRadio)
        Me.CornerGroup.Controls.Add(Me.CornerSquareRadio)
        Me.CornerGroup.Controls.Add(Me.CornerSmallRoundRadio)
        Me.CornerGroup.Controls.Add(Me.CornerLargeRoundRadio)
        Me.CornerGroup.Location = New System.Drawing.Point(6, 196)
        Me.CornerGroup.Size = New System.Drawing.Size(268, 74)
        Me.CornerGroup.Text = "付箋の角"
        Me.CornerGroup.Name = "FilterGroup2"
        Me.CornerGroup.TabIndex = 3
        '
        'CornerNormalRadio
        '
        Me.CornerNormalRadio.Location = New System.Drawing.Point(12, 20)
        Me.CornerNormalRadio.Text = "標準"
        Me.CornerNormalRadio.AutoSize = True
        Me.CornerNormalRadio.Name = "ThirteenthOptionRadio"
        Me.CornerNormalRadio.TabIndex = 0
        '
        'CornerSquareRadio
        '
        Me.CornerSquareRadio.Location = New System.Drawing.Point(120, 20)
        Me.CornerSquareRadio.Text = "四角"
        Me.CornerSquareRadio.AutoSize = True
        Me.CornerSquareRadio.Name = "TwelfthOptionRadio"
        Me.CornerSquareRadio.TabIndex = 1
        '
        'CornerSmallRoundRadio
        '
        Me.CornerSmallRoundRadio.Location = New System.Drawing.Point(12, 46)
        Me.CornerSmallRoundRadio.Text = "丸（小）"
        Me.CornerSmallRoundRadio.AutoSize = True
        Me.CornerSmallRoundRadio.Name = "EleventhOptionRadio"
        Me.CornerSmallRoundRadio.TabIndex = 2
        '
        'CornerLargeRoundRadio
        '
        Me.CornerLargeRoundRadio.Location = New System.Drawing.Point(120, 46)
        Me.CornerLargeRoundRadio.Text = "丸（大）"
        Me.CornerLargeRoundRadio.AutoSize = True
        Me.CornerLargeRoundRadio.Name = "TenthOptionRadio"
        Me.CornerLargeRoundRadio.TabIndex = 3
        '
        'ArrangeGroup
        '
        Me.ArrangeGroup.Controls.Add(Me.SortByTitleCheck)
        Me.ArrangeGroup.Controls.Add(Me.SameSizeCheck)
        Me.ArrangeGroup.Controls.Add(Me.NoteWidthLabel)
        Me.ArrangeGroup.Controls.Add(Me.NoteWidthInput)
        Me.ArrangeGroup.Controls.Add(Me.NoteHeightLabel)
        Me.ArrangeGroup.Controls.Add(Me.NoteHeightInput)
        Me.ArrangeGroup.Controls.Add(Me.ColumnSpaceLabel)
        Me.ArrangeGroup.Controls.Add(Me.ColumnSpaceInput)
        Me.ArrangeGroup.Location = New System.Drawing.Point(280, 6)
        Me.ArrangeGroup.Size = New System.Drawing.Size(266, 150)
        Me.ArrangeGroup.Text = "付箋の整列"
        Me.ArrangeGroup.Name = "GroupBoxFour"
        Me.ArrangeGroup.TabIndex = 4
        '
        'SortByTitleCheck
        '
        Me.SortByTitleCheck.Location = New System.Drawing.Point(12, 20)
        Me.SortByTitleCheck.Text = "タイトル順に並べる"
        Me.SortByTitleCheck.AutoSize = True
        Me.SortByTitleCheck.Name = "ShowHiddenCheckBox"
        Me.SortByTitleCheck.TabIndex = 0
        '
        'SameSizeCheck
        '
        Me.SameSizeCheck.Location = New System.Drawing.Point(12, 44)
        Me.SameSizeCheck.Text = "大きさをそろえる"
        Me.SameSizeCheck.AutoSize = True
        Me.SameSizeCheck.Name = "AutoSaveCheckBox"
        Me.SameSizeCheck.TabIndex = 1
        '
        'NoteWidthLabel
        '
        Me.NoteWidthLabel.Location = New System.Drawing.Point(28, 72)
        Me.NoteWidthLabel.Text = "幅"
        Me.NoteWidthLabel.AutoSize = True
        Me.NoteWidthLabel.Name = "LabelThree"
        Me.NoteWidthLabel.TabIndex = 2
        '
        'NoteWidthInput
        '
        Me.NoteWidthInput.Location = New System.Drawing.Point(140, 70)
        Me.NoteWidthInput.Size = New System.Drawing.Size(80, 19)
        Me.NoteWidthInput.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NoteWidthInput.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NoteWidthInput.Value = New Decimal(New Integer() {215, 0, 0, 0})
        Me.NoteWidthInput.Name = "NumberInputThree"
        Me.NoteWidthInput.TabIndex = 3
        '
        'NoteHeightLabel
        '
        Me.NoteHeightLabel.Location = New System.Drawing.Point(28, 98)
        Me.NoteHeightLabel.Text = "高さ"
        Me.NoteHeightLabel.AutoSize = True
        Me.NoteHeightLabel.Name = "LabelFour"
        Me.NoteHeightLabel.TabIndex = 4
        '
        'NoteHeightInput
        '
        Me.NoteHeightInput.Location = New System.Drawing.Point(140, 96)
        Me.NoteHeightInput.Size = New System.Drawing.Size(80, 19)
        Me.NoteHeightInput.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NoteHeightInput.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NoteHeightInput.Value = New Decimal(New Integer() {90, 0, 0, 0})
        Me.NoteHeightInput.Name = "ThresholdUpDown"
        Me.NoteHeightInput.TabIndex = 5
        '
        'ColumnSpaceLabel
        '
        Me.ColumnSpaceLabel.Location = New System.Drawing.Point(12, 124)
        Me.ColumnSpaceLabel.Text = "付箋の間隔"
        Me.ColumnSpaceLabel.AutoSize = True
        Me.ColumnSpaceLabel.Name = "LabelTwo"
        Me.ColumnSpaceLabel.TabIndex = 6
        '
        'ColumnSpaceInput
        '
        Me.ColumnSpaceInput.Location = New System.Drawing.Point(140, 122)
        Me.ColumnSpaceInput.Size = New System.Drawing.Size(80, 19)
        Me.ColumnSpaceInput.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ColumnSpaceInput.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.ColumnSpaceInput.Name = "NumberInputTwo"
        Me.ColumnSpaceInput.TabIndex = 7
        '
        'NoteTopMostGroup
        '
        Me.NoteTopMostGroup.Controls.Add(Me.TopMostOffRadio)
        Me.NoteTopMostGroup.Controls.Add(Me.TopMostOnRadio)
        Me.NoteTopMostGroup.Controls.Add(Me.DesktopRadio)
        Me.NoteTopMostGroup.Location = New System.Drawing.Point(280, 160)
        Me.NoteTopMostGroup.Size = New System.Drawing.Size(266, 96)
        Me.NoteTopMostGroup.Text = "付箋の表示位置"
        Me.NoteTopMostGroup.Name = "GroupBoxFive"
        Me.NoteTopMostGroup.TabIndex = 5
        '
        'TopMostOffRadio
        '
        Me.TopMostOffRadio.Location = New System.Drawing.Point(12, 20)
        Me.TopMostOffRadio.Text = "通常"
        Me.TopMostOffRadio.AutoSize = True
        Me.TopMostOffRadio.Name = "OffsetZeroRadio"
        Me.TopMostOffRadio.TabIndex = 0
        '
        'TopMostOnRadio
        '
        Me.TopMostOnRadio.Location = New System.Drawing.Point(12, 44)
        Me.TopMostOnRadio.Text = "常に手前に表示する"
        Me.TopMostOnRadio.AutoSize = True
        Me.TopMostOnRadio.Name = "OffsetMinusRadio"
        Me.TopMostOnRadio.TabIndex = 1
        '
        'DesktopRadio
        '
        Me.DesktopRadio.Location = New System.Drawing.Point(12, 68)
        Me.DesktopRadio.Text = "デスクトップに貼り付ける"
        Me.DesktopRadio.AutoSize = True
        Me.DesktopRadio.Name = "OffsetPlusRadio"
        Me.DesktopRadio.TabIndex = 2
        '
        'ScrollBarGroup
        '
        Me.ScrollBarGroup.Controls.Add(Me.ScrollBarOnRadio)
        Me.ScrollBarGroup.Controls.Add(Me.ScrollBarOffRadio)
        Me.ScrollBarGroup.Location = New System.Drawing.Point(280, 260)
        Me.ScrollBarGroup.Size = New System.Drawing.Size(266, 50)
        Me.ScrollBarGroup.Text = "付箋のスクロールバー"
        Me.ScrollBarGroup.Name = "GroupBoxSix"
        Me.ScrollBarGroup.TabIndex = 6
        '
        'ScrollBarOnRadio
        '
        Me.ScrollBarOnRadio.Location = New System.Drawing.Point(12, 20)
        Me.ScrollBarOnRadio.Text = "表示する"
        Me.ScrollBarOnRadio.AutoSize = True
        Me.ScrollBarOnRadio.Name = "FlagOnRadio"
        Me.ScrollBarOnRadio.TabIndex = 0
        '
        'ScrollBarOffRadio
        '
        Me.ScrollBarOffRadio.Location = New System.Drawing.Point(120, 20)
        Me.ScrollBarOffRadio.Text = "表示しない"
        Me.ScrollBarOffRadio.AutoSize = True
        Me.ScrollBarOffRadio.Name = "FlagOffRadio"
        Me.ScrollBarOffRadio.TabIndex = 1
        '
        'ContentsGroup
        '
        Me.ContentsGroup.Controls.Add(Me.ContentsDescendingRadio)
        Me.ContentsGroup.Controls.Add(Me.ContentsAscendingRadio)
        Me.ContentsGroup.Controls.Add(Me.NumberOrderGroup)
        Me.ContentsGroup.Controls.Add(Me.ContentsFileRadio)
        Me.ContentsGroup.Controls.Add(Me.ContentsFileGroup)
        Me.ContentsGroup.Location = New System.Drawing.Point(6, 6)
        Me.ContentsGroup.Size = New System.Drawing.Size(540, 232)
        Me.ContentsGroup.Text = "目次の表示"
        Me.ContentsGroup.Name = "ChoiceGroup"
        Me.ContentsGroup.TabIndex = 0
        '
        'ContentsDescendingRadio
        '
        Me.ContentsDescendingRadio.Location = New System.Drawing.Point(12, 20)
        Me.ContentsDescendingRadio.Text = "メモ番号の大きい順"
        Me.ContentsDescendingRadio.AutoSize = True
        Me.ContentsDescendingRadio.Name = "ThirdOptionRadio"
        Me.ContentsDescendingRadio.TabIndex = 0
        '
        'ContentsAscendingRadio
        '
        Me.ContentsAscendingRadio.Location = New System.Drawing.Point(12, 44)
        Me.ContentsAscendingRadio.Text = "メモ番号の小さい順"
        Me.ContentsAscendingRadio.AutoSize = True
        Me.ContentsAscendingRadio.Name = "FourthOptionRadio"
        Me.ContentsAscendingRadio.TabIndex = 1
        '
        'NumberOrderGroup
        '
        Me.NumberOrderGroup.Controls.Add(Me.FromLargestRadio)
        Me.NumberOrderGroup.Controls.Add(Me.FromSmallestRadio)
        Me.NumberOrderGroup.Controls.Add(Me.SortCountLabel)
        Me.NumberOrderGroup.Controls.Add(Me.SortCountInput)
        Me.NumberOrderGroup.Location = New System.Drawing.Point(28, 68)
        Me.NumberOrderGroup.Size = New System.Drawing.Size(500, 76)
        Me.NumberOrderGroup.Text = "番号順の表示"
        Me.NumberOrderGroup.Name = "ScopeGroup"
        Me.NumberOrderGroup.TabIndex = 2
        '
        'FromLargestRadio
        '
        Me.FromLargestRadio.Location = New System.Drawing.Point(12, 20)
        Me.FromLargestRadio.Text = "大きい番号から数える"
        Me.FromLargestRadio.AutoSize = True
        Me.FromLargestRadio.Name = "SeventhOptionRadio"
        Me.FromLargestRadio.TabIndex = 0
        '
        'FromSmallestRadio
        '
        Me.FromSmallestRadio.Location = New System.Drawing.Point(200, 20)
        Me.FromSmallestRadio.Text = "小さい番号から数える"
        Me.FromSmallestRadio.AutoSize = True
        Me.FromSmallestRadio.Name = "EighthOptionRadio"
        Me.FromSmallestRadio.TabIndex = 1
        '
        'SortCountLabel
        '
        Me.SortCountLabel.Location = New System.Drawing.Point(12, 50)
        Me.SortCountLabel.Text = "表示する件数"
        Me.SortCountLabel.AutoSize = True
        Me.SortCountLabel.Name = "CaptionLabel2"
        Me.SortCountLabel.TabIndex = 2
        '
        'SortCountInput
        '
        Me.SortCountInput.Location = New System.Drawing.Point(200, 46)
        Me.SortCountInput.Size = New System.Drawing.Size(80, 19)
        Me.SortCountInput.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SortCountInput.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.SortCountInput.Value = New Decimal(New Integer() {50, 0, 0, 0})
        Me.SortCountInput.Name = "LimitNumeric"
        Me.SortCountInput.TabIndex = 3
        '
        'ContentsFileRadio
        '
        Me.ContentsFileRadio.Location = New System.Drawing.Point(12, 150)
        Me.ContentsFileRadio.Text = "目次ファイル（MOKUJI.DAT）の順"
        Me.ContentsFileRadio.AutoSize = True
        Me.ContentsFileRadio.Name = "SixthOptionRadio"
        Me.ContentsFileRadio.TabIndex = 3
        '
        'ContentsFileGroup
        '
        Me.ContentsFileGroup.Controls.Add(Me.IndexedListRadio)
        Me.ContentsFileGroup.Controls.Add(Me.PlainListRadio)
        Me.ContentsFileGroup.Location = New System.Drawing.Point(28, 174)
        Me.ContentsFileGroup.Size = New System.Drawing.Size(500, 50)
        Me.ContentsFileGroup.Text = "目次ファイルの表示"
        Me.ContentsFileGroup.Name = "OutputGroup2"
        Me.ContentsFileGroup.TabIndex = 4
        '
        'IndexedListRadio
        '
        Me.IndexedListRadio.Location = New System.Drawing.Point(12, 20)
        Me.IndexedListRadio.Text = "番号のメモの1行目を表示"
        Me.IndexedListRadio.AutoSize = True
        Me.IndexedListRadio.Name = "FifthOptionRadio"
        Me.IndexedListRadio.TabIndex = 0
        '
        'PlainListRadio
        '
        Me.PlainListRadio.Location = New System.Drawing.Point(200, 20)
        Me.PlainListRadio.Text = "ファイルの内容をそのまま表示"
        Me.PlainListRadio.AutoSize = True
        Me.PlainListRadio.Name = "NinthOptionRadio"
        Me.PlainListRadio.TabIndex = 1
        '
        'FindSortGroup
        '
        Me.FindSortGroup.Controls.Add(Me.FindAscendingRadio)
        Me.FindSortGroup.Controls.Add(Me.FindDescendingRadio)
        Me.FindSortGroup.Location = New System.Drawing.Point(6, 242)
        Me.FindSortGroup.Size = New System.Drawing.Size(540, 50)
        Me.FindSortGroup.Text = "検索結果の並び順"
        Me.FindSortGroup.Name = "ModeGroup"
        Me.FindSortGroup.TabIndex = 1
        '
        'FindAscendingRadio
        '
        Me.FindAscendingRadio.Location = New System.Drawing.Point(12, 20)
        Me.FindAscendingRadio.Text = "昇順"
        Me.FindAscendingRadio.AutoSize = True
        Me.FindAscendingRadio.Name = "FirstOptionRadio"
        Me.FindAscendingRadio.TabIndex = 0
        '
        'FindDescendingRadio
        '
        Me.FindDescendingRadio.Location = New System.Drawing.Point(200, 20)
        Me.FindDescendingRadio.Text = "降順"
        Me.FindDescendingRadio.AutoSize = True
        Me.FindDescendingRadio.Name = "SecondOptionRadio"
        Me.FindDescendingRadio.TabIndex = 1
        '
        'FindListGroup
        '
        Me.FindListGroup.Controls.Add(Me.FindListAllSaveCheck)
        Me.FindListGroup.Location = New System.Drawing.Point(6, 296)
        Me.FindListGroup.Size = New System.Drawing.Size(540, 50)
        Me.FindListGroup.Text = "検索結果の保存"
        Me.FindListGroup.Name = "OptionsGroup"
        Me.FindListGroup.TabIndex = 2
        '
        'FindListAllSaveCheck
        '
        Me.FindListAllSaveCheck.Location = New System.Drawing.Point(12, 20)
        Me.FindListAllSaveCheck.Text = "CSVにメモの全文を書き出す"
        Me.FindListAllSaveCheck.AutoSize = True
        Me.FindListAllSaveCheck.Name = "ScaleCheckBox"
        Me.FindListAllSaveCheck.TabIndex = 0
        '
        'TemplateGroup
        '
        Me.TemplateGroup.Controls.Add(Me.TemplateNumberLabel)
        Me.TemplateGroup.Controls.Add(Me.TemplateNumberCombo)
        Me.TemplateGroup.Controls.Add(Me.TemplateNameLabel)
        Me.TemplateGroup.Controls.Add(Me.TemplateNameBox)
        Me.TemplateGroup.Controls.Add(Me.TemplateTextLabel)
        Me.TemplateGroup.Controls.Add(Me.TemplateTextBox)
        Me.TemplateGroup.Location = New System.Drawing.Point(6, 6)
        Me.TemplateGroup.Size = New System.Drawing.Size(540, 340)
        Me.TemplateGroup.Text = "定型文（メモ画面の「定型文挿入」で入ります）"
        Me.TemplateGroup.Name = "FilterGroup"
        Me.TemplateGroup.TabIndex = 0
        '
        'TemplateNumberLabel
        '
        Me.TemplateNumberLabel.Location = New System.Drawing.Point(12, 24)
        Me.TemplateNumberLabel.Text = "番号"
        Me.TemplateNumberLabel.AutoSize = True
        Me.TemplateNumberLabel.Name = "NotesLabel"
        Me.TemplateNumberLabel.TabIndex = 0
        '
        'TemplateNumberCombo
        '
        Me.TemplateNumberCombo.Location = New System.Drawing.Point(56, 20)
        Me.TemplateNumberCombo.Size = New System.Drawing.Size(60, 20)
        Me.TemplateNumberCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TemplateNumberCombo.Items.AddRange(New Object() {"01", "02", "03", "04", "05"})
        Me.TemplateNumberCombo.Name = "LanguageCombo"
        Me.TemplateNumberCombo.TabIndex = 1
        '
        'TemplateNameLabel
        '
        Me.TemplateNameLabel.Location = New System.Drawing.Point(132, 24)
        Me.TemplateNameLabel.Text = "名前"
        Me.TemplateNameLabel.AutoSize = True
        Me.TemplateNameLabel.Name = "FilterLabel"
        Me.TemplateNameLabel.TabIndex = 2
        '
        'TemplateNameBox
        '
        Me.TemplateNameBox.Location = New System.Drawing.Point(176, 20)
        Me.TemplateNameBox.Size = New System.Drawing.Size(352, 19)
        Me.TemplateNameBox.Name = "SearchBox"
        Me.TemplateNameBox.TabIndex = 3
        '
        'TemplateTextLabel
        '
        Me.TemplateTextLabel.Location = New System.Drawing.Point(12, 50)
        Me.TemplateTextLabel.Text = "内容（入力すると保存されます）"
        Me.TemplateTextLabel.AutoSize = True
        Me.TemplateTextLabel.Name = "SortLabel"
        Me.TemplateTextLabel.TabIndex = 4
        '
        'TemplateTextBox
        '
        Me.TemplateTextBox.Location = New System.Drawing.Point(12, 68)
        Me.TemplateTextBox.Size = New System.Drawing.Size(516, 262)
        Me.TemplateTextBox.Name = "NotesBox"
        Me.TemplateTextBox.TabIndex = 5
        '
        'DateFormatGroup
        '
        Me.DateFormatGroup.Controls.Add(Me.CalendarGroup)
        Me.DateFormatGroup.Controls.Add(Me.DateSeparatorGroup)
        Me.DateFormatGroup.Controls.Add(Me.ZeroPadCheck)
        Me.DateFormatGroup.Controls.Add(Me.FullWidthCheck)
        Me.DateFormatGroup.Controls.Add(Me.WeekdayCheck)
        Me.DateFormatGroup.Controls.Add(Me.AddTimeCheck)
        Me.DateFormatGroup.Controls.Add(Me.TimeSeparatorGroup)
        Me.DateFormatGroup.Controls.Add(Me.ClockGroup)
        Me.DateFormatGroup.Controls.Add(Me.PreviewCaptionLabel)
        Me.DateFormatGroup.Controls.Add(Me.DatePreviewLabel)
        Me.DateFormatGroup.Location = New System.Drawing.Point(6, 6)
        Me.DateFormatGroup.Size = New System.Drawing.Size(540, 340)
        Me.DateFormatGroup.Text = "日付・時刻の書式（メモ画面の「日付挿入」で入ります）"
        Me.DateFormatGroup.Name = "ColorGroup"
        Me.DateFormatGroup.TabIndex = 0
        '
        'CalendarGroup
        '
        Me.CalendarGroup.Controls.Add(Me.WesternYearRadio)
        Me.CalendarGroup.Controls.Add(Me.JapaneseEraRadio)
        Me.CalendarGroup.Location = New System.Drawing.Point(12, 18)
        Me.CalendarGroup.Size = New System.Drawing.Size(140, 94)
        Me.CalendarGroup.Text = "暦"
        Me.CalendarGroup.Name = "AlignGroup"
        Me.CalendarGroup.TabIndex = 0
        '
        'WesternYearRadio
        '
        Me.WesternYearRadio.Location = New System.Drawing.Point(12, 20)
        Me.WesternYearRadio.Text = "西暦"
        Me.WesternYearRadio.AutoSize = True
        Me.WesternYearRadio.Name = "LargeRadio"
        Me.WesternYearRadio.TabIndex = 0
        '
        'JapaneseEraRadio
        '
        Me.JapaneseEraRadio.Location = New System.Drawing.Point(12, 44)
        Me.JapaneseEraRadio.Text = "和暦"
        Me.JapaneseEraRadio.AutoSize = True
        Me.JapaneseEraRadio.Name = "LeftRadio"
        Me.JapaneseEraRadio.TabIndex = 1
        '
        'DateSeparatorGroup
        '
        Me.DateSeparatorGroup.Controls.Add(Me.SlashRadio)
        Me.DateSeparatorGroup.Controls.Add(Me.HyphenRadio)
        Me.DateSeparatorGroup.Controls.Add(Me.KanjiDateRadio)
        Me.DateSeparatorGroup.Location = New System.Drawing.Point(160, 18)
        Me.DateSeparatorGroup.Size = New System.Drawing.Size(140, 94)
        Me.DateSeparatorGroup.Text = "日付の区切り"
        Me.DateSeparatorGroup.Name = "FontGroup2"
        Me.DateSeparatorGroup.TabIndex = 1
        '
        'SlashRadio
        '
        Me.SlashRadio.Location = New System.Drawing.Point(12, 20)
        Me.SlashRadio.Text = "／（スラッシュ）"
        Me.SlashRadio.AutoSize = True
        Me.SlashRadio.Name = "MediumRadio"
        Me.SlashRadio.TabIndex = 0
        '
        'HyphenRadio
        '
        Me.HyphenRadio.Location = New System.Drawing.Point(12, 44)
        Me.HyphenRadio.Text = "－（ハイフン）"
        Me.HyphenRadio.AutoSize = True
        Me.HyphenRadio.Name = "SmallRadio"
        Me.HyphenRadio.TabIndex = 1
        '
        'KanjiDateRadio
        '
        Me.KanjiDateRadio.Location = New System.Drawing.Point(12, 68)
        Me.KanjiDateRadio.Text = "年月日"
        Me.KanjiDateRadio.AutoSize = True
        Me.KanjiDateRadio.Name = "RightRadio"
        Me.KanjiDateRadio.TabIndex = 2
        '
        'ZeroPadCheck
        '
        Me.ZeroPadCheck.Location = New System.Drawing.Point(310, 26)
        Me.ZeroPadCheck.Text = "0で桁をそろえる"
        Me.ZeroPadCheck.AutoSize = True
        Me.ZeroPadCheck.Name = "CompactCheck"
        Me.ZeroPadCheck.TabIndex = 2
        '
        'FullWidthCheck
        '
        Me.FullWidthCheck.Location = New System.Drawing.Point(310, 50)
        Me.FullWidthCheck.Text = "全角文字にする"
        Me.FullWidthCheck.AutoSize = True
        Me.FullWidthCheck.Name = "ExpandCheck"
        Me.FullWidthCheck.TabIndex = 3
        '
        'WeekdayCheck
        '
        Me.WeekdayCheck.Location = New System.Drawing.Point(310, 74)
        Me.WeekdayCheck.Text = "曜日を付ける"
        Me.WeekdayCheck.AutoSize = True
        Me.WeekdayCheck.Name = "CollapseCheck"
        Me.WeekdayCheck.TabIndex = 4
        '
        'AddTimeCheck
        '
        Me.AddTimeCheck.Location = New System.Drawing.Point(12, 120)
        Me.AddTimeCheck.Text = "時刻を付ける"
        Me.AddTimeCheck.AutoSize = True
        Me.AddTimeCheck.Name = "WrapCheck"
        Me.AddTimeCheck.TabIndex = 5
        '
        'TimeSeparatorGroup
        '
        Me.TimeSeparatorGroup.Controls.Add(Me.ColonTimeRadio)
        Me.TimeSeparatorGroup.Controls.Add(Me.KanjiTimeRadio)
        Me.TimeSeparatorGroup.Location = New System.Drawing.Point(28, 144)
        Me.TimeSeparatorGroup.Size = New System.Drawing.Size(124, 94)
        Me.TimeSeparatorGroup.Text = "時刻の区切り"
        Me.TimeSeparatorGroup.Name = "PaddingGroup"
        Me.TimeSeparatorGroup.TabIndex = 6
        '
        'ColonTimeRadio
        '
        Me.ColonTimeRadio.Location = New System.Drawing.Point(12, 20)
        Me.ColonTimeRadio.Text = "12:34"
        Me.ColonTimeRadio.AutoSize = True
        Me.ColonTimeRadio.Name = "CenterRadio"
        Me.ColonTimeRadio.TabIndex = 0
        '
        'KanjiTimeRadio
        '
        Me.KanjiTimeRadio.Location = New System.Drawing.Point(12, 44)
        Me.KanjiTimeRadio.Text = "12時34分"
        Me.KanjiTimeRadio.AutoSize = True
        Me.KanjiTimeRadio.Name = "BottomRadio"
        Me.KanjiTimeRadio.TabIndex = 1
        '
        'ClockGroup
        '
        Me.ClockGroup.Controls.Add(Me.Clock24Radio)
        Me.ClockGroup.Controls.Add(Me.Clock12Radio)
        Me.ClockGroup.Controls.Add(Me.AmPmGroup)
        Me.ClockGroup.Location = New System.Drawing.Point(160, 144)
        Me.ClockGroup.Size = New System.Drawing.Size(368, 94)
        Me.ClockGroup.Text = "時刻の表示"
        Me.ClockGroup.Name = "MarginGroup"
        Me.ClockGroup.TabIndex = 7
        '
        'Clock24Radio
        '
        Me.Clock24Radio.Location = New System.Drawing.Point(12, 20)
        Me.Clock24Radio.Text = "24時間"
        Me.Clock24Radio.AutoSize = True
        Me.Clock24Radio.Name = "TopRadio"
        Me.Clock24Radio.TabIndex = 0
        '
        'Clock12Radio
        '
        Me.Clock12Radio.Location = New System.Drawing.Point(12, 44)
        Me.Clock12Radio.Text = "12時間（午前/午後付き）"
        Me.Clock12Radio.AutoSize = True
        Me.Clock12Radio.Name = "BlueRadio"
        Me.Clock12Radio.TabIndex = 1
        '
        'AmPmGroup
        '
        Me.AmPmGroup.Controls.Add(Me.EnglishAmPmRadio)
        Me.AmPmGroup.Controls.Add(Me.JapaneseAmPmRadio)
        Me.AmPmGroup.Location = New System.Drawing.Point(220, 12)
        Me.AmPmGroup.Size = New System.Drawing.Size(140, 74)
        Me.AmPmGroup.Text = "午前/午後の表記"
        Me.AmPmGroup.Name = "BorderGroup"
        Me.AmPmGroup.TabIndex = 2
        '
        'EnglishAmPmRadio
        '
        Me.EnglishAmPmRadio.Location = New System.Drawing.Point(12, 20)
        Me.EnglishAmPmRadio.Text = "AM/PM"
        Me.EnglishAmPmRadio.AutoSize = True
        Me.EnglishAmPmRadio.Name = "LightRadio"
        Me.EnglishAmPmRadio.TabIndex = 0
        '
        'JapaneseAmPmRadio
        '
        Me.JapaneseAmPmRadio.Location = New System.Drawing.Point(12, 44)
        Me.JapaneseAmPmRadio.Text = "午前/午後"
        Me.JapaneseAmPmRadio.AutoSize = True
        Me.JapaneseAmPmRadio.Name = "DarkRadio"
        Me.JapaneseAmPmRadio.TabIndex = 1
        '
        'PreviewCaptionLabel
        '
        Me.PreviewCaptionLabel.Location = New System.Drawing.Point(12, 252)
        Me.PreviewCaptionLabel.Text = "プレビュー"
        Me.PreviewCaptionLabel.AutoSize = True
        Me.PreviewCaptionLabel.Name = "HeightLabel"
        Me.PreviewCaptionLabel.TabIndex = 8
        '
        'DatePreviewLabel
        '
        Me.DatePreviewLabel.Location = New System.Drawing.Point(12, 270)
        Me.DatePreviewLabel.Size = New System.Drawing.Size(516, 24)
        Me.DatePreviewLabel.BackColor = System.Drawing.Color.White
        Me.DatePreviewLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DatePreviewLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DatePreviewLabel.Name = "WidthLabel"
        Me.DatePreviewLabel.TabIndex = 9
        '
        'CategoryGroup
        '
        Me.CategoryGroup.Controls.Add(Me.CategoryHintLabel)
        Me.CategoryGroup.Controls.Add(Me.CategoryTextBox)
        Me.CategoryGroup.Location = New System.Drawing.Point(6, 6)
        Me.CategoryGroup.Size = New System.Drawing.Size(540, 340)
        Me.CategoryGroup.Text = "分類"
        Me.CategoryGroup.Name = "FontGroup"
        Me.CategoryGroup.TabIndex = 0
        '
        'CategoryHintLabel
        '
        Me.CategoryHintLabel.Location = New System.Drawing.Point(12, 20)
        Me.CategoryHintLabel.Text = "分類の名前を1行に1つずつ入力します。（入力すると保存されます）"
        Me.CategoryHintLabel.AutoSize = True
        Me.CategoryHintLabel.Name = "ColorLabel"
        Me.CategoryHintLabel.TabIndex = 0
        '
        'CategoryTextBox
        '
        Me.CategoryTextBox.Location = New System.Drawing.Point(12, 40)
        Me.CategoryTextBox.Size = New System.Drawing.Size(516, 290)
        Me.CategoryTextBox.Multiline = True
        Me.CategoryTextBox.AcceptsReturn = True
        Me.CategoryTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CategoryTextBox.Name = "TitleTextBox"
        Me.CategoryTextBox.TabIndex = 1
        '
        'BackupGroup
        '
        Me.BackupGroup.Controls.Add(Me.BackupHintLabel)
        Me.BackupGroup.Controls.Add(Me.BackupFolderLabel)
        Me.BackupGroup.Controls.Add(Me.BackupFolderBox)
        Me.BackupGroup.Controls.Add(Me.BackupBrowseButton)
        Me.BackupGroup.Controls.Add(Me.BackupButton)
        Me.BackupGroup.Controls.Add(Me.BackupStatusLabel)
        Me.BackupGroup.Location = New System.Drawing.Point(6, 6)
        Me.BackupGroup.Size = New System.Drawing.Size(540, 170)
        Me.BackupGroup.Text = "バックアップ"
        Me.BackupGroup.Name = "ShortcutsGroup"
        Me.BackupGroup.TabIndex = 0
        '
        'BackupHintLabel
        '
        Me.BackupHintLabel.Location = New System.Drawing.Point(12, 20)
        Me.BackupHintLabel.Size = New System.Drawing.Size(516, 30)
        Me.BackupHintLabel.Text = "データフォルダと実行ファイルを、選んだフォルダの中の「MemoNavi」フォルダにコピーします。"
        Me.BackupHintLabel.Name = "StatusLabel3"
        Me.BackupHintLabel.TabIndex = 0
        '
        'BackupFolderLabel
        '
        Me.BackupFolderLabel.Location = New System.Drawing.Point(12, 58)
        Me.BackupFolderLabel.Text = "バックアップ先のフォルダ"
        Me.BackupFolderLabel.AutoSize = True
        Me.BackupFolderLabel.Name = "TitleLabel"
        Me.BackupFolderLabel.TabIndex = 1
        '
        'BackupFolderBox
        '
        Me.BackupFolderBox.Location = New System.Drawing.Point(12, 76)
        Me.BackupFolderBox.Size = New System.Drawing.Size(428, 19)
        Me.BackupFolderBox.Name = "InputTextBox"
        Me.BackupFolderBox.TabIndex = 2
        '
        'BackupBrowseButton
        '
        Me.BackupBrowseButton.Location = New System.Drawing.Point(448, 74)
        Me.BackupBrowseButton.Size = New System.Drawing.Size(80, 23)
        Me.BackupBrowseButton.Text = "参照..."
        Me.BackupBrowseButton.Name = "ApplyButton"
        Me.BackupBrowseButton.TabIndex = 3
        '
        'BackupButton
        '
        Me.BackupButton.Location = New System.Drawing.Point(12, 108)
        Me.BackupButton.Size = New System.Drawing.Size(150, 27)
        Me.BackupButton.Text = "バックアップを実行する"
        Me.BackupButton.Name = "CancelButton"
        Me.BackupButton.TabIndex = 4
        '
        'BackupStatusLabel
        '
        Me.BackupStatusLabel.Location = New System.Drawing.Point(12, 144)
        Me.BackupStatusLabel.Size = New System.Drawing.Size(516, 18)
        Me.BackupStatusLabel.Name = "ReadmeLabel"
        Me.BackupStatusLabel.TabIndex = 5
        '
        'DesignHintLabel
        '
        Me.DesignHintLabel.Location = New System.Drawing.Point(12, 12)
        Me.DesignHintLabel.Text = "クリックすると、メモ画面の配色が変わります。"
        Me.DesignHintLabel.AutoSize = True
        Me.DesignHintLabel.Name = "SubtitleLabel"
        Me.DesignHintLabel.TabIndex = 0
        '
        'Design1Box
        '
        Me.Design1Box.Location = New System.Drawing.Point(20, 40)
        Me.Design1Box.Size = New System.Drawing.Size(104, 80)
        Me.Design1Box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Design1Box.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Design1Box.Image = Global.Properties.ImageResources.Type01
        Me.Design1Box.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Design1Box.TabStop = False
        Me.Design1Box.Name = "ScreenshotBox"
        Me.Design1Box.TabIndex = 1
        '
        'Design1Label
        '
        Me.Design1Label.Location = New System.Drawing.Point(20, 124)
        Me.Design1Label.Size = New System.Drawing.Size(104, 16)
        Me.Design1Label.Text = "シンプル"
        Me.Design1Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Design1Label.Name = "TitleLabel2"
        Me.Design1Label.TabIndex = 2
        '
        'Design2Box
        '
        Me.Design2Box.Location = New System.Drawing.Point(154, 40)
        Me.Design2Box.Size = New System.Drawing.Size(104, 80)
        Me.Design2Box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Design2Box.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Design2Box.Image = Global.Properties.ImageResources.Type02
        Me.Design2Box.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Design2Box.TabStop = False
        Me.Design2Box.Name = "HeaderBox"
        Me.Design2Box.TabIndex = 3
        '
        'Design2Label
        '
        Me.Design2Label.Location = New System.Drawing.Point(154, 124)
        Me.Design2Label.Size = New System.Drawing.Size(104, 16)
        Me.Design2Label.Text = "マイブルー"
        Me.Design2Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Design2Label.Name = "StatusLabel4"
        Me.Design2Label.TabIndex = 4
        '
        'Design3Box
        '
        Me.Design3Box.Location = New System.Drawing.Point(288, 40)
        Me.Design3Box.Size = New System.Drawing.Size(104, 80)
        Me.Design3Box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Design3Box.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Design3Box.Image = Global.Properties.ImageResources.Type03
        Me.Design3Box.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Design3Box.TabStop = False
        Me.Design3Box.Name = "FooterBox"
        Me.Design3Box.TabIndex = 5
        '
        'Design3Label
        '
        Me.Design3Label.Location = New System.Drawing.Point(288, 124)
        Me.Design3Label.Size = New System.Drawing.Size(104, 16)
        Me.Design3Label.Text = "いつもの色"
        Me.Design3Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Design3Label.Name = "VersionLabel2"
        Me.Design3Label.TabIndex = 6
        '
        'Design4Box
        '
        Me.Design4Box.Location = New System.Drawing.Point(422, 40)
        Me.Design4Box.Size = New System.Drawing.Size(104, 80)
        Me.Design4Box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Design4Box.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Design4Box.Image = Global.Properties.ImageResources.Type04
        Me.Design4Box.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Design4Box.TabStop = False
        Me.Design4Box.Name = "BannerBox"
        Me.Design4Box.TabIndex = 7
        '
        'Design4Label
        '
        Me.Design4Label.Location = New System.Drawing.Point(422, 124)
        Me.Design4Label.Size = New System.Drawing.Size(104, 16)
        Me.Design4Label.Text = "モノクローム"
        Me.Design4Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Design4Label.Name = "PathLabel3"
        Me.Design4Label.TabIndex = 8
        '
        'Design5Box
        '
        Me.Design5Box.Location = New System.Drawing.Point(20, 160)
        Me.Design5Box.Size = New System.Drawing.Size(104, 80)
        Me.Design5Box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Design5Box.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Design5Box.Image = Global.Properties.ImageResources.Type05
        Me.Design5Box.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Design5Box.TabStop = False
        Me.Design5Box.Name = "ThumbnailBox"
        Me.Design5Box.TabIndex = 9
        '
        'Design5Label
        '
        Me.Design5Label.Location = New System.Drawing.Point(20, 244)
        Me.Design5Label.Size = New System.Drawing.Size(104, 16)
        Me.Design5Label.Text = "かっこいい"
        Me.Design5Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Design5Label.Name = "SizeLabel3"
        Me.Design5Label.TabIndex = 10
        '
        'Design6Box
        '
        Me.Design6Box.Location = New System.Drawing.Point(154, 160)
        Me.Design6Box.Size = New System.Drawing.Size(104, 80)
        Me.Design6Box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Design6Box.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Design6Box.Image = Global.Properties.ImageResources.Type06
        Me.Design6Box.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Design6Box.TabStop = False
        Me.Design6Box.Name = "PreviewBox"
        Me.Design6Box.TabIndex = 11
        '
        'Design6Label
        '
        Me.Design6Label.Location = New System.Drawing.Point(154, 244)
        Me.Design6Label.Size = New System.Drawing.Size(104, 16)
        Me.Design6Label.Text = "かわいい"
        Me.Design6Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Design6Label.Name = "NameLabel"
        Me.Design6Label.TabIndex = 12
        '
        'Design7Box
        '
        Me.Design7Box.Location = New System.Drawing.Point(288, 160)
        Me.Design7Box.Size = New System.Drawing.Size(104, 80)
        Me.Design7Box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Design7Box.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Design7Box.Image = Global.Properties.ImageResources.Type07
        Me.Design7Box.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Design7Box.TabStop = False
        Me.Design7Box.Name = "IconBox"
        Me.Design7Box.TabIndex = 13
        '
        'Design7Label
        '
        Me.Design7Label.Location = New System.Drawing.Point(288, 244)
        Me.Design7Label.Size = New System.Drawing.Size(104, 16)
        Me.Design7Label.Text = "とっても真面目"
        Me.Design7Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Design7Label.Name = "OwnerLabel"
        Me.Design7Label.TabIndex = 14
        '
        'Design8Box
        '
        Me.Design8Box.Location = New System.Drawing.Point(422, 160)
        Me.Design8Box.Size = New System.Drawing.Size(104, 80)
        Me.Design8Box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Design8Box.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Design8Box.Image = Global.Properties.ImageResources.Type08
        Me.Design8Box.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Design8Box.TabStop = False
        Me.Design8Box.Name = "LogoBox"
        Me.Design8Box.TabIndex = 15
        '
        'Design8Label
        '
        Me.Design8Label.Location = New System.Drawing.Point(422, 244)
        Me.Design8Label.Size = New System.Drawing.Size(104, 16)
        Me.Design8Label.Text = "情熱的"
        Me.Design8Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Design8Label.Name = "DateLabel"
        Me.Design8Label.TabIndex = 16
        '
        'InfoNameCaptionLabel
        '
        Me.InfoNameCaptionLabel.Location = New System.Drawing.Point(12, 16)
        Me.InfoNameCaptionLabel.Text = "ソフト名"
        Me.InfoNameCaptionLabel.AutoSize = True
        Me.InfoNameCaptionLabel.Name = "DescriptionLabel"
        Me.InfoNameCaptionLabel.TabIndex = 0
        '
        'InfoNameLabel
        '
        Me.InfoNameLabel.Location = New System.Drawing.Point(110, 16)
        Me.InfoNameLabel.Size = New System.Drawing.Size(430, 36)
        Me.InfoNameLabel.Name = "ErrorLabel"
        Me.InfoNameLabel.TabIndex = 1
        '
        'InfoVersionCaptionLabel
        '
        Me.InfoVersionCaptionLabel.Location = New System.Drawing.Point(12, 56)
        Me.InfoVersionCaptionLabel.Text = "バージョン"
        Me.InfoVersionCaptionLabel.AutoSize = True
        Me.InfoVersionCaptionLabel.Name = "CaptionLabel"
        Me.InfoVersionCaptionLabel.TabIndex = 2
        '
        'InfoVersionLabel
        '
        Me.InfoVersionLabel.Location = New System.Drawing.Point(110, 56)
        Me.InfoVersionLabel.Size = New System.Drawing.Size(430, 36)
        Me.InfoVersionLabel.Name = "HintLabel"
        Me.InfoVersionLabel.TabIndex = 3
        '
        'InfoExeCaptionLabel
        '
        Me.InfoExeCaptionLabel.Location = New System.Drawing.Point(12, 96)
        Me.InfoExeCaptionLabel.Text = "実行ファイル"
        Me.InfoExeCaptionLabel.AutoSize = True
        Me.InfoExeCaptionLabel.Name = "NoteLabel"
        Me.InfoExeCaptionLabel.TabIndex = 4
        '
        'InfoExeLabel
        '
        Me.InfoExeLabel.Location = New System.Drawing.Point(110, 96)
        Me.InfoExeLabel.Size = New System.Drawing.Size(430, 36)
        Me.InfoExeLabel.Name = "TotalLabel"
        Me.InfoExeLabel.TabIndex = 5
        '
        'InfoDataFolderCaptionLabel
        '
        Me.InfoDataFolderCaptionLabel.Location = New System.Drawing.Point(12, 136)
        Me.InfoDataFolderCaptionLabel.Text = "データフォルダ"
        Me.InfoDataFolderCaptionLabel.AutoSize = True
        Me.InfoDataFolderCaptionLabel.Name = "ValueLabel"
        Me.InfoDataFolderCaptionLabel.TabIndex = 6
        '
        'InfoDataFolderLabel
        '
        Me.InfoDataFolderLabel.Location = New System.Drawing.Point(110, 136)
        Me.InfoDataFolderLabel.Size = New System.Drawing.Size(430, 36)
        Me.InfoDataFolderLabel.Name = "TimeLabel"
        Me.InfoDataFolderLabel.TabIndex = 7
        '
        'InfoSettingsFileCaptionLabel
        '
        Me.InfoSettingsFileCaptionLabel.Location = New System.Drawing.Point(12, 176)
        Me.InfoSettingsFileCaptionLabel.Text = "設定ファイル"
        Me.InfoSettingsFileCaptionLabel.AutoSize = True
        Me.InfoSettingsFileCaptionLabel.Name = "LimitLabel"
        Me.InfoSettingsFileCaptionLabel.TabIndex = 8
        '
        'InfoSettingsFileLabel
        '
        Me.InfoSettingsFileLabel.Location = New System.Drawing.Point(110, 176)
        Me.InfoSettingsFileLabel.Size = New System.Drawing.Size(430, 36)
        Me.InfoSettingsFileLabel.Name = "StateLabel"
        Me.InfoSettingsFileLabel.TabIndex = 9
        '
        'InfoHomepageLink
        '
        Me.InfoHomepageLink.Location = New System.Drawing.Point(110, 220)
        Me.InfoHomepageLink.Text = "ホームページ"
        Me.InfoHomepageLink.AutoSize = True
        Me.InfoHomepageLink.Name = "AboutLink"
        Me.InfoHomepageLink.TabIndex = 10
        '
        'PanelNameCaptionLabel
        '
        Me.PanelNameCaptionLabel.Location = New System.Drawing.Point(12, 16)
        Me.PanelNameCaptionLabel.Text = "ソフト名"
        Me.PanelNameCaptionLabel.AutoSize = True
        Me.PanelNameCaptionLabel.Name = "DetailLabel"
        Me.PanelNameCaptionLabel.TabIndex = 0
        '
        'PanelNameLabel
        '
        Me.PanelNameLabel.Location = New System.Drawing.Point(110, 16)
        Me.PanelNameLabel.Size = New System.Drawing.Size(430, 36)
        Me.PanelNameLabel.Name = "ValueLabel2"
        Me.PanelNameLabel.TabIndex = 1
        '
        'PanelVersionCaptionLabel
        '
        Me.PanelVersionCaptionLabel.Location = New System.Drawing.Point(12, 56)
        Me.PanelVersionCaptionLabel.Text = "バージョン"
        Me.PanelVersionCaptionLabel.AutoSize = True
        Me.PanelVersionCaptionLabel.Name = "ErrorLabel2"
        Me.PanelVersionCaptionLabel.TabIndex = 2
        '
        'PanelVersionLabel
        '
        Me.PanelVersionLabel.Location = New System.Drawing.Point(110, 56)
        Me.PanelVersionLabel.Size = New System.Drawing.Size(430, 36)
        Me.PanelVersionLabel.Name = "NameLabel3"
        Me.PanelVersionLabel.TabIndex = 3
        '
        'PanelExeCaptionLabel
        '
        Me.PanelExeCaptionLabel.Location = New System.Drawing.Point(12, 96)
        Me.PanelExeCaptionLabel.Text = "実行ファイル"
        Me.PanelExeCaptionLabel.AutoSize = True
        Me.PanelExeCaptionLabel.Name = "PathLabel2"
        Me.PanelExeCaptionLabel.TabIndex = 4
        '
        'PanelExeLabel
        '
        Me.PanelExeLabel.Location = New System.Drawing.Point(110, 96)
        Me.PanelExeLabel.Size = New System.Drawing.Size(430, 36)
        Me.PanelExeLabel.Name = "NoteLabel3"
        Me.PanelExeLabel.TabIndex = 5
        '
        'PanelDataFolderCaptionLabel
        '
        Me.PanelDataFolderCaptionLabel.Location = New System.Drawing.Point(12, 136)
        Me.PanelDataFolderCaptionLabel.Text = "データフォルダ"
        Me.PanelDataFolderCaptionLabel.AutoSize = True
        Me.PanelDataFolderCaptionLabel.Name = "SizeLabel2"
        Me.PanelDataFolderCaptionLabel.TabIndex = 6
        '
        'PanelDataFolderLabel
        '
        Me.PanelDataFolderLabel.Location = New System.Drawing.Point(110, 136)
        Me.PanelDataFolderLabel.Size = New System.Drawing.Size(430, 36)
        Me.PanelDataFolderLabel.Name = "LimitLabel2"
        Me.PanelDataFolderLabel.TabIndex = 7
        '
        'PanelSettingsFileCaptionLabel
        '
        Me.PanelSettingsFileCaptionLabel.Location = New System.Drawing.Point(12, 176)
        Me.PanelSettingsFileCaptionLabel.Text = "設定ファイル"
        Me.PanelSettingsFileCaptionLabel.AutoSize = True
        Me.PanelSettingsFileCaptionLabel.Name = "UnitLabel"
        Me.PanelSettingsFileCaptionLabel.TabIndex = 8
        '
        'PanelSettingsFileLabel
        '
        Me.PanelSettingsFileLabel.Location = New System.Drawing.Point(110, 176)
        Me.PanelSettingsFileLabel.Size = New System.Drawing.Size(430, 36)
        Me.PanelSettingsFileLabel.Name = "PrefixLabel"
        Me.PanelSettingsFileLabel.TabIndex = 9
        '
        'PanelHomepageLink
        '
        Me.PanelHomepageLink.Location = New System.Drawing.Point(110, 220)
        Me.PanelHomepageLink.Text = "ホームページ"
        Me.PanelHomepageLink.AutoSize = True
        Me.PanelHomepageLink.Name = "HelpLink"
        Me.PanelHomepageLink.TabIndex = 10
        '
        'OptionsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 460)
        Me.Controls.Add(Me.SettingsTabs)
        Me.Controls.Add(Me.VersionPanel)
        Me.Controls.Add(Me.ConfirmButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定"
        CType(Me.Design8Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Design7Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Design6Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Design5Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Design4Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Design3Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Design2Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Design1Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SortCountInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnSpaceInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoteHeightInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoteWidthInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoteColorBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoteOpacityInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IndexHeightInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoOpacityInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BackupGroup.ResumeLayout(False)
        Me.BackupGroup.PerformLayout()
        Me.CategoryGroup.ResumeLayout(False)
        Me.CategoryGroup.PerformLayout()
        Me.AmPmGroup.ResumeLayout(False)
        Me.AmPmGroup.PerformLayout()
        Me.ClockGroup.ResumeLayout(False)
        Me.ClockGroup.PerformLayout()
        Me.TimeSeparatorGroup.ResumeLayout(False)
        Me.TimeSeparatorGroup.PerformLayout()
        Me.DateSeparatorGroup.ResumeLayout(False)
        Me.DateSeparatorGroup.PerformLayout()
        Me.CalendarGroup.ResumeLayout(False)
        Me.CalendarGroup.PerformLayout()
        Me.DateFormatGroup.ResumeLayout(False)
        Me.DateFormatGroup.PerformLayout()
        Me.TemplateGroup.ResumeLayout(False)
        Me.TemplateGroup.PerformLayout()
        Me.FindListGroup.ResumeLayout(False)
        Me.FindListGroup.PerformLayout()
        Me.FindSortGroup.ResumeLayout(False)
        Me.FindSortGroup.PerformLayout()
        Me.ContentsFileGroup.ResumeLayout(False)
        Me.ContentsFileGroup.PerformLayout()
        Me.NumberOrderGroup.ResumeLayout(False)
        Me.NumberOrderGroup.PerformLayout()
        Me.ContentsGroup.ResumeLayout(False)
        Me.ContentsGroup.PerformLayout()
        Me.ScrollBarGroup.ResumeLayout(False)
        Me.ScrollBarGroup.PerformLayout()
        Me.NoteTopMostGroup.ResumeLayout(False)
        Me.NoteTopMostGroup.PerformLayout()
        Me.ArrangeGroup.ResumeLayout(False)
        Me.ArrangeGroup.PerformLayout()
        Me.CornerGroup.ResumeLayout(False)
        Me.CornerGroup.PerformLayout()
        Me.NoteColorGroup.ResumeLayout(False)
        Me.NoteColorGroup.PerformLayout()
        Me.TitleLineGroup.ResumeLayout(False)
        Me.TitleLineGroup.PerformLayout()
        Me.NoteOpacityGroup.ResumeLayout(False)
        Me.NoteOpacityGroup.PerformLayout()
        Me.Slot8Panel.ResumeLayout(False)
        Me.Slot8Panel.PerformLayout()
        Me.Slot7Panel.ResumeLayout(False)
        Me.Slot7Panel.PerformLayout()
        Me.Slot6Panel.ResumeLayout(False)
        Me.Slot6Panel.PerformLayout()
        Me.Slot5Panel.ResumeLayout(False)
        Me.Slot5Panel.PerformLayout()
        Me.Slot4Panel.ResumeLayout(False)
        Me.Slot4Panel.PerformLayout()
        Me.Slot3Panel.ResumeLayout(False)
        Me.Slot3Panel.PerformLayout()
        Me.Slot2Panel.ResumeLayout(False)
        Me.Slot2Panel.PerformLayout()
        Me.Slot1Panel.ResumeLayout(False)
        Me.Slot1Panel.PerformLayout()
        Me.Slot0Panel.ResumeLayout(False)
        Me.Slot0Panel.PerformLayout()
        Me.HotKeyGroup.ResumeLayout(False)
        Me.HotKeyGroup.PerformLayout()
        Me.ResidentGroup.ResumeLayout(False)
        Me.ResidentGroup.PerformLayout()
        Me.MemoFontGroup.ResumeLayout(False)
        Me.MemoFontGroup.PerformLayout()
        Me.IndexGroup.ResumeLayout(False)
        Me.IndexGroup.PerformLayout()
        Me.MemoOpacityGroup.ResumeLayout(False)
        Me.MemoOpacityGroup.PerformLayout()
        Me.MemoWindowGroup.ResumeLayout(False)
        Me.MemoWindowGroup.PerformLayout()
        Me.InfoTab.ResumeLayout(False)
        Me.InfoTab.PerformLayout()
        Me.DesignTab.ResumeLayout(False)
        Me.DesignTab.PerformLayout()
        Me.BackupTab.ResumeLayout(False)
        Me.BackupTab.PerformLayout()
        Me.CategoryTab.ResumeLayout(False)
        Me.CategoryTab.PerformLayout()
        Me.DateFormatTab.ResumeLayout(False)
        Me.DateFormatTab.PerformLayout()
        Me.TemplateTab.ResumeLayout(False)
        Me.TemplateTab.PerformLayout()
        Me.ContentsSearchTab.ResumeLayout(False)
        Me.ContentsSearchTab.PerformLayout()
        Me.StickyNoteTab.ResumeLayout(False)
        Me.StickyNoteTab.PerformLayout()
        Me.ResidentTab.ResumeLayout(False)
        Me.ResidentTab.PerformLayout()
        Me.MemoTab.ResumeLayout(False)
        Me.MemoTab.PerformLayout()
        Me.VersionPanel.ResumeLayout(False)
        Me.VersionPanel.PerformLayout()
        Me.SettingsTabs.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
