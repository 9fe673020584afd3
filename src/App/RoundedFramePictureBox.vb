' A PictureBox whose painting draws a layered frame: a header band about 42 px tall and a body
' band below it, each with a dash-dot outline in the configured text color and a black inner
' border filled with the configured background color, plus two overlapping white panels inside the
' body. OnPaint asks AddRoundedPolygon for each cut-corner outline as a GraphicsPath, then strokes
' and fills them in order so later shapes paint over earlier ones. Colors are read from
' AppSettings on every paint.
Option Strict Off
Option Explicit On

Namespace App
Public Class RoundedFramePictureBox
    Inherits PictureBox

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        '   描画クオリティを高くする(高速化優先ならコメントアウト)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        '   背景色
        Dim sb As Brush
        ' RGB packs the three setting components into a Win32 color integer and FromWin32 turns it
        ' back into a Color; since it is read here, a settings change shows on the next repaint.
        sb = New SolidBrush(ColorTranslator.FromWin32(RGB(AppSettings.BackRed, AppSettings.BackGreen, AppSettings.BackBlue)))
        '   四角範囲
        Dim rect As Rectangle
        rect = New Rectangle(0, 0, ClientRectangle.Width - 1, ClientRectangle.Height - 1)
        '   枠色
        Dim pen1 As Pen
        pen1 = New Pen(Color.Black, 1)
        pen1.DashStyle = Drawing2D.DashStyle.Solid
        Dim pen2 As Pen
        pen2 = New Pen(ColorTranslator.FromWin32(RGB(AppSettings.TextRed, AppSettings.TextGreen, AppSettings.TextBlue)), 1)
        pen2.DashStyle = Drawing2D.DashStyle.DashDot

        Dim adj As Integer = 2

        Dim gp As New Drawing2D.GraphicsPath
        ' Worked example for width 200: AddRoundedPolygon(-2, -2, 202, 42) with its 4 px margin
        ' gives an outline from x 2 to 196 and y 2 to 36.
        AddRoundedPolygon(-2, -2, ClientRectangle.Width + adj, 42, gp)
        gp.FillMode = Drawing2D.FillMode.Alternate

        '   図形を描画する
        e.Graphics.DrawPath(pen2, gp)

        Dim gpn As New Drawing2D.GraphicsPath
        ' Inner header border: left 7, right width-9, top 7, bottom 32, so it sits inside the
        ' dash-dot outline.
        AddRoundedPolygon(3, 3, ClientRectangle.Width - 10 + adj, 33, gpn)
        gpn.FillMode = Drawing2D.FillMode.Alternate

        '   図形を描画する
        e.Graphics.DrawPath(pen1, gpn)
        '   図形の内部を塗りつぶす
        e.Graphics.FillPath(sb, gpn)

        Dim gp2 As New Drawing2D.GraphicsPath
        ' The body outline starts at y 37, one pixel below the header outline's bottom at 36, and
        ' ends at height-4.
        AddRoundedPolygon(-2, 33, ClientRectangle.Width + adj, ClientRectangle.Height - 33, gp2)
        gp2.FillMode = Drawing2D.FillMode.Alternate

        '   図形を描画する
        e.Graphics.DrawPath(pen2, gp2)

        Dim gp2n As New Drawing2D.GraphicsPath
        ' Inner body border: left 7, right width-9, top 41, bottom height-9.
        AddRoundedPolygon(3, 37, ClientRectangle.Width - 10 + adj, ClientRectangle.Height - 42, gp2n)
        gp2n.FillMode = Drawing2D.FillMode.Alternate

        '   図形を描画する
        e.Graphics.DrawPath(pen1, gp2n)
        '   図形の内部を塗りつぶす
        e.Graphics.FillPath(sb, gp2n)


        Dim gp2nx As New Drawing2D.GraphicsPath
        ' First white panel: left 11, right width-13, top 44, bottom height-12.
        AddRoundedPolygon(7, 40, ClientRectangle.Width - 18 + adj, ClientRectangle.Height - 48, gp2nx)
        gp2nx.FillMode = Drawing2D.FillMode.Alternate

        '   図形を描画する
        e.Graphics.DrawPath(pen1, gp2nx)
        '   図形の内部を塗りつぶす
        e.Graphics.FillPath(Brushes.White, gp2nx)

        Dim gp2ny As New Drawing2D.GraphicsPath
        ' Same top and bottom as the previous panel but inset 2 px on each side, so its black
        ' border adds a second vertical line just inside each side of that panel.
        AddRoundedPolygon(9, 40, ClientRectangle.Width - 22 + adj, ClientRectangle.Height - 48, gp2ny)
        gp2ny.FillMode = Drawing2D.FillMode.Alternate

        '   図形を描画する
        e.Graphics.DrawPath(pen1, gp2ny)
        '   図形の内部を塗りつぶす
        e.Graphics.FillPath(Brushes.White, gp2ny)

        ' Every brush, pen and path created above is disposed; Brushes.White is a shared brush and
        ' is left alone.
        sb.Dispose()
        pen1.Dispose()
        pen2.Dispose()
        gp.Dispose()
        gpn.Dispose()
        gp2.Dispose()
        gp2n.Dispose()
        gp2nx.Dispose()
        gp2ny.Dispose()
    End Sub

    '   角を落とした四角形をパスに追加する
    Private Sub AddRoundedPolygon(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByRef path As Drawing2D.GraphicsPath)
        ' The polygon sits margin px inside the given box. Each corner is cut by three points: one
        ' corner px along each edge and one bevel px in on the diagonal. The width and height must
        ' be at least 16, or the side points cross.
        Dim corner As Integer = 4
        Dim margin As Integer = 4
        Dim bevel As Integer = 1
        ' Twelve points go around the box starting on the left edge: top-left corner, top edge,
        ' right edge, bottom edge.
        Dim ps(11) As Point
        ps(0) = New Point(0 + margin + x, 0 + margin + corner + y)
        ps(1) = New Point(0 + margin + bevel + x, 0 + margin + bevel + y)
        ps(2) = New Point(0 + margin + corner + x, 0 + margin + y)
        ps(3) = New Point(width - margin - corner + x, 0 + margin + y)
        ps(4) = New Point(width - margin - bevel + x, 0 + margin + bevel + y)
        ps(5) = New Point(width - margin + x, 0 + margin + corner + y)
        ps(6) = New Point(width - margin + x, height - margin - corner + y)
        ps(7) = New Point(width - margin - bevel + x, height - margin - bevel + y)
        ps(8) = New Point(width - margin - corner + x, height - margin + y)
        ps(9) = New Point(0 + margin + corner + x, height - margin + y)
        ps(10) = New Point(0 + margin + bevel + x, height - margin - bevel + y)
        ps(11) = New Point(0 + margin + x, height - margin - corner + y)
        path.AddPolygon(ps)
    End Sub

End Class
End Namespace
