' Two owner-drawn Windows Forms buttons and a resource accessor. ShapedHoverButton clips itself to
' an octagon and shows mouse state by swapping its BackgroundImage for a copy lightened or
' darkened in ApplyOverlay. TabShapedButton clips itself to a tab outline, draws a translucent
' tint over the clipped area and then centres its Text on top. Both buttons follow the same cycle:
' the mouse and focus handlers only record a state and call Invalidate, and OnPaint reads that
' state, rebuilds Region from MakeShape and applies the look. The ImageResources module creates
' one ResourceManager on first use and returns each embedded bitmap or icon by key.
Namespace ButtonControls
#Region "Button（ＵＩ）"
''' <summary>
''' Button（ＵＩ）
''' </summary>
''' <remarks>Imageに対してのみ機能し、背景色のあるControlには無効。</remarks>
Public Class ShapedHoverButton : Inherits Button
    ''' <summary>
    ''' カーソルが付近にある場合に明るくするための機能列挙。
    ''' </summary>
    ''' <remarks>カーソル付近ならば「Hover」。</remarks>
    Private Enum HoverState : Normal : Hover : Pressed : End Enum
    ''' <summary>
    ''' カーソルが付近にある場合に明るくするための機能。
    ''' </summary>
    Private _paintedState As Integer
    ''' <summary>
    ''' _originalBackground is filled from BackgroundImage on the first paint and is the base for
    ''' every tint after that. _shadedImage is owned by this class: ApplyOverlay disposes the
    ''' previous bitmap and stores the new one here.
    ''' </summary>
    Public _originalBackground As Image : Public _shadedImage As Image : Public _alternateImage As Image
    ''' <summary>
    ''' Setting _resetPending from outside makes the next paint drop back to Normal, whatever the
    ''' mouse handlers last set. OnPaint clears the flag straight away, so it acts once. _hoverState
    ''' is written only by the mouse handlers and read only by OnPaint.
    ''' </summary>
    Public _resetPending As Boolean = False : Private _hoverState As HoverState

    ''' <summary>
    ''' 新しいＵＩの初期化。
    ''' </summary>
    Sub New()
        '透過
        MyBase.SetStyle(ControlStyles.Opaque, False)
    End Sub

    ''' <summary>
    ''' 描写イベント定義。
    ''' </summary>
    ''' <param name="e">
    ''' イベントのデータを格納している EventArgs を渡します。
    ''' </param>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        'Imageに対してのみ機能
        If Me._originalBackground Is Nothing Then Me._originalBackground = MyBase.BackgroundImage
        Dim ao As New Drawing2D.LinearGradientBrush(MyBase.ClientRectangle, Color.Blue, Color.White, Drawing2D.LinearGradientMode.Horizontal)
        Dim path As New Drawing2D.GraphicsPath
        ' The path follows the current client size on every paint, so the clip keeps up with
        ' resizing. For example, a 100x30 button gets an octagon inset 3 pixels on each side, with
        ' 3-pixel chamfered corners.
        Me.MakeShape(Me.ClientRectangle.Width, Me.ClientRectangle.Height, path)
        ' The old Region is read before the new one is assigned so it can be disposed. Otherwise
        ' each paint would leave one Region object behind.
        Dim oldRegion As Region = MyBase.Region
        MyBase.Region = New Region(path)
        ao.Dispose() : path.Dispose()
        If oldRegion IsNot Nothing Then oldRegion.Dispose()
        ' The single-line If covers both statements, so the flag is cleared only when the reset is
        ' actually applied.
        If Me._resetPending = True Then Me._hoverState = HoverState.Normal : Me._resetPending = False
        Select Case Me._hoverState
            Case HoverState.Hover
                ' The bitmap is rebuilt only when the state changes. Assigning BackgroundImage
                ' makes the control repaint, so without this guard each Hover paint would build a
                ' new shaded bitmap and trigger yet another paint.
                If Me._paintedState <> HoverState.Hover Then
                    ' An alpha of 70 lays white at roughly 27% opacity (70 of 255) over the cached
                    ' original. The original is tinted again each time, so the effect never builds
                    ' up on top of an earlier tint.
                    If Not (Me._originalBackground Is Nothing) Then : Me.ApplyOverlay(Me._originalBackground, 70) : MyBase.BackgroundImage = Me._shadedImage : End If
                    Me._paintedState = HoverState.Hover
                End If
            Case HoverState.Pressed
                If Me._paintedState <> HoverState.Pressed Then
                    ' An alpha of -80 takes the black branch of ApplyOverlay at opacity 80, so a
                    ' pressed button looks darker than a normal one.
                    If Not (Me._originalBackground Is Nothing) Then : Me.ApplyOverlay(Me._originalBackground, -80) : MyBase.BackgroundImage = Me._shadedImage : End If
                    Me._paintedState = HoverState.Pressed
                End If
            Case Else
                ' Normal shows the untouched original again. Unlike the other two cases this
                ' branch runs on every paint, and ApplyOverlay with 0 still rebuilds _shadedImage,
                ' with a fully transparent fill.
                If Not (Me._originalBackground Is Nothing) Then : Me.ApplyOverlay(Me._originalBackground, 0) : MyBase.BackgroundImage = Me._originalBackground : End If
                Me._paintedState = HoverState.Normal
        End Select

    End Sub

    ''' <summary>
    ''' フォーカスを得たとき。
    ''' </summary>
    ''' <param name="e">
    ''' イベントのデータを格納している EventArgs を渡します。
    ''' </param>
    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        ' Focus changes do not touch _hoverState. They only force a repaint, which also rebuilds
        ' the clip Region.
        MyBase.OnEnter(e) : MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' フォーカスを失ったとき。
    ''' </summary>
    ''' <param name="e">
    ''' イベントのデータを格納している EventArgs を渡します。
    ''' </param>
    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        MyBase.OnLeave(e) : MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' マウスが重なったとき。
    ''' </summary>
    ''' <param name="e">
    ''' イベントのデータを格納している EventArgs を渡します。
    ''' </param>
    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        ' Entering the control records Hover, and OnPaint turns that into the lightened image.
        MyBase.OnMouseEnter(e) : Me._hoverState = HoverState.Hover : MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' マウスが離れたとき。
    ''' </summary>
    ''' <param name="e">
    ''' イベントのデータを格納している EventArgs を渡します。
    ''' </param>
    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e) : Me._hoverState = HoverState.Normal : MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' マウス押下時。
    ''' </summary>
    ''' <param name="e">
    ''' イベントのデータを格納している EventArgs を渡します。
    ''' </param>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        ' Pressed takes priority until OnMouseUp decides between Hover and Normal.
        MyBase.OnMouseDown(e) : Me._hoverState = HoverState.Pressed : MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' マウス押下解除時。
    ''' </summary>
    ''' <param name="e">
    ''' イベントのデータを格納している EventArgs を渡します。
    ''' </param>
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' The mouse is still captured during the release, so e.Location can lie outside the
        ' control. Releasing at (120,10) on a 100-pixel-wide button gives Normal, while (50,10)
        ' gives Hover.
        If MyBase.ClientRectangle.Contains(e.Location) = True Then Me._hoverState = HoverState.Hover Else Me._hoverState = HoverState.Normal
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' 成形する。
    ''' </summary>
    ''' <param name="Wi">コントロールの幅。</param>
    ''' <param name="Hi">コントロールの高さ。</param>
    ''' <param name="Pa">成型するパス。</param>
    Private Sub MakeShape(ByVal Wi As Integer, ByVal Hi As Integer, ByRef Pa As Drawing2D.GraphicsPath)
        ' Wi2 is the inset from each edge and Ra is the size of the corner cut. The points come
        ' from ClientRectangle, not from Wi and Hi. For 100x30 the points are (3,6) (6,3) (94,3)
        ' (97,6) (97,23) (93,27) (7,27) (3,23), so the bottom cuts reach one pixel further than
        ' the top ones.
        Dim Ra As Integer = 3, Wi2 As Integer = 3
        Dim ap As Point() = {New Point(0 + Wi2, 0 + Wi2 + Ra), _
                            New Point(0 + Wi2 + Ra, 0 + Wi2), _
                            New Point(MyBase.ClientRectangle.Width - Wi2 - Ra, 0 + Wi2), _
                            New Point(MyBase.ClientRectangle.Width - Wi2, 0 + Wi2 + Ra), _
                            New Point(MyBase.ClientRectangle.Width - Wi2, MyBase.ClientRectangle.Height - Wi2 - Ra - 1), _
                            New Point(MyBase.ClientRectangle.Width - Wi2 - Ra - 1, MyBase.ClientRectangle.Height - Wi2), _
                            New Point(0 + Wi2 + Ra + 1, MyBase.ClientRectangle.Height - Wi2), _
                            New Point(0 + Wi2, MyBase.ClientRectangle.Height - Wi2 - Ra - 1)}
        Pa.AddPolygon(ap)
    End Sub

    ''' <summary>
    ''' 不透明のImageに膜をかぶせる。
    ''' </summary>
    ''' <param name="Im">不透明のImage。</param>
    ''' <param name="Al">
    '''  As Integer ： パンチの強さ。(-255 ~ 255) ※正は明るく、負は暗くする
    ''' </param>
    Private Sub ApplyOverlay(ByVal Im As Image, ByVal Al As Integer)
        ' The new bitmap matches the source size, so the tinted copy can replace BackgroundImage
        ' without changing the layout.
        Dim im2 As New Bitmap(Im.Width, Im.Height)
        Dim gr As Graphics = Graphics.FromImage(im2)
        ' The source is drawn shifted one pixel right and down. The top row and left column stay
        ' transparent, and the image's last row and column fall outside the copy.
        gr.DrawImage(Im, New Point(1, 1))
        Dim bru As SolidBrush
        ' A positive Al lays white over the image and a zero or negative Al lays black, with
        ' opacity |Al|. Color.FromArgb throws if |Al| is above 255. The fill covers the whole
        ' bitmap, so transparent pixels are tinted as well.
        If Al > 0 Then
            bru = New SolidBrush(Color.FromArgb(Al, 255, 255, 255))
            gr.FillRectangle(bru, Im.GetBounds(GraphicsUnit.Pixel))
        Else
            bru = New SolidBrush(Color.FromArgb(-Al, 0, 0, 0))
            gr.FillRectangle(bru, Im.GetBounds(GraphicsUnit.Pixel))
        End If
        gr.Dispose() : bru.Dispose()
        ' The result is handed back through _shadedImage and not returned. The caller reads that
        ' field straight after the call, and puts it in the place of the copy released here.
        If Me._shadedImage IsNot Nothing Then Me._shadedImage.Dispose()
        Me._shadedImage = im2
    End Sub

End Class
#End Region

#Region "Button"
''' <summary>
''' Button
''' </summary>
Public Class TabShapedButton : Inherits Button
    ''' <summary>
    ''' カーソルが付近にある場合に明るくするための機能列挙。
    ''' </summary>
    ''' <remarks>カーソル付近ならば「Hover」。</remarks>
    Private Enum TabState : Normal : Hover : Pressed : End Enum
    ''' <summary>
    ''' カーソルが付近にある場合に明るくするための機能。
    ''' </summary>
    Private _paintedState As Integer
    ''' <summary>
    ''' _tabState is set by the mouse handlers and read by OnPaint, in the same way as in
    ''' ShapedHoverButton.
    ''' </summary>
    Public _primaryImage As Image : Public _secondaryImage As Image : Private _tabState As TabState

    ''' <summary>
    ''' 新しいＵＩの初期化。
    ''' </summary>
    Sub New()
        '透過
        MyBase.SetStyle(ControlStyles.Opaque, False)
    End Sub

    ''' <summary>
    ''' 描写イベント定義。
    ''' </summary>
    ''' <param name="e">
    ''' イベントのデータを格納している EventArgs を渡します。
    ''' </param>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim Path As New Drawing2D.GraphicsPath
        ' This path is used twice: first to build the clip Region and then as the area of the
        ' tint, so the tint always matches the visible outline.
        Me.MakeShape(MyBase.ClientRectangle.Width, MyBase.ClientRectangle.Height, Path)
        Dim oldRegion As Region = MyBase.Region
        ' The previous Region is disposed once the new one is in place, which keeps repeated
        ' paints from holding on to older regions.
        MyBase.Region = New Region(Path)
        If oldRegion IsNot Nothing Then oldRegion.Dispose()
        ' The tint is drawn on every paint of the state, because each paint starts again from the
        ' background.
        Select Case Me._tabState
            Case TabState.Hover
                ' White at alpha 50 lightens the tab for Hover. The tint is drawn straight onto
                ' the paint surface and no bitmap is built.
                Using bru As New SolidBrush(Color.FromArgb(50, 255, 255, 255))
                    e.Graphics.FillPath(bru, Path)
                End Using
                Me._paintedState = TabState.Hover
            Case TabState.Pressed
                ' Black at alpha 30 darkens the tab for Pressed.
                Using bru As New SolidBrush(Color.FromArgb(30, 0, 0, 0))
                    e.Graphics.FillPath(bru, Path)
                End Using
                Me._paintedState = TabState.Pressed
            Case Else
                Me._paintedState = TabState.Normal
        End Select
        ' The path is disposed only after both the Region and the tint have used it.
        Path.Dispose()
        ' The text is drawn after the tint so it stays on top of it, centred both ways within the
        ' client rectangle in ForeColor and Font.
        Using Sf As New StringFormat
            Sf.Alignment = StringAlignment.Center : Sf.LineAlignment = StringAlignment.Center
            Using Br As New SolidBrush(Me.ForeColor)
                e.Graphics.DrawString(Me.Text, Me.Font, Br, Me.ClientRectangle, Sf)
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' フォーカスを得たとき。
    ''' </summary>
    ''' <param name="e">
    ''' イベントのデータを格納している EventArgs を渡します。
    ''' </param>
    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        MyBase.OnEnter(e) : MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' フォーカスを失ったとき。
    ''' </summary>
    ''' <param name="e">
    ''' イベントのデータを格納している EventArgs を渡します。
    ''' </param>
    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        MyBase.OnLeave(e) : MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' マウスが重なったとき。
    ''' </summary>
    ''' <param name="e">
    ''' イベントのデータを格納している EventArgs を渡します。
    ''' </param>
    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        MyBase.OnMouseEnter(e) : Me._tabState = TabState.Hover : MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' マウスが離れたとき。
    ''' </summary>
    ''' <param name="e">
    ''' イベントのデータを格納している EventArgs を渡します。
    ''' </param>
    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e) : Me._tabState = TabState.Normal : MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' マウス押下時。
    ''' </summary>
    ''' <param name="e">
    ''' イベントのデータを格納している EventArgs を渡します。
    ''' </param>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e) : Me._tabState = TabState.Pressed : MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' マウス押下解除時。
    ''' </summary>
    ''' <param name="e">
    ''' イベントのデータを格納している EventArgs を渡します。
    ''' </param>
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' The release is handled as in ShapedHoverButton: inside the client rectangle gives Hover
        ' and outside gives Normal.
        If MyBase.ClientRectangle.Contains(e.Location) = True Then Me._tabState = TabState.Hover Else Me._tabState = TabState.Normal
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' 成形する。
    ''' </summary>
    ''' <param name="Wi">コントロールの幅。</param>
    ''' <param name="Hi">コントロールの高さ。</param>
    ''' <param name="Pa">成型するパス。</param>
    Private Sub MakeShape(ByVal Wi As Integer, ByVal Hi As Integer, ByRef Pa As Drawing2D.GraphicsPath)
        ' With a 1-pixel inset and a 1-pixel cut, only the left corners are chamfered, and the top
        ' edge runs to the full width. For 80x24 the points are (1,2) (2,1) (80,1) (79,23) (3,23)
        ' (1,21).
        Dim Ra As Integer = 1, Wi2 As Integer = 1
        Dim ap As Point() = {New Point(0 + Wi2, 0 + Wi2 + Ra), _
                            New Point(0 + Wi2 + Ra, 0 + Wi2), _
                            New Point(MyBase.ClientRectangle.Width, 0 + Wi2), _
                            New Point(MyBase.ClientRectangle.Width - 1, MyBase.ClientRectangle.Height - Wi2), _
                            New Point(0 + Wi2 + Ra + 1, MyBase.ClientRectangle.Height - Wi2), _
                            New Point(0 + Wi2, MyBase.ClientRectangle.Height - Wi2 - Ra - 1)}
        Pa.AddPolygon(ap)
    End Sub

End Class
#End Region

End Namespace

Namespace Properties
''' <summary>
'''  ローカライズされた文字列などを検索するための、厳密に型指定されたリソース クラスです。
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
Friend Module ImageResources
    ''' <summary>
    ''' The ResourceManager is created by the ResourceManager property on first access and reused
    ''' for every lookup after that.
    ''' </summary>
    Private resourceMan As Global.System.Resources.ResourceManager

    ''' <summary>
    ''' While resourceCulture is Nothing, each GetObject call uses the thread's current UI culture.
    ''' </summary>
    Private resourceCulture As Global.System.Globalization.CultureInfo

    '<summary>
    ' このクラスで使用されているキャッシュ済み ResourceManager インスタンスを返します。
    '</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            ' The manager is created lazily, so an assembly that never reads a resource never
            ' loads the resource set.
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("MemoNavi.Resources", GetType(ImageResources).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    '<summary>
    ' すべてについて、現在のスレッドの CurrentUICulture プロパティをオーバーライドします
    ' 現在のスレッドの CurrentUICulture プロパティをオーバーライドします。
    '</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Property Culture() As Global.System.Globalization.CultureInfo
        Get
            ' The getter returns whatever was last assigned, and that value is passed to every
            ' GetObject call below.
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    Friend ReadOnly Property Close() As System.Drawing.Bitmap
        Get
            ' Each property looks up its key on every call, and no result is cached here.
            ' GetObject returns Nothing for a missing key, which CType turns into a Nothing
            ' Bitmap. A resource of another type throws InvalidCastException.
            Dim obj As Object = ResourceManager.GetObject("close", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Index() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("index", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    ''' <summary>
    ''' This is the only accessor that returns an Icon rather than a Bitmap.
    ''' </summary>
    Friend ReadOnly Property MemoNavi() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("MemoNavi", resourceCulture)
            Return CType(obj, System.Drawing.Icon)
        End Get
    End Property

    Friend ReadOnly Property Quest() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("quest", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Type01() As System.Drawing.Bitmap
        Get
            ' Lookup keys are case-sensitive by default, so the key must match the stored resource
            ' name exactly, not the property name.
            Dim obj As Object = ResourceManager.GetObject("TYPE01", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Type02() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("TYPE02", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Type03() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("TYPE03", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Type04() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("TYPE04", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Type05() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("TYPE05", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Type06() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("TYPE06", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Type07() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("TYPE07", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Type08() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("TYPE08", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Folder() As System.Drawing.Bitmap
        Get
            ' From here on the keys are Japanese strings, and each one must match the stored
            ' resource name exactly.
            Dim obj As Object = ResourceManager.GetObject("フォルダ", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property FontIcon() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("フォント", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Center() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("中央", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Switch() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("切替", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Delete() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("削除", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Right() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("右", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property FastRight() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("右右", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property RightAligned() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("右寄", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Left() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("左", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property LeftAligned() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("左寄", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property FastLeft() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("左左", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Search() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("検索", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Settings() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("設定", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property
End Module
End Namespace
