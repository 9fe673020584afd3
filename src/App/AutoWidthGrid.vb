Namespace App

Public Class AutoWidthGrid
    Inherits System.Windows.Forms.DataGridView


    ''' <summary>
    ''' Runs on every paint and needs at least two columns. Column 0 fills what remains after column
    ''' 1, a 2-pixel border and the 17-pixel scroll bar.
    ''' </summary>
    Private Sub ResizeColumns(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        If Me.VerticalScrollBar.Visible Then
            Me.Columns.Item(0).Width = Me.Width - Me.Columns.Item(1).Width - 2 - 17
        Else
            Me.Columns.Item(0).Width = Me.Width - Me.Columns.Item(1).Width - 2
        End If

        Me.Columns.Item(1).Width = 50

    End Sub

End Class

End Namespace
