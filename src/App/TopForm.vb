' Runs the resident side of the program: a hidden, borderless form that owns the tray icon,
' registers up to nine global hotkeys and turns their WM_HOTKEY messages into actions on the main
' and search forms. On load it refuses to run as a second copy, picks the data folder (next to the
' executable when the INI file is there, otherwise under Application Data), reads the INI
' settings, rebuilds one sticky-note form per layout record, loads twenty bookmarks, and then
' checks or creates the data folders. It also provides note-layout helpers that all work on
' PageCache.OpenNotes: moving notes together, stacking them into one column, finding a free spot
' for a new note and reapplying display settings. Shutdown runs FormClosing, which unregisters the
' hotkeys, and then FormClosed, which saves the note list unless ExitWithoutSaving was set.
Imports System.IO, System.Runtime.InteropServices, System.Threading

Namespace App
Partial Public Class TopForm

#Region "フィールド"
    ''' <summary>
    ''' Win32 import. A nonzero return means the combination was registered for this window under
    ''' the given id. The private RegisterHotKey wrapper below overloads this name with a different
    ''' parameter list.
    ''' </summary>
    <DllImport("user32")> _
    Private Shared Function RegisterHotKey(ByVal hWnd As IntPtr, _
       ByVal id As Int32, _
       ByVal modifiers As Int32, _
       ByVal vk As Int32) As Int32
    End Function

    ''' <summary>
    ''' Win32 import that frees an id registered through RegisterHotKey. Every caller here ignores
    ''' its result.
    ''' </summary>
    <DllImport("user32")> _
    Private Shared Function UnregisterHotKey(ByVal hWnd As IntPtr, _
       ByVal id As Int32) As Int32
    End Function
#End Region

#Region "定数"
    ''' <summary>
    ''' Bit flags for the Win32 modifiers argument, combined with Or: Control Or Shift is 6 and Alt
    ''' Or Control is 3.
    ''' </summary>
    <Flags()> _
    Private Enum HotKeyModifiers As Int32
        None = 0
        Alt = 1
        Control = 2
        Shift = 4
    End Enum

    ''' <summary>
    ''' Byte-typed constants with the same bit values as HotKeyModifiers.
    ''' </summary>
    Private Const MOD_ALT As Byte = 1
    Private Const MOD_CONTROL As Byte = 2
    Private Const MOD_SHIFT As Byte = 4
#End Region

#Region "変数"
    ''' <summary>
    ''' Nine slots, 0 to 8, one per configurable hotkey. HotKeyIds holds the id later passed to
    ''' UnregisterHotKey, and HotKeyLParams holds the lParam that WndProc compares to tell which
    ''' slot fired. Slot 0 toggles the main form, slots 1 to 4, 6 and 7 click controls on it, slot 5
    ''' toggles the search form and slot 8 flips the notes' topmost state.
    ''' </summary>
    Private HotKeyIds(8) As Int32
    Private HotKeyLParams(8) As IntPtr

    ''' <summary>
    ''' Times of the latest and the previous slot-8 press, kept for fn_DoubleClickCheck. Nothing
    ''' gives Date.MinValue, so the very first press always passes the 100 ms test.
    ''' </summary>
    Private _lastHotKeyTime As Date = Nothing
    Private _prevHotKeyTime As Date = Nothing
    Private _busy As Boolean = False
#End Region

#Region "初期処理"
    Public Sub New()
        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

    ''' <summary>
    ''' Every early exit at startup sets ExitWithoutSaving to True before calling Application.Exit.
    ''' That makes this handler skip SaveFusenList, so a failed or duplicate start never writes the
    ''' note list.
    ''' </summary>
    Private Sub TopForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '付箋作成画面を閉じる
        My.Forms.MainForm.Close()

        '処理中でない場合、付箋リストを保存する
        If AppSettings.ExitWithoutSaving = False Then
            ' Runs after the main form has been told to close, so the note list is written last.
            PageFiles.SaveFusenList()
        End If
    End Sub

    ''' <summary>
    ''' Called from TopForm_Load once RTB_LO has been read. LoadSettings does the real work
    ''' (settings, note forms, bookmarks). Its False result, which comes only from the user
    ''' declining to continue after a read error, ends the program without saving.
    ''' </summary>
    Public Sub ApplyStartupSettings()
        'フォームのプロパティ設定
        MyBase.FormBorderStyle = Windows.Forms.FormBorderStyle.None

        ' The form only carries the tray icon and the window handle that receives hotkey messages,
        ' so it is kept tiny and borderless.
        Me.Size = New System.Drawing.Size(50, 50)

        If LoadSettings() = True Then
            '成功の場合、常駐アイコンを表示する
            TrayIcon.Icon = Properties.ImageResources.MemoNavi

            '常駐するか否か？
            If AppSettings.IsResident = True Then
                ' The tray icon is shown only in resident mode. RegisterHotKeys likewise registers
                ' nothing unless IsResident is True.
                TrayIcon.Visible = True
            Else
                TrayIcon.Visible = False
            End If
        Else
            AppSettings.ExitWithoutSaving = True
            Application.Exit()
        End If
    End Sub
#End Region

#Region "終了処理"
    ''' <summary>
    ''' Unregisters all nine stored ids, including slots that were never registered or failed to
    ''' register. Results are ignored, so a failed unregister never blocks closing.
    ''' </summary>
    Private Sub TopForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '設定されているホットキーを削除する
        For ac As Integer = 0 To HotKeyIds.Length - 1
            UnregisterHotKey(Me.Handle, HotKeyIds(ac))
        Next ac
        ' A tray icon left shown fails in its finalizer under Mono when the program ends.
        TrayIcon.Visible = False
    End Sub
#End Region

#Region "ホットキー登録"
    ''' <summary>
    ''' Registers vk with the modifiers under an id made from both, and returns in id and lParam what
    ''' UnregisterHotKey and WndProc need. The WM_HOTKEY lParam carries the modifiers in its low word
    ''' and the virtual-key code in its high word.
    ''' </summary>
    Private Function RegisterHotKey(ByVal hWnd As IntPtr, ByVal vk As Int32, ByVal modifiers As Int32, ByRef id As Int32, ByRef lParam As IntPtr) As Boolean
        ' The id packs the modifiers above the key code. For Ctrl+Shift (6) with "A" (&H41): 6 *
        ' &H100 + &H41 = &H641. Two slots set to the same combination therefore get the same id.
        id = modifiers * &H100 + vk
        ' Matches the WM_HOTKEY lParam layout. For the same keys: &H41 * &H10000 + 6 = &H410006,
        ' which WndProc compares with m.LParam.
        lParam = New IntPtr(vk * &H10000 + modifiers)
        ' Calls the four-argument Win32 import. A zero return, for example when another program
        ' already holds the combination, yields False.
        Return RegisterHotKey(hWnd, id, modifiers, vk) <> 0
    End Function
#End Region

#Region "ホットキー設定"
    ''' <summary>
    ''' Starts by unregistering every stored id, so a repeated call begins from a clean state and no
    ''' old combination stays held.
    ''' </summary>
    Public Sub RegisterHotKeys()
        '現在のホットキーを削除する
        For ac As Integer = 0 To HotKeyIds.Length - 1
            UnregisterHotKey(Me.Handle, HotKeyIds(ac))
        Next ac

        ' In non-resident mode the loop above has already removed all hotkeys, and none are
        ' registered again.
        If AppSettings.IsResident = False Then
            Exit Sub
        End If

        If AppSettings.IsResident = True Then
            ' Failures are appended to errorText, so after the loop a non-empty value means at
            ' least one slot could not be registered.
            Dim errorText As String = ""
            Dim registered As Boolean

            ' HotKeyNames, HotKeyModes, HotKeyIds and HotKeyLParams are parallel arrays indexed by
            ' the same slot. HotKeyNames must have no more than nine entries.
            For ac As Integer = 0 To AppSettings.HotKeyNames.Length - 1
                ' GetKeyNum returns -99999 for an empty or unknown name, and such a slot is
                ' skipped. Its HotKeyIds and HotKeyLParams entries keep whatever they held before.
                Dim keyCode As Integer = GetKeyNum(AppSettings.HotKeyNames(ac))


                If keyCode <> -99999 Then
                    ' Mode 0 selects Ctrl+Shift. Every other mode value, negatives included,
                    ' selects Ctrl+Alt.
                    If AppSettings.HotKeyModes(ac) = 0 Then
                        'Ctrl + Shift

                        registered = RegisterHotKey(Me.Handle, keyCode, _
                                            HotKeyModifiers.Control Or HotKeyModifiers.Shift, HotKeyIds(ac), HotKeyLParams(ac))
                        ' A failed slot does not stop the loop. Each failure adds one line, so a
                        ' single message lists every combination that could not be taken.
                        If registered = False Then
                            errorText &= "[Ctrl+Shift+" & AppSettings.HotKeyNames(ac) & "]ホットキーの設定に失敗しました。" & vbCrLf
                        End If
                    Else
                        'Ctrl + Alt

                        registered = RegisterHotKey(Me.Handle, keyCode, _
                                            HotKeyModifiers.Alt Or HotKeyModifiers.Control, HotKeyIds(ac), HotKeyLParams(ac))
                        If registered = False Then
                            errorText &= "[Ctrl+Alt+" & AppSettings.HotKeyNames(ac) & "]ホットキーの設定に失敗しました。" & vbCrLf
                        End If
                    End If
                End If
            Next

            ' The message appears only when at least one registration failed. The slots that did
            ' register stay active.
            If errorText <> "" Then
                errorText &= vbCrLf & "ホットキーが重複しています。（他のアプリケーションを含めて）"
                errorText &= vbCrLf & "設定画面（常駐タブ）のホットキー設定を見直して下さい。"
                PageCache.ShowMessage(1, errorText)
            End If
        End If
    End Sub
#End Region

#Region "データ設定"
    ''' <summary>
    ''' Order matters here. The duplicate check comes first, so a second copy touches nothing.
    ''' Hotkeys are registered only after LoadSettings has filled HotKeyNames and HotKeyModes. The
    ''' folder checks come after LoadSettings because it sets the folder paths.
    ''' </summary>
    Private Sub TopForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The returned list includes this process. One running copy plus this one gives two
        ' entries, an upper bound of 1, and therefore an early exit.
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).GetUpperBound(0) > 0 Then
            '既に起動されている場合
            AppSettings.ExitWithoutSaving = True
            Application.Exit()
            ' Application.Exit only starts shutdown. Exit Sub stops the rest of the setup from
            ' running in this copy.
            Exit Sub
        End If

        ' This is the same base-folder choice LoadSettings makes. It is repeated here only so
        ' RTB_LO can be read before ApplyStartupSettings runs.
        Dim prog As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim s_BaseLoc As String = Path.GetDirectoryName(prog)

        '基準フォルダを設定する
        '（ＩＮＩファイルがある＝持ち運びモード）
        '（ＩＮＩファイルがない＝普通にインストール）
        If File.Exists(s_BaseLoc & "\" & AppSettings.SettingsFileName) = True Then
            ' A base folder next to the executable makes every data path below it portable with
            ' the program.
            AppSettings.BaseFolder = s_BaseLoc
        Else
            'Application Data
            AppSettings.BaseFolder = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\MemoNavi"
        End If

        'ＩＮＩファイル
        Dim Ini As New IniFile(AppSettings.BaseFolder & "\" & AppSettings.SettingsFileName)

        ' RTB_LO defaults to 2 when the key is absent. SavedRtbLanguageOption always starts with the same
        ' value.
        AppSettings.RtbLanguageOption = Ini.GetInt("MAIN", "RTB_LO", 2)
        AppSettings.SavedRtbLanguageOption = AppSettings.RtbLanguageOption

        Ini = Nothing

        '起動時の設定
        ApplyStartupSettings()

        'ホットキーの設定を行う
        RegisterHotKeys()

        'フォルダの設定を行う
        If AppSettings.ReadOnlyMode = True Then
            ' ReadOnlyMode is True only when the INI file is read-only. In that mode nothing is
            ' created, so any missing data folder stops startup.
            Dim d_Check As Boolean = True

            'フォルダが存在するか確認する
            If Not Directory.Exists(AppSettings.BaseFolder) Then
                d_Check = False
            End If
            ' All five checks run even after one has failed, because the flag only records whether
            ' any folder is missing. CategoryFolder is not among them, although LoadCategories
            ' reads it after this block.
            If Not Directory.Exists(AppSettings.AttachmentFolder) Then
                d_Check = False
            End If
            If Not Directory.Exists(AppSettings.MemoFolder) Then
                d_Check = False
            End If
            If Not Directory.Exists(AppSettings.TemplateFolder) Then
                d_Check = False
            End If
            If Not Directory.Exists(AppSettings.WorkFolder) Then
                d_Check = False
            End If

            '存在しない場合は警告メッセージを表示して終了
            If d_Check = False Then
                Dim str As String = ""
                str &= "MemoNaviのデータフォルダの構成が正しくありません。"
                str &= vbCrLf & "起動に失敗しました。"
                PageCache.ShowMessage(1, str)
                AppSettings.ExitWithoutSaving = True
                Application.Exit()     'フォームだけ終了すると、タスクトレイに残るので、プロセスを終了
            End If
        Else
            'データ系のフォルダが存在しない場合作成する

            If Not Directory.Exists(AppSettings.BaseFolder) Then
                ' CreateDirectory also creates missing parent folders, so each call works even
                ' when the DATA folder does not exist yet.
                Call Directory.CreateDirectory(AppSettings.BaseFolder)
            End If
            If Not Directory.Exists(AppSettings.AttachmentFolder) Then
                Call Directory.CreateDirectory(AppSettings.AttachmentFolder)
            End If
            If Not Directory.Exists(AppSettings.MemoFolder) Then
                Call Directory.CreateDirectory(AppSettings.MemoFolder)
            End If
            If Not Directory.Exists(AppSettings.TemplateFolder) Then
                Call Directory.CreateDirectory(AppSettings.TemplateFolder)
            End If
            If Not Directory.Exists(AppSettings.WorkFolder) Then
                Call Directory.CreateDirectory(AppSettings.WorkFolder)
            End If

            '分類データのフォルダが存在しない場合
            If Not Directory.Exists(AppSettings.CategoryFolder) Then
                ' A new category folder is seeded with six default names, one per line with no
                ' line break after the last, written through SaveBunruiMaster. A folder that
                ' already exists is left as it is, even if it is empty.
                Call Directory.CreateDirectory(AppSettings.CategoryFolder)
                Dim strWk As String = ""
                strWk &= "仕事" & vbCrLf
                strWk &= "学習" & vbCrLf
                strWk &= "趣味" & vbCrLf
                strWk &= "日記" & vbCrLf
                strWk &= "重要" & vbCrLf
                strWk &= "アイデア"

                Call PageFiles.SaveBunruiMaster(AppSettings.CategoryFolder, strWk)
            End If
        End If

        '分類をリストに読込
        PageCache.LoadCategories(AppSettings.CategoryFolder)
    End Sub
#End Region

#Region "データ設定（初期&再設定）"
    ''' <summary>
    ''' Reads the INI file into AppSettings and PageCache, rebuilds every note form and loads the
    ''' bookmarks. It returns False only when the user declines to continue after a note or bookmark
    ''' read error; every other path returns True. Each read failure is retried once after a
    ''' five-second Thread.Sleep, which blocks the calling thread (at startup, the form's own
    ''' thread).
    ''' </summary>
    Public Function LoadSettings() As Boolean
        Dim prog As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim s_BaseLoc As String = Path.GetDirectoryName(prog)

        '基準フォルダを設定する
        '（ＩＮＩファイルがある＝持ち運びモード）
        '（ＩＮＩファイルがない＝普通にインストール）
        If File.Exists(s_BaseLoc & "\" & AppSettings.SettingsFileName) = True Then
            AppSettings.BaseFolder = s_BaseLoc
        Else
            'Application Data
            AppSettings.BaseFolder = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\MemoNavi"
        End If

        'データフォルダを設定する
        AppSettings.MemoFolder = AppSettings.BaseFolder & "\DATA\MEMO\"
        ' Every folder path ends with a backslash, so callers append names directly, for example
        ' AttachmentFolder & prefix & "00042".
        AppSettings.AttachmentFolder = AppSettings.BaseFolder & "\DATA\TENPU\"
        ' These are the same folders TopForm_Load later checks or creates, so it must run after
        ' this method.
        AppSettings.TemplateFolder = AppSettings.BaseFolder & "\DATA\TEIKEI\"
        AppSettings.WorkFolder = AppSettings.BaseFolder & "\DATA\WORK\"
        AppSettings.CategoryFolder = AppSettings.BaseFolder & "\DATA\BUNRUI\"

        '付箋データ
        AppSettings.LayoutFilePath = AppSettings.BaseFolder & "\DATA\FUSEN.DAT"
        'しおりデータ
        AppSettings.BookmarkFilePath = AppSettings.BaseFolder & "\DATA\SHIORI.DAT"
        'Indexデータ
        AppSettings.ContentsFilePath = AppSettings.BaseFolder & "\DATA\MOKUJI.DAT"

        '----- Ｉniファイルの読込-----
        '読み込み専用データファイル設定
        AppSettings.ReadOnlyMode = False
        ' ReadOnlyMode is True only if the INI file exists and has the read-only attribute. A
        ' missing INI file leaves it False.
        If File.Exists(AppSettings.BaseFolder & "\" & AppSettings.SettingsFileName) Then
            If (File.GetAttributes(AppSettings.BaseFolder & "\" & AppSettings.SettingsFileName) And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                AppSettings.ReadOnlyMode = True
            End If
        End If

        ' In each read below, the third argument is the value used when the key is absent.
        Dim Ini As New IniFile(AppSettings.BaseFolder & "\" & AppSettings.SettingsFileName)

        '常駐設定
        AppSettings.IsResident = (Ini.GetInt("MAIN", "LIVES", -1) <> 0)
        ' A missing LIVES or LIVES_FAST_OPEN key reads -1, and any nonzero value counts as True.
        ' Resident mode and fast open are therefore on by default, and only an explicit 0 turns
        ' them off.
        AppSettings.FastOpen = (Ini.GetInt("MAIN", "LIVES_FAST_OPEN", -1) <> 0)

        '検索リストの検索結果を保存する
        AppSettings.FindListAllSave = (Ini.GetInt("MAIN", "FIND_LIST_ALL_SAVE", 0) <> 0)

        '付箋の背景色
        Dim colorTotal As Integer = 0
        ' Colors are read from CUSTOM_COLOR_00, CUSTOM_COLOR_01 and so on, with -1 for a missing
        ' key, and the values are summed.
        For ac As Integer = 0 To PageCache.CustomColors.Length - 1
            PageCache.CustomColors(ac) = Ini.GetInt("MAIN", "CUSTOM_COLOR_" & ac.ToString("00"), -1)
            colorTotal += PageCache.CustomColors(ac)
        Next

        ' Sixteen missing keys sum to 16 × -1 = -16, and in that case the built-in palette below
        ' replaces them.
        If colorTotal = ((-1) * 16) Then
            PageCache.CustomColors(0) = &H6987FC
            PageCache.CustomColors(1) = &HE7DD30
            PageCache.CustomColors(2) = &HF5C889
            PageCache.CustomColors(3) = &H1C077C
            PageCache.CustomColors(4) = &H395A86
            PageCache.CustomColors(5) = &HBFBFBF
            PageCache.CustomColors(6) = &H72D6BF
            PageCache.CustomColors(7) = &H7100E1
            PageCache.CustomColors(8) = &H69FCB6
            PageCache.CustomColors(9) = &H3AF5E
            PageCache.CustomColors(10) = &H230A9C
            PageCache.CustomColors(11) = &H4E4836
            PageCache.CustomColors(12) = &H2F5541
            PageCache.CustomColors(13) = &H6FC1D9
            PageCache.CustomColors(14) = &HE4C863
            PageCache.CustomColors(15) = &HB30000
        End If

        '入力が途中であれば保存する
        AppSettings.KeyInputSave = (Ini.GetInt("MAIN", "KEY_INPUT_SAVE", -1) <> 0)

        'ホットキーの設定
        For ac As Integer = 0 To AppSettings.HotKeyNames.Length - 1
            ' Key names use two digits, for example HOT_MODE_00 and HOT_KEY_00 for slot 0. A
            ' missing mode reads 0 (Ctrl+Shift). A missing key name reads empty, which leaves that
            ' slot unregistered.
            AppSettings.HotKeyModes(ac) = Ini.GetInt("MAIN", "HOT_MODE_" & ac.ToString("00"), 0)
            AppSettings.HotKeyNames(ac) = Ini("MAIN", "HOT_KEY_" & ac.ToString("00"), "")
        Next

        'チケット関連
        PageCache.NoteSettings.Opacity = Ini.GetInt("FUSEN", "OPACITY", 100)    '透過率
        PageCache.NoteSettings.Height = Ini.GetInt("FUSEN", "HEIGHT", 90)        '高さ
        PageCache.NoteSettings.Width = Ini.GetInt("FUSEN", "WIDTH", 215)         '幅
        PageCache.NoteSettings.ColumnSpace = Ini.GetInt("FUSEN", "COLUMN_SPACE", 2)    '付箋の間隔
        ' Unlike the other FUSEN values, the color is read through the indexer rather than GetInt.
        PageCache.NoteSettings.Color = Ini("FUSEN", "COLOR", -256)               '付箋の色
        PageCache.NoteSettings.ColorMode = Ini.GetInt("FUSEN", "COLOR_MODE", 1)  '付箋の色の付け方
        PageCache.NoteSettings.SortMode = Ini.GetInt("FUSEN", "SORT_MODE", 0)    '付箋の並び方
        PageCache.NoteSettings.TitleLineView = Ini.GetInt("FUSEN", "TITLE_VALUE_LINE", 1)    'タイトル＋値表示行
        PageCache.NoteSettings.CornerDesign = Ini.GetInt("FUSEN", "CORNER_DESIGN", 1)        'コーナーデザイン
        PageCache.NoteSettings.TopMostMode = Ini.GetInt("FUSEN", "TOPMOST", 0)               '付箋を常に手前に表示する
        ' Uses the same nonzero test as LIVES, so scroll bars are on unless the key is 0.
        PageCache.NoteSettings.AutoScrollBar = (Ini.GetInt("FUSEN", "AUTO_SCROLL_BAR", -1) <> 0)     '自動スクロールバー

        'Index設定を読込む
        AppSettings.ContentsSortMode = Ini.GetInt("MOKUJI", "SORT_MODE", 0)
        ' Index settings are only stored here. Nothing in this method applies them to a form.
        AppSettings.ContentsTitleMode = Ini.GetInt("MOKUJI", "TITLE_MODE", 0)
        AppSettings.ContentsSortCount = Ini.GetInt("MOKUJI", "SORT_COUNT", 50)
        AppSettings.ContentsStartRange = Ini.GetInt("MOKUJI", "START_RANGE", 0)

        Ini = Nothing

        '既存の付箋を破棄する
        If Directory.Exists(AppSettings.BaseFolder) Then
            ' If BaseFolder does not exist, this whole block is skipped. Existing notes stay open
            ' and no layout file is read.
            If IsNothing(PageCache.OpenNotes) = False Then
                For ac As Integer = 0 To UBound(PageCache.OpenNotes)
                    If IsNothing(PageCache.OpenNotes(ac)) = False Then
                        PageCache.OpenNotes(ac).Close()
                    End If
                Next
            End If

            ' OpenNotes is cleared so the rebuild loop below starts at index 0. That keeps
            ' OpenNotes(ac) aligned with LayoutRecords(ac).
            PageCache.OpenNotes = Nothing

            'データ設定
            Dim b_NotesLoaded As Boolean = AppSettings.LoadLayoutItems(PageCache.LayoutRecords)

            ' There is one retry after five seconds. A second failure goes to the user.
            If b_NotesLoaded = False Then
                '失敗の場合、5秒間待ってから再実行
                Thread.Sleep(5000)
                b_NotesLoaded = AppSettings.LoadLayoutItems(PageCache.LayoutRecords)
            End If

            If b_NotesLoaded = False Then
                '失敗の場合、ユーザに確認する

                Dim df_Answer As Integer

                Dim str As String = ""
                str &= "" & vbCrLf
                str &= "付箋データの読込に失敗しました。" & vbCrLf
                str &= AppSettings.LayoutFilePath & "は壊れている可能性があります。" & vbCrLf
                If AppSettings.ReadOnlyMode = True Then
                    '読み込み専用モード
                    str &= "付箋データを無視して処理を続行しますか？" & vbCrLf
                Else
                    '通常モード
                    str &= "付箋データを破棄して処理を続行しますか？" & vbCrLf
                    str &= "※続行した場合、表示されていた付箋は表示されません。" & vbCrLf
                End If

                df_Answer = PageCache.ShowMessage(20, str)

                ' Yes empties LayoutRecords, so the loops below run zero times and no notes
                ' appear. Any other answer aborts, and ApplyStartupSettings then exits without
                ' saving, so the layout file is not rewritten.
                If df_Answer = Windows.Forms.DialogResult.Yes Then
                    '再構築を行わない場合、データをクリア
                    ReDim PageCache.LayoutRecords(-1)
                Else
                    '再構築しない場合、処理を中断
                    Return False
                End If
            End If

            ' One hidden StickyNoteForm is appended per layout record, so after this loop
            ' OpenNotes(ac) belongs to LayoutRecords(ac).
            For ac As Integer = 0 To UBound(PageCache.LayoutRecords)
                If IsNothing(PageCache.OpenNotes) Then
                    ReDim PageCache.OpenNotes(0)
                    PageCache.OpenNotes(0) = New StickyNoteForm
                    PageCache.OpenNotes(0).Visible = False
                    ' Opacity is stored as a percentage: the default 100 gives 1.0, and 85 would
                    ' give 0.85.
                    PageCache.OpenNotes(0).Opacity = PageCache.NoteSettings.Opacity * 0.01
                Else
                    ReDim Preserve PageCache.OpenNotes(UBound(PageCache.OpenNotes) + 1)
                    PageCache.OpenNotes(UBound(PageCache.OpenNotes)) = New StickyNoteForm
                    PageCache.OpenNotes(UBound(PageCache.OpenNotes)).Visible = False
                    PageCache.OpenNotes(UBound(PageCache.OpenNotes)).Opacity = PageCache.NoteSettings.Opacity * 0.01
                End If

                Dim str_PageName As String
                ' The attachment folder name is FolderPrefix(PageNumber) followed by PageNumber padded to five
                ' digits. For example, PageNumber = 42 gives "00042".
                str_PageName = PageCache.LayoutRecords(ac).PageNumber.ToString("00000")

                ' A note is marked as having attachments whenever its folder exists, even if the
                ' folder is empty.
                If Directory.Exists(AppSettings.AttachmentFolder & PageCache.FolderPrefix(PageCache.LayoutRecords(ac).PageNumber) & str_PageName) Then
                    PageCache.OpenNotes(ac)._hasAttachments = True
                Else
                    PageCache.OpenNotes(ac)._hasAttachments = False
                End If

                ' TitleLineView 1 shows LineBox and any other value hides it, the same rule
                ' ApplyStyle applies later.
                If PageCache.NoteSettings.TitleLineView = 1 Then
                    PageCache.OpenNotes(ac).LineBox.Visible = True
                Else
                    PageCache.OpenNotes(ac).LineBox.Visible = False
                End If

                ' Each note is filled from its own record while still hidden.
                PageCache.OpenNotes(ac).ShowNote(PageCache.LayoutRecords(ac), 1, False)

            Next

            '上記を実施してから見せる（ＩＭＥＦＵＬ対応）
            For ac As Integer = 0 To UBound(PageCache.LayoutRecords)
                ' DoEvents after each Show lets pending window messages run, so each note is drawn
                ' before the next one appears.
                PageCache.OpenNotes(ac).Show()
                My.Application.DoEvents()
            Next
        End If

        'しおり読込
        Dim b_BookmarksLoaded As Boolean = LoadBookmarks()

        ' Same pattern as the layout read: one retry after five seconds, then the user is asked.
        If b_BookmarksLoaded = False Then
            '失敗の場合、5秒間待ってから再実行
            Thread.Sleep(5000)
            b_BookmarksLoaded = LoadBookmarks()
        End If

        If b_BookmarksLoaded = False Then
            '失敗の場合、ユーザに確認する

            Dim sh_Answer As Integer

            Dim str As String = ""
            str &= "" & vbCrLf
            str &= "しおりデータの読込に失敗しました。" & vbCrLf
            str &= AppSettings.BookmarkFilePath & "は壊れている可能性があります。" & vbCrLf
            If AppSettings.ReadOnlyMode = True Then
                '読み込み専用モード
                str &= "しおりデータを無視して処理を続行しますか？" & vbCrLf
            Else
                '通常モード
                str &= "しおりデータを破棄して処理を続行しますか？" & vbCrLf
                str &= "※続行した場合、表示されていたしおりは表示されません。" & vbCrLf
            End If

            sh_Answer = PageCache.ShowMessage(20, str)

            ' Yes resets all twenty bookmarks, including Top = 56, which the reset inside
            ' LoadBookmarks does not set. Any other answer returns False.
            If sh_Answer = Windows.Forms.DialogResult.Yes Then
                '再構築を行わない場合、データをクリア
                For ac As Integer = 0 To 19
                    PageCache.Bookmarks(ac).Number = -1
                    PageCache.Bookmarks(ac).Label = ""
                    PageCache.Bookmarks(ac).Color = 0
                    PageCache.Bookmarks(ac).Top = 56
                Next
            Else
                '再構築しない場合、処理を中断
                Return False
            End If
        End If

        ' Reached when both the note and bookmark reads succeeded, or when the user chose to
        ' continue past a failure.
        Return True
    End Function
#End Region

#Region "アイコンコントロール処理"
    '---------------------------------------------------------------------------
    'アイコンコントロール処理
    '[引　数]
    '　sender    : 起動引数
    '　e         : メニューイベント
    '[戻り値]
    '　なし
    '[機能説明]
    'タスクトレイのアイコンがクリックされた時の処理
    '---------------------------------------------------------------------------
    Private Sub TrayIcon_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseClick
        ' Only the left button toggles the main form. Other buttons do nothing in this handler.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If My.Forms.MainForm.Visible = False Then
                My.Forms.MainForm.Visible = True

                ' Activation is skipped while ExitWithoutSaving is True. In that state the form is
                ' only made visible.
                If AppSettings.ExitWithoutSaving = False Then
                    My.Forms.MainForm.Activate()
                End If

            Else
                My.Forms.MainForm.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs after Load. The index buttons are built first. Then the main form is shown and
    ''' activated unless the program is resident with FastOpen off, in which case it stays hidden
    ''' until the tray icon or hotkey slot 0 brings it up.
    ''' </summary>
    Private Sub TopForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        My.Forms.MainForm.BuildIndexButtons()
        ' The empty Then branch is the hidden case, IsResident True with FastOpen False. Every
        ' other combination reaches Else.
        If (AppSettings.IsResident = True) And (AppSettings.FastOpen = False) Then
        Else
            My.Forms.MainForm.Visible = True
            My.Forms.MainForm.Activate()
        End If
    End Sub
#End Region

#Region "付箋をまとめて移動する"
    ''' <summary>
    ''' This shifts every visible note by the same offset, except the note whose CurrentNote.PageNumber
    ''' equals fu_Page. That note is left where it is.
    ''' </summary>
    Public Sub MoveNotes(ByVal fu_AddLeft As Integer, ByVal fu_AddTop As Integer, ByVal fu_Page As Integer)
        '閉じた付箋を整理する
        PageCache.RemoveClosedNotes()

        ' Only visible notes with a visible MoveBox are moved. Hidden notes keep their position.
        Dim vec As StickyNoteForm() = GetMovableNotes()

        '基点以外の付箋を移動する
        For ac As Integer = 0 To UBound(vec)
            If IsNothing(vec(ac)) = False Then
                ' With an offset of (10, -20), every other note moves 10 pixels right and 20 up.
                If fu_Page <> vec(ac).CurrentNote.PageNumber Then
                    vec(ac).Top += fu_AddTop
                    vec(ac).Left += fu_AddLeft
                End If
            End If
        Next ac

        vec = Nothing
    End Sub
#End Region

#Region "ソート表示する"
    ''' <summary>
    ''' basePage identifies the base note by CurrentNote.PageNumber. If no visible note matches, note 0 is used.
    ''' At least one visible note must exist, or vec(f_No) fails.
    ''' </summary>
    Public Sub ArrangeNotes(ByVal basePage As Integer)
        'ソート
        Dim c_View As Integer
        ' g_BasePage holds Top values used as sort keys. g_BasePageIndex holds positions in vec of
        ' titled notes, and g_EmptyPageIndex holds the positions of the other notes.
        Dim g_BasePage(-1) As Integer
        Dim Tmp_String(-1) As String
        Dim vec() As StickyNoteForm
        Dim ht_MaxHeight As Integer
        Dim ra_Fusen(-1) As Integer
        Dim left_Basye As Object
        Dim g_BasePageIndex(-1) As Integer
        Dim g_EmptyPageIndex(-1) As Integer

        'まず、閉じた付箋を整理して表示中の付箋を集める
        PageCache.RemoveClosedNotes()
        ' vec is filtered as in MoveNotes, so hidden notes are neither placed nor counted.
        vec = GetMovableNotes()

        '基点付箋index検索
        Dim top_Basye As Object
        Dim i_FusenHeight As Integer
        Dim i_NowTop As Integer
        Dim Tmp_Text As String
        Dim f_No As Integer = 0
        Dim tmpVal As Integer

        '基点付箋を見つける
        For ac As Integer = 0 To UBound(vec)
            ' The first matching note wins. Its Top and Left anchor the whole column.
            If vec(ac).CurrentNote.PageNumber = basePage Then
                f_No = ac
                Exit For
            End If
        Next

        '基点付箋の座標を取得
        top_Basye = vec(f_No).Top
        left_Basye = vec(f_No).Left

        '範囲を算出する
        ht_MaxHeight = Screen.GetWorkingArea(Me).Height
        tmpVal = Screen.GetWorkingArea(Me).Width

        '表示されている付箋の内、空じゃない付箋を取り出す
        If PageCache.NoteSettings.SortMode = 1 Or PageCache.NoteSettings.SortMode = 11 Then
            ReDim g_BasePage(-1)

            For ac As Integer = 0 To UBound(vec)
                If (Trim(vec(ac).TitleLabel.Text) <> String.Empty) Then

                    'まず、ページ順に表示する場合
                    'ページ順に並ぶように追加する必要有
                    If UBound(g_BasePage) = -1 Then
                        ReDim g_BasePage(0)
                        ReDim g_BasePageIndex(0)
                    Else
                        ReDim Preserve g_BasePage(UBound(g_BasePage) + 1)
                        ReDim Preserve g_BasePageIndex(UBound(g_BasePageIndex) + 1)
                    End If

                    ' Titled notes are first ordered by screen Top, so the positions appended to
                    ' each title in the next loop follow that order from top to bottom.
                    g_BasePage(UBound(g_BasePage)) = vec(ac).Top
                    g_BasePageIndex(UBound(g_BasePageIndex)) = ac
                End If
            Next

            ' Sorting keys and items together keeps each vec position paired with its Top.
            Array.Sort(g_BasePage, g_BasePageIndex)

            ReDim Tmp_String(UBound(g_BasePage))
            For ac As Integer = 0 To UBound(g_BasePageIndex)
                Tmp_Text = vec(g_BasePageIndex(ac)).TitleLabel.Text

                ' Each key is the title padded with spaces to 120 Shift-JIS bytes, followed by the
                ' note's position in Top order. A 4-byte title at position 2 becomes the title,
                ' 116 spaces and "2". Titles must fit in 120 bytes, because Space throws on a
                ' negative count.
                Tmp_String(ac) = Tmp_Text & Space(120 - AppSettings.GetShiftJisByteCount(Tmp_Text)) & ac.ToString()
            Next

            'ただの文字列で置き換える
            Array.Sort(Tmp_String, g_BasePageIndex)
        End If

        If PageCache.NoteSettings.SortMode = 1 Or PageCache.NoteSettings.SortMode = 11 Then
            '空の付箋を取り出す
            ReDim g_BasePage(-1)

            For ac As Integer = 0 To UBound(vec)
                ' Notes whose title is empty or only spaces (Trim is applied) are collected here
                ' and sorted by Top.
                If (Trim(vec(ac).TitleLabel.Text) = String.Empty) Then
                    If UBound(g_BasePage) = -1 Then
                        ReDim g_BasePage(0)
                        ReDim g_EmptyPageIndex(0)
                    Else
                        ReDim Preserve g_BasePage(UBound(g_BasePage) + 1)
                        ReDim Preserve g_EmptyPageIndex(UBound(g_EmptyPageIndex) + 1)
                    End If

                    g_BasePage(UBound(g_BasePage)) = vec(ac).Top
                    g_EmptyPageIndex(UBound(g_EmptyPageIndex)) = ac
                End If
            Next
        Else
            'すべての付箋を取り出す
            ReDim g_BasePage(-1)

            ' In the other modes every note goes into g_EmptyPageIndex, and g_BasePageIndex stays
            ' empty.
            For ac As Integer = 0 To UBound(vec)
                If UBound(g_BasePage) = -1 Then
                    ReDim g_BasePage(0)
                    ReDim g_EmptyPageIndex(0)
                Else
                    ReDim Preserve g_BasePage(UBound(g_BasePage) + 1)
                    ReDim Preserve g_EmptyPageIndex(UBound(g_EmptyPageIndex) + 1)
                End If

                g_BasePage(UBound(g_BasePage)) = vec(ac).Top
                g_EmptyPageIndex(UBound(g_EmptyPageIndex)) = ac
            Next
        End If

        Array.Sort(g_BasePage, g_EmptyPageIndex)

        'インデックスを取得する
        For ac As Integer = 0 To UBound(g_BasePageIndex)
            ' ra_Fusen is the final order: titled notes first, then the rest, each group in its
            ' sorted order.
            If UBound(ra_Fusen) = -1 Then
                ReDim ra_Fusen(0)
            Else
                ReDim Preserve ra_Fusen(UBound(ra_Fusen) + 1)
            End If

            ra_Fusen(UBound(ra_Fusen)) = g_BasePageIndex(ac)
        Next

        For ac As Integer = 0 To UBound(g_EmptyPageIndex)
            If UBound(ra_Fusen) = -1 Then
                ReDim ra_Fusen(0)
            Else
                ReDim Preserve ra_Fusen(UBound(ra_Fusen) + 1)
            End If

            ra_Fusen(UBound(ra_Fusen)) = g_EmptyPageIndex(ac)
        Next

        '-------------------------------------------
        'その後、表示する
        'レイアウト計算
        c_View = 0
        i_FusenHeight = ht_MaxHeight / PageCache.NoteSettings.Height

        For ac As Integer = 0 To UBound(ra_Fusen)
            ' vec holds only visible notes, so c_View equals ac + 1 and only the first note in
            ' ra_Fusen takes the anchor branch.
            If vec(ra_Fusen(ac)).Visible Then
                c_View = c_View + 1
            End If

            vec(ra_Fusen(ac)).Activate()
            If c_View = 1 Then
                ' Modes 0 and 1 keep each note's own size. Other modes, such as 11, first resize
                ' each note to the configured Width and Height.
                If PageCache.NoteSettings.SortMode = 0 Or PageCache.NoteSettings.SortMode = 1 Then
                    '高さ調整なし
                    vec(ra_Fusen(ac)).Top = top_Basye
                Else
                    vec(ra_Fusen(ac)).Width = PageCache.NoteSettings.Width
                    vec(ra_Fusen(ac)).Height = PageCache.NoteSettings.Height
                    vec(ra_Fusen(ac)).Top = top_Basye
                End If
            Else
                If PageCache.NoteSettings.SortMode = 0 Or PageCache.NoteSettings.SortMode = 1 Then
                    ' Each later note goes ColumnSpace below the previous one. With the anchor at
                    ' Top 100, height 90 and space 2, the next notes land at 192 and 284. The test
                    ' uses i_NowTop before it moves. When the test fails, i_NowTop keeps its old
                    ' value and the note shares the previous Top.
                    If (i_NowTop + vec(ra_Fusen(ac)).Height + PageCache.NoteSettings.ColumnSpace) < ht_MaxHeight Then
                        i_NowTop = vec(ra_Fusen(ac - 1)).Top + vec(ra_Fusen(ac - 1)).Height + PageCache.NoteSettings.ColumnSpace
                    End If
                Else
                    vec(ra_Fusen(ac)).Width = PageCache.NoteSettings.Width
                    vec(ra_Fusen(ac)).Height = PageCache.NoteSettings.Height

                    If (i_NowTop + vec(ra_Fusen(ac)).Height) < ht_MaxHeight Then
                        i_NowTop = vec(ra_Fusen(ac - 1)).Top + vec(ra_Fusen(ac - 1)).Height + PageCache.NoteSettings.ColumnSpace
                    End If
                End If
                vec(ra_Fusen(ac)).Top = i_NowTop
            End If


            ' Every note takes the anchor's Left, forming a single column.
            vec(ra_Fusen(ac)).Left = left_Basye
        Next

        vec = Nothing
    End Sub
#End Region

#Region "新規作成用の座標を取得"
    ''' <summary>
    ''' Suggests a position for a new note: just below the open note with the greatest Top if it
    ''' fits in the working area, otherwise exactly on that note. Hidden notes count too, since
    ''' OpenNotes is not filtered here.
    ''' </summary>
    Public Sub FindFreePosition(ByRef fu_BaseTop As Integer, ByRef fu_BaseLeft As Integer)
        Dim f_No As Integer
        f_No = -1

        PageCache.RemoveClosedNotes()

        '最も基点(y)に近い値を取得
        fu_BaseTop = Screen.GetWorkingArea(Me).Height
        ' Both start as the working-area size. Only the height serves, as the fit limit. Every
        ' branch below replaces both values.
        fu_BaseLeft = Screen.GetWorkingArea(Me).Width

        ' OpenNotes must be an array here, because UBound fails on Nothing. When several notes
        ' share the greatest Top, the last one wins.
        For ac As Integer = 0 To UBound(PageCache.OpenNotes)
            If f_No = -1 Then
                f_No = ac
            End If

            If PageCache.OpenNotes(f_No).Top <= PageCache.OpenNotes(ac).Top Then
                f_No = ac
            End If
        Next

        ' f_No stays -1 only when OpenNotes is an empty array, which gives the fixed (50, 50)
        ' position.
        If f_No = -1 Then
            fu_BaseTop = 50
            fu_BaseLeft = 50
        ElseIf (PageCache.OpenNotes(f_No).Bottom + PageCache.NoteSettings.ColumnSpace) <= fu_BaseTop Then
            ' Example: with a working-area height of 1040, a lowest note at Top 900 and Bottom
            ' 990, and space 2, the sum 992 ≤ 1040, so the result is Top 992 at that note's Left.
            ' With Bottom 1040 the sum 1042 is too large, and the note's own Top and Left are
            ' returned.
            fu_BaseTop = PageCache.OpenNotes(f_No).Bottom + PageCache.NoteSettings.ColumnSpace
            fu_BaseLeft = PageCache.OpenNotes(f_No).Left
        Else
            fu_BaseTop = PageCache.OpenNotes(f_No).Top
            fu_BaseLeft = PageCache.OpenNotes(f_No).Left
        End If
    End Sub
#End Region

#Region "付箋の表示設定を反映"
    ''' <summary>
    ''' Re-applies the [FUSEN] display settings to every open note: opacity, title line, topmost
    ''' mode (keeping the pin state of hotkey slot 8), scroll bars, and the corner design, which the
    ''' note's SizeChanged handler draws, so the width is nudged to raise it.
    ''' </summary>
    Public Sub ApplyStyle()
        PageCache.RemoveClosedNotes()
        ' For Each over Nothing would throw, so an absent note list is skipped.
        If IsNothing(PageCache.OpenNotes) Then Exit Sub

        For Each note As StickyNoteForm In PageCache.OpenNotes
            note.Opacity = PageCache.NoteSettings.Opacity * 0.01
            note.LineBox.Visible = (PageCache.NoteSettings.TitleLineView = 1)
            note.SetForcedTopMost(AppSettings.NotesTopMost)
            If PageCache.NoteSettings.AutoScrollBar = True Then
                note.TocGrid.ScrollBars = ScrollBars.Both
                note.ContentBox.ScrollBars = RichTextBoxScrollBars.Both
            Else
                note.TocGrid.ScrollBars = ScrollBars.None
                note.ContentBox.ScrollBars = RichTextBoxScrollBars.None
            End If
            note.Width += 1
            note.Width -= 1
        Next
    End Sub
#End Region

#Region "表示中の付箋を取得"
    ''' <summary>
    ''' Returns the notes that are visible and show their MoveBox, in OpenNotes order. The result is
    ''' never Nothing: with no match it is a zero-length array whose UBound is -1, so callers' loops
    ''' run zero times.
    ''' </summary>
    Public Function GetMovableNotes() As StickyNoteForm()
        Dim vec(-1) As StickyNoteForm

        If IsNothing(PageCache.OpenNotes) = False Then
            For ac As Integer = 0 To UBound(PageCache.OpenNotes)
                If PageCache.OpenNotes(ac).Visible = True AndAlso PageCache.OpenNotes(ac).MoveBox.Visible = True Then
                    If UBound(vec) = -1 Then
                        ReDim vec(0)
                    Else
                        ReDim Preserve vec(UBound(vec) + 1)
                    End If

                    vec(UBound(vec)) = PageCache.OpenNotes(ac)
                End If
            Next
        End If
        Return vec
    End Function
#End Region

#Region "しおりデータを読込"
    ''' <summary>
    ''' This fills twenty bookmark slots from a Shift-JIS (code page 932) CSV file. Each line holds
    ''' Number, Color, Top and Label in that order. If the file is missing, the slots are reset
    ''' and the result is True.
    ''' </summary>
    Public Function LoadBookmarks() As Boolean
        Dim tb As New DataTable
        Dim ac As Integer

        Try
            If System.IO.File.Exists(AppSettings.BookmarkFilePath) Then
                'ファイルがある場合
                '----- しおりファイル -----
                ReDim PageCache.Bookmarks(19)

                ' The array is recreated at twenty slots, and each slot is reset before reading.
                ' Slots with no line in the file keep the reset values. Top is not set here.
                For ac = 0 To 19
                    PageCache.Bookmarks(ac).Number = -1
                    PageCache.Bookmarks(ac).Label = ""
                    PageCache.Bookmarks(ac).Color = 0
                Next

                Dim r As Object
                Dim filePath As String = AppSettings.BookmarkFilePath

                'テキストファイルを読み込む 
                Using sr As New Microsoft.VisualBasic.FileIO.TextFieldParser(filePath, System.Text.Encoding.GetEncoding(932))

                    ' The four columns only give the DataRow its shape. Values are read back by
                    ' position 0 to 3.
                    tb.Columns.Add("Page", System.Type.GetType("System.String"))
                    tb.Columns.Add("COLOR", System.Type.GetType("System.String"))
                    tb.Columns.Add("TOP", System.Type.GetType("System.String"))
                    tb.Columns.Add("Value", System.Type.GetType("System.String"))

                    'Delimiter Character()をセットする
                    sr.Delimiters = New String() {","}
                    '"で囲われている場合に対応するか指定
                    sr.HasFieldsEnclosedInQuotes = True
                    '前後の空白を削除しない
                    sr.TrimWhiteSpace = False

                    'CSVファイルの値を1行ずつ（最後の行まで）読み込み
                    ac = 0 'indexのカウント
                    While sr.EndOfData = False
                        '1行読み込み
                        r = tb.NewRow()
                        ' A line with more than four fields makes ItemArray throw, and a 21st line
                        ' indexes past slot 19. Either case lands in the Catch and yields False,
                        ' with the slots read so far kept.
                        r.ItemArray = sr.ReadFields

                        ' r is Object, so r(0) to r(3) are read late-bound and converted at run
                        ' time. A value that cannot be converted also ends in the Catch.
                        PageCache.Bookmarks(ac).Number = r(0)
                        PageCache.Bookmarks(ac).Color = r(1)
                        PageCache.Bookmarks(ac).Top = r(2)
                        PageCache.Bookmarks(ac).Label = r(3)

                        ac += 1
                    End While
                End Using
            Else
                'ファイルが存在しない場合（TAGの初期化）
                For ac = 0 To 19
                    PageCache.Bookmarks(ac).Number = -1
                    PageCache.Bookmarks(ac).Label = ""
                    PageCache.Bookmarks(ac).Color = 0
                Next
            End If

            ' A missing file counts as success. The else branch writes into the existing Bookmarks
            ' array without resizing it, so it needs twenty slots to be present already.
            Return True
        Catch ex As Exception
            ' Any exception while reading yields False, and LoadSettings then retries once.
            Return False
        Finally
            ' tb is disposed on every path, including the Return True inside Try.
            tb.Dispose()
        End Try
    End Function
#End Region

#Region "ダブルクリック可否の判定"
    ''' <summary>
    ''' Used only for hotkey slot 8. It records the call time and returns True only when more than
    ''' 100 ms have passed since the previous call. Presses at 0 ms and 60 ms give False for the
    ''' second, while 0 ms and 150 ms give True. Every call moves the times forward, so messages
    ''' repeating every 30 ms are accepted only on the first one.
    ''' </summary>
    Private Function fn_DoubleClickCheck() As Boolean
        '前回の呼び出し時刻を記録
        _prevHotKeyTime = _lastHotKeyTime
        _lastHotKeyTime = Now()

        Dim chk_Time As Date = Nothing
        chk_Time = _prevHotKeyTime

        'ミリ秒を加算する
        chk_Time = chk_Time.AddMilliseconds(100)

        If chk_Time < _lastHotKeyTime Then
            '前回から100ミリ秒を超えていれば有効とする
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region "システムメッセージ内容をユーザー定義内容にする"
    ''' <summary>
    ''' Each block tests for WM_HOTKEY (&amp;H312) and finds its slot by comparing m.LParam with the
    ''' stored value, which encodes the modifiers and the key. A matched message jumps to EndProc
    ''' and is not passed to the base class.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = &H312 Then
            ' Slot 0 toggles the main form, like a left click on the tray icon.
            If m.LParam.Equals(HotKeyLParams(0)) Then
                If My.Forms.MainForm.Visible = False Then
                    My.Forms.MainForm.Visible = True

                    If AppSettings.ExitWithoutSaving = False Then
                        My.Forms.MainForm.Activate()
                    End If
                Else
                    My.Forms.MainForm.Visible = False
                End If
                GoTo EndProc
            End If
        End If

        If m.Msg = &H312 Then
            ' Slots 1 to 4, 6 and 7 act only while the main form is visible, by clicking one of
            ' its controls. While it is hidden the press is consumed and does nothing.
            If m.LParam.Equals(HotKeyLParams(1)) Then
                If My.Forms.MainForm.Visible = False Then
                    GoTo EndProc
                End If

                'しおりへ移動
                My.Forms.MainForm.ToggleIndexTabButton.PerformClick()
                GoTo EndProc
            End If
        End If

        If m.Msg = &H312 Then
            If m.LParam.Equals(HotKeyLParams(2)) Then
                If My.Forms.MainForm.Visible = False Then
                    GoTo EndProc
                End If

                '検索
                My.Forms.MainForm.SearchButton.PerformClick()
                GoTo EndProc
            End If
        End If

        If m.Msg = &H312 Then
            If m.LParam.Equals(HotKeyLParams(3)) Then
                If My.Forms.MainForm.Visible = False Then
                    GoTo EndProc
                End If

                '古いメモ
                My.Forms.MainForm.PreviousPageButton.PerformClick()
                GoTo EndProc
            End If
        End If

        If m.Msg = &H312 Then
            If m.LParam.Equals(HotKeyLParams(4)) Then
                If My.Forms.MainForm.Visible = False Then
                    GoTo EndProc
                End If

                '付箋削除
                My.Forms.MainForm.DeleteMemoButton.PerformClick()
                GoTo EndProc
            End If
        End If

        If m.Msg = &H312 Then
            If m.LParam.Equals(HotKeyLParams(5)) Then

                ' Slot 5 works whether or not the main form is visible. An open search form is
                ' closed; otherwise it is restored to its saved position, size and option, then
                ' shown.
                If My.Forms.SearchForm.Visible = True Then
                    My.Forms.SearchForm.Close()
                    GoTo EndProc
                End If

                My.Forms.SearchForm.Top = AppSettings.FindTop
                My.Forms.SearchForm.Left = AppSettings.FindLeft
                My.Forms.SearchForm.Height = AppSettings.FindHeight
                My.Forms.SearchForm.Width = AppSettings.FindWidth
                My.Forms.SearchForm.FindOptionCheck.Checked = AppSettings.FindOption
                ' Setting TopMost before Show and clearing it right after brings the search form
                ' in front without keeping it above other windows.
                My.Forms.SearchForm.TopMost = True
                My.Forms.SearchForm.Show()
                My.Forms.SearchForm.TopMost = False
                GoTo EndProc
            End If
        End If

        If m.Msg = &H312 Then
            If m.LParam.Equals(HotKeyLParams(6)) Then

                If My.Forms.MainForm.Visible = False Then
                    GoTo EndProc
                End If

                My.Forms.MainForm.OpenMenuItem.PerformClick()
                GoTo EndProc
            End If
        End If

        If m.Msg = &H312 Then
            If m.LParam.Equals(HotKeyLParams(7)) Then

                If My.Forms.MainForm.Visible = False Then
                    GoTo EndProc
                End If

                My.Forms.MainForm.NoteMenuItem.PerformClick()
                GoTo EndProc
            End If
        End If

        If m.Msg = &H312 Then
            If m.LParam.Equals(HotKeyLParams(8)) Then

                ' A press within 100 ms of the previous one is passed on unhandled.
                If fn_DoubleClickCheck() = False Then
                    MyBase.WndProc(m)
                    Exit Sub
                End If

                'ソートモード逆転
                PageCache.RemoveClosedNotes()

                If IsNothing(PageCache.OpenNotes) = False Then
                    ' With no open notes, the press is passed on and NotesTopMost stays unchanged.
                    If PageCache.OpenNotes.Length > 0 Then
                        ' NotesTopMost flips between 0 and -1, and the new value is applied
                        ' to every open note.
                        If AppSettings.NotesTopMost = 0 Then
                            AppSettings.NotesTopMost = -1
                        Else
                            AppSettings.NotesTopMost = 0
                        End If

                        For ac As Integer = 0 To UBound(PageCache.OpenNotes)
                            PageCache.OpenNotes(ac).SetForcedTopMost(AppSettings.NotesTopMost)
                        Next
                        GoTo EndProc
                    Else
                        MyBase.WndProc(m)
                        Exit Sub
                    End If
                Else
                    MyBase.WndProc(m)
                    Exit Sub
                End If
            End If
        End If
        ' Reached by messages other than WM_HOTKEY and by hotkeys whose lParam matches no slot.
        MyBase.WndProc(m)
EndProc:
    End Sub
#End Region

#Region "文字列をキーデータに変換"
    Private Function GetKeyNum(ByVal sC As String) As Int32
        ' Maps a key name from the INI file to its Windows virtual-key code. Letters and digits
        ' map to the codes of the same uppercase characters, F1 to F12 to &H70 through &H7B, and
        ' the numeric-keypad names to &H60 through &H69. Any other name, including the empty
        ' default, keeps -99999, which RegisterHotKeys skips.
        GetKeyNum = -99999

        Select Case sC
            Case "A"
                GetKeyNum = &H41
            Case "B"
                GetKeyNum = &H42
            Case "C"
                GetKeyNum = &H43
            Case "D"
                GetKeyNum = &H44
            Case "E"
                GetKeyNum = &H45
            Case "F"
                GetKeyNum = &H46
            Case "G"
                GetKeyNum = &H47
            Case "H"
                GetKeyNum = &H48
            Case "I"
                GetKeyNum = &H49
            Case "J"
                GetKeyNum = &H4A
            Case "K"
                GetKeyNum = &H4B
            Case "L"
                GetKeyNum = &H4C
            Case "M"
                GetKeyNum = &H4D
            Case "N"
                GetKeyNum = &H4E
            Case "O"
                GetKeyNum = &H4F
            Case "P"
                GetKeyNum = &H50
            Case "Q"
                GetKeyNum = &H51
            Case "R"
                GetKeyNum = &H52
            Case "S"
                GetKeyNum = &H53
            Case "T"
                GetKeyNum = &H54
            Case "U"
                GetKeyNum = &H55
            Case "V"
                GetKeyNum = &H56
            Case "W"
                GetKeyNum = &H57
            Case "X"
                GetKeyNum = &H58
            Case "Y"
                GetKeyNum = &H59
            Case "Z"
                GetKeyNum = &H5A
            Case "0"
                GetKeyNum = &H30
            Case "1"
                GetKeyNum = &H31
            Case "2"
                GetKeyNum = &H32
            Case "3"
                GetKeyNum = &H33
            Case "4"
                GetKeyNum = &H34
            Case "5"
                GetKeyNum = &H35
            Case "6"
                GetKeyNum = &H36
            Case "7"
                GetKeyNum = &H37
            Case "8"
                GetKeyNum = &H38
            Case "9"
                GetKeyNum = &H39
            Case "F1"
                GetKeyNum = &H70
            Case "F2"
                GetKeyNum = &H71
            Case "F3"
                GetKeyNum = &H72
            Case "F4"
                GetKeyNum = &H73
            Case "F5"
                GetKeyNum = &H74
            Case "F6"
                GetKeyNum = &H75
            Case "F7"
                GetKeyNum = &H76
            Case "F8"
                GetKeyNum = &H77
            Case "F9"
                GetKeyNum = &H78
            Case "F10"
                GetKeyNum = &H79
            Case "F11"
                GetKeyNum = &H7A
            Case "F12"
                GetKeyNum = &H7B
            Case "Up"
                GetKeyNum = &H26
            Case "Down"
                GetKeyNum = &H28
            Case "Left"
                GetKeyNum = &H25
            Case "Right"
                GetKeyNum = &H27
            Case "Space"
                GetKeyNum = &H20
            Case "Insert"
                GetKeyNum = &H2D
            Case "Delete"
                GetKeyNum = &H2E
            Case "Home"
                GetKeyNum = &H24
            Case "End"
                GetKeyNum = &H23
            Case "PageUp"
                GetKeyNum = &H21
            Case "PageDown"
                GetKeyNum = &H22

            Case "テンキー0"
                GetKeyNum = &H60
            Case "テンキー1"
                GetKeyNum = &H61
            Case "テンキー2"
                GetKeyNum = &H62
            Case "テンキー3"
                GetKeyNum = &H63
            Case "テンキー4"
                GetKeyNum = &H64
            Case "テンキー5"
                GetKeyNum = &H65
            Case "テンキー6"
                GetKeyNum = &H66
            Case "テンキー7"
                GetKeyNum = &H67
            Case "テンキー8"
                GetKeyNum = &H68
            Case "テンキー9"
                GetKeyNum = &H69
        End Select
    End Function
#End Region

#Region "検索画面表示"
    Private Sub CMI_SearchView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchMenuItem.Click
        ' Unlike hotkey slot 5, this never closes the search form. A visible form is only
        ' activated; a hidden one is restored and shown first.
        If My.Forms.SearchForm.Visible = True Then
        Else
            My.Forms.SearchForm.Top = AppSettings.FindTop
            My.Forms.SearchForm.Left = AppSettings.FindLeft
            My.Forms.SearchForm.Height = AppSettings.FindHeight
            My.Forms.SearchForm.Width = AppSettings.FindWidth
            My.Forms.SearchForm.FindOptionCheck.Checked = AppSettings.FindOption
            My.Forms.SearchForm.TopMost = True
            My.Forms.SearchForm.Show()
            My.Forms.SearchForm.TopMost = False
        End If
        My.Forms.SearchForm.Activate()
    End Sub
#End Region

#Region "メモ一覧表示"
    Private Sub CMI_Memo_View_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenMenuItem.Click
        ' Show makes the main form visible even when the tray toggle has hidden it.
        My.Forms.MainForm.Show()
        My.Forms.MainForm.Activate()
    End Sub
#End Region

#Region "終了クリック"
    Private Sub CMI_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        'Index画面を閉じる
        My.Forms.SearchForm.Close()

        ' The search form is closed in every case. The main form is closed only when visible, and
        ' FormClosed closes it again in any case.
        If My.Forms.MainForm.Visible = True Then
            My.Forms.MainForm.Close()
        End If
        ' Closing this form unregisters the hotkeys in FormClosing and then, unless
        ' ExitWithoutSaving is set, saves the note list in FormClosed.
        Me.Close()
    End Sub
#End Region

End Class
End Namespace
