' Loads saved application and note settings into the options form's controls when it opens, and
' applies or stores changes as the user edits them. LoadSettings fills the controls from
' AppSettings and PageCache and sets _initialized only as its last setting step. The
' CheckedChanged handlers return until that flag is set, so values assigned during loading do not
' re-encode, save or push anything to the main window. Theme boxes reapply colours at once,
' date-format controls re-encode the format and refresh the preview, and ResidentCheck saves
' immediately. Other changes are saved in HandleFormClosed, and only when the form is not in
' ReadOnlyMode and the main window is visible.
Namespace App
Partial Public Class OptionsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls are declared WithEvents so the Handles clauses below can bind to them. Each
    ''' hot-key slot from 0 to 8 has a combo box holding its name and a pair of radios reflecting
    ''' its HotKeyModes entry.
    ''' </summary>
    Friend WithEvents Slot1CtrlShiftRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot7Panel As System.Windows.Forms.Panel
    Friend WithEvents Slot7Label As System.Windows.Forms.Label
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents Slot7ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PathLabel As System.Windows.Forms.Label
    Friend WithEvents FolderLabel As System.Windows.Forms.Label
    Friend WithEvents FileLabel As System.Windows.Forms.Label
    Friend WithEvents Slot7CtrlAltRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot7CtrlShiftRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot8Panel As System.Windows.Forms.Panel
    Friend WithEvents Slot8Label As System.Windows.Forms.Label
    Friend WithEvents FontLabel As System.Windows.Forms.Label
    Friend WithEvents Slot8ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ShortcutLabel As System.Windows.Forms.Label
    Friend WithEvents DelayLabel As System.Windows.Forms.Label
    Friend WithEvents TimeoutLabel As System.Windows.Forms.Label
    Friend WithEvents Slot8CtrlAltRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot8CtrlShiftRadio As System.Windows.Forms.RadioButton
    Friend WithEvents PlaybackGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SpeedLabel As System.Windows.Forms.Label
    Friend WithEvents NoAutoFontCheck As System.Windows.Forms.CheckBox
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents PanelHomepageLink As System.Windows.Forms.LinkLabel
    Friend WithEvents InfoHomepageLink As System.Windows.Forms.LinkLabel
    Friend WithEvents NameLabel2 As System.Windows.Forms.Label
    Friend WithEvents PriorityLabel As System.Windows.Forms.Label
    Friend WithEvents LanguageLabel As System.Windows.Forms.Label
    Friend WithEvents FormatLabel As System.Windows.Forms.Label
    Friend WithEvents CategoryTab As System.Windows.Forms.TabPage
    Friend WithEvents CategoryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CategoryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents CategoryHintLabel As System.Windows.Forms.Label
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
    Friend WithEvents Slot0CtrlShiftRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot0CtrlAltRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot1ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Slot1CtrlAltRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot2ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Slot2CtrlShiftRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot2CtrlAltRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot3ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Slot3CtrlShiftRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot3CtrlAltRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot4ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Slot4CtrlShiftRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot4CtrlAltRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot5ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Slot5CtrlShiftRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot5CtrlAltRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot6ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Slot6CtrlShiftRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Slot6CtrlAltRadio As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' HotKeyGroup's Enabled state tracks ResidentCheck, both in LoadSettings and in
    ''' ApplyResidentOption.
    ''' </summary>
    Friend WithEvents HotKeyGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These three radios reflect NoteSettings.TopMostMode, where 0 is off, -1 is on and 1 is
    ''' desktop.
    ''' </summary>
    Friend WithEvents TopMostOffRadio As System.Windows.Forms.RadioButton
    Friend WithEvents TopMostOnRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DesktopRadio As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Exactly one of these two radios is checked by LoadSettings, because AutoScrollBar is tested
    ''' as a plain True or False.
    ''' </summary>
    Friend WithEvents ScrollBarOnRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ScrollBarOffRadio As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' LoadSettings raises no Click, so these theme handlers, unlike the CheckedChanged handlers
    ''' further down, need no _initialized guard.
    ''' </summary>
    Private Sub SetDesignOne(ByVal sender As Object, ByVal e As EventArgs) Handles Design1Box.Click
        ' ApplyColorScheme reads ThemeId, so it must be assigned first. Across the eight boxes,
        ' ThemeId runs from 1 to 8.
        AppSettings.ThemeId = 1
        AppSettings.ApplyColorScheme()
    End Sub

    Private Sub SetDesignTwo(ByVal sender As Object, ByVal e As EventArgs) Handles Design2Box.Click
        AppSettings.ThemeId = 2
        AppSettings.ApplyColorScheme()
    End Sub

    Private Sub SetDesignThree(ByVal sender As Object, ByVal e As EventArgs) Handles Design3Box.Click
        AppSettings.ThemeId = 3
        AppSettings.ApplyColorScheme()
    End Sub

    Private Sub SetDesignFour(ByVal sender As Object, ByVal e As EventArgs) Handles Design4Box.Click
        AppSettings.ThemeId = 4
        AppSettings.ApplyColorScheme()
    End Sub

    Private Sub SetDesignFive(ByVal sender As Object, ByVal e As EventArgs) Handles Design5Box.Click
        AppSettings.ThemeId = 5
        AppSettings.ApplyColorScheme()
    End Sub

    Private Sub SetDesignSix(ByVal sender As Object, ByVal e As EventArgs) Handles Design6Box.Click
        AppSettings.ThemeId = 6
        AppSettings.ApplyColorScheme()
    End Sub

    Private Sub SetDesignSeven(ByVal sender As Object, ByVal e As EventArgs) Handles Design7Box.Click
        AppSettings.ThemeId = 7
        AppSettings.ApplyColorScheme()
    End Sub

    Private Sub SetDesignEight(ByVal sender As Object, ByVal e As EventArgs) Handles Design8Box.Click
        AppSettings.ThemeId = 8
        AppSettings.ApplyColorScheme()
    End Sub

    ''' <summary>
    ''' In ReadOnlyMode the form only showed version information and nothing was editable, so
    ''' nothing is saved. Otherwise the work happens only while the main window is visible. When it
    ''' is hidden, edits not already saved by ApplyResidentOption stay unwritten.
    ''' </summary>
    Private Sub HandleFormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If AppSettings.ReadOnlyMode Then Return
        If My.Forms.MainForm.Visible Then
            ' Saving comes first, so the main window's reload and the category reload that follow
            ' run after the edited values are written.
            PageFiles.SaveAppSettings()
            My.Forms.MainForm.LoadSettings()
            ' Categories are reloaded from CategoryFolder before LoadPageCategory, which then
            ' fills the main window's CategoryComboBox for the current page.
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
            ' Only one of VersionPanel and SettingsTabs is shown, and the form title is set to
            ' match the mode.
            Me.Text = "バージョン"
            Me.VersionPanel.Visible = True
            Me.SettingsTabs.Visible = False
        Else
            Me.Text = "設定"
            Me.VersionPanel.Visible = False
            Me.SettingsTabs.Visible = True
        End If
        ' NoAutoFontCheck further down shows SavedRtbLanguageOption, the RTB_LO value saved for the next start,
        ' which may differ from the RtbLanguageOption in use here.
        Me.TemplateTextBox.LanguageOption = CType(AppSettings.RtbLanguageOption, RichTextBoxLanguageOptions)
        ' The executable path, data folder, settings file, version and name are each written to
        ' two labels. One is on the version panel and one is on the settings tabs, so whichever is
        ' visible shows the same values.
        Me.PanelExeLabel.Text = System.Reflection.Assembly.GetExecutingAssembly.Location
        Me.InfoExeLabel.Text = System.Reflection.Assembly.GetExecutingAssembly.Location
        Me.PanelDataFolderLabel.Text = AppSettings.BaseFolder
        Me.InfoDataFolderLabel.Text = AppSettings.BaseFolder
        ' The path joins BaseFolder and SettingsFileName with one backslash. For example, a
        ' BaseFolder of C:\Data and a name of x.ini give C:\Data\x.ini. A BaseFolder that already
        ' ends in a backslash would produce a doubled separator.
        Me.PanelSettingsFileLabel.Text = AppSettings.BaseFolder & "\" & AppSettings.SettingsFileName
        Me.InfoSettingsFileLabel.Text = AppSettings.BaseFolder & "\" & AppSettings.SettingsFileName
        ' SettingsTabs is placed at 12,12 at run time, whatever its designer position.
        Me.SettingsTabs.Top = 12
        Me.SettingsTabs.Left = 12
        ' Both saves run before the NoteSettings values below are read into the controls.
        PageFiles.SaveWindowSettings()
        PageFiles.SaveFusenList()
        With Me.TemplateNumberCombo
            ' Forcing index 0 makes .Text the first item. Only the texts "01" to "05" are matched,
            ' mapping to TemplateNames(0) to TemplateNames(4). Any other text leaves TemplateNameBox
            ' unchanged.
            .SelectedIndex = 0
            Select Case .Text
                Case "01"
                    TemplateNameBox.Text = AppSettings.TemplateNames(0)
                Case "02"
                    TemplateNameBox.Text = AppSettings.TemplateNames(1)
                Case "03"
                    TemplateNameBox.Text = AppSettings.TemplateNames(2)
                Case "04"
                    TemplateNameBox.Text = AppSettings.TemplateNames(3)
                Case "05"
                    TemplateNameBox.Text = AppSettings.TemplateNames(4)
            End Select
        End With
        ' Values other than AutoFont and UIFonts leave NoAutoFontCheck at its designer state.
        Select Case AppSettings.SavedRtbLanguageOption
            Case RichTextBoxLanguageOptions.AutoFont
                Me.NoAutoFontCheck.Checked = False
            Case RichTextBoxLanguageOptions.UIFonts
                Me.NoAutoFontCheck.Checked = True
        End Select
        Me.InfoVersionLabel.Text = AppSettings.Version
        Me.PanelVersionLabel.Text = AppSettings.Version
        Me.InfoNameLabel.Text = AppSettings.WindowCaption
        Me.PanelNameLabel.Text = AppSettings.WindowCaption
        Me.IndexHeightInput.Value = AppSettings.IndexTabHeight
        ' Assigning Checked here may raise CheckedChanged, but ApplyTopMost and
        ' ApplyResidentOption return because _initialized is still False.
        Me.TopMostCheck.Checked = AppSettings.AlwaysOnTop
        Me.ResidentCheck.Checked = AppSettings.IsResident
        ' While loading, ApplyResidentOption returns early, so the enabled state that depends on
        ' ResidentCheck must be set here directly.
        Me.FastOpenCheck.Enabled = Me.ResidentCheck.Checked
        Me.HotKeyGroup.Enabled = Me.ResidentCheck.Checked
        Me.FastOpenCheck.Checked = AppSettings.FastOpen
        Me.FindListAllSaveCheck.Checked = AppSettings.FindListAllSave
        ' AddTimeCheck and Clock12Radio are read only after this call, so it must come before the
        ' enabling code that follows.
        Me.DecodeDateFormat()
        ' TimeSeparatorGroup and ClockGroup follow AddTimeCheck. AmPmGroup depends only on
        ' Clock12Radio and not on AddTimeCheck.
        If Me.AddTimeCheck.Checked Then
            Me.TimeSeparatorGroup.Enabled = True
            Me.ClockGroup.Enabled = True
        Else
            Me.TimeSeparatorGroup.Enabled = False
            Me.ClockGroup.Enabled = False
        End If
        If Me.Clock12Radio.Checked Then
            Me.AmPmGroup.Enabled = True
        Else
            Me.AmPmGroup.Enabled = False
        End If
        ' The same refresh follows every EncodeDateFormat call in the handlers below.
        Me.DatePreviewLabel.Text = AppSettings.FormatCurrentDate()
        Me.SizeMoveGuardCheck.Checked = AppSettings.SizeMoveGuard
        ' These size, opacity and spacing values come from PageCache.NoteSettings, while
        ' MemoOpacityInput uses AppSettings.OpacityPercent instead.
        Me.NoteHeightInput.Value = PageCache.NoteSettings.Height
        Me.NoteWidthInput.Value = PageCache.NoteSettings.Width
        Me.NoteOpacityInput.Value = PageCache.NoteSettings.Opacity
        Me.ColumnSpaceInput.Value = PageCache.NoteSettings.ColumnSpace
        Me.MemoOpacityInput.Value = AppSettings.OpacityPercent
        ' The sample label takes the current font object directly, and UpdateFontLabel runs after
        ' it is assigned.
        Me.FontSampleLabel.Font = PageCache.CurrentFont.CurrentFontObject
        Me.UpdateFontLabel()
        ' The stored note colour is converted by ParseColor and shown as the swatch's background
        ' colour.
        Me.NoteColorBox.BackColor = AppSettings.ParseColor(PageCache.NoteSettings.Color)
        ' ColorMode 1 is random colour and 2 is fixed colour. Any other value leaves both radios
        ' at their designer state.
        Select Case PageCache.NoteSettings.ColorMode
            Case 1
                Me.RandomColorRadio.Checked = True
            Case 2
                Me.FixedColorRadio.Checked = True
        End Select
        ' Note that "on" is stored as -1, not 2. Values outside 0, -1 and 1 check none of the
        ' three radios.
        Select Case PageCache.NoteSettings.TopMostMode
            Case 0
                Me.TopMostOffRadio.Checked = True
            Case -1
                Me.TopMostOnRadio.Checked = True
            Case 1
                Me.DesktopRadio.Checked = True
        End Select
        If True = PageCache.NoteSettings.AutoScrollBar Then
            Me.ScrollBarOnRadio.Checked = True
        Else
            Me.ScrollBarOffRadio.Checked = True
        End If
        ' The two check boxes are packed as decimal digits: the ones digit is SortByTitleCheck
        ' and the tens digit is SameSizeCheck. For example, 10 means sort by title off and same size
        ' on. Any value other than 0, 1, 10 or 11 leaves both boxes at their designer state.
        Select Case PageCache.NoteSettings.SortMode
            Case 0
                Me.SortByTitleCheck.Checked = False
                Me.SameSizeCheck.Checked = False
            Case 1
                Me.SortByTitleCheck.Checked = True
                Me.SameSizeCheck.Checked = False
            Case 10
                Me.SortByTitleCheck.Checked = False
                Me.SameSizeCheck.Checked = True
            Case 11
                Me.SortByTitleCheck.Checked = True
                Me.SameSizeCheck.Checked = True
        End Select
        ' TitleLineView 1 shows the title line and 2 hides it. Other values change neither radio.
        Select Case PageCache.NoteSettings.TitleLineView
            Case 1
                Me.TitleLineOnRadio.Checked = True
            Case 2
                Me.TitleLineOffRadio.Checked = True
        End Select
        ' CornerDesign runs from 0 to 3: normal, square, small round and large round. Values
        ' outside that range leave the corner radios as designed.
        Select Case PageCache.NoteSettings.CornerDesign
            Case 0
                Me.CornerNormalRadio.Checked = True
            Case 1
                Me.CornerSquareRadio.Checked = True
            Case 2
                Me.CornerSmallRoundRadio.Checked = True
            Case 3
                Me.CornerLargeRoundRadio.Checked = True
        End Select
        Me.KeyInputSaveCheck.Checked = AppSettings.KeyInputSave
        ' Any nonzero value selects the "One" radio for the slot. Slots 0 to 8 are read, so
        ' HotKeyModes and HotKeyNames need at least nine entries.
        If 0 = AppSettings.HotKeyModes(0) Then
            Me.Slot0CtrlShiftRadio.Checked = True
        Else
            Me.Slot0CtrlAltRadio.Checked = True
        End If
        ' Setting Text rather than SelectedIndex lets a saved name appear even if it is not among
        ' the combo's items.
        Me.Slot0ComboBox.Text = AppSettings.HotKeyNames(0)
        If 0 = AppSettings.HotKeyModes(1) Then
            Me.Slot1CtrlShiftRadio.Checked = True
        Else
            Me.Slot1CtrlAltRadio.Checked = True
        End If
        Me.Slot1ComboBox.Text = AppSettings.HotKeyNames(1)
        If 0 = AppSettings.HotKeyModes(2) Then
            Me.Slot2CtrlShiftRadio.Checked = True
        Else
            Me.Slot2CtrlAltRadio.Checked = True
        End If
        Me.Slot2ComboBox.Text = AppSettings.HotKeyNames(2)
        If 0 = AppSettings.HotKeyModes(3) Then
            Me.Slot3CtrlShiftRadio.Checked = True
        Else
            Me.Slot3CtrlAltRadio.Checked = True
        End If
        Me.Slot3ComboBox.Text = AppSettings.HotKeyNames(3)
        If 0 = AppSettings.HotKeyModes(4) Then
            Me.Slot4CtrlShiftRadio.Checked = True
        Else
            Me.Slot4CtrlAltRadio.Checked = True
        End If
        Me.Slot4ComboBox.Text = AppSettings.HotKeyNames(4)
        If 0 = AppSettings.HotKeyModes(5) Then
            Me.Slot5CtrlShiftRadio.Checked = True
        Else
            Me.Slot5CtrlAltRadio.Checked = True
        End If
        Me.Slot5ComboBox.Text = AppSettings.HotKeyNames(5)
        If 0 = AppSettings.HotKeyModes(6) Then
            Me.Slot6CtrlShiftRadio.Checked = True
        Else
            Me.Slot6CtrlAltRadio.Checked = True
        End If
        Me.Slot6ComboBox.Text = AppSettings.HotKeyNames(6)
        If 0 = AppSettings.HotKeyModes(7) Then
            Me.Slot7CtrlShiftRadio.Checked = True
        Else
            Me.Slot7CtrlAltRadio.Checked = True
        End If
        Me.Slot7ComboBox.Text = AppSettings.HotKeyNames(7)
        If 0 = AppSettings.HotKeyModes(8) Then
            Me.Slot8CtrlShiftRadio.Checked = True
        Else
            Me.Slot8CtrlAltRadio.Checked = True
        End If
        Me.Slot8ComboBox.Text = AppSettings.HotKeyNames(8)
        ' SortCountInput is filled before the sort-mode radios and does not depend on them.
        Me.SortCountInput.Value = AppSettings.ContentsSortCount
        ' Modes 0 and 1 enable NumberOrderGroup, and mode 2 enables ContentsFileGroup instead. Any other
        ' value leaves both groups as designed.
        Select Case AppSettings.ContentsSortMode
            Case 0
                ' Mode 0 is descending and mode 1 is ascending; both use the number-order group.
                Me.ContentsDescendingRadio.Checked = True
                Me.NumberOrderGroup.Enabled = True
                Me.ContentsFileGroup.Enabled = False
            Case 1
                Me.ContentsAscendingRadio.Checked = True
                Me.NumberOrderGroup.Enabled = True
                Me.ContentsFileGroup.Enabled = False
            Case 2
                Me.ContentsFileRadio.Checked = True
                Me.NumberOrderGroup.Enabled = False
                Me.ContentsFileGroup.Enabled = True
        End Select
        ' ContentsStartRange 0 checks FromLargestRadio and 1 checks FromSmallestRadio. Other
        ' values change neither.
        Select Case AppSettings.ContentsStartRange
            Case 0
                Me.FromLargestRadio.Checked = True
            Case 1
                Me.FromSmallestRadio.Checked = True
        End Select
        ' ContentsTitleMode 0 means an indexed list and 1 a plain list.
        Select Case AppSettings.ContentsTitleMode
            Case 0
                Me.IndexedListRadio.Checked = True
            Case 1
                Me.PlainListRadio.Checked = True
        End Select
        ' FindSortOrder 0 is ascending and 1 is descending, mapped onto the find-list radios.
        Select Case AppSettings.FindSortOrder
            Case 0
                Me.FindAscendingRadio.Checked = True
            Case 1
                Me.FindDescendingRadio.Checked = True
        End Select
        ' The path is TemplateFolder followed by the combo text and ".rtf", for example TemplateFolder
        ' & "01.rtf". The file is read as Shift JIS. When it is missing, the box is cleared rather
        ' than left with older content.
        If True = System.IO.File.Exists(AppSettings.TemplateFolder & TemplateNumberCombo.Text & ".rtf") Then
            Me.TemplateTextBox.Rtf = AppSettings.ReadFileShiftJis(AppSettings.TemplateFolder & TemplateNumberCombo.Text & ".rtf")
        Else
            Me.TemplateTextBox.Clear()
        End If
        ' Any backup status from an earlier opening of the form is cleared on each load.
        Me.BackupStatusLabel.Text = ""
        ' The category tab shows the category definitions as raw text read from CategoryFolder.
        Me.CategoryTextBox.Text = PageCache.ReadCategoriesText(AppSettings.CategoryFolder)
        ' From here on, every CheckedChanged handler in this form acts on user changes. This must
        ' stay after all control assignments, or loading would trigger saves and format encoding.
        Me._initialized = True
        ' TopMost is set after loading, so the options form stays above other windows, including a
        ' main window made TopMost by AlwaysOnTop.
        Me.TopMost = True
    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As EventArgs) Handles ConfirmButton.Click
        ' Closing raises FormClosed, so HandleFormClosed does the saving for this button as well.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The check box named TopMostCheck drives AlwaysOnTop, which is applied as the main window's
    ''' TopMost.
    ''' </summary>
    Private Sub ApplyTopMost(ByVal sender As Object, ByVal e As EventArgs) Handles TopMostCheck.CheckedChanged
        ' AlwaysOnTop is applied to the main window at once but not saved here. It is written by
        ' SaveAppSettings in HandleFormClosed.
        If True <> Me._initialized Then Return
        AppSettings.AlwaysOnTop = Me.TopMostCheck.Checked
        My.Forms.MainForm.TopMost = AppSettings.AlwaysOnTop
    End Sub

    Private Sub ApplyResidentOption(ByVal sender As Object, ByVal e As EventArgs) Handles ResidentCheck.CheckedChanged
        ' Unlike ApplyTopMost, this handler saves the settings straight away after updating
        ' IsResident.
        If True <> Me._initialized Then Return
        AppSettings.IsResident = Me.ResidentCheck.Checked
        ' ReadOnlyLabel4 on the main window, FastOpenCheck and HotKeyGroup all follow the resident
        ' state. FastOpenCheck keeps its Checked value while disabled; only Enabled changes.
        If True = AppSettings.IsResident Then
            My.Forms.MainForm.ReadOnlyLabel4.Visible = True
            Me.FastOpenCheck.Enabled = True
            Me.HotKeyGroup.Enabled = True
        Else
            My.Forms.MainForm.ReadOnlyLabel4.Visible = False
            Me.FastOpenCheck.Enabled = False
            Me.HotKeyGroup.Enabled = False
        End If
        ' The save runs after IsResident and the dependent controls are updated. Refresh then
        ' repaints the main window so the label change shows.
        PageFiles.SaveAppSettings()
        My.Forms.MainForm.Refresh()
    End Sub

    Private Sub OnWesternYearChecked(ByVal sender As Object, ByVal e As EventArgs) Handles WesternYearRadio.CheckedChanged
        ' CheckedChanged fires on the radio that loses the check and on the one that gains it.
        ' Returning for the unchecked one makes EncodeDateFormat run once per switch.
        If True <> Me._initialized OrElse False = Me.WesternYearRadio.Checked Then Return
        Me.EncodeDateFormat()
        DatePreviewLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

    Private Sub OnJapaneseEraChecked(ByVal sender As Object, ByVal e As EventArgs) Handles JapaneseEraRadio.CheckedChanged
        If True <> Me._initialized OrElse False = Me.JapaneseEraRadio.Checked Then Return
        Me.EncodeDateFormat()
        DatePreviewLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

    Private Sub OnSlashChecked(ByVal sender As Object, ByVal e As EventArgs) Handles SlashRadio.CheckedChanged
        If True <> Me._initialized OrElse False = Me.SlashRadio.Checked Then Return
        Me.EncodeDateFormat()
        DatePreviewLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

    Private Sub OnHyphenChecked(ByVal sender As Object, ByVal e As EventArgs) Handles HyphenRadio.CheckedChanged
        If True <> Me._initialized OrElse False = Me.HyphenRadio.Checked Then Return
        Me.EncodeDateFormat()
        DatePreviewLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

    Private Sub OnKanjiDateChecked(ByVal sender As Object, ByVal e As EventArgs) Handles KanjiDateRadio.CheckedChanged
        If True <> Me._initialized OrElse False = Me.KanjiDateRadio.Checked Then Return
        Me.EncodeDateFormat()
        DatePreviewLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

    ''' <summary>
    ''' Check boxes have no unchecked-state guard, because both states are real settings. Each
    ''' toggle raises one CheckedChanged and so one EncodeDateFormat call.
    ''' </summary>
    Private Sub OnZeroPadChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ZeroPadCheck.CheckedChanged
        If True <> Me._initialized Then Return
        Me.EncodeDateFormat()
        DatePreviewLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

    ''' <summary>
    ''' Like ZeroPadCheck, this re-encodes on every toggle once loading has finished.
    ''' </summary>
    Private Sub OnFullWidthChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FullWidthCheck.CheckedChanged
        If True <> Me._initialized Then Return
        Me.EncodeDateFormat()
        DatePreviewLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

    ''' <summary>
    ''' The weekday option re-encodes the whole date format, so the preview reflects every current
    ''' date control together.
    ''' </summary>
    Private Sub OnWeekdayChanged(ByVal sender As Object, ByVal e As EventArgs) Handles WeekdayCheck.CheckedChanged
        If True <> Me._initialized Then Return
        Me.EncodeDateFormat()
        DatePreviewLabel.Text = AppSettings.FormatCurrentDate()
    End Sub

End Class
End Namespace
