' Searches the memo pages and lists the matches in a grid. From there the user can open a page in
' the main editor, step through keyword matches, toggle sticky notes and bookmarks, or export the
' list to CSV. RunSearch and RunOptionSearch follow the same steps: lock the controls, gather the
' pages that have visible notes or bookmarks, and scan the period list from MergePageLists from
' the last sorted entry backwards. The scan stops at 2000 results or on request, and then the
' results are sorted and written into grid columns 0–5 and 7. The private _stopRequested flag is
' set by the stop button and by FormClosing, and is polled between steps; the Application.DoEvents
' calls let that click be processed during the loops. The stop button's caption also acts as
' state: it reads "中断" while work runs, and "ＯＫ" after the 2000-result cap, when clicking it
' unlocks the controls again.
Option Explicit On

Imports System.IO
Imports System.Text

Namespace App
Public Class SearchForm

#Region "変数定義"
    '処理中断ON
    Dim _stopRequested As Boolean = False
    ''' <summary>
    ''' Holds 0 or 1. Each search resets it to 0. The first click on the page-column header sorts
    ''' that column once and sets it to 1, after which the grid's automatic sorting takes over.
    ''' </summary>
    Dim _pageColumnSorted As Object = 0
#End Region

#Region "初期設定"
    'コンストラクタ
    Public Sub New()
        ' デザイナ利用時に必要
        InitializeComponent()
    End Sub
#End Region

#Region "検索処理"
    '処理種別１ キーワード指定・ "*.txt"検索　項目あるなら
    Private Sub RunSearch()
        ' Simple search. The date and attachment arguments below stay at their defaults, so
        ' FilterPageNames gets only the keyword and the category as limits.
        Dim NameNum As String
        Dim pageName As String
        Dim searchWord As String = Trim(KeywordBox.Text)
        ' 0 means the scan finished, 1 means the 2000-result cap was hit, and 2 means the user
        ' pressed stop. The Finally block reads this value to decide whether to unlock the
        ' controls.
        Dim stopReason As Integer = 0
        ' A new result set lets the page-column header do its one programmatic sort again.
        _pageColumnSorted = 0
        pageName = ""
        CountLabel.Text = "･･･"
        Dim pDateDiv As Integer = 0
        Dim pAttachment As Boolean = False
        Dim pSaisyuDateFrom As String = ""
        Dim pSaisyuDateTo As String = ""

        Try

            '検索処理
            ResultGrid.RowCount = 0 '行削除
            ' The inputs stay locked while DoEvents runs inside the loops, so a second search
            ' cannot start on top of this one.
            ResultGrid.Enabled = False
            StopButton.Text = "中断"
            StopLabel.Visible = False


            CategoryComboBox.Enabled = False
            KeywordBox.Enabled = False
            SearchButton.Enabled = False
            FindOptionCheck.Enabled = False

            OptionGroup.Enabled = False

            UpButton.Enabled = False
            DownButton.Enabled = False
            ListOutButton.Enabled = False


            'プログレスバー表示
            ProgressPanel.Visible = True
            ' Cleared before the loop, so a stop from an earlier run does not end this one at its
            ' first check.
            _stopRequested = False
            StopButton.Focus()

            Cursor = Cursors.WaitCursor

            Dim srcNaiyou As String
            srcNaiyou = CategoryComboBox.Text
            Dim inData() As String
            Dim outData() As String
            Dim datBuf() As String
            ' ReDim to -1 gives zero-length arrays, so .Length starts at 0 and the append pattern
            ' below works from the first folder.
            ReDim inData(-1)
            ReDim outData(-1)
            Dim idxSelect As Integer = 0

            '付箋あり
            Dim fusenData As New ArrayList
            Dim shioriData As New ArrayList

            ' Stores the page numbers of visible notes as plain, unpadded strings such as "42".
            ' The grid marks later compare them with NameNum, which is unpadded in the same way.
            If Not IsNothing(PageCache.OpenNotes) Then
                If PageCache.OpenNotes.Length > 0 Then
                    For wjj As Integer = 0 To UBound(PageCache.OpenNotes)
                        If PageCache.OpenNotes(wjj).Visible = True Then
                            fusenData.Add(PageCache.OpenNotes(wjj).CurrentNote.PageNumber.ToString)
                        End If

                    Next
                End If
            End If

            'しおりデータ指定があれば追加する
            For wjj As Integer = 0 To 19
                ' The bookmark table is read as 20 slots, indices 0 to 19, and a Number of -1
                ' marks an empty slot.
                If PageCache.Bookmarks(wjj).Number <> -1 Then
                    shioriData.Add(PageCache.Bookmarks(wjj).Number.ToString)
                End If
            Next

            Dim periodData() As String
            ReDim periodData(-1)
            ' Each entry is later passed through CInt to FolderPrefix, so every entry has to be
            ' numeric text.
            AppSettings.MergePageLists(periodData)  'periodDataに格納

            ' Sorted as text and then reversed, so the scan begins with the entry that sorts last
            ' as text. That matches numeric order only while all entries have the same width.
            Array.Sort(periodData)
            Array.Reverse(periodData)

            ProgressBar.Value = 0
            ProgressBar.Minimum = 0
            ' One step per period plus one final step after the grid is filled. For example, 5
            ' periods give a Maximum of 6, reached exactly when the search completes.
            ProgressBar.Maximum = periodData.Length + 1
            ProgressBar.Step = 1
            ProgressBar.Style = ProgressBarStyle.Continuous


            '検索キーなし/分類指定あり
            If searchWord = "" And srcNaiyou <> "" Then
                ' With no keyword but a category chosen, each period reads the category index
                ' files (*.dat) instead of scanning page text.
                For ii As Integer = 0 To periodData.Length - 1
                    ProgressBar.PerformStep()
                    Application.DoEvents()
                    Dim outData2() As String
                    ReDim outData2(-1)
                    ReDim datBuf(-1)

                    ' The folder path is the category folder plus this period's prefix.
                    datBuf = AppSettings.FindDatNumbers(AppSettings.CategoryFolder & PageCache.FolderPrefix(CInt(periodData(ii))), srcNaiyou, "*.dat")
                    '分類で絞り込む
                    FilterByCategory(datBuf, srcNaiyou)
                    ' Appends this period's hits to outData. When datBuf is empty, ReDim Preserve
                    ' outData(ss - 1) keeps the same length, so nothing is lost.
                    Dim ss As Integer = outData.Length
                    ReDim Preserve outData(ss + datBuf.Length - 1)
                    For jj As Integer = 0 To datBuf.Length - 1
                        outData(ss + jj) = datBuf(jj)
                    Next
                    ' The cap is tested after the append, so the list can pass 2000 by up to one
                    ' period's worth. Stop is checked only if the cap was not reached.
                    If outData.Length >= 2000 Then
                        stopReason = 1
                        Exit For
                    ElseIf _stopRequested = True Then
                        stopReason = 2
                        Exit For
                    End If

                    ' Running count, updated only for periods that did not end the loop.
                    CountLabel.Text = outData.Length.ToString

                Next


            Else

                ' Runs when a keyword is given, or when neither a keyword nor a category is given.
                Dim outData2() As String
                Dim tmpDirList As String()
                Dim datFilter As Object

                'ノーマルに検索
                'フォルダ名を渡せば中のファイルリストを返してくれる
                For ii As Integer = 0 To periodData.Length - 1
                    ProgressBar.PerformStep()
                    Application.DoEvents()
                    ReDim datBuf(-1)
                    ReDim outData2(-1)
                    ReDim tmpDirList(-1)

                    ' Candidate page names for this period, filtered by keyword and category, with
                    ' no date or attachment limit.
                    outData2 = AppSettings.FilterPageNames(PageCache.FolderPrefix(CInt(periodData(ii))), searchWord, pDateDiv, pSaisyuDateFrom, pSaisyuDateTo, "*.txt", pAttachment, srcNaiyou)

                    'キーワード/分類指定がない
                    If searchWord = String.Empty And srcNaiyou = String.Empty And pDateDiv = 0 Then

                        ' With no keyword, category or date limit, the numeric subfolders of the
                        ' attachment folder for this period are added if no existing entry
                        ' contains their name. Pages that have only attachments therefore still
                        ' appear.
                        datBuf = AppSettings.GetNumericSubfolders(AppSettings.AttachmentFolder & PageCache.FolderPrefix(CInt(periodData(ii))), False)

                        'キャッシュに含まれないディレクトリを抜き出して追加
                        For k As Integer = 0 To datBuf.Length - 1
                            ' VB Filter with Include True returns the entries that contain the
                            ' given text, ignoring case under CompareMethod.Text. An empty result
                            ' means no entry contains the name.
                            datFilter = Filter(outData2, datBuf(k), True, CompareMethod.Text)
                            If datFilter.Length = 0 Then
                                ' Grows the array by one slot, and the new last slot takes the
                                ' name.
                                ReDim Preserve outData2(outData2.Length)
                                outData2(outData2.Length - 1) = datBuf(k)
                            End If
                        Next


                        tmpDirList = AppSettings.ListDatNumbers(System.IO.Path.Combine(AppSettings.CategoryFolder, periodData(ii)))

                        'キャッシュに含まれないディレクトリを抜き出して追加
                        For k As Integer = 0 To tmpDirList.Length - 1
                            datFilter = Filter(outData2, tmpDirList(k), True, CompareMethod.Text)
                            If datFilter.Length = 0 Then
                                ReDim Preserve outData2(outData2.Length)
                                outData2(outData2.Length - 1) = tmpDirList(k)
                            End If
                        Next

                    End If


                    '分類で絞り込む
                    FilterByCategory(outData2, srcNaiyou)

                    Dim s1 As Integer = outData.Length
                    ReDim Preserve outData(s1 + outData2.Length - 1)
                    For jj As Integer = 0 To outData2.Length - 1
                        outData(s1 + jj) = outData2(jj)
                    Next
                    Dim s As Integer = inData.Length
                    ReDim Preserve inData(s + datBuf.Length - 1)
                    For jj As Integer = 0 To datBuf.Length - 1
                        inData(s + jj) = datBuf(jj)
                    Next
                    ' Same cap and stop test as the category-only branch.
                    If outData.Length >= 2000 Then
                        stopReason = 1
                        Exit For
                    ElseIf _stopRequested = True Then
                        stopReason = 2
                        Exit For
                    End If

                    CountLabel.Text = outData.Length.ToString

                Next

                ' With no keyword, every page with a visible note or a bookmark is added if
                ' missing, padded to five digits (42 becomes "00042") to match the names in
                ' outData. This runs after the loop, even after a stop or the cap, and these pages
                ' skip the category filter.
                If searchWord = String.Empty Then
                    Dim filterBuf As Object
                    Dim filterResult As Object
                    Dim filterResult2 As Object

                    ' The buffer starts empty. The UBound test creates slot 0 first, and each
                    ' later item grows the buffer by one.
                    filterBuf = New Object() {}
                    For i As Integer = 0 To fusenData.Count - 1
                        If UBound(filterBuf) = -1 Then
                            ReDim filterBuf(0)
                        Else
                            ReDim Preserve filterBuf(filterBuf.Length)
                        End If
                        filterBuf(filterBuf.Length - 1) = CInt(fusenData(i)).ToString("00000")
                    Next
                    For z As Integer = 0 To filterBuf.Length - 1
                        filterResult = Filter(outData, filterBuf(z), True, CompareMethod.Text)
                        If filterResult.Length = 0 Then
                            ReDim Preserve outData(outData.Length)
                            outData(outData.Length - 1) = filterBuf(z).ToString
                        End If
                    Next

                    filterBuf = New Object() {}
                    For i As Integer = 0 To shioriData.Count - 1
                        If UBound(filterBuf) = -1 Then
                            ReDim filterBuf(0)
                        Else
                            ReDim Preserve filterBuf(filterBuf.Length)
                        End If
                        filterBuf(filterBuf.Length - 1) = CInt(shioriData(i)).ToString("00000")
                    Next
                    For z As Integer = 0 To filterBuf.Length - 1
                        filterResult2 = Filter(outData, filterBuf(z), True, CompareMethod.Text)
                        If filterResult2.Length = 0 Then
                            ReDim Preserve outData(outData.Length)
                            outData(outData.Length - 1) = filterBuf(z).ToString
                        End If
                    Next

                End If


            End If


            ' Padded five-digit names sort as text in numeric order. When FindSortOrder is 1, the
            ' list is reversed to descending order.
            Array.Sort(outData)

            If AppSettings.FindSortOrder = 1 Then

                Array.Reverse(outData)

            End If

            ' RowCount was already set to 0 at the start, so an empty result leaves the grid
            ' empty.
            If outData.Length > 0 Then ResultGrid.RowCount = outData.Length
            '各値セット
            For Each value As String In outData

                pageName = value
                ' GetFileName drops any folder part, and CInt removes the padding. For example,
                ' "00042" becomes "42", and RSet then pads it to five characters ("   42") so that
                ' sorting column 0 as text matches numeric order.
                NameNum = Path.GetFileName(pageName)
                NameNum = CInt(NameNum).ToString
                ResultGrid.Item(0, idxSelect).Value = RSet(NameNum, 5)
                ' With no category chosen, each page's own category is read; otherwise every row
                ' shows the chosen category.
                If CategoryComboBox.Text = "" Then
                    ResultGrid.Item(1, idxSelect).Value = PageCache.ReadPageCategory(CInt(NameNum))
                Else
                    ResultGrid.Item(1, idxSelect).Value = srcNaiyou
                End If

                '内容サンプル取得
                Dim ss As String
                ' The text file path is built from the padded name. The preview is the file's
                ' first line, cut to 256 characters.
                ss = AppSettings.MemoFolder & PageCache.FolderPrefix(CInt(pageName)) & pageName & ".txt"
                ResultGrid.Item(2, idxSelect).Value = (Mid$(AppSettings.ReadFirstLines(ss, 1), 1, 256))


                ' Both sides are unpadded strings, so "42" matches "42" here. The same test is
                ' used for bookmarks below.
                If fusenData.IndexOf(NameNum) > -1 Then
                    ResultGrid.Item(3, idxSelect).Value = "●"
                Else
                    ResultGrid.Item(3, idxSelect).Value = ""
                End If


                If shioriData.IndexOf(NameNum) > -1 Then
                    ResultGrid.Item(4, idxSelect).Value = "●"
                Else
                    ResultGrid.Item(4, idxSelect).Value = ""
                End If

                If AppSettings.AttachmentFolderExists(NameNum) Then
                    ResultGrid.Item(5, idxSelect).Value = "●"
                Else
                    ResultGrid.Item(5, idxSelect).Value = ""
                End If


                ' Column 6 is not filled by the search.
                ResultGrid.Item(7, idxSelect).Value = PageCache.GetPageModifiedDate(CInt(NameNum))

                idxSelect += 1
                Application.DoEvents()

            Next

            ' The final step fills the bar to Maximum.
            ProgressBar.PerformStep()
            outData = Nothing
            pageName = Nothing
            fusenData = Nothing
            shioriData = Nothing
            ResultGrid.ClearSelection()
            ' Leaving from inside Try still runs the Finally block below.
            Exit Sub

        Catch ex As Exception

        Finally
            Cursor = Cursors.Default
            ' After a normal finish or a user stop, the controls unlock and the progress panel
            ' hides. After the cap (stopReason 1), they stay locked, StopLabel is shown, and the
            ' stop button becomes "ＯＫ", which btnStop_Click uses to unlock them.
            If stopReason = 0 Or stopReason = 2 Then

                'プログレスバー非表示
                CategoryComboBox.Enabled = True
                KeywordBox.Enabled = True
                SearchButton.Enabled = True
                FindOptionCheck.Enabled = True

                OptionGroup.Enabled = True
                ResultGrid.Enabled = True
                UpButton.Enabled = True
                DownButton.Enabled = True
                ListOutButton.Enabled = True

                ProgressPanel.Visible = False

            Else
                StopLabel.Visible = True
                StopButton.Text = "ＯＫ"

            End If
            ' An Integer assigned to Text is converted implicitly, because Option Strict is not
            ' on.
            CountLabel.Text = ResultGrid.Rows.Count
            KeywordBox.Focus()
        End Try

    End Sub

    '処理種別２ オプション指定
    Private Sub RunOptionSearch()
        ' Option search. It first checks the date boxes, then turns the chosen period radio into
        ' yyyyMMdd bounds in pDateFrom and pSaisyuDateTo. Then it follows RunSearch's steps,
        ' except that a Select Case picks where candidates come from.
        Dim pageName As String
        Dim pDateFrom As String = ""
        Dim pSaisyuDateTo As String = ""
        Dim pAttachment As Boolean
        Dim pDateDiv As Integer
        Dim stopReason As Integer
        Dim NameNum As String
        Dim searchWord As String = Trim(KeywordBox.Text)

        ' Checked only when a date check box and the range radio are both on. Full-width digits
        ' are narrowed before IsDate, and bad input shows a message and returns before any control
        ' is locked.
        If (DateCreatedCheck.Checked = True Or DateUpCheck.Checked = True) Then
            '日付指定
            If DateRangeRadio.Checked = True Then

                '日付指定のチェック
                If Trim(DateFromBox.Text) <> "" Then
                    ' An empty box skips its check and later leaves that bound blank.
                    Dim tmpDateText As String = StrConv(Trim(DateFromBox.Text), VbStrConv.Narrow)
                    If IsDate(tmpDateText) = False Then
                        PageCache.ShowMessage(1, "日付指定（開始）の入力が誤っています。" + ControlChars.NewLine + Now.ToString("yy/M/d") + " のような形式で入力して下さい。")
                        Exit Sub
                    End If
                End If

                If Trim(DateToBox.Text) <> "" Then
                    Dim tmpDateText As String = StrConv(Trim(DateToBox.Text), VbStrConv.Narrow)
                    If IsDate(tmpDateText) = False Then
                        PageCache.ShowMessage(1, "日付指定（終了）の入力が誤っています。" + ControlChars.NewLine + Now.ToString("yy/M/d") + " のような形式で入力して下さい。")
                        Exit Sub
                    End If
                End If

            End If

        End If

        '期間指定設定
        pDateDiv = 0

        ' Only the update-date check sets a nonzero pDateDiv. Several tests below treat 0 as "no
        ' date limit".
        If DateUpCheck.Checked = True Then
            pDateDiv = 2
        End If

        '添付
        If Me.AttachmentCheck.Checked = True Then
            pAttachment = True
        Else
            pAttachment = False
        End If


        '今日
        If TodayRadio.Checked = True Then

            ' 本日の日付を取得.
            pDateFrom = Now.ToString("yyyyMMdd")


            '３日以内
        ElseIf ThreeDaysRadio.Checked = True Then

            ' 2日前の日付を取得.
            Dim result2 = DateAdd(DateInterval.Day, -2, Now)
            ' Today minus 2 gives three days counting today; for example, run on the 10th, it
            ' starts on the 8th. Seven days and 31 days use -6 and -30 in the same way.
            pDateFrom = result2.ToString("yyyyMMdd")


            '７日以内
        ElseIf SevenDaysRadio.Checked = True Then

            ' 6日前の日付を取得.
            Dim result2 = DateAdd(DateInterval.Day, -6, Now)
            ' Today minus 6, so seven days counting today.
            pDateFrom = result2.ToString("yyyyMMdd")


            '３１日以内
        ElseIf ThirtyOneDaysRadio.Checked = True Then

            ' 30日前の日付を取得.
            Dim result2 = DateAdd(DateInterval.Day, -30, Now)
            ' Today minus 30, so 31 days counting today.
            pDateFrom = result2.ToString("yyyyMMdd")

            '今週
        ElseIf ThisWeekRadio.Checked = True Then
            ' With Sunday as the first day, Weekday returns 1 for Sunday through 7 for Saturday,
            ' so 1 - Weekday is the offset back to this Sunday. On a Wednesday (4), the offset is
            ' -3. No end bound is set.
            Dim result = Weekday(Now, FirstDayOfWeek.Sunday) * -1
            result = result + 1
            Dim result2 = DateAdd(DateInterval.Day, result, Now)
            pDateFrom = result2.ToString("yyyyMMdd")

            '先週
        ElseIf LastWeekRadio.Checked = True Then

            '先週の日曜日を取得.
            Dim result = Weekday(Now, FirstDayOfWeek.Sunday) * -1
            ' -Weekday - 6 reaches last Sunday; on a Wednesday (4), that is -10. Adding 6 (-4)
            ' gives last Saturday, which becomes the end bound.
            result = result - 6
            Dim result2 = DateAdd(DateInterval.Day, result, Now)
            pDateFrom = result2.ToString("yyyyMMdd")

            ' 先週の土曜日を取得.
            result2 = DateAdd(DateInterval.Day, result + 6, Now)
            pSaisyuDateTo = result2.ToString("yyyyMMdd")

            '今月
        ElseIf ThisMonthRadio.Checked = True Then
            ' Starts on day 01 of the current month, with no end bound.
            pDateFrom = Now.ToString("yyyyMM") + "01"

            '先月
        ElseIf LastMonthRadio.Checked = True Then

            ' Builds the first of this month as text and parses it with CDate. One day earlier is
            ' the last day of the previous month, which gives both the end bound and, through its
            ' own month, the start day 01.
            Dim s As String = Now.ToString("yyyy/MM/") + "01"
            Dim dd As Date = CDate(s)
            '先月末の日付を取得.
            Dim result2 = DateAdd(DateInterval.Day, -1, dd)
            pDateFrom = result2.ToString("yyyyMM") + "01"
            pSaisyuDateTo = result2.ToString("yyyyMMdd")

        ElseIf DateRangeRadio.Checked = True Then
            '日付指定

            '開始日
            Dim pDate As String
            pDate = StrConv(Trim(DateFromBox.Text), VbStrConv.Narrow)


            ' IsDate is false for an empty box, so only boxes with a parsable date become bounds.
            If IsDate(pDate) = True Then

                Dim ss As Date
                ss = CDate(pDate)
                pDateFrom = ss.ToString("yyyyMMdd")

            End If


            '終了日
            pDate = StrConv(Trim(DateToBox.Text), VbStrConv.Narrow)


            If IsDate(pDate) = True Then
                Dim ss As Date
                ss = CDate(pDate)
                pSaisyuDateTo = ss.ToString("yyyyMMdd")
            End If

        End If

        ' The state reset and control locking below match RunSearch and are undone in this
        ' method's Finally block.
        stopReason = 0
        _pageColumnSorted = 0
        pageName = ""
        CountLabel.Text = "･･･"

        Try

            '検索処理
            ResultGrid.RowCount = 0 '行削除
            ResultGrid.Enabled = False
            StopButton.Text = "中断"
            StopLabel.Visible = False


            CategoryComboBox.Enabled = False
            KeywordBox.Enabled = False
            SearchButton.Enabled = False
            FindOptionCheck.Enabled = False

            OptionGroup.Enabled = False

            UpButton.Enabled = False
            DownButton.Enabled = False
            ListOutButton.Enabled = False


            'プログレスバー表示
            ProgressPanel.Visible = True
            ' Cleared before any loop, as in RunSearch.
            _stopRequested = False
            StopButton.Focus()

            Cursor = Cursors.WaitCursor

            Dim srcNaiyou As String
            srcNaiyou = CategoryComboBox.Text
            Dim inData() As String
            Dim outData() As String
            Dim datBuf() As String
            ReDim inData(-1)
            ReDim outData(-1)
            Dim idxSelect As Integer = 0

            ' Declared as Object; used only as the inner loop counter when both the note and
            ' bookmark checks are on.
            Dim idxData As Object

            '付箋あり
            Dim fusenData As New ArrayList
            Dim shioriData As New ArrayList

            If Not IsNothing(PageCache.OpenNotes) Then
                If PageCache.OpenNotes.Length > 0 Then
                    For wjj As Integer = 0 To UBound(PageCache.OpenNotes)
                        If PageCache.OpenNotes(wjj).Visible = True Then
                            fusenData.Add(PageCache.OpenNotes(wjj).CurrentNote.PageNumber.ToString)
                        End If

                    Next
                End If
            End If

            'しおりデータ指定があれば追加する
            For wjj As Integer = 0 To 19
                If PageCache.Bookmarks(wjj).Number <> -1 Then
                    shioriData.Add(PageCache.Bookmarks(wjj).Number.ToString)
                End If
            Next


            Dim periodData() As String
            ReDim periodData(-1)

            AppSettings.MergePageLists(periodData)  'periodDataに格納

            Array.Sort(periodData)
            Array.Reverse(periodData)

            ProgressBar.Value = 0
            ProgressBar.Minimum = 0
            ProgressBar.Maximum = periodData.Length + 1
            ProgressBar.Step = 1
            ProgressBar.Style = ProgressBarStyle.Continuous

            ' Select Case True runs the first case whose condition is True, so the order of the
            ' cases matters.
            Select Case True
                ' Notes only: the candidates are the visible-note pages, padded, then filtered by
                ' category and by keyword, date and attachment. No folders are scanned, so the
                ' progress bar and the 2000 cap do not apply.
                Case StickyCheck.Checked = True And BookmarkCheck.Checked = False
                    '第１条件　N/A　付箋ありよみこみ　絞り込み　第２条件
                    ReDim outData(-1)

                    For ii As Integer = 0 To fusenData.Count - 1
                        If UBound(outData) = -1 Then
                            ReDim outData(0)
                        Else
                            ReDim Preserve outData(outData.Length)
                        End If

                        outData(outData.Length - 1) = CInt(fusenData(ii)).ToString("00000")


                    Next
                    ' The category filter runs first, then FilterByConditions applies keyword,
                    ' date and attachment to what is left.
                    FilterByCategory(outData, srcNaiyou)
                    FilterByConditions(outData, searchWord, pDateDiv, pDateFrom, pSaisyuDateTo, "*.txt", pAttachment)

                Case StickyCheck.Checked = False And BookmarkCheck.Checked = True
                    '第１条件　N/A　しおりありよみこみ　絞り込み　第２条件
                    ReDim outData(-1)
                    For ii As Integer = 0 To shioriData.Count - 1
                        If UBound(outData) = -1 Then
                            ReDim outData(0)
                        Else
                            ReDim Preserve outData(outData.Length)
                        End If

                        outData(outData.Length - 1) = CInt(shioriData(ii)).ToString("00000")

                    Next
                    FilterByCategory(outData, srcNaiyou)
                    FilterByConditions(outData, searchWord, pDateDiv, pDateFrom, pSaisyuDateTo, "*.txt", pAttachment)

                ' Both checked: only pages that have a visible note and are also bookmarked are
                ' kept, found by comparing the unpadded strings pairwise.
                Case StickyCheck.Checked = True And BookmarkCheck.Checked = True
                    '第１条件　付箋ありよみこみ　しおりありよみこみ　絞り込み　第２条件
                    ReDim outData(-1)
                    For ii As Integer = 0 To fusenData.Count - 1
                        For idxData = 0 To shioriData.Count - 1
                            ' A page listed twice in either list is added once for each matching
                            ' pair.
                            If fusenData(ii) = shioriData(idxData) Then
                                If UBound(outData) = -1 Then
                                    ReDim outData(0)
                                Else
                                    ReDim Preserve outData(outData.Length)
                                End If

                                outData(outData.Length - 1) = CInt(fusenData(ii)).ToString("00000")
                            End If


                        Next
                    Next
                    FilterByCategory(outData, srcNaiyou)
                    FilterByConditions(outData, searchWord, pDateDiv, pDateFrom, pSaisyuDateTo, "*.txt", pAttachment)

                ' Runs only when nothing in the option panel is checked, there is no keyword, and
                ' a category is chosen. It then uses the category index path, the same as
                ' RunSearch's first branch.
                Case StickyCheck.Checked = False And BookmarkCheck.Checked = False And AttachmentCheck.Checked = False And DateCreatedCheck.Checked = False And DateUpCheck.Checked = False And searchWord = "" And srcNaiyou <> ""
                    'キーワードがない　分類で検索
                    'フォルダ名を渡せば中のファイルリストを返してくれる
                    For ii As Integer = 0 To periodData.Length - 1
                        ProgressBar.PerformStep()
                        Application.DoEvents()
                        ReDim datBuf(-1)
                        ReDim inData(-1)
                        ' Here inData is refilled for each period and holds only that period's
                        ' category hits before they are appended to outData.
                        inData = AppSettings.FindDatNumbers(AppSettings.CategoryFolder & PageCache.FolderPrefix(CInt(periodData(ii))), srcNaiyou, "*.dat")
                        '分類で絞り込む
                        FilterByCategory(inData, srcNaiyou)

                        Dim s As Integer = outData.Length
                        ReDim Preserve outData(s + inData.Length - 1)
                        For jj As Integer = 0 To inData.Length - 1
                            outData(s + jj) = inData(jj)
                        Next
                        If outData.Length >= 2000 Then
                            stopReason = 1
                            Exit For
                        ElseIf _stopRequested = True Then
                            stopReason = 2
                            Exit For
                        End If

                        CountLabel.Text = outData.Length

                    Next

                ' General scan. Keyword, category, date bounds and the attachment flag all go to
                ' FilterPageNames for each period.
                Case Else


                    'ノーマルに検索
                    Dim outData2() As String
                    Dim tmpDirList As String()
                    Dim datFilter As Object
                    'フォルダ名を渡せば中のファイルリストを返してくれる
                    For ii As Integer = 0 To periodData.Length - 1

                        ProgressBar.PerformStep()
                        Application.DoEvents()
                        ReDim datBuf(-1)
                        ReDim outData2(-1)
                        ReDim tmpDirList(-1)

                        ' Attachment subfolders are read for every period here. They build up in
                        ' inData, and the attachment column is later read from inData.
                        datBuf = AppSettings.GetNumericSubfolders(AppSettings.AttachmentFolder & PageCache.FolderPrefix(CInt(periodData(ii))), False)
                        outData2 = AppSettings.FilterPageNames(PageCache.FolderPrefix(CInt(periodData(ii))), searchWord, pDateDiv, pDateFrom, pSaisyuDateTo, "*.txt", pAttachment, srcNaiyou)
                        'キーワード/分類指定がない
                        If searchWord = String.Empty And srcNaiyou = String.Empty And pDateDiv = 0 Then

                            'キャッシュに含まれないディレクトリを抜き出して追加
                            For k As Integer = 0 To datBuf.Length - 1
                                datFilter = Filter(outData2, datBuf(k), True, CompareMethod.Text)
                                If datFilter.Length = 0 Then
                                    ReDim Preserve outData2(outData2.Length)
                                    outData2(outData2.Length - 1) = datBuf(k)
                                End If
                            Next

                        End If

                        ' Index-file pages are merged only when there is also no attachment limit.
                        ' A page known only from a category index file cannot satisfy that limit.
                        If searchWord = String.Empty And srcNaiyou = String.Empty And AttachmentCheck.Checked = False And pDateDiv = 0 Then

                            tmpDirList = AppSettings.ListDatNumbers(System.IO.Path.Combine(AppSettings.CategoryFolder, periodData(ii)))

                            'キャッシュに含まれないディレクトリを抜き出して追加
                            For k As Integer = 0 To tmpDirList.Length - 1
                                datFilter = Filter(outData2, tmpDirList(k), True, CompareMethod.Text)
                                If datFilter.Length = 0 Then
                                    ReDim Preserve outData2(outData2.Length)
                                    outData2(outData2.Length - 1) = tmpDirList(k)
                                End If
                            Next

                        End If

                        '分類で絞り込む
                        FilterByCategory(outData2, srcNaiyou)

                        Dim s As Integer = outData.Length
                        ReDim Preserve outData(s + outData2.Length - 1)
                        For jj As Integer = 0 To outData2.Length - 1
                            outData(s + jj) = outData2(jj)
                        Next

                        Dim s2 As Integer = inData.Length
                        ReDim Preserve inData(s2 + datBuf.Length - 1)
                        For jj As Integer = 0 To datBuf.Length - 1
                            inData(s2 + jj) = datBuf(jj)
                        Next

                        If outData.Length >= 2000 Then
                            stopReason = 1
                            Exit For
                        ElseIf _stopRequested = True Then
                            stopReason = 2
                            Exit For
                        End If

                        CountLabel.Text = outData.Length

                    Next


                    '付箋・しおりのページを追加
                    If searchWord = String.Empty And pDateDiv = 0 And AttachmentCheck.Checked = False Then
                        ' Note and bookmark pages are added only when no keyword, date or
                        ' attachment limit is active, padded to five digits as in RunSearch.
                        Dim filterBuf As Object
                        Dim filterResult As Object
                        Dim filterResult2 As Object

                        filterBuf = New Object() {}
                        For i As Integer = 0 To fusenData.Count - 1
                            If UBound(filterBuf) = -1 Then
                                ReDim filterBuf(0)
                            Else
                                ReDim Preserve filterBuf(filterBuf.Length)
                            End If
                            filterBuf(filterBuf.Length - 1) = CInt(fusenData(i)).ToString("00000")
                        Next
                        For z As Integer = 0 To filterBuf.Length - 1
                            filterResult = Filter(outData, filterBuf(z), True, CompareMethod.Text)
                            If filterResult.Length = 0 Then
                                ReDim Preserve outData(outData.Length)
                                outData(outData.Length - 1) = filterBuf(z).ToString
                            End If
                        Next

                        filterBuf = New Object() {}
                        For i As Integer = 0 To shioriData.Count - 1
                            If UBound(filterBuf) = -1 Then
                                ReDim filterBuf(0)
                            Else
                                ReDim Preserve filterBuf(filterBuf.Length)
                            End If
                            filterBuf(filterBuf.Length - 1) = CInt(shioriData(i)).ToString("00000")
                        Next
                        For z As Integer = 0 To filterBuf.Length - 1
                            filterResult2 = Filter(outData, filterBuf(z), True, CompareMethod.Text)
                            If filterResult2.Length = 0 Then
                                ReDim Preserve outData(outData.Length)
                                outData(outData.Length - 1) = filterBuf(z).ToString
                            End If
                        Next

                    End If

            End Select
            ' Same order rule as RunSearch: text sort of padded names, reversed when FindSortOrder
            ' is 1.
            Array.Sort(outData)
            If AppSettings.FindSortOrder = 1 Then
                Array.Reverse(outData)
            End If
            If outData.Length > 0 Then ResultGrid.RowCount = outData.Length
            '各値セット
            For Each value As String In outData

                pageName = value
                NameNum = Path.GetFileName(pageName)
                NameNum = CInt(NameNum).ToString
                ResultGrid.Item(0, idxSelect).Value = RSet(NameNum, 5)
                If CategoryComboBox.Text = "" Then
                    ResultGrid.Item(1, idxSelect).Value = PageCache.ReadPageCategory(CInt(NameNum))
                Else
                    ResultGrid.Item(1, idxSelect).Value = srcNaiyou
                End If


                '内容サンプル取得
                Dim ss As String
                ss = AppSettings.MemoFolder & PageCache.FolderPrefix(CInt(pageName)) & pageName & ".txt"
                ResultGrid.Item(2, idxSelect).Value = (Mid$(AppSettings.ReadFirstLines(ss, 1), 1, 256))


                If fusenData.IndexOf(NameNum) > -1 Then
                    ResultGrid.Item(3, idxSelect).Value = "●"
                Else
                    ResultGrid.Item(3, idxSelect).Value = ""
                End If

                If shioriData.IndexOf(NameNum) > -1 Then
                    ResultGrid.Item(4, idxSelect).Value = "●"
                Else
                    ResultGrid.Item(4, idxSelect).Value = ""
                End If

                ' With no limits at all, each page's attachment folder is checked directly. In the
                ' scan path (neither the note nor the bookmark check), the attachment names
                ' gathered in inData are used. The note and bookmark paths scanned no folders, so
                ' they check directly.
                If StickyCheck.Checked = False And BookmarkCheck.Checked = False And AttachmentCheck.Checked = False And DateCreatedCheck.Checked = False And DateUpCheck.Checked = False And searchWord = "" Then
                    If AppSettings.AttachmentFolderExists(NameNum) Then
                        ResultGrid.Item(5, idxSelect).Value = "●"
                    Else
                        ResultGrid.Item(5, idxSelect).Value = ""
                    End If
                Else
                    If StickyCheck.Checked = False And BookmarkCheck.Checked = False Then
                        ' inData holds attachment subfolder names from every period scanned.
                        If AppSettings.ContainsPageNumber(inData, NameNum) = True Then
                            ResultGrid.Item(5, idxSelect).Value = "●"
                        Else
                            ResultGrid.Item(5, idxSelect).Value = ""
                        End If
                    Else

                        ' The note and bookmark cases did not fill inData, so the folder is
                        ' checked directly.
                        If AppSettings.AttachmentFolderExists(NameNum) Then
                            ResultGrid.Item(5, idxSelect).Value = "●"
                        Else
                            ResultGrid.Item(5, idxSelect).Value = ""
                        End If

                    End If

                End If

                ResultGrid.Item(7, idxSelect).Value = PageCache.GetPageModifiedDate(CInt(NameNum))
                idxSelect += 1
                Application.DoEvents()
            Next

            ProgressBar.PerformStep()
            outData = Nothing
            pageName = Nothing
            fusenData = Nothing
            shioriData = Nothing
            ResultGrid.ClearSelection()
            Exit Sub

        Catch ex As Exception

        Finally
            Cursor = Cursors.Default
            If stopReason = 0 Or stopReason = 2 Then

                'プログレスバー非表示
                CategoryComboBox.Enabled = True
                KeywordBox.Enabled = True
                SearchButton.Enabled = True
                FindOptionCheck.Enabled = True

                OptionGroup.Enabled = True
                ResultGrid.Enabled = True
                UpButton.Enabled = True
                DownButton.Enabled = True
                ListOutButton.Enabled = True

                ProgressPanel.Visible = False

            Else
                StopLabel.Visible = True
                StopButton.Text = "ＯＫ"

            End If
            CountLabel.Text = ResultGrid.Rows.Count
            KeywordBox.Focus()
        End Try

    End Sub


#End Region

#Region "ボタン等コントロール"

    '検索実行
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SearchButton.Click
        ' The option check box chooses between the two search methods.
        If FindOptionCheck.Checked = True Then

            RunOptionSearch()
        Else
            RunSearch()
        End If

    End Sub

    '一覧のクリックで対象をEditerにセット
    Private Sub ResultGrid_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ResultGrid.CellClick

        ' CurrentCell can be Nothing, for example while the grid is being cleared.
        If ResultGrid.CurrentCell Is Nothing Then
            Exit Sub
        End If

        Dim idxSelect As Integer
        Dim putNum As String
        ' Clicks on column 0 (the page number) do not open the page.
        If ResultGrid.CurrentCell.ColumnIndex <= 0 Then
            Exit Sub
        End If
        idxSelect = ResultGrid.CurrentCell.RowIndex '選択されているセル

        '最終行のクリックを無効にする
        If ResultGrid.Rows(idxSelect).Cells(0).Value Is Nothing Then
            Exit Sub
        End If

        putNum = ResultGrid.Rows(idxSelect).Cells(0).Value.ToString
        ' Clicking the page already shown does nothing, which keeps the current selection in the
        ' editor.
        If AppSettings.CurrentPage = CInt(putNum) Then
            Exit Sub
        End If
        ' Opens the page; the grid's column 0 text ("   42") converts back to a number through
        ' CInt.
        My.Forms.MainForm.GoToPage(CInt(putNum))

        ' With a keyword, the next-match handler selects the first hit in the newly loaded page.
        ' HideSelection is turned off so the highlight stays visible after focus returns to the
        ' grid.
        If Trim(KeywordBox.Text).Equals(String.Empty) Then Exit Sub
        DownButton.PerformClick()
        My.Forms.MainForm.MemoBox.HideSelection = False
        ResultGrid.Focus()

    End Sub

    '検索一覧Nextボタン押下
    Private Sub btnDown_click(ByVal sender As Object, ByVal e As EventArgs) Handles DownButton.Click

        If Trim(KeywordBox.Text).Equals(String.Empty) Then Exit Sub '入力内容なしなら終了
        ' The search starts from the editor's caret.
        Dim nSelectStart As Integer = My.Forms.MainForm.MemoBox.SelectionStart

        '２回り目の対応　範囲選択の後はなぜか１足りない
        If My.Forms.MainForm.MemoBox.SelectedText <> "" And nSelectStart = 0 Then
            nSelectStart = 1
        End If

        ' The keyword and the editor text go through the same normalization and StrConv (upper
        ' case, wide, hiragana), so width, case and kana differences are ignored. Match indexes
        ' from the converted copy are used on MemoBox directly, so the conversion must keep every
        ' character at the same index.
        Dim searchWord As String = AppSettings.NormalizeKanaMarks(KeywordBox.Text)
        searchWord = StrConv(searchWord, VbStrConv.Uppercase Or VbStrConv.Wide Or VbStrConv.Hiragana)
        ' Split() with no arguments splits on whitespace, and the words are joined with "|" into a
        ' regex alternation. For example, "A B" becomes "A|B". The words are used as regex text as
        ' typed.
        Dim wordArray() As String = Trim(searchWord).Split()
        Dim searchPattern As String = ""
        For ii As Integer = 0 To UBound(wordArray)
            If ii = 0 Then
                searchPattern = searchPattern + wordArray(ii)
            Else
                searchPattern = searchPattern + "|" & wordArray(ii)
            End If
        Next
        'エディタ→選択位置文字列
        If nSelectStart < 1 Then
            nSelectStart = 0
        ElseIf My.Forms.MainForm.MemoBox.Text.Length > nSelectStart Then
            nSelectStart = nSelectStart + 1
        End If

        ' At this point nSelectStart is one past the caret, unless the caret is at 0 or at the end
        ' of the text. That keeps a match starting at the caret from being found again.
        Dim reg As System.Text.RegularExpressions.Regex
        Dim mcs As System.Text.RegularExpressions.MatchCollection
        reg = New System.Text.RegularExpressions.Regex(searchPattern)

        Dim editerData As String
        editerData = AppSettings.NormalizeKanaMarks(My.Forms.MainForm.MemoBox.Text)
        editerData = StrConv(editerData, VbStrConv.Uppercase Or VbStrConv.Wide Or VbStrConv.Hiragana)

        ' Only matches starting at or after nSelectStart are returned, and the first of them is
        ' selected.
        mcs = reg.Matches(editerData, nSelectStart)


        If mcs.Count > 0 Then

            nSelectStart = mcs(0).Index
            If nSelectStart > -1 Then
                My.Forms.MainForm.MemoBox.Select(nSelectStart, mcs(0).ToString.Length)
                My.Forms.MainForm.MemoBox.Focus()
            End If

        Else

            ' If there is no match after the caret, the selection moves to the last match in the
            ' whole text.
            Dim reg2 As System.Text.RegularExpressions.Regex
            reg2 = New System.Text.RegularExpressions.Regex(searchPattern)
            Dim mcs2 As System.Text.RegularExpressions.MatchCollection
            mcs2 = reg2.Matches(editerData, 0)
            If mcs2.Count > 0 Then
                nSelectStart = mcs2(mcs2.Count - 1).Index

                My.Forms.MainForm.MemoBox.Select(nSelectStart, mcs2(mcs2.Count - 1).ToString.Length)
                My.Forms.MainForm.MemoBox.Focus()


            End If

        End If

        ' Focus goes back to the grid so arrow keys keep moving through the results.
        ResultGrid.Focus()
    End Sub


    '検索一覧Backボタン押下
    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UpButton.Click

        If Trim(KeywordBox.Text).Equals(String.Empty) Then Exit Sub '入力内容なしなら終了

        ' The previous-match handler uses the same normalization and pattern as the next-match
        ' handler.
        Dim nSelectStart As Integer = My.Forms.MainForm.MemoBox.SelectionStart
        Dim searchWord As String = AppSettings.NormalizeKanaMarks(KeywordBox.Text)
        searchWord = StrConv(searchWord, VbStrConv.Uppercase Or VbStrConv.Wide Or VbStrConv.Hiragana)
        Dim wordArray() As String = Trim(searchWord).Split()
        Dim searchPattern As String = ""
        For ii As Integer = 0 To UBound(wordArray)
            If ii = 0 Then
                searchPattern = searchPattern + wordArray(ii)
            Else
                searchPattern = searchPattern + "|" & wordArray(ii)
            End If
        Next
        'エディタ→選択位置文字列
        If nSelectStart < 1 Then
            nSelectStart = 0
        ElseIf My.Forms.MainForm.MemoBox.Text.Length > nSelectStart Then
            nSelectStart = nSelectStart - 1
        End If

        Dim reg As System.Text.RegularExpressions.Regex
        Dim mcs As System.Text.RegularExpressions.MatchCollection
        reg = New System.Text.RegularExpressions.Regex(searchPattern)
        Dim editerData As String
        editerData = AppSettings.NormalizeKanaMarks(My.Forms.MainForm.MemoBox.Text)
        editerData = StrConv(editerData, VbStrConv.Uppercase Or VbStrConv.Wide Or VbStrConv.Hiragana)
        ' Searches only the text before nSelectStart and takes the last match, which is the one
        ' nearest before the caret. A caret at 0 gives an empty prefix and no match.
        mcs = reg.Matches(editerData.Substring(0, nSelectStart), 0)
        If mcs.Count > 0 Then

            nSelectStart = mcs(mcs.Count - 1).Index
            If nSelectStart > -1 Then
                My.Forms.MainForm.MemoBox.Select(nSelectStart, mcs(mcs.Count - 1).ToString.Length)
                My.Forms.MainForm.MemoBox.Focus()
            End If

        Else

            Dim reg2 As System.Text.RegularExpressions.Regex
            reg2 = New System.Text.RegularExpressions.Regex(searchPattern)
            Dim mcs2 As System.Text.RegularExpressions.MatchCollection
            ' If there is no earlier match, the selection moves to the first match in the whole
            ' text.
            mcs2 = reg2.Matches(editerData, 0)
            If mcs2.Count > 0 Then
                nSelectStart = mcs2(0).Index
                My.Forms.MainForm.MemoBox.Select(nSelectStart, mcs2(0).ToString.Length)
                My.Forms.MainForm.MemoBox.Focus()


            End If

        End If

        ' Keeps the found text highlighted while the grid has focus.
        My.Forms.MainForm.MemoBox.HideSelection = False
        ResultGrid.Focus()

    End Sub

    'Close
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click
        Close()
    End Sub

    ''' <summary>
    ''' Fires when the grid's current cell moves, for example with the arrow keys, and uses the same
    ''' guards as the cell click.
    ''' </summary>
    Private Sub ResultGrid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ResultGrid.CurrentCellChanged
        If ResultGrid.CurrentCell Is Nothing Then
            Exit Sub
        End If
        Dim selindex As Integer = ResultGrid.CurrentCell.RowIndex
        Dim putNum As String

        If ResultGrid.Rows(selindex).Cells(0).Value Is Nothing Then
            Exit Sub
        End If

        If ResultGrid.CurrentCell.ColumnIndex <= 0 Then
            Exit Sub
        End If

        putNum = ResultGrid.Rows(selindex).Cells(0).Value.ToString

        ' On the page already shown, the caret is set to 0 before the next-match step, so the
        ' search starts again from the first match at the top.
        If AppSettings.CurrentPage = CInt(putNum) Then
            My.Forms.MainForm.MemoBox.SelectionStart = 0
            DownButton.PerformClick()
            My.Forms.MainForm.MemoBox.HideSelection = False
            ResultGrid.Focus()

            Exit Sub
        End If
        My.Forms.MainForm.GoToPage(CInt(putNum))

        If Trim(KeywordBox.Text).Equals(String.Empty) Then Exit Sub
        DownButton.PerformClick()
        My.Forms.MainForm.MemoBox.HideSelection = False
        ResultGrid.Focus()

    End Sub

    ''' <summary>
    ''' A double-click on column 3 toggles the page's sticky note, and on column 4 toggles its
    ''' bookmark. The mark in the grid is updated to match.
    ''' </summary>
    Private Sub ResultGrid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ResultGrid.DoubleClick
        If ResultGrid.Rows.Count = 0 Then Exit Sub
        If ResultGrid.SelectedRows.Count = 0 Then Exit Sub

        Dim idxSelect As Integer = ResultGrid.CurrentCell.RowIndex
        ' putNum is the five-digit padded page number, for example "00042".
        Dim putNum As String = Format(CInt(ResultGrid.Rows(idxSelect).Cells(0).Value), "00000")

        If ResultGrid.CurrentCell.ColumnIndex = 3 Then
            If ResultGrid.Rows(idxSelect).Cells(3).Value = "●" Then
                ' Looks for the note for this page. If its CloseBox is visible, it closes without
                ' asking; otherwise ShowMessage(10) asks first, and No leaves everything as it is.
                For qq As Integer = 0 To UBound(PageCache.OpenNotes)
                    If PageCache.OpenNotes(qq).CurrentNote.PageNumber = CDbl(putNum) Then
                        If PageCache.OpenNotes(qq).CloseBox.Visible = True Then
                            Exit For
                        ElseIf PageCache.ShowMessage(10, "") = MsgBoxResult.No Then
                            Exit Sub
                        End If
                        Exit For
                    End If
                Next

                ' The mark is cleared, and every note whose page matches is closed.
                ResultGrid.Rows(idxSelect).Cells(3).Value = ""
                For ii As Integer = 0 To UBound(PageCache.OpenNotes)
                    If PageCache.OpenNotes(ii).CurrentNote.PageNumber = CDbl(putNum) Then
                        PageCache.OpenNotes(ii).CloseNote()

                    End If

                Next
            Else

                ' The mark is set only when TryCreateNote reports that a note was created.
                If My.Forms.MainForm.TryCreateNote(putNum) Then
                    ResultGrid.Rows(idxSelect).Cells(3).Value = "●"
                    ResultGrid.Focus()
                End If
            End If

        End If

        If ResultGrid.CurrentCell.ColumnIndex = 4 Then
            Dim iSelect As Integer
            iSelect = My.Forms.MainForm.ToggleIndexTab(CInt(putNum))
            ' The return value from ToggleIndexTab is read as 0 (no change), 1 (bookmark set) or 2
            ' (bookmark removed).
            Select Case iSelect
                Case 0
                    Exit Sub
                Case 1
                    ResultGrid.Rows(idxSelect).Cells(4).Value = "●"
                Case 2
                    ResultGrid.Rows(idxSelect).Cells(4).Value = ""
            End Select
        End If

    End Sub

    ''' <summary>
    ''' The action depends on the caption. "中断" asks the running loop to stop, and "ＯＫ" unlocks the
    ''' controls after the result cap. Any other caption only hides the panel.
    ''' </summary>
    Private Sub btnStop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StopButton.Click
        Dim strMSG As String
        strMSG = StopButton.Text
        If strMSG = "中断" Then
            _stopRequested = True
        ElseIf strMSG = "ＯＫ" Then
            ' The caption is not set back here. The next search or export sets it to "中断" again.
            SearchButton.Enabled = True
            FindOptionCheck.Enabled = True

            OptionGroup.Enabled = True
            CategoryComboBox.Enabled = True
            KeywordBox.Enabled = True

            ResultGrid.Enabled = True
            UpButton.Enabled = True
            DownButton.Enabled = True

            ListOutButton.Enabled = True
            ProgressPanel.Visible = False
        Else
            ProgressPanel.Visible = False

        End If

    End Sub


    ''' <summary>
    ''' Saves the window position, size and option state for the next opening.
    ''' </summary>
    Private Sub frmSearch_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        AppSettings.FindTop = Me.Top
        AppSettings.FindLeft = Me.Left
        AppSettings.FindHeight = Me.Height
        AppSettings.FindWidth = Me.Width
        AppSettings.FindOption = FindOptionCheck.Checked

        ' A loop still running through DoEvents sees this at its next check and ends.
        _stopRequested = True
    End Sub

    ''' <summary>
    ''' Enter in the keyword box runs the same path as the search button.
    ''' </summary>
    Private Sub txtKeyWord_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles KeywordBox.KeyDown

        If e.KeyCode = Keys.Enter Then

            SearchButton.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Paints every data cell itself, without the focus rectangle. Header cells (index -1) keep the
    ''' default painting.
    ''' </summary>
    Private Sub ResultGrid_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles ResultGrid.CellPainting

        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
            ' Removes only the Focus part; background, content and borders are still drawn.
            Dim paintParts As DataGridViewPaintParts = e.PaintParts And Not DataGridViewPaintParts.Focus

            e.Paint(e.ClipBounds, paintParts)

            ' Handled stops the grid from painting the cell a second time with focus.
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' Setting Checked here also fires chkFindOption_CheckedChanged, which sets the same layout and
    ''' writes the value back.
    ''' </summary>
    Private Sub frmSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'コントロールの初期化時に行う処理
        FindOptionCheck.Checked = AppSettings.FindOption
        DateGroup.Enabled = False

        ' A first row height of 109 shows the option panel, and 30 hides it.
        If FindOptionCheck.Checked = True Then
            MainLayout.RowStyles(0).Height = 109
            OptionGroup.Visible = True

        Else
            MainLayout.RowStyles(0).Height = 30
            OptionGroup.Visible = False

        End If

        KeywordBox.Focus()

        ResultGrid.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue

        CountLabel.Text = "0"
        ' Fills the category list. An empty combo text means no category filter.
        Call PageCache.FillCategoryCombo(Me.CategoryComboBox, "")

    End Sub

    ''' <summary>
    ''' Header clicks sort the results. Column 0 sorts only once per result set, then uses automatic
    ''' sorting. Columns 3–5 sort descending, so rows with "●" come before empty ones. Columns 1, 2,
    ''' 6 and 7 do nothing here.
    ''' </summary>
    Private Sub ResultGrid_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ResultGrid.ColumnHeaderMouseClick


        Dim col As DataGridViewColumn = ResultGrid.Columns(e.ColumnIndex)
        Dim SortType As System.ComponentModel.ListSortDirection

        Select Case col.Index

            Case 0
                ' The first direction is the opposite of the loaded order: results reversed by
                ' FindSortOrder 1 are sorted ascending, and the others descending.
                If _pageColumnSorted = 0 Then
                    If AppSettings.FindSortOrder = 1 Then
                        SortType = System.ComponentModel.ListSortDirection.Ascending
                    Else
                        SortType = System.ComponentModel.ListSortDirection.Descending
                    End If
                    ResultGrid.Sort(col, SortType)
                    ' After this, the grid's own header clicks switch the direction.
                    ResultGrid.Columns(col.Index).SortMode = DataGridViewColumnSortMode.Automatic
                    _pageColumnSorted = 1
                End If
            Case 1
            Case 2

                '内容欄はソートしない

            Case 3
                SortType = System.ComponentModel.ListSortDirection.Descending
                ResultGrid.Sort(col, SortType)
            Case 4
                SortType = System.ComponentModel.ListSortDirection.Descending
                ResultGrid.Sort(col, SortType)
            Case 5
                SortType = System.ComponentModel.ListSortDirection.Descending
                ResultGrid.Sort(col, SortType)

            Case 6
            Case 7
        End Select

        ResultGrid.ClearSelection()
    End Sub

    ''' <summary>
    ''' Loads the page's .txt file as plain text into the given box, or leaves it empty if the file
    ''' does not exist. The pagePath argument has no extension.
    ''' </summary>
    Public Sub LoadPageText(ByRef obj As PrintableRichTextBox, ByVal pagePath As String)

        'ファイル読込前に本文消去
        obj.Clear()

        Try
            If System.IO.File.Exists(pagePath + ".txt") = True Then
                ' If the direct load fails, the page is copied to tmp.txt in WorkFolder and the
                ' copy is loaded instead. In read-only mode no copy is made and the box stays
                ' empty.
                Try
                    obj.LoadFile(pagePath + ".txt", RichTextBoxStreamType.PlainText)
                Catch ex As Exception
                    If AppSettings.ReadOnlyMode = False Then
                        Try
                            File.Copy(pagePath + ".txt", AppSettings.WorkFolder & "tmp.txt", True)
                            obj.LoadFile(AppSettings.WorkFolder & "tmp.txt", RichTextBoxStreamType.PlainText)
                        Catch exx As Exception
                            Throw exx
                        End Try
                    End If


                End Try
            Else
                obj.Text = ""
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub


#End Region

#Region "ユーティリティ"
    ''' <summary>
    ''' Writes the grid to a Shift_JIS CSV file in a chosen folder, one line per row, with columns
    ''' 0–5 and 7. Only the content column goes through QuoteCsvField. The other values are written
    ''' as they are.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ListOutButton.Click

        Dim fb As New FolderBrowserDialog
        Dim errFlg As Boolean = False
        Dim stopReason As Integer
        fb.Description = "出力先フォルダを指定してください。"

        fb.RootFolder = Environment.SpecialFolder.Desktop
        fb.SelectedPath = 0
        fb.ShowNewFolderButton = True
        Dim s_folder As String = ""
        Dim s_outputfile As String
        Dim s_filename As String = ""
        ' The file name is WindowCaption followed by a fixed suffix, and the file is replaced if
        ' it already exists.
        s_outputfile = AppSettings.WindowCaption + "検索結果一覧.csv"

        ' 保存先フォルダ(フォルダ選択ダイアログが表示される) 
        If fb.ShowDialog(Me) = DialogResult.Cancel Then Exit Sub

        s_folder = fb.SelectedPath
        s_filename = s_folder + "\" + s_outputfile

        Application.DoEvents()
        Try
            ' If the old file cannot be removed, the user sees a message and the export ends
            ' before any control is locked.
            If My.Computer.FileSystem.FileExists(s_filename) Then
                PageFiles.DeleteFile(s_filename)
            End If
        Catch ex As Exception
            PageCache.ShowMessage(1, "「" + AppSettings.WindowCaption + "検索結果一覧.csv」の保存に失敗しました。")
            errFlg = True
            Exit Sub
        End Try
        ' The export has no result cap, so stopReason is only ever 0 or 2 and the Finally block
        ' always unlocks the controls.
        stopReason = 0
        StopButton.Text = "中断"
        StopLabel.Visible = False


        CategoryComboBox.Enabled = False
        KeywordBox.Enabled = False
        SearchButton.Enabled = False
        FindOptionCheck.Enabled = False

        OptionGroup.Enabled = False
        UpButton.Enabled = False
        DownButton.Enabled = False
        ListOutButton.Enabled = False

        'プログレスバー表示
        ProgressPanel.Visible = True
        _stopRequested = False
        StopButton.Focus()
        Cursor = Cursors.WaitCursor


        ProgressBar.Value = 0
        ProgressBar.Minimum = 0
        ' One step per grid row.
        ProgressBar.Maximum = ResultGrid.RowCount
        ProgressBar.Step = 1
        ProgressBar.Style = ProgressBarStyle.Continuous


        Try
            ' The byte encoding of the CSV is Shift_JIS.
            Dim byteEnt As Encoding = Encoding.GetEncoding("Shift_JIS")
            Using objSw As New StreamWriter(s_filename, False, byteEnt)


                Dim strData As String
                strData = "ページ,分類,内容,付箋,しおり,添付,更新日時"
                objSw.Write(strData)
                objSw.Write(ControlChars.NewLine)
                Using tmpObjRichTexting As New PrintableRichTextBox
                    ' Stop is checked before each row; a stopped export keeps the rows already
                    ' written.
                    For n As Integer = 0 To ResultGrid.RowCount - 1
                        If _stopRequested = True Then
                            stopReason = 2
                            Exit For
                        End If

                        strData = ""

                        Dim iPageNo As Integer
                        ' The right-aligned column 0 text such as "   42" converts to 42
                        ' implicitly, because Option Strict is not on.
                        iPageNo = Me.ResultGrid.Rows(n).Cells(0).Value
                        strData = strData & iPageNo.ToString & "," '印刷データバッファにコピー

                        strData = strData & Me.ResultGrid.Rows(n).Cells(1).Value.ToString + ","
                        Dim ss As String
                        '内容表示用処理
                        ss = Me.ResultGrid.Rows(n).Cells(2).Value.ToString
                        ' The preview is limited to 256 characters, the same limit the search
                        ' used.
                        If ss.Length > 256 Then
                            ss = ss.Substring(0, 256)

                        End If

                        ' With FindListAllSave on, the full page text is read again and cut to
                        ' 30000 characters. Otherwise the grid preview is used.
                        If AppSettings.FindListAllSave = True Then
                            Dim inum As String = iPageNo.ToString("00000")
                            Dim pagePath As String
                            pagePath = AppSettings.MemoFolder & PageCache.FolderPrefix(iPageNo) & inum
                            LoadPageText(tmpObjRichTexting, pagePath)
                            ' The path is rebuilt from the five-digit number, the same way the
                            ' search built it.
                            strData = strData + AppSettings.QuoteCsvField(Mid$(tmpObjRichTexting.Text, 1, 30000)) + ","
                        Else
                            strData = strData & AppSettings.QuoteCsvField(ss) & ","
                        End If


                        ' Note, bookmark and attachment columns hold "●" or an empty string.
                        strData = strData + Me.ResultGrid.Rows(n).Cells(3).Value.ToString + ","
                        strData = strData + Me.ResultGrid.Rows(n).Cells(4).Value.ToString + ","
                        strData = strData + Me.ResultGrid.Rows(n).Cells(5).Value.ToString + ","

                        strData = strData & Me.ResultGrid.Rows(n).Cells(7).Value.ToString

                        objSw.Write(strData)
                        objSw.Write(ControlChars.NewLine)

                        ProgressBar.PerformStep()
                        Application.DoEvents()
                    Next

                End Using

            End Using
        Catch ex As Exception

            PageCache.ShowMessage(1, "「" + AppSettings.WindowCaption + "検索結果一覧.csv」の保存に失敗しました。" + ControlChars.NewLine + "既存の「" + AppSettings.WindowCaption + "検索結果一覧.csv」が開かれている場合には閉じて下さい")

            errFlg = True
            Exit Sub
        Finally
            Cursor = Cursors.Default
            ' The controls are unlocked before the message below is shown.
            If stopReason = 0 Or stopReason = 2 Then

                'プログレスバー非表示
                CategoryComboBox.Enabled = True
                KeywordBox.Enabled = True
                SearchButton.Enabled = True
                FindOptionCheck.Enabled = True

                OptionGroup.Enabled = True
                ResultGrid.Enabled = True
                UpButton.Enabled = True
                DownButton.Enabled = True
                ListOutButton.Enabled = True
                ProgressPanel.Visible = False
            Else
                StopLabel.Visible = True
                StopButton.Text = "ＯＫ"

            End If

            ' errFlg is set before the Catch block's Exit Sub, so a failed save shows only the
            ' error message and not this one.
            If errFlg = False Then
                PageCache.ShowMessage(0, "「" + AppSettings.WindowCaption + "検索結果一覧.csv」は保存されました。")
            End If

        End Try

    End Sub


#End Region

    ''' <summary>
    ''' Sets focus again once the form is shown, since the focus set during Load may not stay.
    ''' </summary>
    Private Sub frmSearch_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        KeywordBox.Focus()
    End Sub

    Private Sub DateCreatedCheck_CheckedChanged(sender As Object, e As EventArgs) Handles DateCreatedCheck.CheckedChanged

    End Sub

    ''' <summary>
    ''' The from and to boxes and the separator are usable only while the range radio is selected.
    ''' </summary>
    Private Sub DateRangeRadio_CheckedChanged(sender As Object, e As EventArgs) Handles DateRangeRadio.CheckedChanged

        DateFromBox.Enabled = DateRangeRadio.Checked
        DateSeparatorLabel.Enabled = DateRangeRadio.Checked
        DateToBox.Enabled = DateRangeRadio.Checked

    End Sub

    ''' <summary>
    ''' Centers the progress panel over the grid. The division gives a Double, which is rounded when
    ''' assigned to the Integer position.
    ''' </summary>
    Private Sub frmSearch_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ProgressPanel.Left = ResultGrid.Left + ((ResultGrid.Width - ProgressPanel.Width) / 2)
        ProgressPanel.Top = ResultGrid.Top + ((ResultGrid.Height - ProgressPanel.Height) / 2)
    End Sub

    ''' <summary>
    ''' The date options are enabled only by the update-date check.
    ''' </summary>
    Private Sub DateUpCheck_CheckedChanged(sender As Object, e As EventArgs) Handles DateUpCheck.CheckedChanged
        If DateUpCheck.Checked = True Then
            DateGroup.Enabled = True
        Else
            DateGroup.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Allows only digits, backspace, "/" and "-" to be typed. Text that arrives another way, such
    ''' as pasting, is not filtered, so RunOptionSearch still checks it with IsDate.
    ''' </summary>
    Private Sub txtDateFrom_KeyPress(ByVal sender As Object,
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DateFromBox.KeyPress

        ' Setting Handled drops the key so it never reaches the box.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And
           e.KeyChar <> vbBack And
           e.KeyChar <> "/" And
           e.KeyChar <> "-" Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same key rules as the start-date box.
    ''' </summary>
    Private Sub txtDateTo_KeyPress(ByVal sender As Object,
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DateToBox.KeyPress

        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And
           e.KeyChar <> vbBack And
           e.KeyChar <> "/" And
           e.KeyChar <> "-" Then
            e.Handled = True
        End If
    End Sub

    '複数の分類を指定したときに分類を一つに絞り込む
    Private Sub FilterByCategory(ByRef DataList As String(), ByVal cmbValue As String)
        'キーワードが空で分類のみの場合
        If cmbValue <> "" Then
            ' Runs only when a category is chosen; otherwise the list is left as it is. Kept
            ' entries go into a new array that replaces the caller's array through ByRef.
            Dim datbuf() As String
            ReDim datbuf(-1)

            For ii As Integer = 0 To DataList.Length - 1
                ' The match uses the combo's current text rather than cmbValue, and every entry
                ' must be numeric text for CInt. The callers pass the same combo text.
                If PageCache.MatchesPageCategory(Me.CategoryComboBox.Text, CInt(DataList(ii))) Then
                    If UBound(datbuf) = -1 Then
                        ReDim datbuf(0)
                    Else
                        ReDim Preserve datbuf(datbuf.Length)
                    End If
                    datbuf(datbuf.Length - 1) = DataList(ii)

                End If
            Next
            ' If no entry matches, the caller gets an empty array, never Nothing.
            DataList = datbuf

        End If

    End Sub

    '条件に合うものに絞り込む
    Private Sub FilterByConditions(ByRef DataList As String(), ByVal searchWord As String, ByVal iDiv As Integer, ByVal dateFrom As String, ByVal dateTo As String, ByVal searchPattern As String, ByVal pAttachment As Boolean)
        ' Keeps only the entries that PageMatches accepts for the keyword, date kind, date bounds
        ' and attachment flag. The kept entries replace the caller's array through ByRef.
        Dim blnRet As Boolean
        Dim datBuf() As String
        ReDim datBuf(-1)
        For sjj As Object = 0 To DataList.Length - 1

            ' The file pattern is passed as "*.txt" for every call.
            blnRet = AppSettings.PageMatches(DataList(sjj), searchWord, iDiv, dateFrom, dateTo, "*.txt", pAttachment)
            If blnRet = True Then

                If UBound(datBuf) = -1 Then
                    ReDim datBuf(0)
                Else
                    ReDim Preserve datBuf(datBuf.Length)
                End If
                datBuf(datBuf.Length - 1) = DataList(sjj)

            End If
        Next
        ' If nothing matches, the result is an empty array.
        DataList = datBuf
    End Sub

    ''' <summary>
    ''' Shows or hides the option panel by changing the first layout row's height.
    ''' </summary>
    Private Sub chkFindOption_CheckedChanged(sender As Object, e As EventArgs) Handles FindOptionCheck.CheckedChanged
        If FindOptionCheck.Checked = True Then
            MainLayout.RowStyles(0).Height = 109
            OptionGroup.Visible = True

        Else
            MainLayout.RowStyles(0).Height = 30
            OptionGroup.Visible = False

        End If

        ' Saved at once, as well as on closing, so the choice is kept even if the form is not
        ' closed normally.
        AppSettings.FindOption = FindOptionCheck.Checked


    End Sub
End Class
End Namespace
