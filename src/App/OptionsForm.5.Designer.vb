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
        Me.ContentPanel2 = New System.Windows.Forms.Panel
        Me.ConfirmButton = New System.Windows.Forms.Button
        Me.GeneralTab = New System.Windows.Forms.TabPage
        Me.ShortcutsTab = New System.Windows.Forms.TabPage
        Me.ExportTab = New System.Windows.Forms.TabPage
        Me.GeneralTab2 = New System.Windows.Forms.TabPage
        Me.TabPageOne = New System.Windows.Forms.TabPage
        Me.TabPageTwo = New System.Windows.Forms.TabPage
        Me.GeneralTab3 = New System.Windows.Forms.TabPage
        Me.GeneralTab4 = New System.Windows.Forms.TabPage
        Me.AdvancedTab2 = New System.Windows.Forms.TabPage
        Me.ThemeTab = New System.Windows.Forms.TabPage
        Me.ViewGroup = New System.Windows.Forms.GroupBox
        Me.AutoSaveCheck = New System.Windows.Forms.CheckBox
        Me.EnableCheckBox = New System.Windows.Forms.CheckBox
        Me.ShowCheckBox = New System.Windows.Forms.CheckBox
        Me.AutoStartCheck = New System.Windows.Forms.CheckBox
        Me.SourceGroup = New System.Windows.Forms.GroupBox
        Me.SourceLabel = New System.Windows.Forms.Label
        Me.IntervalNumeric = New System.Windows.Forms.NumericUpDown
        Me.ScaleGroup = New System.Windows.Forms.GroupBox
        Me.ScaleLabel2 = New System.Windows.Forms.Label
        Me.ScaleInput = New System.Windows.Forms.NumericUpDown
        Me.ExtraGroup = New System.Windows.Forms.GroupBox
        Me.CloseButton = New System.Windows.Forms.Button
        Me.WarningLabel = New System.Windows.Forms.Label
        Me.EmptyStateLabel = New System.Windows.Forms.Label
        Me.LayoutGroup = New System.Windows.Forms.GroupBox
        Me.ShowHiddenCheck = New System.Windows.Forms.CheckBox
        Me.AutoCheckBox = New System.Windows.Forms.CheckBox
        Me.LockOptionsGroup = New System.Windows.Forms.GroupBox
        Me.Slot0Panel = New System.Windows.Forms.Panel
        Me.Slot0Label = New System.Windows.Forms.Label
        Me.Slot0ZeroRadio = New System.Windows.Forms.RadioButton
        Me.Slot0OneRadio = New System.Windows.Forms.RadioButton
        Me.Slot0ComboBox = New System.Windows.Forms.ComboBox
        Me.Slot1Panel = New System.Windows.Forms.Panel
        Me.Slot1Label = New System.Windows.Forms.Label
        Me.Slot1ZeroRadio = New System.Windows.Forms.RadioButton
        Me.Slot1OneRadio = New System.Windows.Forms.RadioButton
        Me.Slot1ComboBox = New System.Windows.Forms.ComboBox
        Me.Slot2Panel = New System.Windows.Forms.Panel
        Me.Slot2Label = New System.Windows.Forms.Label
        Me.Slot2ZeroRadio = New System.Windows.Forms.RadioButton
        Me.Slot2OneRadio = New System.Windows.Forms.RadioButton
        Me.Slot2ComboBox = New System.Windows.Forms.ComboBox
        Me.Slot3Panel = New System.Windows.Forms.Panel
        Me.Slot3Label = New System.Windows.Forms.Label
        Me.Slot3ZeroRadio = New System.Windows.Forms.RadioButton
        Me.Slot3OneRadio = New System.Windows.Forms.RadioButton
        Me.Slot3ComboBox = New System.Windows.Forms.ComboBox
        Me.Slot4Panel = New System.Windows.Forms.Panel
        Me.Slot4Label = New System.Windows.Forms.Label
        Me.Slot4ZeroRadio = New System.Windows.Forms.RadioButton
        Me.Slot4OneRadio = New System.Windows.Forms.RadioButton
        Me.Slot4ComboBox = New System.Windows.Forms.ComboBox
        Me.Slot5Panel = New System.Windows.Forms.Panel
        Me.Slot5Label = New System.Windows.Forms.Label
        Me.Slot5ZeroRadio = New System.Windows.Forms.RadioButton
        Me.Slot5OneRadio = New System.Windows.Forms.RadioButton
        Me.Slot5ComboBox = New System.Windows.Forms.ComboBox
        Me.Slot6Panel = New System.Windows.Forms.Panel
        Me.Slot6Label = New System.Windows.Forms.Label
        Me.Slot6ZeroRadio = New System.Windows.Forms.RadioButton
        Me.Slot6OneRadio = New System.Windows.Forms.RadioButton
        Me.Slot6ComboBox = New System.Windows.Forms.ComboBox
        Me.OptionsPanel = New System.Windows.Forms.Panel
        Me.HeaderLabel = New System.Windows.Forms.Label
        Me.Slot7ZeroRadio = New System.Windows.Forms.RadioButton
        Me.Slot7OneRadio = New System.Windows.Forms.RadioButton
        Me.Slot7ComboBox = New System.Windows.Forms.ComboBox
        Me.ButtonPanel = New System.Windows.Forms.Panel
        Me.ThemeLabel = New System.Windows.Forms.Label
        Me.Slot8ZeroRadio = New System.Windows.Forms.RadioButton
        Me.Slot8OneRadio = New System.Windows.Forms.RadioButton
        Me.Slot8ComboBox = New System.Windows.Forms.ComboBox
        Me.GroupBoxOne = New System.Windows.Forms.GroupBox
        Me.LabelOne = New System.Windows.Forms.Label
        Me.NumberInputOne = New System.Windows.Forms.NumericUpDown
        Me.OutputGroup = New System.Windows.Forms.GroupBox
        Me.RadioOne = New System.Windows.Forms.RadioButton
        Me.RadioTwo = New System.Windows.Forms.RadioButton
        Me.GroupBoxThree = New System.Windows.Forms.GroupBox
        Me.RadioFour = New System.Windows.Forms.RadioButton
        Me.RadioThree = New System.Windows.Forms.RadioButton
        Me.PictureOne = New System.Windows.Forms.PictureBox
        Me.ButtonOne = New System.Windows.Forms.Button
        Me.FilterGroup2 = New System.Windows.Forms.GroupBox
        Me.ThirteenthOptionRadio = New System.Windows.Forms.RadioButton
        Me.TwelfthOptionRadio = New System.Windows.Forms.RadioButton
        Me.EleventhOptionRadio = New System.Windows.Forms.RadioButton
        Me.TenthOptionRadio = New System.Windows.Forms.RadioButton
        Me.GroupBoxFour = New System.Windows.Forms.GroupBox
        Me.ShowHiddenCheckBox = New System.Windows.Forms.CheckBox
        Me.AutoSaveCheckBox = New System.Windows.Forms.CheckBox
        Me.LabelThree = New System.Windows.Forms.Label
        Me.NumberInputThree = New System.Windows.Forms.NumericUpDown
        Me.LabelFour = New System.Windows.Forms.Label
        Me.ThresholdUpDown = New System.Windows.Forms.NumericUpDown
        Me.LabelTwo = New System.Windows.Forms.Label
        Me.NumberInputTwo = New System.Windows.Forms.NumericUpDown
        Me.GroupBoxFive = New System.Windows.Forms.GroupBox
        Me.OffsetZeroRadio = New System.Windows.Forms.RadioButton
        Me.OffsetMinusRadio = New System.Windows.Forms.RadioButton
        Me.OffsetPlusRadio = New System.Windows.Forms.RadioButton
        Me.GroupBoxSix = New System.Windows.Forms.GroupBox
        Me.FlagOnRadio = New System.Windows.Forms.RadioButton
        Me.FlagOffRadio = New System.Windows.Forms.RadioButton
        Me.ChoiceGroup = New System.Windows.Forms.GroupBox
        Me.ThirdOptionRadio = New System.Windows.Forms.RadioButton
        Me.FourthOptionRadio = New System.Windows.Forms.RadioButton
        Me.ScopeGroup = New System.Windows.Forms.GroupBox
        Me.SeventhOptionRadio = New System.Windows.Forms.RadioButton
        Me.EighthOptionRadio = New System.Windows.Forms.RadioButton
        Me.CaptionLabel2 = New System.Windows.Forms.Label
        Me.LimitNumeric = New System.Windows.Forms.NumericUpDown
        Me.SixthOptionRadio = New System.Windows.Forms.RadioButton
        Me.OutputGroup2 = New System.Windows.Forms.GroupBox
        Me.FifthOptionRadio = New System.Windows.Forms.RadioButton
        Me.NinthOptionRadio = New System.Windows.Forms.RadioButton
        Me.ModeGroup = New System.Windows.Forms.GroupBox
        Me.FirstOptionRadio = New System.Windows.Forms.RadioButton
        Me.SecondOptionRadio = New System.Windows.Forms.RadioButton
        Me.OptionsGroup = New System.Windows.Forms.GroupBox
        Me.ScaleCheckBox = New System.Windows.Forms.CheckBox
        Me.FilterGroup = New System.Windows.Forms.GroupBox
        Me.NotesLabel = New System.Windows.Forms.Label
        Me.LanguageCombo = New System.Windows.Forms.ComboBox
        Me.FilterLabel = New System.Windows.Forms.Label
        Me.SearchBox = New System.Windows.Forms.TextBox
        Me.SortLabel = New System.Windows.Forms.Label
        Me.NotesBox = New System.Windows.Forms.RichTextBox
        Me.ColorGroup = New System.Windows.Forms.GroupBox
        Me.AlignGroup = New System.Windows.Forms.GroupBox
        Me.LargeRadio = New System.Windows.Forms.RadioButton
        Me.LeftRadio = New System.Windows.Forms.RadioButton
        Me.FontGroup2 = New System.Windows.Forms.GroupBox
        Me.MediumRadio = New System.Windows.Forms.RadioButton
        Me.SmallRadio = New System.Windows.Forms.RadioButton
        Me.RightRadio = New System.Windows.Forms.RadioButton
        Me.CompactCheck = New System.Windows.Forms.CheckBox
        Me.ExpandCheck = New System.Windows.Forms.CheckBox
        Me.CollapseCheck = New System.Windows.Forms.CheckBox
        Me.WrapCheck = New System.Windows.Forms.CheckBox
        Me.PaddingGroup = New System.Windows.Forms.GroupBox
        Me.CenterRadio = New System.Windows.Forms.RadioButton
        Me.BottomRadio = New System.Windows.Forms.RadioButton
        Me.MarginGroup = New System.Windows.Forms.GroupBox
        Me.TopRadio = New System.Windows.Forms.RadioButton
        Me.BlueRadio = New System.Windows.Forms.RadioButton
        Me.BorderGroup = New System.Windows.Forms.GroupBox
        Me.LightRadio = New System.Windows.Forms.RadioButton
        Me.DarkRadio = New System.Windows.Forms.RadioButton
        Me.HeightLabel = New System.Windows.Forms.Label
        Me.WidthLabel = New System.Windows.Forms.Label
        Me.FontGroup = New System.Windows.Forms.GroupBox
        Me.ColorLabel = New System.Windows.Forms.Label
        Me.TitleTextBox = New System.Windows.Forms.TextBox
        Me.ShortcutsGroup = New System.Windows.Forms.GroupBox
        Me.StatusLabel3 = New System.Windows.Forms.Label
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.InputTextBox = New System.Windows.Forms.TextBox
        Me.ApplyButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.ReadmeLabel = New System.Windows.Forms.Label
        Me.SubtitleLabel = New System.Windows.Forms.Label
        Me.ScreenshotBox = New System.Windows.Forms.PictureBox
        Me.TitleLabel2 = New System.Windows.Forms.Label
        Me.HeaderBox = New System.Windows.Forms.PictureBox
        Me.StatusLabel4 = New System.Windows.Forms.Label
        Me.FooterBox = New System.Windows.Forms.PictureBox
        Me.VersionLabel2 = New System.Windows.Forms.Label
        Me.BannerBox = New System.Windows.Forms.PictureBox
        Me.PathLabel3 = New System.Windows.Forms.Label
        Me.ThumbnailBox = New System.Windows.Forms.PictureBox
        Me.SizeLabel3 = New System.Windows.Forms.Label
        Me.PreviewBox = New System.Windows.Forms.PictureBox
        Me.NameLabel = New System.Windows.Forms.Label
        Me.IconBox = New System.Windows.Forms.PictureBox
        Me.OwnerLabel = New System.Windows.Forms.Label
        Me.LogoBox = New System.Windows.Forms.PictureBox
        Me.DateLabel = New System.Windows.Forms.Label
        Me.DescriptionLabel = New System.Windows.Forms.Label
        Me.ErrorLabel = New System.Windows.Forms.Label
        Me.CaptionLabel = New System.Windows.Forms.Label
        Me.HintLabel = New System.Windows.Forms.Label
        Me.NoteLabel = New System.Windows.Forms.Label
        Me.TotalLabel = New System.Windows.Forms.Label
        Me.ValueLabel = New System.Windows.Forms.Label
        Me.TimeLabel = New System.Windows.Forms.Label
        Me.LimitLabel = New System.Windows.Forms.Label
        Me.StateLabel = New System.Windows.Forms.Label
        Me.AboutLink = New System.Windows.Forms.LinkLabel
        Me.DetailLabel = New System.Windows.Forms.Label
        Me.ValueLabel2 = New System.Windows.Forms.Label
        Me.ErrorLabel2 = New System.Windows.Forms.Label
        Me.NameLabel3 = New System.Windows.Forms.Label
        Me.PathLabel2 = New System.Windows.Forms.Label
        Me.NoteLabel3 = New System.Windows.Forms.Label
        Me.SizeLabel2 = New System.Windows.Forms.Label
        Me.LimitLabel2 = New System.Windows.Forms.Label
        Me.UnitLabel = New System.Windows.Forms.Label
        Me.PrefixLabel = New System.Windows.Forms.Label
        Me.HelpLink = New System.Windows.Forms.LinkLabel
        Me.SettingsTabs.SuspendLayout()
        Me.ContentPanel2.SuspendLayout()
        Me.GeneralTab.SuspendLayout()
        Me.ShortcutsTab.SuspendLayout()
        Me.ExportTab.SuspendLayout()
        Me.GeneralTab2.SuspendLayout()
        Me.TabPageOne.SuspendLayout()
        Me.TabPageTwo.SuspendLayout()
        Me.GeneralTab3.SuspendLayout()
        Me.GeneralTab4.SuspendLayout()
        Me.AdvancedTab2.SuspendLayout()
        Me.ThemeTab.SuspendLayout()
        Me.ViewGroup.SuspendLayout()
        Me.SourceGroup.SuspendLayout()
        Me.ScaleGroup.SuspendLayout()
        Me.ExtraGroup.SuspendLayout()
        Me.LayoutGroup.SuspendLayout()
        Me.LockOptionsGroup.SuspendLayout()
        Me.Slot0Panel.SuspendLayout()
        Me.Slot1Panel.SuspendLayout()
        Me.Slot2Panel.SuspendLayout()
        Me.Slot3Panel.SuspendLayout()
        Me.Slot4Panel.SuspendLayout()
        Me.Slot5Panel.SuspendLayout()
        Me.Slot6Panel.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        Me.GroupBoxOne.SuspendLayout()
        Me.OutputGroup.SuspendLayout()
        Me.GroupBoxThree.SuspendLayout()
        Me.FilterGroup2.SuspendLayout()
        Me.GroupBoxFour.SuspendLayout()
        Me.GroupBoxFive.SuspendLayout()
        Me.GroupBoxSix.SuspendLayout()
        Me.ChoiceGroup.SuspendLayout()
        Me.ScopeGroup.SuspendLayout()
        Me.OutputGroup2.SuspendLayout()
        Me.ModeGroup.SuspendLayout()
        Me.OptionsGroup.SuspendLayout()
        Me.FilterGroup.SuspendLayout()
        Me.ColorGroup.SuspendLayout()
        Me.AlignGroup.SuspendLayout()
        Me.FontGroup2.SuspendLayout()
        Me.PaddingGroup.SuspendLayout()
        Me.MarginGroup.SuspendLayout()
        Me.BorderGroup.SuspendLayout()
        Me.FontGroup.SuspendLayout()
        Me.ShortcutsGroup.SuspendLayout()
        CType(Me.IntervalNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberInputOne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureOne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberInputThree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThresholdUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberInputTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LimitNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScreenshotBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FooterBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BannerBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThumbnailBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PreviewBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IconBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SettingsTabs
        '
        Me.SettingsTabs.Controls.Add(Me.GeneralTab)
        Me.SettingsTabs.Controls.Add(Me.ShortcutsTab)
        Me.SettingsTabs.Controls.Add(Me.ExportTab)
        Me.SettingsTabs.Controls.Add(Me.GeneralTab2)
        Me.SettingsTabs.Controls.Add(Me.TabPageOne)
        Me.SettingsTabs.Controls.Add(Me.TabPageTwo)
        Me.SettingsTabs.Controls.Add(Me.GeneralTab3)
        Me.SettingsTabs.Controls.Add(Me.GeneralTab4)
        Me.SettingsTabs.Controls.Add(Me.AdvancedTab2)
        Me.SettingsTabs.Controls.Add(Me.ThemeTab)
        Me.SettingsTabs.Location = New System.Drawing.Point(12, 12)
        Me.SettingsTabs.Size = New System.Drawing.Size(560, 404)
        Me.SettingsTabs.Name = "SettingsTabs"
        Me.SettingsTabs.TabIndex = 0
        '
        'ContentPanel2
        '
        Me.ContentPanel2.Controls.Add(Me.DetailLabel)
        Me.ContentPanel2.Controls.Add(Me.ValueLabel2)
        Me.ContentPanel2.Controls.Add(Me.ErrorLabel2)
        Me.ContentPanel2.Controls.Add(Me.NameLabel3)
        Me.ContentPanel2.Controls.Add(Me.PathLabel2)
        Me.ContentPanel2.Controls.Add(Me.NoteLabel3)
        Me.ContentPanel2.Controls.Add(Me.SizeLabel2)
        Me.ContentPanel2.Controls.Add(Me.LimitLabel2)
        Me.ContentPanel2.Controls.Add(Me.UnitLabel)
        Me.ContentPanel2.Controls.Add(Me.PrefixLabel)
        Me.ContentPanel2.Controls.Add(Me.HelpLink)
        Me.ContentPanel2.Location = New System.Drawing.Point(12, 12)
        Me.ContentPanel2.Size = New System.Drawing.Size(560, 404)
        Me.ContentPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ContentPanel2.Visible = False
        Me.ContentPanel2.Name = "ContentPanel2"
        Me.ContentPanel2.TabIndex = 1
        '
        'ConfirmButton
        '
        Me.ConfirmButton.Location = New System.Drawing.Point(497, 425)
        Me.ConfirmButton.Size = New System.Drawing.Size(75, 25)
        Me.ConfirmButton.Text = "閉じる"
        Me.ConfirmButton.Name = "ConfirmButton"
        Me.ConfirmButton.TabIndex = 2
        '
        'GeneralTab
        '
        Me.GeneralTab.Controls.Add(Me.ViewGroup)
        Me.GeneralTab.Controls.Add(Me.SourceGroup)
        Me.GeneralTab.Controls.Add(Me.ScaleGroup)
        Me.GeneralTab.Controls.Add(Me.ExtraGroup)
        Me.GeneralTab.Padding = New System.Windows.Forms.Padding(3)
        Me.GeneralTab.Text = "メモ画面"
        Me.GeneralTab.UseVisualStyleBackColor = True
        Me.GeneralTab.Name = "GeneralTab"
        Me.GeneralTab.TabIndex = 0
        '
        'ShortcutsTab
        '
        Me.ShortcutsTab.Controls.Add(Me.LayoutGroup)
        Me.ShortcutsTab.Controls.Add(Me.LockOptionsGroup)
        Me.ShortcutsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ShortcutsTab.Text = "常駐"
        Me.ShortcutsTab.UseVisualStyleBackColor = True
        Me.ShortcutsTab.Name = "ShortcutsTab"
        Me.ShortcutsTab.TabIndex = 1
        '
        'ExportTab
        '
        Me.ExportTab.Controls.Add(Me.GroupBoxOne)
        Me.ExportTab.Controls.Add(Me.OutputGroup)
        Me.ExportTab.Controls.Add(Me.GroupBoxThree)
        Me.ExportTab.Controls.Add(Me.FilterGroup2)
        Me.ExportTab.Controls.Add(Me.GroupBoxFour)
        Me.ExportTab.Controls.Add(Me.GroupBoxFive)
        Me.ExportTab.Controls.Add(Me.GroupBoxSix)
        Me.ExportTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ExportTab.Text = "付箋"
        Me.ExportTab.UseVisualStyleBackColor = True
        Me.ExportTab.Name = "ExportTab"
        Me.ExportTab.TabIndex = 2
        '
        'GeneralTab2
        '
        Me.GeneralTab2.Controls.Add(Me.ChoiceGroup)
        Me.GeneralTab2.Controls.Add(Me.ModeGroup)
        Me.GeneralTab2.Controls.Add(Me.OptionsGroup)
        Me.GeneralTab2.Padding = New System.Windows.Forms.Padding(3)
        Me.GeneralTab2.Text = "目次・検索"
        Me.GeneralTab2.UseVisualStyleBackColor = True
        Me.GeneralTab2.Name = "GeneralTab2"
        Me.GeneralTab2.TabIndex = 3
        '
        'TabPageOne
        '
        Me.TabPageOne.Controls.Add(Me.FilterGroup)
        Me.TabPageOne.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOne.Text = "定型文"
        Me.TabPageOne.UseVisualStyleBackColor = True
        Me.TabPageOne.Name = "TabPageOne"
        Me.TabPageOne.TabIndex = 4
        '
        'TabPageTwo
        '
        Me.TabPageTwo.Controls.Add(Me.ColorGroup)
        Me.TabPageTwo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTwo.Text = "日付書式"
        Me.TabPageTwo.UseVisualStyleBackColor = True
        Me.TabPageTwo.Name = "TabPageTwo"
        Me.TabPageTwo.TabIndex = 5
        '
        'GeneralTab3
        '
        Me.GeneralTab3.Controls.Add(Me.FontGroup)
        Me.GeneralTab3.Padding = New System.Windows.Forms.Padding(3)
        Me.GeneralTab3.Text = "分類"
        Me.GeneralTab3.UseVisualStyleBackColor = True
        Me.GeneralTab3.Name = "GeneralTab3"
        Me.GeneralTab3.TabIndex = 6
        '
        'GeneralTab4
        '
        Me.GeneralTab4.Controls.Add(Me.ShortcutsGroup)
        Me.GeneralTab4.Padding = New System.Windows.Forms.Padding(3)
        Me.GeneralTab4.Text = "バックアップ"
        Me.GeneralTab4.UseVisualStyleBackColor = True
        Me.GeneralTab4.Name = "GeneralTab4"
        Me.GeneralTab4.TabIndex = 7
        '
        'AdvancedTab2
        '
        Me.AdvancedTab2.Controls.Add(Me.SubtitleLabel)
        Me.AdvancedTab2.Controls.Add(Me.ScreenshotBox)
        Me.AdvancedTab2.Controls.Add(Me.TitleLabel2)
        Me.AdvancedTab2.Controls.Add(Me.HeaderBox)
        Me.AdvancedTab2.Controls.Add(Me.StatusLabel4)
        Me.AdvancedTab2.Controls.Add(Me.FooterBox)
        Me.AdvancedTab2.Controls.Add(Me.VersionLabel2)
        Me.AdvancedTab2.Controls.Add(Me.BannerBox)
        Me.AdvancedTab2.Controls.Add(Me.PathLabel3)
        Me.AdvancedTab2.Controls.Add(Me.ThumbnailBox)
        Me.AdvancedTab2.Controls.Add(Me.SizeLabel3)
        Me.AdvancedTab2.Controls.Add(Me.PreviewBox)
        Me.AdvancedTab2.Controls.Add(Me.NameLabel)
        Me.AdvancedTab2.Controls.Add(Me.IconBox)
        Me.AdvancedTab2.Controls.Add(Me.OwnerLabel)
        Me.AdvancedTab2.Controls.Add(Me.LogoBox)
        Me.AdvancedTab2.Controls.Add(Me.DateLabel)
        Me.AdvancedTab2.Padding = New System.Windows.Forms.Padding(3)
        Me.AdvancedTab2.Text = "デザイン"
        Me.AdvancedTab2.UseVisualStyleBackColor = True
        Me.AdvancedTab2.Name = "AdvancedTab2"
        Me.AdvancedTab2.TabIndex = 8
        '
        'ThemeTab
        '
        Me.ThemeTab.Controls.Add(Me.DescriptionLabel)
        Me.ThemeTab.Controls.Add(Me.ErrorLabel)
        Me.ThemeTab.Controls.Add(Me.CaptionLabel)
        Me.ThemeTab.Controls.Add(Me.HintLabel)
        Me.ThemeTab.Controls.Add(Me.NoteLabel)
        Me.ThemeTab.Controls.Add(Me.TotalLabel)
        Me.ThemeTab.Controls.Add(Me.ValueLabel)
        Me.ThemeTab.Controls.Add(Me.TimeLabel)
        Me.ThemeTab.Controls.Add(Me.LimitLabel)
        Me.ThemeTab.Controls.Add(Me.StateLabel)
        Me.ThemeTab.Controls.Add(Me.AboutLink)
        Me.ThemeTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ThemeTab.Text = "情報"
        Me.ThemeTab.UseVisualStyleBackColor = True
        Me.ThemeTab.Name = "ThemeTab"
        Me.ThemeTab.TabIndex = 9
        '
        'ViewGroup
        '
        Me.ViewGroup.Controls.Add(Me.AutoSaveCheck)
        Me.ViewGroup.Controls.Add(Me.EnableCheckBox)
        Me.ViewGroup.Controls.Add(Me.ShowCheckBox)
        Me.ViewGroup.Controls.Add(Me.AutoStartCheck)
        Me.ViewGroup.Location = New System.Drawing.Point(6, 6)
        Me.ViewGroup.Size = New System.Drawing.Size(540, 124)
        Me.ViewGroup.Text = "メモ画面"
        Me.ViewGroup.Name = "ViewGroup"
        Me.ViewGroup.TabIndex = 0
        '
        'AutoSaveCheck
        '
        Me.AutoSaveCheck.Location = New System.Drawing.Point(12, 20)
        Me.AutoSaveCheck.Text = "常に手前に表示する"
        Me.AutoSaveCheck.AutoSize = True
        Me.AutoSaveCheck.Name = "AutoSaveCheck"
        Me.AutoSaveCheck.TabIndex = 0
        '
        'EnableCheckBox
        '
        Me.EnableCheckBox.Location = New System.Drawing.Point(12, 44)
        Me.EnableCheckBox.Text = "画面の移動・サイズ変更をしない"
        Me.EnableCheckBox.AutoSize = True
        Me.EnableCheckBox.Name = "EnableCheckBox"
        Me.EnableCheckBox.TabIndex = 1
        '
        'ShowCheckBox
        '
        Me.ShowCheckBox.Location = New System.Drawing.Point(12, 68)
        Me.ShowCheckBox.Text = "入力するたびにメモを保存する"
        Me.ShowCheckBox.AutoSize = True
        Me.ShowCheckBox.Name = "ShowCheckBox"
        Me.ShowCheckBox.TabIndex = 2
        '
        'AutoStartCheck
        '
        Me.AutoStartCheck.Location = New System.Drawing.Point(12, 92)
        Me.AutoStartCheck.Text = "日本語入力でフォントを自動で切り替えない（次回の起動から）"
        Me.AutoStartCheck.AutoSize = True
        Me.AutoStartCheck.Name = "AutoStartCheck"
        Me.AutoStartCheck.TabIndex = 3
        '
        'SourceGroup
        '
        Me.SourceGroup.Controls.Add(Me.SourceLabel)
        Me.SourceGroup.Controls.Add(Me.IntervalNumeric)
        Me.SourceGroup.Location = New System.Drawing.Point(6, 134)
        Me.SourceGroup.Size = New System.Drawing.Size(268, 52)
        Me.SourceGroup.Text = "メモ画面の透明度"
        Me.SourceGroup.Name = "SourceGroup"
        Me.SourceGroup.TabIndex = 1
        '
        'SourceLabel
        '
        Me.SourceLabel.Location = New System.Drawing.Point(12, 24)
        Me.SourceLabel.Text = "不透明度（％）"
        Me.SourceLabel.AutoSize = True
        Me.SourceLabel.Name = "SourceLabel"
        Me.SourceLabel.TabIndex = 0
        '
        'IntervalNumeric
        '
        Me.IntervalNumeric.Location = New System.Drawing.Point(150, 20)
        Me.IntervalNumeric.Size = New System.Drawing.Size(70, 19)
        Me.IntervalNumeric.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.IntervalNumeric.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.IntervalNumeric.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.IntervalNumeric.Name = "IntervalNumeric"
        Me.IntervalNumeric.TabIndex = 1
        '
        'ScaleGroup
        '
        Me.ScaleGroup.Controls.Add(Me.ScaleLabel2)
        Me.ScaleGroup.Controls.Add(Me.ScaleInput)
        Me.ScaleGroup.Location = New System.Drawing.Point(280, 134)
        Me.ScaleGroup.Size = New System.Drawing.Size(266, 52)
        Me.ScaleGroup.Text = "インデックス"
        Me.ScaleGroup.Name = "ScaleGroup"
        Me.ScaleGroup.TabIndex = 2
        '
        'ScaleLabel2
        '
        Me.ScaleLabel2.Location = New System.Drawing.Point(12, 24)
        Me.ScaleLabel2.Text = "インデックスの高さ"
        Me.ScaleLabel2.AutoSize = True
        Me.ScaleLabel2.Name = "ScaleLabel2"
        Me.ScaleLabel2.TabIndex = 0
        '
        'ScaleInput
        '
        Me.ScaleInput.Location = New System.Drawing.Point(150, 20)
        Me.ScaleInput.Size = New System.Drawing.Size(70, 19)
        Me.ScaleInput.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.ScaleInput.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.ScaleInput.Value = New Decimal(New Integer() {50, 0, 0, 0})
        Me.ScaleInput.Name = "ScaleInput"
        Me.ScaleInput.TabIndex = 1
        '
        'ExtraGroup
        '
        Me.ExtraGroup.Controls.Add(Me.CloseButton)
        Me.ExtraGroup.Controls.Add(Me.WarningLabel)
        Me.ExtraGroup.Controls.Add(Me.EmptyStateLabel)
        Me.ExtraGroup.Location = New System.Drawing.Point(6, 190)
        Me.ExtraGroup.Size = New System.Drawing.Size(540, 110)
        Me.ExtraGroup.Text = "メモのフォント"
        Me.ExtraGroup.Name = "ExtraGroup"
        Me.ExtraGroup.TabIndex = 3
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(12, 20)
        Me.CloseButton.Size = New System.Drawing.Size(120, 25)
        Me.CloseButton.Text = "フォントの選択..."
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.TabIndex = 0
        '
        'WarningLabel
        '
        Me.WarningLabel.Location = New System.Drawing.Point(140, 26)
        Me.WarningLabel.Size = New System.Drawing.Size(388, 18)
        Me.WarningLabel.Name = "WarningLabel"
        Me.WarningLabel.TabIndex = 1
        '
        'EmptyStateLabel
        '
        Me.EmptyStateLabel.Location = New System.Drawing.Point(12, 54)
        Me.EmptyStateLabel.Size = New System.Drawing.Size(516, 46)
        Me.EmptyStateLabel.BackColor = System.Drawing.Color.White
        Me.EmptyStateLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EmptyStateLabel.Text = "あいうえお　アイウエオ　漢字　ABCabc123"
        Me.EmptyStateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EmptyStateLabel.Name = "EmptyStateLabel"
        Me.EmptyStateLabel.TabIndex = 2
        '
        'LayoutGroup
        '
        Me.LayoutGroup.Controls.Add(Me.ShowHiddenCheck)
        Me.LayoutGroup.Controls.Add(Me.AutoCheckBox)
        Me.LayoutGroup.Location = New System.Drawing.Point(6, 6)
        Me.LayoutGroup.Size = New System.Drawing.Size(540, 70)
        Me.LayoutGroup.Text = "常駐"
        Me.LayoutGroup.Name = "LayoutGroup"
        Me.LayoutGroup.TabIndex = 0
        '
        'ShowHiddenCheck
        '
        Me.ShowHiddenCheck.Location = New System.Drawing.Point(12, 20)
        Me.ShowHiddenCheck.Text = "タスクトレイに常駐する"
        Me.ShowHiddenCheck.AutoSize = True
        Me.ShowHiddenCheck.Name = "ShowHiddenCheck"
        Me.ShowHiddenCheck.TabIndex = 0
        '
        'AutoCheckBox
        '
        Me.AutoCheckBox.Location = New System.Drawing.Point(28, 44)
        Me.AutoCheckBox.Text = "起動時にメモ画面を開く"
        Me.AutoCheckBox.AutoSize = True
        Me.AutoCheckBox.Name = "AutoCheckBox"
        Me.AutoCheckBox.TabIndex = 1
        '
        'LockOptionsGroup
        '
        Me.LockOptionsGroup.Controls.Add(Me.Slot0Panel)
        Me.LockOptionsGroup.Controls.Add(Me.Slot1Panel)
        Me.LockOptionsGroup.Controls.Add(Me.Slot2Panel)
        Me.LockOptionsGroup.Controls.Add(Me.Slot3Panel)
        Me.LockOptionsGroup.Controls.Add(Me.Slot4Panel)
        Me.LockOptionsGroup.Controls.Add(Me.Slot5Panel)
        Me.LockOptionsGroup.Controls.Add(Me.Slot6Panel)
        Me.LockOptionsGroup.Controls.Add(Me.OptionsPanel)
        Me.LockOptionsGroup.Controls.Add(Me.ButtonPanel)
        Me.LockOptionsGroup.Location = New System.Drawing.Point(6, 80)
        Me.LockOptionsGroup.Size = New System.Drawing.Size(540, 260)
        Me.LockOptionsGroup.Text = "ホットキー（常駐中に使えます）"
        Me.LockOptionsGroup.Name = "LockOptionsGroup"
        Me.LockOptionsGroup.TabIndex = 1
        '
        'Slot0Panel
        '
        Me.Slot0Panel.Controls.Add(Me.Slot0Label)
        Me.Slot0Panel.Controls.Add(Me.Slot0ZeroRadio)
        Me.Slot0Panel.Controls.Add(Me.Slot0OneRadio)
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
        'Slot0ZeroRadio
        '
        Me.Slot0ZeroRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot0ZeroRadio.Text = "Ctrl+Shift+"
        Me.Slot0ZeroRadio.AutoSize = True
        Me.Slot0ZeroRadio.Name = "Slot0ZeroRadio"
        Me.Slot0ZeroRadio.TabIndex = 1
        '
        'Slot0OneRadio
        '
        Me.Slot0OneRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot0OneRadio.Text = "Ctrl+Alt+"
        Me.Slot0OneRadio.AutoSize = True
        Me.Slot0OneRadio.Name = "Slot0OneRadio"
        Me.Slot0OneRadio.TabIndex = 2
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
        Me.Slot1Panel.Controls.Add(Me.Slot1ZeroRadio)
        Me.Slot1Panel.Controls.Add(Me.Slot1OneRadio)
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
        'Slot1ZeroRadio
        '
        Me.Slot1ZeroRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot1ZeroRadio.Text = "Ctrl+Shift+"
        Me.Slot1ZeroRadio.AutoSize = True
        Me.Slot1ZeroRadio.Name = "Slot1ZeroRadio"
        Me.Slot1ZeroRadio.TabIndex = 1
        '
        'Slot1OneRadio
        '
        Me.Slot1OneRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot1OneRadio.Text = "Ctrl+Alt+"
        Me.Slot1OneRadio.AutoSize = True
        Me.Slot1OneRadio.Name = "Slot1OneRadio"
        Me.Slot1OneRadio.TabIndex = 2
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
        Me.Slot2Panel.Controls.Add(Me.Slot2ZeroRadio)
        Me.Slot2Panel.Controls.Add(Me.Slot2OneRadio)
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
        'Slot2ZeroRadio
        '
        Me.Slot2ZeroRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot2ZeroRadio.Text = "Ctrl+Shift+"
        Me.Slot2ZeroRadio.AutoSize = True
        Me.Slot2ZeroRadio.Name = "Slot2ZeroRadio"
        Me.Slot2ZeroRadio.TabIndex = 1
        '
        'Slot2OneRadio
        '
        Me.Slot2OneRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot2OneRadio.Text = "Ctrl+Alt+"
        Me.Slot2OneRadio.AutoSize = True
        Me.Slot2OneRadio.Name = "Slot2OneRadio"
        Me.Slot2OneRadio.TabIndex = 2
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
        Me.Slot3Panel.Controls.Add(Me.Slot3ZeroRadio)
        Me.Slot3Panel.Controls.Add(Me.Slot3OneRadio)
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
        'Slot3ZeroRadio
        '
        Me.Slot3ZeroRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot3ZeroRadio.Text = "Ctrl+Shift+"
        Me.Slot3ZeroRadio.AutoSize = True
        Me.Slot3ZeroRadio.Name = "Slot3ZeroRadio"
        Me.Slot3ZeroRadio.TabIndex = 1
        '
        'Slot3OneRadio
        '
        Me.Slot3OneRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot3OneRadio.Text = "Ctrl+Alt+"
        Me.Slot3OneRadio.AutoSize = True
        Me.Slot3OneRadio.Name = "Slot3OneRadio"
        Me.Slot3OneRadio.TabIndex = 2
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
        Me.Slot4Panel.Controls.Add(Me.Slot4ZeroRadio)
        Me.Slot4Panel.Controls.Add(Me.Slot4OneRadio)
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
        'Slot4ZeroRadio
        '
        Me.Slot4ZeroRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot4ZeroRadio.Text = "Ctrl+Shift+"
        Me.Slot4ZeroRadio.AutoSize = True
        Me.Slot4ZeroRadio.Name = "Slot4ZeroRadio"
        Me.Slot4ZeroRadio.TabIndex = 1
        '
        'Slot4OneRadio
        '
        Me.Slot4OneRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot4OneRadio.Text = "Ctrl+Alt+"
        Me.Slot4OneRadio.AutoSize = True
        Me.Slot4OneRadio.Name = "Slot4OneRadio"
        Me.Slot4OneRadio.TabIndex = 2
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
        Me.Slot5Panel.Controls.Add(Me.Slot5ZeroRadio)
        Me.Slot5Panel.Controls.Add(Me.Slot5OneRadio)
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
        'Slot5ZeroRadio
        '
        Me.Slot5ZeroRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot5ZeroRadio.Text = "Ctrl+Shift+"
        Me.Slot5ZeroRadio.AutoSize = True
        Me.Slot5ZeroRadio.Name = "Slot5ZeroRadio"
        Me.Slot5ZeroRadio.TabIndex = 1
        '
        'Slot5OneRadio
        '
        Me.Slot5OneRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot5OneRadio.Text = "Ctrl+Alt+"
        Me.Slot5OneRadio.AutoSize = True
        Me.Slot5OneRadio.Name = "Slot5OneRadio"
        Me.Slot5OneRadio.TabIndex = 2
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
        Me.Slot6Panel.Controls.Add(Me.Slot6ZeroRadio)
        Me.Slot6Panel.Controls.Add(Me.Slot6OneRadio)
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
        'Slot6ZeroRadio
        '
        Me.Slot6ZeroRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot6ZeroRadio.Text = "Ctrl+Shift+"
        Me.Slot6ZeroRadio.AutoSize = True
        Me.Slot6ZeroRadio.Name = "Slot6ZeroRadio"
        Me.Slot6ZeroRadio.TabIndex = 1
        '
        'Slot6OneRadio
        '
        Me.Slot6OneRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot6OneRadio.Text = "Ctrl+Alt+"
        Me.Slot6OneRadio.AutoSize = True
        Me.Slot6OneRadio.Name = "Slot6OneRadio"
        Me.Slot6OneRadio.TabIndex = 2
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
        'OptionsPanel
        '
        Me.OptionsPanel.Controls.Add(Me.HeaderLabel)
        Me.OptionsPanel.Controls.Add(Me.Slot7ZeroRadio)
        Me.OptionsPanel.Controls.Add(Me.Slot7OneRadio)
        Me.OptionsPanel.Controls.Add(Me.Slot7ComboBox)
        Me.OptionsPanel.Location = New System.Drawing.Point(8, 200)
        Me.OptionsPanel.Size = New System.Drawing.Size(524, 26)
        Me.OptionsPanel.Name = "OptionsPanel"
        Me.OptionsPanel.TabIndex = 7
        '
        'HeaderLabel
        '
        Me.HeaderLabel.Location = New System.Drawing.Point(4, 6)
        Me.HeaderLabel.Size = New System.Drawing.Size(200, 14)
        Me.HeaderLabel.Text = "付箋の表示/非表示"
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.TabIndex = 0
        '
        'Slot7ZeroRadio
        '
        Me.Slot7ZeroRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot7ZeroRadio.Text = "Ctrl+Shift+"
        Me.Slot7ZeroRadio.AutoSize = True
        Me.Slot7ZeroRadio.Name = "Slot7ZeroRadio"
        Me.Slot7ZeroRadio.TabIndex = 1
        '
        'Slot7OneRadio
        '
        Me.Slot7OneRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot7OneRadio.Text = "Ctrl+Alt+"
        Me.Slot7OneRadio.AutoSize = True
        Me.Slot7OneRadio.Name = "Slot7OneRadio"
        Me.Slot7OneRadio.TabIndex = 2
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
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.ThemeLabel)
        Me.ButtonPanel.Controls.Add(Me.Slot8ZeroRadio)
        Me.ButtonPanel.Controls.Add(Me.Slot8OneRadio)
        Me.ButtonPanel.Controls.Add(Me.Slot8ComboBox)
        Me.ButtonPanel.Location = New System.Drawing.Point(8, 226)
        Me.ButtonPanel.Size = New System.Drawing.Size(524, 26)
        Me.ButtonPanel.Name = "ButtonPanel"
        Me.ButtonPanel.TabIndex = 8
        '
        'ThemeLabel
        '
        Me.ThemeLabel.Location = New System.Drawing.Point(4, 6)
        Me.ThemeLabel.Size = New System.Drawing.Size(200, 14)
        Me.ThemeLabel.Text = "付箋の最前面表示の切替"
        Me.ThemeLabel.Name = "ThemeLabel"
        Me.ThemeLabel.TabIndex = 0
        '
        'Slot8ZeroRadio
        '
        Me.Slot8ZeroRadio.Location = New System.Drawing.Point(208, 4)
        Me.Slot8ZeroRadio.Text = "Ctrl+Shift+"
        Me.Slot8ZeroRadio.AutoSize = True
        Me.Slot8ZeroRadio.Name = "Slot8ZeroRadio"
        Me.Slot8ZeroRadio.TabIndex = 1
        '
        'Slot8OneRadio
        '
        Me.Slot8OneRadio.Location = New System.Drawing.Point(314, 4)
        Me.Slot8OneRadio.Text = "Ctrl+Alt+"
        Me.Slot8OneRadio.AutoSize = True
        Me.Slot8OneRadio.Name = "Slot8OneRadio"
        Me.Slot8OneRadio.TabIndex = 2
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
        'GroupBoxOne
        '
        Me.GroupBoxOne.Controls.Add(Me.LabelOne)
        Me.GroupBoxOne.Controls.Add(Me.NumberInputOne)
        Me.GroupBoxOne.Location = New System.Drawing.Point(6, 6)
        Me.GroupBoxOne.Size = New System.Drawing.Size(268, 50)
        Me.GroupBoxOne.Text = "付箋の透明度"
        Me.GroupBoxOne.Name = "GroupBoxOne"
        Me.GroupBoxOne.TabIndex = 0
        '
        'LabelOne
        '
        Me.LabelOne.Location = New System.Drawing.Point(12, 22)
        Me.LabelOne.Text = "不透明度（％）"
        Me.LabelOne.AutoSize = True
        Me.LabelOne.Name = "LabelOne"
        Me.LabelOne.TabIndex = 0
        '
        'NumberInputOne
        '
        Me.NumberInputOne.Location = New System.Drawing.Point(150, 18)
        Me.NumberInputOne.Size = New System.Drawing.Size(70, 19)
        Me.NumberInputOne.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumberInputOne.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumberInputOne.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumberInputOne.Name = "NumberInputOne"
        Me.NumberInputOne.TabIndex = 1
        '
        'OutputGroup
        '
        Me.OutputGroup.Controls.Add(Me.RadioOne)
        Me.OutputGroup.Controls.Add(Me.RadioTwo)
        Me.OutputGroup.Location = New System.Drawing.Point(6, 60)
        Me.OutputGroup.Size = New System.Drawing.Size(268, 50)
        Me.OutputGroup.Text = "タイトルの下の線"
        Me.OutputGroup.Name = "OutputGroup"
        Me.OutputGroup.TabIndex = 1
        '
        'RadioOne
        '
        Me.RadioOne.Location = New System.Drawing.Point(12, 20)
        Me.RadioOne.Text = "表示する"
        Me.RadioOne.AutoSize = True
        Me.RadioOne.Name = "RadioOne"
        Me.RadioOne.TabIndex = 0
        '
        'RadioTwo
        '
        Me.RadioTwo.Location = New System.Drawing.Point(120, 20)
        Me.RadioTwo.Text = "表示しない"
        Me.RadioTwo.AutoSize = True
        Me.RadioTwo.Name = "RadioTwo"
        Me.RadioTwo.TabIndex = 1
        '
        'GroupBoxThree
        '
        Me.GroupBoxThree.Controls.Add(Me.RadioFour)
        Me.GroupBoxThree.Controls.Add(Me.RadioThree)
        Me.GroupBoxThree.Controls.Add(Me.PictureOne)
        Me.GroupBoxThree.Controls.Add(Me.ButtonOne)
        Me.GroupBoxThree.Location = New System.Drawing.Point(6, 114)
        Me.GroupBoxThree.Size = New System.Drawing.Size(268, 78)
        Me.GroupBoxThree.Text = "新しい付箋の色"
        Me.GroupBoxThree.Name = "GroupBoxThree"
        Me.GroupBoxThree.TabIndex = 2
        '
        'RadioFour
        '
        Me.RadioFour.Location = New System.Drawing.Point(12, 20)
        Me.RadioFour.Text = "ランダム"
        Me.RadioFour.AutoSize = True
        Me.RadioFour.Name = "RadioFour"
        Me.RadioFour.TabIndex = 0
        '
        'RadioThree
        '
        Me.RadioThree.Location = New System.Drawing.Point(12, 46)
        Me.RadioThree.Text = "指定した色"
        Me.RadioThree.AutoSize = True
        Me.RadioThree.Name = "RadioThree"
        Me.RadioThree.TabIndex = 1
        '
        'PictureOne
        '
        Me.PictureOne.Location = New System.Drawing.Point(110, 44)
        Me.PictureOne.Size = New System.Drawing.Size(40, 20)
        Me.PictureOne.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureOne.TabStop = False
        Me.PictureOne.Name = "PictureOne"
        Me.PictureOne.TabIndex = 2
        '
        'ButtonOne
        '
        Me.ButtonOne.Location = New System.Drawing.Point(156, 42)
        Me.ButtonOne.Size = New System.Drawing.Size(70, 24)
        Me.ButtonOne.Text = "色..."
        Me.ButtonOne.Name = "ButtonOne"
        Me.ButtonOne.TabIndex = 3
        '
        'FilterGroup2
        '
        Me.FilterGroup2.Controls.Add(Me.ThirteenthOptionRadio)
        Me.FilterGroup2.Controls.Add(Me.TwelfthOptionRadio)
        Me.FilterGroup2.Controls.Add(Me.EleventhOptionRadio)
        Me.FilterGroup2.Controls.Add(Me.TenthOptionRadio)
        Me.FilterGroup2.Location = New System.Drawing.Point(6, 196)
        Me.FilterGroup2.Size = New System.Drawing.Size(268, 74)
        Me.FilterGroup2.Text = "付箋の角"
        Me.FilterGroup2.Name = "FilterGroup2"
        Me.FilterGroup2.TabIndex = 3
        '
        'ThirteenthOptionRadio
        '
        Me.ThirteenthOptionRadio.Location = New System.Drawing.Point(12, 20)
        Me.ThirteenthOptionRadio.Text = "標準"
        Me.ThirteenthOptionRadio.AutoSize = True
        Me.ThirteenthOptionRadio.Name = "ThirteenthOptionRadio"
        Me.ThirteenthOptionRadio.TabIndex = 0
        '
        'TwelfthOptionRadio
        '
        Me.TwelfthOptionRadio.Location = New System.Drawing.Point(120, 20)
        Me.TwelfthOptionRadio.Text = "四角"
        Me.TwelfthOptionRadio.AutoSize = True
        Me.TwelfthOptionRadio.Name = "TwelfthOptionRadio"
        Me.TwelfthOptionRadio.TabIndex = 1
        '
        'EleventhOptionRadio
        '
        Me.EleventhOptionRadio.Location = New System.Drawing.Point(12, 46)
        Me.EleventhOptionRadio.Text = "丸（小）"
        Me.EleventhOptionRadio.AutoSize = True
        Me.EleventhOptionRadio.Name = "EleventhOptionRadio"
        Me.EleventhOptionRadio.TabIndex = 2
        '
        'TenthOptionRadio
        '
        Me.TenthOptionRadio.Location = New System.Drawing.Point(120, 46)
        Me.TenthOptionRadio.Text = "丸（大）"
        Me.TenthOptionRadio.AutoSize = True
        Me.TenthOptionRadio.Name = "TenthOptionRadio"
        Me.TenthOptionRadio.TabIndex = 3
        '
        'GroupBoxFour
        '
        Me.GroupBoxFour.Controls.Add(Me.ShowHiddenCheckBox)
        Me.GroupBoxFour.Controls.Add(Me.AutoSaveCheckBox)
        Me.GroupBoxFour.Controls.Add(Me.LabelThree)
        Me.GroupBoxFour.Controls.Add(Me.NumberInputThree)
        Me.GroupBoxFour.Controls.Add(Me.LabelFour)
        Me.GroupBoxFour.Controls.Add(Me.ThresholdUpDown)
        Me.GroupBoxFour.Controls.Add(Me.LabelTwo)
        Me.GroupBoxFour.Controls.Add(Me.NumberInputTwo)
        Me.GroupBoxFour.Location = New System.Drawing.Point(280, 6)
        Me.GroupBoxFour.Size = New System.Drawing.Size(266, 150)
        Me.GroupBoxFour.Text = "付箋の整列"
        Me.GroupBoxFour.Name = "GroupBoxFour"
        Me.GroupBoxFour.TabIndex = 4
        '
        'ShowHiddenCheckBox
        '
        Me.ShowHiddenCheckBox.Location = New System.Drawing.Point(12, 20)
        Me.ShowHiddenCheckBox.Text = "タイトル順に並べる"
        Me.ShowHiddenCheckBox.AutoSize = True
        Me.ShowHiddenCheckBox.Name = "ShowHiddenCheckBox"
        Me.ShowHiddenCheckBox.TabIndex = 0
        '
        'AutoSaveCheckBox
        '
        Me.AutoSaveCheckBox.Location = New System.Drawing.Point(12, 44)
        Me.AutoSaveCheckBox.Text = "大きさをそろえる"
        Me.AutoSaveCheckBox.AutoSize = True
        Me.AutoSaveCheckBox.Name = "AutoSaveCheckBox"
        Me.AutoSaveCheckBox.TabIndex = 1
        '
        'LabelThree
        '
        Me.LabelThree.Location = New System.Drawing.Point(28, 72)
        Me.LabelThree.Text = "幅"
        Me.LabelThree.AutoSize = True
        Me.LabelThree.Name = "LabelThree"
        Me.LabelThree.TabIndex = 2
        '
        'NumberInputThree
        '
        Me.NumberInputThree.Location = New System.Drawing.Point(140, 70)
        Me.NumberInputThree.Size = New System.Drawing.Size(80, 19)
        Me.NumberInputThree.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumberInputThree.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NumberInputThree.Value = New Decimal(New Integer() {215, 0, 0, 0})
        Me.NumberInputThree.Name = "NumberInputThree"
        Me.NumberInputThree.TabIndex = 3
        '
        'LabelFour
        '
        Me.LabelFour.Location = New System.Drawing.Point(28, 98)
        Me.LabelFour.Text = "高さ"
        Me.LabelFour.AutoSize = True
        Me.LabelFour.Name = "LabelFour"
        Me.LabelFour.TabIndex = 4
        '
        'ThresholdUpDown
        '
        Me.ThresholdUpDown.Location = New System.Drawing.Point(140, 96)
        Me.ThresholdUpDown.Size = New System.Drawing.Size(80, 19)
        Me.ThresholdUpDown.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.ThresholdUpDown.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.ThresholdUpDown.Value = New Decimal(New Integer() {90, 0, 0, 0})
        Me.ThresholdUpDown.Name = "ThresholdUpDown"
        Me.ThresholdUpDown.TabIndex = 5
        '
        'LabelTwo
        '
        Me.LabelTwo.Location = New System.Drawing.Point(12, 124)
        Me.LabelTwo.Text = "付箋の間隔"
        Me.LabelTwo.AutoSize = True
        Me.LabelTwo.Name = "LabelTwo"
        Me.LabelTwo.TabIndex = 6
        '
        'NumberInputTwo
        '
        Me.NumberInputTwo.Location = New System.Drawing.Point(140, 122)
        Me.NumberInputTwo.Size = New System.Drawing.Size(80, 19)
        Me.NumberInputTwo.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumberInputTwo.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumberInputTwo.Name = "NumberInputTwo"
        Me.NumberInputTwo.TabIndex = 7
        '
        'GroupBoxFive
        '
        Me.GroupBoxFive.Controls.Add(Me.OffsetZeroRadio)
        Me.GroupBoxFive.Controls.Add(Me.OffsetMinusRadio)
        Me.GroupBoxFive.Controls.Add(Me.OffsetPlusRadio)
        Me.GroupBoxFive.Location = New System.Drawing.Point(280, 160)
        Me.GroupBoxFive.Size = New System.Drawing.Size(266, 96)
        Me.GroupBoxFive.Text = "付箋の表示位置"
        Me.GroupBoxFive.Name = "GroupBoxFive"
        Me.GroupBoxFive.TabIndex = 5
        '
        'OffsetZeroRadio
        '
        Me.OffsetZeroRadio.Location = New System.Drawing.Point(12, 20)
        Me.OffsetZeroRadio.Text = "通常"
        Me.OffsetZeroRadio.AutoSize = True
        Me.OffsetZeroRadio.Name = "OffsetZeroRadio"
        Me.OffsetZeroRadio.TabIndex = 0
        '
        'OffsetMinusRadio
        '
        Me.OffsetMinusRadio.Location = New System.Drawing.Point(12, 44)
        Me.OffsetMinusRadio.Text = "常に手前に表示する"
        Me.OffsetMinusRadio.AutoSize = True
        Me.OffsetMinusRadio.Name = "OffsetMinusRadio"
        Me.OffsetMinusRadio.TabIndex = 1
        '
        'OffsetPlusRadio
        '
        Me.OffsetPlusRadio.Location = New System.Drawing.Point(12, 68)
        Me.OffsetPlusRadio.Text = "デスクトップに貼り付ける"
        Me.OffsetPlusRadio.AutoSize = True
        Me.OffsetPlusRadio.Name = "OffsetPlusRadio"
        Me.OffsetPlusRadio.TabIndex = 2
        '
        'GroupBoxSix
        '
        Me.GroupBoxSix.Controls.Add(Me.FlagOnRadio)
        Me.GroupBoxSix.Controls.Add(Me.FlagOffRadio)
        Me.GroupBoxSix.Location = New System.Drawing.Point(280, 260)
        Me.GroupBoxSix.Size = New System.Drawing.Size(266, 50)
        Me.GroupBoxSix.Text = "付箋のスクロールバー"
        Me.GroupBoxSix.Name = "GroupBoxSix"
        Me.GroupBoxSix.TabIndex = 6
        '
        'FlagOnRadio
        '
        Me.FlagOnRadio.Location = New System.Drawing.Point(12, 20)
        Me.FlagOnRadio.Text = "表示する"
        Me.FlagOnRadio.AutoSize = True
        Me.FlagOnRadio.Name = "FlagOnRadio"
        Me.FlagOnRadio.TabIndex = 0
        '
        'FlagOffRadio
        '
        Me.FlagOffRadio.Location = New System.Drawing.Point(120, 20)
        Me.FlagOffRadio.Text = "表示しない"
        Me.FlagOffRadio.AutoSize = True
        Me.FlagOffRadio.Name = "FlagOffRadio"
        Me.FlagOffRadio.TabIndex = 1
        '
        'ChoiceGroup
        '
        Me.ChoiceGroup.Controls.Add(Me.ThirdOptionRadio)
        Me.ChoiceGroup.Controls.Add(Me.FourthOptionRadio)
        Me.ChoiceGroup.Controls.Add(Me.ScopeGroup)
        Me.ChoiceGroup.Controls.Add(Me.SixthOptionRadio)
        Me.ChoiceGroup.Controls.Add(Me.OutputGroup2)
        Me.ChoiceGroup.Location = New System.Drawing.Point(6, 6)
        Me.ChoiceGroup.Size = New System.Drawing.Size(540, 232)
        Me.ChoiceGroup.Text = "目次の表示"
        Me.ChoiceGroup.Name = "ChoiceGroup"
        Me.ChoiceGroup.TabIndex = 0
        '
        'ThirdOptionRadio
        '
        Me.ThirdOptionRadio.Location = New System.Drawing.Point(12, 20)
        Me.ThirdOptionRadio.Text = "メモ番号の大きい順"
        Me.ThirdOptionRadio.AutoSize = True
        Me.ThirdOptionRadio.Name = "ThirdOptionRadio"
        Me.ThirdOptionRadio.TabIndex = 0
        '
        'FourthOptionRadio
        '
        Me.FourthOptionRadio.Location = New System.Drawing.Point(12, 44)
        Me.FourthOptionRadio.Text = "メモ番号の小さい順"
        Me.FourthOptionRadio.AutoSize = True
        Me.FourthOptionRadio.Name = "FourthOptionRadio"
        Me.FourthOptionRadio.TabIndex = 1
        '
        'ScopeGroup
        '
        Me.ScopeGroup.Controls.Add(Me.SeventhOptionRadio)
        Me.ScopeGroup.Controls.Add(Me.EighthOptionRadio)
        Me.ScopeGroup.Controls.Add(Me.CaptionLabel2)
        Me.ScopeGroup.Controls.Add(Me.LimitNumeric)
        Me.ScopeGroup.Location = New System.Drawing.Point(28, 68)
        Me.ScopeGroup.Size = New System.Drawing.Size(500, 76)
        Me.ScopeGroup.Text = "番号順の表示"
        Me.ScopeGroup.Name = "ScopeGroup"
        Me.ScopeGroup.TabIndex = 2
        '
        'SeventhOptionRadio
        '
        Me.SeventhOptionRadio.Location = New System.Drawing.Point(12, 20)
        Me.SeventhOptionRadio.Text = "大きい番号から数える"
        Me.SeventhOptionRadio.AutoSize = True
        Me.SeventhOptionRadio.Name = "SeventhOptionRadio"
        Me.SeventhOptionRadio.TabIndex = 0
        '
        'EighthOptionRadio
        '
        Me.EighthOptionRadio.Location = New System.Drawing.Point(200, 20)
        Me.EighthOptionRadio.Text = "小さい番号から数える"
        Me.EighthOptionRadio.AutoSize = True
        Me.EighthOptionRadio.Name = "EighthOptionRadio"
        Me.EighthOptionRadio.TabIndex = 1
        '
        'CaptionLabel2
        '
        Me.CaptionLabel2.Location = New System.Drawing.Point(12, 50)
        Me.CaptionLabel2.Text = "表示する件数"
        Me.CaptionLabel2.AutoSize = True
        Me.CaptionLabel2.Name = "CaptionLabel2"
        Me.CaptionLabel2.TabIndex = 2
        '
        'LimitNumeric
        '
        Me.LimitNumeric.Location = New System.Drawing.Point(200, 46)
        Me.LimitNumeric.Size = New System.Drawing.Size(80, 19)
        Me.LimitNumeric.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LimitNumeric.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.LimitNumeric.Value = New Decimal(New Integer() {50, 0, 0, 0})
        Me.LimitNumeric.Name = "LimitNumeric"
        Me.LimitNumeric.TabIndex = 3
        '
        'SixthOptionRadio
        '
        Me.SixthOptionRadio.Location = New System.Drawing.Point(12, 150)
        Me.SixthOptionRadio.Text = "目次ファイル（MOKUJI.DAT）の順"
        Me.SixthOptionRadio.AutoSize = True
        Me.SixthOptionRadio.Name = "SixthOptionRadio"
        Me.SixthOptionRadio.TabIndex = 3
        '
        'OutputGroup2
        '
        Me.OutputGroup2.Controls.Add(Me.FifthOptionRadio)
        Me.OutputGroup2.Controls.Add(Me.NinthOptionRadio)
        Me.OutputGroup2.Location = New System.Drawing.Point(28, 174)
        Me.OutputGroup2.Size = New System.Drawing.Size(500, 50)
        Me.OutputGroup2.Text = "目次ファイルの表示"
        Me.OutputGroup2.Name = "OutputGroup2"
        Me.OutputGroup2.TabIndex = 4
        '
        'FifthOptionRadio
        '
        Me.FifthOptionRadio.Location = New System.Drawing.Point(12, 20)
        Me.FifthOptionRadio.Text = "番号のメモの1行目を表示"
        Me.FifthOptionRadio.AutoSize = True
        Me.FifthOptionRadio.Name = "FifthOptionRadio"
        Me.FifthOptionRadio.TabIndex = 0
        '
        'NinthOptionRadio
        '
        Me.NinthOptionRadio.Location = New System.Drawing.Point(200, 20)
        Me.NinthOptionRadio.Text = "ファイルの内容をそのまま表示"
        Me.NinthOptionRadio.AutoSize = True
        Me.NinthOptionRadio.Name = "NinthOptionRadio"
        Me.NinthOptionRadio.TabIndex = 1
        '
        'ModeGroup
        '
        Me.ModeGroup.Controls.Add(Me.FirstOptionRadio)
        Me.ModeGroup.Controls.Add(Me.SecondOptionRadio)
        Me.ModeGroup.Location = New System.Drawing.Point(6, 242)
        Me.ModeGroup.Size = New System.Drawing.Size(540, 50)
        Me.ModeGroup.Text = "検索結果の並び順"
        Me.ModeGroup.Name = "ModeGroup"
        Me.ModeGroup.TabIndex = 1
        '
        'FirstOptionRadio
        '
        Me.FirstOptionRadio.Location = New System.Drawing.Point(12, 20)
        Me.FirstOptionRadio.Text = "昇順"
        Me.FirstOptionRadio.AutoSize = True
        Me.FirstOptionRadio.Name = "FirstOptionRadio"
        Me.FirstOptionRadio.TabIndex = 0
        '
        'SecondOptionRadio
        '
        Me.SecondOptionRadio.Location = New System.Drawing.Point(200, 20)
        Me.SecondOptionRadio.Text = "降順"
        Me.SecondOptionRadio.AutoSize = True
        Me.SecondOptionRadio.Name = "SecondOptionRadio"
        Me.SecondOptionRadio.TabIndex = 1
        '
        'OptionsGroup
        '
        Me.OptionsGroup.Controls.Add(Me.ScaleCheckBox)
        Me.OptionsGroup.Location = New System.Drawing.Point(6, 296)
        Me.OptionsGroup.Size = New System.Drawing.Size(540, 50)
        Me.OptionsGroup.Text = "検索結果の保存"
        Me.OptionsGroup.Name = "OptionsGroup"
        Me.OptionsGroup.TabIndex = 2
        '
        'ScaleCheckBox
        '
        Me.ScaleCheckBox.Location = New System.Drawing.Point(12, 20)
        Me.ScaleCheckBox.Text = "CSVにメモの全文を書き出す"
        Me.ScaleCheckBox.AutoSize = True
        Me.ScaleCheckBox.Name = "ScaleCheckBox"
        Me.ScaleCheckBox.TabIndex = 0
        '
        'FilterGroup
        '
        Me.FilterGroup.Controls.Add(Me.NotesLabel)
        Me.FilterGroup.Controls.Add(Me.LanguageCombo)
        Me.FilterGroup.Controls.Add(Me.FilterLabel)
        Me.FilterGroup.Controls.Add(Me.SearchBox)
        Me.FilterGroup.Controls.Add(Me.SortLabel)
        Me.FilterGroup.Controls.Add(Me.NotesBox)
        Me.FilterGroup.Location = New System.Drawing.Point(6, 6)
        Me.FilterGroup.Size = New System.Drawing.Size(540, 340)
        Me.FilterGroup.Text = "定型文（メモ画面の「定型文挿入」で入ります）"
        Me.FilterGroup.Name = "FilterGroup"
        Me.FilterGroup.TabIndex = 0
        '
        'NotesLabel
        '
        Me.NotesLabel.Location = New System.Drawing.Point(12, 24)
        Me.NotesLabel.Text = "番号"
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.TabIndex = 0
        '
        'LanguageCombo
        '
        Me.LanguageCombo.Location = New System.Drawing.Point(56, 20)
        Me.LanguageCombo.Size = New System.Drawing.Size(60, 20)
        Me.LanguageCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LanguageCombo.Items.AddRange(New Object() {"01", "02", "03", "04", "05"})
        Me.LanguageCombo.Name = "LanguageCombo"
        Me.LanguageCombo.TabIndex = 1
        '
        'FilterLabel
        '
        Me.FilterLabel.Location = New System.Drawing.Point(132, 24)
        Me.FilterLabel.Text = "名前"
        Me.FilterLabel.AutoSize = True
        Me.FilterLabel.Name = "FilterLabel"
        Me.FilterLabel.TabIndex = 2
        '
        'SearchBox
        '
        Me.SearchBox.Location = New System.Drawing.Point(176, 20)
        Me.SearchBox.Size = New System.Drawing.Size(352, 19)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.TabIndex = 3
        '
        'SortLabel
        '
        Me.SortLabel.Location = New System.Drawing.Point(12, 50)
        Me.SortLabel.Text = "内容（入力すると保存されます）"
        Me.SortLabel.AutoSize = True
        Me.SortLabel.Name = "SortLabel"
        Me.SortLabel.TabIndex = 4
        '
        'NotesBox
        '
        Me.NotesBox.Location = New System.Drawing.Point(12, 68)
        Me.NotesBox.Size = New System.Drawing.Size(516, 262)
        Me.NotesBox.Name = "NotesBox"
        Me.NotesBox.TabIndex = 5
        '
        'ColorGroup
        '
        Me.ColorGroup.Controls.Add(Me.AlignGroup)
        Me.ColorGroup.Controls.Add(Me.FontGroup2)
        Me.ColorGroup.Controls.Add(Me.CompactCheck)
        Me.ColorGroup.Controls.Add(Me.ExpandCheck)
        Me.ColorGroup.Controls.Add(Me.CollapseCheck)
        Me.ColorGroup.Controls.Add(Me.WrapCheck)
        Me.ColorGroup.Controls.Add(Me.PaddingGroup)
        Me.ColorGroup.Controls.Add(Me.MarginGroup)
        Me.ColorGroup.Controls.Add(Me.HeightLabel)
        Me.ColorGroup.Controls.Add(Me.WidthLabel)
        Me.ColorGroup.Location = New System.Drawing.Point(6, 6)
        Me.ColorGroup.Size = New System.Drawing.Size(540, 340)
        Me.ColorGroup.Text = "日付・時刻の書式（メモ画面の「日付挿入」で入ります）"
        Me.ColorGroup.Name = "ColorGroup"
        Me.ColorGroup.TabIndex = 0
        '
        'AlignGroup
        '
        Me.AlignGroup.Controls.Add(Me.LargeRadio)
        Me.AlignGroup.Controls.Add(Me.LeftRadio)
        Me.AlignGroup.Location = New System.Drawing.Point(12, 18)
        Me.AlignGroup.Size = New System.Drawing.Size(140, 94)
        Me.AlignGroup.Text = "暦"
        Me.AlignGroup.Name = "AlignGroup"
        Me.AlignGroup.TabIndex = 0
        '
        'LargeRadio
        '
        Me.LargeRadio.Location = New System.Drawing.Point(12, 20)
        Me.LargeRadio.Text = "西暦"
        Me.LargeRadio.AutoSize = True
        Me.LargeRadio.Name = "LargeRadio"
        Me.LargeRadio.TabIndex = 0
        '
        'LeftRadio
        '
        Me.LeftRadio.Location = New System.Drawing.Point(12, 44)
        Me.LeftRadio.Text = "和暦"
        Me.LeftRadio.AutoSize = True
        Me.LeftRadio.Name = "LeftRadio"
        Me.LeftRadio.TabIndex = 1
        '
        'FontGroup2
        '
        Me.FontGroup2.Controls.Add(Me.MediumRadio)
        Me.FontGroup2.Controls.Add(Me.SmallRadio)
        Me.FontGroup2.Controls.Add(Me.RightRadio)
        Me.FontGroup2.Location = New System.Drawing.Point(160, 18)
        Me.FontGroup2.Size = New System.Drawing.Size(140, 94)
        Me.FontGroup2.Text = "日付の区切り"
        Me.FontGroup2.Name = "FontGroup2"
        Me.FontGroup2.TabIndex = 1
        '
        'MediumRadio
        '
        Me.MediumRadio.Location = New System.Drawing.Point(12, 20)
        Me.MediumRadio.Text = "／（スラッシュ）"
        Me.MediumRadio.AutoSize = True
        Me.MediumRadio.Name = "MediumRadio"
        Me.MediumRadio.TabIndex = 0
        '
        'SmallRadio
        '
        Me.SmallRadio.Location = New System.Drawing.Point(12, 44)
        Me.SmallRadio.Text = "－（ハイフン）"
        Me.SmallRadio.AutoSize = True
        Me.SmallRadio.Name = "SmallRadio"
        Me.SmallRadio.TabIndex = 1
        '
        'RightRadio
        '
        Me.RightRadio.Location = New System.Drawing.Point(12, 68)
        Me.RightRadio.Text = "年月日"
        Me.RightRadio.AutoSize = True
        Me.RightRadio.Name = "RightRadio"
        Me.RightRadio.TabIndex = 2
        '
        'CompactCheck
        '
        Me.CompactCheck.Location = New System.Drawing.Point(310, 26)
        Me.CompactCheck.Text = "0で桁をそろえる"
        Me.CompactCheck.AutoSize = True
        Me.CompactCheck.Name = "CompactCheck"
        Me.CompactCheck.TabIndex = 2
        '
        'ExpandCheck
        '
        Me.ExpandCheck.Location = New System.Drawing.Point(310, 50)
        Me.ExpandCheck.Text = "全角文字にする"
        Me.ExpandCheck.AutoSize = True
        Me.ExpandCheck.Name = "ExpandCheck"
        Me.ExpandCheck.TabIndex = 3
        '
        'CollapseCheck
        '
        Me.CollapseCheck.Location = New System.Drawing.Point(310, 74)
        Me.CollapseCheck.Text = "曜日を付ける"
        Me.CollapseCheck.AutoSize = True
        Me.CollapseCheck.Name = "CollapseCheck"
        Me.CollapseCheck.TabIndex = 4
        '
        'WrapCheck
        '
        Me.WrapCheck.Location = New System.Drawing.Point(12, 120)
        Me.WrapCheck.Text = "時刻を付ける"
        Me.WrapCheck.AutoSize = True
        Me.WrapCheck.Name = "WrapCheck"
        Me.WrapCheck.TabIndex = 5
        '
        'PaddingGroup
        '
        Me.PaddingGroup.Controls.Add(Me.CenterRadio)
        Me.PaddingGroup.Controls.Add(Me.BottomRadio)
        Me.PaddingGroup.Location = New System.Drawing.Point(28, 144)
        Me.PaddingGroup.Size = New System.Drawing.Size(124, 94)
        Me.PaddingGroup.Text = "時刻の区切り"
        Me.PaddingGroup.Name = "PaddingGroup"
        Me.PaddingGroup.TabIndex = 6
        '
        'CenterRadio
        '
        Me.CenterRadio.Location = New System.Drawing.Point(12, 20)
        Me.CenterRadio.Text = "12:34"
        Me.CenterRadio.AutoSize = True
        Me.CenterRadio.Name = "CenterRadio"
        Me.CenterRadio.TabIndex = 0
        '
        'BottomRadio
        '
        Me.BottomRadio.Location = New System.Drawing.Point(12, 44)
        Me.BottomRadio.Text = "12時34分"
        Me.BottomRadio.AutoSize = True
        Me.BottomRadio.Name = "BottomRadio"
        Me.BottomRadio.TabIndex = 1
        '
        'MarginGroup
        '
        Me.MarginGroup.Controls.Add(Me.TopRadio)
        Me.MarginGroup.Controls.Add(Me.BlueRadio)
        Me.MarginGroup.Controls.Add(Me.BorderGroup)
        Me.MarginGroup.Location = New System.Drawing.Point(160, 144)
        Me.MarginGroup.Size = New System.Drawing.Size(368, 94)
        Me.MarginGroup.Text = "時刻の表示"
        Me.MarginGroup.Name = "MarginGroup"
        Me.MarginGroup.TabIndex = 7
        '
        'TopRadio
        '
        Me.TopRadio.Location = New System.Drawing.Point(12, 20)
        Me.TopRadio.Text = "24時間"
        Me.TopRadio.AutoSize = True
        Me.TopRadio.Name = "TopRadio"
        Me.TopRadio.TabIndex = 0
        '
        'BlueRadio
        '
        Me.BlueRadio.Location = New System.Drawing.Point(12, 44)
        Me.BlueRadio.Text = "12時間（午前/午後付き）"
        Me.BlueRadio.AutoSize = True
        Me.BlueRadio.Name = "BlueRadio"
        Me.BlueRadio.TabIndex = 1
        '
        'BorderGroup
        '
        Me.BorderGroup.Controls.Add(Me.LightRadio)
        Me.BorderGroup.Controls.Add(Me.DarkRadio)
        Me.BorderGroup.Location = New System.Drawing.Point(220, 12)
        Me.BorderGroup.Size = New System.Drawing.Size(140, 74)
        Me.BorderGroup.Text = "午前/午後の表記"
        Me.BorderGroup.Name = "BorderGroup"
        Me.BorderGroup.TabIndex = 2
        '
        'LightRadio
        '
        Me.LightRadio.Location = New System.Drawing.Point(12, 20)
        Me.LightRadio.Text = "AM/PM"
        Me.LightRadio.AutoSize = True
        Me.LightRadio.Name = "LightRadio"
        Me.LightRadio.TabIndex = 0
        '
        'DarkRadio
        '
        Me.DarkRadio.Location = New System.Drawing.Point(12, 44)
        Me.DarkRadio.Text = "午前/午後"
        Me.DarkRadio.AutoSize = True
        Me.DarkRadio.Name = "DarkRadio"
        Me.DarkRadio.TabIndex = 1
        '
        'HeightLabel
        '
        Me.HeightLabel.Location = New System.Drawing.Point(12, 252)
        Me.HeightLabel.Text = "プレビュー"
        Me.HeightLabel.AutoSize = True
        Me.HeightLabel.Name = "HeightLabel"
        Me.HeightLabel.TabIndex = 8
        '
        'WidthLabel
        '
        Me.WidthLabel.Location = New System.Drawing.Point(12, 270)
        Me.WidthLabel.Size = New System.Drawing.Size(516, 24)
        Me.WidthLabel.BackColor = System.Drawing.Color.White
        Me.WidthLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WidthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.WidthLabel.Name = "WidthLabel"
        Me.WidthLabel.TabIndex = 9
        '
        'FontGroup
        '
        Me.FontGroup.Controls.Add(Me.ColorLabel)
        Me.FontGroup.Controls.Add(Me.TitleTextBox)
        Me.FontGroup.Location = New System.Drawing.Point(6, 6)
        Me.FontGroup.Size = New System.Drawing.Size(540, 340)
        Me.FontGroup.Text = "分類"
        Me.FontGroup.Name = "FontGroup"
        Me.FontGroup.TabIndex = 0
        '
        'ColorLabel
        '
        Me.ColorLabel.Location = New System.Drawing.Point(12, 20)
        Me.ColorLabel.Text = "分類の名前を1行に1つずつ入力します。（入力すると保存されます）"
        Me.ColorLabel.AutoSize = True
        Me.ColorLabel.Name = "ColorLabel"
        Me.ColorLabel.TabIndex = 0
        '
        'TitleTextBox
        '
        Me.TitleTextBox.Location = New System.Drawing.Point(12, 40)
        Me.TitleTextBox.Size = New System.Drawing.Size(516, 290)
        Me.TitleTextBox.Multiline = True
        Me.TitleTextBox.AcceptsReturn = True
        Me.TitleTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TitleTextBox.Name = "TitleTextBox"
        Me.TitleTextBox.TabIndex = 1
        '
        'ShortcutsGroup
        '
        Me.ShortcutsGroup.Controls.Add(Me.StatusLabel3)
        Me.ShortcutsGroup.Controls.Add(Me.TitleLabel)
        Me.ShortcutsGroup.Controls.Add(Me.InputTextBox)
        Me.ShortcutsGroup.Controls.Add(Me.ApplyButton)
        Me.ShortcutsGroup.Controls.Add(Me.CancelButton)
        Me.ShortcutsGroup.Controls.Add(Me.ReadmeLabel)
        Me.ShortcutsGroup.Location = New System.Drawing.Point(6, 6)
        Me.ShortcutsGroup.Size = New System.Drawing.Size(540, 170)
        Me.ShortcutsGroup.Text = "バックアップ"
        Me.ShortcutsGroup.Name = "ShortcutsGroup"
        Me.ShortcutsGroup.TabIndex = 0
        '
        'StatusLabel3
        '
        Me.StatusLabel3.Location = New System.Drawing.Point(12, 20)
        Me.StatusLabel3.Size = New System.Drawing.Size(516, 30)
        Me.StatusLabel3.Text = "データフォルダと実行ファイルを、選んだフォルダの中の「MemoNavi」フォルダにコピーします。"
        Me.StatusLabel3.Name = "StatusLabel3"
        Me.StatusLabel3.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(12, 58)
        Me.TitleLabel.Text = "バックアップ先のフォルダ"
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.TabIndex = 1
        '
        'InputTextBox
        '
        Me.InputTextBox.Location = New System.Drawing.Point(12, 76)
        Me.InputTextBox.Size = New System.Drawing.Size(428, 19)
        Me.InputTextBox.Name = "InputTextBox"
        Me.InputTextBox.TabIndex = 2
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(448, 74)
        Me.ApplyButton.Size = New System.Drawing.Size(80, 23)
        Me.ApplyButton.Text = "参照..."
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.TabIndex = 3
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(12, 108)
        Me.CancelButton.Size = New System.Drawing.Size(150, 27)
        Me.CancelButton.Text = "バックアップを実行する"
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.TabIndex = 4
        '
        'ReadmeLabel
        '
        Me.ReadmeLabel.Location = New System.Drawing.Point(12, 144)
        Me.ReadmeLabel.Size = New System.Drawing.Size(516, 18)
        Me.ReadmeLabel.Name = "ReadmeLabel"
        Me.ReadmeLabel.TabIndex = 5
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.Location = New System.Drawing.Point(12, 12)
        Me.SubtitleLabel.Text = "クリックすると、メモ画面の配色が変わります。"
        Me.SubtitleLabel.AutoSize = True
        Me.SubtitleLabel.Name = "SubtitleLabel"
        Me.SubtitleLabel.TabIndex = 0
        '
        'ScreenshotBox
        '
        Me.ScreenshotBox.Location = New System.Drawing.Point(20, 40)
        Me.ScreenshotBox.Size = New System.Drawing.Size(104, 80)
        Me.ScreenshotBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ScreenshotBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ScreenshotBox.Image = Global.Properties.ImageResources.Type01
        Me.ScreenshotBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ScreenshotBox.TabStop = False
        Me.ScreenshotBox.Name = "ScreenshotBox"
        Me.ScreenshotBox.TabIndex = 1
        '
        'TitleLabel2
        '
        Me.TitleLabel2.Location = New System.Drawing.Point(20, 124)
        Me.TitleLabel2.Size = New System.Drawing.Size(104, 16)
        Me.TitleLabel2.Text = "シンプル"
        Me.TitleLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TitleLabel2.Name = "TitleLabel2"
        Me.TitleLabel2.TabIndex = 2
        '
        'HeaderBox
        '
        Me.HeaderBox.Location = New System.Drawing.Point(154, 40)
        Me.HeaderBox.Size = New System.Drawing.Size(104, 80)
        Me.HeaderBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HeaderBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HeaderBox.Image = Global.Properties.ImageResources.Type02
        Me.HeaderBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HeaderBox.TabStop = False
        Me.HeaderBox.Name = "HeaderBox"
        Me.HeaderBox.TabIndex = 3
        '
        'StatusLabel4
        '
        Me.StatusLabel4.Location = New System.Drawing.Point(154, 124)
        Me.StatusLabel4.Size = New System.Drawing.Size(104, 16)
        Me.StatusLabel4.Text = "マイブルー"
        Me.StatusLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.StatusLabel4.Name = "StatusLabel4"
        Me.StatusLabel4.TabIndex = 4
        '
        'FooterBox
        '
        Me.FooterBox.Location = New System.Drawing.Point(288, 40)
        Me.FooterBox.Size = New System.Drawing.Size(104, 80)
        Me.FooterBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FooterBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FooterBox.Image = Global.Properties.ImageResources.Type03
        Me.FooterBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.FooterBox.TabStop = False
        Me.FooterBox.Name = "FooterBox"
        Me.FooterBox.TabIndex = 5
        '
        'VersionLabel2
        '
        Me.VersionLabel2.Location = New System.Drawing.Point(288, 124)
        Me.VersionLabel2.Size = New System.Drawing.Size(104, 16)
        Me.VersionLabel2.Text = "いつもの色"
        Me.VersionLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.VersionLabel2.Name = "VersionLabel2"
        Me.VersionLabel2.TabIndex = 6
        '
        'BannerBox
        '
        Me.BannerBox.Location = New System.Drawing.Point(422, 40)
        Me.BannerBox.Size = New System.Drawing.Size(104, 80)
        Me.BannerBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BannerBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BannerBox.Image = Global.Properties.ImageResources.Type04
        Me.BannerBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.BannerBox.TabStop = False
        Me.BannerBox.Name = "BannerBox"
        Me.BannerBox.TabIndex = 7
        '
        'PathLabel3
        '
        Me.PathLabel3.Location = New System.Drawing.Point(422, 124)
        Me.PathLabel3.Size = New System.Drawing.Size(104, 16)
        Me.PathLabel3.Text = "モノクローム"
        Me.PathLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PathLabel3.Name = "PathLabel3"
        Me.PathLabel3.TabIndex = 8
        '
        'ThumbnailBox
        '
        Me.ThumbnailBox.Location = New System.Drawing.Point(20, 160)
        Me.ThumbnailBox.Size = New System.Drawing.Size(104, 80)
        Me.ThumbnailBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ThumbnailBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ThumbnailBox.Image = Global.Properties.ImageResources.Type05
        Me.ThumbnailBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ThumbnailBox.TabStop = False
        Me.ThumbnailBox.Name = "ThumbnailBox"
        Me.ThumbnailBox.TabIndex = 9
        '
        'SizeLabel3
        '
        Me.SizeLabel3.Location = New System.Drawing.Point(20, 244)
        Me.SizeLabel3.Size = New System.Drawing.Size(104, 16)
        Me.SizeLabel3.Text = "かっこいい"
        Me.SizeLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.SizeLabel3.Name = "SizeLabel3"
        Me.SizeLabel3.TabIndex = 10
        '
        'PreviewBox
        '
        Me.PreviewBox.Location = New System.Drawing.Point(154, 160)
        Me.PreviewBox.Size = New System.Drawing.Size(104, 80)
        Me.PreviewBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PreviewBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PreviewBox.Image = Global.Properties.ImageResources.Type06
        Me.PreviewBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PreviewBox.TabStop = False
        Me.PreviewBox.Name = "PreviewBox"
        Me.PreviewBox.TabIndex = 11
        '
        'NameLabel
        '
        Me.NameLabel.Location = New System.Drawing.Point(154, 244)
        Me.NameLabel.Size = New System.Drawing.Size(104, 16)
        Me.NameLabel.Text = "かわいい"
        Me.NameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.TabIndex = 12
        '
        'IconBox
        '
        Me.IconBox.Location = New System.Drawing.Point(288, 160)
        Me.IconBox.Size = New System.Drawing.Size(104, 80)
        Me.IconBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IconBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IconBox.Image = Global.Properties.ImageResources.Type07
        Me.IconBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IconBox.TabStop = False
        Me.IconBox.Name = "IconBox"
        Me.IconBox.TabIndex = 13
        '
        'OwnerLabel
        '
        Me.OwnerLabel.Location = New System.Drawing.Point(288, 244)
        Me.OwnerLabel.Size = New System.Drawing.Size(104, 16)
        Me.OwnerLabel.Text = "とっても真面目"
        Me.OwnerLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OwnerLabel.Name = "OwnerLabel"
        Me.OwnerLabel.TabIndex = 14
        '
        'LogoBox
        '
        Me.LogoBox.Location = New System.Drawing.Point(422, 160)
        Me.LogoBox.Size = New System.Drawing.Size(104, 80)
        Me.LogoBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LogoBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogoBox.Image = Global.Properties.ImageResources.Type08
        Me.LogoBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoBox.TabStop = False
        Me.LogoBox.Name = "LogoBox"
        Me.LogoBox.TabIndex = 15
        '
        'DateLabel
        '
        Me.DateLabel.Location = New System.Drawing.Point(422, 244)
        Me.DateLabel.Size = New System.Drawing.Size(104, 16)
        Me.DateLabel.Text = "情熱的"
        Me.DateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateLabel.Name = "DateLabel"
        Me.DateLabel.TabIndex = 16
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Location = New System.Drawing.Point(12, 16)
        Me.DescriptionLabel.Text = "ソフト名"
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.TabIndex = 0
        '
        'ErrorLabel
        '
        Me.ErrorLabel.Location = New System.Drawing.Point(110, 16)
        Me.ErrorLabel.Size = New System.Drawing.Size(430, 36)
        Me.ErrorLabel.Name = "ErrorLabel"
        Me.ErrorLabel.TabIndex = 1
        '
        'CaptionLabel
        '
        Me.CaptionLabel.Location = New System.Drawing.Point(12, 56)
        Me.CaptionLabel.Text = "バージョン"
        Me.CaptionLabel.AutoSize = True
        Me.CaptionLabel.Name = "CaptionLabel"
        Me.CaptionLabel.TabIndex = 2
        '
        'HintLabel
        '
        Me.HintLabel.Location = New System.Drawing.Point(110, 56)
        Me.HintLabel.Size = New System.Drawing.Size(430, 36)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.TabIndex = 3
        '
        'NoteLabel
        '
        Me.NoteLabel.Location = New System.Drawing.Point(12, 96)
        Me.NoteLabel.Text = "実行ファイル"
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.TabIndex = 4
        '
        'TotalLabel
        '
        Me.TotalLabel.Location = New System.Drawing.Point(110, 96)
        Me.TotalLabel.Size = New System.Drawing.Size(430, 36)
        Me.TotalLabel.Name = "TotalLabel"
        Me.TotalLabel.TabIndex = 5
        '
        'ValueLabel
        '
        Me.ValueLabel.Location = New System.Drawing.Point(12, 136)
        Me.ValueLabel.Text = "データフォルダ"
        Me.ValueLabel.AutoSize = True
        Me.ValueLabel.Name = "ValueLabel"
        Me.ValueLabel.TabIndex = 6
        '
        'TimeLabel
        '
        Me.TimeLabel.Location = New System.Drawing.Point(110, 136)
        Me.TimeLabel.Size = New System.Drawing.Size(430, 36)
        Me.TimeLabel.Name = "TimeLabel"
        Me.TimeLabel.TabIndex = 7
        '
        'LimitLabel
        '
        Me.LimitLabel.Location = New System.Drawing.Point(12, 176)
        Me.LimitLabel.Text = "設定ファイル"
        Me.LimitLabel.AutoSize = True
        Me.LimitLabel.Name = "LimitLabel"
        Me.LimitLabel.TabIndex = 8
        '
        'StateLabel
        '
        Me.StateLabel.Location = New System.Drawing.Point(110, 176)
        Me.StateLabel.Size = New System.Drawing.Size(430, 36)
        Me.StateLabel.Name = "StateLabel"
        Me.StateLabel.TabIndex = 9
        '
        'AboutLink
        '
        Me.AboutLink.Location = New System.Drawing.Point(110, 220)
        Me.AboutLink.Text = "ホームページ"
        Me.AboutLink.AutoSize = True
        Me.AboutLink.Name = "AboutLink"
        Me.AboutLink.TabIndex = 10
        '
        'DetailLabel
        '
        Me.DetailLabel.Location = New System.Drawing.Point(12, 16)
        Me.DetailLabel.Text = "ソフト名"
        Me.DetailLabel.AutoSize = True
        Me.DetailLabel.Name = "DetailLabel"
        Me.DetailLabel.TabIndex = 0
        '
        'ValueLabel2
        '
        Me.ValueLabel2.Location = New System.Drawing.Point(110, 16)
        Me.ValueLabel2.Size = New System.Drawing.Size(430, 36)
        Me.ValueLabel2.Name = "ValueLabel2"
        Me.ValueLabel2.TabIndex = 1
        '
        'ErrorLabel2
        '
        Me.ErrorLabel2.Location = New System.Drawing.Point(12, 56)
        Me.ErrorLabel2.Text = "バージョン"
        Me.ErrorLabel2.AutoSize = True
        Me.ErrorLabel2.Name = "ErrorLabel2"
        Me.ErrorLabel2.TabIndex = 2
        '
        'NameLabel3
        '
        Me.NameLabel3.Location = New System.Drawing.Point(110, 56)
        Me.NameLabel3.Size = New System.Drawing.Size(430, 36)
        Me.NameLabel3.Name = "NameLabel3"
        Me.NameLabel3.TabIndex = 3
        '
        'PathLabel2
        '
        Me.PathLabel2.Location = New System.Drawing.Point(12, 96)
        Me.PathLabel2.Text = "実行ファイル"
        Me.PathLabel2.AutoSize = True
        Me.PathLabel2.Name = "PathLabel2"
        Me.PathLabel2.TabIndex = 4
        '
        'NoteLabel3
        '
        Me.NoteLabel3.Location = New System.Drawing.Point(110, 96)
        Me.NoteLabel3.Size = New System.Drawing.Size(430, 36)
        Me.NoteLabel3.Name = "NoteLabel3"
        Me.NoteLabel3.TabIndex = 5
        '
        'SizeLabel2
        '
        Me.SizeLabel2.Location = New System.Drawing.Point(12, 136)
        Me.SizeLabel2.Text = "データフォルダ"
        Me.SizeLabel2.AutoSize = True
        Me.SizeLabel2.Name = "SizeLabel2"
        Me.SizeLabel2.TabIndex = 6
        '
        'LimitLabel2
        '
        Me.LimitLabel2.Location = New System.Drawing.Point(110, 136)
        Me.LimitLabel2.Size = New System.Drawing.Size(430, 36)
        Me.LimitLabel2.Name = "LimitLabel2"
        Me.LimitLabel2.TabIndex = 7
        '
        'UnitLabel
        '
        Me.UnitLabel.Location = New System.Drawing.Point(12, 176)
        Me.UnitLabel.Text = "設定ファイル"
        Me.UnitLabel.AutoSize = True
        Me.UnitLabel.Name = "UnitLabel"
        Me.UnitLabel.TabIndex = 8
        '
        'PrefixLabel
        '
        Me.PrefixLabel.Location = New System.Drawing.Point(110, 176)
        Me.PrefixLabel.Size = New System.Drawing.Size(430, 36)
        Me.PrefixLabel.Name = "PrefixLabel"
        Me.PrefixLabel.TabIndex = 9
        '
        'HelpLink
        '
        Me.HelpLink.Location = New System.Drawing.Point(110, 220)
        Me.HelpLink.Text = "ホームページ"
        Me.HelpLink.AutoSize = True
        Me.HelpLink.Name = "HelpLink"
        Me.HelpLink.TabIndex = 10
        '
        'OptionsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 460)
        Me.Controls.Add(Me.SettingsTabs)
        Me.Controls.Add(Me.ContentPanel2)
        Me.Controls.Add(Me.ConfirmButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定"
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IconBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PreviewBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThumbnailBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BannerBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FooterBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScreenshotBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LimitNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberInputTwo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThresholdUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberInputThree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureOne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberInputOne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntervalNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ShortcutsGroup.ResumeLayout(False)
        Me.ShortcutsGroup.PerformLayout()
        Me.FontGroup.ResumeLayout(False)
        Me.FontGroup.PerformLayout()
        Me.BorderGroup.ResumeLayout(False)
        Me.BorderGroup.PerformLayout()
        Me.MarginGroup.ResumeLayout(False)
        Me.MarginGroup.PerformLayout()
        Me.PaddingGroup.ResumeLayout(False)
        Me.PaddingGroup.PerformLayout()
        Me.FontGroup2.ResumeLayout(False)
        Me.FontGroup2.PerformLayout()
        Me.AlignGroup.ResumeLayout(False)
        Me.AlignGroup.PerformLayout()
        Me.ColorGroup.ResumeLayout(False)
        Me.ColorGroup.PerformLayout()
        Me.FilterGroup.ResumeLayout(False)
        Me.FilterGroup.PerformLayout()
        Me.OptionsGroup.ResumeLayout(False)
        Me.OptionsGroup.PerformLayout()
        Me.ModeGroup.ResumeLayout(False)
        Me.ModeGroup.PerformLayout()
        Me.OutputGroup2.ResumeLayout(False)
        Me.OutputGroup2.PerformLayout()
        Me.ScopeGroup.ResumeLayout(False)
        Me.ScopeGroup.PerformLayout()
        Me.ChoiceGroup.ResumeLayout(False)
        Me.ChoiceGroup.PerformLayout()
        Me.GroupBoxSix.ResumeLayout(False)
        Me.GroupBoxSix.PerformLayout()
        Me.GroupBoxFive.ResumeLayout(False)
        Me.GroupBoxFive.PerformLayout()
        Me.GroupBoxFour.ResumeLayout(False)
        Me.GroupBoxFour.PerformLayout()
        Me.FilterGroup2.ResumeLayout(False)
        Me.FilterGroup2.PerformLayout()
        Me.GroupBoxThree.ResumeLayout(False)
        Me.GroupBoxThree.PerformLayout()
        Me.OutputGroup.ResumeLayout(False)
        Me.OutputGroup.PerformLayout()
        Me.GroupBoxOne.ResumeLayout(False)
        Me.GroupBoxOne.PerformLayout()
        Me.ButtonPanel.ResumeLayout(False)
        Me.ButtonPanel.PerformLayout()
        Me.OptionsPanel.ResumeLayout(False)
        Me.OptionsPanel.PerformLayout()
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
        Me.LockOptionsGroup.ResumeLayout(False)
        Me.LockOptionsGroup.PerformLayout()
        Me.LayoutGroup.ResumeLayout(False)
        Me.LayoutGroup.PerformLayout()
        Me.ExtraGroup.ResumeLayout(False)
        Me.ExtraGroup.PerformLayout()
        Me.ScaleGroup.ResumeLayout(False)
        Me.ScaleGroup.PerformLayout()
        Me.SourceGroup.ResumeLayout(False)
        Me.SourceGroup.PerformLayout()
        Me.ViewGroup.ResumeLayout(False)
        Me.ViewGroup.PerformLayout()
        Me.ThemeTab.ResumeLayout(False)
        Me.ThemeTab.PerformLayout()
        Me.AdvancedTab2.ResumeLayout(False)
        Me.AdvancedTab2.PerformLayout()
        Me.GeneralTab4.ResumeLayout(False)
        Me.GeneralTab4.PerformLayout()
        Me.GeneralTab3.ResumeLayout(False)
        Me.GeneralTab3.PerformLayout()
        Me.TabPageTwo.ResumeLayout(False)
        Me.TabPageTwo.PerformLayout()
        Me.TabPageOne.ResumeLayout(False)
        Me.TabPageOne.PerformLayout()
        Me.GeneralTab2.ResumeLayout(False)
        Me.GeneralTab2.PerformLayout()
        Me.ExportTab.ResumeLayout(False)
        Me.ExportTab.PerformLayout()
        Me.ShortcutsTab.ResumeLayout(False)
        Me.ShortcutsTab.PerformLayout()
        Me.GeneralTab.ResumeLayout(False)
        Me.GeneralTab.PerformLayout()
        Me.ContentPanel2.ResumeLayout(False)
        Me.ContentPanel2.PerformLayout()
        Me.SettingsTabs.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
