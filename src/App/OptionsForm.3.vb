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
    Private Sub EncodeDisplayOptions()

        Dim code As String = ""

        '名前を隠す
        If LargeRadio.Checked Then
            code = "0"
        Else
            code = "1"
        End If

        '性格表示の設定
        If MediumRadio.Checked Then
            code += "0"
        ElseIf SmallRadio.Checked Then
            code += "1"
        Else
            code += "2"
        End If

        '長所1の設定
        If WrapCheck.Checked Then
            code += "0"
        Else
            code += "1"
        End If


        '短所1の設定
        If CenterRadio.Checked Then
            code += "0"
        Else
            code += "1"
        End If

        '写真を表示する
        If TopRadio.Checked Then
            code += "0"
        Else
            code += "1"
        End If


        '顔写真をコピーする
        If LightRadio.Checked Then
            code += "0"
        Else
            code += "1"
        End If

        '長所2の設定
        If CompactCheck.Checked Then
            code += "0"
        Else
            code += "1"
        End If

        '長所3の設定
        If ExpandCheck.Checked Then
            code += "0"
        Else
            code += "1"
        End If

        '短所2の設定
        If CollapseCheck.Checked Then
            code += "0"
        Else
            code += "1"
        End If

        AppSettings.DateFormatCode = code

    End Sub 'EncodeDisplayOptions
    '==================================================


    '各種変数を読み込む処理
    '==================================================
    Private Sub DecodeDisplayOptions()

        Dim code As String = ""

        '名前を隠す
        If Mid(AppSettings.DateFormatCode, 1, 1) = "0" Then
            LargeRadio.Checked = True
        Else
            LeftRadio.Checked = True

        End If

        '性格表示の設定
        If Mid(AppSettings.DateFormatCode, 2, 1) = "0" Then
            MediumRadio.Checked = True
        ElseIf Mid(AppSettings.DateFormatCode, 2, 1) = "1" Then
            SmallRadio.Checked = True
        Else
            RightRadio.Checked = True
        End If

        '長所1の設定
        If Mid(AppSettings.DateFormatCode, 3, 1) = "0" Then
            WrapCheck.Checked = True
        Else
            WrapCheck.Checked = False
        End If

        '短所1の設定
        If Mid(AppSettings.DateFormatCode, 4, 1) = "0" Then
            CenterRadio.Checked = True
        Else
            BottomRadio.Checked = True
        End If

        '写真を表示する（デフォルトはチェックがはずれている）
        If Mid(AppSettings.DateFormatCode, 5, 1) = "0" Then
            TopRadio.Checked = True
        Else
            BlueRadio.Checked = True
        End If

        '顔写真をコピーする（デフォルトはチェックがはずれている）
        If Mid(AppSettings.DateFormatCode, 6, 1) = "0" Then
            LightRadio.Checked = True
        Else
            DarkRadio.Checked = True
        End If

        '長所1の設定
        If Mid(AppSettings.DateFormatCode, 7, 1) = "0" Then
            CompactCheck.Checked = True
        Else
            CompactCheck.Checked = False
        End If

        '長所2の設定
        If Mid(AppSettings.DateFormatCode, 8, 1) = "0" Then
            ExpandCheck.Checked = True
        Else
            ExpandCheck.Checked = False
        End If

        '短所1の設定
        If Mid(AppSettings.DateFormatCode, 9, 1) = "0" Then
            CollapseCheck.Checked = True
        Else
            CollapseCheck.Checked = False
        End If

    End Sub 'DecodeDisplayOptions
    '==================================================

#End Region

#Region "オブジェクトの可視化設定ここまで"

#Region "  ３．新規登録フォームのコントロール"


#Region "    1. メニュー項目"

#Region "      【２−１−１】「人物の印象」表示設定"

#Region "        ○「名前を隠す」のクリック処理"

    Private Sub OnDisplayOptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WrapCheck.CheckedChanged

        If _initialized = True Then

            If WrapCheck.Checked = True Then
                PaddingGroup.Enabled = True
                MarginGroup.Enabled = True
            Else
                PaddingGroup.Enabled = False
                MarginGroup.Enabled = False
            End If

            EncodeDisplayOptions()
            WidthLabel.Text = AppSettings.FormatCurrentDate()

        End If
    End Sub

#End Region

#Region "        ○「写真を別フォルダにコピーする」のクリック処理"

    Private Sub OnBorderModeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BlueRadio.CheckedChanged


        If _initialized = True Then

            If BlueRadio.Checked = False Then
                Return
            End If


            If BlueRadio.Checked = True Then
                BorderGroup.Enabled = True
            Else
                BorderGroup.Enabled = False
            End If

            EncodeDisplayOptions()
            WidthLabel.Text = AppSettings.FormatCurrentDate()

        End If

    End Sub

#End Region

#Region "        ○「写真を表示する」のクリック処理"

    Private Sub OnShadowModeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopRadio.CheckedChanged


        If _initialized = True Then

            If TopRadio.Checked = False Then
                Return
            End If

            If BlueRadio.Checked = True Then
                BorderGroup.Enabled = True
            Else
                BorderGroup.Enabled = False
            End If


            EncodeDisplayOptions()
            WidthLabel.Text = AppSettings.FormatCurrentDate()

        End If
    End Sub

#End Region

#Region "          ☆「短所１」のクリック処理"

    Private Sub OnTitleOptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CenterRadio.CheckedChanged

        If _initialized = True Then

            If CenterRadio.Checked = False Then
                Return
            End If

            EncodeDisplayOptions()
            WidthLabel.Text = AppSettings.FormatCurrentDate()

        End If

    End Sub

#End Region

#Region "          ☆「短所１を表示する」のクリック処理"

    Private Sub OnMarginOptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BottomRadio.CheckedChanged

        If _initialized = True Then

            If BottomRadio.Checked = False Then
                Return
            End If


            EncodeDisplayOptions()
            WidthLabel.Text = AppSettings.FormatCurrentDate()

        End If

    End Sub

#End Region


#Region "          ☆「とげの目を別フォルダにコピーする」のクリック処理"

    Private Sub OnGridOptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DarkRadio.CheckedChanged

        If _initialized = True Then

            If DarkRadio.Checked = False Then
                Return
            End If

            EncodeDisplayOptions()
            WidthLabel.Text = AppSettings.FormatCurrentDate()

        End If

    End Sub
#End Region

#End Region

#Region "      【２−１−３】「メモ」表示設定"
#Region "        ○リッチテキストボックスのフォーカスが外れたら実行する処理"

    Private Sub OpenRtfFileIfPresent(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotesBox.LostFocus

        If _initialized = True Then

            If NotesBox.Text = "" Then
                If File.Exists(AppSettings.TemplateFolder & LanguageCombo.Text & ".rtf") = True Then
                    PageFiles.DeleteFile(AppSettings.TemplateFolder & LanguageCombo.Text & ".rtf")
                End If
            End If
        End If

    End Sub
#End Region

#Region "        ○リッチテキストボックスのテキストに変更があった場合の処理"

    Private Sub SaveRtfDocument(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotesBox.TextChanged

        If _initialized = True Then

            '初期化中はイベント処理を行わない
            If AppSettings.ReadOnlyMode = True Then
                Exit Sub
            End If

            'メモをリッチテキストで保存
            NotesBox.SaveFile(AppSettings.TemplateFolder & LanguageCombo.Text & ".rtf", RichTextBoxStreamType.RichText)


        End If

    End Sub
#End Region
#Region "        ○メモタイトルの変更の処理"

    Private Sub LoadPageRtf(ByVal sender As Object, ByVal e As System.EventArgs) Handles LanguageCombo.SelectedIndexChanged

        Dim key As String = ""

        If _initialized = True Then
            '選択されたメモのデータ(RTF)をテキストボックスにセット
            If File.Exists(AppSettings.TemplateFolder & LanguageCombo.Text & ".rtf") = True Then
                NotesBox.Rtf = AppSettings.ReadFileShiftJis(AppSettings.TemplateFolder & LanguageCombo.Text & ".rtf")
            Else
                NotesBox.Clear()
            End If

            'ラベルにメモの名前をセット
            key = LanguageCombo.Text
            Select Case key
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

        End If

    End Sub
#End Region
#Region "        ○メモタイトルの読み込み"

    Private Sub StorePageTitle(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchBox.TextChanged

        Dim key As String = ""

        If _initialized = True Then
            'クライアントデータエリアに設定する
            key = LanguageCombo.Text
            Select Case key
                Case "01"
                    AppSettings.TemplateNames(0) = SearchBox.Text
                Case "02"
                    AppSettings.TemplateNames(1) = SearchBox.Text
                Case "03"
                    AppSettings.TemplateNames(2) = SearchBox.Text
                Case "04"
                    AppSettings.TemplateNames(3) = SearchBox.Text
                Case "05"
                    AppSettings.TemplateNames(4) = SearchBox.Text
            End Select

        End If

    End Sub
#End Region
#End Region

#End Region

#Region "    2. 表示設定"

#Region "      【２−２−１】フォントの設定    "

#Region "        ○行頭要素の行数"

    Private Sub OnNumericFChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThresholdUpDown.ValueChanged

        If _initialized = True Then
            PageCache.NoteSettings.Height = Convert.ToInt32(ThresholdUpDown.Value)
        End If

    End Sub
#End Region


#Region "        ○配置の設定１"

    Private Sub OnNumericKChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumberInputThree.ValueChanged

        If _initialized = True Then
            PageCache.NoteSettings.Width = Convert.ToInt32(NumberInputThree.Value)
        End If

    End Sub


#End Region


#Region "        ○行間の設定"

    Private Sub OnNumericGChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumberInputOne.ValueChanged

        If _initialized = True Then
            PageCache.NoteSettings.Opacity = Convert.ToInt32(NumberInputOne.Value)
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.ApplyStyle()
        End If

    End Sub

#End Region

#Region "        ○背景色の設定"

    Private Sub OnPrimaryModeOneChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioFour.CheckedChanged

        If _initialized = True Then
            If RadioFour.Checked = True Then
                PageCache.NoteSettings.ColorMode = 1
            End If
        End If

    End Sub

    Private Sub OnPrimaryModeTwoChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioThree.CheckedChanged

        If _initialized = True Then
            If RadioThree.Checked = True Then
                PageCache.NoteSettings.ColorMode = 2
                PageCache.NoteSettings.Color = AppSettings.ColorToArgb(PictureOne.BackColor)
            End If
        End If

    End Sub

#End Region

#Region "        ○背景色の設定2"

    Private Sub ChooseBackColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOne.Click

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

        If colorDlg.ShowDialog() = DialogResult.OK Then
            PictureOne.BackColor = colorDlg.Color
            PageCache.NoteSettings.Color = AppSettings.ColorToArgb(PictureOne.BackColor)

            For i2 As Integer = 0 To PageCache.CustomColors.Length - 1

                PageCache.CustomColors(i2) = colorDlg.CustomColors(i2)

            Next

        End If


    End Sub

#End Region

#Region "        ○配置の設定２"


    Private Sub OnNumericDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumberInputTwo.ValueChanged

        If _initialized = True Then
            PageCache.NoteSettings.ColumnSpace = Convert.ToInt32(NumberInputTwo.Value)
        End If

    End Sub

#End Region

#Region "        ○見出しの名前"

    Private Sub OnUnitOneChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioOne.CheckedChanged

        If _initialized = True Then
            If RadioOne.Checked = True Then
                PageCache.NoteSettings.TitleLineView = 1
                PageFiles.SaveAppSettings()
                My.Forms.TopForm.ApplyStyle()
            End If
        End If

    End Sub

    Private Sub OnUnitTwoChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioTwo.CheckedChanged

        If _initialized = True Then
            If RadioTwo.Checked = True Then
                PageCache.NoteSettings.TitleLineView = 2
                PageFiles.SaveAppSettings()
                My.Forms.TopForm.ApplyStyle()
            End If
        End If

    End Sub

#End Region


#Region "        ○起動時バージョン表示"

    Private Sub ApplyHeightToItems(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScaleInput.ValueChanged

        If _initialized = True Then
            AppSettings.IndexTabHeight = Convert.ToInt32(ScaleInput.Value)

            For i As Integer = 0 To My.Forms.MainForm.IndexButtons.Length - 1

                My.Forms.MainForm.IndexButtons(i).Height = AppSettings.IndexTabHeight

            Next

            My.Forms.MainForm.LayoutControls()


        End If

    End Sub

#End Region


#Region "        ○HTML出力"

    Private Sub OnFlagBoxChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowHiddenCheckBox.CheckedChanged

        If _initialized = True Then
            Dim total As Integer = 0

            If ShowHiddenCheckBox.Checked = True Then
                total = total + 1
            Else
                total = total + 0
            End If

            If AutoSaveCheckBox.Checked = True Then
                total = total + 10
            Else
                total = total + 0
            End If

            PageCache.NoteSettings.SortMode = total

        End If
    End Sub

    Private Sub OnFlagBoxTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoSaveCheckBox.CheckedChanged

        If _initialized = True Then
            Dim total As Integer = 0

            If ShowHiddenCheckBox.Checked = True Then
                total = total + 1
            Else
                total = total + 0
            End If

            If AutoSaveCheckBox.Checked = True Then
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

    Private Sub BrowseBackupFolder(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApplyButton.Click

        Dim folderDlg As New FolderBrowserDialog()

        folderDlg.Description = "DATAフォルダを作成するフォルダを指定してください。"
        folderDlg.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        folderDlg.ShowNewFolderButton = True

        If folderDlg.ShowDialog(Me) = DialogResult.OK Then
            InputTextBox.Text = folderDlg.SelectedPath
        Else
            Exit Sub
        End If

    End Sub

#End Region


#Region "        ○「バックアップを実行する」"

    Private Sub BackupData(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click

        Dim path1 As String = AppSettings.BaseFolder
        Dim path2 As String = ""
        Dim path4, path5 As String


        path2 = InputTextBox.Text & "\" & "MemoNavi"

        If Directory.Exists(InputTextBox.Text) = False Then
            PageCache.ShowMessage(1, "")
            Exit Sub
        End If

        If Directory.Exists(path2) = True Then
            PageCache.ShowMessage(1, "")
            Exit Sub
        End If

        ReadmeLabel.Text = "バックアップ中です･･･"
        Enabled = False

        path4 = System.Reflection.Assembly.GetExecutingAssembly().Location
        path5 = System.IO.Path.GetFileName(path4)
        Dim exeDir As String = System.IO.Path.GetDirectoryName(path4)

        Try

            My.Computer.FileSystem.CopyDirectory(path1, path2, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.CopyFile(path4, path2 & "\" & path5, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            If File.Exists(exeDir & "\MemoNavi.chm") = True Then
                My.Computer.FileSystem.CopyFile(exeDir & "\MemoNavi.chm", path2 & "\MemoNavi.chm", Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            End If
            Enabled = True
            ReadmeLabel.Text = "バックアップが完了しました。"
        Catch ex As Exception
            Enabled = True
            ReadmeLabel.Text = "バックアップが中断されました。"
        End Try

    End Sub

#End Region

#End Region

#Region "      【２−２−３】その他の設定    "

#Region "        ○メモタイトルラベルの表示/非表示"

    Private Sub OnFlagCcChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnableCheckBox.CheckedChanged

        If _initialized = True Then

            AppSettings.SizeMoveGuard = EnableCheckBox.Checked
            PageFiles.SaveAppSettings()

        End If
    End Sub
#End Region

#Region "        ○メモタイトルの幅を設定する"

    Private Sub OnIntervalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IntervalNumeric.ValueChanged

        If _initialized = True Then
            AppSettings.OpacityPercent = Convert.ToInt32(IntervalNumeric.Value)

            PageFiles.SaveAppSettings()
            My.Forms.MainForm.ApplyOpacity()

        End If
    End Sub
#End Region

#Region "        ○リストビューのスタイル"
    Private Sub OnModeZeroChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles FirstOptionRadio.CheckedChanged


        If _initialized = True Then
            If FirstOptionRadio.Checked = True Then
                AppSettings.FindSortOrder = 0
                PageFiles.SaveAppSettings()
                My.Forms.MainForm.ApplyOpacity()

            End If
        End If

    End Sub

    Private Sub OnModeOneChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecondOptionRadio.CheckedChanged


        If _initialized = True Then
            If SecondOptionRadio.Checked = True Then
                AppSettings.FindSortOrder = 1
                PageFiles.SaveAppSettings()
                My.Forms.MainForm.ApplyOpacity()

            End If
        End If

    End Sub
#End Region

#Region "        ○メモの表示/非表示(メモエリア内)"
    Private Sub OnLayoutOptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThirdOptionRadio.CheckedChanged

        If _initialized = True Then
            If ThirdOptionRadio.Checked = False Then
                Return
            End If
            ApplyLayoutSettings()
        End If

    End Sub
    Private Sub OnLayoutOdChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FourthOptionRadio.CheckedChanged
        If _initialized = True Then
            If FourthOptionRadio.Checked = False Then
                Return
            End If
            ApplyLayoutSettings()
        End If
    End Sub

    Private Sub OnLayoutObChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SixthOptionRadio.CheckedChanged
        If _initialized = True Then
            If SixthOptionRadio.Checked = False Then
                Return
            End If
            ApplyLayoutSettings()
        End If
    End Sub
    Private Sub OnLayoutRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles LimitNumeric.ValueChanged

        If _initialized = True Then
            ApplyLayoutSettings()
        End If

    End Sub


    Private Sub OnLayoutOiChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeventhOptionRadio.CheckedChanged

        If _initialized = True Then
            If SeventhOptionRadio.Checked = False Then
                Return
            End If
            ApplyLayoutSettings()
        End If

    End Sub

    Private Sub OnLayoutOhChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EighthOptionRadio.CheckedChanged
        If _initialized = True Then
            If EighthOptionRadio.Checked = False Then
                Return
            End If
            ApplyLayoutSettings()
        End If
    End Sub

    Private Sub OnLayoutOcChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FifthOptionRadio.CheckedChanged
        If _initialized = True Then
            If FifthOptionRadio.Checked = False Then
                Return
            End If
            ApplyLayoutSettings()
        End If
    End Sub

    Private Sub OnLayoutNyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NinthOptionRadio.CheckedChanged
        If _initialized = True Then
            If NinthOptionRadio.Checked = False Then
                Return
            End If
            ApplyLayoutSettings()
        End If
    End Sub


    Private Sub ApplyLayoutSettings()

        If _initialized = True Then
            AppSettings.ContentsSortCount = Convert.ToInt32(LimitNumeric.Value)

            If ThirdOptionRadio.Checked = True Then
                ScopeGroup.Enabled = True
                OutputGroup2.Enabled = False
                AppSettings.ContentsSortMode = 0
            ElseIf FourthOptionRadio.Checked = True Then
                ScopeGroup.Enabled = True
                OutputGroup2.Enabled = False
                AppSettings.ContentsSortMode = 1
            ElseIf SixthOptionRadio.Checked = True Then
                ScopeGroup.Enabled = False
                OutputGroup2.Enabled = True
                AppSettings.ContentsSortMode = 2
            End If

            If SeventhOptionRadio.Checked = True Then
                AppSettings.ContentsStartRange = 0
            Else
                AppSettings.ContentsStartRange = 1
            End If

            If FifthOptionRadio.Checked = True Then
                AppSettings.ContentsTitleMode = 0
            Else
                AppSettings.ContentsTitleMode = 1
            End If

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
    Private Sub OnPriorityZeroChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThirteenthOptionRadio.CheckedChanged

        If ThirteenthOptionRadio.Checked = False Then
            Return
        End If

        ApplyPriority()

    End Sub


    Private Sub OnPriorityOneChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles TwelfthOptionRadio.CheckedChanged
        If TwelfthOptionRadio.Checked = False Then
            Return
        End If

        ApplyPriority()

    End Sub

    Private Sub OnPriorityTwoChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles EleventhOptionRadio.CheckedChanged
        If EleventhOptionRadio.Checked = False Then
            Return
        End If

        ApplyPriority()

    End Sub

    Private Sub OnPriorityThreeChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles TenthOptionRadio.CheckedChanged
        If TenthOptionRadio.Checked = False Then
            Return
        End If

        ApplyPriority()

    End Sub

    Private Sub ApplyPriority()

        If _initialized = True Then
            If ThirteenthOptionRadio.Checked = True Then
                PageCache.NoteSettings.CornerDesign = 0
            ElseIf TwelfthOptionRadio.Checked = True Then
                PageCache.NoteSettings.CornerDesign = 1
            ElseIf EleventhOptionRadio.Checked = True Then
                PageCache.NoteSettings.CornerDesign = 2
            ElseIf TenthOptionRadio.Checked = True Then
                PageCache.NoteSettings.CornerDesign = 3
            End If

            PageFiles.SaveAppSettings()
            My.Forms.TopForm.ApplyStyle()
        End If

    End Sub

#End Region

#Region "        ○メニュー選択時にメニューを実行する"
    Private Sub OnFlagBcChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowCheckBox.CheckedChanged

        If _initialized = True Then
            If ShowCheckBox.Checked = True Then
                AppSettings.KeyInputSave = True
            Else
                AppSettings.KeyInputSave = False
            End If
            PageFiles.SaveAppSettings()
        End If

    End Sub
#End Region
#Region "        ○メニューの２クリック操作を可にする"
    Private Sub OnFlagBgChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoCheckBox.CheckedChanged

        If _initialized = True Then
            AppSettings.FastOpen = AutoCheckBox.Checked
        End If

    End Sub
#End Region
#Region "        ○キーイベントでメニュー操作する"
    Private Sub OnFlagBmzChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScaleCheckBox.CheckedChanged

        If _initialized = True Then
            AppSettings.FindListAllSave = ScaleCheckBox.Checked
        End If

    End Sub
#End Region


#End Region
#End Region

#Region "    5. フォント"

#Region "      【２−２−５】フォント    "

    Private Sub OnOptionMlChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LightRadio.CheckedChanged

        If _initialized = True Then
            If LightRadio.Checked = False Then
                Return
            End If
            EncodeDisplayOptions()
            WidthLabel.Text = AppSettings.FormatCurrentDate()

        End If

    End Sub

    Private Sub ChooseFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click

        Dim fontDlg As New FontDialog()

        fontDlg.Font = EmptyStateLabel.Font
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
            Dim newFont As New System.Drawing.Font(fontDlg.Font.FontFamily, CSng(fontDlg.Font.Size), fontDlg.Font.Style)

            'フォント情報をセット
            PageCache.CurrentFont.FontFamily = newFont.Name
            PageCache.CurrentFont.FontSize = newFont.Size
            PageCache.CurrentFont.IsBold = newFont.Bold
            PageCache.CurrentFont.IsItalic = newFont.Italic
            PageCache.CurrentFont.IsStrikeout = newFont.Strikeout
            PageCache.CurrentFont.IsUnderline = newFont.Underline
            PageCache.CurrentFont.GraphicsUnit = newFont.Unit
            PageCache.CurrentFont.Charset = newFont.GdiCharSet
            newFont.Dispose()

            PageCache.RebuildFont()
            EmptyStateLabel.Font = PageCache.CurrentFont.CurrentFontObject
            UpdateFontLabel()

        End If


    End Sub

    Private Sub UpdateFontLabel()
        '項目にフォントの特徴を表示

        Dim info As String = ""

        info = info & EmptyStateLabel.Font.Name & " "

        '    項目にフォントの特徴を表示(文字サイズ)
        info = info & "ｻｲｽﾞ " & EmptyStateLabel.Font.Size & " "

        '    項目にフォントの特徴を表示(太字)
        If EmptyStateLabel.Font.Bold = True Then
            info = info & "太字 "
        End If

        '    項目にフォントの特徴を表示(斜体)
        If EmptyStateLabel.Font.Italic = True Then
            info = info & "斜体 "
        End If

        '    項目にフォントの特徴を表示(取り消し線)
        If EmptyStateLabel.Font.Strikeout = True Then
            info = info & "取消線 "
        End If

        '    項目にフォントの特徴を表示(下線)
        If EmptyStateLabel.Font.Underline = True Then
            info = info & "下線"
        End If

        '選択されているフォントの基本情報を表示
        WarningLabel.Text = info
    End Sub

#End Region

#End Region

#Region "    6. ブック"

#Region "      【２−２−６】ブック    "

    Private Sub OnAlignCenter(ByVal sender As Object, ByVal e As System.EventArgs) Handles OffsetZeroRadio.CheckedChanged

        If _initialized = True Then
            If OffsetZeroRadio.Checked = False Then
                Return
            End If
            PageCache.NoteSettings.TopMostMode = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.ApplyStyle()
        End If

    End Sub


    Private Sub OnAlignLeft(ByVal sender As Object, ByVal e As System.EventArgs) Handles OffsetMinusRadio.CheckedChanged

        If _initialized = True Then

            If OffsetMinusRadio.Checked = False Then
                Return
            End If
            PageCache.NoteSettings.TopMostMode = -1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.ApplyStyle()

        End If

    End Sub

    Private Sub OnAlignRight(ByVal sender As Object, ByVal e As System.EventArgs) Handles OffsetPlusRadio.CheckedChanged

        If _initialized = True Then
            If OffsetPlusRadio.Checked = False Then
                Return
            End If
            PageCache.NoteSettings.TopMostMode = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.ApplyStyle()
        End If

    End Sub


    Private Sub OnEnableATrue(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlagOnRadio.CheckedChanged


        If _initialized = True Then
            If FlagOnRadio.Checked = False Then
                Return
            End If
            PageCache.NoteSettings.AutoScrollBar = True
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.ApplyStyle()
        End If

    End Sub

    Private Sub OnEnableAFalse(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlagOffRadio.CheckedChanged

        If _initialized = True Then
            If FlagOffRadio.Checked = False Then
                Return
            End If
            PageCache.NoteSettings.AutoScrollBar = False
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.ApplyStyle()
        End If

    End Sub



#Region "        ○プロジェクト名の変更"

    Private Sub OnCaption0Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot0ComboBox.SelectedValueChanged

        If _initialized = True Then
            AppSettings.HotKeyNames(0) = Slot0ComboBox.Text
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub


#Region "     配置位置"

    Private Sub OnStyle0ZeroChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot0ZeroRadio.CheckedChanged

        If _initialized = True Then
            If Slot0ZeroRadio.Checked = True Then
                AppSettings.HotKeyModes(0) = 0
                PageFiles.SaveAppSettings()
                My.Forms.TopForm.RegisterHotKeys()
            End If

        End If

    End Sub

    Private Sub OnStyle0OneChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot0OneRadio.CheckedChanged

        If _initialized = True Then
            If Slot0OneRadio.Checked = True Then
                AppSettings.HotKeyModes(0) = 1

                PageFiles.SaveAppSettings()
                My.Forms.TopForm.RegisterHotKeys()
            End If

        End If

    End Sub

#End Region


#End Region


#Region "        ○ブックタイトルの変更"
    Private Sub OnCaption1Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot1ComboBox.SelectedValueChanged

        If _initialized = True Then
            AppSettings.HotKeyNames(1) = Slot1ComboBox.Text
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnCaption2Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot2ComboBox.SelectedValueChanged

        If _initialized = True Then
            AppSettings.HotKeyNames(2) = Slot2ComboBox.Text
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub

    Private Sub OnCaption3Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot3ComboBox.SelectedValueChanged

        If _initialized = True Then
            AppSettings.HotKeyNames(3) = Slot3ComboBox.Text
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub

    Private Sub OnCaption4Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot4ComboBox.SelectedValueChanged

        If _initialized = True Then
            AppSettings.HotKeyNames(4) = Slot4ComboBox.Text
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub

    Private Sub OnCaption5Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot5ComboBox.SelectedValueChanged

        If _initialized = True Then
            AppSettings.HotKeyNames(5) = Slot5ComboBox.Text
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub

    Private Sub OnCaption6Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot6ComboBox.SelectedValueChanged

        If _initialized = True Then
            AppSettings.HotKeyNames(6) = Slot6ComboBox.Text
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub

#Region "     見出し"
#Region "      見出し２"
    Private Sub OnStyle1ZeroChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot1ZeroRadio.CheckedChanged

        If _initialized = True Then
            If Slot1ZeroRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(1) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnStyle2ZeroChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot2ZeroRadio.CheckedChanged

        If _initialized = True Then
            If Slot2ZeroRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(2) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnStyle3ZeroChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot3ZeroRadio.CheckedChanged

        If _initialized = True Then
            If Slot3ZeroRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(3) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnStyle4ZeroChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot4ZeroRadio.CheckedChanged

        If _initialized = True Then
            If Slot4ZeroRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(4) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnStyle5ZeroChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot5ZeroRadio.CheckedChanged

        If _initialized = True Then
            If Slot5ZeroRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(5) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnStyle6ZeroChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot6ZeroRadio.CheckedChanged

        If _initialized = True Then
            If Slot6ZeroRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(6) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub

    Private Sub OnStyle1OneChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot1OneRadio.CheckedChanged

        If _initialized = True Then
            If Slot1OneRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(1) = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub

    Private Sub OnStyle2OneChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot2OneRadio.CheckedChanged

        If _initialized = True Then
            If Slot2OneRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(2) = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnStyle3OneChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot3OneRadio.CheckedChanged

        If _initialized = True Then
            If Slot3OneRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(3) = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnStyle4OneChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot4OneRadio.CheckedChanged

        If _initialized = True Then
            If Slot4OneRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(4) = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnStyle5OneChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot5OneRadio.CheckedChanged

        If _initialized = True Then
            If Slot5OneRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(5) = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub


    Private Sub OnStyle6OneChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot6OneRadio.CheckedChanged

        If _initialized = True Then
            If Slot6OneRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(6) = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If


    End Sub
#End Region

#Region "　名前②"
    Private Sub OnStyle7ZeroChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot7ZeroRadio.CheckedChanged

        If _initialized = True Then
            If Slot7ZeroRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(7) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub


    Private Sub OnStyle8ZeroChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot8ZeroRadio.CheckedChanged

        If _initialized = True Then
            If Slot8ZeroRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(8) = 0
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub

    Private Sub OnStyle7OneChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot7OneRadio.CheckedChanged

        If _initialized = True Then
            If Slot7OneRadio.Checked = False Then
                Return
            End If
            AppSettings.HotKeyModes(7) = 1
            PageFiles.SaveAppSettings()
            My.Forms.TopForm.RegisterHotKeys()
        End If

    End Sub

    Private Sub OnStyle8OneChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot8OneRadio.CheckedChanged

        If _initialized = True Then
            If Slot8OneRadio.Checked = False Then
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
    Private Sub OnCaption7Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot7ComboBox.SelectedValueChanged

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

    Private Sub OnCaption8Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slot8ComboBox.SelectedValueChanged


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

    Private Sub OnSizeModeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoStartCheck.CheckedChanged

        If _initialized = True Then
            If AutoStartCheck.Checked = True Then
                AppSettings.SavedRtbLanguageOption = 32
            Else
                AppSettings.SavedRtbLanguageOption = 2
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
    Private Sub OnHomepageLinkOneClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AboutLink.LinkClicked

        AboutLink.LinkVisited = True
        System.Diagnostics.Process.Start("http://www.vendor-site.example/")

    End Sub
#End Region

#Region "     link2LinkClicked"
    Private Sub OnHomepageLinkTwoClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles HelpLink.LinkClicked

        HelpLink.LinkVisited = True
        System.Diagnostics.Process.Start("http://www.vendor-site.example/")

    End Sub
#End Region

#End Region

    Private Sub ExportMemoText(ByVal sender As Object, ByVal e As System.EventArgs) Handles TitleTextBox.TextChanged

        If _initialized = True Then

            '初期化中はイベント処理を行わない
            If AppSettings.ReadOnlyMode = True Then
                Exit Sub
            End If

            '保存先フォルダへ値をコピー
            PageFiles.SaveBunruiMaster(AppSettings.CategoryFolder, TitleTextBox.Text)

        End If

    End Sub

End Class
End Namespace
