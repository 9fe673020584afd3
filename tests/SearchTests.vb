Imports System.IO
Imports System.Reflection

' The search window (opened from the memo window's 検索 button), its CSV export, and the hotkeys.
Public Class SearchTests

    ' Runs body in a started program whose pages 1, 2, 3 and 105 are written, with the search window
    ' open, then leaves through the tray menu's 終了.
    Private Shared Sub WithSearch(ByVal body As Action(Of SearchForm))
        ' NewAppData points XDG_CONFIG_HOME at a fresh folder, so the program makes a first start
        ' with empty data.
        StartTests.NewAppData()
        StartTests.RunProgram(Sub()
                                  ' Pages 1, 2 and 3 lie in the 00000 folder and 105 lies in
                                  ' 00100, so the search has to cross hundreds folders. The fixed
                                  ' write dates are what the date-range test filters on.
                                  TestData.WritePage(1, "apple pie" & vbCrLf & "second apple", New Date(2026, 3, 1, 10, 0, 0))
                                  TestData.WritePage(2, "banana apple", New Date(2026, 3, 10, 10, 0, 0))
                                  TestData.WritePage(3, "cherry", New Date(2026, 3, 20, 10, 0, 0))
                                  TestData.WritePage(105, "apple tart", New Date(2026, 4, 2, 10, 0, 0))
                                  ' Opening the search window through the memo window's button
                                  ' lets body work on the default SearchForm instance the button
                                  ' showed.
                                  My.MyProject.Forms.MainForm.SearchButton.PerformClick()
                                  body(My.MyProject.Forms.SearchForm)
                              End Sub)
    End Sub

    Private Shared Function Found(ByVal search As SearchForm) As Integer()
        ' Column 0 holds the page number. The returned array lists the pages in row order.
        Return search.ResultGrid.Rows.Cast(Of DataGridViewRow).Select(Function(row) CInt(row.Cells(0).Value)).ToArray()
    End Function

    <Fact>
    Public Sub AWordAndAnUpdateDateRangeFindExactlyThePagesThatHoldThem()
        WithSearch(Sub(search)
                       search.KeywordBox.Text = "apple"
                       search.SearchButton.PerformClick()
                       ' Page 3 (cherry) is the only page left out. The rows come in ascending
                       ' page order, across both folders.
                       Assert.Equal({1, 2, 105}, Found(search))
                       search.FindOptionCheck.Checked = True
                       search.DateUpCheck.Checked = True
                       ' These three settings together turn on the update-date range filter that
                       ' the search then applies.
                       search.DateRangeRadio.Checked = True
                       search.DateFromBox.Text = "2026/3/10"
                       ' The range 3/10 to 4/2 drops page 1 (3/1) and keeps pages 2 and 105. Page
                       ' 105's write day equals the to date, so the end bound is inclusive.
                       search.DateToBox.Text = "2026/4/2"
                       search.SearchButton.PerformClick()
                       Assert.Equal({2, 105}, Found(search))
                   End Sub)
    End Sub

    ' A double-click on the 付箋 column shows the row's page as a note, one on the しおり column gives
    ' it a tab.
    <Fact>
    Public Sub DoubleClickingTheStickyAndBookmarkColumnsActsOnTheRowsPage()
        WithSearch(Sub(search)
                       search.KeywordBox.Text = "apple"
                       search.SearchButton.PerformClick()
                       ' The grid indexer takes the column first, so (3, 2) is the 付箋 cell of the
                       ' third row, which is page 105.
                       search.ResultGrid.CurrentCell = search.ResultGrid(3, 2)
                       ' A real double-click cannot be typed, so the protected OnDoubleClick is
                       ' invoked through reflection on the current cell.
                       Ui.Raise(search.ResultGrid, "OnDoubleClick", EventArgs.Empty)
                       Assert.Equal("●", search.ResultGrid(3, 2).Value)
                       ' The double-click marks the cell and opens a note for page 105, which
                       ' becomes the first open note.
                       Assert.Equal(105, PageCache.OpenNotes(0).CurrentNote.PageNumber)
                       search.ResultGrid.CurrentCell = search.ResultGrid(4, 2)
                       Ui.Raise(search.ResultGrid, "OnDoubleClick", EventArgs.Empty)
                       Assert.Equal("●", search.ResultGrid(4, 2).Value)
                       ' The しおり column gives page 105 the first bookmark tab.
                       Assert.Equal(105, PageCache.Bookmarks(0).Number)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ACategoryAloneFindsThePagesFiledUnderIt()
        WithSearch(Sub(search)
                       ' Page 2 is filed under another category and page 1 under none, so only
                       ' pages 3 and 105 should match the empty keyword plus 仕事.
                       PageFiles.SavePageCategory(3, "仕事")
                       PageFiles.SavePageCategory(105, "仕事")
                       PageFiles.SavePageCategory(2, "趣味")
                       search.CategoryComboBox.Text = "仕事"
                       search.SearchButton.PerformClick()
                       Assert.Equal({3, 105}, Found(search))
                   End Sub)
    End Sub

    <Fact>
    Public Sub TheCsvExportNamesEachColumnOverItsOwnValues()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "memo-csv-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        WithSearch(Sub(search)
                       ' Opening a note for page 1 and giving page 2 a tab sets the ● marks that
                       ' the CSV lines below expect in the 付箋 and しおり columns.
                       My.MyProject.Forms.MainForm.TryCreateNote("1")
                       My.MyProject.Forms.MainForm.ToggleIndexTab(2)
                       search.KeywordBox.Text = "apple"
                       search.SearchButton.PerformClick()
                       ' Under Mono the folder dialog is a form whose owner field is the FolderBrowserDialog.
                       Ui.OnNextDialog(Sub(dialog)
                                           ' SelectedPath is set on the FolderBrowserDialog
                                           ' reached through the form's private owner field.
                                           Dim browser As Object = dialog.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog)
                                           CType(browser, FolderBrowserDialog).SelectedPath = folder
                                           ' The next modal window opened after the folder dialog
                                           ' is closed as soon as it shows. It is armed before OK
                                           ' is pressed, since pressing OK leads to that window.
                                           Ui.OnNextDialog(Sub(saved) saved.Close())
                                           CType(dialog.AcceptButton, Button).PerformClick()
                                       End Sub)
                       search.ListOutButton.PerformClick()
                   End Sub)
        ' The CSV is read in code page 932. Only the first line of page 1's text appears, in
        ' quotes, and the date is written as yy/MM/dd HH:mm. The category and attachment columns
        ' are left empty.
        Assert.Equal({"ページ,分類,内容,付箋,しおり,添付,更新日時",
                      "1,,""apple pie"",●,,,26/03/01 10:00",
                      "2,,""banana apple"",,●,,26/03/10 10:00",
                      "105,,""apple tart"",,,,26/04/02 10:00"},
                     File.ReadAllLines(Path.Combine(folder, AppSettings.WindowCaption & "検索結果一覧.csv"), Text.Encoding.GetEncoding(932)))
    End Sub

    ' What the desktop's hotkey service sends for a registered key: WM_HOTKEY, the modifiers in the low
    ' word of lParam and the key in the high word.
    Private Shared Sub PressHotKey(ByVal top As TopForm, ByVal modifiers As Integer, ByVal key As Keys)
        ' lParam carries the key times &H10000 plus the modifiers. For Ctrl+Alt+A (Keys.A is 65)
        ' that is 65 * 65536 + 3 = 4259843.
        Dim hotKey As Message = Message.Create(top.Handle, &H312, IntPtr.Zero, New IntPtr(key * &H10000 + modifiers))
        ' WndProc is protected, so it is reached through reflection with the made-up message.
        GetType(TopForm).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(top, {hotKey})
        ' Pumps so that any work the hotkey handler queued runs before the asserts.
        Ui.Pump()
    End Sub

    <Fact>
    Public Sub AHotKeyRunsTheActionOfItsOwnSlot()
        Dim base As String = StartTests.NewAppData()
        ' The folder is created first so that the settings file can be written before the
        ' program's first start reads it.
        Directory.CreateDirectory(base)
        ' One key in two slots, told apart by HOT_MODE: 0 is Ctrl+Shift (6), 1 is Ctrl+Alt (3).
        File.WriteAllText(Path.Combine(base, AppSettings.SettingsFileName),
                          "[MAIN]" & vbLf & "HOT_KEY_00=A" & vbLf & "HOT_MODE_00=0" & vbLf & "HOT_KEY_05=A" & vbLf & "HOT_MODE_05=1" & vbLf)
        StartTests.RunProgram(Sub()
                   Dim top As TopForm = My.MyProject.Forms.TopForm
                   Dim memo As MainForm = My.MyProject.Forms.MainForm
                   ' Ctrl+Alt reaches slot 05 and Ctrl+Shift slot 00. Pressed in turn, each slot
                   ' shows or hides only its own window: search shown, memo hidden, search hidden,
                   ' memo shown.
                   PressHotKey(top, 3, Keys.A)
                   Assert.True(My.MyProject.Forms.SearchForm.Visible)
                   Assert.True(memo.Visible)
                   PressHotKey(top, 6, Keys.A)
                   Assert.False(memo.Visible)
                   Assert.True(My.MyProject.Forms.SearchForm.Visible)
                   PressHotKey(top, 3, Keys.A)
                   Assert.False(My.MyProject.Forms.SearchForm.Visible)
                   PressHotKey(top, 6, Keys.A)
                   Assert.True(memo.Visible)
               End Sub)
    End Sub

End Class
