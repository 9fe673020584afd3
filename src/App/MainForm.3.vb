Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace App
    Partial Public Class MainForm
        Inherits MouldingForm

#Region " subroutine of Wakeup Process "

        Private Sub PickColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchMenuItem.Click
            ' 色選択ダイアログを使う
            Dim cd As New ColorDialog()
            ' 独自の色を選択できるようにする
            cd.AllowFullOpen = True
            '純色だけに制限する
            cd.SolidColorOnly = False

            cd.CustomColors = New Integer(15) {PageCache.PageCounts(0), PageCache.PageCounts(1), PageCache.PageCounts(2), PageCache.PageCounts(3), _
            PageCache.PageCounts(4), PageCache.PageCounts(5), PageCache.PageCounts(6), PageCache.PageCounts(7), _
            PageCache.PageCounts(8), PageCache.PageCounts(9), PageCache.PageCounts(10), PageCache.PageCounts(11), _
            PageCache.PageCounts(12), PageCache.PageCounts(13), PageCache.PageCounts(14), PageCache.PageCounts(15)}

            '色選択ダイアログを表示する
            If cd.ShowDialog() = DialogResult.OK Then
                Dim i As Integer
                For i = 0 To 19
                    If IsNothing(PageBoxes(i).ContextMenuStrip) = False Then
                        PageCache.Records(i).Kind = AppSettings.ColorToArgb(cd.Color)
                    End If
                Next i

                For i = 0 To PageCache.PageCounts.Length - 1
                    PageCache.PageCounts(i) = cd.CustomColors(i)
                Next
            End If
            Call UpdateColorButtons()
        End Sub

        Private Sub OnToggleSlotClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageSetupButton.Click
            Call ToggleSlot(AppSettings.MinPageNumber)
        End Sub

        Public Function ToggleSlot(ByVal pageNumber As Integer) As Integer
            Dim i As Integer
            Dim show, empty As Integer
            show = -1
            empty = -1

            For i = 0 To 19
                If PageCache.Records(i).Number = pageNumber Then
                    show = i
                    Exit For
                End If
            Next i

            If show > -1 Then
                PageCache.Records(show).Number = -1
                PageCache.Records(show).Label = ""
                ToggleSlot = 2
            Else
                Dim btm As Integer = 0
                For i = 0 To 19
                    If PageCache.Records(i).Number > -1 Then
                        If btm < PageBoxes(i).Top Then
                            btm = PageBoxes(i).Top
                        End If
                    End If
                Next i

                For i = 0 To 19
                    If PageCache.Records(i).Number = -1 Then
                        empty = i
                        Exit For
                    End If
                Next i

                If empty > -1 Then
                    PageCache.Records(empty).Number = pageNumber
                    Randomize()
                    Dim c(2) As Integer
                    c(0) = Int((255) * Rnd()) + 1
                    c(1) = Int((255) * Rnd()) + 1
                    c(2) = Int((255) * Rnd()) + 1

                    PageCache.Records(empty).Kind = AppSettings.ColorToArgb(ColorTranslator.FromWin32(RGB(c(0), c(1), c(2))))
                    PageCache.Records(empty).Label = ""
                    If btm = 0 Then
                        PageBoxes(empty).Top = 56
                    Else
                        Dim ibtm As Integer = Screen.GetWorkingArea(Me).Height - 180
                        If (btm + PageBoxes(0).Height) > ibtm Then
                            PageBoxes(empty).Top = btm
                        Else
                            PageBoxes(empty).Top = btm + PageBoxes(0).Height
                        End If
                    End If
                Else
                    PageCache.ShowMessage(0, "")
                    Return 0

                End If
                ToggleSlot = 1
            End If
            Call UpdateColorButtons()
            Call LayoutControls()
        End Function

        Private Sub HandleResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
            Call LayoutControls()
            Me.Refresh()
        End Sub

        Public Sub LayoutControls()
            CellGrid.Top = DescriptionLabel.Top
            CellGrid.Left = DescriptionLabel.Left
            CellGrid.Height = Me.Height - 132 + 39 - 5
            CellGrid.Width = Me.Width - 43 - 6


            If (Me.PageList.Items.Count > 0) Then
                If Me.PageList.Items.Count <= 3 Then
                    DescriptionLabel.Height = Me.Height - 133 - 4
                    MainLayout.Height = 38
                Else
                    DescriptionLabel.Height = Me.Height - 157 - 4
                    MainLayout.Height = 62
                End If

                MainLayout.Top = DescriptionLabel.Bottom + 0
                ButtonLayout.Top = MainLayout.Bottom + 4

            Else
                DescriptionLabel.Height = Me.Height - 132 + 38 - 5
                ButtonLayout.Top = DescriptionLabel.Bottom + 4
            End If

            DescriptionLabel.Width = Me.Width - 43 - 6
            SignaturePreview.Top = DescriptionLabel.Top - 3
            SignaturePreview.Left = DescriptionLabel.Left - 3
            SignaturePreview.Width = DescriptionLabel.Width + 6
            SignaturePreview.Height = ButtonLayout.Top - 53


            KeyInputPanel.Left = Me.Width - 120
            MainLayout.Width = Me.Width - 49
            ButtonLayout.Width = Me.Width - 45

            '高さの条件付きアジャスト
            Dim hg As Integer = 44
            If IsNothing(PageBoxes) = False Then
                Dim i As Integer
                For i = 0 To PageBoxes.Length - 1
                    If (Me.Height - PageBoxes(i).Top - hg) > AppSettings.ItemsPerPage Then
                        PageBoxes(i).Height = AppSettings.ItemsPerPage
                    Else
                        PageBoxes(i).Height = Me.Height - PageBoxes(i).Top - hg
                    End If

                Next i
            End If
        End Sub

#End Region


#Region " subroutine of RichtextBox Function "
        Private Function InsertLineBreaks(ByVal strbox As String) As String
            Dim j As String = ""
            Dim i As Object

            For i = 1 To strbox.Length
                j = j & Mid(strbox, i, 1)
                If i < strbox.Length Then
                    j = j & vbCrLf
                End If
            Next i

            InsertLineBreaks = j
        End Function

        Private Sub OnUndoClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReloadMenuItem.Click
            DescriptionLabel.Undo()
        End Sub

        Private Sub OnCutClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZoomMenuItem.Click
            DescriptionLabel.Cut()
        End Sub

        Private Sub OnCopyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RotateMenuItem.Click
            DescriptionLabel.Copy()
            Editor.Paste()
            Editor.Clear()
        End Sub

        Private Sub OnPasteClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlipMenuItem.Click
            DescriptionLabel.Paste()
            DescriptionLabel.Focus()
        End Sub

        Private Sub OnSelectAllClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UndoMenuItem.Click
            DescriptionLabel.SelectAll()
        End Sub

        Private Sub OnInsertTextClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortMenuItem.Click
            DescriptionLabel.SelectedText = AppSettings.FormatCurrentDate()
        End Sub

        Private Sub OnLoadTemplate01Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RedoMenuItem.Click
            If System.IO.File.Exists(AppSettings.TemplateText & "01.rtf") = True Then
                DescriptionLabel.SelectedRtf = AppSettings.ReadFileShiftJis(AppSettings.TemplateText & "01.rtf")
            End If
        End Sub

        Private Sub OnLoadTemplate02Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyMenuItem.Click
            If System.IO.File.Exists(AppSettings.TemplateText & "02.rtf") = True Then
                DescriptionLabel.SelectedRtf = AppSettings.ReadFileShiftJis(AppSettings.TemplateText & "02.rtf")
            End If
        End Sub

        Private Sub OnLoadTemplate03Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasteMenuItem.Click
            If System.IO.File.Exists(AppSettings.TemplateText & "03.rtf") = True Then
                DescriptionLabel.SelectedRtf = AppSettings.ReadFileShiftJis(AppSettings.TemplateText & "03.rtf")
            End If
        End Sub

        Private Sub OnLoadTemplate04Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteMenuItem2.Click
            If System.IO.File.Exists(AppSettings.TemplateText & "04.rtf") = True Then
                DescriptionLabel.SelectedRtf = AppSettings.ReadFileShiftJis(AppSettings.TemplateText & "04.rtf")
            End If
        End Sub

        Private Sub OnLoadTemplate05Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BookmarkMenuItem.Click
            If System.IO.File.Exists(AppSettings.TemplateText & "05.rtf") = True Then
                DescriptionLabel.SelectedRtf = AppSettings.ReadFileShiftJis(AppSettings.TemplateText & "05.rtf")
            End If
        End Sub

        Private Sub OnPageNumberKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SearchTextBox.KeyPress
            '入力されたキーが 0～9 以外の場合はイベントをキャンセルする
            If ((e.KeyChar < CChar("0") Or CChar("9") < e.KeyChar) And _
                    e.KeyChar <> vbBack) Then
                e.Handled = True
            End If

            If IsNumeric(SearchTextBox.Text) = False Then
                SearchTextBox.Text = ""
            End If

            If e.KeyChar = ControlChars.Cr Then
                If Integer.TryParse(SearchTextBox.Text, Nothing) = False Then
                    SearchTextBox.Text = "- " & AppSettings.MinPageNumber & " -"
                    Return
                End If
                If CInt(SearchTextBox.Text) < 0 Then
                    SearchTextBox.Text = "- " & AppSettings.MinPageNumber & " -"
                    Return
                End If

                If CInt(SearchTextBox.Text) <> 0 Then
                    GoToPage(CInt(SearchTextBox.Text))
                Else
                    SetViewMode(CInt(SearchTextBox.Text))
                    Call RefreshGridRows()
                End If
            End If
        End Sub

        Private Sub OnZoomInClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectAllMenuItem.Click
            Dim i = CInt(DescriptionLabel.ZoomFactor + (DescriptionLabel.ZoomFactor / 5))
            If i < 63 Then
                DescriptionLabel.ZoomFactor = DescriptionLabel.ZoomFactor + (DescriptionLabel.ZoomFactor / 5)
            End If
        End Sub

        Private Sub OnZoomOutClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseMenuItem.Click
            If DescriptionLabel.ZoomFactor > 0 Then
                Dim i = DescriptionLabel.ZoomFactor - (DescriptionLabel.ZoomFactor / 5)
                If i <= 0.2 Then
                    DescriptionLabel.ZoomFactor = 0.2
                Else
                    DescriptionLabel.ZoomFactor = DescriptionLabel.ZoomFactor - (DescriptionLabel.ZoomFactor / 5)
                End If
            End If
        End Sub

        Private Sub OnOpenSettingsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsMenuItem.Click
            PreviewDialog.ShowDialog()
        End Sub

#End Region

#Region " Print "
        Private Sub OnBeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintJob.BeginPrint
            _printOffset = 0
        End Sub

        Private Sub OnPrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles PrintJob.PrintPage
            _printOffset = DescriptionLabel.FormatRange(_printOffset, DescriptionLabel.TextLength, ev)

            If _printOffset < DescriptionLabel.TextLength Then
                ev.HasMorePages = True
            Else
                ev.HasMorePages = False
            End If
        End Sub

        Private Sub OnPageSetupClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpMenuItem2.Click

            If RegionInfo.CurrentRegion.IsMetric Then
                PageLayoutDialog.PageSettings.Margins.Top = CInt(PageLayoutDialog.PageSettings.Margins.Top * 2.54)
                PageLayoutDialog.PageSettings.Margins.Bottom = CInt(PageLayoutDialog.PageSettings.Margins.Bottom * 2.54)
                PageLayoutDialog.PageSettings.Margins.Left = CInt(PageLayoutDialog.PageSettings.Margins.Left * 2.54)
                PageLayoutDialog.PageSettings.Margins.Right = CInt(PageLayoutDialog.PageSettings.Margins.Right * 2.54)
            End If

            If PageLayoutDialog.ShowDialog() = DialogResult.OK Then
                Console.WriteLine(PageLayoutDialog.PageSettings.Margins)
            Else
                If RegionInfo.CurrentRegion.IsMetric Then
                    PageLayoutDialog.PageSettings.Margins.Top = CInt(PageLayoutDialog.PageSettings.Margins.Top / 2.54)
                    PageLayoutDialog.PageSettings.Margins.Bottom = CInt(PageLayoutDialog.PageSettings.Margins.Bottom / 2.54)
                    PageLayoutDialog.PageSettings.Margins.Left = CInt(PageLayoutDialog.PageSettings.Margins.Left / 2.54)
                    PageLayoutDialog.PageSettings.Margins.Right = CInt(PageLayoutDialog.PageSettings.Margins.Right / 2.54)
                End If
            End If
        End Sub
#End Region

#Region " subroutine of searchword "

        Private Sub OnPageNumberEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchTextBox.LostFocus
            If IsNumeric(SearchTextBox.Text) = False Then
                SearchTextBox.Text = "- " & AppSettings.MinPageNumber & " -"
                Return
            End If
            If CInt(SearchTextBox.Text) < 0 Then
                SearchTextBox.Text = "- " & AppSettings.MinPageNumber & " -"
                Return
            End If
            If CInt(SearchTextBox.Text) <> 0 Then
                GoToPage(CInt(SearchTextBox.Text))
            Else
                SetViewMode(CInt(SearchTextBox.Text))
                Call RefreshGridRows()
            End If
        End Sub

        Public Function TryCreatePage(ByVal pageNumber As String) As Boolean
            Dim rec As PageCache.LayoutRecord
            TryCreatePage = False
            Call PageCache.RemoveClosedPages()
            rec.Top = CInt(pageNumber)
            rec.Left = 20
            rec.Height = 20
            rec.Width = PageCache.WindowState.Width
            rec.Index = PageCache.WindowState.Height
            rec.Id = PageCache.WindowState.Color
            rec.Title = ""
            rec.IsVisible = True
            rec.IsLocked = True
            rec.IsDefault = True
            If CBool(AppSettings.IsItemInUse(rec)) Then
                Return False
            End If

            Dim cnt As Integer = 0
            If IsNothing(PageCache.OpenPages) = False Then
                cnt = PageCache.OpenPages.Length
            End If
            If 19 < cnt Then
                PageCache.ShowMessage(0, "")
                Return False
            End If

            ' Once notes are open, a new one goes below the lowest of them (TopForm.FindFreePosition).
            If IsNothing(PageCache.OpenPages) = False Then
                My.Forms.TopForm.FindFreePosition(rec.Height, rec.Left)
            End If

            If IsNothing(PageCache.OpenPages) Then
                ReDim PageCache.OpenPages(0)
                PageCache.OpenPages(0) = New StickyNoteForm()
            Else
                ReDim Preserve PageCache.OpenPages(UBound(PageCache.OpenPages) + 1)
                PageCache.OpenPages(UBound(PageCache.OpenPages)) = New StickyNoteForm()
            End If

            If PageCache.WindowState.TitleLineView = 1 Then
                PageCache.OpenPages(UBound(PageCache.OpenPages)).LineBox.Visible = True
            Else
                PageCache.OpenPages(UBound(PageCache.OpenPages)).LineBox.Visible = False
            End If

            If PageCache.WindowState.ColorMode = 1 Then
                PageCache.OpenPages(UBound(PageCache.OpenPages)).ShowNote(rec, 0, True)
            Else
                rec.Id = PageCache.WindowState.Color
                PageCache.OpenPages(UBound(PageCache.OpenPages)).ShowNote(rec, 1, True)
            End If

            If IsNothing(PageCache.OpenPages(UBound(PageCache.OpenPages))) = False Then
                PageCache.OpenPages(UBound(PageCache.OpenPages)).Show()
            End If
            Return True
        End Function

        Public Sub FindAndReplace(ByVal word As String, ByVal replacement As String)
            Dim pos As Integer = CInt(DescriptionLabel.SelectionStart.ToString())
            If DescriptionLabel.SelectedText <> "" And pos = 0 Then
                pos = 1
            End If

            Dim i As Integer
            Dim matchResult As MatchCollection
            Dim r As Regex
            Dim rw() As String = Trim(word).Split
            Dim searchword As String = ""
            Dim matchResult2 As MatchCollection
            Dim r2 As Regex


            For i = 0 To UBound(rw)
                If i = 0 Then
                    searchword = searchword + Regex.Escape(rw(i))
                Else
                    searchword = searchword + "|" + Regex.Escape(rw(i))
                End If
            Next

            If pos < 1 Then
                pos = 0
            ElseIf DescriptionLabel.Text.Length > pos Then
                pos = pos + 1
            End If

            '検索
            'Regexオブジェクトの作成
            r = New Regex(searchword)
            matchResult = r.Matches(DescriptionLabel.Text, pos)

            If matchResult.Count > 0 Then
                pos = matchResult.Item(0).Index
                If pos > -1 Then
                    DescriptionLabel.Select(pos, matchResult.Item(0).ToString().Length)
                    DescriptionLabel.SelectedText = replacement
                    DescriptionLabel.Focus()
                End If
            Else 'もし見つからなかったらはじめから検索
                r2 = New Regex(searchword)
                matchResult2 = r2.Matches(DescriptionLabel.Text, 0)

                If matchResult2.Count > 0 Then
                    pos = matchResult2.Item(0).Index
                    DescriptionLabel.Select(pos, matchResult2.Item(0).ToString().Length)
                    DescriptionLabel.SelectedText = replacement
                    DescriptionLabel.Focus()
                End If
            End If
        End Sub

        Private Sub OnShowPageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click

            Dim objstr As String = AppSettings.MinPageNumber.ToString("00000")

            If TryCreatePage(objstr) = False Then
                Dim i As Integer
                For i = 0 To UBound(PageCache.OpenPages)
                    If PageCache.OpenPages(i).CurrentNote.Top = objstr Then
                        If PageCache.OpenPages(i).CloseBox.Visible = True Then
                            Exit For
                        Else
                            If PageCache.ShowMessage(10, "") = vbNo Then
                                Exit Sub
                            Else
                                Exit For
                            End If
                        End If
                    End If
                Next i

                For i = 0 To UBound(PageCache.OpenPages)
                    If PageCache.OpenPages(i).CurrentNote.Top = objstr Then
                        PageCache.OpenPages(i).CloseNote()
                    End If
                Next i
            Else
                DescriptionLabel.Focus()
            End If
        End Sub

#End Region

#Region " subroutine of Memoup"

        Public Sub CloseCurrentPages()
            If IsNothing(PageCache.OpenPages) = False Then
                Dim i As Object

                For i = 0 To UBound(PageCache.OpenPages)
                    If PageCache.OpenPages(i).Visible = True Then
                        If PageCache.OpenPages(i).CurrentNote.Top = AppSettings.MinPageNumber Then
                            PageCache.OpenPages(i).UpdateAttachmentVisibility()
                        End If
                    End If
                Next i
            End If
        End Sub

#End Region

#Region " subroutine of Command "

        Private Sub OnDeletePageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisplayMenuItem.Click

            If AppSettings.ShowToolbar = True Then
                Exit Sub
            Else
                If Me.PageList.Items.Count > 0 Then
                    If IsNothing(Me.PageList.SelectedItem) = False Then
                        If PageFiles.DeleteAttachment(Me.PageList.SelectedItem.ToString(), AppSettings.MinPageNumber) = True Then
                            Me.PageList.Items.Remove(Me.PageList.SelectedItem.ToString())
                        End If
                        Dim objstr As String = AppSettings.MinPageNumber.ToString("00000")
                        If PageCache.CountEntries(AppSettings.ArchiveRoot & PageCache.FolderPrefix(AppSettings.MinPageNumber) & objstr) = 0 Then
                            PageCache.DeleteFolder(AppSettings.ArchiveRoot & PageCache.FolderPrefix(AppSettings.MinPageNumber) & objstr)
                        End If

                        If PageCache.CountEntries(AppSettings.ArchiveRoot & PageCache.FolderPrefix(AppSettings.MinPageNumber)) <= 0 Then
                            System.IO.Directory.Delete(AppSettings.ArchiveRoot & PageCache.FolderPrefix(AppSettings.MinPageNumber), True)
                        End If
                    End If
                    DeleteEmptyPage(AppSettings.MinPageNumber)
                    UpdateListState()
                End If
            End If
        End Sub

        Private Sub OnOpenItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenMenuItem.Click
            If IsNothing(Me.PageList.SelectedItem) = False Then
                Dim fpath As Object
                fpath = Me.PageList.SelectedItem

                Dim ext As String
                ext = System.IO.Path.GetExtension(fpath).ToUpper
                Select Case ext

                    Case ".URL"
                        OpenItemPath(CStr(fpath))
                    Case ".LNK"
                        OpenItemPath(CStr(fpath))
                    Case Else
                        OpenFileExternally(CStr(fpath))
                End Select
            End If
        End Sub

        Private Sub OnHelpClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveItemButton.Click
            System.Windows.Forms.Help.ShowHelp(Me, Me.Help.HelpNamespace)
        End Sub

#End Region

#Region " subroutine access option via specific file "

        Private Sub RefreshGridRows()

            If AppSettings.SnapToGrid = False Then
                CellGrid.RowCount = 300
            End If

            UpdateEditMode()
        End Sub

        Private Sub UpdateEditMode()
            If AppSettings.ShowToolbar = True Then
                CellGrid.ReadOnly = True
                CellGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                CellGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
                PrintMenuItem.Visible = False
                SaveMenuItem.Visible = False
                DeleteMenuItem.Visible = False
                BoldMenuItem.Visible = False
                MenuSeparator1.Visible = False
                MenuSeparator2.Visible = False
                ItalicMenuItem.Visible = False
                UnderlineMenuItem.Visible = False

            Else
                If AppSettings.SnapToGrid = True Then
                    CellGrid.ReadOnly = True
                    CellGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    CellGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
                    PrintMenuItem.Text = "編集する"
                    SaveMenuItem.Visible = False
                    DeleteMenuItem.Visible = False
                    BoldMenuItem.Visible = False
                    MenuSeparator1.Visible = False
                    MenuSeparator2.Visible = False
                    ItalicMenuItem.Visible = False
                    UnderlineMenuItem.Visible = False
                Else
                    CellGrid.ReadOnly = False
                    CellGrid.SelectionMode = DataGridViewSelectionMode.CellSelect
                    PrintMenuItem.Text = "編集をロックする"
                    SaveMenuItem.Visible = True
                    DeleteMenuItem.Visible = True
                    BoldMenuItem.Visible = True
                    MenuSeparator1.Visible = True
                    MenuSeparator2.Visible = True
                    ItalicMenuItem.Visible = True
                    UnderlineMenuItem.Visible = True
                    CellGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
                End If
            End If
        End Sub


        Private Sub OnCellContextCancel(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles CellGrid.CellBeginEdit
            CellGrid.ContextMenuStrip = New ContextMenuStrip
        End Sub

        Private Sub OnCellContextMenu(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CellGrid.CellEndEdit
            CellGrid.ContextMenuStrip = ContentControl
            If AppSettings.SnapToGrid = False Then
                PageFiles.ExportCsv(CellGrid, LastFilledRow())
            End If
        End Sub

        Public Function FindBlankPage() As Integer
            If IsNothing(PageCache.OpenPages) = False Then
                Dim i As Object
                For i = 0 To UBound(PageCache.OpenPages)
                    If PageCache.OpenPages(i).Visible = True Then
                        If PageCache.OpenPages(i).CurrentNote.Top = 0 Then
                            Return i
                        End If
                    End If
                Next i
            End If
            Return -1
        End Function

        Private Function LastFilledRow() As Integer
            Dim i As Integer
            Dim data As String
            For i = CellGrid.RowCount - 1 To 0 Step -1
                data = Trim(CellGrid.Item(0, i).Value & CellGrid.Item(1, i).Value)
                If data.Equals(String.Empty) = False Then
                    Exit For
                End If
            Next i
            Return (i)
        End Function

        Private Sub OnGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CellGrid.KeyDown

            If AppSettings.SnapToGrid = True Then Exit Sub

            If e.KeyCode = Keys.Delete Then
                CellGrid.CurrentCell.Value() = ""
                PageFiles.ExportCsv(CellGrid, LastFilledRow())
            End If

            If e.Control AndAlso e.KeyCode = Keys.C AndAlso CStr(CellGrid.CurrentCell.Value) <> "" Then
                Clipboard.SetText(CellGrid.CurrentCell.Value)
            End If

            If e.Control AndAlso e.KeyCode = Keys.V Then
                Dim iData As IDataObject = Clipboard.GetDataObject()
                If iData.GetDataPresent(DataFormats.Text) Then
                    CellGrid.CurrentCell.Value() = CType(iData.GetData(DataFormats.Text), String)
                    PageFiles.ExportCsv(CellGrid, LastFilledRow())
                End If
            End If

            If e.Control AndAlso e.KeyCode = Keys.X Then
                If CStr(CellGrid.CurrentCell.Value) <> "" Then
                    Clipboard.SetText(CellGrid.CurrentCell.Value)
                End If
                CellGrid.CurrentCell.Value() = ""
                PageFiles.ExportCsv(CellGrid, LastFilledRow())
            End If
        End Sub

        Private Sub OnCellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CellGrid.CellDoubleClick
            Dim data As String
            If AppSettings.SnapToGrid = True Then
                data = CellGrid.Item(1, CellGrid.CurrentCell.RowIndex).Value
                If IsNumeric(data) = False Then Exit Sub
                If CInt(data) > 0 And CInt(data) <= AppSettings.UpperPageLimit Then
                    GoToPage(CInt(data))
                End If
            End If
        End Sub

        Private Sub OnRowPrePaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs) Handles CellGrid.RowPrePaint
            e.PaintParts = e.PaintParts And Not DataGridViewPaintParts.Focus
        End Sub

#End Region

#Region "Command Menu Process"

        Private Sub OnToggleLockClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
            If AppSettings.SnapToGrid = True Then
                AppSettings.SnapToGrid = False
            Else
                AppSettings.SnapToGrid = True
            End If

            UpdateEditMode()
            PageCache.RefreshGrid(CellGrid, 0)
        End Sub


#End Region


        Private Sub OnCopyCellClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveMenuItem.Click
            Try
                CellGrid.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Clipboard.SetText(CellGrid.CurrentCell.Value.ToString())
            Catch ex As Exception
            End Try
        End Sub

        Private Sub OnCutCellClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteMenuItem.Click
            If AppSettings.SnapToGrid = True Then
                Exit Sub
            End If
            Try
                Clipboard.SetText(CellGrid.CurrentCell.Value)
                CellGrid.CurrentCell.Value() = ""
                PageFiles.ExportCsv(CellGrid, LastFilledRow())
            Catch ex As Exception

            End Try
        End Sub

        Private Sub OnPasteCellClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoldMenuItem.Click
            If AppSettings.SnapToGrid = True Then
                Exit Sub
            End If
            Try
                Dim iData As IDataObject = Clipboard.GetDataObject()
                If iData.GetDataPresent(DataFormats.Text) Then
                    CellGrid.CurrentCell.Value() = CType(iData.GetData(DataFormats.Text), String)
                    PageFiles.ExportCsv(CellGrid, LastFilledRow())
                End If
            Catch ex As Exception

            End Try
        End Sub
    End Class
End Namespace
