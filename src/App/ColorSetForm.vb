' A color-picking dialog for one ShadedButton. SetTarget stores the button to recolor and clears
' the _applyColorAfterDialog flag on the default MainForm instance. Each swatch handler copies its
' own swatch's BackColor onto that button, sets the flag to True, and closes the dialog. Cancel
' closes without touching either one. SetTarget must run before any swatch click: otherwise
' targetButton is Nothing and the color assignment throws a NullReferenceException.
Namespace App
Public Class ColorSetForm
    ''' <summary>
    ''' This is the button that swatch clicks recolor. SetTarget assigns it and nothing else does,
    ''' so it keeps the last target across later uses of the same form instance.
    ''' </summary>
    Private targetButton As ButtonControls.ShadedButton

    ''' <summary>
    ''' ByRef has no lasting effect here, because the field keeps whatever the argument held at call
    ''' time. Reassigning the caller's variable afterwards does not change which button gets
    ''' recolored.
    ''' </summary>
    Public Sub SetTarget(ByRef target As ButtonControls.ShadedButton)
        targetButton = target
        ' This resets the flag on each new target, so a pick from an earlier session cannot carry
        ' over. Only the swatch handlers set it back to True, which makes it a record of whether
        ' this session ended with a color choice.
        My.Forms.MainForm._applyColorAfterDialog = False
    End Sub

    ''' <summary>
    ''' Closing here leaves the flag False, as SetTarget set it, and leaves the target's BackColor
    ''' unchanged.
    ''' </summary>
    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Every swatch handler follows this pattern. The applied color is read from the clicked
    ''' swatch's own BackColor, so changing a swatch's appearance changes the color it applies. The
    ''' color is written before the flag is raised and the form closes.
    ''' </summary>
    Private Sub BlackButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BlackButton.Click
        targetButton.BackColor = Me.BlackButton.BackColor
        ' This uses the My.Forms default instance of MainForm, so a separately constructed
        ' MainForm would not see this flag.
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    Private Sub BrownButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BrownButton.Click
        targetButton.BackColor = Me.BrownButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    Private Sub GreenButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GreenButton.Click
        targetButton.BackColor = Me.GreenButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    Private Sub OliveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OliveButton.Click
        targetButton.BackColor = Me.OliveButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub


    Private Sub DarkBlueButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DarkBlueButton.Click
        targetButton.BackColor = Me.DarkBlueButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    Private Sub PurpleButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PurpleButton.Click
        targetButton.BackColor = Me.PurpleButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    Private Sub TealButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TealButton.Click
        targetButton.BackColor = Me.TealButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    Private Sub GrayTextButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrayTextButton.Click
        targetButton.BackColor = Me.GrayTextButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub


    ''' <summary>
    ''' This swatch works the same way and applies whatever BackColor it currently shows.
    ''' </summary>
    Private Sub InactiveBorderButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InactiveBorderButton.Click
        targetButton.BackColor = Me.InactiveBorderButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    Private Sub RedButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RedButton.Click
        targetButton.BackColor = Me.RedButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    Private Sub OrangeButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrangeButton.Click
        targetButton.BackColor = Me.OrangeButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    Private Sub LimeButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LimeButton.Click
        targetButton.BackColor = Me.LimeButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    Private Sub GreenYellowButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GreenYellowButton.Click
        targetButton.BackColor = Me.GreenYellowButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    Private Sub YellowButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles YellowButton.Click
        targetButton.BackColor = Me.YellowButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub


    Private Sub BlueButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BlueButton.Click
        targetButton.BackColor = Me.BlueButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    Private Sub CornflowerBlueButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CornflowerBlueButton.Click
        targetButton.BackColor = Me.CornflowerBlueButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    Private Sub SlateBlueButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SlateBlueButton.Click
        targetButton.BackColor = Me.SlateBlueButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    Private Sub MagentaButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MagentaButton.Click
        targetButton.BackColor = Me.MagentaButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    Private Sub PinkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PinkButton.Click
        targetButton.BackColor = Me.PinkButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' This is the last swatch handler. A new swatch needs its own handler that repeats all three
    ''' steps, because leaving out the flag line would apply the color while the flag still reads
    ''' False.
    ''' </summary>
    Private Sub WhiteButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WhiteButton.Click
        targetButton.BackColor = Me.WhiteButton.BackColor
        My.Forms.MainForm._applyColorAfterDialog = True
        Me.Close()
    End Sub


End Class
End Namespace
