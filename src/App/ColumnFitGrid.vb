Namespace App
Public Class ColumnFitGrid
    Inherits DataGridView

    ''' <summary>
    ''' Column 2 takes whatever width columns 0, 1, 3, 4, 5 and 7, 3 pixels and any visible scroll
    ''' bar leave, and never less than its MinimumWidth.
    ''' </summary>
    Private Sub FitColumns(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        Dim fixedWidth As Integer = Columns(0).Width + Columns(1).Width + Columns(3).Width + Columns(4).Width + Columns(5).Width + Columns(7).Width
        If VerticalScrollBar.Visible = True Then
            Columns(2).Width = Math.Max(Columns(2).MinimumWidth, Me.Width - (fixedWidth) - 3 - VerticalScrollBar.Width)
        Else
            Columns(2).Width = Math.Max(Columns(2).MinimumWidth, Me.Width - (fixedWidth) - 3)
        End If
    End Sub

End Class
End Namespace
