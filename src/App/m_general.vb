' Shared state and helpers for a page-based note application. The module's public fields hold the
' current font, window settings, open note forms, custom colors, bookmarks, categories and layout
' records, and any form can read or change them. Page files live in folders grouped by hundreds:
' FolderPrefix builds the folder part of every page, category and attachment path. RefreshGrid
' fills a two-column DataGridView, choosing a loader from AppSettings modes. IniFile reads and
' writes settings through the Windows profile API. While AppSettings.ReadOnlyMode is set, folder
' deletion, attribute clearing and setting writes do nothing.
Option Explicit On

Imports System.IO
Imports System.Text

Namespace App
''' <summary>
''' Members of a Module are shared across the whole application, so every field below is one global
''' value that any form can change.
''' </summary>
Public Module PageCache

    '//構造体宣言 //
    '/// フォント属性 ///
    Public Structure FontSettings
        ''' <summary>
        ''' RebuildFont rebuilds CurrentFontObject from the fields below. Changing a field has no
        ''' effect on the Font until RebuildFont runs again.
        ''' </summary>
        Dim CurrentFontObject As Font                               'フォント定義
        Dim FontFamily As String                                    'フォント名
        Dim FontSize As Integer                                     'フォントサイズ
        ''' <summary>
        ''' Each style flag counts as set when it is nonzero, not just when it is 1.
        ''' </summary>
        Dim IsBold As Integer                                       '太字
        Dim IsItalic As Integer                                     '斜体
        Dim IsStrikeout As Integer                                  '取消線
        Dim IsUnderline As Integer                                  '下線
        ''' <summary>
        ''' GraphicsUnit is converted to the GraphicsUnit enum and Charset to a Byte when the Font
        ''' is built, so Charset must stay within 0 to 255.
        ''' </summary>
        Dim GraphicsUnit As Integer                                 '単位
        Dim Charset As Integer                                      'Charset
    End Structure '///

    Public Structure LayoutRecord
        Dim PageNumber As Integer
        Dim Top As Integer
        Dim Left As Integer
        Dim Width As Integer
        Dim Height As Integer
        Dim Color As Integer
        Dim CloseBoxVisible As Boolean
        Dim IsLocked As Boolean
        Dim MoveBoxVisible As Boolean
        ''' <summary>
        ''' VBFixedString sizes Title to 102 characters only for the VB record file functions such
        ''' as FilePut and FileGet. Plain assignment neither pads nor truncates the string.
        ''' </summary>
        <VBFixedString(102)> Dim Title As String
    End Structure '///

    Public Structure WindowPlacement
        Dim Opacity As Integer
        Dim Height As Integer
        Dim Width As Integer
        Dim ColumnSpace As Integer
        Dim Color As Integer
        Dim ColorMode As Integer
        Dim SortMode As Integer
        Dim TitleLineView As Integer
        Dim CornerDesign As Integer
        Dim TopMostMode As Integer
        Dim AutoScrollBar As Boolean
    End Structure '///

    Public Structure RecordInfo
        Dim Number As Integer
        Dim Label As String
        Dim Color As Integer
        Dim Top As Integer
    End Structure '///

    Public Structure CategoryItem
        Dim Name As String
    End Structure '///

    '//変数
    '----------------------

    Public CurrentFont As FontSettings

    ''' <summary>
    ''' NoteSettings holds one set of window values shared by all notes, not one set per note.
    ''' </summary>
    Public NoteSettings As WindowPlacement

    ''' <summary>
    ''' OpenNotes is Nothing until it is first assigned. After RemoveClosedNotes runs it is an empty
    ''' array, never Nothing, so callers must handle both cases.
    ''' </summary>
    Public OpenNotes() As StickyNoteForm

    ''' <summary>
    ''' CustomColors has 16 slots, indices 0 to 15.
    ''' </summary>
    Public CustomColors(15) As Integer

    ''' <summary>
    ''' Bookmarks has 20 fixed slots, indices 0 to 19.
    ''' </summary>
    Public Bookmarks(19) As RecordInfo

    '/// 分類マスタ
    Public Categories(-1) As CategoryItem

    ''' <summary>
    ''' LayoutRecords stays Nothing until some code assigns it, so check it before taking UBound or
    ''' Length.
    ''' </summary>
    Public LayoutRecords() As LayoutRecord = Nothing

    '-----------------------------------------------------------------
    '▲テキストの書込
    '-----------------------------------------------------------------
    Sub WriteText(ByVal aMODE As Integer, ByVal aFILEPATH As String, ByVal aTEXT As String)
        ' Mode 1 replaces the file's contents. Any other value appends. A CRLF is added after
        ' aTEXT either way. No encoding is given, so the text is written as UTF-8, unlike the
        ' Shift-JIS readers in this module.
        If aMODE = 1 Then
            ' 上書き
            IO.File.WriteAllText(aFILEPATH, aTEXT & vbCrLf)
        Else
            ' 追記
            IO.File.AppendAllText(aFILEPATH, aTEXT & vbCrLf)
        End If
    End Sub

    '-----------------------------------------------------------------
    '▲フォルダ内のファイル・フォルダ数を取得
    '-----------------------------------------------------------------
    Public Function CountEntries(ByVal aDIR As String) As Integer
        ' Counts only the entries directly inside aDIR, files and subfolders together, without
        ' going into subfolders. A folder that does not exist gives 0 instead of an exception.
        Dim wCNT As Integer
        If IO.Directory.Exists(aDIR) Then
            wCNT = IO.Directory.GetFileSystemEntries(aDIR).Length
        Else
            wCNT = 0
        End If
        Return wCNT
    End Function

    ''' <summary>
    ''' Returns the text after the last backslash: "C:\data\00100" gives "00100". A path ending in
    ''' "\" gives "", and a path with no backslash comes back whole.
    ''' </summary>
    Public Function GetFolderName(ByVal aDIR As String) As String
        Dim RET_DIRNAME As String = ""
        Dim ANS_SPLIT() As String = aDIR.Split("\")

        RET_DIRNAME = ANS_SPLIT(UBound(ANS_SPLIT))
        GetFolderName = RET_DIRNAME
    End Function

    ''' <summary>
    ''' Reads the whole file as Shift-JIS. The Finally block closes the reader whether the read
    ''' succeeds or throws, and the exception still reaches the caller.
    ''' </summary>
    Public Function ReadTextFile(ByRef aFILEPATH As String) As String
        Dim RET_FILEDR As String
        Dim B_STREAM As IO.StreamReader = Nothing
        ' Shift-JIS(932)で読み込む
        Dim oENCODE As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)

        Try
            '読み取り
            B_STREAM = New IO.StreamReader(aFILEPATH, System.Text.Encoding.GetEncoding("shift_jis"))
            RET_FILEDR = B_STREAM.ReadToEnd
        Catch oEX As Exception
            Throw oEX
        Finally
            If B_STREAM IsNot Nothing Then Call B_STREAM.Close()
        End Try
        Return RET_FILEDR
    End Function

    '-----------------------------------------------------------------
    '▲フォルダを削除する
    '-----------------------------------------------------------------
    Public Function DeleteFolder(ByVal ADIR As String) As Boolean
        ' While ReadOnlyMode is on, nothing is deleted, but the caller is still told the delete
        ' succeeded.
        If AppSettings.ReadOnlyMode = True Then Return True    ' デバッグモード時のフォルダー削除禁止
        '読み取り専用を解除
        Dim ANS_RESULT As Boolean = True
        ' A folder that does not exist counts as deleted and returns True. Any exception while
        ' clearing attributes or deleting gives False instead of propagating.
        Try
            If IO.Directory.Exists(ADIR) Then
                Dim DI As IO.DirectoryInfo = New IO.DirectoryInfo(ADIR)
                ' Read-only attributes are cleared first, before the folder is moved to the
                ' Recycle Bin, and the whole tree is cleared, not just the top folder.
                Call ClearReadOnly(DI)
                ' UICancelOption.DoNothing means a cancelled error dialog ends the call without an
                ' exception, so this path still returns True.
                My.Computer.FileSystem.DeleteDirectory(ADIR, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)
            End If
        Catch AS_EX As Exception
            ANS_RESULT = False
        End Try
        Return ANS_RESULT
    End Function
    ''' <summary>
    ''' Walks the tree depth-first. Each folder and file that has ReadOnly set is reset to Normal.
    ''' Assigning Normal replaces all attributes, so Hidden or System flags on those entries are
    ''' cleared as well.
    ''' </summary>
    Public Sub ClearReadOnly(ByVal uDir As IO.DirectoryInfo)

        ' The check runs again on every recursive call, but it can only trigger on the first one,
        ' since DeleteFolder has already returned before that.
        If AppSettings.ReadOnlyMode = True Then Exit Sub    ' デバッグモード時のフォルダー削除禁止

        If (uDir.Attributes And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
            uDir.Attributes = IO.FileAttributes.Normal
        End If

        For Each UBF As IO.FileInfo In uDir.GetFiles
            If (UBF.Attributes And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
                UBF.Attributes = IO.FileAttributes.Normal
            End If
        Next

        ' サブディレクトリにも同じルーチンをかける
        For Each UBD As IO.DirectoryInfo In uDir.GetDirectories
            Call ClearReadOnly(UBD)
        Next
    End Sub

    '-----------------------------------------------------------------
    '▲メモリストの表示
    '-----------------------------------------------------------------
    Private Sub LoadSortedPages(ByRef GV1 As System.Windows.Forms.DataGridView)
        ' Builds the page list for sort modes 0 and 1. It gathers text-file paths from each
        ' category's memo folder, adds a path for each attachment folder whose text file is
        ' missing, sorts the result and keeps at most ContentsSortCount entries. Column 0 then
        ' gets each page's first line and column 1 gets its number.
        Dim wFile() As String
        Dim wFlBu() As String = {}
        Dim C_BUNRUI As Object
        Dim C_FILE As Object
        Dim i As Integer = 0
        Dim wMEMO_LST() As String = Nothing
        Dim w_FILE As String = ""
        Dim wLIST() As String = {}
        Call AppSettings.MergePageLists(wLIST)

        ' Categories are read in sorted order, descending when ContentsStartRange is 0, which decides which
        ' folders fill the ContentsSortCount cap first.
        Array.Sort(wLIST)
        If AppSettings.ContentsStartRange = 0 Then Array.Reverse(wLIST)

        'ロード
        ReDim wFile(-1)
        For C_BUNRUI = 0 To (wLIST.Length - 1)
            ReDim wFlBu(-1)
            ' Each attachment subfolder name is a page number, so these are pages that have
            ' attachments, whether or not a text file exists for them.
            wFlBu = AppSettings.GetNumericSubfolders(AppSettings.AttachmentFolder + FolderPrefix(wLIST(C_BUNRUI)), False)
            Dim wDT_PLT As String = AppSettings.MemoFolder + FolderPrefix(wLIST(C_BUNRUI))
            Dim wFILE_WT() As String = AppSettings.ListTextFilePaths(wDT_PLT, "*.txt")
            Dim w_Flnm As String
            Dim w_Flon As Object
            For C_FILE = 0 To (wFlBu.Length - 1)
                ' The path is built from the folder name as it stands, without padding. "00123"
                ' gives MemoFolder & "00100\00123.txt", because FolderPrefix converts the name to
                ' the number 123.
                w_Flnm = AppSettings.MemoFolder + FolderPrefix(wFlBu(C_FILE)) & wFlBu(C_FILE) & ".txt"
                ' Filter matches substrings and ignores case, so any listed path containing this
                ' page's file name counts as present. A path is appended only for an archive folder
                ' with no matching text file.
                w_Flon = Filter(wFILE_WT, Path.GetFileName(w_Flnm), True, CompareMethod.Text)
                If w_Flon.Length = 0 Then
                    ReDim Preserve wFILE_WT(wFILE_WT.Length)
                    wFILE_WT(wFILE_WT.Length - 1) = w_Flnm
                End If
            Next
            ' Appends this category's paths after those already collected. The ReDim grows wFile
            ' by exactly wFILE_WT.Length slots.
            Dim w_BUF As Integer = wFile.Length
            ReDim Preserve wFile(w_BUF + wFILE_WT.Length - 1)
            For C_FILE = 0 To (wFILE_WT.Length - 1)
                wFile(w_BUF + C_FILE) = wFILE_WT(C_FILE)
            Next
            ' Reading stops at the first category that brings the count to ContentsSortCount, so later
            ' categories in the sorted order are never read. The list is then cut to exactly
            ' ContentsSortCount entries below.
            If wFile.Length >= AppSettings.ContentsSortCount Then Exit For
        Next

        ' Sorting compares the full path strings, so order follows the folder and file text, not
        ' the page number's value.
        Array.Sort(wFile)
        If AppSettings.ContentsStartRange = 0 Then Array.Reverse(wFile)

        ' Example: with ContentsSortCount 50, 73 collected paths keep the first 50 after sorting,
        ' and 30 paths keep all 30.
        If wFile.Length >= AppSettings.ContentsSortCount Then
            ReDim wMEMO_LST(AppSettings.ContentsSortCount - 1)
        Else
            ReDim wMEMO_LST(wFile.Length - 1)
        End If

        Dim wCNT As Integer
        For wCNT = 0 To (wMEMO_LST.Length - 1)
            wMEMO_LST(wCNT) = wFile(wCNT)
        Next

        ' ContentsStartRange has already chosen which block is kept (the highest-sorting paths when 0, the
        ' lowest otherwise). This step only sets display order: ContentsSortMode 1 with ContentsStartRange 0,
        ' or 0 with ContentsStartRange nonzero, flips that block.
        If AppSettings.ContentsStartRange = 0 Then
            If AppSettings.ContentsSortMode = 1 Then
                Array.Reverse(wMEMO_LST)
            End If
        Else
            If AppSettings.ContentsSortMode = 0 Then
                Array.Reverse(wMEMO_LST)
            End If
        End If

        ' The grid gets exactly one row per kept path. Rows are not cleared first; only the count
        ' is set.
        GV1.RowCount = wMEMO_LST.Length

        ' 行名の取り込み・表示
        Dim wFNAME, w_BUNR As String
        Try
            For Each w_FILE In wMEMO_LST
                'X軸を右寄せにする
                GV1.Columns("MoValue").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                GV1.Columns("MoPage").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                wFNAME = Path.GetFileName(w_FILE)
                w_BUNR = ""
                ' Going through Integer drops leading zeros: "00042.txt" becomes 42 and shows as
                ' "42". A name that is not numeric throws here. The empty Catch then stops the
                ' loop, so rows already filled stay and the rest stay blank.
                wFNAME = CType(Replace(wFNAME, ".txt", ""), Integer)
                ' Column 0 shows at most the first 256 characters of the text from ReadFirstLines.
                GV1.Item(0, i).Value = Mid(AppSettings.ReadFirstLines(w_FILE, 1), 1, 256)
                GV1.Item(1, i).Value = wFNAME

                i = i + 1
                If i >= GV1.RowCount Then
                    Exit For
                End If

            Next
        Catch wEX As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Reads the contents file as a Shift-JIS CSV with one grid row per line. Field 1, when
    ''' present, is a page number: the row then shows that page's first line and its number.
    ''' Otherwise the row shows field 0 as a heading. The parser's defaults trim spaces around
    ''' fields.
    ''' </summary>
    Private Sub LoadIndexedList(ByRef aG1 As System.Windows.Forms.DataGridView)
        Dim wDT As New DataTable()
        Dim wFILE As String
        Dim wNO As Integer = 1
        ' The DataRow only splits each line into two named columns. A line with more than two
        ' fields makes the ItemArray assignment throw, and the empty Catch then stops loading at
        ' that line.
        Dim wDR As Object

        wFILE = AppSettings.ContentsFilePath
        If System.IO.File.Exists(AppSettings.ContentsFilePath) = False Then Exit Sub

        Dim wSTR_A As String
        Dim wFILE_A As String
        Try

            Using f As Microsoft.VisualBasic.FileIO.TextFieldParser = New Microsoft.VisualBasic.FileIO.TextFieldParser(wFILE, System.Text.Encoding.GetEncoding(932))

                Call wDT.Columns.Add("A", Type.GetType("System.String"))
                Call wDT.Columns.Add("B", Type.GetType("System.String"))

                f.Delimiters = New String() {","}

                Do Until f.EndOfData
                    wDR = wDT.NewRow

                    '1行読込み 及び分離
                    wDR.ItemArray = f.ReadFields

                    ' The grid grows one row per line read, so row wNO - 1 always exists before it
                    ' is written.
                    aG1.RowCount = wNO

                    wSTR_A = wDR(1)
                    If wSTR_A.Equals(String.Empty) = False Then
                        ' A non-empty second field is a page number, padded to five digits to find
                        ' its note: 42 gives "00000\00042.txt" under MemoFolder. Otherwise the
                        ' first field is shown on its own.
                        wFILE_A = AppSettings.MemoFolder & FolderPrefix(wDR(1)) & CInt(wDR(1)).ToString("00000") & ".txt"
                        aG1.Item(0, wNO - 1).Value = Mid(AppSettings.ReadFirstLines(wFILE_A, 1), 1, 256)
                        aG1.Item(1, wNO - 1).Value = wDR(1)
                    Else
                        aG1.Item(0, wNO - 1).Value = wDR(0)
                    End If

                    wNO = wNO + 1
                Loop
            End Using
            Call wDT.Dispose()
            ' Column alignment is set only when at least one row was loaded.
            If aG1.RowCount > 0 Then
                'X軸を右寄せにする
                aG1.Columns("MoValue").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                aG1.Columns("MoPage").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If

        Catch wEX As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same CSV reading as LoadIndexedList, but both fields are copied into the grid as they are,
    ''' with no page lookup. Quoted fields are allowed and surrounding spaces are kept.
    ''' </summary>
    Private Sub LoadPlainList(ByRef aG1 As System.Windows.Forms.DataGridView)
        Dim wDT As New DataTable()
        Dim wFILE As String
        Dim wNO As Integer = 1
        Dim wDR As Object

        wFILE = AppSettings.ContentsFilePath
        If System.IO.File.Exists(AppSettings.ContentsFilePath) = False Then Exit Sub

        Try

            Using f As Microsoft.VisualBasic.FileIO.TextFieldParser = New Microsoft.VisualBasic.FileIO.TextFieldParser(wFILE, System.Text.Encoding.GetEncoding(932))

                Call wDT.Columns.Add("A", Type.GetType("System.String"))
                Call wDT.Columns.Add("B", Type.GetType("System.String"))

                f.Delimiters = New String() {","}
                f.HasFieldsEnclosedInQuotes = True
                'フィールドの前後にスペースがある場合も削除しない
                f.TrimWhiteSpace = False

                Do Until f.EndOfData
                    wDR = wDT.NewRow

                    '1行読込み 及び分離
                    wDR.ItemArray = f.ReadFields

                    aG1.RowCount = wNO

                    aG1.Item(0, wNO - 1).Value = wDR(0)
                    aG1.Item(1, wNO - 1).Value = wDR(1)

                    wNO = wNO + 1
                Loop
            End Using
            Call wDT.Dispose()
            If aG1.RowCount > 0 Then
                'X軸を右寄せにする
                aG1.Columns("MoValue").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                aG1.Columns("MoPage").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If

        Catch wEX As Exception

        End Try

    End Sub

    '-----------------------------------------------------------------
    '▲メモリストの表示
    '-----------------------------------------------------------------
    Public Sub RefreshGrid(ByRef GV1 As System.Windows.Forms.DataGridView, ByVal aMODE As Integer)

        ' While the contents are unlocked and aMODE is 0, the list always comes from the contents
        ' file, whatever ContentsTitleMode says. RowCount is reset to 300 afterwards, which adds
        ' blank rows after a shorter file and drops any rows past 300.
        If AppSettings.ContentsLocked = False And aMODE = 0 Then
            GV1.RowCount = 0
            Call LoadPlainList(GV1)
            GV1.RowCount = 300
        Else
            ' Any ContentsSortMode other than 0, 1 or 2 leaves the grid as it was.
            Select Case AppSettings.ContentsSortMode
                Case 0, 1
                    Call LoadSortedPages(GV1)
                Case 2
                    Call LoadListBySeparator(GV1)
            End Select
        End If
    End Sub

    '-----------------------------------------------------------------
    ' 分離記号に従いリスト取込
    '-----------------------------------------------------------------
    Private Sub LoadListBySeparator(ByRef GV1 As System.Windows.Forms.DataGridView)
        ' ContentsTitleMode 0 resolves page numbers to their first lines, and 1 shows the file's
        ' fields as they are. Any other value loads nothing.
        Select Case AppSettings.ContentsTitleMode
            Case 0
                Call LoadIndexedList(GV1)
            Case 1
                Call LoadPlainList(GV1)
        End Select
    End Sub

    '-----------------------------------------------------------------
    '▲情報分類用フォルダ名の作成
    '-----------------------------------------------------------------
    Public Function FolderPrefix(ByVal aITEM As Integer) As String
        ' Rounds down to the hundred by truncating toward zero: 4321 gives 43.21, then 43, then
        ' 4300, which becomes "04300\". Numbers 0 to 99 all give "00000\". String arguments are
        ' converted to Integer on the call, so non-numeric text throws.
        Dim wNO As Integer = CInt(Fix(aITEM / 100) * 100)
        Return wNO.ToString("00000") & "\"
    End Function


    ''' <summary>
    ''' Same hundred-grouping as FolderPrefix, without the trailing backslash: 4321 gives "04300".
    ''' </summary>
    Public Function FolderName(ByVal aITEM As Integer) As String
        Dim wNO As Integer = CInt(Fix(aITEM / 100) * 100)
        Return wNO.ToString("00000")
    End Function

    '-----------------------------------------------------------------
    '▲閉じたメモ画面をリストから除く
    '-----------------------------------------------------------------
    Public Sub RemoveClosedNotes()

        ' A Nothing list is left as it is. An empty array skips the loop and is reassigned as an
        ' empty array.
        If IsNothing(OpenNotes) = True Then Exit Sub

        Dim wnCNT As Object
        Dim fWINDL(-1) As StickyNoteForm

        ' リスト入れ直し
        For wnCNT = 0 To UBound(OpenNotes)
            ' Every slot must hold a form. Visible forms keep their order, hidden ones are closed
            ' and dropped. When none is visible, OpenNotes ends as an empty array rather than
            ' Nothing.
            If OpenNotes(wnCNT).Visible = True Then
                If UBound(fWINDL) = -1 Then
                    ReDim fWINDL(0)
                Else
                    ReDim Preserve fWINDL(UBound(fWINDL) + 1)
                End If
                fWINDL(UBound(fWINDL)) = OpenNotes(wnCNT)
            Else
                ' Hidden notes are closed here, so a form that is merely hidden, not closed, is
                ' disposed of by this call.
                Call OpenNotes(wnCNT).Close()
                OpenNotes(wnCNT) = Nothing
            End If
        Next
        ' The new array holds only the visible forms, in their original order. For example, slots
        ' {visible, hidden, visible} become two entries.
        OpenNotes = Nothing
        OpenNotes = fWINDL
        fWINDL = Nothing


    End Sub

    ''' <summary>
    ''' Returns the DialogResult as an Integer: OK is 1, Yes is 6, No is 7. Any code other than 0,
    ''' 1, 10 or 20 shows nothing and returns 0.
    ''' </summary>
    Public Function ShowMessage(ByVal aEVENT As Integer, ByVal aTEXT As String) As Integer
        Select Case aEVENT
            Case 0
                Return MessageBox.Show(aTEXT, AppSettings.WindowCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case 1
                Return MessageBox.Show(aTEXT, AppSettings.WindowCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case 10
                Return MessageBox.Show(aTEXT, AppSettings.WindowCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case 20
                Return MessageBox.Show(aTEXT, AppSettings.WindowCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        End Select
    End Function

    Public Sub RebuildFont()
        ' The style starts at Regular, which is 0, and each set flag ORs in one style: Bold 1 with
        ' Underline 1 gives Bold Or Underline.
        Dim wSTYLE As System.Drawing.FontStyle
        If CurrentFont.IsBold <> 0 Then wSTYLE = wSTYLE Or FontStyle.Bold
        If CurrentFont.IsItalic <> 0 Then wSTYLE = wSTYLE Or FontStyle.Italic
        If CurrentFont.IsStrikeout <> 0 Then wSTYLE = wSTYLE Or FontStyle.Strikeout
        If CurrentFont.IsUnderline <> 0 Then wSTYLE = wSTYLE Or FontStyle.Underline
        ' A new Font object replaces the old one on every call. FontSize is converted to Single
        ' for the constructor.
        CurrentFont.CurrentFontObject = New Font(CurrentFont.FontFamily, CurrentFont.FontSize, wSTYLE, CurrentFont.GraphicsUnit, CurrentFont.Charset)
    End Sub

    '-----------------------------------------------------------------
    '▲コンボボックスに分類マスタを反映
    '-----------------------------------------------------------------

    Public Sub FillCategoryCombo(ByRef GB As System.Windows.Forms.ComboBox, aVALUE As String)
        Dim wCNT As Integer
        Dim wTEXT_CHECK As Boolean = False

        ' The list is rebuilt from Categories on every call, so items added by hand earlier are
        ' lost.
        Call GB.Items.Clear()
        '//
        For wCNT = 0 To UBound(Categories)
            If aVALUE = Categories(wCNT).Name Then wTEXT_CHECK = True
            Call GB.Items.Add(Categories(wCNT).Name)
        Next

        ' A value that is not among the category names is added at the end, so the current value
        ' can always be chosen.
        If wTEXT_CHECK = False Then
            Call GB.Items.Add(aVALUE)
        End If

        ' Index 0 is selected only when Categories has two or more entries. After LoadCategories,
        ' entry 0 is the empty name.
        If UBound(Categories) > 0 Then GB.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' A missing file leaves Categories empty. Otherwise entry 0 is an empty name, followed by one
    ''' entry per line in file order, blank lines included. A three-line file gives four entries,
    ''' UBound 3.
    ''' </summary>
    Public Sub LoadCategories(aFOLDER As String)
        ReDim Categories(-1)                                '初期化
        Dim SR As Encoding
        ' 分類マスタが存在しない場合は抜ける
        Dim wFILE As String = aFOLDER & "BUNRUI.MST"
        If IO.File.Exists(wFILE) = False Then Exit Sub
        'ファイルを読み込む
        ReDim Categories(0)
        Categories(0).Name = ""
        SR = System.Text.Encoding.GetEncoding("Shift_JIS")

        Dim rx As String                                    'ラインデータ

        Using B_STREAM As StreamReader = New StreamReader(wFILE, SR)
            While B_STREAM.Peek() > -1

                ReDim Preserve Categories(UBound(Categories) + 1)

                rx = B_STREAM.ReadLine()

                Categories(UBound(Categories)).Name = rx


            End While
        End Using

    End Sub

    ''' <summary>
    ''' Categories is emptied here too, and this function never refills it; the file's text is only
    ''' returned. A missing file gives "".
    ''' </summary>
    Public Function ReadCategoriesText(aFOLDER As String) As String
        Dim wFILE As String = aFOLDER & "BUNRUI.MST"
        Dim wRNG As String = ""

        ReDim Categories(-1)                                '初期化

        ' 分類マスタが存在しない場合は抜ける
        If IO.File.Exists(wFILE) = False Then Return wRNG
        Dim wRX As Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

        ' ファイルを一括で読み込む
        Using wB_STREAM As StreamReader = New StreamReader(wFILE, wRX)
            wRNG = wB_STREAM.ReadToEnd
        End Using

        Return wRNG
    End Function

    '-----------------------------------------------------------------
    '▲メモのカテゴリの表示
    '-----------------------------------------------------------------
    Public Sub LoadPageCategory(ByRef GB As System.Windows.Forms.ComboBox, ByVal aOP_NO As Integer)
        Dim wOP_NO As String
        Dim wFILE As String
        wOP_NO = aOP_NO.ToString("00000")                   '表示用メモ番号
        ' The category file path for page 1234 is CategoryFolder & "01200\01234.dat".
        wFILE = AppSettings.CategoryFolder & FolderPrefix(aOP_NO) & wOP_NO & ".dat"

        Dim wSAVE_VAR1 As String = ""

        Try

            If File.Exists(wFILE) = True Then
                '// カテゴリ（表示）
                wSAVE_VAR1 = AppSettings.ReadFileShiftJis(wFILE)
            Else
                wSAVE_VAR1 = ""
            End If

            Call FillCategoryCombo(GB, wSAVE_VAR1)
            ' Text is set after the fill, so the page's stored category shows even when
            ' FillCategoryCombo selected index 0.
            GB.Text = wSAVE_VAR1

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '-----------------------------------------------------------------
    '▲誤遷移防止のためのチェック
    '-----------------------------------------------------------------
    Public Function MatchesPageCategory(aVALUE As String, ByVal aOP_NO As Integer) As Boolean
        Dim wOP_NO As String
        Dim wFILE As String
        wOP_NO = aOP_NO.ToString("00000")                   '表示用メモ番号
        wFILE = AppSettings.CategoryFolder & FolderPrefix(aOP_NO) & wOP_NO & ".dat"

        Dim wSAVE_VAR1 As String = ""
        Dim w_ANS As Boolean = False

        Try

            If File.Exists(wFILE) = True Then
                '// カテゴリ（表示）
                wSAVE_VAR1 = AppSettings.ReadFileShiftJis(wFILE)
            Else
                wSAVE_VAR1 = ""
            End If

            ' The whole file text must equal aVALUE exactly, with a case-sensitive comparison. A
            ' page with no .dat file matches only an empty aVALUE.
            If aVALUE = wSAVE_VAR1 Then
                w_ANS = True
            End If

            Return w_ANS

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    '-----------------------------------------------------------------
    '▲メモの表示把握
    '-----------------------------------------------------------------
    Public Function ReadPageCategory(ByVal aOP_NO As Integer) As String
        ' Returns the page's whole .dat file text, or "" when the file does not exist.
        Dim wOP_NO As String
        Dim wFILE As String
        wOP_NO = aOP_NO.ToString("00000")                   '表示用メモ番号
        wFILE = AppSettings.CategoryFolder & FolderPrefix(aOP_NO) & wOP_NO & ".dat"

        Dim wSAVE_VAR1 As String = ""

        Try

            If File.Exists(wFILE) = True Then
                '// カテゴリ（表示）
                wSAVE_VAR1 = AppSettings.ReadFileShiftJis(wFILE)
            Else
                wSAVE_VAR1 = ""
            End If

            Return wSAVE_VAR1

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    '-----------------------------------------------------------------
    '▲メモの作成日時を取得
    '-----------------------------------------------------------------
    Public Function GetPageCreationDate(ByVal aOP_NO As Integer) As String
        Dim BFILE2 As String
        Dim BFILE3 As String

        Dim wOP_NO As String
        wOP_NO = aOP_NO.ToString("00000")                   '表示用メモ番号
        BFILE2 = AppSettings.MemoFolder & FolderPrefix(aOP_NO) & wOP_NO & ".rtf"
        BFILE3 = AppSettings.MemoFolder & FolderPrefix(aOP_NO) & wOP_NO & ".txt"

        Dim BRET_CRD As String = ""
        Dim BPASS_CRD1 As DateTime

        Try
            ' The .rtf file wins when both exist. When neither exists the result is "". The format
            ' has a two-digit year and a 24-hour clock, and "/" becomes the current culture's date
            ' separator.
            If File.Exists(BFILE2) = True Then
                BPASS_CRD1 = File.GetCreationTime(BFILE2)
                BRET_CRD = BPASS_CRD1.ToString("yy/MM/dd HH:mm")
            ElseIf File.Exists(BFILE3) = True Then
                BPASS_CRD1 = File.GetCreationTime(BFILE3)
                BRET_CRD = BPASS_CRD1.ToString("yy/MM/dd HH:mm")
            End If
            Return BRET_CRD
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    '-----------------------------------------------------------------
    '▲メモの更新日時を取得
    '-----------------------------------------------------------------
    Public Function GetPageModifiedDate(ByVal aOP_NO As Integer) As String
        Dim BFILE2 As String
        Dim BFILE3 As String

        Dim wOP_NO As String
        wOP_NO = aOP_NO.ToString("00000")                   '表示用メモ番号
        BFILE2 = AppSettings.MemoFolder & FolderPrefix(aOP_NO) & wOP_NO & ".rtf"
        BFILE3 = AppSettings.MemoFolder & FolderPrefix(aOP_NO) & wOP_NO & ".txt"


        Dim BRET_CRD As String = ""
        Dim BPASS_CRD1 As DateTime

        Try
            ' Same choice as GetPageCreationDate: .rtf before .txt, and "" when neither exists.
            ' Only the timestamp read is the last write time here.
            If File.Exists(BFILE2) = True Then
                BPASS_CRD1 = File.GetLastWriteTime(BFILE2)
                BRET_CRD = BPASS_CRD1.ToString("yy/MM/dd HH:mm")
            ElseIf File.Exists(BFILE3) = True Then
                BPASS_CRD1 = File.GetLastWriteTime(BFILE3)
                BRET_CRD = BPASS_CRD1.ToString("yy/MM/dd HH:mm")
            End If
            Return BRET_CRD
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Module
''' <summary>
''' Wraps the kernel32 profile functions for one INI file. Auto declarations use the Unicode forms
''' on current Windows. A bare file name without a folder is looked up by Windows in the Windows
''' directory, so pass a full path.
''' </summary>
Public Class IniFile
    ' 格納フィールド
    Protected _filePath As String
    ' WinAPI GetPrivateProfileStringメソッドの宣言
    <System.Security.SuppressUnmanagedCodeSecurity()> _
    Private Declare Auto Function GetPrivateProfileString Lib "KERNEL32.DLL" _
    (<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpApplicationName As String, _
     <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpKeyName As String, _
     <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpDefault As String, _
     ByVal lpReturnedString As System.Text.StringBuilder, _
     ByVal nSize As Integer, _
     <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpFileName As String) As Integer
    ' WinAPI GetPrivateProfileIntメソッドの宣言
    <System.Security.SuppressUnmanagedCodeSecurity()> _
    Private Declare Auto Function GetPrivateProfileInt Lib "KERNEL32.DLL" _
    (<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpApplicationName As String, _
     <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpKeyName As String, _
     ByVal nDefault As Integer, _
     <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpFileName As String) As Integer
    ' WinAPI WritePrivateProfileStringメソッドの宣言
    <System.Security.SuppressUnmanagedCodeSecurity()> _
    Private Declare Auto Function WritePrivateProfileString Lib "KERNEL32.DLL" _
    (<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpApplicationName As String, _
     <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpKeyName As String, _
     <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpString As String, _
     <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpFileName As String) As Integer
    ' コンストラクタ
    Public Sub New(ByVal fileName As String)
        _filePath = fileName
    End Sub
    ' 定義済みINIファイル読込
    Default Public ReadOnly Property GetString(ByVal sectionName As String, _
    ByVal keyName As String, _
    ByVal noDataValue As String) As String
        Get
            ' Values longer than the 1023 characters the buffer can hold come back cut off. A
            ' missing key or section returns noDataValue. As the Default property, it can be
            ' written as ini(section, key, default).
            Dim buffer As New System.Text.StringBuilder(1024)
            GetPrivateProfileString( _
            sectionName, _
            keyName, _
            noDataValue, _
            buffer, _
            buffer.Capacity, _
            _filePath)
            Return buffer.ToString
        End Get
    End Property
    ' 定義済みINIファイル整数型読込
    Public ReadOnly Property GetInt(ByVal sectionName As String, _
    ByVal keyName As String, _
    ByVal defaultValue As Integer) As Integer
        Get
            ' A missing key returns defaultValue. Otherwise the API parses the stored text as a
            ' number.
            Return GetPrivateProfileInt( _
            sectionName, _
            keyName, _
            defaultValue, _
            _filePath)
        End Get
    End Property
    ' 定義済みINIファイル書込
    Public Sub WriteString(ByVal sectionName As String, _
    ByVal keyName As String, _
    ByVal val As String)
        ' While ReadOnlyMode is on, settings are never written; reads still work.
        If AppSettings.ReadOnlyMode = True Then Exit Sub
        Call WritePrivateProfileString(sectionName, keyName, val, _filePath)
    End Sub
    ' 定義済みINIファイル整数型書込
    Public Sub WriteInt(ByVal sectionName As String, _
    ByVal keyName As String, _
    ByVal val As Integer)
        If AppSettings.ReadOnlyMode = True Then Exit Sub
        ' Str adds a leading space to non-negative numbers, so 5 is written as " 5", and -5 as
        ' "-5".
        Dim wVAL As String = Str(val)
        Call WritePrivateProfileString(sectionName, keyName, wVAL, _filePath)
    End Sub
End Class

End Namespace
