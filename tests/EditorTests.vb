' The editor's Tab / Shift+Tab indenting and the value editor's OK / Enter / Cancel contract.
Public Class EditorTests

    ' Lets the test press a key through the editor's own ProcessCmdKey.
    Private Class KeyedBox
        Inherits PrintableRichTextBox
        ''' <summary>
        ''' The empty Message is only there to satisfy the signature; by the WinForms rule,
        ''' ProcessCmdKey returns True when the box dealt with the key itself, and the tests assert
        ''' on that result.
        ''' </summary>
        Public Function Press(ByVal keyData As Keys) As Boolean
            Return ProcessCmdKey(New Message, keyData)
        End Function
    End Class

    ''' <summary>
    ''' Select(0, 7) covers "one", the line feed and "two" (3 + 1 + 3 characters), so only those two
    ''' lines get a tab and "three" is left alone; Shift+Tab then removes exactly the tabs Tab
    ''' added.
    ''' </summary>
    <Fact>
    Public Sub TabIndentsAndShiftTabOutdentsTheSelectedLines()
        Using box As New KeyedBox
            box.Text = "one" & vbLf & "two" & vbLf & "three"
            box.Select(0, 7)
            Assert.True(box.Press(Keys.Tab))
            Assert.Equal(vbTab & "one" & vbLf & vbTab & "two" & vbLf & "three", box.Text)
            Assert.True(box.Press(Keys.Shift Or Keys.Tab))
            Assert.Equal("one" & vbLf & "two" & vbLf & "three", box.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Blank lines inside the selection, including the empty line after the final line feed, get no
    ''' tab; only "a" and "b" are indented.
    ''' </summary>
    <Fact>
    Public Sub TabLeavesBlankLinesWithoutTabs()
        Using box As New KeyedBox
            box.Text = "a" & vbLf & vbLf & "b" & vbLf & vbLf
            box.SelectAll()
            box.Press(Keys.Tab)
            Assert.Equal(vbTab & "a" & vbLf & vbLf & vbTab & "b" & vbLf & vbLf, box.Text)
        End Using
    End Sub

    ''' <summary>
    ''' With an empty selection the box returns False, which leaves Tab to the ordinary key
    ''' handling, and the text is untouched.
    ''' </summary>
    <Fact>
    Public Sub TabWithoutSelectionTakesItsNormalPath()
        Using box As New KeyedBox
            box.Text = "abc"
            box.Select(1, 0)
            Assert.False(box.Press(Keys.Tab))
            Assert.Equal("abc", box.Text)
        End Using
    End Sub

    ''' <summary>
    ''' With SuppressShortcuts on, the key is reported as handled (True) yet no indenting happens,
    ''' so Tab is swallowed.
    ''' </summary>
    <Fact>
    Public Sub SuppressedShortcutsAreSwallowed()
        Using box As New KeyedBox
            box.SuppressShortcuts = True
            box.Text = "abc"
            box.SelectAll()
            Assert.True(box.Press(Keys.Tab))
            Assert.Equal("abc", box.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ValueEditorOkAndEnterConfirmTheTypedValue()
        Using form As New ValueEditForm
            form.SetInitialValue("old", 10)
            form.Show()
            form.ValueTextBox.Text = "new"
            form.OkButton.PerformClick()
            Assert.True(form.Confirmed)
            Assert.Equal("new", form.EditedValue)
        End Using
        ' This form is never shown and nothing is typed, so Enter in the text box confirms the
        ' value given to SetInitialValue.
        Using form As New ValueEditForm
            form.SetInitialValue("old", 10)
            Ui.Raise(form.ValueTextBox, "OnKeyPress", New KeyPressEventArgs(ControlChars.Cr))
            Assert.True(form.Confirmed)
            Assert.Equal("old", form.EditedValue)
        End Using
    End Sub

    ''' <summary>
    ''' Cancel leaves EditedValue empty, so it holds neither the initial "old" nor the typed "new".
    ''' </summary>
    <Fact>
    Public Sub ValueEditorCancelLeavesNothingConfirmed()
        Using form As New ValueEditForm
            form.SetInitialValue("old", 10)
            form.Show()
            form.ValueTextBox.Text = "new"
            form.CancelButton.PerformClick()
            Assert.False(form.Confirmed)
            Assert.Equal("", form.EditedValue)
        End Using
    End Sub
End Class
