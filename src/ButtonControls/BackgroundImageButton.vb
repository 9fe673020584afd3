' A button that paints through its background image. Each paint clips the control to an
' eight-sided outline with cut corners. For hover or pressed, it shows a tinted copy of the first
' image seen in BackgroundImage in place of that image. The mouse overrides record the state and
' invalidate; OnPaint reads it, builds a copy through ApplyOverlay only when the state has
' changed, and otherwise shows the stored original. ResetRequested forces the next paint back to
' the normal state.
Namespace ButtonControls
Public Class BackgroundImageButton
    Inherits Windows.Forms.Button

    Private Enum ImageButtonState As Integer
        Normal = 0
        Hover = 1
        Pressed = 2
    End Enum

    ''' <summary>
    ''' Code of the last tinted state built: 1 for hover, 2 for pressed, 0 after a normal paint. The
    ''' hover and press copies are rebuilt only when this differs.
    ''' </summary>
    Private _paintedState As Integer

    Public OriginalImage As System.Drawing.Image
    Public TintedImage As System.Drawing.Image
    Public AlternateImage As System.Drawing.Image
    ''' <summary>
    ''' Read only in OnPaint: the next paint sets the mouse state to normal and clears the flag, so
    ''' setting it has no effect until the control repaints.
    ''' </summary>
    Public ResetRequested As Boolean = False
    ''' <summary>
    ''' Written by the mouse overrides and read in OnPaint.
    ''' </summary>
    Private CurrentMouse As ImageButtonState

    Sub New()
        ' With Opaque off, the background, and with it BackgroundImage, is painted before OnPaint
        ' runs.
        SetStyle(ControlStyles.Opaque, False)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' The first non-empty BackgroundImage becomes the untinted source; tinted copies assigned
        ' later never replace it, because this runs only while OriginalImage is Nothing.
        If OriginalImage Is Nothing Then OriginalImage = MyBase.BackgroundImage

        Dim lg As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, System.Drawing.Color.Blue, System.Drawing.Color.White, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)

        Dim path As New System.Drawing.Drawing2D.GraphicsPath()
        ' The region is rebuilt on every paint from the current client size, so a resize changes
        ' the outline; the old region is disposed only after the new one is assigned.
        MakeShape(Me.ClientRectangle.Width, Me.ClientRectangle.Height, path)
        Dim oldRegion As Region = Me.Region
        Me.Region = New Region(path)
        lg.Dispose()
        path.Dispose()
        If oldRegion IsNot Nothing Then oldRegion.Dispose()

        If ResetRequested Then
            CurrentMouse = ImageButtonState.Normal
            ResetRequested = False
        End If
        Select Case CurrentMouse
            Case ImageButtonState.Hover
                ' Skipped while the hover copy is current, so repaints over the button build no
                ' new bitmap; 70 is the alpha of a white wash over the copy.
                If _paintedState <> ImageButtonState.Hover Then
                    If Not OriginalImage Is Nothing Then
                        ApplyOverlay(OriginalImage, 70)
                        MyBase.BackgroundImage = TintedImage

                    End If
                    _paintedState = ImageButtonState.Hover
                End If


            Case ImageButtonState.Pressed
                If _paintedState <> ImageButtonState.Pressed Then
                    If Not OriginalImage Is Nothing Then
                        ' A negative value becomes a black wash, here with alpha 80, which darkens
                        ' the copy.
                        ApplyOverlay(OriginalImage, -80)
                        MyBase.BackgroundImage = TintedImage
                    End If
                    _paintedState = ImageButtonState.Pressed
                End If

            Case Else
                If Not OriginalImage Is Nothing Then
                    ' Runs on every normal paint; zero takes the black branch with alpha 0, so the
                    ' copy looks unchanged, and the call also disposes the previous tinted copy
                    ' before the original is shown again.
                    ApplyOverlay(OriginalImage, 0)
                    MyBase.BackgroundImage = OriginalImage

                End If

                _paintedState = ImageButtonState.Normal
        End Select

    End Sub


    ''' <summary>
    ''' This is our drawing procedure
    ''' </summary>
    Private Sub MakeShape(ByVal Width As Integer, ByVal Height As Integer, ByRef path As System.Drawing.Drawing2D.GraphicsPath)
        Const curve As Integer = 2
        Const margin As Integer = 2

        ' With margin 2 and curve 2, the outline is inset 2 pixels with diagonal corners; for a 75
        ' by 23 client, the top edge runs from x 4 to 71 at y 2 and the bottom edge from x 5 to 70
        ' at y 21.
        Dim poligon(7) As System.Drawing.Point
        poligon(0) = New System.Drawing.Point(0 + margin, 0 + margin + curve)
        poligon(1) = New System.Drawing.Point(0 + margin + curve, 0 + margin)
        poligon(2) = New System.Drawing.Point(Me.ClientRectangle.Width - margin - curve, 0 + margin)
        poligon(3) = New System.Drawing.Point(Me.ClientRectangle.Width - margin, 0 + margin + curve)
        poligon(4) = New System.Drawing.Point(Me.ClientRectangle.Width - margin, Me.ClientRectangle.Height - margin - curve - 1)
        poligon(5) = New System.Drawing.Point(Me.ClientRectangle.Width - margin - curve - 1, Me.ClientRectangle.Height - margin)
        poligon(6) = New System.Drawing.Point(0 + margin + curve + 1, Me.ClientRectangle.Height - margin)
        poligon(7) = New System.Drawing.Point(0 + margin, Me.ClientRectangle.Height - margin - curve - 1)

        path.AddPolygon(poligon)
    End Sub


    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)

        MyBase.OnEnter(e)

        ' Focus changes only trigger a repaint; the state OnPaint uses comes from the mouse
        ' overrides.
        Me.Invalidate()
    End Sub


    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)

        MyBase.OnLeave(e)

        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)

        MyBase.OnMouseEnter(e)
        CurrentMouse = ImageButtonState.Hover
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)

        MyBase.OnMouseLeave(e)
        CurrentMouse = ImageButtonState.Normal
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)

        MyBase.OnMouseDown(e)
        CurrentMouse = ImageButtonState.Pressed
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)

        MyBase.OnMouseUp(e)
        ' e.Location is in client coordinates, so this checks whether the pointer is still over
        ' the button when it is released.
        If Me.ClientRectangle.Contains(e.Location) Then
            CurrentMouse = ImageButtonState.Hover
        Else
            CurrentMouse = ImageButtonState.Normal
        End If
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Brightens (positive) or darkens (negative) a copy of the image.
    ''' </summary>
    Private Sub ApplyOverlay(ByVal source As System.Drawing.Image, ByVal modifier As Integer)

        ' The copy has the source's pixel size and the source is drawn one pixel right and down,
        ' so the source's last row and column fall outside the copy.
        Dim bm_dest As System.Drawing.Bitmap = New System.Drawing.Bitmap(source.Width, source.Height)
        Dim gr_dest As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bm_dest)
        gr_dest.DrawImage(source, New System.Drawing.Point(1, 1))

        If modifier > 0 Then
            Dim cover As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(modifier, 255, 255, 255))
            ' GetBounds in pixels spans the whole image, so the wash covers all of the copy.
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
