Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace App
    Partial Public Class MainForm
        Inherits MouldingForm

#Region " subroutine of Wakeup Process "

        ''' <summary>
        ''' Opens a color dialog seeded with the stored custom colors. On OK, it applies the chosen
        ''' color to every index tab whose button currently has a ContextMenuStrip assigned, then
        ''' saves the dialog's custom colors back.
        ''' </summary>
        Private Sub PickColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabColorMenuItem.Click
            ' 色選択ダイアログを使う
            Dim cd As New ColorDialog()
            ' 独自の色を選択できるようにする
            cd.AllowFullOpen = True
            '純色だけに制限する
            cd.SolidColorOnly = False

            ' The dialog takes exactly 16 custom colors, so PageCache.CustomColors must hold at
            ' least 16 entries; indexes 0 through 15 are copied in order.
            cd.CustomColors = New Integer(15) {PageCache.CustomColors(0), PageCache.CustomColors(1), PageCache.CustomColors(2), PageCache.CustomColors(3), _
            PageCache.CustomColors(4), PageCache.CustomColors(5), PageCache.CustomColors(6), PageCache.CustomColors(7), _
            PageCache.CustomColors(8), PageCache.CustomColors(9), PageCache.CustomColors(10), PageCache.CustomColors(11), _
            PageCache.CustomColors(12), PageCache.CustomColors(13), PageCache.CustomColors(14), PageCache.CustomColors(15)}

            '色選択ダイアログを表示する
            If cd.ShowDialog() = DialogResult.OK Then
                Dim i As Integer
                ' Twenty tab slots are fixed here, so IndexButtons and PageCache.Bookmarks must
                ' each have at least 20 entries; several tabs can receive the same color in one
                ' pass.
                For i = 0 To 19
                    If IsNothing(IndexButtons(i).ContextMenuStrip) = False Then
                        ' Bookmarks keep colors as ARGB integers, so the Color from the dialog is
                        ' converted before it is stored.
                        PageCache.Bookmarks(i).Color = AppSettings.ColorToArgb(cd.Color)
                    End If
                Next i

                ' Copied back so the custom colors picked in this session are offered again the
                ' next time the dialog opens.
                For i = 0 To PageCache.CustomColors.Length - 1
                    PageCache.CustomColors(i) = cd.CustomColors(i)
                Next
            End If
            ' Runs even after Cancel, so the tab buttons always repaint from the current bookmark
            ' data.
            Call UpdateIndexButtons()
        End Sub

        Private Sub OnToggleIndexTabClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToggleIndexTabButton.Click
            ' Toggles the bookmark tab for the page being shown; the returned code is not used
            ' here.
            Call ToggleIndexTab(AppSettings.CurrentPage)
        End Sub

        ''' <summary>
        ''' Adds or removes the bookmark tab for a page. It returns 2 when an existing tab was
        ''' removed, 1 when a new one was added, and 0 when all 20 slots are taken. A slot counts as
        ''' free when its Number is -1. Example: if page 12 is already in slot 3, slot 3 is cleared
        ''' and 2 is returned; otherwise the first free slot receives 12 and 1 is returned.
        ''' </summary>
        Public Function ToggleIndexTab(ByVal pageNumber As Integer) As Integer
            Dim i As Integer
            Dim existing, empty As Integer
            existing = -1
            empty = -1

            ' Only the first slot holding this page is found, so a page recorded twice would need
            ' two calls to clear both.
            For i = 0 To 19
                If PageCache.Bookmarks(i).Number = pageNumber Then
                    existing = i
                    Exit For
                End If
            Next i

            If existing > -1 Then
                ' Setting Number back to -1 frees the slot; its color and button position stay in
                ' place and are overwritten when the slot is reused.
                PageCache.Bookmarks(existing).Number = -1
                PageCache.Bookmarks(existing).Label = ""
                ToggleIndexTab = 2
            Else
                ' btm ends as the largest Top among occupied tabs, which is where the new tab is
                ' stacked below; it stays 0 when no tab is occupied.
                Dim btm As Integer = 0
                For i = 0 To 19
                    If PageCache.Bookmarks(i).Number > -1 Then
                        If btm < IndexButtons(i).Top Then
                            btm = IndexButtons(i).Top
                        End If
                    End If
                Next i

                ' The first free slot in index order is reused, not necessarily the one after the
                ' lowest tab.
                For i = 0 To 19
                    If PageCache.Bookmarks(i).Number = -1 Then
                        empty = i
                        Exit For
                    End If
                Next i

                If empty > -1 Then
                    PageCache.Bookmarks(empty).Number = pageNumber
                    ' Int(255 * Rnd()) yields 0 to 254, so each channel ends up in 1 to 255; for
                    ' example, Rnd() = 0.5 gives Int(127.5) + 1 = 128. Randomize reseeds from the
                    ' timer so colors differ between runs.
                    Randomize()
                    Dim c(2) As Integer
                    c(0) = Int((255) * Rnd()) + 1
                    c(1) = Int((255) * Rnd()) + 1
                    c(2) = Int((255) * Rnd()) + 1

                    ' RGB packs the channels into a Win32 color value and FromWin32 turns that
                    ' into a Color. ColorToArgb then stores it in the same ARGB form that
                    ' PickColor uses.
                    PageCache.Bookmarks(empty).Color = AppSettings.ColorToArgb(ColorTranslator.FromWin32(RGB(c(0), c(1), c(2))))
                    PageCache.Bookmarks(empty).Label = ""
                    ' With no other tabs, the new one is placed at Top 56. Otherwise it goes one
                    ' button height below the lowest tab, unless that would pass the working-area
                    ' height minus 180, in which case it shares the lowest tab's Top. Example: btm
                    ' 300, height 40 and working height 800 give a limit of 620; 340 is within it,
                    ' so Top becomes 340.
                    If btm = 0 Then
                        IndexButtons(empty).Top = 56
                    Else
                        Dim ibtm As Integer = Screen.GetWorkingArea(Me).Height - 180
                        If (btm + IndexButtons(0).Height) > ibtm Then
                            IndexButtons(empty).Top = btm
                        Else
                            IndexButtons(empty).Top = btm + IndexButtons(0).Height
                        End If
                    End If
                Else
                    ' All 20 slots are occupied, so a message is shown and 0 is returned before
                    ' the buttons or layout are refreshed.
                    PageCache.ShowMessage(0, "")
                    Return 0

                End If
                ToggleIndexTab = 1
            End If
            ' Both the add and remove paths refresh the buttons and then the layout;
            ' LayoutControls also trims each tab's height to fit below its new Top.
            Call UpdateIndexButtons()
            Call LayoutControls()
        End Function

        Private Sub HandleResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
            ' Each size change reapplies every computed position and size, and Refresh repaints
            ' the form with them right away.
            Call LayoutControls()
            Me.Refresh()
        End Sub

        ''' <summary>
        ''' Sizes the grid, memo box, frame, attachment strip and navigation strip from the form's
        ''' current Height and Width using fixed pixel offsets. The grid sits exactly over the memo
        ''' box, and SetViewMode decides which of the two is visible. Example: a form 600 high and
        ''' 800 wide gives the grid a height of 600 - 132 + 39 - 5 = 502 and a width of 800 - 43 - 6
        ''' = 751.
        ''' </summary>
        Public Sub LayoutControls()
            ContentsGrid.Top = MemoBox.Top
            ContentsGrid.Left = MemoBox.Left
            ContentsGrid.Height = Me.Height - 132 + 39 - 5
            ContentsGrid.Width = Me.Width - 43 - 6


            ' The attachment strip is 38 px tall for one to three items and 62 px for more, and
            ' the memo box shrinks by the same step. With a 600 px form, two attachments give a
            ' memo height of 463 and five give 439.
            If (Me.AttachmentList.Items.Count > 0) Then
                If Me.AttachmentList.Items.Count <= 3 Then
                    MemoBox.Height = Me.Height - 133 - 4
                    AttachmentLayout.Height = 38
                Else
                    MemoBox.Height = Me.Height - 157 - 4
                    AttachmentLayout.Height = 62
                End If

                ' The strips are stacked in order under the memo box, so the navigation strip's
                ' Top depends on whether attachments exist. With no attachments, the memo height
                ' is 600 - 132 + 38 - 5 = 501 for a 600 px form.
                AttachmentLayout.Top = MemoBox.Bottom + 0
                NavigationLayout.Top = AttachmentLayout.Bottom + 4

            Else
                MemoBox.Height = Me.Height - 132 + 38 - 5
                NavigationLayout.Top = MemoBox.Bottom + 4
            End If

            MemoBox.Width = Me.Width - 43 - 6
            ' The frame surrounds the memo box with a 3 px margin on each side and reaches down to
            ' 53 px above the navigation strip.
            MemoFrame.Top = MemoBox.Top - 3
            MemoFrame.Left = MemoBox.Left - 3
            MemoFrame.Width = MemoBox.Width + 6
            MemoFrame.Height = NavigationLayout.Top - 53


            ' These positions track the right edge, so the command panel stays 120 px from it as
            ' the form widens.
            CommandPanel.Left = Me.Width - 120
            AttachmentLayout.Width = Me.Width - 49
            NavigationLayout.Width = Me.Width - 45

            '高さの条件付きアジャスト
            Dim hg As Integer = 44
            ' IndexButtons can be Nothing when this runs, and the tab sizing is skipped then.
            If IsNothing(IndexButtons) = False Then
                Dim i As Integer
                For i = 0 To IndexButtons.Length - 1
                    ' Each tab gets the configured IndexTabHeight unless fewer pixels remain
                    ' between its Top and the form height minus 44; in that case it is clipped to
                    ' that room. Example: a form height of 600 and a tab Top of 500 leave 56, so
                    ' an IndexTabHeight of 80 becomes 56.
                    If (Me.Height - IndexButtons(i).Top - hg) > AppSettings.IndexTabHeight Then
                        IndexButtons(i).Height = AppSettings.IndexTabHeight
                    Else
                        IndexButtons(i).Height = Me.Height - IndexButtons(i).Top - hg
                    End If

                Next i
            End If
        End Sub

#End Region


#Region " subroutine of RichtextBox Function "
        ''' <summary>
        ''' Returns the string with a CRLF between each pair of characters and none after the last.
        ''' For example, "ABC" becomes A, CRLF, B, CRLF, C, and an empty string stays empty. Mid is
        ''' 1-based, which is why the loop starts at 1.
        ''' </summary>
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

        Private Sub OnUndoClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemoUndoMenuItem.Click
            MemoBox.Undo()
        End Sub

        Private Sub OnCutClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemoCutMenuItem.Click
            MemoBox.Cut()
        End Sub

        Private Sub OnCopyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemoCopyMenuItem.Click
            ' After the copy, the clipboard contents are pasted into ScratchRichTextBox and that
            ' box is cleared again, so it never keeps the copied text.
            MemoBox.Copy()
            ScratchRichTextBox.Paste()
            ScratchRichTextBox.Clear()
        End Sub

        Private Sub OnPasteClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemoPasteMenuItem.Click
            ' Focus goes back to the memo box after pasting, since the menu click can leave it
            ' elsewhere.
            MemoBox.Paste()
            MemoBox.Focus()
        End Sub

        Private Sub OnSelectAllClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemoSelectAllMenuItem.Click
            MemoBox.SelectAll()
        End Sub

        Private Sub OnInsertDateClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles InsertDateMenuItem.Click
            ' Replaces the current selection with the formatted current date, or inserts it at the
            ' caret when nothing is selected.
            MemoBox.SelectedText = AppSettings.FormatCurrentDate()
        End Sub

        ''' <summary>
        ''' Each template handler inserts an RTF file named 01.rtf to 05.rtf from TemplateFolder at
        ''' the selection, read as Shift-JIS text, and does nothing if the file is missing. The
        ''' folder path is joined without a separator, so TemplateFolder must end with one.
        ''' </summary>
        Private Sub OnLoadTemplate01Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Template1MenuItem.Click
            If System.IO.File.Exists(AppSettings.TemplateFolder & "01.rtf") = True Then
                MemoBox.SelectedRtf = AppSettings.ReadFileShiftJis(AppSettings.TemplateFolder & "01.rtf")
            End If
        End Sub

        Private Sub OnLoadTemplate02Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Template2MenuItem.Click
            If System.IO.File.Exists(AppSettings.TemplateFolder & "02.rtf") = True Then
                MemoBox.SelectedRtf = AppSettings.ReadFileShiftJis(AppSettings.TemplateFolder & "02.rtf")
            End If
        End Sub

        Private Sub OnLoadTemplate03Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Template3MenuItem.Click
            If System.IO.File.Exists(AppSettings.TemplateFolder & "03.rtf") = True Then
                MemoBox.SelectedRtf = AppSettings.ReadFileShiftJis(AppSettings.TemplateFolder & "03.rtf")
            End If
        End Sub

        Private Sub OnLoadTemplate04Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Template4MenuItem.Click
            If System.IO.File.Exists(AppSettings.TemplateFolder & "04.rtf") = True Then
                MemoBox.SelectedRtf = AppSettings.ReadFileShiftJis(AppSettings.TemplateFolder & "04.rtf")
            End If
        End Sub

        Private Sub OnLoadTemplate05Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Template5MenuItem.Click
            If System.IO.File.Exists(AppSettings.TemplateFolder & "05.rtf") = True Then
                MemoBox.SelectedRtf = AppSettings.ReadFileShiftJis(AppSettings.TemplateFolder & "05.rtf")
            End If
        End Sub

        ''' <summary>
        ''' Runs before the typed character reaches the box, so the checks below see the text as it
        ''' was before this key.
        ''' </summary>
        Private Sub OnPageNumberKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PageNumberBox.KeyPress
            '入力されたキーが 0～9 以外の場合はイベントをキャンセルする
            If ((e.KeyChar < "0"c Or "9"c < e.KeyChar) And _
                    e.KeyChar <> vbBack) Then
                ' Enter is also outside 0 to 9, so it is suppressed here but still acted on
                ' further down.
                e.Handled = True
            End If

            ' The box shows the current page as "- n -", which is not numeric, so the first key
            ' press empties it before a new number is typed.
            If IsNumeric(PageNumberBox.Text) = False Then
                PageNumberBox.Text = ""
            End If

            ' On Enter, text that is not a valid Integer (including overflow such as 99999999999)
            ' or is negative is replaced by "- current page -". A value of 0 switches to the
            ' contents grid and refreshes its rows, and any positive number opens that page.
            If e.KeyChar = ControlChars.Cr Then
                If Integer.TryParse(PageNumberBox.Text, Nothing) = False Then
                    PageNumberBox.Text = "- " & AppSettings.CurrentPage & " -"
                    Return
                End If
                If CInt(PageNumberBox.Text) < 0 Then
                    PageNumberBox.Text = "- " & AppSettings.CurrentPage & " -"
                    Return
                End If

                If CInt(PageNumberBox.Text) <> 0 Then
                    GoToPage(CInt(PageNumberBox.Text))
                Else
                    SetViewMode(CInt(PageNumberBox.Text))
                    Call RefreshGridRows()
                End If
            End If
        End Sub

        Private Sub OnZoomInClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZoomInMenuItem.Click
            ' Zooming in multiplies the factor by 1.2 and is refused once the rounded result would
            ' reach 63. For example, 1.0 becomes 1.2, while 55 would give 66 and so stays at 55.
            Dim i = CInt(MemoBox.ZoomFactor + (MemoBox.ZoomFactor / 5))
            If i < 63 Then
                MemoBox.ZoomFactor = MemoBox.ZoomFactor + (MemoBox.ZoomFactor / 5)
            End If
        End Sub

        Private Sub OnZoomOutClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZoomOutMenuItem.Click
            ' Zooming out multiplies by 0.8 with a floor of 0.2; for example, 0.24 would give
            ' 0.192 and is set to 0.2 instead.
            If MemoBox.ZoomFactor > 0 Then
                Dim i = MemoBox.ZoomFactor - (MemoBox.ZoomFactor / 5)
                If i <= 0.2 Then
                    MemoBox.ZoomFactor = 0.2
                Else
                    MemoBox.ZoomFactor = MemoBox.ZoomFactor - (MemoBox.ZoomFactor / 5)
                End If
            End If
        End Sub

        Private Sub OnPrintPreviewClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreviewMenuItem.Click
            PreviewDialog.ShowDialog()
        End Sub

#End Region

#Region " Print "
        Private Sub OnBeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintJob.BeginPrint
            ' Reset at the start of every print job so that each run starts from the first
            ' character.
            _printOffset = 0
        End Sub

        Private Sub OnPrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles PrintJob.PrintPage
            ' FormatRange lays out text from _printOffset on this page, and its return value is
            ' kept as the start of the next page. More pages are requested until that offset
            ' reaches TextLength.
            _printOffset = MemoBox.FormatRange(_printOffset, MemoBox.TextLength, ev)

            If _printOffset < MemoBox.TextLength Then
                ev.HasMorePages = True
            Else
                ev.HasMorePages = False
            End If
        End Sub

        ''' <summary>
        ''' Margins are held in hundredths of an inch. In metric regions they are multiplied by 2.54
        ''' before the dialog is shown and divided again if it is cancelled, so Cancel leaves them
        ''' about where they were. CInt rounds each step; for example, 33 becomes 84 and then 33
        ''' again. On OK, the values from the dialog are kept and written to the console.
        ''' </summary>
        Private Sub OnPageSetupClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageSetupMenuItem.Click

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

        Private Sub OnPageNumberLostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageNumberBox.LostFocus
            ' Unlike the Enter path, IsNumeric here also accepts text such as "1.5", which CInt
            ' then rounds. Otherwise the same rules apply: invalid or negative text restores the
            ' "- n -" display, 0 shows the contents grid, and a positive number opens that page.
            If IsNumeric(PageNumberBox.Text) = False Then
                PageNumberBox.Text = "- " & AppSettings.CurrentPage & " -"
                Return
            End If
            If CInt(PageNumberBox.Text) < 0 Then
                PageNumberBox.Text = "- " & AppSettings.CurrentPage & " -"
                Return
            End If
            If CInt(PageNumberBox.Text) <> 0 Then
                GoToPage(CInt(PageNumberBox.Text))
            Else
                SetViewMode(CInt(PageNumberBox.Text))
                Call RefreshGridRows()
            End If
        End Sub

        ''' <summary>
        ''' Opens a new sticky note for the page and returns True. It returns False instead when
        ''' IsItemInUse reports the layout in use, or when 20 or more notes are open. pageNumber
        ''' arrives as a padded string such as "00012" and is converted with CInt, so it must be
        ''' numeric.
        ''' </summary>
        Public Function TryCreateNote(ByVal pageNumber As String) As Boolean
            Dim rec As PageCache.LayoutRecord
            TryCreateNote = False
            ' Runs before the checks, so the in-use test and the count below see OpenNotes after
            ' RemoveClosedNotes has run.
            Call PageCache.RemoveClosedNotes()
            rec.PageNumber = CInt(pageNumber)
            ' The default placement is 20, 20 with size and color from the note settings; the
            ' position changes below only if notes are already open.
            rec.Left = 20
            rec.Top = 20
            rec.Width = PageCache.NoteSettings.Width
            rec.Height = PageCache.NoteSettings.Height
            rec.Color = PageCache.NoteSettings.Color
            rec.Title = ""
            rec.CloseBoxVisible = True
            rec.IsLocked = True
            rec.MoveBoxVisible = True
            If CBool(AppSettings.IsItemInUse(rec)) Then
                Return False
            End If

            Dim cnt As Integer = 0
            If IsNothing(PageCache.OpenNotes) = False Then
                cnt = PageCache.OpenNotes.Length
            End If
            ' The cap is 20 entries: a count of 20 or more shows a message and returns False
            ' without creating a form.
            If 19 < cnt Then
                PageCache.ShowMessage(0, "")
                Return False
            End If

            ' Once notes are open, a new one goes below the lowest of them (TopForm.FindFreePosition).
            If IsNothing(PageCache.OpenNotes) = False Then
                My.Forms.TopForm.FindFreePosition(rec.Top, rec.Left)
            End If

            ' OpenNotes grows by one entry per note and the new form is always the last element,
            ' which is why the steps below address it through UBound.
            If IsNothing(PageCache.OpenNotes) Then
                ReDim PageCache.OpenNotes(0)
                PageCache.OpenNotes(0) = New StickyNoteForm()
            Else
                ReDim Preserve PageCache.OpenNotes(UBound(PageCache.OpenNotes) + 1)
                PageCache.OpenNotes(UBound(PageCache.OpenNotes)) = New StickyNoteForm()
            End If

            ' A settings value of 1 shows the note's LineBox; any other value hides it.
            If PageCache.NoteSettings.TitleLineView = 1 Then
                PageCache.OpenNotes(UBound(PageCache.OpenNotes)).LineBox.Visible = True
            Else
                PageCache.OpenNotes(UBound(PageCache.OpenNotes)).LineBox.Visible = False
            End If

            ' ColorMode 1 calls ShowNote with mode 0; any other value re-applies the settings
            ' color to rec and uses mode 1.
            If PageCache.NoteSettings.ColorMode = 1 Then
                PageCache.OpenNotes(UBound(PageCache.OpenNotes)).ShowNote(rec, 0, True)
            Else
                rec.Color = PageCache.NoteSettings.Color
                PageCache.OpenNotes(UBound(PageCache.OpenNotes)).ShowNote(rec, 1, True)
            End If

            If IsNothing(PageCache.OpenNotes(UBound(PageCache.OpenNotes))) = False Then
                PageCache.OpenNotes(UBound(PageCache.OpenNotes)).Show()
            End If
            Return True
        End Function

        ''' <summary>
        ''' Searches forward from near the caret for any of the space-separated words in word and
        ''' replaces the first match with replacement. If nothing is found after the caret, the
        ''' search wraps to the beginning. Each word is regex-escaped and joined with "|", so "a.b
        ''' cd" becomes a\.b|cd and punctuation matches literally; matching is case-sensitive.
        ''' </summary>
        Public Sub FindAndReplace(ByVal word As String, ByVal replacement As String)
            Dim pos As Integer = MemoBox.SelectionStart
            ' With a selection starting at 0, pos is moved to 1 so the offset step below applies
            ' to it too.
            If MemoBox.SelectedText <> "" And pos = 0 Then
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

            ' The search start moves one past SelectionStart while that stays inside the text. A
            ' caret at 5 searches from 6, a selection at 0 searches from 2, and a caret at 0 with
            ' no selection searches from 0.
            If pos < 1 Then
                pos = 0
            ElseIf MemoBox.Text.Length > pos Then
                pos = pos + 1
            End If

            '検索
            'Regexオブジェクトの作成
            r = New Regex(searchword)
            matchResult = r.Matches(MemoBox.Text, pos)

            ' Only the first match is used; selecting it and setting SelectedText replaces exactly
            ' the matched characters.
            If matchResult.Count > 0 Then
                pos = matchResult.Item(0).Index
                If pos > -1 Then
                    MemoBox.Select(pos, matchResult.Item(0).ToString().Length)
                    MemoBox.SelectedText = replacement
                    MemoBox.Focus()
                End If
            Else 'もし見つからなかったらはじめから検索
                ' Wrap-around: the same pattern is searched again from position 0, and if that
                ' also finds nothing the text is left unchanged.
                r2 = New Regex(searchword)
                matchResult2 = r2.Matches(MemoBox.Text, 0)

                If matchResult2.Count > 0 Then
                    pos = matchResult2.Item(0).Index
                    MemoBox.Select(pos, matchResult2.Item(0).ToString().Length)
                    MemoBox.SelectedText = replacement
                    MemoBox.Focus()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Tries to open a note for the current page, padded to five digits (page 12 gives
        ''' "00012"), and returns focus to the memo box on success. If that fails, every open note
        ''' for this page is closed instead. When the first matching note's CloseBox is hidden,
        ''' message 10 asks first, and a No answer leaves all notes open.
        ''' </summary>
        Private Sub OnToggleNoteClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoteMenuItem.Click

            Dim objstr As String = AppSettings.CurrentPage.ToString("00000")

            If TryCreateNote(objstr) = False Then
                Dim i As Integer
                For i = 0 To UBound(PageCache.OpenNotes)
                    If PageCache.OpenNotes(i).CurrentNote.PageNumber = objstr Then
                        If PageCache.OpenNotes(i).CloseBox.Visible = True Then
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

                ' All matching notes are closed, not just the first one checked above.
                For i = 0 To UBound(PageCache.OpenNotes)
                    If PageCache.OpenNotes(i).CurrentNote.PageNumber = objstr Then
                        PageCache.OpenNotes(i).CloseNote()
                    End If
                Next i
            Else
                MemoBox.Focus()
            End If
        End Sub

#End Region

#Region " subroutine of Memoup"

        ''' <summary>
        ''' Asks each visible note that belongs to the page now shown to refresh its attachment
        ''' display. Other notes are left alone, and nothing happens when no notes exist.
        ''' </summary>
        Public Sub UpdateNoteAttachments()
            If IsNothing(PageCache.OpenNotes) = False Then
                Dim i As Object

                For i = 0 To UBound(PageCache.OpenNotes)
                    If PageCache.OpenNotes(i).Visible = True Then
                        If PageCache.OpenNotes(i).CurrentNote.PageNumber = AppSettings.CurrentPage Then
                            PageCache.OpenNotes(i).UpdateAttachmentVisibility()
                        End If
                    End If
                Next i
            End If
        End Sub

#End Region

#Region " subroutine of Command "

        ''' <summary>
        ''' Deletes the selected attachment of the current page unless in read-only mode, then
        ''' removes storage folders that became empty. The page folder is checked before its prefix
        ''' folder, so the prefix folder's count already reflects a removed page folder.
        ''' DeleteEmptyPage and UpdateListState run whenever the list has items, even with nothing
        ''' selected.
        ''' </summary>
        Private Sub OnDeleteAttachmentClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteAttachmentMenuItem.Click

            If AppSettings.ReadOnlyMode = True Then
                Exit Sub
            Else
                If Me.AttachmentList.Items.Count > 0 Then
                    If IsNothing(Me.AttachmentList.SelectedItem) = False Then
                        ' The list entry is removed only when PageFiles reports a successful
                        ' delete, so a failed delete leaves it listed.
                        If PageFiles.DeleteAttachment(Me.AttachmentList.SelectedItem.ToString(), AppSettings.CurrentPage) = True Then
                            Me.AttachmentList.Items.Remove(Me.AttachmentList.SelectedItem.ToString())
                        End If
                        Dim objstr As String = AppSettings.CurrentPage.ToString("00000")
                        ' The page folder path is AttachmentFolder, then FolderPrefix of the page,
                        ' then the five-digit page number, for example "00012" for page 12.
                        If PageCache.CountEntries(AppSettings.AttachmentFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & objstr) = 0 Then
                            PageCache.DeleteFolder(AppSettings.AttachmentFolder & PageCache.FolderPrefix(AppSettings.CurrentPage) & objstr)
                        End If

                        If PageCache.CountEntries(AppSettings.AttachmentFolder & PageCache.FolderPrefix(AppSettings.CurrentPage)) <= 0 Then
                            System.IO.Directory.Delete(AppSettings.AttachmentFolder & PageCache.FolderPrefix(AppSettings.CurrentPage), True)
                        End If
                    End If
                    DeleteEmptyPage(AppSettings.CurrentPage)
                    UpdateListState()
                End If
            End If
        End Sub

        Private Sub OnOpenItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenMenuItem.Click
            If IsNothing(Me.AttachmentList.SelectedItem) = False Then
                Dim fpath As Object
                fpath = Me.AttachmentList.SelectedItem

                Dim ext As String
                ' The extension is upper-cased so ".url" and ".URL" are treated alike.
                ext = System.IO.Path.GetExtension(fpath).ToUpper
                Select Case ext

                    ' .URL and .LNK files go through OpenItemPath; every other extension goes
                    ' through OpenFileExternally.
                    Case ".URL"
                        OpenItemPath(CStr(fpath))
                    Case ".LNK"
                        OpenItemPath(CStr(fpath))
                    Case Else
                        OpenFileExternally(CStr(fpath))
                End Select
            End If
        End Sub

        Private Sub OnHelpClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpFileButton.Click
            System.Windows.Forms.Help.ShowHelp(Me, Me.Help.HelpNamespace)
        End Sub

#End Region

#Region " subroutine access option via specific file "

        ''' <summary>
        ''' When unlocked, the contents grid is given 300 rows so there is room to type new entries;
        ''' when locked, the row count is left as it is. The edit-mode UI is applied either way.
        ''' </summary>
        Private Sub RefreshGridRows()

            If AppSettings.ContentsLocked = False Then
                ContentsGrid.RowCount = 300
            End If

            UpdateEditMode()
        End Sub

        ''' <summary>
        ''' Sets one of three grid states; read-only mode takes precedence over the lock flag.
        ''' Read-only hides all editing menu items, including the lock toggle. Locked keeps the
        ''' toggle, labelled to start editing, but hides the editing items; unlocked shows them,
        ''' allows cell selection and draws horizontal borders.
        ''' </summary>
        Private Sub UpdateEditMode()
            If AppSettings.ReadOnlyMode = True Then
                ContentsGrid.ReadOnly = True
                ContentsGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                ContentsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
                GridLockMenuItem.Visible = False
                GridCopyMenuItem.Visible = False
                GridCutMenuItem.Visible = False
                GridPasteMenuItem.Visible = False
                MenuSeparator1.Visible = False
                MenuSeparator2.Visible = False
                PasteFirstLineMenuItem.Visible = False
                PasteAllFirstLinesMenuItem.Visible = False

            Else
                If AppSettings.ContentsLocked = True Then
                    ContentsGrid.ReadOnly = True
                    ContentsGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    ContentsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
                    GridLockMenuItem.Text = "編集する"
                    GridCopyMenuItem.Visible = False
                    GridCutMenuItem.Visible = False
                    GridPasteMenuItem.Visible = False
                    MenuSeparator1.Visible = False
                    MenuSeparator2.Visible = False
                    PasteFirstLineMenuItem.Visible = False
                    PasteAllFirstLinesMenuItem.Visible = False
                Else
                    ContentsGrid.ReadOnly = False
                    ContentsGrid.SelectionMode = DataGridViewSelectionMode.CellSelect
                    GridLockMenuItem.Text = "編集をロックする"
                    GridCopyMenuItem.Visible = True
                    GridCutMenuItem.Visible = True
                    GridPasteMenuItem.Visible = True
                    MenuSeparator1.Visible = True
                    MenuSeparator2.Visible = True
                    PasteFirstLineMenuItem.Visible = True
                    PasteAllFirstLinesMenuItem.Visible = True
                    ContentsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
                End If
            End If
        End Sub


        Private Sub OnCellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ContentsGrid.CellBeginEdit
            ' While a cell is being edited, the grid's context menu is swapped for an empty one so
            ' the grid menu cannot act mid-edit; CellEndEdit puts ContentsGridMenu back.
            ContentsGrid.ContextMenuStrip = New ContextMenuStrip
        End Sub

        Private Sub OnCellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ContentsGrid.CellEndEdit
            ContentsGrid.ContextMenuStrip = ContentsGridMenu
            ' Each finished edit is written to the contents file at once, up to the last non-empty
            ' row.
            If AppSettings.ContentsLocked = False Then
                PageFiles.SaveContentsFile(ContentsGrid, LastFilledRow())
            End If
        End Sub

        ''' <summary>
        ''' Returns the index of the first visible note whose page is 0, the contents page, or -1
        ''' when there is none.
        ''' </summary>
        Public Function FindContentsNote() As Integer
            If IsNothing(PageCache.OpenNotes) = False Then
                Dim i As Object
                For i = 0 To UBound(PageCache.OpenNotes)
                    If PageCache.OpenNotes(i).Visible = True Then
                        If PageCache.OpenNotes(i).CurrentNote.PageNumber = 0 Then
                            Return i
                        End If
                    End If
                Next i
            End If
            Return -1
        End Function

        ''' <summary>
        ''' Scans upward from the last row for the first row whose two columns, joined and trimmed,
        ''' are not empty, and returns its index. For example, with 300 rows and data in rows 0 to 4
        ''' it returns 4. If every row is empty, the loop finishes with i at -1; Nothing values join
        ''' as empty text.
        ''' </summary>
        Private Function LastFilledRow() As Integer
            Dim i As Integer
            Dim data As String
            For i = ContentsGrid.RowCount - 1 To 0 Step -1
                data = Trim(ContentsGrid.Item(0, i).Value & ContentsGrid.Item(1, i).Value)
                If data.Equals(String.Empty) = False Then
                    Exit For
                End If
            Next i
            Return (i)
        End Function

        ''' <summary>
        ''' Handles keyboard editing in the unlocked grid. Delete, Ctrl+X and Ctrl+V change the
        ''' current cell and then save the contents file, so the file follows the grid; Ctrl+C only
        ''' copies.
        ''' </summary>
        Private Sub OnGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ContentsGrid.KeyDown

            If AppSettings.ContentsLocked = True Then Exit Sub

            If e.KeyCode = Keys.Delete Then
                ContentsGrid.CurrentCell.Value() = ""
                PageFiles.SaveContentsFile(ContentsGrid, LastFilledRow())
            End If

            ' The empty check is needed because Clipboard.SetText throws on an empty string.
            If e.Control AndAlso e.KeyCode = Keys.C AndAlso CStr(ContentsGrid.CurrentCell.Value) <> "" Then
                Clipboard.SetText(ContentsGrid.CurrentCell.Value)
            End If

            If e.Control AndAlso e.KeyCode = Keys.V Then
                Dim iData As IDataObject = Clipboard.GetDataObject()
                If iData.GetDataPresent(DataFormats.Text) Then
                    ContentsGrid.CurrentCell.Value() = CType(iData.GetData(DataFormats.Text), String)
                    PageFiles.SaveContentsFile(ContentsGrid, LastFilledRow())
                End If
            End If

            If e.Control AndAlso e.KeyCode = Keys.X Then
                ' The cell is cleared and saved even when it was already empty; only the clipboard
                ' write is skipped.
                If CStr(ContentsGrid.CurrentCell.Value) <> "" Then
                    Clipboard.SetText(ContentsGrid.CurrentCell.Value)
                End If
                ContentsGrid.CurrentCell.Value() = ""
                PageFiles.SaveContentsFile(ContentsGrid, LastFilledRow())
            End If
        End Sub

        ''' <summary>
        ''' Double-clicking acts only in locked mode. Column 1 of the current row is read as a page
        ''' number and opened if it lies from 1 to UpperPageLimit; for example, "12" opens page 12,
        ''' while "0" or text is ignored.
        ''' </summary>
        Private Sub OnCellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ContentsGrid.CellDoubleClick
            Dim data As String
            If AppSettings.ContentsLocked = True Then
                data = ContentsGrid.Item(1, ContentsGrid.CurrentCell.RowIndex).Value
                If IsNumeric(data) = False Then Exit Sub
                If CInt(data) > 0 And CInt(data) <= AppSettings.UpperPageLimit Then
                    GoToPage(CInt(data))
                End If
            End If
        End Sub

        Private Sub OnRowPrePaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs) Handles ContentsGrid.RowPrePaint
            ' Removes the focus rectangle from each row's painting while keeping every other part.
            e.PaintParts = e.PaintParts And Not DataGridViewPaintParts.Focus
        End Sub

#End Region

#Region "Command Menu Process"

        ''' <summary>
        ''' Flips the lock, then applies the matching UI state before RefreshGrid redraws the grid,
        ''' so the menu and grid agree.
        ''' </summary>
        Private Sub OnToggleLockClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridLockMenuItem.Click
            If AppSettings.ContentsLocked = True Then
                AppSettings.ContentsLocked = False
            Else
                AppSettings.ContentsLocked = True
            End If

            UpdateEditMode()
            PageCache.RefreshGrid(ContentsGrid, 0)
        End Sub


#End Region


        Private Sub OnCopyCellClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridCopyMenuItem.Click
            Try
                ' CommitEdit first pushes any text still being typed into the cell's Value, so the
                ' copy includes it. Any exception, such as from an empty or Nothing value, is
                ' caught, and the click then does nothing.
                ContentsGrid.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Clipboard.SetText(ContentsGrid.CurrentCell.Value.ToString())
            Catch ex As Exception
            End Try
        End Sub

        Private Sub OnCutCellClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridCutMenuItem.Click
            If AppSettings.ContentsLocked = True Then
                Exit Sub
            End If
            ' If SetText throws (for an empty cell, for example), the clear and save after it are
            ' skipped.
            Try
                Clipboard.SetText(ContentsGrid.CurrentCell.Value)
                ContentsGrid.CurrentCell.Value() = ""
                PageFiles.SaveContentsFile(ContentsGrid, LastFilledRow())
            Catch ex As Exception

            End Try
        End Sub

        Private Sub OnPasteCellClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridPasteMenuItem.Click
            If AppSettings.ContentsLocked = True Then
                Exit Sub
            End If
            Try
                Dim iData As IDataObject = Clipboard.GetDataObject()
                ' Only text clipboard data is pasted; any failure is caught and leaves the cell
                ' unchanged.
                If iData.GetDataPresent(DataFormats.Text) Then
                    ContentsGrid.CurrentCell.Value() = CType(iData.GetData(DataFormats.Text), String)
                    PageFiles.SaveContentsFile(ContentsGrid, LastFilledRow())
                End If
            Catch ex As Exception

            End Try
        End Sub
    End Class
End Namespace
