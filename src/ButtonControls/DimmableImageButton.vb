' A button that only darkens. On hover and press each paint swaps its background image for a copy
' under a black wash, which is heavier when pressed; the normal state shows the first background
' image found. The mouse overrides set the state and invalidate, and OnPaint builds a new copy
' only when the state differs from the last tinted paint. The region is reset to the full client
' rectangle on every paint, and ResetRequested sends the next paint back to normal.
Namespace ButtonControls
Public Class DimmableImageButton
    Inherits Windows.Forms.Button

    Private Enum DimmableButtonState As Integer
        Normal = 0
        Hover = 1
        Pressed = 2
    End Enum

    ''' <summary>
    ''' Code of the last tinted state built: 1 for hover, 2 for pressed, 0 after a normal paint.
    ''' Copies are rebuilt only when this differs.
    ''' </summary>
    Private _paintedState As Integer

    Public OriginalImage As System.Drawing.Image
    Public TintedImage As System.Drawing.Image
    Public AlternateImage As System.Drawing.Image
    Public ResetRequested As Boolean = False
    Private CurrentMouse As DimmableButtonState

    Sub New()
        ' With Opaque off, the background image is painted before OnPaint runs.
        SetStyle(ControlStyles.Opaque, False)
    End Sub



    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Captures the untinted source once; while BackgroundImage is still Nothing this is tried
        ' again on each paint.
        If OriginalImage Is Nothing Then OriginalImage = MyBase.BackgroundImage

        Dim lg As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, System.Drawing.Color.Blue, System.Drawing.Color.White, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)

        Dim path As New System.Drawing.Drawing2D.GraphicsPath()
        ' Rebuilt each paint so the region follows the current size; the old region is disposed
        ' after the new one is assigned.
        MakeShape(Me.ClientRectangle.Width, Me.ClientRectangle.Height, path)
        Dim oldRegion As Region = Me.Region
        Me.Region = New Region(path)
        lg.Dispose()
        path.Dispose()
        If oldRegion IsNot Nothing Then oldRegion.Dispose()

        ' The flag takes effect only when the control next paints, and is cleared there.
        If ResetRequested Then
            CurrentMouse = DimmableButtonState.Normal
            ResetRequested = False
        End If
        Select Case CurrentMouse
            Case DimmableButtonState.Hover
                If _paintedState <> DimmableButtonState.Hover Then
                    If OriginalImage IsNot Nothing Then
                        ' A black wash with alpha 60 on hover; press uses alpha 100, so pressing
                        ' looks darker than hovering.
                        ApplyOverlay(OriginalImage, -60)
                        MyBase.BackgroundImage = TintedImage

                    End If
                    _paintedState = DimmableButtonState.Hover
                End If


            Case DimmableButtonState.Pressed
                If _paintedState <> DimmableButtonState.Pressed Then
                    If OriginalImage IsNot Nothing Then
                        ApplyOverlay(OriginalImage, -100)
                        MyBase.BackgroundImage = TintedImage
                    End If
                    _paintedState = DimmableButtonState.Pressed
                End If

            Case Else
                If OriginalImage IsNot Nothing Then
                    ' Zero takes the black branch with alpha 0, leaving the copy unchanged, and
                    ' also disposes the previous tinted copy before the original is shown again.
                    ApplyOverlay(OriginalImage, 0)
                    MyBase.BackgroundImage = OriginalImage

                End If

                _paintedState = DimmableButtonState.Normal
        End Select

    End Sub


    ''' <summary>
    ''' This is our drawing procedure
    ''' </summary>
    Private Sub MakeShape(ByVal Width As Integer, ByVal Height As Integer, ByRef path As System.Drawing.Drawing2D.GraphicsPath)
        ' The four corners of the client rectangle, so the region covers the whole control.
        Dim poligon(3) As System.Drawing.Point
        poligon(0) = New System.Drawing.Point(0, 0)
        poligon(1) = New System.Drawing.Point(Me.ClientRectangle.Width, 0)
        poligon(2) = New System.Drawing.Point(Me.ClientRectangle.Width, Me.ClientRectangle.Height)
        poligon(3) = New System.Drawing.Point(0, Me.ClientRectangle.Height)

        path.AddPolygon(poligon)
    End Sub


    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)

        MyBase.OnEnter(e)

        ' Focus changes only repaint; hover and press come from the mouse overrides.
        Me.Invalidate()
    End Sub


    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)

        MyBase.OnLeave(e)

        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)

        MyBase.OnMouseEnter(e)
        CurrentMouse = DimmableButtonState.Hover
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)

        MyBase.OnMouseLeave(e)
        CurrentMouse = DimmableButtonState.Normal
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)

        MyBase.OnMouseDown(e)
        CurrentMouse = DimmableButtonState.Pressed
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)

        MyBase.OnMouseUp(e)
        ' Client coordinates tell whether the release happened over the button, which picks hover
        ' or normal.
        If Me.ClientRectangle.Contains(e.Location) Then
            CurrentMouse = DimmableButtonState.Hover
        Else
            CurrentMouse = DimmableButtonState.Normal
        End If
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Brightens (positive) or darkens (negative) a copy of the image.
    ''' </summary>
    Private Sub ApplyOverlay(ByVal source As System.Drawing.Image, ByVal modifier As Integer)

        Dim bm_dest As System.Drawing.Bitmap = New System.Drawing.Bitmap(source.Width, source.Height)
        Dim gr_dest As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bm_dest)
        ' Drawn at the origin, so the copy lines up with the source pixel for pixel.
        gr_dest.DrawImage(source, New System.Drawing.Point(0, 0))

        If modifier > 0 Then
            Dim cover As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(modifier, 255, 255, 255))
            ' GetBounds in pixels spans the whole image, so the wash covers the full copy.
            gr_dest.FillRectangle(cover, source.GetBounds(System.Drawing.GraphicsUnit.Pixel))
            cover.Dispose()
        Else
            Dim cover As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(0 - modifier, 0, 0, 0))
            gr_dest.FillRectangle(cover, source.GetBounds(System.Drawing.GraphicsUnit.Pixel))
            cover.Dispose()
        End If
        gr_dest.Dispose()
        ' The copy made before is released; OnPaint puts the new one in its place.
        If TintedImage IsNot Nothing Then TintedImage.Dispose()
        TintedImage = bm_dest


    End Sub

End Class
End Namespace
