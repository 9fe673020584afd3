Namespace App

Public Class AutoWidthGrid
    Inherits System.Windows.Forms.DataGridView


    ''' <summary>
    ''' Runs on every paint and needs at least two columns. Column 1 is 50 pixels wide, and column 0
    ''' fills what remains after it, a 2-pixel border and the 17-pixel scroll bar, and never less than
    ''' its MinimumWidth.
    ''' </summary>
    Private Sub ResizeColumns(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        Me.Columns.Item(1).Width = 50

        If Me.VerticalScrollBar.Visible Then
            Me.Columns.Item(0).Width = Math.Max(Me.Columns.Item(0).MinimumWidth, Me.Width - Me.Columns.Item(1).Width - 2 - 17)
        Else
            Me.Columns.Item(0).Width = Math.Max(Me.Columns.Item(0).MinimumWidth, Me.Width - Me.Columns.Item(1).Width - 2)
        End If

    End Sub

End Class

End Namespace
