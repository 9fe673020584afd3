Imports System.IO

' The tests share the program's module state (AppSettings, PageCache), so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Temporary data folders laid out as TopForm.LoadSettings lays them out.
Friend Module TestData

    Friend Function NewBase() As String
        Dim base As String = Path.Combine(Path.GetTempPath(), "memo-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(base)
        AppSettings.ShowToolbar = False
        AppSettings.SearchText = base
        AppSettings.DataRootFolder = base & "\DATA\MEMO\"
        AppSettings.ArchiveRoot = base & "\DATA\TENPU\"
        AppSettings.TemplateText = base & "\DATA\TEIKEI\"
        AppSettings.ExportFolder = base & "\DATA\WORK\"
        AppSettings.BackupFolder = base & "\DATA\BUNRUI\"
        AppSettings.LayoutFilePath = base & "\DATA\FUSEN.DAT"
        AppSettings.StatusMessage = base & "\DATA\SHIORI.DAT"
        AppSettings.LastError = base & "\DATA\MOKUJI.DAT"
        Return base
    End Function

    ' Writes a page's .txt the way the search reads it, and dates its last write.
    Friend Sub WritePage(ByVal page As Integer, ByVal text As String, ByVal written As Date)
        Dim folder As String = AppSettings.DataRootFolder & PageCache.FolderPrefix(page)
        Directory.CreateDirectory(folder)
        Dim file As String = folder & page.ToString("00000") & ".txt"
        IO.File.WriteAllText(file, text, System.Text.Encoding.GetEncoding(932))
        IO.File.SetLastWriteTime(file, written)
    End Sub

End Module
