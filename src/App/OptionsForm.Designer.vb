Namespace App
Partial Class OptionsForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ConfirmButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton2 As System.Windows.Forms.Button
    Friend WithEvents SettingsTabs As System.Windows.Forms.TabControl
    Friend WithEvents GeneralTab As System.Windows.Forms.TabPage
    Friend WithEvents ScaleGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ScaleInput As System.Windows.Forms.NumericUpDown
    Friend WithEvents ScaleLabel2 As System.Windows.Forms.Label
    Friend WithEvents AdvancedTab2 As System.Windows.Forms.TabPage
    Friend WithEvents TitleLabel2 As System.Windows.Forms.Label
    Friend WithEvents StatusLabel4 As System.Windows.Forms.Label
    Friend WithEvents VersionLabel2 As System.Windows.Forms.Label
    Friend WithEvents PathLabel3 As System.Windows.Forms.Label
    Friend WithEvents SizeLabel3 As System.Windows.Forms.Label
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents OwnerLabel As System.Windows.Forms.Label
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents LogoBox As System.Windows.Forms.PictureBox
    Friend WithEvents IconBox As System.Windows.Forms.PictureBox
    Friend WithEvents PreviewBox As System.Windows.Forms.PictureBox
    Friend WithEvents ThumbnailBox As System.Windows.Forms.PictureBox
    Friend WithEvents BannerBox As System.Windows.Forms.PictureBox
    Friend WithEvents FooterBox As System.Windows.Forms.PictureBox
    Friend WithEvents HeaderBox As System.Windows.Forms.PictureBox
    Friend WithEvents ScreenshotBox As System.Windows.Forms.PictureBox
    Friend WithEvents ThemeTab As System.Windows.Forms.TabPage
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents ErrorLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel As System.Windows.Forms.Label
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel As System.Windows.Forms.Label
    Friend WithEvents LimitLabel As System.Windows.Forms.Label
    Friend WithEvents ViewGroup As System.Windows.Forms.GroupBox
    Friend WithEvents AutoSaveCheck As System.Windows.Forms.CheckBox
    Friend WithEvents LayoutGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ShowHiddenCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FilterGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FilterLabel As System.Windows.Forms.Label
    Friend WithEvents SortLabel As System.Windows.Forms.Label
    Friend WithEvents SearchBox As System.Windows.Forms.TextBox
    Friend WithEvents NotesBox As System.Windows.Forms.RichTextBox
    Friend WithEvents NotesLabel As System.Windows.Forms.Label
    Friend WithEvents LanguageCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents ColorGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FontGroup2 As System.Windows.Forms.GroupBox
    Friend WithEvents SmallRadio As System.Windows.Forms.RadioButton
    Friend WithEvents MediumRadio As System.Windows.Forms.RadioButton
    Friend WithEvents AlignGroup As System.Windows.Forms.GroupBox
    Friend WithEvents LargeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents LeftRadio As System.Windows.Forms.RadioButton
    Friend WithEvents CompactCheck As System.Windows.Forms.CheckBox
    Friend WithEvents RightRadio As System.Windows.Forms.RadioButton
    Friend WithEvents WidthLabel As System.Windows.Forms.Label
    Friend WithEvents HeightLabel As System.Windows.Forms.Label
    Friend WithEvents ExpandCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CollapseCheck As System.Windows.Forms.CheckBox
    Friend WithEvents MarginGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TopRadio As System.Windows.Forms.RadioButton
    Friend WithEvents PaddingGroup As System.Windows.Forms.GroupBox
    Friend WithEvents BottomRadio As System.Windows.Forms.RadioButton
    Friend WithEvents CenterRadio As System.Windows.Forms.RadioButton
    Friend WithEvents BorderGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DarkRadio As System.Windows.Forms.RadioButton
    Friend WithEvents LightRadio As System.Windows.Forms.RadioButton
    Friend WithEvents BlueRadio As System.Windows.Forms.RadioButton
    Friend WithEvents WrapCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ExportTab As System.Windows.Forms.TabPage
    Friend WithEvents OutputGroup As System.Windows.Forms.GroupBox

End Class
End Namespace
