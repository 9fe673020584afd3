Imports System.IO

Namespace App
Partial Public Class OptionsForm
    Inherits Form

#Region "起動時の処理"
    '==================================================
    'プロパティのセット
    '==================================================
    '==================================================
#End Region

#Region "各種変数の設定値を更新する処理"

    '==================================================
    '「人物の印象」の設定値を更新する処理
    '==================================================
    Private Sub EncodeDateFormat()

        ' The result is a nine-character code with one digit per option, in a fixed order.
        ' DecodeDateFormat reads the digits back with Mid at positions 1 to 9, so moving, adding
        ' or removing a branch here shifts every later digit and must be matched there. Example:
        ' Western year, hyphen, time added, colon, 24-hour, English AM/PM, zero-pad on, full-width
        ' off, weekday on gives "010000010".
        Dim code As String = ""

        '名前を隠す
        If WesternYearRadio.Checked Then
            ' Position 1 is "0" only when WesternYearRadio is checked. Any other state, including
            ' no radio checked, writes "1", which the decoder turns into JapaneseEraRadio.
            code = "0"
        Else
            code = "1"
        End If

        '性格表示の設定
        If SlashRadio.Checked Then
            ' Position 2 is the only three-way digit: "0" for slash, "1" for hyphen, and "2" for
            ' anything else, which the decoder maps to KanjiDateRadio.
            code += "0"
        ElseIf HyphenRadio.Checked Then
            code += "1"
        Else
            code += "2"
        End If

        '長所1の設定
        If AddTimeCheck.Checked Then
            ' For check boxes, a checked box writes "0" and an unchecked box writes "1". This is
            ' the reverse of the usual true/false sense, and DecodeDateFormat keeps the same
            ' convention.
            code += "0"
        Else
            code += "1"
        End If


        '短所1の設定
        If ColonTimeRadio.Checked Then
            ' Position 4 is "0" for ColonTimeRadio. Otherwise it is "1", which decodes to
            ' KanjiTimeRadio.
            code += "0"
        Else
            code += "1"
        End If

        '写真を表示する
        If Clock24Radio.Checked Then
            ' Position 5 is "0" for Clock24Radio. Otherwise it is "1", which decodes to
            ' Clock12Radio.
            code += "0"
        Else
            code += "1"
        End If


        '顔写真をコピーする
        If EnglishAmPmRadio.Checked Then
            ' Position 6 is "0" for EnglishAmPmRadio. Otherwise it is "1", which decodes to
            ' JapaneseAmPmRadio.
            code += "0"
        Else
            code += "1"
        End If

        '長所2の設定
        If ZeroPadCheck.Checked Then
            ' Position 7 follows the inverted check-box rule: checked gives "0".
            code += "0"
        Else
            code += "1"
        End If

        '長所3の設定
        If FullWidthCheck.Checked Then
            ' Position 8 follows the same inverted check-box rule.
            code += "0"
        Else
            code += "1"
        End If

        '短所2の設定
        If WeekdayCheck.Checked Then
            ' Position 9 is the last digit, so a full code is always exactly nine characters long.
            code += "0"
        Else
            code += "1"
        End If

        ' The whole string replaces DateFormatCode in one assignment. Every handler that calls
        ' this method then refreshes DatePreviewLabel from AppSettings.FormatCurrentDate straight
        ' afterwards, so the encode must come first.
        AppSettings.DateFormatCode = code

    End Sub 'EncodeDateFormat
    '==================================================


    '各種変数を読み込む処理
    '==================================================
    Private Sub DecodeDateFormat()

        '名前を隠す
        If Mid(AppSettings.DateFormatCode, 1, 1) = "0" Then
            ' Mid is 1-based. It returns an empty result past the end of the text, so a code
            ' shorter than nine characters sends each missing position to its Else branch. Setting
            ' Checked here raises the CheckedChanged handlers below. Those handlers act only while
            ' _initialized is True, so calling this method in that state would re-encode the code
            ' and refresh the preview as each control flips.
            WesternYearRadio.Checked = True
        Else
            JapaneseEraRadio.Checked = True

        End If

        '性格表示の設定
        If Mid(AppSettings.DateFormatCode, 2, 1) = "0" Then
            ' Any digit other than "0" or "1" at position 2 selects KanjiDateRadio, which matches
            ' the "2" the encoder writes.
            SlashRadio.Checked = True
        ElseIf Mid(AppSettings.DateFormatCode, 2, 1) = "1" Then
            HyphenRadio.Checked = True
        Else
            KanjiDateRadio.Checked = True
        End If

        '長所1の設定
        If Mid(AppSettings.DateFormatCode, 3, 1) = "0" Then
            ' Check boxes are set explicitly both ways, because no sibling control would clear
            ' them the way a radio group does.
            AddTimeCheck.Checked = True
        Else
            AddTimeCheck.Checked = False
        End If

        '短所1の設定
        If Mid(AppSettings.DateFormatCode, 4, 1) = "0" Then
            ' Only the chosen radio button is set. Clearing its partner relies on the default
            ' AutoCheck behaviour and on both buttons sharing a container.
            ColonTimeRadio.Checked = True
        Else
            KanjiTimeRadio.Checked = True
        End If

        '写真を表示する（デフォルトはチェックがはずれている）
        If Mid(AppSettings.DateFormatCode, 5, 1) = "0" Then
            ' Positions 5 and 6 are restored on their own. The Enabled state of AmPmGroup,
            ' TimeSeparatorGroup and ClockGroup is not recomputed here.
            Clock24Radio.Checked = True
        Else
            Clock12Radio.Checked = True
        End If

        '顔写真をコピーする（デフォルトはチェックがはずれている）
        If Mid(AppSettings.DateFormatCode, 6, 1) = "0" Then
            EnglishAmPmRadio.Checked = True
        Else
            JapaneseAmPmRadio.Checked = True
        End If

        '長所1の設定
        If Mid(AppSettings.DateFormatCode, 7, 1) = "0" Then
            ' Positions 7 to 9 are all check boxes and follow the inverted rule, so "0" means
            ' checked.
            ZeroPadCheck.Checked = True
        Else
            ZeroPadCheck.Checked = False
        End If

        '長所2の設定
        If Mid(AppSettings.DateFormatCode, 8, 1) = "0" Then
            FullWidthCheck.Checked = True
        Else
            FullWidthCheck.Checked = False
        End If

        '短所1の設定
        If Mid(AppSettings.DateFormatCode, 9, 1) = "0" Then
            WeekdayCheck.Checked = True
        Else
            WeekdayCheck.Checked = False
        End If

    End Sub 'DecodeDateFormat
    '==================================================

#End Region

#Region "オブジェクトの可視化設定ここまで"

#Region "  ３．新規登録フォームのコントロール"


#Region "    1. メニュー項目"

#Region "      【２−１−１】「人物の印象」表示設定"

#Region "        ○「名前を隠す」のクリック処理"

    ''' <summary>
    ''' Toggling the time option enables or disables the time-separator and clock groups together.
    ''' Their digits are still written by EncodeDateFormat either way, so their last state is kept
    ''' while they are disabled.
    ''' </summary>
    Private Sub OnAddTimeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddTimeCheck.CheckedChanged

        ' While _initialized is False, this handler changes neither the groups nor the stored
        ' code.
        If _initialized = True Then

            If AddTimeCheck.Checked = True Then
                TimeSeparatorGroup.Enabled = True
                ClockGroup.Enabled = True
            Else
                TimeSeparatorGroup.Enabled = False
                ClockGroup.Enabled = False
            End If

            ' The code is encoded before the preview is formatted, so the label shows the state
            ' just chosen.
            EncodeDateFormat()
            DatePreviewLabel.Text = AppSettings.FormatCurrentDate()

        End If
    End Sub

#End Region

#Region "        ○「写真を別フォルダにコピーする」のクリック処理"

    ''' <summary>
    ''' CheckedChanged fires both on the radio being cleared and on the one being set. Returning on
    ''' the cleared one means a switch between 12-hour and 24-hour runs the body once, from the
    ''' newly checked radio.
    ''' </summary>
    Private Sub OnClock12Checked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Clock12Radio.CheckedChanged


        If _initialized = True Then

            If Clock12Radio.Checked = False Then
                Return
            End If


            ' Past the early return, Clock12Radio is checked, so this branch enables AmPmGroup.
            If Clock12Radio.Checked = True Then
                AmPmGroup.Enabled = True
            Else
                AmPmGroup.Enabled = False
            End If

            ' The 12-hour choice becomes digit "1" at position 5 of the code before the preview is
            ' refreshed.
            EncodeDateFormat()
            DatePreviewLabel.Text = AppSettings.FormatCurrentDate()

        End If

    End Sub

#End Region

#Region "        ○「写真を表示する」のクリック処理"

    ''' <summary>
    ''' This is the 24-hour counterpart. The body runs only for the radio that became checked.
    ''' </summary>
    Private Sub OnClock24Checked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Clock24Radio.CheckedChanged


        If _initialized = True Then

            If Clock24Radio.Checked = False Then
                Return
            End If

            ' AmPmGroup follows Clock12Radio rather than this radio. When the two share a
            ' container, Clock12Radio is now clear and the group is disabled.
            If Clock12Radio.Checked = True Then
                AmPmGroup.Enabled = True
            Else
                AmPmGroup.Enabled = False
            End If


            EncodeDateFormat()
            DatePreviewLabel.Text = AppSettings.FormatCurrentDate()

        End If
    End Sub

#End Region

#Region "          ☆「短所１」のクリック処理"

    ''' <summary>
    ''' This follows the same pattern as the other radio handlers in this region: act only when
    ''' checked, then re-encode and refresh the preview.
    ''' </summary>
    Private Sub OnColonTimeChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColonTimeRadio.CheckedChanged

        If _initialized = True Then

            If ColonTimeRadio.Checked = False Then
                Return
            End If

            ' Position 4 becomes "0".
            EncodeDateFormat()
            DatePreviewLabel.Text = AppSettings.FormatCurrentDate()

        End If

    End Sub

#End Region

#Region "          ☆「短所１を表示する」のクリック処理"

    ''' <summary>
    ''' This is the partner of OnColonTimeChecked. Only the newly checked side of the pair does any
    ''' work.
    ''' </summary>
    Private Sub OnKanjiTimeChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles KanjiTimeRadio.CheckedChanged

        If _initialized = True Then

            If KanjiTimeRadio.Checked = False Then
                Return
            End If


            ' Position 4 becomes "1".
            EncodeDateFormat()
            DatePreviewLabel.Text = AppSettings.FormatCurrentDate()

        End If

    End Sub

#End Region


#Region "          ☆「とげの目を別フォルダにコピーする」のクリック処理"

    ''' <summary>
    ''' This is the partner of OnEnglishAmPmChecked. Selecting it makes position 6 become "1".
    ''' </summary>
    Private Sub OnJapaneseAmPmChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles JapaneseAmPmRadio.CheckedChanged

        If _initialized = True Then

            If JapaneseAmPmRadio.Checked = False Then
                Return
            End If

            EncodeDateFormat()
            DatePreviewLabel.Text = AppSettings.FormatCurrentDate()

        End If

    End Sub
#End Region

#End Region

#Region "      【２−１−３】「メモ」表示設定"
#Region "        ○リッチテキストボックスのフォーカスが外れたら実行する処理"

    ''' <summary>
    ''' TextChanged saves the file on every edit, including edits that leave the box empty. This
    ''' LostFocus handler is therefore where the file of an emptied template is removed. The path is
    ''' a plain concatenation of folder, number and ".rtf", so TemplateFolder is expected to end in
    ''' a path separator.
    ''' </summary>
    Private Sub DeleteEmptyTemplate(ByVal sender As Object, ByVal e As System.EventArgs) Handles TemplateTextBox.LostFocus

        If _initialized = True Then

            ' Only completely empty text counts. Text of just spaces or blank lines keeps its
            ' file.
            If TemplateTextBox.Text = "" Then
                If File.Exists(AppSettings.TemplateFolder & TemplateNumberCombo.Text & ".rtf") = True Then
                    PageFiles.DeleteFile(AppSettings.TemplateFolder & TemplateNumberCombo.Text & ".rtf")
                End If
            End If
        End If

    End Sub
#End Region

#Region "        ○リッチテキストボックスのテキストに変更があった場合の処理"

    ''' <summary>
    ''' Each change rewrites the whole box as RTF under the number currently shown in
    ''' TemplateNumberCombo, replacing any earlier file with that name.
    ''' </summary>
    Private Sub SaveRtfDocument(ByVal sender As Object, ByVal e As System.EventArgs) Handles TemplateTextBox.TextChanged

        If _initialized = True Then

            '初期化中はイベント処理を行わない
            If AppSettings.ReadOnlyMode = True Then
                ' With ReadOnlyMode set, edits stay only in the control and nothing is written.
                Exit Sub
            End If

            'メモをリッチテキストで保存
            TemplateTextBox.SaveFile(AppSettings.TemplateFolder & TemplateNumberCombo.Text & ".rtf", RichTextBoxStreamType.RichText)


        End If

    End Sub
#End Region
#Region "        ○メモタイトルの変更の処理"

    ''' <summary>
    ''' Selecting a number loads that template's RTF into the editor, or clears the editor when no
    ''' file exists. It then shows the stored name for that number.
    ''' </summary>
    Private Sub LoadTemplate(ByVal sender As Object, ByVal e As System.EventArgs) Handles TemplateNumberCombo.SelectedIndexChanged


        If _initialized = True Then
            '選択されたメモのデータ(RTF)をテキストボックスにセット
            If File.Exists(AppSettings.TemplateFolder & TemplateNumberCombo.Text & ".rtf") = True Then
                ' The file is read as text through AppSettings.ReadFileShiftJis and assigned to
                ' Rtf, rather than loaded with LoadFile. The Rtf setter throws an
                ' ArgumentException if the content is not valid RTF.
                TemplateTextBox.Rtf = AppSettings.ReadFileShiftJis(AppSettings.TemplateFolder & TemplateNumberCombo.Text & ".rtf")
            Else
                ' A missing file means an empty template, so nothing from the previous selection
                ' is left in the box.
                TemplateTextBox.Clear()
            End If

            'ラベルにメモの名前をセット
            Select Case TemplateNumberCombo.Text
                ' The numbers "01" to "05" map to TemplateNames indexes 0 to 4. Any other text
                ' leaves TemplateNameBox unchanged. Setting the box raises StoreTemplateName,
                ' which writes the same value back into the same slot.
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

        End If

    End Sub
#End Region
#Region "        ○メモタイトルの読み込み"

    ''' <summary>
    ''' Typed names are written into the in-memory TemplateNames array, using the same "01" to "05"
    ''' to 0 to 4 mapping as LoadTemplate. No save call is made here.
    ''' </summary>
    Private Sub StoreTemplateName(ByVal sender As Object, ByVal e As System.EventArgs) Handles TemplateNameBox.TextChanged


        If _initialized = True Then
            'クライアントデータエリアに設定する
            Select Case TemplateNumberCombo.Text
                ' The number shown in the combo decides the slot, so the combo must already show
                ' the template being named.
                Case "01"
                    AppSettings.TemplateNames(0) = TemplateNameBox.Text
                Case "02"
                    AppSettings.TemplateNames(1) = TemplateNameBox.Text
                Case "03"
                    AppSettings.TemplateNames(2) = TemplateNameBox.Text
                Case "04"
                    AppSettings.TemplateNames(3) = TemplateNameBox.Text
                Case "05"
                    AppSettings.TemplateNames(4) = TemplateNameBox.Text
            End Select

        End If

    End Sub
#End Region
#End Region

#End Region

#Region "    2. 表示設定"

#Region "      【２−２−１】フォントの設定    "

#Region "        ○行頭要素の行数"

    ''' <summary>
    ''' Convert.ToInt32 on the Decimal value rounds halves to even, so 2.5 becomes 2 and 3.5 becomes
    ''' 4. This value is only stored; it is neither saved nor applied here.
    ''' </summary>
    Private Sub OnNoteHeightChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoteHeightInput.ValueChanged

        If _initialized = True Then
            PageCache.NoteSettings.Height = Convert.ToInt32(NoteHeightInput.Value)
        End If

    End Sub
#End Region


#Region "        ○配置の設定１"

    ''' <summary>
    ''' The width is stored in the same way as the height: rounded to an integer, with no save and
    ''' no redraw here.
    ''' </summary>
    Private Sub OnNoteWidthChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoteWidthInput.ValueChanged

        If _initialized = True Then
            PageCache.NoteSettings.Width = Convert.ToInt32(NoteWidthInput.Value)
        End If

    End Sub


#End Region


#Region "        ○行間の設定"

    ''' <summary>
    ''' Opacity is applied at once. The value is stored, then saved, and then TopForm.ApplyStyle is
    ''' called so the window picks it up.
    ''' </summary>
    Private Sub OnNoteOpacityChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoteOpacityInput.ValueChanged

        If _initialized = True Then
            PageCache.NoteSettings.Opacity = Convert.ToInt32(NoteOpacityInput.Value)
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.ApplyStyle()
        End If

    End Sub

#End Region

#Region "        ○背景色の設定"

    ''' <summary>
    ''' The value 1 is written only when this radio becomes checked. The clearing event does
    ''' nothing, so only the newly selected colour mode writes ColorMode.
    ''' </summary>
    Private Sub OnRandomColorChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles RandomColorRadio.CheckedChanged

        If _initialized = True Then
            If RandomColorRadio.Checked = True Then
                PageCache.NoteSettings.ColorMode = 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Choosing the fixed mode also copies the colour currently shown in NoteColorBox, converted
    ''' with AppSettings.ColorToArgb. The swatch on screen becomes the stored colour even if the
    ''' user never opens the colour dialog.
    ''' </summary>
    Private Sub OnFixedColorChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles FixedColorRadio.CheckedChanged

        If _initialized = True Then
            If FixedColorRadio.Checked = True Then
                PageCache.NoteSettings.ColorMode = 2
                PageCache.NoteSettings.Color = AppSettings.ColorToArgb(NoteColorBox.BackColor)
            End If
        End If

    End Sub

#End Region

#Region "        ○背景色の設定2"

    ''' <summary>
    ''' This handler has no _initialized check. It seeds the dialog's custom colours from
    ''' PageCache.CustomColors indexes 0 to 15, so that array needs at least 16 entries. Cancel
    ''' changes nothing.
    ''' </summary>
    Private Sub ChooseBackColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoteColorButton.Click

        Dim colorDlg As New ColorDialog()

        colorDlg.AllowFullOpen = True
        colorDlg.SolidColorOnly = False
        colorDlg.CustomColors = New Integer() {PageCache.CustomColors(0), _
                PageCache.CustomColors(1), _
                PageCache.CustomColors(2), _
                PageCache.CustomColors(3), _
                PageCache.CustomColors(4), _
                PageCache.CustomColors(5), _
                PageCache.CustomColors(6), _
                PageCache.CustomColors(7), _
                PageCache.CustomColors(8), _
                PageCache.CustomColors(9), _
                PageCache.CustomColors(10), _
                PageCache.CustomColors(11), _
                PageCache.CustomColors(12), _
                PageCache.CustomColors(13), _
                PageCache.CustomColors(14), _
                PageCache.CustomColors(15)}

        ' On OK, the swatch and NoteSettings.Color are both updated, whichever colour-mode radio
        ' is selected.
        If colorDlg.ShowDialog() = DialogResult.OK Then
            NoteColorBox.BackColor = colorDlg.Color
            PageCache.NoteSettings.Color = AppSettings.ColorToArgb(NoteColorBox.BackColor)

            ' The dialog's custom colours are copied back element by element into the existing
            ' PageCache array. Colours the user defined are then offered again the next time the
            ' dialog opens.
            For i2 As Integer = 0 To PageCache.CustomColors.Length - 1

                PageCache.CustomColors(i2) = colorDlg.CustomColors(i2)

            Next

        End If


    End Sub

#End Region

#Region "        ○配置の設定２"


    ''' <summary>
    ''' The column space is stored after the same half-to-even rounding as the other numeric inputs,
    ''' with no save here.
    ''' </summary>
    Private Sub OnColumnSpaceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColumnSpaceInput.ValueChanged

        If _initialized = True Then
            PageCache.NoteSettings.ColumnSpace = Convert.ToInt32(ColumnSpaceInput.Value)
        End If

    End Sub

#End Region

#Region "        ○見出しの名前"

    ''' <summary>
    ''' TitleLineView is 1 for on and 2 for off. Each radio writes its value only when it becomes
    ''' checked, then saves and restyles TopForm.
    ''' </summary>
    Private Sub OnTitleLineOnChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles TitleLineOnRadio.CheckedChanged

        If _initialized = True Then
            If TitleLineOnRadio.Checked = True Then
                PageCache.NoteSettings.TitleLineView = 1
                PageFiles.SaveAppSettings()
                My.Forms.TopForm.ApplyStyle()
            End If
        End If

    End Sub

    ''' <summary>
    ''' This is the off side of the pair. It writes 2 and goes through the same save-then-restyle
    ''' sequence.
    ''' </summary>
    Private Sub OnTitleLineOffChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles TitleLineOffRadio.CheckedChanged

        If _initialized = True Then
            If TitleLineOffRadio.Checked = True Then
                PageCache.NoteSettings.TitleLineView = 2
                PageFiles.SaveAppSettings()
                My.Forms.TopForm.ApplyStyle()
            End If
        End If

    End Sub

#End Region


#Region "        ○起動時バージョン表示"

    ''' <summary>
    ''' The new height is stored, then copied to every button in MainForm.IndexButtons, and only
    ''' then is LayoutControls called. The layout therefore sees the updated heights. The value is
    ''' not saved here.
    ''' </summary>
    Private Sub ApplyIndexHeight(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndexHeightInput.ValueChanged

        If _initialized = True Then
            AppSettings.IndexTabHeight = Convert.ToInt32(IndexHeightInput.Value)

            For i As Integer = 0 To My.Forms.MainForm.IndexButtons.Length - 1

                My.Forms.MainForm.IndexButtons(i).Height = AppSettings.IndexTabHeight

            Next

            My.Forms.MainForm.LayoutControls()


        End If

    End Sub

#End Region


#Region "        ○HTML出力"

    ''' <summary>
    ''' SortMode packs both check boxes into one number: title sort adds 1 and same size adds 10.
    ''' Neither gives 0, title only gives 1, same size only gives 10, and both give 11. Either box
    ''' recomputes the whole value from both controls.
    ''' </summary>
    Private Sub OnSortByTitleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortByTitleCheck.CheckedChanged

        If _initialized = True Then
            Dim total As Integer = 0

            If SortByTitleCheck.Checked = True Then
                total = total + 1
            Else
                total = total + 0
            End If

            If SameSizeCheck.Checked = True Then
                total = total + 10
            Else
                total = total + 0
            End If

            PageCache.NoteSettings.SortMode = total

        End If
    End Sub

    ''' <summary>
    ''' This repeats OnSortByTitleChanged exactly. Any change to the 1/10 packing must be made in
    ''' both handlers.
    ''' </summary>
    Private Sub OnSameSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SameSizeCheck.CheckedChanged

        If _initialized = True Then
            Dim total As Integer = 0

            If SortByTitleCheck.Checked = True Then
                total = total + 1
            Else
                total = total + 0
            End If

            If SameSizeCheck.Checked = True Then
                total = total + 10
            Else
                total = total + 0
            End If

            PageCache.NoteSettings.SortMode = total

        End If
    End Sub

#End Region

#End Region

#Region "      【２−２−２】バックアップの設定    "

#Region "        〇「バックアップフォルダを選択してください」"

    ''' <summary>
    ''' The folder browser starts at the Desktop and allows new folders. OK copies the choice into
    ''' BackupFolderBox. Cancel leaves the earlier text as it was.
    ''' </summary>
    Private Sub BrowseBackupFolder(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackupBrowseButton.Click

        Dim folderDlg As New FolderBrowserDialog()

        folderDlg.Description = "DATAフォルダを作成するフォルダを指定してください。"
        folderDlg.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        folderDlg.ShowNewFolderButton = True

        If folderDlg.ShowDialog(Me) = DialogResult.OK Then
            BackupFolderBox.Text = folderDlg.SelectedPath
        Else
            Exit Sub
        End If

    End Sub

#End Region


#Region "        ○「バックアップを実行する」"

    ''' <summary>
    ''' The backup goes into a fixed-named subfolder of the chosen folder. The chosen folder must
    ''' exist and the subfolder must not, so an earlier backup is never overwritten. Both refusals
    ''' show message 1 through PageCache.ShowMessage and copy nothing.
    ''' </summary>
    Private Sub BackupData(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackupButton.Click

        Dim dataFolder As String = AppSettings.BaseFolder
        Dim backupFolder As String = ""
        Dim exePath, exeName As String


        ' The path is joined with a literal backslash, so BackupFolderBox.Text should hold a
        ' folder path without a trailing separator.
        backupFolder = BackupFolderBox.Text & "\" & "MemoNavi"

        If Directory.Exists(BackupFolderBox.Text) = False Then
            PageCache.ShowMessage(1, "")
            Exit Sub
        End If

        If Directory.Exists(backupFolder) = True Then
            PageCache.ShowMessage(1, "")
            Exit Sub
        End If

        BackupStatusLabel.Text = "バックアップ中です･･･"
        ' Disabling the whole form blocks every other control during the copy. Both the success
        ' path and the Catch path turn it back on.
        Enabled = False

        ' The executable's own file is located from the running assembly, and the help file is
        ' looked for in the same directory.
        exePath = System.Reflection.Assembly.GetExecutingAssembly().Location
        exeName = System.IO.Path.GetFileName(exePath)
        Dim exeDir As String = System.IO.Path.GetDirectoryName(exePath)

        Try

            ' With UIOption.AllDialogs, Windows shows its own progress and conflict dialogs. With
            ' UICancelOption.ThrowException, a user cancel raises OperationCanceledException,
            ' which ends up in the Catch below.
            My.Computer.FileSystem.CopyDirectory(dataFolder, backupFolder, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.CopyFile(exePath, backupFolder & "\" & exeName, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            ' The help file is optional. Its absence does not stop the backup.
            If File.Exists(exeDir & "\MemoNavi.chm") = True Then
                My.Computer.FileSystem.CopyFile(exeDir & "\MemoNavi.chm", backupFolder & "\MemoNavi.chm", Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            End If
            Enabled = True
            BackupStatusLabel.Text = "バックアップが完了しました。"
        Catch ex As Exception
            Enabled = True
            BackupStatusLabel.Text = "バックアップが中断されました。"
        End Try

    End Sub

#End Region

#End Region

#Region "      【２−２−３】その他の設定    "

#Region "        ○メモタイトルラベルの表示/非表示"

    ''' <summary>
    ''' The guard flag is stored and saved immediately. No window is updated here.
    ''' </summary>
    Private Sub OnSizeMoveGuardChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeMoveGuardCheck.CheckedChanged

        If _initialized = True Then

            AppSettings.SizeMoveGuard = SizeMoveGuardCheck.Checked
            PageFiles.SaveAppSettings()

        End If
    End Sub
#End Region

#Region "        ○メモタイトルの幅を設定する"

    ''' <summary>
    ''' The percentage is stored, saved, and then applied through MainForm.ApplyOpacity in that
    ''' order.
    ''' </summary>
    Private Sub OnMemoOpacityChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemoOpacityInput.ValueChanged

        If _initialized = True Then
            AppSettings.OpacityPercent = Convert.ToInt32(MemoOpacityInput.Value)

            PageFiles.SaveAppSettings()
            My.Forms.MainForm.ApplyOpacity()

        End If
    End Sub
#End Region

#Region "        ○リストビューのスタイル"
    ''' <summary>
    ''' FindSortOrder is 0 for ascending and 1 for descending. Each radio writes only when it
    ''' becomes checked. After saving, it calls MainForm.ApplyOpacity.
    ''' </summary>
    Private Sub OnFindAscendingChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindAscendingRadio.CheckedChanged


        If _initialized = True Then
            If FindAscendingRadio.Checked = True Then
                AppSettings.FindSortOrder = 0
                PageFiles.SaveAppSettings()
                My.Forms.MainForm.ApplyOpacity()

            End If
        End If

    End Sub

    ''' <summary>
    ''' This is the descending side of the pair. It writes 1 and then makes the same save and
    ''' MainForm call.
    ''' </summary>
    Private Sub OnFindDescendingChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindDescendingRadio.CheckedChanged


        If _initialized = True Then
            If FindDescendingRadio.Checked = True Then
                AppSettings.FindSortOrder = 1
                PageFiles.SaveAppSettings()
                My.Forms.MainForm.ApplyOpacity()

            End If
        End If

    End Sub
#End Region

#Region "        ○メモの表示/非表示(メモエリア内)"
    ''' <summary>
    ''' The radio handlers in this region return on the clearing event and then defer to
    ''' ApplyContentsSettings. That method rereads every related control, so one change runs it
    ''' once.
    ''' </summary>
    Private Sub OnContentsDescendingChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContentsDescendingRadio.CheckedChanged

        If _initialized = True Then
            If ContentsDescendingRadio.Checked = False Then
                Return
            End If
            ApplyContentsSettings()
        End If

    End Sub
    Private Sub OnContentsAscendingChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContentsAscendingRadio.CheckedChanged
        If _initialized = True Then
            If ContentsAscendingRadio.Checked = False Then
                Return
            End If
            ApplyContentsSettings()
        End If
    End Sub

    Private Sub OnContentsFileChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContentsFileRadio.CheckedChanged
        If _initialized = True Then
            If ContentsFileRadio.Checked = False Then
                Return
            End If
            ApplyContentsSettings()
        End If
    End Sub
    ''' <summary>
    ''' A numeric input has no cleared state, so every value change goes straight to
    ''' ApplyContentsSettings.
    ''' </summary>
    Private Sub OnSortCountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortCountInput.ValueChanged

        If _initialized = True Then
            ApplyContentsSettings()
        End If

    End Sub


    ''' <summary>
    ''' This is the start-range pair. Only the radio that becomes checked triggers a rebuild.
    ''' </summary>
    Private Sub OnFromLargestChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromLargestRadio.CheckedChanged

        If _initialized = True Then
            If FromLargestRadio.Checked = False Then
                Return
            End If
            ApplyContentsSettings()
        End If

    End Sub

    Private Sub OnFromSmallestChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromSmallestRadio.CheckedChanged
        If _initialized = True Then
            If FromSmallestRadio.Checked = False Then
                Return
            End If
            ApplyContentsSettings()
        End If
    End Sub

    ''' <summary>
    ''' This is the title-mode pair. It follows the same act-only-when-checked rule.
    ''' </summary>
    Private Sub OnIndexedListChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndexedListRadio.CheckedChanged
        If _initialized = True Then
            If IndexedListRadio.Checked = False Then
                Return
            End If
            ApplyContentsSettings()
        End If
    End Sub

    Private Sub OnPlainListChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlainListRadio.CheckedChanged
        If _initialized = True Then
            If PlainListRadio.Checked = False Then
                Return
            End If
            ApplyContentsSettings()
        End If
    End Sub


    ''' <summary>
    ''' All four contents settings are rebuilt from the current state of the controls, not from the
    ''' control that changed, so every handler above can share this method. ContentsSortMode is 0, 1
    ''' or 2 for descending, ascending or file. File mode disables NumberOrderGroup and enables
    ''' ContentsFileGroup, and the other two modes do the reverse. If none of the three radios is
    ''' checked, the mode and the group states stay as they were.
    ''' </summary>
    Private Sub ApplyContentsSettings()

        ' The flag is checked again here, so a direct call while _initialized is False does
        ' nothing.
        If _initialized = True Then
            AppSettings.ContentsSortCount = Convert.ToInt32(SortCountInput.Value)

            If ContentsDescendingRadio.Checked = True Then
                NumberOrderGroup.Enabled = True
                ContentsFileGroup.Enabled = False
                AppSettings.ContentsSortMode = 0
            ElseIf ContentsAscendingRadio.Checked = True Then
                NumberOrderGroup.Enabled = True
                ContentsFileGroup.Enabled = False
                AppSettings.ContentsSortMode = 1
            ElseIf ContentsFileRadio.Checked = True Then
                NumberOrderGroup.Enabled = False
                ContentsFileGroup.Enabled = True
                AppSettings.ContentsSortMode = 2
            End If

            ' ContentsStartRange is 0 for FromLargestRadio and 1 for anything else.
            ' ContentsTitleMode below uses the same 0/1 split for IndexedListRadio.
            If FromLargestRadio.Checked = True Then
                AppSettings.ContentsStartRange = 0
            Else
                AppSettings.ContentsStartRange = 1
            End If

            If IndexedListRadio.Checked = True Then
                AppSettings.ContentsTitleMode = 0
            Else
                AppSettings.ContentsTitleMode = 1
            End If

            ' The order is save, then rebuild the contents note, then redisplay. Page 0 is shown
            ' again only if it is already the current page, so a user on another page is not
            ' moved.
            PageFiles.SaveAppSettings()
            My.Forms.MainForm.RefreshContentsNote()
            If AppSettings.CurrentPage = 0 Then
                My.Forms.MainForm.ShowPage(0)
            End If

        End If

    End Sub

#End Region

#End Region

#End Region

#Region "    4. リンク"

#Region "      【２−２−４】リンク"

#Region "        ○リンク（その他の系統を開く）"
    ''' <summary>
    ''' The corner radio handlers have no _initialized check of their own. ApplyCornerDesign holds
    ''' it, and each handler passes on only the radio that became checked.
    ''' </summary>
    Private Sub OnCornerNormalChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles CornerNormalRadio.CheckedChanged

        If CornerNormalRadio.Checked = False Then
            Return
        End If

        ApplyCornerDesign()

    End Sub


    Private Sub OnCornerSquareChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles CornerSquareRadio.CheckedChanged
        If CornerSquareRadio.Checked = False Then
            Return
        End If

        ApplyCornerDesign()

    End Sub

    Private Sub OnCornerSmallRoundChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles CornerSmallRoundRadio.CheckedChanged
        If CornerSmallRoundRadio.Checked = False Then
            Return
        End If

        ApplyCornerDesign()

    End Sub

    Private Sub OnCornerLargeRoundChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles CornerLargeRoundRadio.CheckedChanged
        If CornerLargeRoundRadio.Checked = False Then
            Return
        End If

        ApplyCornerDesign()

    End Sub

    ''' <summary>
    ''' CornerDesign takes the values 0 to 3 for Normal, Square, SmallRound and LargeRound, in that
    ''' order. If no radio is checked, the old value is saved again. The new style is then applied
    ''' to TopForm.
    ''' </summary>
    Private Sub ApplyCornerDesign()

        If _initialized = True Then
            If CornerNormalRadio.Checked = True Then
                PageCache.NoteSettings.CornerDesign = 0
            ElseIf CornerSquareRadio.Checked = True Then
                PageCache.NoteSettings.CornerDesign = 1
            ElseIf CornerSmallRoundRadio.Checked = True Then
                PageCache.NoteSettings.CornerDesign = 2
            ElseIf CornerLargeRoundRadio.Checked = True Then
                PageCache.NoteSettings.CornerDesign = 3
            End If

            PageFiles.SaveAppSettings()
            My.Forms.TopForm.ApplyStyle()
        End If

    End Sub

#End Region

#Region "        ○メニュー選択時にメニューを実行する"
    ''' <summary>
    ''' The flag mirrors the check box and is saved at once.
    ''' </summary>
    Private Sub OnKeyInputSaveChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KeyInputSaveCheck.CheckedChanged

        If _initialized = True Then
            If KeyInputSaveCheck.Checked = True Then
                AppSettings.KeyInputSave = True
            Else
                AppSettings.KeyInputSave = False
            End If
            PageFiles.SaveAppSettings()
        End If

    End Sub
#End Region
#Region "        ○メニューの２クリック操作を可にする"
    ''' <summary>
    ''' The flag is stored in memory only. No save is made here.
    ''' </summary>
    Private Sub OnFastOpenChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FastOpenCheck.CheckedChanged

        If _initialized = True Then
            AppSettings.FastOpen = FastOpenCheck.Checked
        End If

    End Sub
#End Region
#Region "        ○キーイベントでメニュー操作する"
    ''' <summary>
    ''' Like FastOpen, this flag is stored without a save call.
    ''' </summary>
    Private Sub OnFindListAllSaveChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindListAllSaveCheck.CheckedChanged

        If _initialized = True Then
            AppSettings.FindListAllSave = FindListAllSaveCheck.Checked
        End If

    End Sub
#End Region


#End Region
#End Region

#Region "    5. フォント"

#Region "      【２−２−５】フォント    "

    ''' <summary>
    ''' This is the partner of OnJapaneseAmPmChecked. When it becomes checked, position 6 becomes
    ''' "0" and the preview is refreshed.
    ''' </summary>
    Private Sub OnEnglishAmPmChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnglishAmPmRadio.CheckedChanged

        If _initialized = True Then
            If EnglishAmPmRadio.Checked = False Then
                Return
            End If
            EncodeDateFormat()
            DatePreviewLabel.Text = AppSettings.FormatCurrentDate()

        End If

    End Sub

    ''' <summary>
    ''' The dialog starts from the sample label's font. Sizes are limited to 6 to 72, vertical and
    ''' vector fonts are excluded, and effects are shown without colour. Any result other than
    ''' Cancel is applied. This handler has no _initialized check.
    ''' </summary>
    Private Sub ChooseFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles FontButton.Click

        Dim fontDlg As New FontDialog()

        fontDlg.Font = FontSampleLabel.Font
        fontDlg.MaxSize = 72
        fontDlg.MinSize = 6
        fontDlg.FontMustExist = True
        fontDlg.AllowVerticalFonts = False
        fontDlg.ShowColor = False
        fontDlg.ShowEffects = True
        fontDlg.FixedPitchOnly = False
        fontDlg.AllowVectorFonts = False

        'フォントの変更を適用する
        If Not fontDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            ' The Font is rebuilt from family, size and style only. The GraphicsUnit and Charset
            ' stored below therefore come from this constructor's defaults, not from the dialog's
            ' font.
            Dim newFont As New System.Drawing.Font(fontDlg.Font.FontFamily, fontDlg.Font.Size, fontDlg.Font.Style)

            'フォント情報をセット
            PageCache.CurrentFont.FontFamily = newFont.Name
            PageCache.CurrentFont.FontSize = newFont.Size
            PageCache.CurrentFont.IsBold = newFont.Bold
            PageCache.CurrentFont.IsItalic = newFont.Italic
            PageCache.CurrentFont.IsStrikeout = newFont.Strikeout
            PageCache.CurrentFont.IsUnderline = newFont.Underline
            PageCache.CurrentFont.GraphicsUnit = newFont.Unit
            PageCache.CurrentFont.Charset = newFont.GdiCharSet
            ' Only plain field values are kept, so the temporary Font can be disposed.
            newFont.Dispose()

            ' The fields must be set before RebuildFont, and the label must read CurrentFontObject
            ' before UpdateFontLabel, which describes the label's font.
            PageCache.RebuildFont()
            FontSampleLabel.Font = PageCache.CurrentFont.CurrentFontObject
            UpdateFontLabel()

        End If


    End Sub

    ''' <summary>
    ''' The description is built from the label's font, not from PageCache, so it must run after the
    ''' label's Font is set. Example: a 12-point bold font gives its name, then "ｻｲｽﾞ 12 太字 ". A
    ''' fractional size is written using the current culture's number format.
    ''' </summary>
    Private Sub UpdateFontLabel()
        '項目にフォントの特徴を表示

        Dim info As String = ""

        info = info & FontSampleLabel.Font.Name & " "

        '    項目にフォントの特徴を表示(文字サイズ)
        info = info & "ｻｲｽﾞ " & FontSampleLabel.Font.Size & " "

        '    項目にフォントの特徴を表示(太字)
        If FontSampleLabel.Font.Bold = True Then
            info = info & "太字 "
        End If

        '    項目にフォントの特徴を表示(斜体)
        If FontSampleLabel.Font.Italic = True Then
            info = info & "斜体 "
        End If

        '    項目にフォントの特徴を表示(取り消し線)
        If FontSampleLabel.Font.Strikeout = True Then
            info = info & "取消線 "
        End If

        '    項目にフォントの特徴を表示(下線)
        If FontSampleLabel.Font.Underline = True Then
            info = info & "下線"
        End If

        '選択されているフォントの基本情報を表示
        FontInfoLabel.Text = info
    End Sub

#End Region

#End Region

#Region "    6. ブック"

#Region "      【２−２−６】ブック    "

    ''' <summary>
    ''' TopMostMode is 0 for off, -1 for on and 1 for desktop. Each radio writes only when it
    ''' becomes checked, then saves and restyles TopForm.
    ''' </summary>
    Private Sub OnTopMostOffChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopMostOffRadio.CheckedChanged

        If _initialized = True Then
            If TopMostOffRadio.Checked = False Then
                Return
            End If
            PageCache.NoteSettings.TopMostMode = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.ApplyStyle()
        End If

    End Sub


    ''' <summary>
    ''' The on setting writes -1. It is a distinct stored value, not the negation of the off value.
    ''' </summary>
    Private Sub OnTopMostOnChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopMostOnRadio.CheckedChanged

        If _initialized = True Then

            If TopMostOnRadio.Checked = False Then
                Return
            End If
            PageCache.NoteSettings.TopMostMode = -1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.ApplyStyle()

        End If

    End Sub

    ''' <summary>
    ''' The desktop setting writes 1 through the same save-then-restyle sequence.
    ''' </summary>
    Private Sub OnDesktopChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles DesktopRadio.CheckedChanged

        If _initialized = True Then
            If DesktopRadio.Checked = False Then
                Return
            End If
            PageCache.NoteSettings.TopMostMode = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.ApplyStyle()
        End If

    End Sub


    ''' <summary>
    ''' AutoScrollBar is stored as True or False from whichever scroll radio became checked, then
    ''' saved and applied.
    ''' </summary>
    Private Sub OnScrollBarOnChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScrollBarOnRadio.CheckedChanged


        If _initialized = True Then
            If ScrollBarOnRadio.Checked = False Then
                Return
            End If
            PageCache.NoteSettings.AutoScrollBar = True
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.ApplyStyle()
        End If

    End Sub

    Private Sub OnScrollBarOffChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScrollBarOffRadio.CheckedChanged

        If _initialized = True Then
            If ScrollBarOffRadio.Checked = False Then
                Return
            End If
            PageCache.NoteSettings.AutoScrollBar = False
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.ApplyStyle()
        End If

    End Sub



#Region "        ○プロジェクト名の変更"

    ''' <summary>
    ''' Each slot, from 0 to 8, has a key combo and a pair of modifier radios. A key change stores
    ''' the combo's Text into HotKeyNames(n), saves, and re-registers all hot keys through
    ''' TopForm.RegisterHotKeys. The new key takes effect without a restart.
    ''' </summary>
    Private Sub OnSlot0KeyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot0ComboBox.SelectedValueChanged

        If _initialized = True Then
            AppSettings.HotKeyNames(0) = Slot0ComboBox.Text
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub


#Region "     配置位置"

    ''' <summary>
    ''' HotKeyModes(n) is 0 for Ctrl+Shift and 1 for Ctrl+Alt. The slot 0 handlers test for Checked
    ''' = True, while the others return on False; the effect is the same.
    ''' </summary>
    Private Sub OnSlot0CtrlShiftChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot0CtrlShiftRadio.CheckedChanged

        If _initialized = True Then
            If Slot0CtrlShiftRadio.Checked = True Then
                AppSettings.HotKeyModes(0) = 0
                PageFiles.SaveAppSettings()
                My.Forms.TopForm.RegisterHotKeys()
            End If

        End If

    End Sub

    ''' <summary>
    ''' This is slot 0's Ctrl+Alt side. It writes 1, then saves and re-registers.
    ''' </summary>
    Private Sub OnSlot0CtrlAltChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot0CtrlAltRadio.CheckedChanged

        If _initialized = True Then
            If Slot0CtrlAltRadio.Checked = True Then
                AppSettings.HotKeyModes(0) = 1

                PageFiles.SaveAppSettings()
                My.Forms.TopForm.RegisterHotKeys()
            End If

        End If

    End Sub

#End Region


#End Region


#Region "        ○ブックタイトルの変更"
    ''' <summary>
    ''' The slot 1 to 6 key handlers differ only in index and combo, so a change to one must be
    ''' repeated in the others.
    ''' </summary>
    Private Sub OnSlot1KeyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot1ComboBox.SelectedValueChanged

        If _initialized = True Then
            AppSettings.HotKeyNames(1) = Slot1ComboBox.Text
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnSlot2KeyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot2ComboBox.SelectedValueChanged

        If _initialized = True Then
            AppSettings.HotKeyNames(2) = Slot2ComboBox.Text
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub

    Private Sub OnSlot3KeyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot3ComboBox.SelectedValueChanged

        If _initialized = True Then
            AppSettings.HotKeyNames(3) = Slot3ComboBox.Text
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub

    Private Sub OnSlot4KeyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot4ComboBox.SelectedValueChanged

        If _initialized = True Then
            AppSettings.HotKeyNames(4) = Slot4ComboBox.Text
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub

    Private Sub OnSlot5KeyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot5ComboBox.SelectedValueChanged

        If _initialized = True Then
            AppSettings.HotKeyNames(5) = Slot5ComboBox.Text
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub

    Private Sub OnSlot6KeyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot6ComboBox.SelectedValueChanged

        If _initialized = True Then
            AppSettings.HotKeyNames(6) = Slot6ComboBox.Text
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub

#Region "     見出し"
#Region "      見出し２"
    ''' <summary>
    ''' The Ctrl+Shift handlers for slots 1 to 6 write 0 into their own HotKeyModes index.
    ''' </summary>
    Private Sub OnSlot1CtrlShiftChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot1CtrlShiftRadio.CheckedChanged

        If _initialized = True Then
            If Slot1CtrlShiftRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(1) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnSlot2CtrlShiftChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot2CtrlShiftRadio.CheckedChanged

        If _initialized = True Then
            If Slot2CtrlShiftRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(2) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnSlot3CtrlShiftChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot3CtrlShiftRadio.CheckedChanged

        If _initialized = True Then
            If Slot3CtrlShiftRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(3) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnSlot4CtrlShiftChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot4CtrlShiftRadio.CheckedChanged

        If _initialized = True Then
            If Slot4CtrlShiftRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(4) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnSlot5CtrlShiftChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot5CtrlShiftRadio.CheckedChanged

        If _initialized = True Then
            If Slot5CtrlShiftRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(5) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnSlot6CtrlShiftChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot6CtrlShiftRadio.CheckedChanged

        If _initialized = True Then
            If Slot6CtrlShiftRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(6) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub

    ''' <summary>
    ''' The Ctrl+Alt handlers for slots 1 to 6 write 1 into their own HotKeyModes index.
    ''' </summary>
    Private Sub OnSlot1CtrlAltChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot1CtrlAltRadio.CheckedChanged

        If _initialized = True Then
            If Slot1CtrlAltRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(1) = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub

    Private Sub OnSlot2CtrlAltChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot2CtrlAltRadio.CheckedChanged

        If _initialized = True Then
            If Slot2CtrlAltRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(2) = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnSlot3CtrlAltChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot3CtrlAltRadio.CheckedChanged

        If _initialized = True Then
            If Slot3CtrlAltRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(3) = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnSlot4CtrlAltChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot4CtrlAltRadio.CheckedChanged

        If _initialized = True Then
            If Slot4CtrlAltRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(4) = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnSlot5CtrlAltChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot5CtrlAltRadio.CheckedChanged

        If _initialized = True Then
            If Slot5CtrlAltRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(5) = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnSlot6CtrlAltChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot6CtrlAltRadio.CheckedChanged

        If _initialized = True Then
            If Slot6CtrlAltRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(6) = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub
#End Region

#Region "　名前②"
    ''' <summary>
    ''' Slots 7 and 8 follow the same 0/1 modifier rule, using indexes 7 and 8.
    ''' </summary>
    Private Sub OnSlot7CtrlShiftChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot7CtrlShiftRadio.CheckedChanged

        If _initialized = True Then
            If Slot7CtrlShiftRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(7) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub


    Private Sub OnSlot8CtrlShiftChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot8CtrlShiftRadio.CheckedChanged

        If _initialized = True Then
            If Slot8CtrlShiftRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(8) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub

    Private Sub OnSlot7CtrlAltChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot7CtrlAltRadio.CheckedChanged

        If _initialized = True Then
            If Slot7CtrlAltRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(7) = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub

    Private Sub OnSlot8CtrlAltChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot8CtrlAltRadio.CheckedChanged

        If _initialized = True Then
            If Slot8CtrlAltRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(8) = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub


#End Region

#End Region


#Region "     保存先"
    ''' <summary>
    ''' Slot 7's key follows the same store, save and re-register sequence as the other slots.
    ''' </summary>
    Private Sub OnSlot7KeyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot7ComboBox.SelectedValueChanged

        If _initialized = True Then
            AppSettings.HotKeyNames(7) = Slot7ComboBox.Text
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub
#End Region

#End Region

#End Region

#End Region

#Region "    7. ソース"

#Region "      【２−２−７】ソース"

    ''' <summary>
    ''' Slot 8 is the last index used. HotKeyNames and HotKeyModes must hold at least 9 entries.
    ''' </summary>
    Private Sub OnSlot8KeyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot8ComboBox.SelectedValueChanged


        If _initialized = True Then
            AppSettings.HotKeyNames(8) = Slot8ComboBox.Text    'ソース
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub


#End Region

#End Region

#Region "    8. 番号"

#Region "      【２−２−８】番号    "

    ''' <summary>
    ''' UIFonts is stored when the box is checked and AutoFont otherwise, then saved. MemoBox.Update
    ''' only handles pending painting; the stored option is not assigned to MemoBox here.
    ''' </summary>
    Private Sub OnNoAutoFontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoAutoFontCheck.CheckedChanged

        If _initialized = True Then
            If NoAutoFontCheck.Checked = True Then
                AppSettings.SavedRtbLanguageOption = RichTextBoxLanguageOptions.UIFonts
            Else
                AppSettings.SavedRtbLanguageOption = RichTextBoxLanguageOptions.AutoFont
            End If

            PageFiles.SaveAppSettings()
            My.Forms.MainForm.MemoBox.Update()
        End If
    End Sub

#End Region

#End Region

#End Region

#End Region

#Region "  リンクラベル"

#Region "    link1LinkClicked"
    ''' <summary>
    ''' The label is marked visited, and the fixed address is handed to Process.Start, which opens
    ''' it with the system's default handler. This handler has no _initialized check.
    ''' </summary>
    Private Sub OnHomepageLinkOneClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles InfoHomepageLink.LinkClicked

        InfoHomepageLink.LinkVisited = True
        System.Diagnostics.Process.Start("http://www.vendor-site.example/")

    End Sub
#End Region

#Region "     link2LinkClicked"
    ''' <summary>
    ''' The second link label opens the same address in the same way.
    ''' </summary>
    Private Sub OnHomepageLinkTwoClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles PanelHomepageLink.LinkClicked

        PanelHomepageLink.LinkVisited = True
        System.Diagnostics.Process.Start("http://www.vendor-site.example/")

    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Every change writes the entire category text through PageFiles.SaveBunruiMaster to
    ''' CategoryFolder. ReadOnlyMode skips the write, so edits made in that mode are not stored.
    ''' </summary>
    Private Sub SaveCategories(ByVal sender As Object, ByVal e As System.EventArgs) Handles CategoryTextBox.TextChanged

        If _initialized = True Then

            '初期化中はイベント処理を行わない
            If AppSettings.ReadOnlyMode = True Then
                Exit Sub
            End If

            '保存先フォルダへ値をコピー
            PageFiles.SaveBunruiMaster(AppSettings.CategoryFolder, CategoryTextBox.Text)

        End If

    End Sub

End Class
End Namespace
