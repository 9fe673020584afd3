Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Text

Namespace App
Partial Public Class MainForm
    Inherits MouldingForm

    '' <Summary>
    ''　タイマーから自動的にメモを保存したい場合とフォーカスをテキストボックスから外したときなどに呼び出し
    '' </Summary>
    '' <param name="forceOverwrite"> forceOverwrite = Trueの時は必ず上書き </param>
    Public Sub SavePage(Optional ByVal forceOverwrite As Boolean = False)
        ' Saving is skipped whenever _editorReady is False, which OpenPage keeps during a page
        ' load so that a half-loaded box is never written over the page file.
        If _editorReady Then
            '初回saveじゃないとき、ソフト起動から本編に来たときは強制上書き
            Try
                ' The whole box is stored as RTF for the current page. forceOverwrite is passed
                ' straight through, so its effect depends on PageFiles.SavePageRichText.
                PageFiles.SavePageRichText(AppSettings.CurrentPage, AppSettings.MemoFolder, MemoBox, forceOverwrite)
                'schedule以外の場合
                If AppSettings.ContentsSortMode = 2 And AppSettings.ContentsTitleMode = 1 Then
                    'Scheduleの場合は保存処理をしない
                Else
                    'コレよりも上に持っていくと２回書込をしてしまう
                    Dim pageIndex As Integer = Me.FindContentsNote

                    ' The title shown in the contents grid is the text of the memo's first line.
                    ' An empty box has no lines, so it gives an empty title instead of an index
                    ' error.
                    Dim firstLine As String = ""
                    If MemoBox.Lines.Length = 0 Then
                        firstLine = ""
                    Else
                        firstLine = MemoBox.Lines(0).ToString
                    End If

                    'メモの書き込み
                    'ファイルパス、１行目第１段を保存
                    If pageIndex > -1 Then PageCache.OpenNotes(pageIndex).UpdateGridTitle(AppSettings.CurrentPage, firstLine)
                End If
            Catch ex As IO.IOException
                ' Any IO failure is reported as this fixed message, which says the page could not
                ' be updated and asks the user to check whether another application has it open.
                ' Other exceptions show their full text. Neither kind stops the note refresh
                ' below.
                PageCache.ShowMessage(1, AppSettings.CurrentPage & "ページの更新は出来ませんでした。" & vbNewLine & "他のアプリケーションで開かれていないか確認して下さい。")
            Catch ex As Exception
                PageCache.ShowMessage(1, ex.ToString)
            End Try
            '該当ページのブックマークがビジブルであればフォーカスをとり、テキストの変更をしてそのページのものを表示する
            If IsNothing(PageCache.OpenNotes) Then
            Else

                ' Each open note that is visible and shows the page just saved gets the memo's
                ' current RTF, so the notes and the editor stay in step.
                Dim i As Object
                For i = 0 To UBound(PageCache.OpenNotes)
                    If PageCache.OpenNotes(i).Visible AndAlso PageCache.OpenNotes(i).CurrentNote.PageNumber = AppSettings.CurrentPage Then
                        PageCache.OpenNotes(i).ApplyRtf(MemoBox)
                    End If
                Next
            End If
        End If
    End Sub


    ''' <summary>
    ''' Applies the colour currently on MarkerButton to the selection, so the last colour picked can
    ''' be reused with one click.
    ''' </summary>
    Private Sub ApplyHighlightColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles MarkerButton.Click
        MemoBox.SelectionBackColor = MarkerButton.BackColor
        MemoBox.Focus()
    End Sub

    ''' <summary>
    ''' HideSelection is turned off so the selected text stays highlighted while the modal colour
    ''' dialog has focus.
    ''' </summary>
    Private Sub ChooseHighlightColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles MarkerColorButton.Click
        MemoBox.HideSelection = False
        My.Forms.ColorSetForm.SetTarget(MarkerButton)
        My.Forms.ColorSetForm.ShowDialog()
        ' The colour is applied only when _applyColorAfterDialog is True. That flag is not set
        ' here, so the dialog or other code decides whether choosing a colour also paints the
        ' selection.
        If _applyColorAfterDialog = True Then
            MemoBox.SelectionBackColor = MarkerButton.BackColor
            MemoBox.Focus()
        End If
        MarkerColorButton.ResetRequested = True
    End Sub

    Private Sub ClearHighlight(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearMarkerButton.Click
        ' Works on the selection's RTF text, not on its properties. Any control word matched by
        ' the pattern is removed, and the edited RTF is written back in place of the selection.
        MemoBox.SelectedRtf = Regex.Replace(MemoBox.SelectedRtf, "\\[h^\\]ighlight[0-9]* |\\[h^\\]ighlight[0-9]*", "")
        MemoBox.Focus()
    End Sub
    Private Sub AlignLeft(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlignLeftButton.Click
        MemoBox.SelectionAlignment = HorizontalAlignment.Left
        MemoBox.Focus()
    End Sub

    Private Sub AlignCenter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlignCenterButton.Click
        MemoBox.SelectionAlignment = HorizontalAlignment.Center
        MemoBox.Focus()
    End Sub

    Private Sub AlignRight(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlignRightButton.Click
        MemoBox.SelectionAlignment = HorizontalAlignment.Right
        MemoBox.Focus()
    End Sub

    ''' <summary>
    ''' Focus is given back to the memo first so the selection the font will be applied to is still
    ''' active.
    ''' </summary>
    Private Sub ChooseFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles FontButton.Click
        MemoBox.Focus()
        Dim fd As New FontDialog
        '文字の大きさ
        fd.MaxSize = 72 'フォントサイズの上限
        ' Sizes the user can pick are limited to 6 through 72 points.
        fd.MinSize = 6 'フォントサイズの下限
        fd.FontMustExist = True 'ユーザーが存在しないフォントやスタイルを指定した場合にエラーメッセージを表示(False : せず)
        fd.AllowVerticalFonts = False '縦書きフォントの表示(False : 表示しない)
        fd.ShowColor = True '色の選択可否(True : 可)
        fd.ShowEffects = True '取消線、下線、文字色の指定の可否(True : する)
        fd.FixedPitchOnly = False '等幅フォントのみを選択できるようにする(True :  する)
        fd.AllowVectorFonts = True
        ' Any result other than Cancel applies the choice. A new Font is built from only the
        ' family, size and style, and the dialog's colour is applied separately as the selection
        ' colour.
        If fd.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Dim knj As New Font(fd.Font.FontFamily, fd.Font.Size, fd.Font.Style)
            MemoBox.SelectionFont = knj
            MemoBox.SelectionColor = fd.Color
        End If
        FontButton.ResetRequested = True


    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when wired up or called elsewhere. It stops at
    ''' UpperPageLimit, and unlike PreviousPageClick its partner below never goes below page 1.
    ''' </summary>
    Private Sub GoToNextPage(ByVal sender As Object, ByVal e As System.EventArgs)
        If AppSettings.UpperPageLimit > AppSettings.CurrentPage Then
            AppSettings.CurrentPage += 1
            PageNumberBox.Text = "- " & AppSettings.CurrentPage & " -"
            ' Page numbers are zero-padded to five digits to build the path: page 42 becomes
            ' "00042", placed after the memo folder and the prefix PageCache.FolderPrefix returns
            ' for that page.
            Dim pageNumber As String = AppSettings.CurrentPage.ToString("00000")
            Dim pagePath As String = AppSettings.MemoFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber
            OpenPage(MemoBox, pagePath)
            RefreshFileList(AppSettings.CurrentPage)
        End If
    End Sub

    ''' <summary>
    ''' Stops at page 1. So from page 1 this does nothing, while PreviousPageClick would move on to
    ''' page 0, the contents page.
    ''' </summary>
    Private Sub GoToPreviousPage(ByVal sender As Object, ByVal e As System.EventArgs)
        If AppSettings.CurrentPage > 1 Then
            AppSettings.CurrentPage -= 1
            PageNumberBox.Text = "- " & AppSettings.CurrentPage & " -"
            Dim pageNumber As String = AppSettings.CurrentPage.ToString("00000")
            Dim pagePath As String = AppSettings.MemoFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber
            OpenPage(MemoBox, pagePath)
            RefreshFileList(AppSettings.CurrentPage)
        End If
    End Sub

    ''' <summary>
    ''' The shared loader used by every navigation method. Callers set CurrentPage and the page
    ''' number box first, then call this with the page's path without extension, then call
    ''' RefreshFileList.
    ''' </summary>
    Public Sub OpenPage(ByRef richBox As PrintableRichTextBox, ByVal pagePath As String)
        SetViewMode(AppSettings.CurrentPage)
        Try
            ' Turning _editorReady off blocks SavePage while the box is being filled, so loading a
            ' page never saves the loaded or cleared text back.
            _editorReady = False
            'テキストの位置は左に初期化
            richBox.SelectionAlignment = HorizontalAlignment.Left

            ' Pages above 0 load their file and category. Page 0 is the contents page, which shows
            ' the grid and has no memo file loaded.
            If AppSettings.CurrentPage > 0 Then
                'RTFファイルが見つかれば読み込み、無かったら空にする
                LoadPageFile(richBox, pagePath)
                ' In read-only mode the category text is also copied to the base form's label, but
                ' only when ShowCategory is on.
                PageCache.LoadPageCategory(CategoryComboBox, AppSettings.CurrentPage)
                If AppSettings.ReadOnlyMode Then
                    If AppSettings.ShowCategory Then MyBase.ReadOnlyLabel3.Text = Me.CategoryComboBox.Text
                End If
            Else
                ' Page 0 fills the contents grid and switches the view to mode 0.
                PageCache.RefreshGrid(Me.ContentsGrid, 0)
                SetViewMode(0)
                RefreshGridRows()
            End If
            'ブックマークのカラーを取得
            UpdateIndexButtons()
            'メモの自動書込実行可能
            _editorReady = True
            '読み込み後、書き込み範囲外となったテキストを削除されないようにする
            MemoBox.Modified = False
        Catch ex As Exception
            ' Load errors are rethrown after _editorReady has been left False, so automatic saving
            ' stays off until a later load succeeds.
            Throw ex
        End Try
    End Sub

    '' <Summary>
    ''　RTFファイルとTXTファイルに対する読込処理
    '' </Summary>
    Public Sub LoadPageFile(ByRef richBox As PrintableRichTextBox, ByVal pagePath As String)
        'ロード中の表示
        ReadLamp.Visible = True
        ' Refresh forces the lamp to paint at once, because the synchronous load below would
        ' otherwise block painting until it finished.
        ReadLamp.Refresh()
        Try
            ' The .rtf file takes priority: when both an .rtf and a .txt exist for a page, only
            ' the .rtf is read. When neither exists, the box is cleared.
            If File.Exists(pagePath & ".rtf") Then
                Try
                    richBox.Rtf = AppSettings.ReadFileShiftJis(pagePath & ".rtf")
                Catch ex As Exception
                    ' When the direct read fails in read-only mode, the error is swallowed and the
                    ' box keeps whatever it showed before. Otherwise the file is copied into the
                    ' work folder and read from that copy.
                    If AppSettings.ReadOnlyMode = True Then
                    Else
                        Try
                            'ファイルコピー処理の追加
                            File.Copy(pagePath & ".rtf", AppSettings.WorkFolder & "tmp.rtf", True)
                            richBox.Rtf = AppSettings.ReadFileShiftJis(AppSettings.WorkFolder & "\tmp.rtf")
                        Catch exx As Exception
                            Throw exx
                        End Try
                    End If
                End Try

            ElseIf File.Exists(pagePath & ".txt") Then
                ' Plain-text pages are loaded as unformatted text, with the same copy-and-retry
                ' fallback as the RTF branch.
                Try
                    richBox.LoadFile(pagePath & ".txt", RichTextBoxStreamType.PlainText)
                Catch ex As Exception
                    If AppSettings.ReadOnlyMode = True Then
                    Else
                        Try
                            'ファイルコピー処理の追加
                            File.Copy(pagePath & ".txt", AppSettings.WorkFolder & "tmp.txt", True)
                            richBox.LoadFile(AppSettings.WorkFolder & "tmp.txt", RichTextBoxStreamType.PlainText)
                        Catch exx As Exception
                            Throw exx
                        End Try
                    End If
                End Try
            Else
                richBox.Text = ""
            End If
        Catch ex As Exception
            Throw ex
        End Try
        ReadLamp.Visible = False
        ReadLamp.Refresh()
    End Sub

    ''' <summary>
    ''' Hides the attachment area and its folder button when the page has no attachments. Otherwise
    ''' it shows them and selects the first item, then asks LayoutControls to reflow the form.
    ''' </summary>
    Private Sub UpdateListState()
        If AttachmentList.Items.Count = 0 Then
            If AttachmentFolderButton.Visible Then AttachmentFolderButton.Visible = False
            AttachmentLayout.Visible = False
        Else
            If AttachmentFolderButton.Visible = False Then AttachmentFolderButton.Visible = True
            AttachmentLayout.Visible = True
            AttachmentList.SetSelected(0, True)
        End If
        LayoutControls()

    End Sub


    ''' <summary>
    ''' A name that holds no backslash is taken as an attachment of the current page. For example,
    ''' "a.pdf" on page 7 resolves to the attachment folder, the folder prefix, "00007\" and then
    ''' "a.pdf".
    ''' </summary>
    Public Sub OpenFileExternally(ByVal fileName As String)

        'パス入り文字か確認
        If IsNothing(fileName) Then Exit Sub
        Dim fullPath As String = ""
        Dim executable As StringBuilder
        Dim pageNumber As String = AppSettings.CurrentPage.ToString("00000")
        If fileName.Contains("\") Then
            fullPath = fileName
        Else
            fullPath = AppSettings.AttachmentFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber & "\" & fileName
        End If

        executable = New StringBuilder(255)
        Try
            If File.Exists(fullPath) Then
                ' FindExecutable reports success with values above 32. So an existing file is
                ' started only when Windows finds an executable associated with it, and otherwise
                ' nothing happens.
                If 32 < FindExecutable(fullPath, Nothing, executable) Then
                    'ファイルが存在する
                    Diagnostics.Process.Start(fullPath)
                End If
            Else
                '   ファイルがないと出来ない
                Diagnostics.Process.Start(fullPath)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <Summary>
    ''''Drag Drop Option 
    ''' </Summary>
    Private Sub HandleDragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles AttachmentList.DragDrop
        ' Every dropped path is imported into the current page's attachments, and then the list
        ' and the note attachments are refreshed once.
        Dim droppedFiles As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop, False), String())

        For Each droppedPath As String In droppedFiles
            PageFiles.ImportAttachment(AppSettings.CurrentPage, droppedPath)
        Next
        Me.RefreshFileList(AppSettings.CurrentPage)
        UpdateNoteAttachments()
    End Sub
    Private Sub HandleMemoDragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles MemoBox.DragDrop
        ' The effect is set to None so that the rich text box does not take the drop as content.
        ' The files are imported as attachments, exactly as in the list's handler.
        e.Effect = DragDropEffects.None
        Dim droppedFiles As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop, False), String())

        For Each droppedPath As String In droppedFiles
            PageFiles.ImportAttachment(AppSettings.CurrentPage, droppedPath)
        Next
        Me.RefreshFileList(AppSettings.CurrentPage)
        UpdateNoteAttachments()
    End Sub
    Private Sub HandleDragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles AttachmentList.DragEnter
        ' Only file drops are accepted, as a copy. Anything else, such as dragged text, is
        ' refused.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub HandleMemoDragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles MemoBox.DragEnter
        Me.Cursor = Cursors.Cross
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The extension is upper-cased, so ".url" and ".Lnk" also match. Shortcuts and URL files go
    ''' through OpenItemPath, which starts them without the association check that
    ''' OpenFileExternally makes.
    ''' </summary>
    Private Sub OpenSelectedItem(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttachmentList.DoubleClick
        If Not IsNothing(AttachmentList.SelectedItem) Then
            Dim item As Object = AttachmentList.SelectedItem
            Dim Extension As String = IO.Path.GetExtension(item).ToUpper
            Select Case Extension
                Case ".URL"
                    Me.OpenItemPath(item)
                Case ".LNK"
                    Me.OpenItemPath(item)
                Case Else
                    OpenFileExternally(item)
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Resolves the name in the same way as OpenFileExternally, but starts it without checking that
    ''' it exists or has an associated executable. Start errors are not caught here.
    ''' </summary>
    Public Sub OpenItemPath(ByVal fileName As String)
        'パス入り文字か確認
        If IsNothing(fileName) Then Exit Sub
        Dim fullPath As String = ""
        Dim pageNumber As String = AppSettings.CurrentPage.ToString("00000")
        If fileName.Contains("\") Then
            fullPath = fileName
        Else
            fullPath = AppSettings.AttachmentFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber & "\" & fileName
        End If
        Diagnostics.Process.Start(fullPath)
    End Sub
    Public Sub OpenItemPathDirect(ByVal fileName As String)
        'パス入り文字か確認
        If IsNothing(fileName) Then Exit Sub
        Dim fullPath As String = ""
        Dim pageNumber As String = AppSettings.CurrentPage.ToString("00000")
        If fileName.Contains("\") Then
            fullPath = fileName
        Else
            fullPath = AppSettings.AttachmentFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber & "\" & fileName
        End If
        Diagnostics.Process.Start(fullPath)
    End Sub
    ''' <summary>
    ''' Lists the names, without paths, of both files and subfolders in the page's attachment
    ''' folder. A missing folder gives an empty list. Either way, UpdateListState then sets what is
    ''' visible.
    ''' </summary>
    Public Sub RefreshFileList(ByVal pageNo As Integer)
        'Relationalファイル一覧を表示させる
        Dim folderPath As String
        Dim pageNumber As String = pageNo.ToString("00000")
        folderPath = AppSettings.AttachmentFolder & PageCache.FolderPrefix(pageNo) & pageNumber
        Me.AttachmentList.Items.Clear()
        If IO.Directory.Exists(folderPath) = True Then

            Dim entry As String
            For Each entry In IO.Directory.GetFileSystemEntries(folderPath)
                AttachmentList.Items.Add(Path.GetFileName(entry))
            Next
        End If
        UpdateListState()
    End Sub

    Private Sub HandleListKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles AttachmentList.KeyDown
        ' When the list has items, every key press runs DeleteEmptyPage and UpdateListState, not
        ' only Delete.
        If AttachmentList.Items.Count > 0 Then
            If e.KeyCode = Keys.Delete Then
                'スケジュールの場合は編集ボタンが無くなったので、デリートキー操作でぶっ壊れる
                If AppSettings.ReadOnlyMode Then Exit Sub

                If Not IsNothing(AttachmentList.SelectedItem) Then
                    ' The entry is removed from the list only when the file deletion reports
                    ' success.
                    If PageFiles.DeleteAttachment(AttachmentList.SelectedItem.ToString, AppSettings.CurrentPage) = True Then
                        Me.AttachmentList.Items.Remove(AttachmentList.SelectedItem.ToString)
                    End If
                    Dim pageNumber As String = AppSettings.CurrentPage.ToString("00000")
                    ' After a deletion, an empty page folder is removed. If its prefix folder then
                    ' has no entries either, that folder is removed recursively as well.
                    If PageCache.CountEntries(AppSettings.AttachmentFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber) = 0 Then
                        PageCache.DeleteFolder(AppSettings.AttachmentFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber)
                    End If

                    If PageCache.CountEntries(AppSettings.AttachmentFolder & PageCache.FolderPrefix(AppSettings.CurrentPage)) <= 0 Then
                        Directory.Delete(AppSettings.AttachmentFolder & PageCache.FolderPrefix(AppSettings.CurrentPage), True)
                    End If
                End If
            End If
            DeleteEmptyPage(AppSettings.CurrentPage)
            UpdateListState()
        End If

    End Sub

    ''' <summary>
    ''' Opens the page's attachment folder in the shell, but only if the folder exists.
    ''' </summary>
    Private Sub OpenAttachmentFolder(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttachmentFolderButton.Click
        Dim pageNumber As String = AppSettings.CurrentPage.ToString("00000")
        If Directory.Exists(AppSettings.AttachmentFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber) = True Then
            Diagnostics.Process.Start(AppSettings.AttachmentFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber)
        End If
    End Sub

    ''' <summary>
    ''' Can go down to page 0, which OpenPage shows as the contents grid. Nothing happens once the
    ''' current page is 0.
    ''' </summary>
    Public Sub PreviousPageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreviousPageButton.Click
        If AppSettings.CurrentPage > 0 Then
            AppSettings.CurrentPage -= 1
            PageNumberBox.Text = "- " & AppSettings.CurrentPage & " -"
            Dim pageNumber As String = AppSettings.CurrentPage.ToString("00000")
            Dim pagePath As String = AppSettings.MemoFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber
            OpenPage(MemoBox, pagePath)
            RefreshFileList(AppSettings.CurrentPage)
        End If

    End Sub

    ''' <summary>
    ''' Pages never go beyond UpperPageLimit. At that limit the click does nothing.
    ''' </summary>
    Public Sub NextPageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NextPageButton.Click
        If AppSettings.UpperPageLimit > AppSettings.CurrentPage Then
            AppSettings.CurrentPage += 1
            PageNumberBox.Text = "- " & AppSettings.CurrentPage & " -"
            Dim pageNumber As String = AppSettings.CurrentPage.ToString("00000")
            Dim pagePath As String = AppSettings.MemoFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber
            OpenPage(MemoBox, pagePath)
            RefreshFileList(AppSettings.CurrentPage)
        End If

    End Sub

    ''' <summary>
    ''' When the app is both resident and set to fast open, the form is only hidden so it can be
    ''' shown again quickly. Otherwise it is closed.
    ''' </summary>
    Private Sub HideOrClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        If (AppSettings.IsResident = True) And (AppSettings.FastOpen = True) Then
            Me.Visible = False
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Jumps to page 0, the contents page, from any page above 0.
    ''' </summary>
    Public Sub ContentsPageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContentsButton.Click
        If 0 < AppSettings.CurrentPage Then
            AppSettings.CurrentPage = 0
            PageNumberBox.Text = "- " & AppSettings.CurrentPage & " -"
            Dim pageNumber As String = AppSettings.CurrentPage.ToString("00000")
            Dim pagePath As String = AppSettings.MemoFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber
            OpenPage(MemoBox, pagePath)
            RefreshFileList(AppSettings.CurrentPage)
        End If
    End Sub

    ''' <summary>
    ''' Picks the newest page from two sources: the highest .txt memo in the highest-sorting memo
    ''' subfolder, and the highest page folder in the highest-sorting attachment subfolder. The
    ''' larger one is used. For example, memo 12 and folder 15 give page 15.
    ''' </summary>
    Public Sub LoadLatestPage(ByVal sender As Object, ByVal e As System.EventArgs) Handles LastPageButton.Click
        Try
            Dim memoMax As Integer = -1
            Dim folderMax As Integer = -1

            ' Array.Sort orders these paths as strings, so the last one is the highest only while
            ' names of equal width sort in numeric order.
            Dim memoFolders As String() = AppSettings.GetNumericSubfolders(AppSettings.MemoFolder, True)
            Dim lastMemoFolder As String = ""
            If memoFolders.Length > 0 Then
                Array.Sort(memoFolders)
                lastMemoFolder = memoFolders(memoFolders.Length - 1)

                ' Only .txt files are looked at here. A subfolder that holds only .rtf pages
                ' leaves memoMax at -1.
                Dim memoFiles As String() = AppSettings.ListTextFilePaths(lastMemoFolder, "*" & ".txt")
                If memoFiles.Length = 0 Then
                Else
                    Array.Sort(memoFiles)
                    Dim lastMemoFile As String = memoFiles(memoFiles.Length - 1)
                    lastMemoFile = lastMemoFile.Replace(".txt", "")

                    ' After ".txt" is stripped, the file name, for example "00012", is converted
                    ' implicitly to the integer 12.
                    memoMax = Path.GetFileName(lastMemoFile)
                End If
            End If

            Dim archiveFolders As String() = AppSettings.GetNumericSubfolders(AppSettings.AttachmentFolder, True)
            Dim lastArchiveFolder As String = ""
            If archiveFolders.Length > 0 Then
                Array.Sort(archiveFolders)
                lastArchiveFolder = archiveFolders(archiveFolders.Length - 1)

                Dim pageFolders As String() = AppSettings.GetNumericSubfolders(lastArchiveFolder, True)
                If pageFolders.Length = 0 Then
                Else
                    Array.Sort(pageFolders)
                    Dim lastPageFolder As String = pageFolders(pageFolders.Length - 1)

                    '再改良部分
                    folderMax = Path.GetFileName(lastPageFolder)
                End If
            End If

            ' -1 means that source found nothing. When both are -1, the method falls back to page
            ' 1.
            If memoMax <> -1 Or folderMax <> -1 Then
                'スケジュールでない時だけmax値をメモとツリーで揃える
                If memoMax > folderMax Then
                    AppSettings.CurrentPage = memoMax
                Else
                    AppSettings.CurrentPage = folderMax
                End If

                PageNumberBox.Text = "- " & AppSettings.CurrentPage & " -"
                Dim pageNumber As String = AppSettings.CurrentPage.ToString("00000")
                Dim pagePath As String = AppSettings.MemoFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber
                OpenPage(MemoBox, pagePath)
                RefreshFileList(AppSettings.CurrentPage)
            Else
                ' Any exception in this method is swallowed, so a failed lookup simply leaves the
                ' page as it was.
                AppSettings.CurrentPage = 1
                PageNumberBox.Text = "- " & AppSettings.CurrentPage & " -"
                Dim pagePath As String = AppSettings.MemoFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & AppSettings.CurrentPage.ToString("00000")
                OpenPage(MemoBox, pagePath)
                RefreshFileList(AppSettings.CurrentPage)
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Reloads only when the page really changes, but always makes the form visible, so the same
    ''' call can also bring a hidden form back.
    ''' </summary>
    Public Sub GoToPage(ByVal pageNo As Integer)
        If AppSettings.CurrentPage <> pageNo Then
            AppSettings.CurrentPage = pageNo
            PageNumberBox.Text = "- " & AppSettings.CurrentPage & " -"
            Dim pageNumber As String = AppSettings.CurrentPage.ToString("00000")
            Dim pagePath As String = AppSettings.MemoFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber
            OpenPage(MemoBox, pagePath)
            RefreshFileList(AppSettings.CurrentPage)
        End If
        If Not Me.Visible = True Then Me.Visible = True
    End Sub
    ''' <summary>
    ''' Unlike GoToPage, this always reloads, even when pageNo is already the current page. It does
    ''' not change the form's visibility.
    ''' </summary>
    Public Sub ShowPage(ByVal pageNo As Integer)
        AppSettings.CurrentPage = pageNo
        PageNumberBox.Text = "- " & AppSettings.CurrentPage & " -"
        Dim pageNumber As String = AppSettings.CurrentPage.ToString("00000")
        Dim pagePath As String = AppSettings.MemoFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber
        OpenPage(MemoBox, pagePath)
        RefreshFileList(AppSettings.CurrentPage)
    End Sub

    ''' <summary>
    ''' Deletes the stored files of a page only when all three are true: the editor is empty, the
    ''' stored file reads back as empty, and the attachment folder has no entries.
    ''' </summary>
    Private Sub DeleteEmptyPage(ByVal pageNo As Integer)
        Dim pageNumber As String = pageNo.ToString("00000")
        Dim pagePath As String = AppSettings.MemoFolder & PageCache.FolderPrefix(pageNo) & pageNumber
        If MemoBox.Text = "" Then
        Else
            Exit Sub
        End If
        ' The file is reloaded into a throwaway box so that the check looks at the stored content
        ' without touching MemoBox.
        Using tempBox As PrintableRichTextBox = New PrintableRichTextBox
            LoadPageFile(tempBox, pagePath)
            ' Mono's RichTextBox reads an empty page's RTF back as one line feed.
            If tempBox.Text = "" Or tempBox.Text = vbLf Then
            Else
                Exit Sub
            End If
        End Using
        Dim attachmentFolder As String = AppSettings.AttachmentFolder & PageCache.FolderPrefix(pageNo) & pageNumber
        ' Any attachment entry keeps the page.
        If PageCache.CountEntries(attachmentFolder) > 0 Then Exit Sub

        PageFiles.DeletePageFiles(pageNo)
    End Sub

    ''' <summary>
    ''' An answer of vbNo from message 10 cancels the deletion. Any other answer deletes the page's
    ''' files and its category.
    ''' </summary>
    Private Sub DeleteCurrentPage(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteMemoButton.Click
        Dim answer As Integer = PageCache.ShowMessage(10, "")
        If answer = vbNo Then
            DeleteMemoButton.ResetRequested = True
        Else
            PageFiles.DeletePageFiles(AppSettings.CurrentPage)
            Dim pageNumber As String = AppSettings.CurrentPage.ToString("00000")
            Dim pagePath As String = AppSettings.MemoFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & pageNumber
            ' Reloading after the deletion leaves the box empty or showing whatever file remains.
            ' Open notes that show this page are then refreshed from it, along with their
            ' attachment display.
            OpenPage(MemoBox, pagePath)

            RefreshFileList(AppSettings.CurrentPage)
            If Not IsNothing(PageCache.OpenNotes) Then

                Dim index As Object
                For index = 0 To UBound(PageCache.OpenNotes)
                    If PageCache.OpenNotes(index).Visible AndAlso PageCache.OpenNotes(index).CurrentNote.PageNumber = AppSettings.CurrentPage Then
                        PageCache.OpenNotes(index).ApplyRtf(MemoBox)
                        PageCache.OpenNotes(index).UpdateAttachmentVisibility()
                    End If
                Next
            End If
            PageFiles.DeletePageCategory(AppSettings.CurrentPage)

            PageCache.LoadPageCategory(CategoryComboBox, AppSettings.CurrentPage)

            DeleteMemoButton.ResetRequested = True
        End If
    End Sub


    ''' <summary>
    ''' The saved position, size and option are restored only when the window is not already
    ''' showing, so a window the user has moved stays where it is.
    ''' </summary>
    Private Sub ShowSearchWindow(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchButton.Click
        If My.Forms.SearchForm.Visible = True Then
        Else
            My.Forms.SearchForm.Top = AppSettings.FindTop
            My.Forms.SearchForm.Left = AppSettings.FindLeft
            My.Forms.SearchForm.Height = AppSettings.FindHeight
            My.Forms.SearchForm.Width = AppSettings.FindWidth
            My.Forms.SearchForm.FindOptionCheck.Checked = AppSettings.FindOption
        End If
        ' Setting TopMost on and then off again brings the window to the front without keeping it
        ' above other windows.
        My.Forms.SearchForm.TopMost = True
        My.Forms.SearchForm.Show()
        My.Forms.SearchForm.TopMost = False
    End Sub

    ''' <summary>
    ''' The first pass lays out bookmark buttons for other pages, narrow at Left 3, and hides unused
    ''' ones. The second pass draws the current page's buttons wider at Left 2 and brings them to
    ''' the front last, so they sit on top.
    ''' </summary>
    Public Sub UpdateIndexButtons()
        Dim i As Integer
        For i = 0 To IndexButtons.Length - 1
            ' A Number of -1 marks an unused bookmark. Its button is hidden, but its label text is
            ' still refreshed.
            If PageCache.Bookmarks(i).Number <> AppSettings.CurrentPage Then
                If PageCache.Bookmarks(i).Number > -1 Then
                    IndexButtons(i).BackColor = AppSettings.ParseColor(PageCache.Bookmarks(i).Color)
                    IndexButtons(i).Left = 3
                    IndexButtons(i).Width = 17
                    IndexButtons(i).BringToFront()
                    IndexButtons(i).Visible = True
                    IndexButtons(i).Text = InsertLineBreaks(AppSettings.EmptyIfNull(PageCache.Bookmarks(i).Label))
                Else
                    IndexButtons(i).Visible = False
                    IndexButtons(i).Text = InsertLineBreaks(AppSettings.EmptyIfNull(PageCache.Bookmarks(i).Label))
                End If
            End If

        Next
        For i = 0 To IndexButtons.Length - 1
            If PageCache.Bookmarks(i).Number = AppSettings.CurrentPage Then
                IndexButtons(i).BackColor = AppSettings.ParseColor(PageCache.Bookmarks(i).Color)
                IndexButtons(i).Left = 2
                IndexButtons(i).Width = 20
                IndexButtons(i).BringToFront()
                IndexButtons(i).Visible = True
                IndexButtons(i).Text = InsertLineBreaks(AppSettings.EmptyIfNull(PageCache.Bookmarks(i).Label))
            End If
        Next

        ' The memo frame takes the colour of the first bookmark for the current page, or white
        ' when the page has no bookmark.
        Dim found As Boolean = False
        For i = 0 To IndexButtons.Length - 1
            If PageCache.Bookmarks(i).Number = AppSettings.CurrentPage Then
                MemoFrame.BackColor = AppSettings.ParseColor(PageCache.Bookmarks(i).Color)
                found = True
                Exit For
            End If
        Next
        If found = False Then
            MemoFrame.BackColor = Color.White
        End If

        For i = 0 To IndexButtons.Length - 1
            ' Brightness is scaled to 0–100, and 48 or below gets white text. Pure red has
            ' brightness 0.5, which gives 50 and black text. Grey 64,64,64 gives about 25 and
            ' white text.
            If CInt(IndexButtons(i).BackColor.GetBrightness * 100) <= 48 Then
                IndexButtons(i).ForeColor = Color.White
            Else
                IndexButtons(i).ForeColor = Color.Black
            End If
        Next

    End Sub

    Private Sub ShowSettingsDialog(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingsButton.Click
        My.Forms.OptionsForm.ShowDialog()
        SettingsButton.ResetRequested = True
    End Sub

    ''' <summary>
    ''' Edits the label of the first button, scanning indices 0 through 19, that has a
    ''' ContextMenuStrip assigned.
    ''' </summary>
    Private Sub EditButtonLabel(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditTabMenuItem.Click
        Dim buttonIndex As Integer = 0

        Do
            If Not IsNothing(IndexButtons(buttonIndex).ContextMenuStrip) Then
                Exit Do
            End If
            buttonIndex += 1
        Loop Until buttonIndex > 19

        Dim editForm As New ValueEditForm
        editForm.Confirmed = False
        ' The label is replaced and the buttons redrawn only when the edit form reports Confirmed.
        editForm.SetInitialValue(PageCache.Bookmarks(buttonIndex).Label, 10)
        editForm.ShowDialog()
        If editForm.Confirmed = True Then
            PageCache.Bookmarks(buttonIndex).Label = editForm.EditedValue
            UpdateIndexButtons()
        End If
        editForm.Dispose()
    End Sub
    ''' <summary>
    ''' Unlike EditButtonLabel, this does not stop at the first match. Every button among the 20
    ''' that has a ContextMenuStrip has its bookmark cleared to -1.
    ''' </summary>
    Private Sub ClearButtonAssignments(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveTabMenuItem.Click
        Dim buttonIndex As Integer = 0
        Do
            If Not IsNothing(IndexButtons(buttonIndex).ContextMenuStrip) Then
                PageCache.Bookmarks(buttonIndex).Number = -1
            End If
            buttonIndex += 1
        Loop Until buttonIndex > 19

        UpdateIndexButtons()
    End Sub

    Private Sub ArrangeButtons(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArrangeTabsMenuItem.Click
        ' The tops are sorted together with the button indices, so order lists the buttons from
        ' top to bottom as they now stand.
        Dim tops(IndexButtons.Length - 1) As Integer
        Dim order(IndexButtons.Length - 1) As Integer
        Dim boxIndex As Integer
        For boxIndex = 0 To IndexButtons.Length - 1
            tops(boxIndex) = IndexButtons(boxIndex).Top
            order(boxIndex) = boxIndex
        Next
        Array.Sort(tops, order)

        Dim maxTop As Integer
        Dim nextTop As Integer = 56
        Dim slot As Integer = 0
        '変更部分
        '以下の値は非表示のブックマークに影響する
        maxTop = Screen.GetWorkingArea(Me).Height - 180

        For boxIndex = 0 To 19
            If PageCache.Bookmarks(order(boxIndex)).Number > -1 Then
                nextTop = 56 + slot * IndexButtons(0).Height
                IndexButtons(order(boxIndex)).Top = nextTop
                ' The slot advances only while the next button still fits. In the 600-pixel
                ' example, every used button from the tenth on stays at 416, stacked on the last
                ' slot.
                If maxTop >= nextTop + IndexButtons(0).Height Then
                    slot += 1
                End If

            End If
        Next
        ' Only bookmarks in use are repositioned. Unused buttons keep their tops, and
        ' LayoutControls reflows the rest of the form.
        LayoutControls()
    End Sub

End Class
End Namespace
