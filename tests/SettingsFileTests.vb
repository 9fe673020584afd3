' The settings file: what IniFile writes is read back from the same file.
Public Class SettingsFileTests

    <Fact>
    Public Sub WrittenValuesAreReadBack()
        ' The file does not exist yet in the new base, so every read before the writes falls back
        ' to its default.
        Dim ini As New IniFile(TestData.NewBase() & "\" & AppSettings.SettingsFileName)
        Assert.Equal("定型文１", ini("TEIKEI", "TEIKEI_NAME_00", "定型文１"))
        Assert.Equal(-1, ini.GetInt("FUSEN", "WIDTH", -1))
        ini.WriteInt("FUSEN", "WIDTH", 215)
        ini.WriteInt("FUSEN", "COLOR", -16776961)
        ini.WriteString("TEIKEI", "TEIKEI_NAME_00", "議事録")
        Assert.Equal(215, ini.GetInt("FUSEN", "WIDTH", 0))
        ' Section and key are matched in any case, and a negative integer comes back unchanged.
        Assert.Equal(-16776961, ini.GetInt("fusen", "color", 0))
        Assert.Equal("議事録", ini("TEIKEI", "TEIKEI_NAME_00", ""))
        ' A key that was never written gives its default, even inside a section that now exists.
        Assert.Equal(90, ini.GetInt("FUSEN", "HEIGHT", 90))
    End Sub

    <Fact>
    Public Sub ReadOnlyModeWritesNothing()
        Dim ini As New IniFile(TestData.NewBase() & "\" & AppSettings.SettingsFileName)
        AppSettings.ReadOnlyMode = True
        ini.WriteInt("FUSEN", "WIDTH", 215)
        ' ReadOnlyMode is reset before the assert, since AppSettings is module state shared by all
        ' the tests.
        AppSettings.ReadOnlyMode = False
        Assert.Equal(-1, ini.GetInt("FUSEN", "WIDTH", -1))
    End Sub
End Class
