Imports System.Data.OleDb
Namespace App
Partial Public Class MainForm
    Inherits MouldingForm

    Private Sub SetViewMode(ByVal Index As Integer)
        If Index Then
            Me.CellGrid.Visible = False
            Me.DescriptionLabel.Visible = True
            Me.TitleLabel.Visible = True
            If AppSettings.ShowToolbar Then
                Me.DragTargetPanel.Visible = False
                MyBase.ReadOnlyLabel3.Text = AppSettings.LastOpenedPath
            Else
                Me.DragTargetPanel.Visible = True
            End If
            MyBase.TitleLabel.Visible = False
        Else
            Me.CellGrid.Visible = True
            Me.DescriptionLabel.Visible = False
            Me.DragTargetPanel.Visible = False
            Me.MainLayout.Visible = False
            Me.TitleLabel.Visible = False
            If AppSettings.ShowToolbar Then
                MyBase.TitleLabel.Visible = False
                MyBase.ReadOnlyLabel3.Text = AppSettings.LastOpenedPath & " 【目次】"
            Else
                MyBase.TitleLabel.Visible = True
            End If
            UpdateColorButtons()
        End If
    End Sub

    Private Sub NavigateToPage(ByVal sender As Object, ByVal e As EventArgs) Handles HelpMenuItem.Click
        Dim alPage As String = AppSettings.MinPageNumber.ToString("00000")
        If Me.TryCreatePage(alPage) = True Then
            Exit Sub
        End If
        Dim f As Integer
        For f = 0 To UBound(PageCache.OpenPages)
            If PageCache.OpenPages(f).CurrentNote.Top = alPage Then
                If PageCache.OpenPages(f).CloseBox.Visible = False Then
                    '非表示なら表示
                    If PageCache.ShowMessage(10, "") = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
                Exit For
            End If
        Next
        For f = 0 To UBound(PageCache.OpenPages)
            If PageCache.OpenPages(f).CurrentNote.Top = alPage Then
                PageCache.OpenPages(f).CloseNote()
            End If
        Next
    End Sub



    Private Sub OnPageCellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CellGrid.CellEnter
        Select Case e.ColumnIndex
            Case 0 '文章
                Me.CellGrid.ImeMode = System.Windows.Forms.ImeMode.Hiragana
            Case 1 'ページ
                Me.CellGrid.ImeMode = System.Windows.Forms.ImeMode.Disable
        End Select
    End Sub

    Private Sub OnDigitKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CellGrid.KeyPress
        Call FilterDigitsOnly(e)
    End Sub

    Sub FilterDigitsOnly(ByRef e As System.Windows.Forms.KeyPressEventArgs)
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub LoadRowPageText(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItalicMenuItem.Click
        If AppSettings.SnapToGrid Then Exit Sub
        Dim alPage As String = Me.CellGrid(1, Me.CellGrid.CurrentCell.RowIndex).Value
        If IsNumeric(alPage) Then
            Dim ap As Integer = CInt(alPage)
            If ap > 0 Then
                Dim Chapter As String = ap.ToString("00000")
                Dim fPath As String = AppSettings.DataRootFolder & PageCache.FolderPrefix(ap) & Chapter & ".txt"
                Me.CellGrid(0, Me.CellGrid.CurrentCell.RowIndex).Value = AppSettings.ReadFirstLines(fPath, 1)
                PageFiles.ExportCsv(CellGrid, MyClass.LastFilledRow)
            End If
        End If
    End Sub

    Private Sub OnRefreshClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnderlineMenuItem.Click
        If AppSettings.SnapToGrid Then Exit Sub
        Dim alLastRow As Integer = MyClass.LastFilledRow
        If PageCache.ShowMessage(10, "") = MsgBoxResult.No Then
            Exit Sub
        End If
        Call RefreshAllPageTexts()
    End Sub

    Private Sub RefreshAllPageTexts()
        Dim i As Integer
        Dim Page As String
        Dim Chapter As String
        Dim FilePath As String

        For i = 0 To MyClass.LastFilledRow
            Page = CellGrid(1, i).Value
            If IsNumeric(Page) Then
                Dim ap As Integer = CInt(Page)
                If ap > 0 Then
                    Chapter = ap.ToString("00000")
                    FilePath = AppSettings.DataRootFolder & PageCache.FolderPrefix(ap) & Chapter & ".txt"
                    Me.CellGrid(0, i).Value = AppSettings.ReadFirstLines(FilePath, 1)
                End If
            End If
        Next
        PageFiles.ExportCsv(CellGrid, MyClass.LastFilledRow)
        Exit Sub
    End Sub


    Private Sub OnEditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles CellGrid.EditingControlShowing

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

    Private Sub ShowToolWindow(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColorMenuItem.Click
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

    Private Sub ToggleTocVisibility(ByVal sender As Object, ByVal e As System.EventArgs) Handles TitleLabel.Click
        If AppSettings.UseDefaultColors Then
            AppSettings.UseDefaultColors = False
        Else
            AppSettings.UseDefaultColors = True
        End If

        Me.ReadOnlyLabel1.Visible = AppSettings.UseDefaultColors
        If AppSettings.ShowToolbar Then
            If AppSettings.UseDefaultColors = False Then
                MyBase.ReadOnlyLabel3.Text = AppSettings.LastOpenedPath
            Else
                MyBase.ReadOnlyLabel3.Text = Me.ReadOnlyLabel1.Text
            End If
        End If
    End Sub

    Private Sub SaveNote(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadOnlyLabel1.SelectedValueChanged

        If Me.ReadOnlyLabel1.Text <> "" Then
            PageFiles.SavePageData(AppSettings.MinPageNumber, Me.ReadOnlyLabel1.Text)
        Else
            PageFiles.DeletePageData(AppSettings.MinPageNumber)
        End If

    End Sub


End Class
End Namespace
