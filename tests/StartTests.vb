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
                       top.ExitMenuItem.PerformClick()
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

    ' A first start whose settings file holds these lines in this section.
    Friend Shared Function NewAppDataWith(ByVal section As String, ByVal lines As String) As String
        Dim base As String = NewAppData()
        Directory.CreateDirectory(base)
        File.WriteAllText(Path.Combine(base, "MemoNavi.ini"), "[" & section & "]" & vbCrLf & lines & vbCrLf)
        Return base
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

                   top.ExitMenuItem.PerformClick()
                   Ui.Pump()
                   Assert.True(top.IsDisposed)
                   Assert.True(File.Exists(Path.Combine(base, "DATA", "SHIORI.DAT")))
                   Assert.True(File.Exists(Path.Combine(base, "DATA", "FUSEN.DAT")))

                   top = StartProgram()
                   memo = My.MyProject.Forms.MainForm
                   Assert.Equal(New Point(140, 90), memo.Location)
                   Assert.Equal(3, AppSettings.CurrentPage)
                   Assert.Equal("- 3 -", memo.PageNumberBox.Text)
                   top.ExitMenuItem.PerformClick()
                   Ui.Pump()
               End Sub)
    End Sub

    ' Resident with 高速起動 off, the close button closes the memo window; the tray's 開く makes a new
    ' one, which shows the current page and the tabs, and the exit saves from it.
    <Fact>
    Public Sub AMemoWindowClosedInResidentModeOpensAgainWhole()
        Dim base As String = NewAppDataWith("MAIN", "LIVES=1" & vbCrLf & "LIVES_FAST_OPEN=0")
        Ui.Run(Sub()
                   Dim top As TopForm = StartProgram()
                   Dim open As ToolStripItem = top.TrayMenu.Items("MI_開く")
                   open.PerformClick()
                   Dim memo As MainForm = My.MyProject.Forms.MainForm
                   memo.GoToPage(2)
                   memo.ToggleIndexTabButton.PerformClick()
                   memo.CloseButton.PerformClick()
                   Assert.True(memo.IsDisposed)

                   open.PerformClick()
                   memo = My.MyProject.Forms.MainForm
                   Assert.Equal("- 2 -", memo.PageNumberBox.Text)
                   Assert.True(memo.IndexButtons(0).Visible)
                   memo.Location = New Point(140, 90)
                   top.ExitMenuItem.PerformClick()
                   Ui.Pump()
                   Assert.True(top.IsDisposed)
                   Assert.Equal("2,", File.ReadAllText(Path.Combine(base, "DATA", "SHIORI.DAT")).Substring(0, 2))
                   Assert.Contains("TOP= 90", File.ReadAllText(Path.Combine(base, "MemoNavi.ini")))
               End Sub)
    End Sub

    ' Not resident (as the options window saves it, 高速起動 left on), the close button ends the
    ' program, and the open notes are kept in FUSEN.DAT.
    <Fact>
    Public Sub TheCloseButtonEndsAProgramThatIsNotResidentAndKeepsTheNotes()
        Dim base As String = NewAppDataWith("MAIN", "LIVES=0")
        Ui.Run(Sub()
                   Dim top As TopForm = StartProgram()
                   Dim memo As MainForm = My.MyProject.Forms.MainForm
                   NotesTests.NoteFor(1)
                   memo.CloseButton.PerformClick()
                   Ui.Pump()
                   Assert.True(memo.IsDisposed)
                   Assert.True(top.IsDisposed)
                   Assert.Equal("1,", File.ReadAllText(Path.Combine(base, "DATA", "FUSEN.DAT")).Substring(0, 2))
               End Sub)
    End Sub

End Class
