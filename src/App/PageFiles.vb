' Saves the program's page data and settings to disk and deletes them again: page notes as paired
' RTF and plain-text files, attachments, category files, the contents list, bookmarks, note
' layouts and INI settings. Page paths join a folder, PageCache.FolderPrefix(pageNo) and the page
' number padded to five digits, so page 42 becomes 00042. Most writers and deleters check
' ReadOnlyMode first and return without touching disk when it is True. SaveContentsFile checks
' ContentsLocked instead, and DeleteAttachment relies on DeleteFile's own check. Saving a page's
' text, importing an attachment and deleting one end by refreshing the open contents note through
' MainForm, unless sort mode 2 and title mode 1 are both set. Deleting a page's files calls
' RefreshContentsNote instead.
Imports System.IO
Imports System.Text

Namespace App
Module PageFiles

    ''' <summary>
    ''' Deletes a file and returns False if any step throws. A missing file counts as success. When
    ''' ReadOnlyMode is True, nothing is touched and True is returned.
    ''' </summary>
    Public Function DeleteFile(ByVal filePath As String) As Boolean

        ' In read-only mode the call reports success without looking at the file, so callers that
        ' test the result carry on as if it had been deleted.
        If ReadOnlyMode = True Then Return True
        Dim result As Boolean = True
        Try
            ' A path that does not exist skips both steps and leaves result True.
            If System.IO.File.Exists(filePath) = True Then
                ' Masking the attribute flags with ReadOnly isolates that one bit, so other
                ' attributes do not affect the test.
                If (System.IO.File.GetAttributes(filePath) And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                    ' The bit is known to be set here, so Xor clears only that bit and keeps the
                    ' rest. File.Delete throws on a read-only file if the bit is left set.
                    System.IO.File.SetAttributes(filePath, System.IO.File.GetAttributes(filePath) Xor FileAttributes.ReadOnly)
                End If
                System.IO.File.Delete(filePath)
            End If
        Catch ex As Exception
            ' Any exception from the attribute calls or the delete is reported only through the
            ' False result. No message is shown.
            result = False
        End Try
        Return result

    End Function

    'テキスト書き込み
    Public Sub SaveContentsFile(ByVal grid As AutoWidthGrid, ByVal lastRow As Integer)

        Dim enc As Text.Encoding
        Dim row As Integer

        ' A locked contents list is left as it is on disk. ReadOnlyMode is not consulted here.
        If ContentsLocked = True Then Exit Sub
        Dim filePath As String = ContentsFilePath
        enc = System.Text.Encoding.GetEncoding("Shift_JIS")
        Dim buffer As String = ""

        ' Rows 0 to lastRow inclusive are written, so lastRow = 2 gives three lines and lastRow =
        ' -1 gives an empty file. Each line holds the first two grid columns, each passed through
        ' QuoteCsvField, joined by a comma and ended with CrLf.
        For row = 0 To lastRow
            buffer = buffer & QuoteCsvField(grid(0, row).Value)
            buffer = buffer & ","
            buffer = buffer & QuoteCsvField(grid(1, row).Value)
            buffer = buffer & ControlChars.CrLf
        Next

        ' False as the second argument replaces the file instead of appending to it. There is no
        ' Try, so a failed write reaches the caller.
        Using writer As New StreamWriter(filePath, False, enc)
            writer.Write(buffer)
        End Using

    End Sub

    ''' <summary>
    ''' 設定保存
    ''' </summary>
    Public Sub SaveWindowSettings()

        Dim ini As IniFile
        ' Settings live in one INI file under BaseFolder. SaveAppSettings writes to the same file,
        ' and each method covers its own keys.
        ini = New IniFile(BaseFolder & "\" & SettingsFileName)

        ini.WriteInt("MAIN", "TOP", My.Forms.MainForm.Top)
        ini.WriteInt("MAIN", "LEFT", My.Forms.MainForm.Left)
        ini.WriteInt("MAIN", "HEIGHT", My.Forms.MainForm.Height)
        ini.WriteInt("MAIN", "WIDTH", My.Forms.MainForm.Width)
        ini.WriteInt("MAIN", "PAGE", CurrentPage)
        ' The marker button's colour is stored as an integer through ColorToArgb, the same
        ' conversion the note layout uses.
        ini.WriteInt("MAIN", "MARKER_COLOR", ColorToArgb(My.Forms.MainForm.MarkerButton.BackColor))
        ' CInt of a Boolean in Visual Basic gives -1 for True and 0 for False, so these Boolean
        ' settings are stored as -1 or 0.
        ini.WriteInt("MAIN", "BUNRUI_DISP", CInt(ShowCategory))
        ini.WriteInt("FIND", "TOP", FindTop)
        ini.WriteInt("FIND", "LEFT", FindLeft)
        ini.WriteInt("FIND", "HEIGHT", FindHeight)
        ini.WriteInt("FIND", "WIDTH", FindWidth)
        ini.WriteInt("FIND", "OPTION", CInt(FindOption))
        Dim index As Integer
        ' One CUSTOM_COLOR_nn key is written per CustomColors entry. For example, three entries give
        ' CUSTOM_COLOR_00 to CUSTOM_COLOR_02.
        For index = 0 To PageCache.CustomColors.Length - 1
            ini.WriteInt("MAIN", "CUSTOM_COLOR_" & index.ToString("00"), PageCache.CustomColors(index))
        Next
        ini.WriteString("MAIN", "READ_MODE_TITLE", ReadModeTitle)
        ini.WriteInt("MOKUJI", "LOCK", CInt(ContentsLocked))
        ini = Nothing


    End Sub
    Public Sub SaveAppSettings()
        Dim ini As IniFile
        ' Same INI file as SaveWindowSettings. Only the keys below are written, so the window keys
        ' are not touched.
        ini = New IniFile(BaseFolder & "\" & SettingsFileName)

        ini.WriteInt("MAIN", "DESIGN_TYPE", ThemeId) 'デザインタイプ
        ini.WriteInt("MAIN", "TOPMOST", CInt(AlwaysOnTop)) ' 最前面
        ini.WriteInt("MAIN", "LIVES", CInt(IsResident))
        ini.WriteInt("MAIN", "LIVES_FAST_OPEN", CInt(FastOpen))
        ini.WriteInt("MAIN", "FIND_LIST_ALL_SAVE", CInt(FindListAllSave))
        ini.WriteInt("MAIN", "SIZE_MOVE_GUARD", CInt(SizeMoveGuard))
        ini.WriteInt("MAIN", "OPACITY", OpacityPercent)

        ini.WriteInt("MAIN", "KEY_INPUT_SAVE", CInt(KeyInputSave))

        'メイン
        ini.WriteString("MAIN", "FONT_NAME", PageCache.CurrentFont.FontFamily)
        ini.WriteInt("MAIN", "FONT_SIZE", PageCache.CurrentFont.FontSize)
        ini.WriteInt("MAIN", "FONT_BOLD", PageCache.CurrentFont.IsBold)
        ini.WriteInt("MAIN", "FONT_ITALIC", PageCache.CurrentFont.IsItalic)
        ini.WriteInt("MAIN", "FONT_STRIKEOUT", PageCache.CurrentFont.IsStrikeout)
        ini.WriteInt("MAIN", "FONT_UNDERLINE", PageCache.CurrentFont.IsUnderline)
        ini.WriteInt("MAIN", "FONT_UNITS", PageCache.CurrentFont.GraphicsUnit)
        ini.WriteInt("MAIN", "FONT_GDICHARSET", PageCache.CurrentFont.Charset)
        ini.WriteInt("MAIN", "RTB_LO", SavedRtbLanguageOption)
        Dim index As Integer
        ' The loop bound comes from HotKeyNames, so HotKeyModes needs at least as many entries.
        For index = 0 To HotKeyNames.Length - 1
            ' Both keys share the two-digit suffix, so entry 3 is written as HOT_MODE_03 and
            ' HOT_KEY_03, pairing each mode with its key name.
            ini.WriteInt("MAIN", "HOT_MODE_" & index.ToString("00"), HotKeyModes(index))
            ini.WriteString("MAIN", "HOT_KEY_" & index.ToString("00"), HotKeyNames(index))
        Next

        '目次
        ini.WriteInt("MOKUJI", "SORT_MODE", ContentsSortMode)
        ini.WriteInt("MOKUJI", "TITLE_MODE", ContentsTitleMode)
        ini.WriteInt("MOKUJI", "SORT_COUNT", ContentsSortCount)
        ini.WriteInt("MOKUJI", "START_RANGE", ContentsStartRange)
        ini.WriteInt("FIND", "FIND_SORT", FindSortOrder)
        ini.WriteInt("INDEX", "HEIGHT", IndexTabHeight)

        ' 定型
        ini.WriteString("TEIKEI", "DATE_MODE", DateFormatCode)
        ' TemplateNames needs at least five entries, because indexes 0 to 4 are written.
        ini.WriteString("TEIKEI", "TEIKEI_NAME_00", TemplateNames(0))
        ini.WriteString("TEIKEI", "TEIKEI_NAME_01", TemplateNames(1))
        ini.WriteString("TEIKEI", "TEIKEI_NAME_02", TemplateNames(2))
        ini.WriteString("TEIKEI", "TEIKEI_NAME_03", TemplateNames(3))
        ini.WriteString("TEIKEI", "TEIKEI_NAME_04", TemplateNames(4))

        ini.WriteInt("FUSEN", "OPACITY", PageCache.NoteSettings.Opacity)
        ini.WriteInt("FUSEN", "HEIGHT", PageCache.NoteSettings.Height)
        ini.WriteInt("FUSEN", "WIDTH", PageCache.NoteSettings.Width)
        ini.WriteInt("FUSEN", "COLUMN_SPACE", PageCache.NoteSettings.ColumnSpace)
        ' The note colour is stored as text through CStr, unlike the integer keys around it.
        ini.WriteString("FUSEN", "COLOR", CStr(PageCache.NoteSettings.Color))
        ini.WriteInt("FUSEN", "COLOR_MODE", PageCache.NoteSettings.ColorMode)
        ini.WriteInt("FUSEN", "SORT_MODE", PageCache.NoteSettings.SortMode)
        ini.WriteInt("FUSEN", "TITLE_VALUE_LINE", PageCache.NoteSettings.TitleLineView)
        ini.WriteInt("FUSEN", "CORNER_DESIGN", PageCache.NoteSettings.CornerDesign)
        ini.WriteInt("FUSEN", "TOPMOST", PageCache.NoteSettings.TopMostMode)
        ' CInt turns the Boolean into -1 or 0, as with the window settings.
        ini.WriteInt("FUSEN", "AUTO_SCROLL_BAR", CInt(PageCache.NoteSettings.AutoScrollBar))

        ini = Nothing

    End Sub



    ''' <summary>
    ''' Writes each record whose PageNumber is not -1 as "page,kind,top,title" to the path held in
    ''' BookmarkFilePath. Errors inside the Try are swallowed.
    ''' </summary>
    Public Sub SaveBookmarks()

        If ReadOnlyMode = True Then Exit Sub

        Dim index As Integer
        ' Bookmarks and IndexButtons need at least 20 entries. This copy runs outside the Try, so an
        ' error here is not swallowed.
        For index = 0 To 19
            ' Each index button's current Top is copied into its bookmark before writing, so the
            ' file records where the buttons sit at save time.
            PageCache.Bookmarks(index).Top = My.Forms.MainForm.IndexButtons(index).Top
        Next
        Dim buffer As String = ""
        Try
            ' The whole array is scanned, not only the first 20 slots. A Number of -1 marks an
            ' unused slot, and that slot is left out.
            For index = 0 To UBound(PageCache.Bookmarks)
                If PageCache.Bookmarks(index).Number <> -1 Then
                    ' Number, Color and Top are written as plain numbers. Only the label goes
                    ' through QuoteCsvField.
                    buffer = buffer & PageCache.Bookmarks(index).Number & ","
                    buffer = buffer & PageCache.Bookmarks(index).Color & ","
                    buffer = buffer & PageCache.Bookmarks(index).Top & ","
                    buffer = buffer & QuoteCsvField(PageCache.Bookmarks(index).Label)
                    buffer = buffer & ControlChars.CrLf
                End If
            Next
            Dim enc As Text.Encoding = Text.Encoding.GetEncoding("Shift_JIS")
            ' The file is replaced each time. With no used slots it is left empty.
            Using writer As New StreamWriter(BookmarkFilePath, False, enc)
                writer.Write(buffer)
            End Using
        Catch ex As Exception

        End Try

    End Sub
    Public Sub DeletePageFiles(ByVal pageNo As Integer)

        If ReadOnlyMode = True Then Exit Sub
        Dim pageText As String
        ' Page 42 becomes "00042", the base name shared by its .rtf and .txt files and its
        ' attachment folder.
        pageText = pageNo.ToString("00000")


        ' The memo folder and the attachment folder are handled separately, and either one may be
        ' absent.
        If System.IO.Directory.Exists(MemoFolder & PageCache.FolderPrefix(pageNo)) = True Then

            ' The path is MemoFolder, FolderPrefix(pageNo) and the file name joined, with no
            ' separator added here.
            If System.IO.File.Exists(MemoFolder & PageCache.FolderPrefix(pageNo) & pageText & ".rtf") = True Then
                ' DeleteFile's result is not checked, so a failed delete does not stop the steps
                ' that follow.
                DeleteFile(MemoFolder & PageCache.FolderPrefix(pageNo) & pageText & ".rtf")
            End If
            If System.IO.File.Exists(MemoFolder & PageCache.FolderPrefix(pageNo) & pageText & ".txt") = True Then
                DeleteFile(MemoFolder & PageCache.FolderPrefix(pageNo) & pageText & ".txt")
            End If
            ' After the page's files go, the prefix folder is removed recursively only if
            ' CountEntries reports nothing left in it. A folder still holding other pages stays.
            If PageCache.CountEntries(MemoFolder & PageCache.FolderPrefix(pageNo)) <= 0 Then
                System.IO.Directory.Delete(MemoFolder & PageCache.FolderPrefix(pageNo), True)
            End If

        End If

        If System.IO.Directory.Exists(AttachmentFolder & PageCache.FolderPrefix(pageNo)) = True Then
            If System.IO.Directory.Exists(AttachmentFolder & PageCache.FolderPrefix(pageNo) & pageText) = True Then
                ' The page's whole attachment folder is removed through PageCache.DeleteFolder.
                PageCache.DeleteFolder(AttachmentFolder & PageCache.FolderPrefix(pageNo) & pageText)
            End If

            If PageCache.CountEntries(AttachmentFolder & PageCache.FolderPrefix(pageNo)) <= 0 Then
                System.IO.Directory.Delete(AttachmentFolder & PageCache.FolderPrefix(pageNo), True)
            End If
        End If
        ' The contents note is refreshed whether or not anything was found to delete.
        My.Forms.MainForm.RefreshContentsNote()


    End Sub
    Public Sub SavePageRichText(ByRef pageNo As Integer, ByRef folder As String, ByVal box As PrintableRichTextBox, ByVal force As Boolean)

        If ReadOnlyMode = True Then Exit Sub
        Dim pageText As String = Format(pageNo, "00000")
        ' The page is saved only when the memo box has focus or force is True. Otherwise the call
        ' does nothing, and the note refresh below is skipped too.
        If My.Forms.MainForm.MemoBox.Focused = True Or force = True Then

            My.Forms.MainForm.MemoBox.Modified = False
            ' Refresh paints the write lamp at once, so it shows while the synchronous save below
            ' runs.
            My.Forms.MainForm.WriteLamp.Visible = True
            My.Forms.MainForm.WriteLamp.Refresh()
            Try

                If System.IO.Directory.Exists(folder & "\" & PageCache.FolderPrefix(pageNo)) = False Then
                    System.IO.Directory.CreateDirectory(folder & "\" & PageCache.FolderPrefix(pageNo))
                End If

                ' state records which of the two files existed before this save: 0 both, 1 only
                ' .rtf, 2 only .txt, 3 neither. It has to be taken before SaveFile creates the
                ' files.
                Dim state As Integer = 0
                Dim rtfExists As Boolean = False
                Dim txtExists As Boolean = False
                rtfExists = System.IO.File.Exists(folder & "\" & PageCache.FolderPrefix(pageNo) & pageText & ".rtf")
                txtExists = System.IO.File.Exists(folder & "\" & PageCache.FolderPrefix(pageNo) & pageText & ".txt")

                If rtfExists = True And txtExists = True Then
                    state = 0
                ElseIf rtfExists = True And txtExists = False Then
                    state = 1
                ElseIf rtfExists = False And txtExists = True Then
                    state = 2
                ElseIf rtfExists = False And txtExists = False Then
                    state = 3
                End If


                ' The same box content is written twice, once as rich text and once as plain text,
                ' so the pair holds the same page.
                box.SaveFile(folder & "\" & PageCache.FolderPrefix(pageNo) & pageText & ".rtf", System.Windows.Forms.RichTextBoxStreamType.RichText)
                box.SaveFile(folder & "\" & PageCache.FolderPrefix(pageNo) & pageText & ".txt", System.Windows.Forms.RichTextBoxStreamType.PlainText)

                Select Case state
                    Case 0

                    ' Both files already existed, so their creation times are left as they were.
                    Case 1
                        Dim rtfCreated As Date
                        ' The .txt was just created, so it takes the older .rtf's creation time
                        ' and the pair keeps matching creation dates.
                        rtfCreated = System.IO.File.GetCreationTime(folder & "\" & PageCache.FolderPrefix(pageNo) & pageText & ".rtf")
                        System.IO.File.SetCreationTime(folder & "\" & PageCache.FolderPrefix(pageNo) & pageText & ".txt", rtfCreated)
                    Case 2
                        Dim txtCreated As Date
                        txtCreated = System.IO.File.GetCreationTime(folder & "\" & PageCache.FolderPrefix(pageNo) & pageText & ".txt")
                        System.IO.File.SetCreationTime(folder & "\" & PageCache.FolderPrefix(pageNo) & pageText & ".rtf", txtCreated)
                    Case 3
                        Dim current As Date = Now
                        ' A new page gets one timestamp for creation and last write on both files,
                        ' so the two match exactly instead of differing by the time between the
                        ' two writes.
                        System.IO.File.SetCreationTime(folder & "\" & PageCache.FolderPrefix(pageNo) & pageText & ".rtf", current)
                        System.IO.File.SetLastWriteTime(folder & "\" & PageCache.FolderPrefix(pageNo) & pageText & ".rtf", current)
                        System.IO.File.SetCreationTime(folder & "\" & PageCache.FolderPrefix(pageNo) & pageText & ".txt", current)
                        System.IO.File.SetLastWriteTime(folder & "\" & PageCache.FolderPrefix(pageNo) & pageText & ".txt", current)
                End Select
            Catch ex As Exception
                ' The error reaches the caller after Finally has hidden the lamp, and the note
                ' refresh below is skipped.
                Throw ex
            Finally
                ' This runs after success and failure alike, so the lamp does not stay lit after
                ' an error.
                My.Forms.MainForm.WriteLamp.Visible = False
                My.Forms.MainForm.WriteLamp.Refresh()
            End Try
            ' When ContentsSortMode is 2 and ContentsTitleMode is 1, the open note is not refreshed. The
            ' same check follows attachment import and delete.
            If ContentsSortMode = 2 And ContentsTitleMode = 1 Then Exit Sub
            Dim noteIndex As Integer = My.Forms.MainForm.FindContentsNote()

            ' FindContentsNote gives -1 when there is no open contents note. The note is refreshed only
            ' when it does not already contain pageNo.
            If noteIndex > -1 Then
                If PageCache.OpenNotes(noteIndex).HasGridEntry(pageNo) = False Then
                    PageCache.OpenNotes(noteIndex).RefreshGridRows()
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Copies a file or a whole folder into AttachmentFolder, FolderPrefix(pageNo) and the padded page
    ''' number, e.g. "00042". CreateDirectory does nothing if that folder exists. AllDialogs shows
    ''' the progress and overwrite dialogs, and DoNothing makes a user cancel return without an
    ''' exception.
    ''' </summary>
    Public Sub ImportAttachment(ByVal pageNo As Integer, ByVal sourcePath As String)

        If ReadOnlyMode = True Then Exit Sub
        Dim pageText As String = pageNo.ToString("00000")
        IO.Directory.CreateDirectory(AttachmentFolder & PageCache.FolderPrefix(pageNo) & pageText)
        Dim fileName As String
        Dim noteIndex As Integer
        ' The directory bit from GetAttr decides between copying a folder tree and copying a
        ' single file. GetAttr throws if sourcePath does not exist, since there is no Try here.
        If (GetAttr(sourcePath) And vbDirectory) = vbDirectory Then
            ' A copied folder keeps its own name, taken from its path as a file's is, inside the
            ' attachment folder.
            My.Computer.FileSystem.CopyDirectory(sourcePath, AttachmentFolder & PageCache.FolderPrefix(pageNo) & pageText & "\" & System.IO.Path.GetFileName(sourcePath), FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
        Else
            fileName = System.IO.Path.GetFileName(sourcePath)
            ' The file keeps its own name, so a source ending in a.pdf lands as a.pdf inside the
            ' page's 00042-style folder.
            My.Computer.FileSystem.CopyFile(sourcePath, AttachmentFolder & PageCache.FolderPrefix(pageNo) & pageText & "\" & fileName, FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
        End If

        ' This is the same refresh rule as after a page save. By this point the copy has already
        ' finished or been cancelled.
        If ContentsSortMode = 2 And ContentsTitleMode = 1 Then Exit Sub
        noteIndex = My.Forms.MainForm.FindContentsNote()

        If noteIndex > -1 Then
            If PageCache.OpenNotes(noteIndex).HasGridEntry(pageNo) = False Then
                PageCache.OpenNotes(noteIndex).RefreshGridRows()
            End If
        End If

    End Sub
    Public Function DeleteAttachment(ByVal name As String, ByVal pageNo As Integer) As Boolean

        Dim pageText As String = pageNo.ToString("00000")

        ' The function name holds the result. It starts True and turns False only when a delete
        ' that was attempted fails.
        DeleteAttachment = True
        Select Case name
            ' An empty name deletes nothing and returns True, but the attachment view and the
            ' contents note are still updated below.
            Case ""
            Case Else
                Dim targetPath As String = AttachmentFolder & PageCache.FolderPrefix(pageNo) & pageText & "\" & name
                ' A folder is tested first, then a file. A name that matches neither leaves the
                ' result True.
                If IO.Directory.Exists(targetPath) = True Then
                    If PageCache.DeleteFolder(targetPath) = False Then
                        DeleteAttachment = False
                    End If
                ElseIf IO.File.Exists(targetPath) = True Then
                    If DeleteFile(targetPath) = False Then
                        DeleteAttachment = False
                    End If
                End If
        End Select

        ' The note attachments are updated after every outcome, including a failed delete.
        My.Forms.MainForm.UpdateNoteAttachments()

        ' Exit Function returns the result already set above.
        If ContentsSortMode = 2 And ContentsTitleMode = 1 Then Exit Function

        Dim noteIndex As Integer = My.Forms.MainForm.FindContentsNote()

        If noteIndex > -1 Then
            If PageCache.OpenNotes(noteIndex).HasGridEntry(pageNo) = False Then
                PageCache.OpenNotes(noteIndex).RefreshGridRows()
            End If
        End If

    End Function
    Public Sub SaveFusenList()

        If ReadOnlyMode = True Then Exit Sub
        Dim index As Integer
        Dim pageIndex As Object
        Dim items As PageCache.LayoutRecord()
        ReDim items(-1)

        ' Closed notes are removed from OpenNotes first, so their layouts are not saved.
        PageCache.RemoveClosedNotes() '二度手間だが
        ' With no open notes, items stays empty, the write loop runs zero times, and the layout
        ' file is replaced with an empty one.
        If IsNothing(PageCache.OpenNotes) = False Then

            For pageIndex = 0 To UBound(PageCache.OpenNotes)
                ' items grows by one slot per note. The first pass replaces the empty array with a
                ' single element.
                If UBound(items) = -1 Then
                    ReDim items(0)
                Else
                    ReDim Preserve items(UBound(items) + 1)
                End If
                index = UBound(items)
                items(index).PageNumber = PageCache.OpenNotes(pageIndex).CurrentNote.PageNumber
                items(index).Top = PageCache.OpenNotes(pageIndex).Top
                items(index).Left = PageCache.OpenNotes(pageIndex).Left
                items(index).Width = PageCache.OpenNotes(pageIndex).Width
                items(index).Height = PageCache.OpenNotes(pageIndex).Height
                ' The back colour is stored as an integer through ColorToArgb, the same as the
                ' marker colour in the INI file.
                items(index).Color = ColorToArgb(PageCache.OpenNotes(pageIndex).FusenLayout.BackColor)
                items(index).Title = PageCache.OpenNotes(pageIndex).CurrentNote.Title
                If PageCache.OpenNotes(pageIndex).CloseBox.Visible = True Then
                    items(index).CloseBoxVisible = True
                Else
                    items(index).CloseBoxVisible = False
                End If
                If PageCache.OpenNotes(pageIndex).MoveBox.Visible = True Then
                    items(index).MoveBoxVisible = True
                Else
                    items(index).MoveBoxVisible = False
                End If
            Next
        End If


        Dim buffer As String = ""
        ' Any error while building or writing the text is swallowed, and the caller gets no sign
        ' of it.
        Try
            For index = 0 To UBound(items)
                buffer = buffer & items(index).PageNumber & ","
                buffer = buffer & items(index).Top & ","
                buffer = buffer & items(index).Left & ","
                buffer = buffer & items(index).Width & ","
                buffer = buffer & items(index).Height & ","
                buffer = buffer & items(index).Color & ","
                ' Concatenating a Boolean gives the text "True" or "False", so these two fields
                ' are words, not the -1 or 0 used in the INI file.
                buffer = buffer & items(index).CloseBoxVisible & ","
                buffer = buffer & items(index).MoveBoxVisible & ","
                ' Each line reads page,top,left,width,height,colour,close box,move box,title, and
                ' only the title is quoted.
                buffer = buffer & QuoteCsvField(items(index).Title)
                buffer = buffer & ControlChars.CrLf
            Next
            Dim enc As Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
            Using writer As New StreamWriter(LayoutFilePath, False, enc)
                writer.Write(buffer)
            End Using
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Writes content to CategoryFolder\FolderPrefix(pageNo)\00042.dat, replacing any earlier file.
    ''' Characters that Shift_JIS cannot encode are replaced by the encoding's fallback character.
    ''' Errors are ignored.
    ''' </summary>
    Public Sub SavePageCategory(ByRef pageNo As Integer, ByVal content As String)

        If ReadOnlyMode = True Then Exit Sub

        ' Here a backslash separates CategoryFolder from the prefix, and the prefix from the file
        ' name at the next step.
        Dim folder As String = CategoryFolder & "\" & PageCache.FolderPrefix(pageNo)
        Dim pageText As String = pageNo.ToString("00000")
        Try

            If System.IO.Directory.Exists(folder) = False Then
                ' The prefix folder is created on the first category save for any page that maps
                ' to it.
                System.IO.Directory.CreateDirectory(folder)
            End If

            Dim enc As Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
            Dim filePath As String = folder & "\" & pageText & ".dat"
            Using writer As New StreamWriter(filePath, False, enc)
                writer.Write(content)

            End Using

        Catch ex As Exception
        End Try

    End Sub
    Public Sub DeletePageCategory(ByVal pageNo As Integer)

        Dim pageText As String
        Dim folder As Object

        If ReadOnlyMode = True Then Exit Sub
        pageText = pageNo.ToString("00000")
        ' folder is built the same way as in SavePageCategory, with a backslash between
        ' CategoryFolder and the prefix.
        folder = CategoryFolder & "\" & PageCache.FolderPrefix(pageNo)

        If System.IO.Directory.Exists(folder) = True Then

            ' The file name is appended straight after the prefix here, with no separator between
            ' them.
            If System.IO.File.Exists(folder & pageText & ".dat") = True Then
                DeleteFile(folder & pageText & ".dat")
            End If
            ' As with page files, the prefix folder is removed recursively once CountEntries finds
            ' it empty.
            If PageCache.CountEntries(folder) <= 0 Then
                System.IO.Directory.Delete(folder, True)
            End If

        End If

    End Sub
    Public Sub SaveBunruiMaster(ByVal folder As String, ByVal content As String)

        Dim filePath As String
        Dim enc As Text.Encoding
        If ReadOnlyMode = True Then Exit Sub
        ' Each folder holds one master file with this fixed name. WriteAllText replaces any
        ' earlier content.
        filePath = folder & "\BUNRUI.MST"
        enc = System.Text.Encoding.GetEncoding("Shift_JIS")
        ' Errors from the write are swallowed, and the caller is not told.
        Try
            System.IO.File.WriteAllText(filePath, content, enc)
        Catch ex As Exception
        End Try

    End Sub

End Module
End Namespace
