Namespace App
Partial Public Class OptionsForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Slot1ZeroRadio As System.Windows.Forms.RadioButton
    Friend WithEvents OptionsPanel As System.Windows.Forms.Panel
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents Slot7ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PathLabel As System.Windows.Forms.Label
    Friend WithEvents FolderLabel As System.Windows.Forms.Label
    Friend WithEvents FileLabel As System.Windows.Forms.Label
    Friend WithEvents Slot7OneRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot7ZeroRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents ThemeLabel As System.Windows.Forms.Label
    Friend WithEvents FontLabel As System.Windows.Forms.Label
    Friend WithEvents Slot8ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ShortcutLabel As System.Windows.Forms.Label
    Friend WithEvents DelayLabel As System.Windows.Forms.Label
    Friend WithEvents TimeoutLabel As System.Windows.Forms.Label
    Friend WithEvents Slot8OneRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot8ZeroRadio As System.Windows.Forms.RadioButton
    Friend WithEvents PlaybackGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SpeedLabel As System.Windows.Forms.Label
    Friend WithEvents AutoStartCheck As System.Windows.Forms.CheckBox
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents HelpLink As System.Windows.Forms.LinkLabel
    Friend WithEvents AboutLink As System.Windows.Forms.LinkLabel
    Friend WithEvents NameLabel2 As System.Windows.Forms.Label
    Friend WithEvents PriorityLabel As System.Windows.Forms.Label
    Friend WithEvents LanguageLabel As System.Windows.Forms.Label
    Friend WithEvents FormatLabel As System.Windows.Forms.Label
    Friend WithEvents GeneralTab3 As System.Windows.Forms.TabPage
    Friend WithEvents TitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FontGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ColorLabel As System.Windows.Forms.Label
    Friend WithEvents PreviewPanel As System.Windows.Forms.Panel
    Friend WithEvents SizeLabel As System.Windows.Forms.Label
    Friend WithEvents WeightLabel As System.Windows.Forms.Label
    Friend WithEvents SpacingLabel As System.Windows.Forms.Label
    Friend WithEvents IndentLabel As System.Windows.Forms.Label
    Friend WithEvents MarginLabel As System.Windows.Forms.Label
    Friend WithEvents BorderLabel As System.Windows.Forms.Label
    Friend WithEvents ShadowLabel As System.Windows.Forms.Label
    Friend WithEvents OpacityLabel As System.Windows.Forms.Label
    Friend WithEvents SwatchPanel As System.Windows.Forms.Panel
    Friend WithEvents GridLabel As System.Windows.Forms.Label
    Friend WithEvents RulerLabel As System.Windows.Forms.Label
    Friend WithEvents ZoomLabel As System.Windows.Forms.Label
    Friend WithEvents ScaleLabel As System.Windows.Forms.Label
    Friend WithEvents RotationLabel As System.Windows.Forms.Label
    Friend WithEvents Slot0ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Slot0ZeroRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot0OneRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot1ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Slot1OneRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot2ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Slot2ZeroRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot2OneRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot3ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Slot3ZeroRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot3OneRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot4ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Slot4ZeroRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot4OneRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot5ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Slot5ZeroRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot5OneRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot6ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Slot6ZeroRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot6OneRadio As System.Windows.Forms.RadioButton
    Friend WithEvents LockOptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OffsetZeroRadio As System.Windows.Forms.RadioButton
    Friend WithEvents OffsetMinusRadio As System.Windows.Forms.RadioButton
    Friend WithEvents OffsetPlusRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FlagOnRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FlagOffRadio As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Each swatch stores its theme number, 1 to 8, and applies the scheme at once. A click comes
    ''' only from the user, so these handlers need no _initialized guard.
    ''' </summary>
    Private Sub SetModeOne(ByVal sender As Object, ByVal e As EventArgs) Handles ScreenshotBox.Click
        AppSettings.ThemeId = 1
        AppSettings.ApplyColorScheme()
    End Sub

    Private Sub SetModeTwo(ByVal sender As Object, ByVal e As EventArgs) Handles HeaderBox.Click
        AppSettings.ThemeId = 2
        AppSettings.ApplyColorScheme()
    End Sub

    Private Sub SetModeThree(ByVal sender As Object, ByVal e As EventArgs) Handles FooterBox.Click
        AppSettings.ThemeId = 3
        AppSettings.ApplyColorScheme()
    End Sub

    Private Sub SetModeFour(ByVal sender As Object, ByVal e As EventArgs) Handles BannerBox.Click
        AppSettings.ThemeId = 4
        AppSettings.ApplyColorScheme()
    End Sub

    Private Sub SetModeFive(ByVal sender As Object, ByVal e As EventArgs) Handles ThumbnailBox.Click
        AppSettings.ThemeId = 5
        AppSettings.ApplyColorScheme()
    End Sub

    Private Sub SetModeSix(ByVal sender As Object, ByVal e As EventArgs) Handles PreviewBox.Click
        AppSettings.ThemeId = 6
        AppSettings.ApplyColorScheme()
    End Sub

    Private Sub SetModeSeven(ByVal sender As Object, ByVal e As EventArgs) Handles IconBox.Click
        AppSettings.ThemeId = 7
        AppSettings.ApplyColorScheme()
    End Sub

    Private Sub SetModeEight(ByVal sender As Object, ByVal e As EventArgs) Handles LogoBox.Click
        AppSettings.ThemeId = 8
        AppSettings.ApplyColorScheme()
    End Sub

    ''' <summary>
    ''' Saves and refreshes the main window only in settings mode, and only while the main window is
    ''' visible. Settings are saved before the main window reloads them, so it picks up the values
    ''' chosen here.
    ''' </summary>
    Private Sub HandleFormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' In version mode this window shows no editable settings, so nothing is saved.
        If AppSettings.ReadOnlyMode Then Return
        ' When the main window is hidden, nothing is saved or reloaded here.
        If My.Forms.MainForm.Visible Then
            PageFiles.SaveAppSettings()
            My.Forms.MainForm.LoadSettings()
            PageCache.LoadCategories(AppSettings.CategoryFolder)
            With My.Forms.MainForm
                PageCache.LoadPageCategory(.CategoryComboBox, AppSettings.CurrentPage)
            End With
        End If
    End Sub

    ''' <summary>
    ''' ReadOnlyMode picks the mode. True shows only the version panel, and False shows the settings
    ''' tabs.
    ''' </summary>
    Private Sub LoadSettings(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If True = AppSettings.ReadOnlyMode Then
            Me.Text = "バージョン"
            Me.ContentPanel2.Visible = True
            Me.SettingsTabs.Visible = False
        Else
            Me.Text = "設定"
            Me.ContentPanel2.Visible = False
            Me.SettingsTabs.Visible = True
        End If
        ' AutoStartCheck further down shows SavedRtbLanguageOption, the RTB_LO value saved for the next start,
        ' which may differ from the RtbLanguageOption in use here.
        Me.NotesBox.LanguageOption = CType(AppSettings.RtbLanguageOption, RichTextBoxLanguageOptions)
        Me.NoteLabel3.Text = System.Reflection.Assembly.GetExecutingAssembly.Location
        Me.TotalLabel.Text = System.Reflection.Assembly.GetExecutingAssembly.Location
        Me.LimitLabel2.Text = AppSettings.BaseFolder
        Me.TimeLabel.Text = AppSettings.BaseFolder
        Me.PrefixLabel.Text = AppSettings.BaseFolder & "\" & AppSettings.SettingsFileName
        Me.StateLabel.Text = AppSettings.BaseFolder & "\" & AppSettings.SettingsFileName
        Me.SettingsTabs.Top = 12
        Me.SettingsTabs.Left = 12
        ' Both saves run before the NoteSettings values below are read into the controls.
        PageFiles.SaveWindowSettings()
        PageFiles.SaveFusenList()
        With Me.LanguageCombo
            ' Forcing index 0 makes .Text the first item. Only the texts "01" to "05" are matched,
            ' mapping to TemplateNames(0) to TemplateNames(4). Any other text leaves SearchBox
            ' unchanged.
            .SelectedIndex = 0
            Select Case .Text
                Case "01"
                    SearchBox.Text = AppSettings.TemplateNames(0)
                Case "02"
                    SearchBox.Text = AppSettings.TemplateNames(1)
                Case "03"
                    SearchBox.Text = AppSettings.TemplateNames(2)
                Case "04"
                    SearchBox.Text = AppSettings.TemplateNames(3)
                Case "05"
                    SearchBox.Text = AppSettings.TemplateNames(4)
            End Select
        End With
        ' Values other than 2 and 32 leave AutoStartCheck at its designer state.
        Select Case AppSettings.SavedRtbLanguageOption
            Case 2
                Me.AutoStartCheck.Checked = False
            Case 32
                Me.AutoStartCheck.Checked = True
        End Select
        Me.HintLabel.Text = AppSettings.Version
        Me.NameLabel3.Text = AppSettings.Version
        Me.ErrorLabel.Text = AppSettings.WindowCaption
        Me.ValueLabel2.Text = AppSettings.WindowCaption
        Me.ScaleInput.Value = AppSettings.IndexTabHeight
        Me.AutoSaveCheck.Checked = AppSettings.AlwaysOnTop
        Me.ShowHiddenCheck.Checked = AppSettings.IsResident
        ' While loading, ApplyVisibilityOption returns early, so the enabled state that depends on
        ' ShowHiddenCheck must be set here directly.
        Me.AutoCheckBox.Enabled = Me.ShowHiddenCheck.Checked
        Me.LockOptionsGroup.Enabled = Me.ShowHiddenCheck.Checked
        Me.AutoCheckBox.Checked = AppSettings.FastOpen
        Me.ScaleCheckBox.Checked = AppSettings.FindListAllSave
        ' WrapCheck and BlueRadio are read only after this call, so it must come before the
        ' enabling code that follows.
        Me.DecodeDisplayOptions()
        If Me.WrapCheck.Checked Then
            Me.PaddingGroup.Enabled = True
            Me.MarginGroup.Enabled = True
        Else
            Me.PaddingGroup.Enabled = False
            Me.MarginGroup.Enabled = False
        End If
        If Me.BlueRadio.Checked Then
            Me.BorderGroup.Enabled = True
        Else
            Me.BorderGroup.Enabled = False
        End If
        ' The same refresh follows every EncodeDisplayOptions call in the handlers below.
        Me.WidthLabel.Text = AppSettings.FormatCurrentDate()
        Me.EnableCheckBox.Checked = AppSettings.SizeMoveGuard
        Me.ThresholdUpDown.Value = PageCache.NoteSettings.Height
        Me.NumberInputThree.Value = PageCache.NoteSettings.Width
        Me.NumberInputOne.Value = PageCache.NoteSettings.Opacity
        Me.NumberInputTwo.Value = PageCache.NoteSettings.ColumnSpace
        Me.IntervalNumeric.Value = AppSettings.OpacityPercent
        Me.EmptyStateLabel.Font = PageCache.CurrentFont.CurrentFontObject
        Me.UpdateFontLabel()
        Me.PictureOne.BackColor = AppSettings.ParseColor(PageCache.NoteSettings.Color)
        ' In these Select blocks, a stored value that matches no Case leaves every radio in the
        ' group at its designer state.
        Select Case PageCache.NoteSettings.ColorMode
            Case 1
                Me.RadioFour.Checked = True
            Case 2
                Me.RadioThree.Checked = True
        End Select
        Select Case PageCache.NoteSettings.TopMostMode
            Case 0
                Me.OffsetZeroRadio.Checked = True
            Case -1
                Me.OffsetMinusRadio.Checked = True
            Case 1
                Me.OffsetPlusRadio.Checked = True
        End Select
        If True = PageCache.NoteSettings.AutoScrollBar Then
            Me.FlagOnRadio.Checked = True
        Else
            Me.FlagOffRadio.Checked = True
        End If
        ' The two check boxes are packed as decimal digits: the ones digit is ShowHiddenCheckBox
        ' and the tens digit is AutoSaveCheckBox. For example, 10 means hidden off and auto-save
        ' on. Any value other than 0, 1, 10 or 11 leaves both boxes at their designer state.
        Select Case PageCache.NoteSettings.SortMode
            Case 0
                Me.ShowHiddenCheckBox.Checked = False
                Me.AutoSaveCheckBox.Checked = False
            Case 1
                Me.ShowHiddenCheckBox.Checked = True
                Me.AutoSaveCheckBox.Checked = False
            Case 10
                Me.ShowHiddenCheckBox.Checked = False
                Me.AutoSaveCheckBox.Checked = True
            Case 11
                Me.ShowHiddenCheckBox.Checked = True
                Me.AutoSaveCheckBox.Checked = True
        End Select
        Select Case PageCache.NoteSettings.TitleLineView
            Case 1
                Me.RadioOne.Checked = True
            Case 2
                Me.RadioTwo.Checked = True
        End Select
        Select Case PageCache.NoteSettings.CornerDesign
            Case 0
                Me.ThirteenthOptionRadio.Checked = True
            Case 1
                Me.TwelfthOptionRadio.Checked = True
            Case 2
                Me.EleventhOptionRadio.Checked = True
            Case 3
                Me.TenthOptionRadio.Checked = True
        End Select
        Me.ShowCheckBox.Checked = AppSettings.KeyInputSave
        ' Any nonzero value selects the "One" radio for the slot. Slots 0 to 8 are read, so
        ' HotKeyModes and HotKeyNames need at least nine entries.
        If 0 = AppSettings.HotKeyModes(0) Then
            Me.Slot0ZeroRadio.Checked = True
        Else
            Me.Slot0OneRadio.Checked = True
        End If
        Me.Slot0ComboBox.Text = AppSettings.HotKeyNames(0)
        If 0 = AppSettings.HotKeyModes(1) Then
            Me.Slot1ZeroRadio.Checked = True
        Else
            Me.Slot1OneRadio.Checked = True
        End If
        Me.Slot1ComboBox.Text = AppSettings.HotKeyNames(1)
        If 0 = AppSettings.HotKeyModes(2) Then
            Me.Slot2ZeroRadio.Checked = True
        Else
            Me.Slot2OneRadio.Checked = True
        End If
        Me.Slot2ComboBox.Text = AppSettings.HotKeyNames(2)
        If 0 = AppSettings.HotKeyModes(3) Then
            Me.Slot3ZeroRadio.Checked = True
        Else
            Me.Slot3OneRadio.Checked = True
        End If
        Me.Slot3ComboBox.Text = AppSettings.HotKeyNames(3)
        If 0 = AppSettings.HotKeyModes(4) Then
            Me.Slot4ZeroRadio.Checked = True
        Else
            Me.Slot4OneRadio.Checked = True
        End If
        Me.Slot4ComboBox.Text = AppSettings.HotKeyNames(4)
        If 0 = AppSettings.HotKeyModes(5) Then
            Me.Slot5ZeroRadio.Checked = True
        Else
            Me.Slot5OneRadio.Checked = True
        End If
        Me.Slot5ComboBox.Text = AppSettings.HotKeyNames(5)
        If 0 = AppSettings.HotKeyModes(6) Then
            Me.Slot6ZeroRadio.Checked = True
        Else
            Me.Slot6OneRadio.Checked = True
        End If
        Me.Slot6ComboBox.Text = AppSettings.HotKeyNames(6)
        If 0 = AppSettings.HotKeyModes(7) Then
            Me.Slot7ZeroRadio.Checked = True
        Else
            Me.Slot7OneRadio.Checked = True
        End If
        Me.Slot7ComboBox.Text = AppSettings.HotKeyNames(7)
        If 0 = AppSettings.HotKeyModes(8) Then
            Me.Slot8ZeroRadio.Checked = True
        Else
            Me.Slot8OneRadio.Checked = True
        End If
        Me.Slot8ComboBox.Text = AppSettings.HotKeyNames(8)
        Me.LimitNumeric.Value = AppSettings.ContentsSortCount
        ' Modes 0 and 1 enable ScopeGroup, and mode 2 enables OutputGroup2 instead. Any other
        ' value leaves both groups as designed.
        Select Case AppSettings.ContentsSortMode
            Case 0
                Me.ThirdOptionRadio.Checked = True
                Me.ScopeGroup.Enabled = True
                Me.OutputGroup2.Enabled = False
            Case 1
                Me.FourthOptionRadio.Checked = True
                Me.ScopeGroup.Enabled = True
                Me.OutputGroup2.Enabled = False
            Case 2
                Me.SixthOptionRadio.Checked = True
                Me.ScopeGroup.Enabled = False
                Me.OutputGroup2.Enabled = True
        End Select
        Select Case AppSettings.ContentsStartRange
            Case 0
                Me.SeventhOptionRadio.Checked = True
            Case 1
                Me.EighthOptionRadio.Checked = True
        End Select
        Select Case AppSettings.ContentsTitleMode
            Case 0
                Me.FifthOptionRadio.Checked = True
            Case 1
                Me.NinthOptionRadio.Checked = True
        End Select
        Select Case AppSettings.FindSortOrder
            Case 0
                Me.FirstOptionRadio.Checked = True
            Case 1
                Me.SecondOptionRadio.Checked = True
        End Select
        ' The path is TemplateFolder followed by the combo text and ".rtf", for example TemplateFolder
        ' & "01.rtf". The file is read as Shift JIS. When it is missing, the box is cleared rather
        ' than left with older content.
        If True = System.IO.File.Exists(AppSettings.TemplateFolder & LanguageCombo.Text & ".rtf") Then
            Me.NotesBox.Rtf = AppSettings.ReadFileShiftJis(AppSettings.TemplateFolder & LanguageCombo.Text & ".rtf")
        Else
            Me.NotesBox.Clear()
        End If
        Me.ReadmeLabel.Text = ""
        Me.TitleTextBox.Text = PageCache.ReadCategoriesText(AppSettings.CategoryFolder)
        ' _initialized is set only after every control is filled. The CheckedChanged handlers
        ' below return while it is False, so loading values into the controls does not write them
        ' back to AppSettings, save the file or change other windows.
        Me._initialized = True
        ' TopMost is set last, once the window is fully populated.
        Me.TopMost = True
    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As EventArgs) Handles ConfirmButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The check box named AutoSaveCheck drives AlwaysOnTop, which is applied as the main window's
    ''' TopMost.
    ''' </summary>
    Private Sub ApplyTopMost(ByVal sender As Object, ByVal e As EventArgs) Handles AutoSaveCheck.CheckedChanged
        If True <> Me._initialized Then Return
        AppSettings.AlwaysOnTop = Me.AutoSaveCheck.Checked
        My.Forms.MainForm.TopMost = AppSettings.AlwaysOnTop
    End Sub

    ''' <summary>
    ''' Unlike most options, this one is saved at once and pushed to MouldingForm without waiting
    ''' for the window to close.
    ''' </summary>
    Private Sub ApplyVisibilityOption(ByVal sender As Object, ByVal e As EventArgs) Handles ShowHiddenCheck.CheckedChanged
        If True <> Me._initialized Then Return
        AppSettings.IsResident = Me.ShowHiddenCheck.Checked
        If True = AppSettings.IsResident Then
            DirectCast(My.Forms.MainForm, MouldingForm).ReadOnlyLabel4.Visible = True
            Me.AutoCheckBox.Enabled = True
            Me.LockOptionsGroup.Enabled = True
        Else
            DirectCast(My.Forms.MainForm, MouldingForm).ReadOnlyLabel4.Visible = False
            Me.AutoCheckBox.Enabled = False
            Me.LockOptionsGroup.Enabled = False
        End If
        PageFiles.SaveAppSettings()
        My.Forms.MainForm.Refresh()
    End Sub

    Private Sub ApplyEditMode(ByVal sender As Object, ByVal e As EventArgs) Handles LargeRadio.CheckedChanged
        ' CheckedChanged fires on the radio that loses the check and on the one that gains it.
        ' Returning for the unchecked one makes EncodeDisplayOptions run once per switch.
        If True <> Me._initialized OrElse False = Me.LargeRadio.Checked Then Return
        Me.EncodeDisplayOptions()
        WidthLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

    Private Sub ApplyCaptureMode(ByVal sender As Object, ByVal e As EventArgs) Handles LeftRadio.CheckedChanged
        If True <> Me._initialized OrElse False = Me.LeftRadio.Checked Then Return
        Me.EncodeDisplayOptions()
        WidthLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

    Private Sub ApplyNoticeMode(ByVal sender As Object, ByVal e As EventArgs) Handles MediumRadio.CheckedChanged
        If True <> Me._initialized OrElse False = Me.MediumRadio.Checked Then Return
        Me.EncodeDisplayOptions()
        WidthLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

    Private Sub ApplyRepeatMode(ByVal sender As Object, ByVal e As EventArgs) Handles SmallRadio.CheckedChanged
        If True <> Me._initialized OrElse False = Me.SmallRadio.Checked Then Return
        Me.EncodeDisplayOptions()
        WidthLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

    Private Sub ApplyAutoMode(ByVal sender As Object, ByVal e As EventArgs) Handles RightRadio.CheckedChanged
        If True <> Me._initialized OrElse False = Me.RightRadio.Checked Then Return
        Me.EncodeDisplayOptions()
        WidthLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

    ''' <summary>
    ''' Unlike the radio handlers, the check boxes re-encode on both checking and unchecking.
    ''' </summary>
    Private Sub SyncPreview(ByVal sender As Object, ByVal e As EventArgs) Handles CompactCheck.CheckedChanged
        If True <> Me._initialized Then Return
        Me.EncodeDisplayOptions()
        WidthLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

    Private Sub SyncStyle(ByVal sender As Object, ByVal e As EventArgs) Handles ExpandCheck.CheckedChanged
        If True <> Me._initialized Then Return
        Me.EncodeDisplayOptions()
        WidthLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

    Private Sub SyncFormat(ByVal sender As Object, ByVal e As EventArgs) Handles CollapseCheck.CheckedChanged
        If True <> Me._initialized Then Return
        Me.EncodeDisplayOptions()
        WidthLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

End Class
End Namespace
