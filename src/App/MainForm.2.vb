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
        If _editorReady Then
            Dim pageText As String = ""
            Dim folderText As String = ""
            Dim editor As PrintableRichTextBox = DescriptionLabel
            '初回saveじゃないとき、ソフト起動から本編に来たときは強制上書き
            Try
                PageFiles.SavePageRichText(AppSettings.MinPageNumber, AppSettings.DataRootFolder, editor, forceOverwrite)
                'schedule以外の場合
                If AppSettings.PendingChanges = 2 And AppSettings.RetryCount = 1 Then
                    'Scheduleの場合は保存処理をしない
                Else
                    'コレよりも上に持っていくと２回書込をしてしまう
                    Dim pageIndex As Integer = Me.FindBlankPage

                    Dim firstLine As String = ""
                    If DescriptionLabel.Lines.Length = 0 Then
                        firstLine = ""
                    Else
                        firstLine = DescriptionLabel.Lines(0).ToString
                    End If

                    'メモの書き込み
                    'ファイルパス、１行目第１段を保存
                    If pageIndex > -1 Then PageCache.OpenPages(pageIndex).UpdateGridTitle(AppSettings.MinPageNumber, firstLine)
                End If
            Catch ex As IO.IOException
                PageCache.ShowMessage(1, AppSettings.MinPageNumber & "ページの更新は出来ませんでした。" & vbNewLine & "他のアプリケーションで開かれていないか確認して下さい。")
            Catch ex As Exception
                PageCache.ShowMessage(1, ex.ToString)
            End Try
            '該当ページのブックマークがビジブルであればフォーカスをとり、テキストの変更をしてそのページのものを表示する
            If IsNothing(PageCache.OpenPages) Then
            Else

                Dim records(-1) As PageCache.LayoutRecord
                Dim i As Object
                For i = 0 To UBound(PageCache.OpenPages)
                    If PageCache.OpenPages(i).Visible AndAlso PageCache.OpenPages(i).CurrentNote.Top = AppSettings.MinPageNumber Then
                        PageCache.OpenPages(i).ApplyRtf(DescriptionLabel)
                    End If
                Next
            End If
        End If
    End Sub


    Private Sub ApplyHighlightColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZoomOutButton.Click
        DescriptionLabel.SelectionBackColor = ZoomOutButton.BackColor
        DescriptionLabel.Focus()
    End Sub

    Private Sub ChooseHighlightColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles FitPageButton.Click
        DescriptionLabel.HideSelection = False
        My.Forms.ColorSetForm.SetTarget(ZoomOutButton)
        My.Forms.ColorSetForm.ShowDialog()
        If _applyColorAfterDialog = True Then
            DescriptionLabel.SelectionBackColor = ZoomOutButton.BackColor
            DescriptionLabel.Focus()
        End If
        FitPageButton.ResetRequested = True
    End Sub

    Private Sub ClearHighlight(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZoomInButton.Click
        DescriptionLabel.SelectedRtf = Regex.Replace(DescriptionLabel.SelectedRtf, "\\[h^\\]ighlight[0-9]* |\\[h^\\]ighlight[0-9]*", "")
        DescriptionLabel.Focus()
    End Sub
    Private Sub AlignLeft(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarSaveItem.Click
        DescriptionLabel.SelectionAlignment = HorizontalAlignment.Left
        DescriptionLabel.Focus()
    End Sub

    Private Sub AlignCenter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarPrintItem.Click
        DescriptionLabel.SelectionAlignment = HorizontalAlignment.Center
        DescriptionLabel.Focus()
    End Sub

    Private Sub AlignRight(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarPreviewItem.Click
        DescriptionLabel.SelectionAlignment = HorizontalAlignment.Right
        DescriptionLabel.Focus()
    End Sub

    Private Sub ChooseFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarOpenItem.Click
        DescriptionLabel.Focus()
        Dim fd As New FontDialog
        '文字の大きさ
        fd.MaxSize = 72 'フォントサイズの上限
        fd.MinSize = 6 'フォントサイズの下限
        fd.FontMustExist = True 'ユーザーが存在しないフォントやスタイルを指定した場合にエラーメッセージを表示(False : せず)
        fd.AllowVerticalFonts = False '縦書きフォントの表示(False : 表示しない)
        fd.ShowColor = True '色の選択可否(True : 可)
        fd.ShowEffects = True '取消線、下線、文字色の指定の可否(True : する)
        fd.FixedPitchOnly = False '等幅フォントのみを選択できるようにする(True :  する)
        fd.AllowVectorFonts = True
        If fd.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Dim knj As New Font(fd.Font.FontFamily, fd.Font.Size, fd.Font.Style)
            DescriptionLabel.SelectionFont = knj
            DescriptionLabel.SelectionColor = fd.Color
        End If
        ToolbarOpenItem.ResetRequested = True


    End Sub

    Private Sub GoToNextPage(ByVal sender As Object, ByVal e As System.EventArgs)
        If AppSettings.UpperPageLimit > AppSettings.MinPageNumber Then
            AppSettings.MinPageNumber += 1
            SearchTextBox.Text = "- " & AppSettings.MinPageNumber & " -"
            Dim pageNumber As String = AppSettings.MinPageNumber.ToString("00000")
            Dim pagePath As String = AppSettings.DataRootFolder & PageCache.FolderPrefix(AppSettings.MinPageNumber) & pageNumber
            OpenPage(DescriptionLabel, pagePath)
            RefreshFileList(AppSettings.MinPageNumber)
        End If
    End Sub

    Private Sub GoToPreviousPage(ByVal sender As Object, ByVal e As System.EventArgs)
        If AppSettings.MinPageNumber > 1 Then
            AppSettings.MinPageNumber -= 1
            SearchTextBox.Text = "- " & AppSettings.MinPageNumber & " -"
            Dim pageNumber As String = AppSettings.MinPageNumber.ToString("00000")
            Dim pagePath As String = AppSettings.DataRootFolder & PageCache.FolderPrefix(AppSettings.MinPageNumber) & pageNumber
            OpenPage(DescriptionLabel, pagePath)
            RefreshFileList(AppSettings.MinPageNumber)
        End If
    End Sub

    Public Sub OpenPage(ByRef richBox As PrintableRichTextBox, ByVal pagePath As String)
        SetViewMode(AppSettings.MinPageNumber)
        Try
            _editorReady = False
            'テキストの位置は左に初期化
            richBox.SelectionAlignment = HorizontalAlignment.Left

            If AppSettings.MinPageNumber > 0 Then
                'RTFファイルが見つかれば読み込み、無かったら空にする
                LoadPageFile(richBox, pagePath)
                PageCache.LoadPageCategory(ReadOnlyLabel1, AppSettings.MinPageNumber)
                If AppSettings.ShowToolbar Then
                    If AppSettings.UseDefaultColors Then MyBase.ReadOnlyLabel3.Text = Me.ReadOnlyLabel1.Text
                End If
            Else
                PageCache.RefreshGrid(Me.CellGrid, 0)
                SetViewMode(0)
                RefreshGridRows()
            End If
            'ブックマークのカラーを取得
            UpdateColorButtons()
            'メモの自動書込実行可能
            _editorReady = True
            '読み込み後、書き込み範囲外となったテキストを削除されないようにする
            DescriptionLabel.Modified = False
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '' <Summary>
    ''　RTFファイルとTXTファイルに対する読込処理
    '' </Summary>
    Public Sub LoadPageFile(ByRef richBox As PrintableRichTextBox, ByVal pagePath As String)
        'ロード中の表示
        StatusLabel.Visible = True
        StatusLabel.Refresh()
        Try
            If File.Exists(pagePath & ".rtf") Then
                Try
                    richBox.Rtf = AppSettings.ReadFileShiftJis(pagePath & ".rtf")
                Catch ex As Exception
                    If AppSettings.ShowToolbar = True Then
                    Else
                        Try
                            'ファイルコピー処理の追加
                            File.Copy(pagePath & ".rtf", AppSettings.ExportFolder & "tmp.rtf", True)
                            richBox.Rtf = AppSettings.ReadFileShiftJis(AppSettings.ExportFolder & "\tmp.rtf")
                        Catch exx As Exception
                            Throw exx
                        End Try
                    End If
                End Try

            ElseIf File.Exists(pagePath & ".txt") Then
                Try
                    richBox.LoadFile(pagePath & ".txt", RichTextBoxStreamType.PlainText)
                Catch ex As Exception
                    If AppSettings.ShowToolbar = True Then
                    Else
                        Try
                            'ファイルコピー処理の追加
                            File.Copy(pagePath & ".txt", AppSettings.ExportFolder & "tmp.txt", True)
                            richBox.LoadFile(AppSettings.ExportFolder & "tmp.txt", RichTextBoxStreamType.PlainText)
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
        StatusLabel.Visible = False
        StatusLabel.Refresh()
    End Sub

    Private Sub UpdateListState()
        If PageList.Items.Count = 0 Then
            If ToolbarExitItem.Visible Then ToolbarExitItem.Visible = False
            MainLayout.Visible = False
        Else
            If ToolbarExitItem.Visible = False Then ToolbarExitItem.Visible = True
            MainLayout.Visible = True
            PageList.SetSelected(0, True)
        End If
        LayoutControls()

    End Sub


    Public Sub OpenFileExternally(ByVal fileName As String)

        'パス入り文字か確認
        If IsNothing(fileName) Then Exit Sub
        Dim fullPath As String = ""
        Dim executable As StringBuilder
        Dim pageNumber As String = AppSettings.MinPageNumber.ToString("00000")
        If fileName.Contains("\") Then
            fullPath = fileName
        Else
            Dim pagePath As String = AppSettings.DataRootFolder & PageCache.FolderPrefix(AppSettings.MinPageNumber) & pageNumber
            fullPath = AppSettings.ArchiveRoot & PageCache.FolderPrefix(AppSettings.MinPageNumber) & pageNumber & "\" & fileName
        End If

        executable = New StringBuilder(255)
        Try
            If File.Exists(fullPath) Then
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
    Private Sub HandleDragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles PageList.DragDrop
        Dim droppedFiles As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop, False), String())

        For Each droppedPath As String In droppedFiles
            PageFiles.ImportAttachment(AppSettings.MinPageNumber, droppedPath)
        Next
        Me.RefreshFileList(AppSettings.MinPageNumber)
        CloseCurrentPages()
    End Sub
    Private Sub HandleDragDropNoEffect(ByVal sender As Object, ByVal e As DragEventArgs) Handles DescriptionLabel.DragDrop
        e.Effect = DragDropEffects.None
        Dim droppedFiles As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop, False), String())

        For Each droppedPath As String In droppedFiles
            PageFiles.ImportAttachment(AppSettings.MinPageNumber, droppedPath)
        Next
        Me.RefreshFileList(AppSettings.MinPageNumber)
        CloseCurrentPages()
    End Sub
    Private Sub HandleDragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles PageList.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub HandleDragOverCursor(ByVal sender As Object, ByVal e As DragEventArgs) Handles DescriptionLabel.DragEnter
        Me.Cursor = Cursors.Cross
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub OpenSelectedItem(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageList.DoubleClick
        If Not IsNothing(PageList.SelectedItem) Then
            Dim item As Object = PageList.SelectedItem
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

    Public Sub OpenItemPath(ByVal fileName As String)
        'パス入り文字か確認
        If IsNothing(fileName) Then Exit Sub
        Dim fullPath As String = ""
        Dim pageNumber As String = AppSettings.MinPageNumber.ToString("00000")
        If fileName.Contains("\") Then
            fullPath = fileName
        Else
            fullPath = AppSettings.ArchiveRoot & PageCache.FolderPrefix(AppSettings.MinPageNumber) & pageNumber & "\" & fileName
        End If
        Diagnostics.Process.Start(fullPath)
    End Sub
    Public Sub OpenItemPathDirect(ByVal fileName As String)
        'パス入り文字か確認
        If IsNothing(fileName) Then Exit Sub
        Dim fullPath As String = ""
        Dim pageNumber As String = AppSettings.MinPageNumber.ToString("00000")
        If fileName.Contains("\") Then
            fullPath = fileName
        Else
            fullPath = AppSettings.ArchiveRoot & PageCache.FolderPrefix(AppSettings.MinPageNumber) & pageNumber & "\" & fileName
        End If
        Diagnostics.Process.Start(fullPath)
    End Sub
    Public Sub RefreshFileList(ByVal pageNo As Integer)
        'Relationalファイル一覧を表示させる
        Dim folderPath As String
        Dim pageNumber As String = pageNo.ToString("00000")
        folderPath = AppSettings.ArchiveRoot & PageCache.FolderPrefix(pageNo) & pageNumber
        Me.PageList.Items.Clear()
        If IO.Directory.Exists(folderPath) = True Then

            Dim entry As String
            For Each entry In IO.Directory.GetFileSystemEntries(folderPath)
                PageList.Items.Add(Path.GetFileName(entry))
            Next
        End If
        UpdateListState()
    End Sub

    Private Sub HandleListKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles PageList.KeyDown
        If PageList.Items.Count > 0 Then
            If e.KeyCode = Keys.Delete Then
                'スケジュールの場合は編集ボタンが無くなったので、デリートキー操作でぶっ壊れる
                If AppSettings.ShowToolbar Then Exit Sub

                If Not IsNothing(PageList.SelectedItem) Then
                    If PageFiles.DeleteAttachment(PageList.SelectedItem.ToString, AppSettings.MinPageNumber) = True Then
                        Me.PageList.Items.Remove(PageList.SelectedItem.ToString)
                    End If
                    Dim pageNumber As String = AppSettings.MinPageNumber.ToString("00000")
                    If PageCache.CountEntries(AppSettings.ArchiveRoot & PageCache.FolderPrefix(AppSettings.MinPageNumber) & pageNumber) = 0 Then
                        PageCache.DeleteFolder(AppSettings.ArchiveRoot & PageCache.FolderPrefix(AppSettings.MinPageNumber) & pageNumber)
                    End If

                    If PageCache.CountEntries(AppSettings.ArchiveRoot & PageCache.FolderPrefix(AppSettings.MinPageNumber)) <= 0 Then
                        Directory.Delete(AppSettings.ArchiveRoot & PageCache.FolderPrefix(AppSettings.MinPageNumber), True)
                    End If
                End If
            End If
            DeleteEmptyPage(AppSettings.MinPageNumber)
            UpdateListState()
        End If

    End Sub

    Private Sub OpenPageFolder(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarExitItem.Click
        Dim pageNumber As String = AppSettings.MinPageNumber.ToString("00000")
        Dim folderNumber As String = CInt(pageNumber).ToString("00000")
        If Directory.Exists(AppSettings.ArchiveRoot & PageCache.FolderPrefix(CInt(pageNumber)) & folderNumber) = True Then
            Diagnostics.Process.Start(AppSettings.ArchiveRoot & PageCache.FolderPrefix(CInt(pageNumber)) & folderNumber)
        End If
    End Sub

    Public Sub PreviousPageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrimaryButton.Click
        If AppSettings.MinPageNumber > 0 Then
            AppSettings.MinPageNumber -= 1
            SearchTextBox.Text = "- " & AppSettings.MinPageNumber & " -"
            Dim pageNumber As String = AppSettings.MinPageNumber.ToString("00000")
            Dim pagePath As String = AppSettings.DataRootFolder & PageCache.FolderPrefix(AppSettings.MinPageNumber) & pageNumber
            OpenPage(DescriptionLabel, pagePath)
            RefreshFileList(AppSettings.MinPageNumber)
        End If

    End Sub

    Public Sub NextPageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecondaryButton.Click
        If AppSettings.UpperPageLimit > AppSettings.MinPageNumber Then
            AppSettings.MinPageNumber += 1
            SearchTextBox.Text = "- " & AppSettings.MinPageNumber & " -"
            Dim pageNumber As String = AppSettings.MinPageNumber.ToString("00000")
            Dim pagePath As String = AppSettings.DataRootFolder & PageCache.FolderPrefix(AppSettings.MinPageNumber) & pageNumber
            OpenPage(DescriptionLabel, pagePath)
            RefreshFileList(AppSettings.MinPageNumber)
        End If

    End Sub

    Private Sub HideOrClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddItemButton.Click
        If (AppSettings.IsLocked = True) And (AppSettings.AllowResize = True) Then
            Me.Visible = False
        Else
            Me.Close()
        End If
    End Sub

    Public Sub FirstPageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApplyButton.Click
        If 0 < AppSettings.MinPageNumber Then
            AppSettings.MinPageNumber = 0
            SearchTextBox.Text = "- " & AppSettings.MinPageNumber & " -"
            Dim pageNumber As String = AppSettings.MinPageNumber.ToString("00000")
            Dim pagePath As String = AppSettings.DataRootFolder & PageCache.FolderPrefix(AppSettings.MinPageNumber) & pageNumber
            OpenPage(DescriptionLabel, pagePath)
            RefreshFileList(AppSettings.MinPageNumber)
        End If
    End Sub

    Public Sub LoadLatestPage(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoveDownButton.Click
        Try
            Dim memoMax As Integer = -1
            Dim folderMax As Integer = -1

            Dim memoFolders As String() = AppSettings.GetNumericSubfolders(AppSettings.DataRootFolder, True)
            Dim lastMemoFolder As String = ""
            If memoFolders.Length > 0 Then
                Array.Sort(memoFolders)
                lastMemoFolder = memoFolders(memoFolders.Length - 1)

                Dim memoFiles As String() = AppSettings.ListTextFilePaths(lastMemoFolder, "*" & ".txt")
                If memoFiles.Length = 0 Then
                Else
                    Array.Sort(memoFiles)
                    Dim lastMemoFile As String = memoFiles(memoFiles.Length - 1)
                    lastMemoFile = lastMemoFile.Replace(".txt", "")

                    memoMax = Path.GetFileName(lastMemoFile)
                End If
            End If

            Dim archiveFolders As String() = AppSettings.GetNumericSubfolders(AppSettings.ArchiveRoot, True)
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

            If memoMax <> -1 Or folderMax <> -1 Then
                'スケジュールでない時だけmax値をメモとツリーで揃える
                If memoMax > folderMax Then
                    AppSettings.MinPageNumber = memoMax
                Else
                    AppSettings.MinPageNumber = folderMax
                End If

                SearchTextBox.Text = "- " & AppSettings.MinPageNumber & " -"
                Dim pageNumber As String = AppSettings.MinPageNumber.ToString("00000")
                Dim pagePath As String = AppSettings.DataRootFolder & PageCache.FolderPrefix(AppSettings.MinPageNumber) & pageNumber
                OpenPage(DescriptionLabel, pagePath)
                RefreshFileList(AppSettings.MinPageNumber)
            Else
                AppSettings.MinPageNumber = 1
                SearchTextBox.Text = "- " & AppSettings.MinPageNumber & " -"
                Dim pagePath As String = AppSettings.DataRootFolder & PageCache.FolderPrefix(AppSettings.MinPageNumber) & AppSettings.MinPageNumber.ToString("00000")
                OpenPage(DescriptionLabel, pagePath)
                RefreshFileList(AppSettings.MinPageNumber)
            End If
        Catch ex As Exception

        End Try
    End Sub


    Public Sub GoToPage(ByVal pageNo As Integer)
        If AppSettings.MinPageNumber <> pageNo Then
            AppSettings.MinPageNumber = pageNo
            SearchTextBox.Text = "- " & AppSettings.MinPageNumber & " -"
            Dim pageNumber As String = AppSettings.MinPageNumber.ToString("00000")
            Dim pagePath As String = AppSettings.DataRootFolder & PageCache.FolderPrefix(AppSettings.MinPageNumber) & pageNumber
            OpenPage(DescriptionLabel, pagePath)
            RefreshFileList(AppSettings.MinPageNumber)
        End If
        If Not Me.Visible = True Then Me.Visible = True
    End Sub
    Public Sub ShowPage(ByVal pageNo As Integer)
        AppSettings.MinPageNumber = pageNo
        SearchTextBox.Text = "- " & AppSettings.MinPageNumber & " -"
        Dim pageNumber As String = AppSettings.MinPageNumber.ToString("00000")
        Dim pagePath As String = AppSettings.DataRootFolder & PageCache.FolderPrefix(AppSettings.MinPageNumber) & pageNumber
        OpenPage(DescriptionLabel, pagePath)
        RefreshFileList(AppSettings.MinPageNumber)
    End Sub

    Private Sub DeleteEmptyPage(ByVal pageNo As Integer)
        Dim pageNumber As String = pageNo.ToString("00000")
        Dim pagePath As String = AppSettings.DataRootFolder & PageCache.FolderPrefix(pageNo) & pageNumber
        If DescriptionLabel.Text = "" Then
        Else
            Exit Sub
        End If
        Using tempBox As PrintableRichTextBox = New PrintableRichTextBox
            LoadPageFile(tempBox, pagePath)
            ' Mono's RichTextBox reads an empty page's RTF back as one line feed.
            If tempBox.Text = "" Or tempBox.Text = vbLf Then
            Else
                Exit Sub
            End If
        End Using
        Dim attachmentFolder As String = AppSettings.ArchiveRoot & PageCache.FolderPrefix(pageNo) & pageNumber
        If PageCache.CountEntries(attachmentFolder) > 0 Then Exit Sub

        PageFiles.DeletePageFiles(pageNo)
    End Sub

    Private Sub AddNewPage(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarHelpItem.Click
        Dim answer As Integer = PageCache.ShowMessage(10, "")
        If answer = vbNo Then
            ToolbarHelpItem.ResetRequested = True
        Else
            PageFiles.DeletePageFiles(AppSettings.MinPageNumber)
            Dim pageNumber As String = AppSettings.MinPageNumber.ToString("00000")
            Dim pagePath As String = AppSettings.DataRootFolder & PageCache.FolderPrefix(AppSettings.MinPageNumber) & pageNumber
            OpenPage(DescriptionLabel, pagePath)

            RefreshFileList(AppSettings.MinPageNumber)
            If Not IsNothing(PageCache.OpenPages) Then

                Dim records(-1) As PageCache.LayoutRecord
                Dim index As Object
                For index = 0 To UBound(PageCache.OpenPages)
                    If PageCache.OpenPages(index).Visible AndAlso PageCache.OpenPages(index).CurrentNote.Top = AppSettings.MinPageNumber Then
                        PageCache.OpenPages(index).ApplyRtf(DescriptionLabel)
                        PageCache.OpenPages(index).UpdateAttachmentVisibility()
                    End If
                Next
            End If
            PageFiles.DeletePageData(AppSettings.MinPageNumber)

            PageCache.LoadPageCategory(ReadOnlyLabel1, AppSettings.MinPageNumber)

            ToolbarHelpItem.ResetRequested = True
        End If
    End Sub


    Private Sub ShowSideWindow(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpButton.Click
        If My.Forms.SearchForm.Visible = True Then
        Else
            My.Forms.SearchForm.Top = AppSettings.SpareCounterOne
            My.Forms.SearchForm.Left = AppSettings.SpareCounterTwo
            My.Forms.SearchForm.Height = AppSettings.SpareCounterThree
            My.Forms.SearchForm.Width = AppSettings.SpareCounterFour
            My.Forms.SearchForm.FindOptionCheck.Checked = AppSettings.ConfirmDelete
        End If
        My.Forms.SearchForm.TopMost = True
        My.Forms.SearchForm.Show()
        My.Forms.SearchForm.TopMost = False
    End Sub

    Public Sub UpdateColorButtons()
        Dim i As Integer
        For i = 0 To PageBoxes.Length - 1
            If PageCache.Records(i).Number <> AppSettings.MinPageNumber Then
                If PageCache.Records(i).Number > -1 Then
                    PageBoxes(i).BackColor = AppSettings.ParseColor(PageCache.Records(i).Kind)
                    PageBoxes(i).Left = 3
                    PageBoxes(i).Width = 17
                    PageBoxes(i).BringToFront()
                    PageBoxes(i).Visible = True
                    PageBoxes(i).Text = InsertLineBreaks(AppSettings.EmptyIfNull(PageCache.Records(i).Label))
                Else
                    PageBoxes(i).Visible = False
                    PageBoxes(i).Text = InsertLineBreaks(AppSettings.EmptyIfNull(PageCache.Records(i).Label))
                End If
            End If

        Next
        For i = 0 To PageBoxes.Length - 1
            If PageCache.Records(i).Number = AppSettings.MinPageNumber Then
                PageBoxes(i).BackColor = AppSettings.ParseColor(PageCache.Records(i).Kind)
                PageBoxes(i).Left = 2
                PageBoxes(i).Width = 20
                PageBoxes(i).BringToFront()
                PageBoxes(i).Visible = True
                PageBoxes(i).Text = InsertLineBreaks(AppSettings.EmptyIfNull(PageCache.Records(i).Label))
            End If
        Next

        Dim found As Boolean = False
        For i = 0 To PageBoxes.Length - 1
            If PageCache.Records(i).Number = AppSettings.MinPageNumber Then
                SignaturePreview.BackColor = AppSettings.ParseColor(PageCache.Records(i).Kind)
                found = True
                Exit For
            End If
        Next
        If found = False Then
            SignaturePreview.BackColor = Color.White
        End If

        For i = 0 To PageBoxes.Length - 1
            If CInt(PageBoxes(i).BackColor.GetBrightness * 100) <= 48 Then
                PageBoxes(i).ForeColor = Color.White
            Else
                PageBoxes(i).ForeColor = Color.Black
            End If
        Next

    End Sub

    Private Sub ShowSettingsDialog(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoveUpButton.Click
        My.Forms.OptionsForm.ShowDialog()
        MoveUpButton.ResetRequested = True
    End Sub

    Private Sub EditButtonLabel(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadOnlyLabel3.Click
        Dim buttonIndex As Integer = 0

        Do
            If Not IsNothing(PageBoxes(buttonIndex).ContextMenuStrip) Then
                Exit Do
            End If
            buttonIndex += 1
        Loop Until buttonIndex > 19

        Dim editForm As New ValueEditForm
        editForm.Confirmed = False
        editForm.SetInitialValue(PageCache.Records(buttonIndex).Label, 10)
        editForm.ShowDialog()
        If editForm.Confirmed = True Then
            PageCache.Records(buttonIndex).Label = editForm.EditedValue
            UpdateColorButtons()
        End If
        editForm.Dispose()
    End Sub
    Private Sub ClearButtonAssignments(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintMenuItem2.Click
        Dim buttonIndex As Integer = 0
        Do
            If Not IsNothing(PageBoxes(buttonIndex).ContextMenuStrip) Then
                PageCache.Records(buttonIndex).Number = -1
            End If
            buttonIndex += 1
        Loop Until buttonIndex > 19

        UpdateColorButtons()
    End Sub

    Private Sub ArrangeButtons(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewMenuItem.Click
        Dim tops(PageBoxes.Length - 1) As Integer
        Dim order(PageBoxes.Length - 1) As Integer
        Dim boxIndex As Integer
        For boxIndex = 0 To PageBoxes.Length - 1
            tops(boxIndex) = PageBoxes(boxIndex).Top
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
            If PageCache.Records(order(boxIndex)).Number > -1 Then
                nextTop = 56 + slot * PageBoxes(0).Height
                PageBoxes(order(boxIndex)).Top = nextTop
                If maxTop >= nextTop + PageBoxes(0).Height Then
                    slot += 1
                End If

            End If
        Next
        LayoutControls()
    End Sub

End Class
End Namespace
