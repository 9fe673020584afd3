' A flat button that draws its own face. After the background paints, OnPaint lays a translucent
' gray fill over the client area on hover, or a translucent black one when pressed, and then draws
' the text centered on top. The mouse overrides set the state and invalidate, and OnPaint reads it
' together with the ResetRequested flag. The base OnPaint is never called, so none of the standard
' button face is drawn.
Namespace ButtonControls
Public Class ShadedButton
    Inherits Windows.Forms.Button


    Sub New()
        ' With Opaque off, the background is painted before OnPaint lays the shade over it.
        SetStyle(ControlStyles.Opaque, False)
    End Sub

    Private Enum ShadedButtonState As Integer
        Normal = 0
        Hover = 1
        Pressed = 2
    End Enum


    ''' <summary>
    ''' Holds the code of the last shade painted: 1 for hover, 2 for pressed, 0 for none. The shade
    ''' is painted on every paint of its state, because each paint starts again from the background.
    ''' </summary>
    Dim _paintedState As Integer
    Public NormalImage As System.Drawing.Image
    Public HoverImage As System.Drawing.Image
    ''' <summary>
    ''' Read in OnPaint, which resets the state to normal and clears the flag at the next paint.
    ''' </summary>
    Public ResetRequested As Boolean = False
    Private CurrentMouse As ShadedButtonState

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim path As New System.Drawing.Drawing2D.GraphicsPath()
        MakeShape(Me.ClientRectangle.Width, Me.ClientRectangle.Height, path)
        Dim oldRegion As Region = Me.Region
        ' The region is rebuilt each paint from the current client size, and the old region is
        ' disposed after the new one is assigned.
        Me.Region = New Region(path)
        If oldRegion IsNot Nothing Then oldRegion.Dispose()

        If ResetRequested Then
            CurrentMouse = ShadedButtonState.Normal
            ResetRequested = False
        End If
        Select Case CurrentMouse
            Case ShadedButtonState.Hover
                ' Alpha 100 over gray 100, filled within the same path used for the region; it is
                ' repainted on every hover paint because nothing is kept between paints.
                Using mouse_over As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(100, 100, 100, 100))
                    e.Graphics.FillPath(mouse_over, path)
                End Using
                _paintedState = ShadedButtonState.Hover
            Case ShadedButtonState.Pressed
                ' Alpha 70 black darkens the pressed button.
                Using mouse_down As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(70, 0, 0, 0))
                    e.Graphics.FillPath(mouse_down, path)
                End Using
                _paintedState = ShadedButtonState.Pressed
            Case Else
                _paintedState = ShadedButtonState.Normal
        End Select
        ' Disposed only after both fills, since they draw with this path.
        path.Dispose()
        Dim sf As New StringFormat()
        ' Text goes last so it sits above the shade, centered both ways in the client rectangle in
        ' the control's ForeColor and Font.
        Using sf
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Center
            Using foreBrush As New SolidBrush(ForeColor)
                e.Graphics.DrawString(Text, Font, foreBrush, Me.ClientRectangle, sf)
            End Using
        End Using
    End Sub


    ''' <summary>
    ''' This is our drawing procedure
    ''' </summary>
    Private Sub MakeShape(ByVal Width As Integer, ByVal Height As Integer, ByRef path As System.Drawing.Drawing2D.GraphicsPath)
        ' The four corners of the client rectangle, so the region and shade cover the whole
        ' control.
        Dim poligon(3) As System.Drawing.Point
        poligon(0) = New System.Drawing.Point(0, 0)
        poligon(1) = New System.Drawing.Point(Me.ClientRectangle.Width, 0)
        poligon(2) = New System.Drawing.Point(Me.ClientRectangle.Width, Me.ClientRectangle.Height)
        poligon(3) = New System.Drawing.Point(0, Me.ClientRectangle.Height)
        path.AddPolygon(poligon)
    End Sub


    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)

        MyBase.OnEnter(e)

        ' Focus changes only repaint; the shade depends on the mouse state alone.
        Me.Invalidate()
    End Sub


    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)

        MyBase.OnLeave(e)

        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)

        MyBase.OnMouseEnter(e)
        CurrentMouse = ShadedButtonState.Hover
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)

        MyBase.OnMouseLeave(e)
        CurrentMouse = ShadedButtonState.Normal
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)

        MyBase.OnMouseDown(e)
        CurrentMouse = ShadedButtonState.Pressed
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)

        MyBase.OnMouseUp(e)
        ' Client coordinates tell whether the release happened over the button, which picks hover
        ' or normal.
        If Me.ClientRectangle.Contains(e.Location) Then
            CurrentMouse = ShadedButtonState.Hover
        Else
            CurrentMouse = ShadedButtonState.Normal
        End If
        Me.Invalidate()
    End Sub

End Class
End Namespace
