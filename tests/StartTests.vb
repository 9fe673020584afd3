Imports System.IO

' The start (TopForm, as My.Application makes it the main form) and the exit through the tray menu.
Public Class StartTests

    ' Starts the program as its main form does: TopForm's Load reads the settings and makes the data
    ' folders, its Shown opens the memo window.
    Friend Shared Function StartProgram() As TopForm
        Dim top As TopForm = My.MyProject.Forms.TopForm
        top.Show()
        Ui.Pump()
        Return top
    End Function

    ' Runs body in a started program, then leaves through the tray menu's 終了, even when body fails.
    Friend Shared Sub RunProgram(ByVal body As Action)
        Ui.Run(Sub()
                   Dim top As TopForm = StartProgram()
                   Try
                       body()
                   Finally
                       top.ExitMenuItem2.PerformClick()
                       Ui.Pump()
                   End Try
               End Sub)
    End Sub

    ' A user's application-data folder of its own, so that the start is a first start.
    Friend Shared Function NewAppData() As String
        Dim appData As String = Path.Combine(Path.GetTempPath(), "memo-appdata-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", appData)
        Return Path.Combine(appData, "MemoNavi")
    End Function

    <Fact>
    Public Sub FirstStartMakesTheDataFoldersAndTheNextStartReadsBackTheSettings()
        Dim base As String = NewAppData()
        Ui.Run(Sub()
                   Dim top As TopForm = StartProgram()
                   For Each folder As String In {"MEMO", "TENPU", "TEIKEI", "WORK", "BUNRUI"}
                       Assert.True(Directory.Exists(Path.Combine(base, "DATA", folder)), folder)
                   Next
                   Assert.Equal({"仕事", "学習", "趣味", "日記", "重要", "アイデア"},
                                File.ReadAllLines(Path.Combine(base, "DATA", "BUNRUI", "BUNRUI.MST"), Text.Encoding.GetEncoding(932)))
                   Dim memo As MainForm = My.MyProject.Forms.MainForm
                   Assert.True(memo.Visible)
                   memo.Location = New Point(140, 90)
                   memo.GoToPage(3)

                   top.ExitMenuItem2.PerformClick()
                   Ui.Pump()
                   Assert.True(top.IsDisposed)
                   Assert.True(File.Exists(Path.Combine(base, "DATA", "SHIORI.DAT")))
                   Assert.True(File.Exists(Path.Combine(base, "DATA", "FUSEN.DAT")))

                   top = StartProgram()
                   memo = My.MyProject.Forms.MainForm
                   Assert.Equal(New Point(140, 90), memo.Location)
                   Assert.Equal(3, AppSettings.MinPageNumber)
                   Assert.Equal("- 3 -", memo.SearchTextBox.Text)
                   top.ExitMenuItem2.PerformClick()
                   Ui.Pump()
               End Sub)
    End Sub

End Class
