' Shared settings and helpers for a store of memo pages, each named by a five-digit number: a
' page's text is a .txt file under MemoFolder, its category data a .dat file under CategoryFolder,
' and its attachments a folder under AttachmentFolder. The search functions list candidate files,
' narrow them by name pattern, file dates and attachment-folder existence, and pass each surviving
' text file to ChkSubserch. ChkSubserch reads the file as Shift_JIS and hands the text to
' ContainsAllWords, which normalizes both sides before requiring every search word to appear.
' Other helpers build the current date string from the digits of DateFormatCode, push a colour
' theme chosen by ThemeId onto the main form, load the layout CSV at LayoutFilePath into
' PageCache.LayoutRecord entries, and merge page numbers found across the three folders.
' ApplyColorScheme also needs My.Forms.MainForm and its MemoBox and ContentsGrid controls to
' exist.
Imports System.IO
Imports System.Text
Imports System.Globalization

Namespace App
    ''' <summary>
    ''' Module members are shared by the whole program. The search and folder functions read
    ''' MemoFolder, CategoryFolder and AttachmentFolder from here, so those must be set before any
    ''' call.
    ''' </summary>
    Module AppSettings
#Region "定数宣言"
        Public Const DefaultRows As Integer = 19
        Public Const RowsPerPage As Integer = 19
        Public Const MaxPages As Integer = 99
        Public Const DefaultColumns As Integer = 48

#End Region

#Region "変数宣言"
        Public FindTop As Integer
        Public FindLeft As Integer
        Public FindHeight As Integer
        Public FindWidth As Integer
        Public SavedIndexes() As Integer
        Public ActiveIndex As Integer
        Public ScreenBottom As Integer
        Public ScreenRight As Integer
        Public ExitWithoutSaving As Boolean = False
        Public Version As String = "1.06"
        Public WindowCaption As String = "Shelf's MemoNavi"
        Public SettingsFileName As String = "MemoNavi.ini"
        Public ReadOnlyMode As Boolean = True
        Public ReadModeTitle As String = ""
        Public SizeMoveGuard As Boolean = False
        Public OpacityPercent As Integer = 100
        Public FindSortOrder As Integer = 0
        Public FindOption As Boolean = True
        Public CurrentPage As Integer = 1
        Public UpperPageLimit As Integer = 99999
        Public ContentsSortMode As Integer = 0
        Public ContentsTitleMode As Integer = 0
        Public ContentsSortCount As Integer = 10
        Public ContentsStartRange As Integer = 0
        Public KeyInputSave As Boolean = True
        Public ContentsLocked As Boolean = True
        Public IsResident As Boolean = False
        Public FastOpen As Boolean = True
        Public AlwaysOnTop As Boolean = False
        Public FindListAllSave As Boolean = True
        ''' <summary>
        ''' Read digit by digit by FormatCurrentDate, positions 1 to 9. The default of all zeros
        ''' gives a padded Gregorian date with slashes, the weekday, a 24-hour time with a colon,
        ''' and the whole result converted to full-width characters.
        ''' </summary>
        Public DateFormatCode As String = "000000000"
        Public BaseFolder As String = ""
        Public MemoFolder As String = ""
        Public AttachmentFolder As String = ""
        Public CategoryFolder As String = ""
        Public WorkFolder As String = ""
        Public TemplateFolder As String = ""
        Public BookmarkFilePath As String = ""
        Public LayoutFilePath As String = ""
        Public ContentsFilePath As String = ""
        ''' <summary>
        ''' VB array bounds are upper bounds, so this holds five names at indexes 0 to 4.
        ''' </summary>
        Public TemplateNames(4) As String
        Public ShowCategory As Boolean = True
        ''' <summary>
        ''' Both this array and HotKeyModes have nine slots, indexes 0 to 8.
        ''' </summary>
        Public HotKeyNames(8) As String
        Public HotKeyModes(8) As Integer
        Public NotesTopMost As Integer = 0
        Public RtbLanguageOption As Integer = 2
        Public SavedRtbLanguageOption As Integer = 2
        ''' <summary>
        ''' ApplyColorScheme fills these nine colour components; within the shown code only the Back
        ''' values are applied to controls, while the Accent and Text values are just stored.
        ''' </summary>
        Public AccentRed As Integer = 0
        Public AccentGreen As Integer = 0
        Public AccentBlue As Integer = 0
        Public BackRed As Integer = 0
        Public BackGreen As Integer = 0
        Public BackBlue As Integer = 0
        Public TextRed As Integer = 0
        Public TextGreen As Integer = 0
        Public TextBlue As Integer = 0
        ''' <summary>
        ''' Selects a case 1 to 8 in ApplyColorScheme; any other value leaves the colour fields as
        ''' they were.
        ''' </summary>
        Public ThemeId As Integer = 2
        Public IndexTabHeight As Integer = 50

#End Region

#Region "関数（Function）"

        ''' <summary>
        ''' 検索文字列にマッチするファイル名をStringの配列で返す（「00000」で表示するファイル名形式）
        ''' </summary>
        ''' <param name="pback">検索先フォルダ</param>
        ''' <param name="serStr">検索文字列</param>
        ''' <param name="spfilespec">検索ファイルの拡張子</param>
        Public Function FindPageNumbers(ByVal pback As String, ByVal serStr As String, ByVal spfilespec As String) As String()
            ' pback is used as given, not joined to MemoFolder, so the caller passes the folder
            ' path itself. Only the top level of that folder is searched.
            Dim spfi As System.IO.FileInfo

            Dim arr As New ArrayList

            If System.IO.Directory.Exists(pback) Then
                Dim di As New System.IO.DirectoryInfo(pback)
                '
                'サブフォルダ内のファイル全文検索
                'ファイル名フィルタは指定ファイル形式かつ、00000.txtのファイルのみ
                'ファイル格納順はOS任せ
                '
                Dim spfis As System.IO.FileInfo() = di.GetFiles(spfilespec)
                For Each spfi In spfis
                    ' The content check runs before the name check, so every file matching
                    ' spfilespec is opened and read, even one whose name is later rejected.
                    ' ChkSubserch has no Catch, so a read failure ends the whole search with that
                    ' exception.
                    If ChkSubserch(spfi.FullName, serStr) Then
                        If System.Text.RegularExpressions.Regex.IsMatch(spfi.Name, "^[0-9]{5}\.(TXT|txt)$") Then
                            ' CompareMethod.Text makes the removal case-insensitive, so both
                            ' "00042.txt" and "00042.TXT" become "00042".
                            arr.Add(Replace(spfi.Name, ".txt", "", , , CompareMethod.Text))
                        End If
                    End If
                Next
                di = Nothing
                spfis = Nothing
                spfi = Nothing
            End If

            ' An absent folder or no match gives an empty array. Order follows GetFiles, which is
            ' not sorted.
            Return CType(arr.ToArray(GetType(String)), String())
        End Function

        ''' <summary>
        ''' 検索条件にマッチする00000形式のファイル名を返す
        ''' </summary>
        ''' <param name="pback">検索先のサブフォルダ名</param>
        ''' <param name="serStr">検索文字列：空白なら任意</param>
        ''' <param name="dattype">検索パタン：1=作成日/2=更新日/3=両方</param>
        ''' <param name="edate1">対象日開始時点（yyyyMMdd）：空白なら制限なし</param>
        ''' <param name="edate2">対象日最終時点（yyyyMMdd）：空白なら制限なし</param>
        ''' <param name="spfilespec">検索ファイルの拡張子</param>
        ''' <param name="smart">Trueならフォルダが存在する番号だけを対象にする</param>
        ''' <param name="backshu">空白ならテキストファイル、それ以外はバックアップフォルダのdatファイルを対象にする</param>
        ''' <returns>マッチした00000形式のファイル名の配列</returns>
        Public Function FilterPageNames(ByVal pback As String, ByVal serStr As String, ByVal dattype As Integer, ByVal edate1 As String, ByVal edate2 As String, ByVal spfilespec As String, ByVal smart As Boolean, ByVal backshu As String) As String()
            Dim irec As Integer = 0 '検索対象件数
            Dim pbackhead As String
            Dim arr As New ArrayList
            ' Dates and page text are always read from the .txt under MemoFolder. Only the
            ' file listing moves to CategoryFolder when backshu is not empty.
            pbackhead = System.IO.Path.Combine(MemoFolder, pback)
            ' Only the folder being listed changes with backshu; the date and text checks below
            ' still use pbackhead.
            Dim chksers As String = ""
            If backshu = "" Then
                chksers = pbackhead
            Else
                chksers = System.IO.Path.Combine(CategoryFolder, pback)
            End If
            If System.IO.Directory.Exists(chksers) Then
                Dim di As New System.IO.DirectoryInfo(chksers)
                'ファイル格納順はOS任せ
                Dim spfis As System.IO.FileInfo() = Nothing
                If backshu = "" Then
                    spfis = di.GetFiles(spfilespec)
                Else
                    ' In the backup branch spfilespec is ignored and every .dat file is listed.
                    spfis = di.GetFiles("*.dat")
                End If


                Dim dtmp As DateTime = Nothing
                Dim istmp As Long = 0
                Dim ietmp As Long = 0
                Dim ire As Long = 0

                ' An empty bound disables that side of the range. A non-empty bound must be
                ' digits, or CType throws. Comparing yyyyMMdd as a Long matches calendar order
                ' because every field has a fixed width.
                If Not edate1.Equals(String.Empty) Then
                    istmp = CType(edate1, Long)
                End If
                If Not edate2.Equals(String.Empty) Then
                    ietmp = CType(edate2, Long)
                End If

                Dim spfi As System.IO.FileInfo
                Dim pagenum As String
                For Each spfi In spfis
                    irec = irec + 1
                    pagenum = Path.GetFileName(spfi.Name)
                    If backshu = "" Then
                        ' Page numbers are normalized to five digits: "42.txt" becomes "00042". A
                        ' name that is not a whole number once ".txt" is removed makes CType throw
                        ' and ends the search. A number over 99999 keeps all its digits.
                        pagenum = CType(Path.GetFileName(Replace(spfi.Name, ".txt", "")), Integer).ToString("00000")
                    Else
                        pagenum = CType(Path.GetFileName(Replace(spfi.Name, ".dat", "")), Integer).ToString("00000")
                    End If
                    ' dattype 1 tests the creation date, 2 the last-write date, and 3 tests both,
                    ' so both dates must fall in range. Any other value, such as 0, skips date
                    ' filtering.
                    If dattype = 1 Or dattype = 3 Then
                        dtmp = File.GetCreationTime(Path.Combine(pbackhead, pagenum + ".txt"))
                        ire = CType(dtmp.ToString("yyyyMMdd"), Long)
                        If Not edate1.Equals(String.Empty) Then
                            ' Both bounds are inclusive: a file date equal to istmp or ietmp
                            ' passes, and only a date strictly outside the range skips the entry.
                            If istmp > ire Then
                                Continue For
                            End If
                        End If
                        If Not edate2.Equals(String.Empty) Then
                            If ietmp < ire Then
                                Continue For
                            End If
                        End If
                    End If

                    If dattype = 2 Or dattype = 3 Then
                        dtmp = File.GetLastWriteTime(System.IO.Path.Combine(pbackhead, pagenum + ".txt"))
                        ire = CType(dtmp.ToString("yyyyMMdd"), Long)
                        If Not edate1.Equals(String.Empty) Then
                            If istmp > ire Then
                                Continue For
                            End If
                        End If
                        If Not edate2.Equals(String.Empty) Then
                            If ietmp < ire Then
                                Continue For
                            End If
                        End If
                    End If

                    ' smart looks for the page folder under AttachmentFolder through AttachmentFolderExists,
                    ' not under pbackhead.
                    If smart Then
                        ' The folder name is rebuilt from pagenum by AttachmentFolderExists, so
                        ' pagenum must still be a whole-number string here.
                        If Not AttachmentFolderExists(pagenum) Then
                            Continue For
                        End If
                    End If

                    ' With no search text, every entry that passed the date and folder filters is
                    ' kept without reading the file, even if its .txt does not exist. With search
                    ' text, a missing .txt drops the entry.
                    If serStr.Equals(String.Empty) Then
                        arr.Add(pagenum)
                    Else
                        '00000.txtを開いて検索
                        If System.IO.File.Exists(System.IO.Path.Combine(pbackhead, pagenum + ".txt")) Then
                            If ChkSubserch(System.IO.Path.Combine(pbackhead, pagenum + ".txt"), serStr) Then
                                arr.Add(pagenum)
                            End If
                        End If
                    End If

                Next
                di = Nothing
                spfis = Nothing
                spfi = Nothing
            End If

            Return CType(arr.ToArray(GetType(String)), String())
        End Function

        ''' <summary>
        ''' 指定番号の00000.txtファイルが検索条件に合致するかを返す
        ''' </summary>
        ''' <param name="serf">5桁の番号</param>
        ''' <param name="serstr">検索文字列</param>
        ''' <param name="vDattype">検索パタン：1=作成日/2=更新日/3=両方</param>
        ''' <param name="proDate1">対象日開始時点</param>
        ''' <param name="proDate2">対象日最終時点</param>
        ''' <param name="vDatFileName">datファイル名</param>
        ''' <param name="smart">Trueならフォルダが存在する番号だけを対象にする</param>
        ''' <returns>検索条件に合致すればTrue</returns>
        Public Function PageMatches(ByVal serf As String, ByVal serstr As String, ByVal vDattype As Integer, ByVal proDate1 As String, ByVal proDate2 As String, ByVal vDatFileName As String, ByVal smart As Boolean) As Boolean
            ' The path is joined by plain concatenation, so any separators must come from
            ' MemoFolder or PageCache.FolderPrefix. A serf that is not a whole number makes
            ' CType throw.
            Dim tarf As String = MemoFolder + PageCache.FolderPrefix(CType(serf, Integer)) + CType(serf, Integer).ToString("00000") + ".txt"
            ' Unlike FilterPageNames, this checks one page by number and returns at the first
            ' failed condition rather than collecting matches.
            Dim sfi As System.IO.FileInfo

            ' The two branches differ: an existing file can pass with any dattype, but a missing
            ' file passes only when vDattype is 0, and then only with an empty search string.
            If File.Exists(tarf) Then
                sfi = New System.IO.FileInfo(tarf)
                '【ファイル作成/更新日付と該当するか？】
                Dim dtmp As DateTime = Nothing
                Dim istmp As Long = 0
                Dim ietmp As Long = 0
                Dim ire As Long = 0

                ' Empty bounds disable that side of the range; non-empty ones must be digits or
                ' CType throws. The bounds are inclusive, as in FilterPageNames.
                If Not proDate1.Equals(String.Empty) Then
                    istmp = CType(proDate1, Long)
                End If
                If Not proDate2.Equals(String.Empty) Then
                    ietmp = CType(proDate2, Long)
                End If

                ' With vDattype 3, both the creation date and the last-write date must fall in
                ' range.
                If vDattype = 1 Or vDattype = 3 Then
                    dtmp = File.GetCreationTime(sfi.FullName)
                    ire = CType(dtmp.ToString("yyyyMMdd"), Long)
                    If Not proDate1.Equals(String.Empty) Then
                        If istmp > ire Then
                            Return False
                        End If
                    End If
                    If Not proDate2.Equals(String.Empty) Then
                        If ietmp < ire Then
                            Return False
                        End If
                    End If
                End If

                If vDattype = 2 Or vDattype = 3 Then
                    dtmp = File.GetLastWriteTime(sfi.FullName)
                    ire = CType(dtmp.ToString("yyyyMMdd"), Long)
                    If Not proDate1.Equals(String.Empty) Then
                        If istmp > ire Then
                            Return False
                        End If
                    End If
                    If Not proDate2.Equals(String.Empty) Then
                        If ietmp < ire Then
                            Return False
                        End If
                    End If
                End If

                'smartセレクト状態の除外項目チェック
                If smart Then
                    If Not AttachmentFolderExists(CType(serf, Integer).ToString("00000")) Then
                        Return False
                    End If
                End If

                ' With no search text, a page that passed the date and folder checks matches
                ' without being read.
                If serstr.Equals(String.Empty) Then
                    Return True
                Else
                    If ChkSubserch(sfi.FullName, serstr) Then
                        ' The name test rejects numbers over 99999: serf "123456" builds
                        ' "123456.txt", which fails the five-digit pattern, so the function
                        ' returns False even when the text matches.
                        If System.Text.RegularExpressions.Regex.IsMatch(sfi.Name, "^[0-9]{5}\.(TXT|txt)$") Then
                            Return True
                        End If
                    End If
                    sfi = Nothing
                End If
            Else
                ' A missing file cannot be dated, so any date-filtered search excludes it.
                If Not vDattype = 0 Then
                    Return False
                End If
                'smartセレクト状態の除外項目チェック
                If smart Then
                    If Not AttachmentFolderExists(CType(serf, Integer).ToString("00000")) Then
                        Return False
                    End If
                End If

                ' For a missing file, a non-empty search string falls through to the final False
                ' because there is no text to search.
                If serstr.Equals(String.Empty) Then
                    Return True
                End If
            End If

            Return False
        End Function

        ''' <summary>
        ''' 検索文字列にマッチするファイル名をStringの配列で返す（「00000.dat」の拡張子を除いた形式）
        ''' </summary>
        ''' <param name="pback">検索先フォルダ</param>
        ''' <param name="serStr">検索文字列</param>
        ''' <param name="spfilespec">検索対象ファイルの拡張子</param>
        ''' <returns>検索文字列が検出されたファイル名（番号５けた）の配列</returns>
        Public Function FindDatNumbers(ByVal pback As String, ByVal serStr As String, ByVal spfilespec As String) As String()
            Dim spfi As System.IO.FileInfo

            Dim arr As New ArrayList

            ' As in FindPageNumbers, pback is a full folder path, and the file's text is read
            ' before its name is checked.
            If System.IO.Directory.Exists(pback) Then
                Dim di As New System.IO.DirectoryInfo(pback)
                '
                'ファイル名フィルタは指定ファイル形式かつ、00000.datのファイルのみ
                'ファイル格納順はOS任せ
                '
                Dim spfis As System.IO.FileInfo() = di.GetFiles(spfilespec)
                For Each spfi In spfis
                    If ChkSubserch(spfi.FullName, serStr) Then
                        If System.Text.RegularExpressions.Regex.IsMatch(spfi.Name, "^[0-9]{5}\.(DAT|dat)$") Then
                            ' Case-insensitive removal turns "00007.DAT" or "00007.dat" into
                            ' "00007".
                            arr.Add(Replace(spfi.Name, ".dat", "", , , CompareMethod.Text))
                        End If
                    End If
                Next
                di = Nothing
                spfis = Nothing
                spfi = Nothing
            End If

            Return CType(arr.ToArray(GetType(String)), String())
        End Function

        ''' <param name="pback">目当てのフォルダ</param>
        ''' <returns>「00000.dat」の拡張子を削除した５けた数字ファイル名</returns>
        Public Function ListDatNumbers(ByVal pback As String) As String()
            ' Lists numbers only; no file is opened, unlike FindDatNumbers.
            Dim spfilespec As String = "*.dat"

            Dim spfi As System.IO.FileInfo

            Dim arr As New ArrayList

            ' A missing folder gives an empty array.
            If System.IO.Directory.Exists(pback) Then
                Dim di As New System.IO.DirectoryInfo(pback)
                '
                'ファイル名フィルタは00000.datのファイルのみ
                'ファイル格納順はOS任せ
                '
                Dim spfis As System.IO.FileInfo() = di.GetFiles(spfilespec)
                For Each spfi In spfis
                    If System.Text.RegularExpressions.Regex.IsMatch(spfi.Name, "^[0-9]{5}\.(DAT|dat)$") Then
                        arr.Add(Replace(spfi.Name, ".dat", "", , , CompareMethod.Text))
                    End If
                Next
                di = Nothing
                spfis = Nothing
                spfi = Nothing
            End If

            Return CType(arr.ToArray(GetType(String)), String())
        End Function

        ''' <summary>
        ''' 引数に基づくテキストファイルを配列化
        ''' </summary>
        ''' <param name="pback">目当てのフォルダ</param>
        ''' <param name="filter">ファイル名フィルタ</param>
        ''' <returns>条件に合った00000.txtファイル（フルパス）の配列</returns>
        Public Function ListTextFilePaths(ByVal pback As String, ByVal filter As String) As String()
            Dim spfi As System.IO.FileInfo

            Dim arr As New ArrayList
            If System.IO.Directory.Exists(pback) Then
                Dim di As New System.IO.DirectoryInfo(pback)
                'ファイル名フィルタは00000.txtのファイルのみ
                'ファイル格納順はOS任せ
                Dim spfis As System.IO.FileInfo() = di.GetFiles(filter)
                For Each spfi In spfis
                    ' The filter pattern alone can admit names such as "memo.txt"; the regex keeps
                    ' only exactly five digits plus a .txt or .TXT extension.
                    If System.Text.RegularExpressions.Regex.IsMatch(spfi.Name, "^[0-9]{5}\.(TXT|txt)$") Then
                        ' Full paths are returned, unlike the number-only results of the other
                        ' list functions.
                        arr.Add(spfi.FullName)
                    End If
                Next
                di = Nothing
                spfis = Nothing
                spfi = Nothing
            End If

            Return CType(arr.ToArray(GetType(String)), String())
        End Function

        Public Function NormalizeKanaMarks(ByRef a As String) As String
            Dim i1 As String = ""
            ' The half-width and full-width voiced marks both map to the same character built by
            ' Chr(33127), so text that writes the mark either way compares equal after
            ' normalization.
            i1 = Replace(a, "ﾞ", Chr(33127))
            i1 = Replace(i1, "゛", Chr(33127))
            ' The half-width semi-voiced mark is mapped to the degree sign. Nothing is written
            ' back to a even though it is passed ByRef.
            i1 = Replace(i1, "ﾟ", "°")
            Return i1
        End Function
        ''' <summary>
        ''' Aに含まれる空白区切りの値すべてをBに検索して、真偽を返す（全角・大文字・ひらがなにそろえて比較）
        ''' </summary>
        ''' <param name="a">含まれるキーワード</param>
        ''' <param name="b">キーワードが含まれているか調べる元</param>
        ''' <returns>１つでも含まれていない値があればfalseを返す</returns>
        Public Function ContainsAllWords(ByRef a As String, ByVal b As String) As Boolean
            Dim gyo() As String
            Dim spc() As String
            Dim str0 As String = ""
            ' VB string equality treats Nothing and "" as equal, so both an empty and a missing
            ' search string match any text.
            If a = Nothing Then Return True
            Dim str As String = NormalizeKanaMarks(a)
            ' Both sides get the same normalization, so case, half-width against full-width, and
            ' katakana against hiragana do not affect the match: "abc" and "ABC" both become
            ' full-width "ＡＢＣ".
            str = StrConv(str, VbStrConv.Wide Or VbStrConv.Uppercase Or VbStrConv.Hiragana)
            Dim source As String = NormalizeKanaMarks(b)
            source = StrConv(source, VbStrConv.Wide Or VbStrConv.Uppercase Or VbStrConv.Hiragana)
            ' Split with no arguments breaks on whitespace, which can leave empty entries between
            ' repeated spaces; the loop copies only the non-blank words into spc.
            gyo = str.Split()
            ReDim spc(-1)
            Dim i As Integer
            For i = 0 To UBound(gyo)
                If Not Trim(gyo(i)) = "" Then
                    If UBound(spc) = -1 Then
                        ReDim spc(0)
                    Else
                        ReDim Preserve spc(UBound(spc) + 1)
                    End If
                    spc(UBound(spc)) = gyo(i)
                End If
            Next
            For i = 0 To UBound(spc)
                If Trim(spc(i)) = "" Then
                    Continue For
                End If
                ' InStr is 1-based and returns 0 when the word is absent. The first missing word
                ' ends the check with False, so every word must appear, in any order.
                If InStr(1, source, spc(i)) = 0 Then Return False
            Next
            ' Reaching here means every word was found.
            Return True
        End Function

        '選択した00000.txtファイルの内容を確認する
        Private Function ChkSubserch(ByVal iptat As String, ByVal serstr As String) As Boolean
            '
            Dim sr As StreamReader = Nothing
            Dim ddd As String = ""
            Try
                ' Shift_JIS (code page 932), the Japanese system code page that the pages and the
                ' category files are written in; with detection on a byte order mark overrides it.
                ' The whole file is read before matching.
                sr = New StreamReader(iptat, System.Text.Encoding.GetEncoding(932), True)
                ' The whole file is held in memory, so very large pages cost their full size per
                ' search.
                ddd = sr.ReadToEnd

            Finally
                ' Closing in Finally releases the file even when reading throws. With no Catch,
                ' the exception still reaches the search function that called this.
                If sr IsNot Nothing Then sr.Close()
            End Try

            ' Arguments are swapped relative to the call order: serstr is the words to find and
            ' ddd is the text searched.
            Return ContainsAllWords(serstr, ddd)

        End Function
        ''' <summary>
        ''' テーマ番号に従って配色を設定するモジュール
        ''' </summary>
        Public Sub ApplyColorScheme()

            ' A ThemeId outside 1 to 8 matches no case, so the current colour fields are reapplied
            ' unchanged.
            Select Case ThemeId
                Case 1
                    '初期設定　【シンプル】
                    AccentRed = 128
                    AccentGreen = 128
                    AccentBlue = 128
                    BackRed = 192
                    BackGreen = 192
                    BackBlue = 192
                    ' Themes 1 and 3 copy the background values into the text colour, while themes
                    ' 5 to 8 copy the accent.
                    TextRed = BackRed
                    TextGreen = BackGreen
                    TextBlue = BackBlue
                Case 2
                    '初期設定　【マイブルー】
                    AccentRed = 70
                    AccentGreen = 30
                    AccentBlue = 30
                    BackRed = 130
                    BackGreen = 75
                    BackBlue = 20
                    TextRed = 128
                    TextGreen = 64
                    TextBlue = 0
                Case 3
                    '初期設定　【いつもの色】
                    AccentRed = System.Drawing.Color.OliveDrab.R
                    AccentGreen = System.Drawing.Color.OliveDrab.G
                    AccentBlue = System.Drawing.Color.OliveDrab.B
                    BackRed = System.Drawing.Color.DarkOliveGreen.R
                    BackGreen = System.Drawing.Color.DarkOliveGreen.G
                    BackBlue = System.Drawing.Color.DarkOliveGreen.B
                    TextRed = BackRed
                    TextGreen = BackGreen
                    TextBlue = BackBlue
                Case 4
                    '初期設定　【モノクローム】
                    AccentRed = 0
                    AccentGreen = 0
                    AccentBlue = 0
                    BackRed = 255
                    BackGreen = 255
                    BackBlue = 255
                    TextRed = 0
                    TextGreen = 0
                    TextBlue = 0
                Case 5
                    '初期設定　【かっこいい】
                    AccentRed = System.Drawing.Color.RoyalBlue.R
                    AccentGreen = System.Drawing.Color.RoyalBlue.G
                    AccentBlue = System.Drawing.Color.RoyalBlue.B
                    BackRed = System.Drawing.Color.White.R
                    BackGreen = System.Drawing.Color.White.G
                    BackBlue = System.Drawing.Color.White.B
                    TextRed = AccentRed
                    TextGreen = AccentGreen
                    TextBlue = AccentBlue
                Case 6
                    '初期設定　【かわいい】
                    AccentRed = System.Drawing.Color.Orange.R
                    AccentGreen = System.Drawing.Color.Orange.G
                    AccentBlue = System.Drawing.Color.Orange.B
                    BackRed = System.Drawing.Color.White.R
                    BackGreen = System.Drawing.Color.White.G
                    BackBlue = System.Drawing.Color.White.B
                    TextRed = AccentRed
                    TextGreen = AccentGreen
                    TextBlue = AccentBlue
                Case 7
                    '初期設定　【とっても真面目】
                    AccentRed = System.Drawing.Color.HotPink.R
                    AccentGreen = System.Drawing.Color.HotPink.G
                    AccentBlue = System.Drawing.Color.HotPink.B
                    BackRed = System.Drawing.Color.White.R
                    BackGreen = System.Drawing.Color.White.G
                    BackBlue = System.Drawing.Color.White.B
                    TextRed = AccentRed
                    TextGreen = AccentGreen
                    TextBlue = AccentBlue
                Case 8
                    '初期設定　【情熱的】
                    AccentRed = System.Drawing.Color.Red.R
                    AccentGreen = System.Drawing.Color.Red.G
                    AccentBlue = System.Drawing.Color.Red.B
                    BackRed = System.Drawing.Color.White.R
                    BackGreen = System.Drawing.Color.White.G
                    BackBlue = System.Drawing.Color.White.B
                    TextRed = AccentRed
                    TextGreen = AccentGreen
                    TextBlue = AccentBlue
            End Select
            ' VB's RGB packs red into the low byte and blue into the high byte, which is the Win32
            ' layout that ColorTranslator.FromWin32 expects. Both controls get the same
            ' background.
            My.Forms.MainForm.MemoBox.BackColor = System.Drawing.ColorTranslator.FromWin32(RGB(BackRed, BackGreen, BackBlue))
            My.Forms.MainForm.ContentsGrid.BackColor = System.Drawing.ColorTranslator.FromWin32(RGB(BackRed, BackGreen, BackBlue))
            My.Forms.MainForm.Refresh()
            My.Forms.MainForm.Refresh()
        End Sub

        ''' <summary>
        ''' 現在時刻文字列を返すモジュール
        ''' </summary>
        ''' <returns>書式指定（DateFormatCode）に基づく文字列が返ってくる</returns>
        Public Function FormatCurrentDate() As String

            ' Digit positions in DateFormatCode: 1 chooses Gregorian ("0") or the Japanese era
            ' calendar; 2 the separator style (0 slash, 1 hyphen, 2 kanji); 3 whether time is
            ' shown ("0"); 4 colon ("0") or kanji time; 5 the AM/PM marker ("1"); 6 English ("0")
            ' or local AM/PM text; 7 zero padding ("0"); 8 full-width output ("0"); 9 the weekday
            ' ("0"). Mid returns "" past the end, so a short code treats missing digits as not
            ' "0".
            Dim ret As String = ""

            '
            '書式指定の各桁から読み取り、パタン別に日付文字列生成
            '
            If Mid(DateFormatCode, 1, 1) = "0" Then
                ' Digit 7 chooses zero-padded fields (MM, dd) or unpadded ones (M, d).
                If Mid(DateFormatCode, 7, 1) = "0" Then
                    Select Case Mid(DateFormatCode, 2, 1)
                        Case "0"
                            ret = Now.ToString("yyyy/MM/dd")
                        Case "1"
                            ret = Now.ToString("yyyy-MM-dd")
                        Case "2"
                            ret = Now.ToString("yyyy年MM月dd")
                        Case Else
                            ret = Now.ToString("yyyy/MM/dd")
                    End Select
                Else
                    Select Case Mid(DateFormatCode, 2, 1)
                        Case "0"
                            ret = Now.ToString("yyyy/M/d")
                        Case "1"
                            ret = Now.ToString("yyyy-M-d")
                        Case "2"
                            ret = Now.ToString("yyyy年M月d")
                        Case Else
                            ret = Now.ToString("yyyy/M/d")
                    End Select
                End If
            Else
                ' With the Japanese calendar, yy and y give the year within the current era, and
                ' gg adds the era name only in the kanji style.
                Dim ja_jp As New Globalization.CultureInfo("ja-JP", True)
                ja_jp.DateTimeFormat.Calendar = New Globalization.JapaneseCalendar()
                If Mid(DateFormatCode, 7, 1) = "0" Then
                    Select Case Mid(DateFormatCode, 2, 1)
                        Case "0"
                            ret = Now.ToString("yy/MM/dd", ja_jp)
                        Case "1"
                            ret = Now.ToString("yy-MM-dd", ja_jp)
                        Case "2"
                            ret = Now.ToString("ggyy年MM月dd日", ja_jp)
                        Case Else
                            ret = Now.ToString("yy/MM/dd", ja_jp)
                    End Select
                Else
                    Select Case Mid(DateFormatCode, 2, 1)
                        Case "0"
                            ret = Now.ToString("y/M/d", ja_jp)
                        Case "1"
                            ret = Now.ToString("y-M-d", ja_jp)
                        Case "2"
                            ret = Now.ToString("ggy年M月d日", ja_jp)
                        Case Else
                            ret = Now.ToString("y/M/d", ja_jp)
                    End Select
                End If
            End If
            '
            '　曜日処理
            '
            If Mid(DateFormatCode, 9, 1) = "0" Then
                ' The weekday uses the current culture's short day name and is appended before any
                ' time part.
                ret = ret + "(" + Now.ToString("ddd") + ")"
            End If
            '
            '　時分処理
            '
            If Mid(DateFormatCode, 3, 1) = "0" Then      '時刻ありなら実行
                ' The AM/PM marker comes before the time. Digit 6 "0" forces en-US text such as
                ' "PM"; otherwise the current culture supplies it.
                If Mid(DateFormatCode, 5, 1) = "1" Then     'AM/PMありなら実行
                    ret += " "
                    If Mid(DateFormatCode, 6, 1) = "0" Then      'AM/PMの英語表現作成
                        Dim en_Us As New Globalization.CultureInfo("en-US", True)
                        ret += Now.ToString("tt", en_Us)
                    Else
                        ret += Now.ToString("tt")
                    End If
                End If
                ' Digit 7 also governs time padding. Digit 5 "0" gives a 24-hour clock (HH or H),
                ' any other value a 12-hour clock. Example: code "000000000" at 9:05 gives "HH:mm"
                ' as "09:05", placed after the weekday.
                If Mid(DateFormatCode, 7, 1) = "0" Then
                    ret += " "
                    If Mid(DateFormatCode, 5, 1) = "0" Then
                        If Mid(DateFormatCode, 4, 1) = "0" Then
                            ret += Now.ToString("HH:mm")
                        Else
                            ret += Now.ToString("HH時mm分")
                        End If
                    Else
                        If Mid(DateFormatCode, 4, 1) = "0" Then
                            ret += Now.ToString("hh:mm")
                        Else
                            ret += Now.ToString("hh時mm分")
                        End If
                    End If
                Else
                    ret += " "
                    If Mid(DateFormatCode, 5, 1) = "0" Then
                        If Mid(DateFormatCode, 4, 1) = "0" Then
                            ret += Now.ToString("H:m")
                        Else
                            ret += Now.ToString("H時m分")
                        End If
                    Else
                        If Mid(DateFormatCode, 4, 1) = "0" Then
                            ret += Now.ToString("h:m")
                        Else
                            ret += Now.ToString("h時m分")
                        End If
                    End If
                End If
            End If
            ' StrConv Wide converts the whole string, including digits, separators and the
            ' weekday, to full-width characters.
            If Mid(DateFormatCode, 8, 1) = "0" Then
                ret = StrConv(ret, VbStrConv.Wide)
            End If
            '
            Return ret
            '
        End Function
        '
        '
        '
        Public Function ReadFileShiftJis(ByVal vp As String) As String
            '
            Dim ts As StreamReader = Nothing
            Dim str As String
            '
            Try
                ' The reader is built with BOM detection on, so a file with a byte order mark is
                ' read in that encoding rather than Shift_JIS. A missing file throws, and the
                ' Catch rethrows it to the caller after Finally closes the reader.
                ts = New StreamReader(vp, System.Text.Encoding.GetEncoding("shift_jis"), True)
                str = ts.ReadToEnd
                '
            Catch ex As Exception
                Throw ex
            Finally
                If ts IsNot Nothing Then ts.Close()
            End Try
            '
            Return str
            '
        End Function
        ''' <summary>
        ''' nothingなら長さゼロの文字列を返す
        ''' </summary>
        ''' <param name="ipt">null判定したい文字列</param>
        ''' <returns>nothingなら長さゼロの文字列、それ以外は引数そのもの</returns>
        Public Function EmptyIfNull(ByVal ipt As String) As String
            '
            Dim atari As String = ""
            '
            If IsNothing(ipt) Then
                '
                atari = ""
            Else
                '
                atari = ipt
                '
            End If
            '
            Return atari
            '
        End Function
        ''' <summary>
        ''' Color型をARGB形式の数値に変換するモジュール
        ''' </summary>
        ''' <param name="z">色指定（Color型）</param>
        ''' <returns>argb数値に変換して返す</returns>
        Public Function ColorToArgb(ByVal z As Color) As Integer
            '
            Return z.ToArgb

        End Function
        ''' <summary>
        ''' 引数の文字列を数値化してColor型に変換するモジュール
        ''' </summary>
        ''' <param name="z">ARGB形式の数値文字列</param>
        ''' <returns>Color型</returns>
        Public Function ParseColor(ByVal z As String) As Color
            '
            z = RTrim(z)
            ' The text must be a signed decimal ARGB value, as produced by ColorToArgb. Opaque
            ' colours have alpha 255 in the high byte and so are negative: opaque black is
            ' -16777216. Non-numeric text makes Convert.ToInt32 throw.
            Return Color.FromArgb(Convert.ToInt32(z))

        End Function
        ''' <summary>
        ''' 引数のShift_JISでのバイト数を返すモジュール
        ''' </summary>
        ''' <param name="z">対象文字列</param>
        ''' <returns>バイト数</returns>
        Public Function GetShiftJisByteCount(ByVal z As String) As Integer
            '
            Return (System.Text.Encoding.GetEncoding("Shift_Jis").GetByteCount(z))
            '
        End Function
        '
        ''' <summary>
        ''' レイアウト定義ファイル（CSV）を配列に
        ''' </summary>
        ''' <param name="z">配列受け皿</param>
        ''' <returns>読み込みに失敗したらFalse</returns>
        Public Function LoadLayoutItems(ByRef z() As PageCache.LayoutRecord) As Boolean
            '
            Dim dta As New DataTable
            ' z is cleared first, so the caller never keeps entries from an earlier load.
            ReDim z(-1)
            '

            'ファイル読み込み部分
            ' A missing layout file counts as success with an empty array, so True does not mean
            ' any rows were read.
            If Not System.IO.File.Exists(LayoutFilePath) Then
                Return True
            End If

            ' Any exception returns False. Because z is ByRef and grows row by row, it keeps the
            ' rows converted before the failing one.
            Try
                ' The layout file is read as code page 932, the same encoding as the page files.
                Using parser As New FileIO.TextFieldParser(LayoutFilePath, System.Text.Encoding.GetEncoding(932))
                    ' The DataTable is never filled; it only supplies a row whose ItemArray holds
                    ' the parsed fields before conversion.
                    dta.Columns.Add("INO", Type.GetType("System.String"))
                    dta.Columns.Add("top", Type.GetType("System.String"))
                    dta.Columns.Add("left", Type.GetType("System.String"))
                    dta.Columns.Add("whidth", Type.GetType("System.String"))
                    dta.Columns.Add("height", Type.GetType("System.String"))
                    dta.Columns.Add("COLOR", Type.GetType("System.String"))
                    dta.Columns.Add("LockUmu", Type.GetType("System.String"))
                    dta.Columns.Add("SizeMove", Type.GetType("System.String"))
                    dta.Columns.Add("TITLE", Type.GetType("System.String"))
                    '
                    parser.Delimiters = New String() {","}
                    ' Quoted fields may hold commas and doubled quotes, matching what
                    ' QuoteCsvField writes.
                    parser.HasFieldsEnclosedInQuotes = True
                    ' Leading and trailing spaces are kept, so the title is read exactly as
                    ' stored.
                    parser.TrimWhiteSpace = False

                    '行単位で読み取る
                    While Not parser.EndOfData
                        ' The row is never added to the table; it is discarded after its fields
                        ' are copied into z.
                        Dim inewrow As Object = dta.NewRow()
                        'カンマ区切りで１行読み取る
                        inewrow.ItemArray = parser.ReadFields()
                        ' z grows one slot per row by ReDim Preserve, so its length always equals
                        ' the number of rows read so far.
                        If UBound(z) = -1 Then
                            ReDim z(0)
                        Else
                            ReDim Preserve z(UBound(z) + 1)
                        End If
                        '
                        z(UBound(z)).PageNumber = CType(inewrow(0), Integer)
                        ' Fields are taken by position: page number, top, left, width, height,
                        ' colour as an integer, two Boolean flags, then the title. A row with more
                        ' than nine fields makes the ItemArray assignment throw; a row with fewer
                        ' leaves DBNull in the later columns and the conversion throws.
                        z(UBound(z)).Top = CType(inewrow(1), Integer)
                        z(UBound(z)).Left = CType(inewrow(2), Integer)
                        z(UBound(z)).Width = CType(inewrow(3), Integer)
                        z(UBound(z)).Height = CType(inewrow(4), Integer)
                        z(UBound(z)).Color = CType(inewrow(5), Integer)
                        z(UBound(z)).CloseBoxVisible = CType(inewrow(6), Boolean)
                        z(UBound(z)).MoveBoxVisible = CType(inewrow(7), Boolean)
                        z(UBound(z)).Title = CType(inewrow(8), String)
                    End While
                End Using

                Return True
            Catch ex As Exception
                '例外発生時の処理
                Return False
            Finally
                dta.Dispose()
            End Try

        End Function
        ''' <summary>
        ''' 該当する項目が使用中の配列にあるかを返すモジュール
        ''' </summary>
        ''' <param name="z">検索したい項目</param>
        Public Function IsItemInUse(ByRef z As PageCache.LayoutRecord) As Object
            '
            Dim atari As Integer = 0
            ' A Nothing array means no notes are open. An empty array makes the loop run zero
            ' times, and both cases return False.
            If Not IsNothing(PageCache.OpenNotes) Then
                For atari = 0 To UBound(PageCache.OpenNotes)
                    '配列内をなめて
                    If PageCache.OpenNotes(atari).CurrentNote.PageNumber = z.PageNumber Then
                        ' Only PageNumber is compared, so any open note showing the same page
                        ' counts as in use. The result is returned as Object, boxing the Boolean.
                        Return True     '探すものがあればtrueを返す
                    End If
                Next
            End If
            Return False    '探すものがなければfalseを返す

        End Function
        ''' <summary>
        ''' 「@」以降を取り除いた文字列を返す
        ''' </summary>
        ''' <param name="ipt">対象文字列</param>
        ''' <returns>「@」がなければそのまま、読めなければ「読み取りエラー」</returns>
        Public Function StripDomain(ByVal ipt As Object) As String
            Try
                ' InStrRev finds the last "@" and returns its 1-based position: "a@b@c" gives 4,
                ' so the text before it is "a@b".
                Dim atari As Integer = InStrRev(CStr(ipt), "@")
                Dim ret As String
                If atari <= 0 Then
                    ret = CStr(ipt)
                Else
                    ' Substring is 0-based, hence atari - 1 characters. A leading "@" gives atari
                    ' 1 and an empty result.
                    ret = CStr(ipt.Substring(0, atari - 1))
                End If
                Return ret
            Catch ex As Exception
                ' Any failure, such as a late-bound Substring on a value that is not a String,
                ' returns this fixed text instead of throwing.
                Return "読み取りエラー"
            End Try
        End Function
        ''' <summary>
        ''' 指定番号（5けた化）が配列に含まれるかを返す
        ''' </summary>
        Public Function ContainsPageNumber(ByVal sourceary() As String, ByVal z As String) As Boolean
            Dim atari As Boolean
            ' z may be padded or not: "42" and "00042" both become "00042". A non-numeric z makes
            ' CInt throw before the search.
            Dim num5 As String = CInt(z).ToString("00000")
            ' Filter keeps elements that contain num5 anywhere, ignoring case, so this is a
            ' containment test: an entry "100042" also counts for z "42".
            Dim zsk() As String = Filter(sourceary, num5, True, CompareMethod.Text)
            If zsk.Length = 0 Then
                atari = False
            Else
                atari = True
            End If
            Return atari
        End Function
        ''' <summary>
        ''' 該当フォルダが存在するかどうかを返す
        ''' </summary>
        ''' <param name="z">5けた自然数文字列</param>
        ''' <returns>存在するならTrue</returns>
        Public Function AttachmentFolderExists(ByVal z As String) As Boolean
            '
            Dim zoru As String = AttachmentFolder + PageCache.FolderPrefix(CType(z, Integer)) + CType(z, Integer).ToString("00000")
            '
            If System.IO.Directory.Exists(zoru) Then
                ' Only the directory's existence counts, not its contents. A file with that path
                ' gives False because Directory.Exists reports files as absent.
                Return True
            End If
            '
            Return False    'ディレクトリが存在しない場合
            '
        End Function
        ''' <summary>
        ''' CSV用にダブルクォーテーションで囲んだ文字列を返す
        ''' </summary>
        Public Function QuoteCsvField(ByVal z As String) As String
            ' Nothing becomes an empty quoted field.
            If IsNothing(z) Then
                z = ""
            Else
                ' Embedded quotes are doubled, so He said "hi" becomes "He said ""hi""" after
                ' wrapping, which TextFieldParser reads back unchanged.
                z = z.Replace("""", """""")
            End If
            Return """" + z + """"
        End Function
        ''' <summary>
        ''' 指定ファイルの先頭から指定行数を連結して返す
        ''' </summary>
        ''' <param name="fpath">ファイルのパス</param>
        ''' <param name="gyousu">読み取る行数</param>
        Public Function ReadFirstLines(ByVal fpath As String, ByVal gyousu As Integer) As String
            ' A missing file, or a gyousu of zero or less, returns an empty string.
            Dim i As Object
            Dim sb As New System.Text.StringBuilder
            sb.Length = 0
            If System.IO.File.Exists(fpath) Then
                Using sr As New System.IO.StreamReader(fpath, System.Text.Encoding.GetEncoding(932))
                    For i = 0 To gyousu - 1
                        '１行読み込む
                        If sr.Peek > -1 Then
                            ' ReadLine drops the line breaks, so the lines are joined with no
                            ' separator. A file shorter than gyousu contributes only the lines it
                            ' has.
                            sb.Append(sr.ReadLine)
                        End If
                    Next
                End Using
            End If
            Return sb.ToString()
        End Function

#End Region

#Region "フォルダ関連"

        ''' <summary>
        ''' 5けた数字名のサブフォルダを配列で返す
        ''' </summary>
        ''' <param name="pback">目当てのフォルダ</param>
        ''' <param name="fullPath">Trueならフルパス、Falseならフォルダ名のみ</param>
        Public Function GetNumericSubfolders(ByVal pback As String, Optional ByVal fullPath As Boolean = True) As String()
            '
            Dim adrname() As String = New String() {}
            '
            Dim zn As Object
            ' A missing folder skips the loop and returns the empty array adrname started with.
            Dim arr As New ArrayList

            If System.IO.Directory.Exists(pback) Then
                ' サブフォルダ一覧を取得する
                adrname = System.IO.Directory.GetDirectories(pback, "*", System.IO.SearchOption.TopDirectoryOnly)
                '
                For zn = 0 To adrname.Length - 1
                    ' Only top-level folders named exactly five digits are kept; names such as
                    ' "0042" or "000042" are dropped.
                    If System.Text.RegularExpressions.Regex.IsMatch(System.IO.Path.GetFileName(adrname(zn)), "^[0-9]{5}$") Then
                        'ここで追加
                        If fullPath Then
                            ' fullPath True keeps the full path; False keeps just the folder
                            ' name.
                            arr.Add(adrname(zn))
                        Else
                            arr.Add(System.IO.Path.GetFileName(adrname(zn)))
                        End If
                    End If
                Next
            End If

            If arr.Count > 0 Then
                adrname = CType(arr.ToArray(GetType(String)), String())
            End If

            Return adrname

        End Function
        ''' <summary>
        ''' 各フォルダの番号を重複なしで合わせた配列を返す
        ''' </summary>
        ''' <param name="z">結果を受け取る配列</param>
        Public Sub MergePageLists(ByRef z() As String)
            Dim ena As Integer
            Dim alllist() As String = New String() {}
            Dim blglist() As String = New String() {}
            Dim baklist() As String = New String() {}
            '
            alllist = GetNumericSubfolders(AttachmentFolder, True)
            Dim zsk As Object
            Dim zsk2 As Object
            ' Entries are reduced from full paths to five-digit names so that the three lists can
            ' be compared by text.
            For ena = 0 To alllist.Length - 1
                alllist(ena) = CType(System.IO.Path.GetFileName(alllist(ena)), Integer).ToString("00000")
            Next
            ' The memo and category folders get the same reduction, so all three lists hold names
            ' like "00042".
            blglist = GetNumericSubfolders(MemoFolder, True)
            For ena = 0 To blglist.Length - 1
                blglist(ena) = CType(System.IO.Path.GetFileName(blglist(ena)), Integer).ToString("00000")
            Next
            baklist = GetNumericSubfolders(CategoryFolder, True)
            For ena = 0 To baklist.Length - 1
                baklist(ena) = CType(System.IO.Path.GetFileName(baklist(ena)), Integer).ToString("00000")
            Next
            '
            For ena = 0 To alllist.Length - 1
                ' Every entry is exactly five digits, so Filter's substring match acts here as an
                ' equality test. Attachment numbers missing from the memo list are appended to it.
                zsk = Filter(blglist, alllist(ena), True, CompareMethod.Text)
                If zsk.Length = 0 Then
                    ' ReDim Preserve to the old Length adds one slot, because VB bounds are upper
                    ' bounds; an empty list grows to one element.
                    ReDim Preserve blglist(blglist.Length)
                    blglist(blglist.Length - 1) = alllist(ena)
                End If
            Next
            ' The extended memo list is then merged into the category list the same way, so the
            ' result is the union of all three folders with no number repeated.
            For ena = 0 To blglist.Length - 1
                zsk2 = Filter(baklist, blglist(ena), True, CompareMethod.Text)
                If zsk2.Length = 0 Then
                    ReDim Preserve baklist(baklist.Length)
                    baklist(baklist.Length - 1) = blglist(ena)
                End If
            Next
            ' The result keeps folder order: category numbers first, then memo numbers, then
            ' attachment-only numbers, each group in GetDirectories order and not sorted.
            z = baklist
        End Sub
#End Region

    End Module
End Namespace
