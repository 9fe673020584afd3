Imports System.IO

' The options window, opened from the memo window's 設定 button.
Public Class OptionsTests

    ' Clicks 設定 and runs work inside the modal options window, which then closes.
    Private Shared Sub WithOptions(ByVal memo As MainForm, ByVal work As Action(Of OptionsForm))
        ' BeginInvoke queues the work before the click because PerformClick does not return while
        ' the modal window is open. The queued delegate runs inside that window's message loop
        ' once it has opened.
        memo.BeginInvoke(Sub()
                             ' Acts on the My.Forms default instance of OptionsForm, which the
                             ' queued work takes to be the window the click opened.
                             Dim options As OptionsForm = My.MyProject.Forms.OptionsForm
                             work(options)
                             ' Closing ends the modal loop, so the PerformClick below returns. The
                             ' asserts made after WithOptions expect the new values to be applied
                             ' and saved by then.
                             options.Close()
                         End Sub)
        memo.SettingsButton.PerformClick()
    End Sub

    <Fact>
    Public Sub ASettingAndTheCategoriesAreSavedAndReadBackAtTheNextStart()
        Dim base As String = StartTests.NewAppData()
        Ui.Run(Sub()
                   Dim top As TopForm = StartTests.StartProgram()
                   WithOptions(My.MyProject.Forms.MainForm,
                               Sub(options)
                                   ' Opacity is set as a percentage. 80 should give a form Opacity
                                   ' of 0.8, which the test compares to two decimal places.
                                   options.MemoOpacityInput.Value = 80
                                   ' Each line becomes one category. The two lines are expected
                                   ' back as the two lines of BUNRUI.MST, read in code page 932.
                                   options.CategoryTextBox.Text = "仕事" & vbCrLf & "旅行"
                               End Sub)
                   Assert.Equal(0.8, My.MyProject.Forms.MainForm.Opacity, 2)
                   Assert.Equal({"仕事", "旅行"}, File.ReadAllLines(Path.Combine(base, "DATA", "BUNRUI", "BUNRUI.MST"), Text.Encoding.GetEncoding(932)))
                   ' Exits and pumps before the second start, so that its shutdown messages run
                   ' first and the next start reads what was saved.
                   top.ExitMenuItem.PerformClick()
                   Ui.Pump()

                   top = StartTests.StartProgram()
                   Assert.Equal(80, AppSettings.OpacityPercent)
                   Assert.Equal(0.8, My.MyProject.Forms.MainForm.Opacity, 2)
                   ' After the restart, the category list holds an entry with an empty name ahead
                   ' of the two saved ones, although the file holds only the two.
                   Assert.Equal({"", "仕事", "旅行"}, PageCache.Categories.Select(Function(c) c.Name).ToArray())
                   ' 80D because the input's Value is a Decimal. Assert.Equal would not match it
                   ' against an Integer 80.
                   WithOptions(My.MyProject.Forms.MainForm, Sub(options) Assert.Equal(80D, options.MemoOpacityInput.Value))
                   top.ExitMenuItem.PerformClick()
                   Ui.Pump()
               End Sub)
    End Sub

    <Fact>
    Public Sub BackupCopiesTheDataFolderAndTheProgram()
        Dim base As String = StartTests.NewAppData()
        ' A fresh folder under the temp path, so no earlier backup can make the file checks pass.
        Dim target As String = Path.Combine(Path.GetTempPath(), "memo-backup-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(target)
        StartTests.RunProgram(Sub()
                   ' The note is written after the start, so the backup has to copy what is on
                   ' disk when the button runs.
                   File.WriteAllText(Path.Combine(base, "DATA", "MEMO", "note.txt"), "x")
                   Dim result As String = ""
                   WithOptions(My.MyProject.Forms.MainForm,
                               Sub(options)
                                   ' Walks up the parents to the tab page that holds the backup
                                   ' controls, then selects that tab before using them.
                                   Dim page As Control = options.BackupFolderBox
                                   Do Until TypeOf page Is TabPage
                                       page = page.Parent
                                   Loop
                                   options.SettingsTabs.SelectedTab = CType(page, TabPage)
                                   options.BackupFolderBox.Text = target
                                   options.BackupButton.PerformClick()
                                   ' The status text is copied out while the window is still open,
                                   ' because the window is closed once the work returns.
                                   result = options.BackupStatusLabel.Text
                               End Sub)
                   Assert.Equal("バックアップが完了しました。", result)
               End Sub)
        ' The backup goes under a MemoNavi folder inside the target, holding both the DATA tree
        ' and App.exe.
        Assert.True(File.Exists(Path.Combine(target, "MemoNavi", "DATA", "MEMO", "note.txt")))
        Assert.True(File.Exists(Path.Combine(target, "MemoNavi", "App.exe")))
    End Sub

End Class
