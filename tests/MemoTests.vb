Imports System.IO

' The memo window's jobs, each run from its button, menu or key.
Public Class MemoTests

    ''' <summary>
    ''' Code page 932 is Shift-JIS in .NET; the tests read the program's DAT files with it so that
    ''' labels such as 仕事 compare equal.
    ''' </summary>
    Private Shared ReadOnly ShiftJis As Text.Encoding = Text.Encoding.GetEncoding(932)

    ' Runs body in a started program with a first-start data folder.
    Private Shared Sub WithProgram(ByVal body As Action(Of MainForm, String))
        ' Each test gets its own fresh data folder; RunProgram starts the program and runs body
        ' against the default MainForm instance, passing the folder so that the assertions can
        ' find the files.
        Dim base As String = StartTests.NewAppData()
        StartTests.RunProgram(Sub() body(My.MyProject.Forms.MainForm, base))
    End Sub

    ' What the editor holds when it loses the focus is saved, as when the user leaves it.
    Private Shared Sub Write(ByVal memo As MainForm, ByVal text As String)
        memo.MemoBox.Text = text
        ' Modified is set after Text, the way typing would leave it, and only then does the
        ' lost-focus handler run through Ui.Raise.
        memo.MemoBox.Modified = True
        Ui.Raise(memo.MemoBox, "OnLostFocus", EventArgs.Empty)
    End Sub

    Private Shared Function PageFile(ByVal base As String, ByVal page As Integer, ByVal extension As String) As String
        ' For page 1 and ".txt" this gives base\DATA\MEMO\<FolderName(1)>\00001.txt; the "00000"
        ' format pads the page number to five digits.
        Return Path.Combine(base, "DATA", "MEMO", PageCache.FolderName(page), page.ToString("00000") & extension)
    End Function

    <Fact>
    Public Sub WritingSavesThePageAndEmptyingItRemovesIt()
        ' One write leaves both a .txt and an .rtf copy of page 1; TrimEnd lets the check ignore
        ' trailing whitespace in the saved text. Writing an empty page then deletes both files.
        WithProgram(Sub(memo, base)
                        Write(memo, "shopping list" & vbLf & "milk")
                        Assert.Equal("shopping list" & vbLf & "milk", File.ReadAllText(PageFile(base, 1, ".txt")).TrimEnd())
                        Assert.True(File.Exists(PageFile(base, 1, ".rtf")))
                        Write(memo, "")
                        Assert.False(File.Exists(PageFile(base, 1, ".txt")))
                        Assert.False(File.Exists(PageFile(base, 1, ".rtf")))
                    End Sub)
    End Sub

    <Fact>
    Public Sub PageButtonsAndThePageBoxMoveBetweenPages()
        WithProgram(Sub(memo, base)
                        ' Page 7 is written before any navigation, so Last lands on 7 and shows
                        ' its text; Next and Previous step by one from page 1.
                        TestData.WritePage(7, "seven", Now)
                        memo.NextPageButton.PerformClick()
                        Assert.Equal(2, AppSettings.CurrentPage)
                        memo.PreviousPageButton.PerformClick()
                        Assert.Equal(1, AppSettings.CurrentPage)
                        memo.LastPageButton.PerformClick()
                        Assert.Equal(7, AppSettings.CurrentPage)
                        Assert.Equal("seven", memo.MemoBox.Text)
                        ' The contents list is page 0, where the grid is shown; typing 4 in the
                        ' page box and pressing Enter leaves the list and brings the memo box
                        ' back.
                        memo.ContentsButton.PerformClick()
                        Assert.Equal(0, AppSettings.CurrentPage)
                        Assert.True(memo.ContentsGrid.Visible)
                        memo.PageNumberBox.Text = "4"
                        Ui.Raise(memo.PageNumberBox, "OnKeyPress", New KeyPressEventArgs(ControlChars.Cr))
                        Assert.Equal(4, AppSettings.CurrentPage)
                        Assert.True(memo.MemoBox.Visible)
                    End Sub)
    End Sub

    ' Right-clicks a tab, which gives it the tab menu, and clicks an item of that menu.
    Private Shared Sub TabMenu(ByVal memo As MainForm, ByVal tab As Integer, ByVal item As ToolStripMenuItem)
        ' The right-button press at (5, 5) is raised on the tab itself; the menu item is then
        ' clicked directly, without the menu being drawn.
        Ui.Raise(memo.IndexButtons(tab), "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        item.PerformClick()
    End Sub

    Private Shared Sub EditLabel(ByVal memo As MainForm, ByVal tab As Integer, ByVal label As String, ByVal confirm As Boolean)
        ' The dialog handler must be registered before the menu click, because that click is what
        ' opens the ValueEditForm; confirm decides between OK and Cancel.
        Ui.OnNextDialog(Sub(dialog)
                            Dim edit As ValueEditForm = CType(dialog, ValueEditForm)
                            edit.ValueTextBox.Text = label
                            If confirm Then edit.OkButton.PerformClick() Else edit.CancelButton.PerformClick()
                        End Sub)
        TabMenu(memo, tab, memo.EditTabMenuItem)
    End Sub

    <Fact>
    Public Sub BookmarkTabsAreMadeEditedAndKeptInShioriDat()
        WithProgram(Sub(memo, base)
                        ' The tab is toggled on page 1 and again on page 2, so the first two
                        ' bookmarks carry page numbers 1 and 2.
                        memo.ToggleIndexTabButton.PerformClick()
                        memo.GoToPage(2)
                        memo.ToggleIndexTabButton.PerformClick()
                        Assert.Equal({1, 2}, PageCache.Bookmarks.Take(2).Select(Function(r) r.Number).ToArray())
                        memo.IndexButtons(0).PerformClick()
                        Assert.Equal(1, AppSettings.CurrentPage)

                        EditLabel(memo, 0, "仕事", True)
                        ' The cancelled edit to "xx" must not replace the confirmed label 仕事.
                        EditLabel(memo, 0, "xx", False)
                        Assert.Equal("仕事", PageCache.Bookmarks(0).Label)
                        ' Removing tab 1 leaves its bookmark entry in place with Number -1 rather
                        ' than shortening the list.
                        TabMenu(memo, 1, memo.RemoveTabMenuItem)
                        Assert.Equal(-1, PageCache.Bookmarks(1).Number)
                        ' Moving the tab to Top 200 makes the effect visible: Arrange puts it back
                        ' at 56.
                        memo.IndexButtons(0).Top = 200
                        TabMenu(memo, 0, memo.ArrangeTabsMenuItem)
                        Assert.Equal(56, memo.IndexButtons(0).Top)

                        ' Closing writes SHIORI.DAT. Only one line is expected, so the removed
                        ' bookmark is not saved; the line holds the page, colour, top and quoted
                        ' label.
                        memo.Close()
                        Dim saved As String() = File.ReadAllLines(Path.Combine(base, "DATA", "SHIORI.DAT"), ShiftJis)
                        Assert.Equal({"1," & PageCache.Bookmarks(0).Color & ",56,""仕事"""}, saved)
                    End Sub)
    End Sub

    <Fact>
    Public Sub TheContentsListOpensPagesAndItsEditableModeKeepsMokujiDat()
        WithProgram(Sub(memo, base)
                        ' Only pages 2 and 3 hold text, so the list has two rows. Column 1 reads
                        ' "3" and then "2", which puts the higher page first.
                        TestData.WritePage(2, "two", Now)
                        TestData.WritePage(3, "three", Now)
                        Directory.CreateDirectory(Path.Combine(base, "DATA", "TENPU", "00000", "00003"))
                        memo.ContentsButton.PerformClick()
                        Assert.Equal(2, memo.ContentsGrid.RowCount)
                        Assert.Equal({"3", "2"}, {memo.ContentsGrid(1, 0).Value.ToString(), memo.ContentsGrid(1, 1).Value.ToString()})
                        ' The grid indexer takes the column first, so (0, 1) is row 1, the page-2
                        ' row, and the double-click opens that page.
                        memo.ContentsGrid.CurrentCell = memo.ContentsGrid(0, 1)
                        Ui.Raise(memo.ContentsGrid, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 1))
                        Assert.Equal(2, AppSettings.CurrentPage)

                        memo.ContentsButton.PerformClick()
                        ' The lock item makes both the grid and its page column editable; pasting
                        ' the first line on row 0 writes that page's first line, "three", next to
                        ' the page number "3" in MOKUJI.DAT.
                        memo.GridLockMenuItem.PerformClick()
                        Assert.False(memo.ContentsGrid.ReadOnly)
                        Assert.False(memo.ContentsGrid.Columns(1).ReadOnly)
                        memo.ContentsGrid(1, 0).Value = "3"
                        memo.ContentsGrid.CurrentCell = memo.ContentsGrid(1, 0)
                        memo.PasteFirstLineMenuItem.PerformClick()
                        Assert.Equal({"""three"",""3"""}, File.ReadAllLines(Path.Combine(base, "DATA", "MOKUJI.DAT"), ShiftJis))
                    End Sub)
    End Sub

    <Fact>
    Public Sub TemplatesTheDateStampAndTheCategoryGoIntoThePage()
        Dim base As String = StartTests.NewAppData()
        Directory.CreateDirectory(Path.Combine(base, "DATA", "TEIKEI"))
        ' Only 01.rtf exists, so the first template item is available and the second is not.
        File.WriteAllText(Path.Combine(base, "DATA", "TEIKEI", "01.rtf"), "{\rtf1\ansi greeting\par}")
        StartTests.RunProgram(Sub()
                   Dim memo As MainForm = My.MyProject.Forms.MainForm
                   Assert.True(memo.Template1MenuItem.Available)
                   Assert.False(memo.Template2MenuItem.Available)
                   memo.Template1MenuItem.PerformClick()
                   Assert.Contains("greeting", memo.MemoBox.Text)
                   ' The date stamp must contain today's date in yyyy-MM-dd form under this format
                   ' code.
                   AppSettings.DateFormatCode = "011111111"
                   memo.InsertDateMenuItem.PerformClick()
                   Assert.Contains(Now.ToString("yyyy-MM-dd"), memo.MemoBox.Text)

                   memo.CategoryToggleButton.PerformClick()
                   Assert.True(memo.CategoryComboBox.Visible)
                   ' Choosing a category stores it as Shift-JIS text in BUNRUI\00000\00001.dat,
                   ' the file for page 1.
                   memo.CategoryComboBox.SelectedItem = "学習"
                   Assert.Equal("学習", File.ReadAllText(Path.Combine(base, "DATA", "BUNRUI", "00000", "00001.dat"), ShiftJis))
               End Sub)
    End Sub

    ' In read-only mode (a read-only settings file) a memo window opened anew keeps the template items
    ' hidden, though their files are there.
    <Fact>
    Public Sub ReadOnlyModeKeepsTheTemplateItemsHidden()
        Dim base As String = StartTests.NewAppDataWith("MAIN", "LIVES=1" & vbCrLf & "LIVES_FAST_OPEN=0")
        Directory.CreateDirectory(Path.Combine(base, "DATA", "TEIKEI"))
        File.WriteAllText(Path.Combine(base, "DATA", "TEIKEI", "01.rtf"), "{\rtf1\ansi greeting\par}")
        StartTests.RunProgram(Sub()
                   ' The window is opened through the tray item MI_開く. ReadOnlyMode is set only
                   ' after the first open and close, so it is the second open that must keep the
                   ' template items hidden.
                   Dim open As ToolStripItem = My.MyProject.Forms.TopForm.TrayMenu.Items("MI_開く")
                   open.PerformClick()
                   My.MyProject.Forms.MainForm.CloseButton.PerformClick()
                   AppSettings.ReadOnlyMode = True
                   open.PerformClick()
                   Assert.False(My.MyProject.Forms.MainForm.Template1MenuItem.Available)
               End Sub)
    End Sub

    ' Search words are plain text; past the last match the search goes on from the top, and the
    ' first match is replaced.
    <Fact>
    Public Sub FindAndReplaceTakesTheWordsAsTheyAreAndWrapsToTheFirstMatch()
        WithProgram(Sub(memo, base)
                        memo.MemoBox.Text = "a[1] ab a[1]"
                        ' The caret sits at 1, inside the first "a[1]". The first search finds the
                        ' match at 8 and replaces it ("a[1] ab x"). The second finds nothing after
                        ' the caret, goes back to the top and replaces the first match ("y ab x").
                        ' Read as a regular expression, "a[1]" would match only "a1", which the
                        ' text never contains.
                        memo.MemoBox.Select(1, 0)
                        memo.FindAndReplace("a[1]", "x")
                        Assert.Equal("a[1] ab x", memo.MemoBox.Text)
                        memo.FindAndReplace("a[1]", "y")
                        Assert.Equal("y ab x", memo.MemoBox.Text)
                    End Sub)
    End Sub

    ' The colour of a pixel of the button as a repaint draws it.
    Private Shared Function Drawn(ByVal button As Control, ByVal x As Integer, ByVal y As Integer) As Color
        ' The bitmap from Ui.Paint is disposed once the pixel at (4, mid-height) has been read.
        Using picture As Bitmap = Ui.Paint(button)
            Return picture.GetPixel(x, y)
        End Using
    End Function

    ' The shade of a pressed marker colour button and of a pressed tab stays on a second repaint; the
    ' icon button's shaded copies are released as each new one takes their place.
    <Fact>
    Public Sub PressedButtonsKeepTheirShadeWhenRepaintedAndReleaseTheCopiesTheyReplace()
        WithProgram(Sub(memo, base)
                        ' For each button, the pixel drawn while pressed must differ from the
                        ' unpressed pixel and stay the same on a second repaint.
                        For Each button As Control In {memo.MarkerColorButton, memo.IndexButtons(0)}
                            Dim plain As Color = Drawn(button, 4, button.Height \ 2)
                            Ui.Raise(button, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 4, 4, 0))
                            Dim shaded As Color = Drawn(button, 4, button.Height \ 2)
                            Assert.NotEqual(plain, shaded)
                            Assert.Equal(shaded, Drawn(button, 4, button.Height \ 2))
                        Next

                        Dim icon As ButtonControls.ShapedHoverButton = memo.CategoryToggleButton
                        ' Hovering and painting give the button a hovered background image;
                        ' pressing and painting must replace it. Reading Width of a disposed
                        ' System.Drawing Image throws ArgumentException, which shows that the
                        ' hovered copy was released.
                        Ui.Raise(icon, "OnMouseEnter", EventArgs.Empty)
                        Ui.Paint(icon).Dispose()
                        Dim hovered As Image = icon.BackgroundImage
                        Ui.Raise(icon, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                        Ui.Paint(icon).Dispose()
                        Assert.NotSame(hovered, icon.BackgroundImage)
                        Assert.Throws(Of ArgumentException)(Function() hovered.Width)
                    End Sub)
    End Sub

    ' A dropped file and a dropped folder are each stored and listed under their own names.
    <Fact>
    Public Sub DroppedFilesAndFoldersBecomeAttachmentsAndTheDeleteKeyRemovesThem()
        ' The folder gets a unique name in the temp directory, and a file named after it with
        ' ".txt" is placed beside it, so both drop names share one stem.
        Dim dropped As String = Path.Combine(Path.GetTempPath(), "memo-drop-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dropped)
        File.WriteAllText(Path.Combine(dropped, "inside.txt"), "in the folder")
        File.WriteAllText(dropped & ".txt", "attached")
        Dim name As String = Path.GetFileName(dropped)
        WithProgram(Sub(memo, base)
                        Dim folder As String = Path.Combine(base, "DATA", "TENPU", "00000", "00001")
                        Dim data As New DataObject(DataFormats.FileDrop, New String() {dropped & ".txt", dropped})
                        Ui.Raise(memo.AttachmentList, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                        Assert.Equal("attached", File.ReadAllText(Path.Combine(folder, name & ".txt")))
                        Assert.Equal("in the folder", File.ReadAllText(Path.Combine(folder, name, "inside.txt")))
                        ' Sorted, the folder name comes before the same name with ".txt" added,
                        ' because it is a prefix of it.
                        Assert.Equal({name, name & ".txt"}, memo.AttachmentList.Items.Cast(Of String)().OrderBy(Function(item) item).ToArray())

                        ' The list is copied with ToArray because each Delete removes an item from
                        ' the Items collection being walked.
                        For Each attachment As String In memo.AttachmentList.Items.Cast(Of String)().ToArray()
                            memo.AttachmentList.SelectedItem = attachment
                            Ui.Raise(memo.AttachmentList, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                        Next
                        Assert.Empty(memo.AttachmentList.Items)
                        ' Once every attachment is deleted, the page's attachment folder itself is
                        ' gone.
                        Assert.False(Directory.Exists(folder))
                    End Sub)
    End Sub

    <Fact>
    Public Sub DeletingAPageRemovesItsFilesCategoryAndAttachments()
        WithProgram(Sub(memo, base)
                        Write(memo, "to delete")
                        memo.CategoryComboBox.SelectedItem = "仕事"
                        Directory.CreateDirectory(Path.Combine(base, "DATA", "TENPU", "00000", "00001"))
                        File.WriteAllText(Path.Combine(base, "DATA", "TENPU", "00000", "00001", "a.txt"), "a")
                        ' The confirmation dialog is answered Yes before the delete button is
                        ' clicked, because that click is what opens it.
                        Ui.OnNextDialog(Sub(box) box.DialogResult = DialogResult.Yes)
                        memo.DeleteMemoButton.PerformClick()
                        Assert.False(File.Exists(PageFile(base, 1, ".txt")))
                        Assert.False(File.Exists(Path.Combine(base, "DATA", "BUNRUI", "00000", "00001.dat")))
                        Assert.False(Directory.Exists(Path.Combine(base, "DATA", "TENPU", "00000", "00001")))
                        Assert.Equal("", memo.MemoBox.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub PrintingEndsAfterThePagesOfTheText()
        WithProgram(Sub(memo, base)
                        memo.MemoBox.Text = "line one" & vbLf & "line two"
                        ' PreviewPrintController collects the printed pages instead of sending
                        ' them to a printer, so the count can be checked; two short lines must
                        ' yield exactly one page.
                        Dim preview As New Printing.PreviewPrintController()
                        memo.PrintJob.PrintController = preview
                        memo.PrintJob.Print()
                        Assert.Single(preview.GetPreviewPageInfo())
                    End Sub)
    End Sub

    <Fact>
    Public Sub TheFrameResizesTheWindowUnlessTheSizeGuardIsOnAndCloseHidesIt()
        WithProgram(Sub(memo, base)
                        Dim frame As Panel = CType(memo, MouldingForm).MouldingPanel
                        Dim width As Integer = memo.Width
                        Dim right As Integer = memo.Right
                        ' The pointer first hovers at x 2 near the frame's left edge, then is
                        ' pressed there and dragged to x -18, which is 20 pixels left. The width
                        ' grows by 20 while Right stays the same, so the window grows leftward.
                        Ui.Raise(frame, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 2, 150, 0))
                        Ui.Raise(frame, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 150, 0))
                        Ui.Raise(frame, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, -18, 150, 0))
                        Ui.Raise(frame, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, -18, 150, 0))
                        Assert.Equal(width + 20, memo.Width)
                        Assert.Equal(right, memo.Right)

                        ' With the guard on, the same drag leaves the width at its earlier value;
                        ' the guard is switched off again before closing.
                        AppSettings.SizeMoveGuard = True
                        Ui.Raise(frame, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 2, 150, 0))
                        Ui.Raise(frame, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 150, 0))
                        Ui.Raise(frame, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, -18, 150, 0))
                        Assert.Equal(width + 20, memo.Width)
                        AppSettings.SizeMoveGuard = False

                        ' Resident with LIVES_FAST_OPEN (the defaults), the close button hides the window.
                        memo.CloseButton.PerformClick()
                        Assert.False(memo.Visible)
                    End Sub)
    End Sub

End Class
