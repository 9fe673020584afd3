Namespace App
Partial Class OptionsForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ConfirmButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton2 As System.Windows.Forms.Button
    Friend WithEvents SettingsTabs As System.Windows.Forms.TabControl
    Friend WithEvents MemoTab As System.Windows.Forms.TabPage
    Friend WithEvents IndexGroup As System.Windows.Forms.GroupBox
    Friend WithEvents IndexHeightInput As System.Windows.Forms.NumericUpDown
    Friend WithEvents IndexHeightLabel As System.Windows.Forms.Label
    Friend WithEvents DesignTab As System.Windows.Forms.TabPage
    Friend WithEvents Design1Label As System.Windows.Forms.Label
    Friend WithEvents Design2Label As System.Windows.Forms.Label
    Friend WithEvents Design3Label As System.Windows.Forms.Label
    Friend WithEvents Design4Label As System.Windows.Forms.Label
    Friend WithEvents Design5Label As System.Windows.Forms.Label
    Friend WithEvents Design6Label As System.Windows.Forms.Label
    Friend WithEvents Design7Label As System.Windows.Forms.Label
    Friend WithEvents Design8Label As System.Windows.Forms.Label
    Friend WithEvents Design8Box As System.Windows.Forms.PictureBox
    Friend WithEvents Design7Box As System.Windows.Forms.PictureBox
    Friend WithEvents Design6Box As System.Windows.Forms.PictureBox
    Friend WithEvents Design5Box As System.Windows.Forms.PictureBox
    Friend WithEvents Design4Box As System.Windows.Forms.PictureBox
    Friend WithEvents Design3Box As System.Windows.Forms.PictureBox
    Friend WithEvents Design2Box As System.Windows.Forms.PictureBox
    Friend WithEvents Design1Box As System.Windows.Forms.PictureBox
    Friend WithEvents InfoTab As System.Windows.Forms.TabPage
    Friend WithEvents InfoVersionLabel As System.Windows.Forms.Label
    Friend WithEvents InfoNameLabel As System.Windows.Forms.Label
    Friend WithEvents InfoNameCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents InfoVersionCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents InfoExeCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents InfoDataFolderCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents InfoSettingsFileCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents MemoWindowGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TopMostCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ResidentGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ResidentCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TemplateGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TemplateNameLabel As System.Windows.Forms.Label
    Friend WithEvents TemplateTextLabel As System.Windows.Forms.Label
    Friend WithEvents TemplateNameBox As System.Windows.Forms.TextBox
    Friend WithEvents TemplateTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents TemplateNumberLabel As System.Windows.Forms.Label
    Friend WithEvents TemplateNumberCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents DateFormatGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DateSeparatorGroup As System.Windows.Forms.GroupBox
    Friend WithEvents HyphenRadio As System.Windows.Forms.RadioButton
    Friend WithEvents SlashRadio As System.Windows.Forms.RadioButton
    Friend WithEvents CalendarGroup As System.Windows.Forms.GroupBox
    Friend WithEvents WesternYearRadio As System.Windows.Forms.RadioButton
    Friend WithEvents JapaneseEraRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ZeroPadCheck As System.Windows.Forms.CheckBox
    Friend WithEvents KanjiDateRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DatePreviewLabel As System.Windows.Forms.Label
    Friend WithEvents PreviewCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents FullWidthCheck As System.Windows.Forms.CheckBox
    Friend WithEvents WeekdayCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ClockGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Clock24Radio As System.Windows.Forms.RadioButton
    Friend WithEvents TimeSeparatorGroup As System.Windows.Forms.GroupBox
    Friend WithEvents KanjiTimeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ColonTimeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents AmPmGroup As System.Windows.Forms.GroupBox
    Friend WithEvents JapaneseAmPmRadio As System.Windows.Forms.RadioButton
    Friend WithEvents EnglishAmPmRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Clock12Radio As System.Windows.Forms.RadioButton
    Friend WithEvents AddTimeCheck As System.Windows.Forms.CheckBox
    Friend WithEvents StickyNoteTab As System.Windows.Forms.TabPage
    Friend WithEvents TitleLineGroup As System.Windows.Forms.GroupBox

End Class
End Namespace
