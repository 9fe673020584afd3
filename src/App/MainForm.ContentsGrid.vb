Imports System.Data.OleDb
Namespace App
Partial Public Class MainForm
    Inherits MouldingForm

    ''' <summary>
    ''' Any nonzero pageNo shows the memo view and zero shows the contents grid, since the Integer
    ''' is tested as a Boolean. In read-only mode the title label shows the read-mode title, with "
    ''' 【目次】" added for the contents view; otherwise the contents view shows TocLabel. Only the
    ''' contents branch redraws the index buttons.
    ''' </summary>
    Private Sub SetViewMode(ByVal pageNo As Integer)
        If pageNo Then
            Me.ContentsGrid.Visible = False
            Me.MemoBox.Visible = True
            Me.CategoryToggleButton.Visible = True
            If AppSettings.ReadOnlyMode Then
                Me.FormatToolbarPanel.Visible = False
                MyBase.ReadOnlyLabel3.Text = AppSettings.ReadModeTitle
            Else
                Me.FormatToolbarPanel.Visible = True
            End If
            MyBase.TocLabel.Visible = False
        Else
            Me.ContentsGrid.Visible = True
            Me.MemoBox.Visible = False
            Me.FormatToolbarPanel.Visible = False
            Me.AttachmentLayout.Visible = False
            Me.CategoryToggleButton.Visible = False
            If AppSettings.ReadOnlyMode Then
                MyBase.TocLabel.Visible = False
                MyBase.ReadOnlyLabel3.Text = AppSettings.ReadModeTitle & " 【目次】"
            Else
                MyBase.TocLabel.Visible = True
            End If
            UpdateIndexButtons()
        End If
    End Sub

    ''' <summary>
    ''' Works the same as the memo menu's note command. A new note for the current page is opened if
    ''' possible; otherwise matching notes are closed, after a message-10 confirmation when the
    ''' first match has a hidden CloseBox. Focus is not moved afterwards.
    ''' </summary>
    Private Sub OnGridToggleNoteClick(ByVal sender As Object, ByVal e As EventArgs) Handles GridNoteMenuItem.Click
        Dim alPage As String = AppSettings.CurrentPage.ToString("00000")
        If Me.TryCreateNote(alPage) = True Then
            Exit Sub
        End If
        Dim f As Integer
        For f = 0 To UBound(PageCache.OpenNotes)
            If PageCache.OpenNotes(f).CurrentNote.PageNumber = alPage Then
                If PageCache.OpenNotes(f).CloseBox.Visible = False Then
                    '非表示なら表示
                    If PageCache.ShowMessage(10, "") = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
                Exit For
            End If
        Next
        For f = 0 To UBound(PageCache.OpenNotes)
            If PageCache.OpenNotes(f).CurrentNote.PageNumber = alPage Then
                PageCache.OpenNotes(f).CloseNote()
            End If
        Next
    End Sub



    Private Sub OnPageCellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ContentsGrid.CellEnter
        ' Column 0 holds text and gets Hiragana input; column 1 holds page numbers, so the IME is
        ' switched off there.
        Select Case e.ColumnIndex
            Case 0 '文章
                Me.ContentsGrid.ImeMode = System.Windows.Forms.ImeMode.Hiragana
            Case 1 'ページ
                Me.ContentsGrid.ImeMode = System.Windows.Forms.ImeMode.Disable
        End Select
    End Sub

    Private Sub OnDigitKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ContentsGrid.KeyPress
        ' Also wired to the grid's own KeyPress, so key presses raised on the grid itself pass
        ' through the same digit filter.
        Call FilterDigitsOnly(e)
    End Sub

    Sub FilterDigitsOnly(ByRef e As System.Windows.Forms.KeyPressEventArgs)
        ' Only 0 to 9 and Backspace get through; every other character, Enter included, is marked
        ' handled and dropped.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills column 0 of the current row with the first line of that row's page text file, then
    ''' saves. The path is MemoFolder, FolderPrefix of the page, the five-digit number and ".txt",
    ''' so page 12 gives "00012.txt" under its prefix folder. Non-numeric or non-positive pages are
    ''' ignored.
    ''' </summary>
    Private Sub LoadRowPageText(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasteFirstLineMenuItem.Click
        If AppSettings.ContentsLocked Then Exit Sub
        Dim alPage As String = Me.ContentsGrid(1, Me.ContentsGrid.CurrentCell.RowIndex).Value
        If IsNumeric(alPage) Then
            Dim ap As Integer = CInt(alPage)
            If ap > 0 Then
                Dim pageText As String = ap.ToString("00000")
                Dim fPath As String = AppSettings.MemoFolder & PageCache.FolderPrefix(ap) & pageText & ".txt"
                Me.ContentsGrid(0, Me.ContentsGrid.CurrentCell.RowIndex).Value = AppSettings.ReadFirstLines(fPath, 1)
                PageFiles.SaveContentsFile(ContentsGrid, MyClass.LastFilledRow)
            End If
        End If
    End Sub

    Private Sub OnRefreshClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteAllFirstLinesMenuItem.Click
        If AppSettings.ContentsLocked Then Exit Sub
        ' Asks for confirmation with message 10 before every row's text is overwritten.
        If PageCache.ShowMessage(10, "") = MsgBoxResult.No Then
            Exit Sub
        End If
        Call RefreshAllPageTexts()
    End Sub

    ''' <summary>
    ''' Rewrites column 0 of each row, from row 0 to the last filled row, with its page's first text
    ''' line. Rows whose column 1 is not a positive number are skipped. The loop bound is computed
    ''' once at the start, and the file is saved once after all rows.
    ''' </summary>
    Private Sub RefreshAllPageTexts()
        Dim i As Integer
        Dim Page As String
        Dim pageText As String
        Dim FilePath As String

        For i = 0 To MyClass.LastFilledRow
            Page = ContentsGrid(1, i).Value
            If IsNumeric(Page) Then
                Dim ap As Integer = CInt(Page)
                If ap > 0 Then
                    pageText = ap.ToString("00000")
                    FilePath = AppSettings.MemoFolder & PageCache.FolderPrefix(ap) & pageText & ".txt"
                    Me.ContentsGrid(0, i).Value = AppSettings.ReadFirstLines(FilePath, 1)
                End If
            End If
        Next
        PageFiles.SaveContentsFile(ContentsGrid, MyClass.LastFilledRow)
        Exit Sub
    End Sub


    Private Sub OnEditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles ContentsGrid.EditingControlShowing

        ' The cell's TextBox gets an empty context menu so its default edit menu does not appear.
        If TypeOf e.Control Is TextBox Then
            ' 対象となるコントロールをTextBoxにキャスト
            Dim Tb As TextBox = CType(e.Control, TextBox)

            '空のContextMenuStripを設定する
            Tb.ContextMenuStrip = New ContextMenuStrip
        End If

        ' 対象となるコントロールが数値を入力するものか調べる。
        If TypeOf e.Control Is DataGridViewTextBoxEditingControl Then
            ' セルを編集するための TextBox コントロールを取得。
            Dim dataGridView1 As DataGridView = CType(sender, DataGridView)
            ' The editing control is reused between cells, so the digit filter is always removed
            ' first and re-added only for the "MoPage" column. Moving on to another column
            ' therefore leaves the control without the filter.
            Dim editingControl As DataGridViewTextBoxEditingControl = CType(e.Control, DataGridViewTextBoxEditingControl)

            ' イベントハンドラが重複しないように一旦削除。
            RemoveHandler editingControl.KeyPress, AddressOf MyClass.OnDigitKeyPress

            ' イベントハンドラを追加。
            Dim ecName As String = dataGridView1.CurrentCell.OwningColumn.Name
            Select Case ecName
                Case "MoPage"
                    AddHandler editingControl.KeyPress, AddressOf MyClass.OnDigitKeyPress
            End Select
        End If
    End Sub

    Private Sub ShowSearchWindowFromMenu(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindMenuItem.Click
        ' The saved position, size and option are applied only when the search form is hidden; a
        ' visible one keeps its current place.
        If My.Forms.SearchForm.Visible = True Then
        Else
            My.Forms.SearchForm.Top = AppSettings.FindTop
            My.Forms.SearchForm.Left = AppSettings.FindLeft
            My.Forms.SearchForm.Height = AppSettings.FindHeight
            My.Forms.SearchForm.Width = AppSettings.FindWidth
            My.Forms.SearchForm.FindOptionCheck.Checked = AppSettings.FindOption
        End If
        ' TopMost is set and then cleared around Show, which brings the form to the front without
        ' keeping it above other windows.
        My.Forms.SearchForm.TopMost = True
        My.Forms.SearchForm.Show()
        My.Forms.SearchForm.TopMost = False
    End Sub

    ''' <summary>
    ''' Flips the category setting and shows or hides the combo box to match. In read-only mode it
    ''' also puts either the read-mode title or the chosen category into the title label.
    ''' </summary>
    Private Sub ToggleCategoryVisibility(ByVal sender As Object, ByVal e As System.EventArgs) Handles CategoryToggleButton.Click
        If AppSettings.ShowCategory Then
            AppSettings.ShowCategory = False
        Else
            AppSettings.ShowCategory = True
        End If

        Me.CategoryComboBox.Visible = AppSettings.ShowCategory
        If AppSettings.ReadOnlyMode Then
            If AppSettings.ShowCategory = False Then
                MyBase.ReadOnlyLabel3.Text = AppSettings.ReadModeTitle
            Else
                MyBase.ReadOnlyLabel3.Text = Me.CategoryComboBox.Text
            End If
        End If
    End Sub

    Private Sub OnCategoryChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CategoryComboBox.SelectedValueChanged

        ' A non-empty category is saved for the current page; an empty one removes the page's
        ' category.
        If Me.CategoryComboBox.Text <> "" Then
            PageFiles.SavePageCategory(AppSettings.CurrentPage, Me.CategoryComboBox.Text)
        Else
            PageFiles.DeletePageCategory(AppSettings.CurrentPage)
        End If

    End Sub


End Class
End Namespace
