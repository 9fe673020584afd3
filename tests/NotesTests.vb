Imports System.IO

' Sticky notes: made from the memo window's 付箋表示/非表示, kept in FUSEN.DAT, arranged by the
' move box, coloured by the colour box and closed by the close box.
Public Class NotesTests

    ' Writes the page in the memo window and shows it as a note, as 付箋表示/非表示 does.
    Friend Shared Function NoteFor(ByVal page As Integer) As StickyNoteForm
        ' The page is written and saved with SavePage(True) before the note item is clicked, so
        ' the note shows "page N". Ui.Pump lets the queued window work run, and the newest note is
        ' taken as the last entry of OpenNotes.
        Dim memo As MainForm = My.MyProject.Forms.MainForm
        memo.GoToPage(page)
        memo.MemoBox.Text = "page " & page
        memo.SavePage(True)
        memo.NoteMenuItem.PerformClick()
        Ui.Pump()
        Return PageCache.OpenNotes(UBound(PageCache.OpenNotes))
    End Function

    ' Shows the contents list (page 0) as a note, as 付箋表示/非表示 does there.
    Private Shared Function ContentsNote(ByVal memo As MainForm) As StickyNoteForm
        ' The contents note is taken as entry 0, so this helper relies on it being the first note
        ' opened.
        memo.ContentsButton.PerformClick()
        memo.GridNoteMenuItem.PerformClick()
        Ui.Pump()
        Return PageCache.OpenNotes(0)
    End Function

    <Fact>
    Public Sub ANoteMadeForAPageIsInFusenDatAndComesBackWithItsValuesAtTheNextStart()
        ' The FUSEN section fixes the note size at 240 × 100 and its colour, so a new note must
        ' take those values.
        Dim base As String = StartTests.NewAppDataWith("FUSEN", "WIDTH=240" & vbCrLf & "HEIGHT=100" & vbCrLf & "COLOR_MODE=0" & vbCrLf & "COLOR=-16711936")
        StartTests.RunProgram(Sub()
                       Dim note As StickyNoteForm = NoteFor(3)
                       Assert.Equal(New Size(240, 100), note.Size)
                       Assert.Equal(Color.FromArgb(-16711936), note.FusenLayout.BackColor)
                       Ui.OnNextDialog(Sub(edit)
                                              CType(edit, ValueEditForm).ValueTextBox.Text = "予定"
                                              CType(edit, ValueEditForm).OkButton.PerformClick()
                                          End Sub)
                       ' The heading is edited through the dialog, the note is locked and then
                       ' moved. Without the program's help, the assertions then check what was
                       ' saved.
                       note.HeadingEditItem.PerformClick()
                       note.LockItem.PerformClick()
                       note.Location = New Point(300, 200)
                   End Sub)
        ' The FUSEN.DAT line lists page 3, then Top 200 before Left 300, the width, the height,
        ' the colour, two flags and the quoted heading.
        Assert.Equal({"3,200,300,240,100,-16711936,False,True,""予定"""},
                     File.ReadAllLines(Path.Combine(base, "DATA", "FUSEN.DAT"), Text.Encoding.GetEncoding(932)))
        ' On the second start the note comes back at the same bounds, with its colour, heading and
        ' page text. The locked note shows its move box but not its close box.
        StartTests.RunProgram(Sub()
                       Dim note As StickyNoteForm = PageCache.OpenNotes(0)
                       Assert.Equal(New Rectangle(300, 200, 240, 100), note.Bounds)
                       Assert.Equal(Color.FromArgb(-16711936), note.FusenLayout.BackColor)
                       Assert.Equal("予定", note.TitleLabel.Text)
                       Assert.Equal("page 3", note.ContentBox.Text.TrimEnd())
                       Assert.False(note.CloseBox.Visible)
                       Assert.True(note.MoveBox.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ArrangeStacksTheNotesUnderTheBaseNoteInPageOrderAtTheFusenSize()
        ' Notes are opened for pages 5, 3 and 4, and the last one becomes the base note.
        StartTests.NewAppDataWith("FUSEN", "WIDTH=200" & vbCrLf & "HEIGHT=80" & vbCrLf & "COLUMN_SPACE=6" & vbCrLf & "SORT_MODE=10")
        StartTests.RunProgram(Sub()
                       Dim first As StickyNoteForm = NoteFor(5)
                       Dim second As StickyNoteForm = NoteFor(3)
                       Dim base As StickyNoteForm = NoteFor(4)
                       first.Bounds = New Rectangle(400, 100, 300, 150)
                       second.Location = New Point(500, 300)
                       base.Location = New Point(600, 500)
                       ' Double-clicking the base note's move box resizes every note to 200 × 80
                       ' and stacks them from the base note's own spot (600, 500): page 5 at 500,
                       ' page 3 at 500 + 80 + 6 = 586, and page 4 at 586 + 86 = 672.
                       Ui.Raise(base.MoveBox, "OnDoubleClick", EventArgs.Empty)
                       Assert.Equal(New Rectangle(600, 500, 200, 80), first.Bounds)
                       Assert.Equal(New Rectangle(600, 586, 200, 80), second.Bounds)
                       Assert.Equal(New Rectangle(600, 672, 200, 80), base.Bounds)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ANewNoteGoesBelowTheLowestAndAClosedNoteLeavesTheNoteList()
        Dim base As String = StartTests.NewAppDataWith("FUSEN", "COLUMN_SPACE=6")
        StartTests.RunProgram(Sub()
                       Dim closed As StickyNoteForm = NoteFor(3)
                       Dim other As StickyNoteForm = NoteFor(4)
                       ' The second note opens directly under the first: same Left, and Top =
                       ' first Bottom + COLUMN_SPACE 6.
                       Assert.Equal(New Point(closed.Left, closed.Bottom + 6), other.Location)
                       Ui.Raise(closed.CloseBox, "OnClick", EventArgs.Empty)
                       Ui.Pump()
                       Assert.False(closed.Visible)
                   End Sub)
        ' After the run, only page 4's note is left in FUSEN.DAT; the first field of each line is
        ' its page.
        Assert.Equal({"4"}, File.ReadAllLines(Path.Combine(base, "DATA", "FUSEN.DAT")).Select(Function(line) line.Split(","c)(0)).ToArray())
    End Sub

    ' The colour box takes the colour dialog's choice (here the colour it opens with, black) and keeps the
    ' custom colours; the contents note's list then reads in white, as on a note shown in black.
    <Fact>
    Public Sub TheColourBoxGivesTheContentsNoteALightTextOnADarkColour()
        StartTests.NewAppDataWith("FUSEN", "")
        StartTests.RunProgram(Sub()
                       Dim memo As MainForm = My.MyProject.Forms.MainForm
                       Dim contents As StickyNoteForm = ContentsNote(memo)
                       ' The custom colours are cloned before the dialog, so the later comparison
                       ' is made against their values from before it opened.
                       Dim custom As Integer() = CType(PageCache.CustomColors.Clone(), Integer())
                       ' The colour dialog is closed with its OK button, which accepts the colour
                       ' it opened with.
                       Ui.OnNextDialog(Sub(dialog) dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick())
                       Ui.Raise(contents.ColorBox, "OnClick", EventArgs.Empty)
                       Assert.Equal(Color.Black.ToArgb(), contents.FusenLayout.BackColor.ToArgb())
                       Assert.Equal(Color.White, contents.TocGrid.ForeColor)
                       Assert.Equal(custom, PageCache.CustomColors)

                       ' Its right edge dragged in past the list's page column, the note still paints its list.
                       Ui.Raise(contents, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, contents.Width - 2, 30, 0))
                       Ui.Raise(contents, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, contents.Width - 2, 30, 0))
                       Ui.Raise(contents, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 39, 30, 0))
                       Ui.Paint(contents.TocGrid).Dispose()
                       Assert.Equal(contents.TocGrid.Columns(0).MinimumWidth, contents.TocGrid.Columns(0).Width)
                   End Sub)
    End Sub

    ' Listed from MOKUJI.DAT (SORT_MODE 2, TITLE_MODE 0), the contents note has heading rows with no
    ' page; a page's own row is still found past them.
    <Fact>
    Public Sub TheContentsNoteListedFromMokujiDatPassesOverItsHeadingRows()
        Dim base As String = StartTests.NewAppDataWith("MOKUJI", "SORT_MODE=2" & vbCrLf & "TITLE_MODE=0")
        Directory.CreateDirectory(Path.Combine(base, "DATA"))
        ' MOKUJI.DAT gets a heading row, 仕事, whose page field is empty, followed by a row "x" for
        ' page 1.
        File.WriteAllText(Path.Combine(base, "DATA", "MOKUJI.DAT"), """仕事"",""""" & vbCrLf & """x"",""1""", Text.Encoding.GetEncoding(932))
        Dim dropped As String = Path.Combine(Path.GetTempPath(), "memo-drop-" & Guid.NewGuid().ToString("N") & ".txt")
        File.WriteAllText(dropped, "attached")
        StartTests.RunProgram(Sub()
                       Dim memo As MainForm = My.MyProject.Forms.MainForm
                       Dim contents As StickyNoteForm = ContentsNote(memo)
                       memo.GoToPage(1)
                       ' An attachment is dropped on page 1 while the contents note is open.
                       Dim data As New DataObject(DataFormats.FileDrop, New String() {dropped})
                       Ui.Raise(memo.AttachmentList, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                       ' The grid indexer is (column, row): column 0 of row 0 holds the heading,
                       ' and column 1 of row 1 holds page 1.
                       Assert.Equal({"仕事", "1"}, {contents.TocGrid(0, 0).Value, contents.TocGrid(1, 1).Value})
                       ' The heading's page cell as the plain list (TITLE_MODE 1) fills it.
                       contents.TocGrid(1, 0).Value = ""
                       ' Even with the heading's page cell set to "", UpdateGridTitle for page 1
                       ' must rename row 1 and pass over the heading row.
                       contents.UpdateGridTitle(1, "renamed")
                       Assert.Equal("renamed", contents.TocGrid(0, 1).Value)
                   End Sub)
    End Sub

End Class
