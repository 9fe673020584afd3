' Gives the form rounded corners, lets the user drag the window by its content area and resize it
' by grabbing the edges and corners of the surrounding panel. SizeChanged rebuilds the clipping
' region and re-lays out the content and two labels whenever the size changes, including on every
' step of a resize drag. Moves over the panel classify the pointer into an edge or corner code in
' hoverMode. A left press copies that code into resizeMode with resizeOrigin, later moves resize
' by it, and a release on either control puts both codes back to 5. Each mouse handler does
' nothing while AppSettings.SizeMoveGuard is True.
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.ControlPaint


Namespace App
Public Class MouldingForm
    Public Structure Coordinate

        Public X As Integer
        Public Y As Integer
    End Structure
   
    Public IsResizable       As Boolean              'リサイズ可否制御フラグ T=可 F=不可
    ''' <summary>
    ''' Pointer position in ContentControl coordinates at the left press; each move shifts the
    ''' window by the offset from it.
    ''' </summary>
    Dim moveOrigin          As Point          'ウィンドウの移動用
    Dim resizeOrigin          As Point                'フォームのサイズ可変用
    ''' <summary>
    ''' Edge or corner locked in at the left press on MouldingPanel; 5, which no Resize constant
    ''' uses, means no resize is in progress, and both MouseUp handlers reset it to 5.
    ''' </summary>
    Dim resizeMode          As Integer = 5          'フォームのサイズがリサイズ可能か確認するための
    ''' <summary>
    ''' Edge or corner last found under the pointer by MouldingPanel_MouseMove, or 5 when the
    ''' pointer is on no edge.
    ''' </summary>
    Dim hoverMode          As Integer = 5
    Const ResizeLeft As Integer = 4        'フォームのサイズを左リサイズ
    Const ResizeRight As Integer = 6        'フォームのサイズを右リサイズ
    Const ResizeTop As Integer = 8        'フォームのサイズを上リサイズ
    Const ResizeBottom As Integer = 2        'フォームのサイズを下リサイズ
    Const ResizeTopLeft As Integer = 7        'フォームのサイズを左上リサイズ
    Const ResizeBottomLeft As Integer = 1        'フォームのサイズを左下リサイズ
    Const ResizeTopRight As Integer = 9        'フォームのサイズを右上リサイズ
    Const ResizeBottomRight As Integer = 3        'フォームのサイズを右下リサイズ
    ''' <summary>
    ''' 初期化
    ''' </summary>
    ''' <remarks>
    ''' フォームのサイズが変更可能な領域の設定
    ''' フォームのサイズが変更した時の処理(MouldingForm_SizeChanged)
    ''' </remarks>
    Sub New()

        Me.InitializeComponent()  'デザイナーのバックデサインを表示
        ' The handlers are attached only after InitializeComponent, because the controls are
        ' created there.
        AddHandler Me.ContentControl.MouseDown, AddressOf Me.ContentControl_MouseDown
        AddHandler Me.MouldingPanel.MouseDown, AddressOf Me.MouldingPanel_MouseDown
    End Sub

#Region "枠変更処理"

    Private Sub MouldingForm_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.SizeChanged
        ' Combines overlapping figures under the path's default alternate fill, so a point is kept
        ' only when it lies inside an odd number of figures.
        Dim path              As New GraphicsPath()
        Dim formWidth As Int32 = Me.Width
        Dim formHeight As Int32 = Me.Height
        Dim cornerSize As Int32 = 8
        Dim pieSize As Int32 = 16
        ' Bottom-right corner: the 8x8 square overlaps the full rectangle, giving an even count of
        ' two, which is cut out. The quarter pie of radius 8 inside it raises the count to three,
        ' so it is filled again. The corner ends up rounded with radius 8; for a 300x200 form the
        ' square is (292,192,8,8) and the pie is centred on (292,192).
        path.AddRectangle(New Rectangle(formWidth - cornerSize, formHeight - cornerSize, cornerSize, cornerSize))
        path.AddPie(formWidth - pieSize, formHeight - pieSize, pieSize, pieSize, 0, 90)     '右下
        path.AddPie(0, formHeight - pieSize, pieSize, pieSize, 90, 90)                 '左下
        path.AddRectangle(New Rectangle(0, formHeight - cornerSize, cornerSize, cornerSize))
        path.AddRectangle(New Rectangle(0, 0, cornerSize, cornerSize))
        path.AddPie(0, 0, pieSize, pieSize, 180, 90)         '左上
        path.AddPie(formWidth - pieSize, 0, pieSize, pieSize, 270, 90)                 '右上
        path.AddRectangle(New Rectangle(formWidth - cornerSize, 0, cornerSize, cornerSize))
        ' The full rectangle is added last so every point outside the corner squares counts once
        ' and stays visible.
        path.AddRectangle(New Rectangle(0, 0, formWidth, formHeight))
        ' The old region is disposed only after the new one is assigned, so the form never holds a
        ' disposed region.
        Dim oldRegion As Region = Me.Region
        Me.Region = New Region(path)
        path.Dispose()
        If oldRegion IsNot Nothing Then oldRegion.Dispose()
        ' The content area is inset 9 pixels in width and 10 in height, leaving MouldingPanel
        ' exposed around it as the grab border.
        ContentControl.Width = Me.Width - 7 - 2
        ContentControl.Height = Me.Height - 5 - 5

        'テーマチェンジで文字数増の Width設定
        Me.ReadOnlyLabel3.Width = ContentControl.Width - 155
        ' Makes ReadOnlyLabel4's right edge line up with ReadOnlyLabel3's. For a 400-wide form,
        ' the content is 391 and Label3 is 236 wide; with Label3.Left 100 and Label4.Left 20,
        ' Label4 becomes 316 wide, and both end at 336.
        Me.ReadOnlyLabel4.Width = Me.ReadOnlyLabel3.Width + (Me.ReadOnlyLabel3.Left - Me.ReadOnlyLabel4.Left)

    End Sub
#End Region

#Region "ウィンドウの移動、リサイズ処理"

    ''' <summary>
    ''' Keeps the point that ContentControl_MouseMove moves the window from.
    ''' </summary>
    Private Sub ContentControl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If AppSettings.SizeMoveGuard = True Then Exit Sub  'FULL VIWMODE
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            moveOrigin = New Point(e.X, e.Y)
        End If
    End Sub

    ''' <summary>
    ''' Holds the edge that MouldingPanel_MouseMove last found under the pointer for the whole drag,
    ''' and the point the resize is measured from.
    ''' </summary>
    Private Sub MouldingPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If AppSettings.SizeMoveGuard = True Then Exit Sub  'FULL VIWMODE
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' The edge is taken from the last hover rather than this press's position, so a press
            ' always starts the resize the cursor shape was showing.
            resizeMode = hoverMode
            resizeOrigin = New Point(e.X, e.Y)
        End If
    End Sub

    Private Sub ContentControl_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ContentControl.MouseMove

        ' While AppSettings.SizeMoveGuard is True, no cursor change or window move happens.
        If AppSettings.SizeMoveGuard = True Then  'FULL VIWMODE

        Else
            'ウィンドウの移動
            Me.Cursor = Cursors.Default
            If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
                ' Moving the form carries ContentControl with it, so the pointer comes back over
                ' moveOrigin and each event adds only the newest step.
                Me.Left = Me.Left + (e.X - moveOrigin.X)
                Me.Top = Me.Top + (e.Y - moveOrigin.Y)
            End If
        End If
    End Sub

    Private Sub MouldingPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MouldingPanel.MouseMove
        If AppSettings.SizeMoveGuard = True Then  'FULL VIWMODE

        Else
            'ウィンドウの移動
            If e.X < 10 And e.Y < 10 Then                                   '左上
                hoverMode = ResizeTopLeft
            ElseIf Me.Width - 10 < e.X And Me.Height - 10 < e.Y Then        '右下
                hoverMode = ResizeBottomRight
            ElseIf Me.Width - 10 < e.X And e.Y < 10 Then                    '右上
                hoverMode = ResizeTopRight
            ElseIf 10 > e.X And Me.Height - 10 < e.Y Then                   '左下
                hoverMode = ResizeBottomLeft
            ElseIf e.X < 6 Then                                             '左
                hoverMode = ResizeLeft
            ElseIf e.Y < 6 Then                                             '上
                hoverMode = ResizeTop
            ElseIf Me.Width - 6 < e.X Then                                  '右
                hoverMode = ResizeRight
            ElseIf Me.Height - 6 < e.Y Then                                 '下
                hoverMode = ResizeBottom
            Else                                                            '移動可
                hoverMode = 5
            End If

            ' During a drag the locked code overrides the hover result, so the cursor keeps the
            ' grabbed edge's shape even when the pointer leaves the band.
            If resizeMode <> 5 Then                             '枠の中を移動中（左ボタンを押したまま）の時は左上の種別を変更しない
                hoverMode = resizeMode
            End If

            Select Case hoverMode                                                 'フォームもマウスポインタも移動する
                Case ResizeLeft                                                             '左
                    Me.Cursor = Cursors.SizeWE
                Case ResizeTopLeft                                                             '左上
                    Me.Cursor = Cursors.SizeNWSE
                Case ResizeBottomLeft                                                             '左下
                    Me.Cursor = Cursors.SizeNESW
                Case ResizeRight                                                             '右
                    Me.Cursor = Cursors.SizeWE
                Case ResizeTopRight                                                             '右上
                    Me.Cursor = Cursors.SizeNESW
                Case ResizeBottomRight                                                             '右下
                    Me.Cursor = Cursors.SizeNWSE
                Case ResizeTop                                              '上
                    Me.Cursor = Cursors.SizeNS
                Case ResizeBottom                                              '下
                    Me.Cursor = Cursors.SizeNS
                Case Else                                             '移動
                    Me.Cursor = Cursors.Default
            End Select
            ' Resizing happens only with the left button held and an edge locked by
            ' MouldingPanel_MouseDown; a plain drag over the panel's middle does nothing.
            If (e.Button And MouseButtons.Left) = MouseButtons.Left AndAlso resizeMode <> 5 Then
                Select Case resizeMode
                    Case ResizeLeft                                'サイズ変更左
                        ' Width and Left change by the same delta, so the right edge stays put.
                        ' The step is skipped whole when the width would drop below
                        ' MinimumSize.Width; with a minimum of 200, width 205 and delta 10, 195
                        ' fails and nothing moves.
                        If Me.MinimumSize.Width <= (Me.Width - (e.X - resizeOrigin.X)) Then
                            Me.Width = Me.Width - (e.X - resizeOrigin.X)
                            Me.Left = Me.Left + (e.X - resizeOrigin.X)
                        End If

                    Case ResizeTopLeft                                'サイズ変更左上
                        If Me.MinimumSize.Width <= (Me.Width - (e.X - resizeOrigin.X)) Then
                            Me.Width = Me.Width - (e.X - resizeOrigin.X)
                            Me.Left = Me.Left + (e.X - resizeOrigin.X)
                        End If
                        If Me.MinimumSize.Height <= (Me.Height - (e.Y - resizeOrigin.Y)) Then
                            Me.Height = Me.Height - (e.Y - resizeOrigin.Y)
                            Me.Top = Me.Top + (e.Y - resizeOrigin.Y)
                        End If
                    Case ResizeBottomLeft                                'サイズ変更左下
                        If Me.MinimumSize.Width <= (Me.Width - (e.X - resizeOrigin.X)) Then
                            Me.Width = Me.Width - (e.X - resizeOrigin.X)
                            Me.Left = Me.Left + (e.X - resizeOrigin.X)
                        End If
                        ' Bottom and right edges need no origin: the new size is the pointer's
                        ' panel coordinate plus one, so e.Y 349 gives height 350 and keeps the
                        ' pointer's pixel inside the form.
                        Me.Height = e.Y + 1
                    Case ResizeRight                                'サイズ変更右
                        Me.Width = e.X + 1
                    Case ResizeTopRight                                'サイズ変更右上
                        Me.Width = e.X + 1
                        If Me.MinimumSize.Height <= (Me.Height - (e.Y - resizeOrigin.Y)) Then
                            Me.Height = Me.Height - (e.Y - resizeOrigin.Y)
                            Me.Top = Me.Top + (e.Y - resizeOrigin.Y)
                        End If
                    Case ResizeBottomRight                                'サイズ変更右下
                        Me.Width = e.X + 1
                        Me.Height = e.Y + 1
                    Case ResizeTop                                'サイズ変更上
                        If Me.MinimumSize.Height <= (Me.Height - (e.Y - resizeOrigin.Y)) Then
                            Me.Height = Me.Height - (e.Y - resizeOrigin.Y)
                            Me.Top = Me.Top + (e.Y - resizeOrigin.Y)
                        End If
                    Case ResizeBottom                                'サイズ変更下
                        Me.Height = e.Y + 1
                    Case Else                                             '移動
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Releasing ends any resize. While SizeMoveGuard is True, the held modes are left unchanged.
    ''' </summary>
    Private Sub MouldingPanel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MouldingPanel.MouseUp
        If AppSettings.SizeMoveGuard = True Then  'FULL VIWMODE

        Else

            Me.Cursor = Cursors.Default
            resizeMode = 5
            hoverMode = 5
        End If

    End Sub

    Private Sub MouldingPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MouldingPanel.Paint
        ' RGB packs the accent components as a Win32 color value and FromWin32 turns that into a
        ' Color, so the panel takes the current accent values each time it paints.
        Me.MouldingPanel.BackColor = System.Drawing.ColorTranslator.FromWin32(RGB(AppSettings.AccentRed, AppSettings.AccentGreen, AppSettings.AccentBlue))

    End Sub

    Private Sub ContentControl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ContentControl.MouseUp
        If AppSettings.SizeMoveGuard = True Then  'FULL VIWMODE

        Else
            ' Releasing over the content area also clears both codes, so a resize never stays
            ' locked after the button comes up.
            Me.Cursor = Cursors.Default
            resizeMode = 5
            hoverMode = 5
        End If
    End Sub
#End Region

End Class
End Namespace
