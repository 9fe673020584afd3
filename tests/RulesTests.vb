Imports System.IO

' The rules the jobs rest on: the hundreds folders, the search's page filter and the date stamp.
Public Class RulesTests

    <Fact>
    Public Sub FolderPrefixNamesTheHundredsFolder()
        ' Pages are filed by hundreds in five digits with a trailing backslash. For example, 1234
        ' rounds down to 1200 and gives "01200\", and 99 gives "00000\".
        Assert.Equal("00000\", PageCache.FolderPrefix(99))
        Assert.Equal("00100\", PageCache.FolderPrefix(100))
        Assert.Equal("01200\", PageCache.FolderPrefix(1234))
        ' FolderName gives the same hundreds name without the backslash, so 1299 gives "01200".
        Assert.Equal("01200", PageCache.FolderName(1299))
    End Sub

    <Fact>
    Public Sub PageMatchesNeedsEveryWordInAnyCaseAndWidth()
        ' Points every AppSettings folder at a new temp base, so WritePage and PageMatches see
        ' only this test's pages.
        TestData.NewBase()
        TestData.WritePage(5, "Apple pie" & vbCrLf & "and ORANGE juice", Now)
        ' The words are split on spaces and each one must appear somewhere in the text, in any
        ' order and any case.
        Assert.True(AppSettings.PageMatches("5", "orange apple", 0, "", "", "*.txt", False))
        ' Full-width letters match their half-width form in the text.
        Assert.True(AppSettings.PageMatches("5", "ＡＰＰＬＥ", 0, "", "", "*.txt", False))
        Assert.False(AppSettings.PageMatches("5", "apple banana", 0, "", "", "*.txt", False))
        ' An empty word list puts no condition on the text.
        Assert.True(AppSettings.PageMatches("5", "", 0, "", "", "*.txt", False))
        ' Without a .txt no words can match, and a date pattern fails outright.
        Assert.False(AppSettings.PageMatches("6", "apple", 0, "", "", "*.txt", False))
        ' Page 6 has no file. With no words and no date mode it still matches, but with date mode
        ' 2 there is no file date to compare, so it fails.
        Assert.True(AppSettings.PageMatches("6", "", 0, "", "", "*.txt", False))
        Assert.False(AppSettings.PageMatches("6", "", 2, "", "", "*.txt", False))
    End Sub

    <Fact>
    Public Sub PageMatchesKeepsBothDateBoundsInclusive()
        TestData.NewBase()
        TestData.WritePage(7, "memo", New Date(2026, 3, 10, 12, 0, 0))
        ' From and to are both the write day, and the page still matches although it was written
        ' at 12:00. Both bounds compare whole days and include the bound day.
        Assert.True(AppSettings.PageMatches("7", "", 2, "20260310", "20260310", "*.txt", False))
        Assert.True(AppSettings.PageMatches("7", "", 2, "20260301", "", "*.txt", False))
        Assert.False(AppSettings.PageMatches("7", "", 2, "20260311", "", "*.txt", False))
        Assert.False(AppSettings.PageMatches("7", "", 2, "", "20260309", "*.txt", False))
    End Sub

    <Fact>
    Public Sub PageMatchesSmartTestNeedsTheAttachmentFolder()
        TestData.NewBase()
        TestData.WritePage(8, "memo", Now)
        ' With the last argument True, the page matches only while its attachment folder exists.
        ' That folder is the hundreds prefix plus the five-digit page name.
        Assert.False(AppSettings.PageMatches("8", "", 0, "", "", "*.txt", True))
        Directory.CreateDirectory(AppSettings.AttachmentFolder & PageCache.FolderPrefix(8) & "00008")
        Assert.True(AppSettings.PageMatches("8", "", 0, "", "", "*.txt", True))
    End Sub

    <Fact>
    Public Sub FilterPageNamesListsThePagesOfOneFolderThatMatch()
        TestData.NewBase()
        TestData.WritePage(101, "alpha beta", New Date(2026, 5, 1))
        TestData.WritePage(102, "beta", New Date(2026, 5, 20))
        TestData.WritePage(103, "alpha", New Date(2026, 6, 2))
        ' The folder prefix "00100\" limits the search to pages 100 to 199, and the names come
        ' back as five-digit strings. The result is sorted before comparing, so the test does not
        ' rest on the order.
        Dim byWord As String() = AppSettings.FilterPageNames("00100\", "alpha", 0, "", "", "*.txt", False, "")
        Array.Sort(byWord)
        Assert.Equal(New String() {"00101", "00103"}, byWord)
        ' The range 10 to 31 May drops 101 (1 May) and 103 (2 June), leaving only 102.
        Dim byDate As String() = AppSettings.FilterPageNames("00100\", "beta", 2, "20260510", "20260531", "*.txt", False, "")
        Assert.Equal(New String() {"00102"}, byDate)
    End Sub

    <Fact>
    Public Sub ReadingAMissingFileReportsThatFile()
        Assert.Throws(Of FileNotFoundException)(Function() PageCache.ReadTextFile(Path.Combine(TestData.NewBase(), "none.txt")))
    End Sub

    ' The stamp as the nine digits ask for it, built from the moment given.
    Private Shared Function Stamp(ByVal code As String, ByVal at As Date) As String
        ' Rebuilds the expected stamp by hand for each code the theory tests.
        Select Case code
            Case "000000000"
                ' StrConv with VbStrConv.Wide turns the whole stamp full-width, including the
                ' digits and the punctuation.
                Return StrConv(at.ToString("yyyy/MM/dd") & "(" & at.ToString("ddd") & ") " & at.ToString("HH:mm"), VbStrConv.Wide)
            Case "020110011"
                ' The AM/PM marker is taken from en-US, while the rest of the date and time use
                ' the current culture's format.
                Return at.ToString("yyyy年MM月dd") & " " & at.ToString("tt", New Globalization.CultureInfo("en-US")) & " " & at.ToString("hh時mm分")
            Case Else
                ' Every other code is expected as a ja-JP date on the Japanese calendar, where "y"
                ' gives the year within the era.
                Dim ja As New Globalization.CultureInfo("ja-JP", True)
                ja.DateTimeFormat.Calendar = New Globalization.JapaneseCalendar()
                Return at.ToString("y-M-d", ja)
        End Select
    End Function

    <Theory>
    <InlineData("000000000")>
    <InlineData("020110011")>
    <InlineData("111111111")>
    Public Sub FormatCurrentDateFollowsTheNineDigits(ByVal code As String)
        AppSettings.DateFormatCode = code
        ' Now is taken before and after the call. The stamp must equal one of the two, so a minute
        ' that changes during the call cannot fail the test.
        Dim before As Date = Now
        Dim made As String = AppSettings.FormatCurrentDate()
        Dim after As Date = Now
        Assert.Contains(made, {Stamp(code, before), Stamp(code, after)})
    End Sub

End Class
