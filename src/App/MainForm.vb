' Restores the memo window from the settings ini file, builds its 20 draggable bookmark tabs and
' saves state when the window closes. On Load, SetupCategoryBox makes the category box owner-drawn
' and calls BuildIndexButtons if no tabs exist yet. BuildIndexButtons creates the tabs and sets
' their tooltips, hides editing controls in read-only mode and loads the memo font, then calls
' LoadSettings and finally ShowPage. IndexButton_MouseDown and IndexButton_MouseMove share
' _lastMousePoint to drag a tab up or down, and IndexButton_Click jumps to the page a tab is bound
' to. OnFormClosed saves window settings and bookmarks, and ends the application only when it is
' not resident.
Imports System.Drawing.Drawing2D
Imports System.IO

Namespace App
Partial Public Class MainForm
    Inherits MouldingForm

    ''' <summary>
    ''' LoadSettings attaches this menu to ContentsGrid as its right-click menu.
    ''' </summary>
    Friend WithEvents ContentsGridMenu As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' SetupCategoryBox makes this box owner-drawn and DrawCategoryItem paints it, while
    ''' LoadSettings sets its visibility from [MAIN] BUNRUI_DISP.
    ''' </summary>
    Friend WithEvents CategoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CategoryToggleButton As ButtonControls.ShapedHoverButton

#Region "フォームCLOSE"
    ''' <summary>
    ''' The window settings and the bookmarks are saved on every close, whatever IsResident is. Only
    ''' the notes-list save and Application.Exit depend on IsResident, and the notes-list save also
    ''' needs ExitWithoutSaving to be False.
    ''' </summary>
    Private Sub OnFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs before the two saves below, so those saves happen after this window is closed. When
        ' IsResident is True, the form closes but the application keeps running.
        My.Forms.SearchForm.Close()

        PageFiles.SaveWindowSettings()
        PageFiles.SaveBookmarks()
        If AppSettings.IsResident = False Then
            ' Under Mono, Application.Exit does not raise TopForm's FormClosed, which saves the notes.
            If AppSettings.ExitWithoutSaving = False Then PageFiles.SaveFusenList()
            Application.Exit()
        End If
    End Sub
#End Region

#Region "フォームの設定"
    Public Sub LoadSettings()
        _editorReady = True
        AppSettings.ActiveIndex = -1                                          'メモのデータセットを示す
        MemoBox.ContextMenuStrip = Me.MemoMenu     'ボタンの無いRTB
        Me.AttachmentList.ContextMenuStrip = AttachmentMenu          'ツリーボタン
        Me.ContentsGrid.ContextMenuStrip = ContentsGridMenu           '分類タブボタン

        ' The settings file sits in the BaseFolder folder.
        Dim ini As New IniFile(AppSettings.BaseFolder & "\" & AppSettings.SettingsFileName)
        ' h holds each screen's Bottom in the first loop below and is later overwritten with the
        ' form's Height when the window region is built.
        Dim helpMode As Integer, w As Integer, screenIndex As Integer, h As Integer
        Me.Top = ini.GetInt("MAIN", "TOP", 25)
        Me.Left = ini.GetInt("MAIN", "LEFT", 25)
        Me.Height = ini.GetInt("MAIN", "HEIGHT", 350)
        Me.Width = ini.GetInt("MAIN", "WIDTH", 270)
        AppSettings.SizeMoveGuard = ini.GetInt("MAIN", "SIZE_MOVE_GUARD", 0)
        AppSettings.OpacityPercent = ini.GetInt("MAIN", "OPACITY", 100)                          'ウィンドウタイトルの透明値
        ' OPACITY is a percentage, so a stored 80 gives Opacity 0.8 and the default 100 gives a
        ' fully opaque window.
        Me.Opacity = AppSettings.OpacityPercent * 0.01
        AppSettings.FindSortOrder = ini.GetInt("FIND", "FIND_SORT", 0)                         '検索の並べ方
        AppSettings.ThemeId = ini.GetInt("MAIN", "DESIGN_TYPE", 4)                       '最後に保存した型紙タイプ
        AppSettings.AlwaysOnTop = ini.GetInt("MAIN", "TOPMOST", 0)                                 '常に前面に表示
        Me.TopMost = AppSettings.AlwaysOnTop
        AppSettings.ShowCategory = ini.GetInt("MAIN", "BUNRUI_DISP", 0)                       '最後に保存した分類表示状態
        Me.CategoryComboBox.Visible = AppSettings.ShowCategory
        AppSettings.CurrentPage = ini.GetInt("MAIN", "PAGE", 1)                                       '最後に保存したページ
        Me.MarkerButton.BackColor = AppSettings.ParseColor(ini("MAIN", "MARKER_COLOR", CStr(-5374161)))    'マーキングの色
        AppSettings.FindTop = ini.GetInt("FIND", "TOP", 25)                              '検索画面の設定
        AppSettings.FindLeft = ini.GetInt("FIND", "LEFT", 25)
        AppSettings.FindHeight = ini.GetInt("FIND", "HEIGHT", 381)
        AppSettings.FindWidth = ini.GetInt("FIND", "WIDTH", 785)
        AppSettings.FindOption = ini.GetInt("FIND", "OPTION", 0)                           '検索オプションの保存

        'ヘルプモード
        screenIndex = 0
        helpMode = 0
        AppSettings.ReadModeTitle = ini("MAIN", "READ_MODE_TITLE", "READ ONLY")

        AppSettings.ContentsLocked = ini.GetInt("MOKUJI", "LOCK", -1)                                   '目次欄の幅を保存
        AppSettings.IndexTabHeight = ini.GetInt("INDEX", "HEIGHT", 50)                                   '目次欄の高さを保存

        '定型文
        AppSettings.DateFormatCode = ini("TEIKEI", "DATE_MODE", "000000000")
        AppSettings.TemplateNames(0) = ini("TEIKEI", "TEIKEI_NAME_00", "定型文１") '定型文名
        AppSettings.TemplateNames(1) = ini("TEIKEI", "TEIKEI_NAME_01", "定型文２")
        AppSettings.TemplateNames(2) = ini("TEIKEI", "TEIKEI_NAME_02", "定型文３")
        AppSettings.TemplateNames(3) = ini("TEIKEI", "TEIKEI_NAME_03", "定型文４")
        AppSettings.TemplateNames(4) = ini("TEIKEI", "TEIKEI_NAME_04", "定型文５")
        ' Each menu caption is the template name with "挿入" appended, so the default first caption
        ' is "定型文１挿入". Whether an item is shown is decided later, at the end of this method.
        Me.Template1MenuItem.Text = AppSettings.TemplateNames(0) & "挿入"
        Me.Template2MenuItem.Text = AppSettings.TemplateNames(1) & "挿入"
        Me.Template3MenuItem.Text = AppSettings.TemplateNames(2) & "挿入"
        Me.Template4MenuItem.Text = AppSettings.TemplateNames(3) & "挿入"
        Me.Template5MenuItem.Text = AppSettings.TemplateNames(4) & "挿入"

        ini = Nothing

        Dim cornerSize As Integer, screenCount As Integer, path As GraphicsPath, pieSize As Integer, right As Integer

        ' ScreenBottom and ScreenRight hold the largest bottom and right edges over all
        ' screens. Seeding them from screen 0 means the loops can only raise them. For two
        ' 1920x1080 screens side by side, the result is 1080 and 3840.
        AppSettings.ScreenBottom = Screen.AllScreens(0).Bounds.Bottom '0番目のスクリーン
        AppSettings.ScreenRight = Screen.AllScreens(0).Bounds.Right '0番目のスクリーン
        screenCount = Screen.AllScreens.Length 'スクリーンの数を調べる

        For screenIndex = 0 To screenCount - 1
            h = Screen.AllScreens(screenIndex).Bounds.Bottom
            If AppSettings.ScreenBottom < h Then
                AppSettings.ScreenBottom = h
            End If
        Next
        ' This pass runs apart from the Bottom pass, so the largest Right and the largest Bottom
        ' may come from different screens. For one screen above another, ScreenRight is the wider
        ' screen's Right.
        For screenIndex = 0 To screenCount - 1
            right = Screen.AllScreens(screenIndex).Bounds.Right
            If AppSettings.ScreenRight < right Then
                AppSettings.ScreenRight = right
            End If
        Next

        '画面範囲の設定---------------------------------------------------------------------------START

        If Me.Height < 180 Then     '最低画面サイズ
            ' The smallest main window is 270 wide and 180 tall. The width floor equals the WIDTH
            ' default, so a missing key is never raised.
            Me.Height = 180
        End If
        If Me.Width < 270 Then
            Me.Width = 270
        End If

        ' Each of the four checks below sends the window to 25,25 when too little of it would stay
        ' reachable. Example: with Top -400 and Height 350, the bottom edge sits at -50, and -50 -
        ' 25 < 0 triggers the reset. With Top -300 the bottom edge is at 50, 25 is not below 0,
        ' and the window keeps its position with 50 pixels showing.
        If (Me.Top + Me.Height) - 25 < 0 Then
            Me.Top = 25
            Me.Left = 25
        End If

        If (Me.Left + Me.Width) - 25 < 0 Then
            Me.Top = 25
            Me.Left = 25
        End If

        ' This catches a top edge within 25 pixels of the lowest screen edge. With ScreenBottom
        ' 1080, a Top of 1060 gives 1085 > 1080, so the window resets. The right-edge test below
        ' works the same way on Left.
        If Me.Top + 25 > AppSettings.ScreenBottom Then
            Me.Top = 25
            Me.Left = 25
        End If

        If Me.Left + 25 > AppSettings.ScreenRight Then
            Me.Top = 25
            Me.Left = 25
        End If

        'find画面の中
        If AppSettings.FindHeight < 260 Then
            ' These floors of 260 tall and 600 wide apply only to the stored search-window sizes.
            ' The search form itself is not resized here.
            AppSettings.FindHeight = 260
        End If
        If AppSettings.FindWidth < 600 Then
            AppSettings.FindWidth = 600
        End If

        ' This uses the current Height and Width of My.Forms.SearchForm, not the stored
        ' sizes checked just above.
        If (AppSettings.FindTop + My.Forms.SearchForm.Height) - 25 < 0 Then
            AppSettings.FindTop = 25
            AppSettings.FindLeft = 25
        End If

        If (AppSettings.FindLeft + My.Forms.SearchForm.Width) - 25 < 0 Then
            AppSettings.FindTop = 25
            AppSettings.FindLeft = 25
        End If

        ' This is the same screen-edge rule as for the main window, applied to the stored search
        ' position, with both FindTop and FindLeft reset together.
        If AppSettings.FindTop + 25 > AppSettings.ScreenBottom Then
            AppSettings.FindTop = 25
            AppSettings.FindLeft = 25
        End If

        If AppSettings.FindLeft + 25 > AppSettings.ScreenRight Then
            AppSettings.FindTop = 25
            AppSettings.FindLeft = 25
        End If
        '画面範囲の設定-----------------------------------------------------------------------------END

        MemoBox.AcceptsTab = True '前項インデント用---------タブキーを取得できるようにする


        ' The region rounds all four corners. The path uses the default alternate fill mode, so
        ' each 10x10 corner square is covered twice, by itself and by the full rectangle, and
        ' drops out. The part of the square inside the quarter pie is covered a third time and
        ' stays in. Example with w 270 and h 350: the bottom-right arc is centred at 260,340 with
        ' radius 10, so point 269,349 lies outside the region. The region is built from the size
        ' as it stands after the clamping above.
        path = New GraphicsPath()
        w = Me.Width
        h = Me.Height
        cornerSize = 10
        pieSize = 20
        path.AddRectangle(New Rectangle((w - cornerSize), (h - cornerSize), cornerSize, cornerSize))

        '右下---
        path.AddPie((w - pieSize), (h - pieSize), pieSize, pieSize, 0, 90)
        '左下---
        path.AddPie(0, (h - pieSize), pieSize, pieSize, 90, 90)
        path.AddRectangle(New Rectangle(0, (h - cornerSize), cornerSize, cornerSize))
        path.AddRectangle(New Rectangle(0, 0, cornerSize, cornerSize))


        '左上---
        path.AddPie(0, 0, pieSize, pieSize, 180, 90)
        '右上---
        path.AddPie((w - pieSize), 0, pieSize, pieSize, 270, 90)
        path.AddRectangle(New Rectangle((w - cornerSize), 0, cornerSize, cornerSize))
        path.AddRectangle(New Rectangle(0, 0, w, h))

        Me.Region = New Region(path)

        'ツールチップの設定
        HintToolTip = New ToolTip(Me.components)
        ' The delays are in milliseconds: a balloon shows 500 ms after hovering, reappears 100 ms
        ' after moving to another control, and hides after 1500 ms.
        HintToolTip.IsBalloon = True
        HintToolTip.InitialDelay = 500
        HintToolTip.ReshowDelay = 100
        HintToolTip.AutoPopDelay = 1500
        HintToolTip.ShowAlways = True

        AppSettings.ApplyColorScheme()

        ' A template menu item shows only when its numbered rtf file exists under TemplateFolder, and
        ' never while ReadOnlyMode is on.
        If File.Exists(AppSettings.TemplateFolder & "01.rtf") = True And AppSettings.ReadOnlyMode = False Then
            Template1MenuItem.Visible = True
        Else
            Template1MenuItem.Visible = False
        End If
        If File.Exists(AppSettings.TemplateFolder & "02.rtf") = True And AppSettings.ReadOnlyMode = False Then
            Template2MenuItem.Visible = True
        Else
            Template2MenuItem.Visible = False
        End If
        If File.Exists(AppSettings.TemplateFolder & "03.rtf") = True And AppSettings.ReadOnlyMode = False Then
            Template3MenuItem.Visible = True
        Else
            Template3MenuItem.Visible = False
        End If
        If File.Exists(AppSettings.TemplateFolder & "04.rtf") = True And AppSettings.ReadOnlyMode = False Then
            Template4MenuItem.Visible = True
        Else
            Template4MenuItem.Visible = False
        End If
        If File.Exists(AppSettings.TemplateFolder & "05.rtf") = True And AppSettings.ReadOnlyMode = False Then
            Template5MenuItem.Visible = True
        Else
            Template5MenuItem.Visible = False
        End If

    End Sub

    Private Sub SetupCategoryBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With OwnerDrawFixed, every item gets the same 12-pixel height and the box raises
        ' DrawItem for each one, which DrawCategoryItem handles.
        Me.CategoryComboBox.DrawMode = DrawMode.OwnerDrawFixed
        Me.CategoryComboBox.ItemHeight = 12
        AddHandler Me.CategoryComboBox.DrawItem, AddressOf DrawCategoryItem
        ' A memo window made anew after a close (resident, LIVES_FAST_OPEN off) gets the start-up
        ' that TopForm_Shown gave the first one.
        If IndexButtons Is Nothing Then BuildIndexButtons()
    End Sub

    Private Sub DrawCategoryItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        e.DrawBackground()

        Dim combo As ComboBox = CType(sender, ComboBox)
        Dim text As String, brush As Brush, offset As Single

        ' e.Index is -1 when there is no list item to draw, such as the edit area with nothing
        ' selected, so the box's current Text is drawn instead.
        If e.Index > -1 Then
            text = combo.Items(e.Index).ToString()
        Else
            text = combo.Text
        End If
        ' A new brush is made for each drawn item in the item's foreground colour and disposed
        ' right after the text is drawn.
        brush = New SolidBrush(e.ForeColor)
        'テキストの描画位置の調整
        offset = (e.Bounds.Height - (e.Graphics.MeasureString(text, combo.Font).Height)) / 2
        '文字列を描く
        e.Graphics.DrawString(text, combo.Font, brush, e.Bounds.X, e.Bounds.Y + offset)
        brush.Dispose()

        '選択されている時は四角で囲む
        e.DrawFocusRectangle()
    End Sub

#End Region

#Region "目次のボタン"
    ''---目次ボタンの描画
    Public Sub BuildIndexButtons()
        ' Creates the tab buttons, places them at the stored bookmark heights and adds them to the
        ' form in one call. It then sets the tooltips, applies read-only mode and loads the memo
        ' font. LoadSettings and ShowPage come last.
        Dim i As Integer

        'コントロールの裏での描画をする
        Me.SetStyle(ControlStyles.ResizeRedraw, True)            'ダブルバッファリングを有効にする
        Me.SetStyle(ControlStyles.DoubleBuffer, True)           'ダブルバッファリングを有効にする
        Me.SetStyle(ControlStyles.UserPaint, True)              'ユーザーペイントを有効にする
        '子コントロールの描画もする
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)   'Windowsの背景消去を行わない

        ' Allocates 20 tabs, indexes 0 to 19. The loop at 303 also stops at 19, so
        ' PageCache.Bookmarks needs at least 20 entries.
        ReDim IndexButtons(19)                          '初期設定を行う ボタンの個数

        ' Layout stays suspended while the 20 tabs are created and added. ResumeLayout(False) at
        ' the end resumes it without forcing an immediate layout pass.
        Me.SuspendLayout()
        For i = 0 To IndexButtons.Length - 1
            IndexButtons(i) = New ButtonControls.TabShapedButton
            'ボタンの設定
            IndexButtons(i).Name = "IndexButton_" & i.ToString
            ' The name set above ends in the tab's index, which IndexButton_Click strips and
            ' converts back. For example, "IndexButton_7" becomes 7 and selects Bookmarks(7), so
            ' the name format and the click handler must change together.
            IndexButtons(i).Text = i.ToString
            IndexButtons(i).Size = New Size(14, 51)
            ' The Y value of 10 is replaced by Bookmarks(i).Top at 304.
            IndexButtons(i).Location = New Point(i * 30, 10)

            ' All 20 tabs share these three handlers and tell themselves apart through the sender
            ' argument.
            AddHandler Me.IndexButtons(i).Click, AddressOf IndexButton_Click
            AddHandler Me.IndexButtons(i).MouseDown, AddressOf IndexButton_MouseDown
            AddHandler Me.IndexButtons(i).MouseMove, AddressOf IndexButton_MouseMove
        Next
        For i = 0 To 19
            Me.IndexButtons(i).Top = PageCache.Bookmarks(i).Top
        Next
        'ボタンを一括してFormのコントロールとして登録
        Me.Controls.AddRange(IndexButtons)
        Me.ResumeLayout(False)

        'ボタンバーのツールチップを表示
        '＊配置しなおしたら必ずも一度設定する
        Tips.ShowAlways = True
        Tips.InitialDelay = 1000
        Tips.SetToolTip(Me.FontButton, "フォントの設定")
        Tips.SetToolTip(Me.AlignLeftButton, "左揃え")
        Tips.SetToolTip(Me.AlignCenterButton, "中央揃え")
        Tips.SetToolTip(Me.AlignRightButton, "右揃え")
        Tips.SetToolTip(Me.DeleteMemoButton, "メモの削除")
        Tips.SetToolTip(Me.MarkerButton, "マーカーを塗る")
        Tips.SetToolTip(Me.MarkerColorButton, "マーカー色の選択")
        Tips.SetToolTip(Me.ClearMarkerButton, "マーカーのクリアー")
        Tips.SetToolTip(Me.CategoryComboBox, "分類の設定")
        Tips.SetToolTip(Me.CategoryToggleButton, "分類表示/非表示")
        Tips.SetToolTip(Me.ToggleIndexTabButton, "しおりを付ける又は剥がす")
        Tips.SetToolTip(Me.SearchButton, "検索")
        If AppSettings.ReadOnlyMode = True Then
            Tips.SetToolTip(Me.SettingsButton, "バージョン")
        Else
            Tips.SetToolTip(Me.SettingsButton, "設定")
        End If
        Tips.SetToolTip(Me.HelpFileButton, "ヘルプ")
        Tips.SetToolTip(Me.CloseButton, "閉じる")
        Tips.SetToolTip(Me.AttachmentFolderButton, "添付フォルダを開く")
        Tips.SetToolTip(Me.ContentsButton, "目次へ")
        Tips.SetToolTip(Me.PreviousPageButton, "前項へ")
        Tips.SetToolTip(Me.NextPageButton, "次項へ")
        Tips.SetToolTip(Me.LastPageButton, "最終項へ")

        If AppSettings.ReadOnlyMode = True Then
            ' Read-only mode hides the formatting toolbar and shows the four read-only labels
            ' inherited from MouldingForm.
            FormatToolbarPanel.Visible = False
            MyBase.ReadOnlyLabel1.Visible = True
            MyBase.ReadOnlyLabel2.Visible = True
            MyBase.ReadOnlyLabel3.Visible = True
            MyBase.ReadOnlyLabel4.Visible = True

            Me.EditTabMenuItem.Visible = False
            ' When ReadOnlyMode is on, these menu items are hidden and MemoBox shortcuts
            ' are suppressed.
            TabMenuSeparator.Visible = False
            MemoCutMenuItem.Visible = False
            MemoPasteMenuItem.Visible = False
            MemoUndoMenuItem.Visible = False
            InsertDateMenuItem.Visible = False
            Template1MenuItem.Visible = False
            Template2MenuItem.Visible = False
            Template3MenuItem.Visible = False
            Template4MenuItem.Visible = False
            Template5MenuItem.Visible = False
            PrintSeparator.Visible = False
            DeleteAttachmentMenuItem.Visible = False
            MemoBox.SuppressShortcuts = True
            GridLockMenuItem.Visible = False
        End If

        Dim fontIni As IniFile = New IniFile(AppSettings.BaseFolder & "\" & AppSettings.SettingsFileName)              '保存フォルダSETTING.INIファイル
        ' All eight font fields are set from the settings file before RebuildFont runs, and
        ' MemoBox takes CurrentFontObject only after that rebuild.
        PageCache.CurrentFont.FontFamily = fontIni("MAIN", "FONT_NAME", "MS UI Gothic")
        PageCache.CurrentFont.FontSize = fontIni.GetInt("MAIN", "FONT_SIZE", 9)
        PageCache.CurrentFont.IsBold = fontIni.GetInt("MAIN", "FONT_BOLD", 0)
        PageCache.CurrentFont.IsItalic = fontIni.GetInt("MAIN", "FONT_ITALIC", 0)
        PageCache.CurrentFont.IsStrikeout = fontIni.GetInt("MAIN", "FONT_STRIKEOUT", 0)
        PageCache.CurrentFont.IsUnderline = fontIni.GetInt("MAIN", "FONT_UNDERLINE", 0)
        PageCache.CurrentFont.GraphicsUnit = fontIni.GetInt("MAIN", "FONT_UNITS", 3)
        PageCache.CurrentFont.Charset = fontIni.GetInt("MAIN", "FONT_GDICHARSET", 128)
        fontIni = Nothing

        '設定したフォントを反映させる
        PageCache.RebuildFont()
        Me.MemoBox.Font = PageCache.CurrentFont.CurrentFontObject
        Me.MemoBox.LanguageOption = CType(AppSettings.RtbLanguageOption, RichTextBoxLanguageOptions)

        ' LoadSettings runs after the ReadOnlyMode block above. Its file checks keep the five
        ' template items hidden while ReadOnlyMode is on.
        LoadSettings()

        ' CurrentPage is read inside LoadSettings, so this call must follow it.
        ShowPage(AppSettings.CurrentPage)
    End Sub


    ''' <summary>
    ''' A tab whose bookmark Number is -1 or lower does nothing when clicked beyond clearing
    ''' ActiveIndex. Otherwise the click goes to that page and refreshes the tabs. For example, tab
    ''' "IndexButton_4" with Bookmarks(4).Number 12 calls GoToPage(12).
    ''' </summary>
    Private Sub IndexButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        '---選択している時の点滅を止める
        AppSettings.ActiveIndex = -1

        Dim str As String = CType(sender, ButtonControls.TabShapedButton).Name.Replace("IndexButton_", "")

        Dim index As Integer = CInt(str)

        If PageCache.Bookmarks(index).Number > -1 Then
            GoToPage(PageCache.Bookmarks(index).Number)
            UpdateIndexButtons()
        End If
    End Sub


    ''' <summary>
    ''' The left button keeps the point that IndexButton_MouseMove drags from. The right button
    ''' gives the tab menu to the clicked tab alone, so the menu's handlers find that tab as the one
    ''' whose ContextMenuStrip is set.
    ''' </summary>
    Private Sub IndexButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            _lastMousePoint = e.Location
        ElseIf (e.Button And MouseButtons.Right) = MouseButtons.Right Then
            For Each box As ButtonControls.TabShapedButton In IndexButtons
                box.ContextMenuStrip = Nothing
            Next
            CType(sender, ButtonControls.TabShapedButton).ContextMenuStrip = Me.IndexTabMenu
        End If
    End Sub

    ''' <summary>
    ''' Tabs move only vertically, between Top 56 and Height - IndexTabHeight - 44. Example: with
    ''' Height 350 and IndexTabHeight 50, bottomLimit is 256. A move that would land outside the
    ''' range is dropped whole rather than clamped, so the tab stays put.
    ''' </summary>
    Private Sub IndexButton_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.Cursor = Cursors.Default

        Dim topLimit As Integer = 56
        Dim bottomLimit As Integer
        '余白を下げる
        bottomLimit = Me.Height - AppSettings.IndexTabHeight - 44

        'マウスの左ボタンが押されているか調べる
        If (e.Button And System.Windows.Forms.MouseButtons.Left) = _
                System.Windows.Forms.MouseButtons.Left Then

            'マウスがクライアント領域のどこにあるか調べる
            Dim newTop As Integer
            ' The position is the tab's Top plus the mouse movement since _lastMousePoint.
            newTop = CType(sender, ButtonControls.TabShapedButton).Top + e.Y - _lastMousePoint.Y

            If newTop < topLimit Then Exit Sub
            If newTop > bottomLimit Then Exit Sub

            'Button.Topに反映させる
            CType(sender, ButtonControls.TabShapedButton).Top += (e.Y - _lastMousePoint.Y)
        End If
    End Sub

#End Region

#Region "透明度"
    ''' <summary>
    ''' Applies the window opacity chosen in the options window. OpacityPercent holds [MAIN] OPACITY as
    ''' a percentage, as LoadSettings reads it.
    ''' </summary>
    Public Sub ApplyOpacity()
        Me.Opacity = AppSettings.OpacityPercent * 0.01
    End Sub
#End Region

#Region "画面表示"
    ''' <summary>
    ''' The link text is handed to the shell to open. Any exception from Process.Start is caught and
    ''' discarded, so a link that cannot be opened does nothing.
    ''' </summary>
    Private Sub OnLinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles MemoBox.LinkClicked
        '----これを組み込んで置かないと、リンク先でエラーと出る
        Try
            System.Diagnostics.Process.Start(e.LinkText)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The save runs before DeleteEmptyPage. DeleteEmptyPage runs on every focus loss, whether or
    ''' not anything was saved.
    ''' </summary>
    Private Sub OnMemoLostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoBox.LostFocus
        If MemoBox.Modified = True Then
            SavePage(True)              '文字の修正を示す<REPLACE属性なし>
        End If
        DeleteEmptyPage(AppSettings.CurrentPage)
    End Sub

    Private Sub OnMemoTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoBox.TextChanged
        ' When KeyInputSave is on, every text change saves the page.
        If AppSettings.KeyInputSave Then
            SavePage(False)             'link有り REPLACE属性無し
        End If
    End Sub

    ''' <summary>
    ''' Asks FindContentsNote for an index into PageCache.OpenNotes and, when one is found, has that
    ''' note rebuild its grid rows.
    ''' </summary>
    Public Sub RefreshContentsNote()
        Dim pageIndex As Integer = FindContentsNote()
        ' FindContentsNote returns -1 when there is nothing to act on.
        If pageIndex > -1 Then
            PageCache.OpenNotes(pageIndex).RefreshGridRows()
        End If
    End Sub


#End Region

End Class
End Namespace
