Imports System.IO

' The tests share the program's module state (AppSettings, PageCache), so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Temporary data folders laid out as TopForm.LoadSettings lays them out.
Friend Module TestData

    Friend Function NewBase() As String
        Dim base As String = Path.Combine(Path.GetTempPath(), "memo-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(base)
        AppSettings.ReadOnlyMode = False
        AppSettings.BaseFolder = base
        AppSettings.MemoFolder = base & "\DATA\MEMO\"
        AppSettings.AttachmentFolder = base & "\DATA\TENPU\"
        AppSettings.TemplateFolder = base & "\DATA\TEIKEI\"
        AppSettings.WorkFolder = base & "\DATA\WORK\"
        AppSettings.CategoryFolder = base & "\DATA\BUNRUI\"
        AppSettings.LayoutFilePath = base & "\DATA\FUSEN.DAT"
        AppSettings.BookmarkFilePath = base & "\DATA\SHIORI.DAT"
        AppSettings.ContentsFilePath = base & "\DATA\MOKUJI.DAT"
        Return base
    End Function

    ' Writes a page's .txt the way the search reads it, and dates its last write.
    Friend Sub WritePage(ByVal page As Integer, ByVal text As String, ByVal written As Date)
        Dim folder As String = AppSettings.MemoFolder & PageCache.FolderPrefix(page)
        Directory.CreateDirectory(folder)
        Dim file As String = folder & page.ToString("00000") & ".txt"
        IO.File.WriteAllText(file, text, System.Text.Encoding.GetEncoding(932))
        IO.File.SetLastWriteTime(file, written)
    End Sub

End Module
