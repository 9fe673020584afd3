' Shows one memo page as a borderless desktop note. ShowNote takes a layout record and does
' several things: for page 0 it fills the contents grid, and for any other page it loads the
' page's RTF or plain text. It then chooses the background colour and a black or white text colour
' from its brightness, applies the TopMostMode stacking rule, and places the window. Moving and
' resizing run as a chain of mouse events. MouseMove classifies the pointer against a 10-pixel
' border into _hoverMode, MouseDown copies that into _resizeMode with the start point, later
' MouseMoves apply the resize, and MouseUp resets both to 5. MoveBox visibility acts as the
' size-and-position lock, and every drag and resize handler exits while it is hidden. Clicking the
' title or a grid row asks MainForm to show that page.
Option Explicit On
Imports pf = System.IO
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D

Namespace App
''' <summary>
''' Borderless note window. Moving and resizing are done by hand in the mouse handlers. A note whose
''' PageNumber is 0 is the table of contents and shows TocGrid; any other note shows ContentBox.
''' </summary>
Public Class StickyNoteForm

#Region "変数"
  Structure CellIndex
    Dim Row As Integer
    Dim Column As Integer
  End Structure
  ''' <summary>
  ''' Pointer position at the left-button MouseDown, in form client coordinates. Left and top
  ''' resizing measure each move from this point.
  ''' </summary>
  Private _resizeOrigin As Point
  ''' <summary>
  ''' 5 means no resize is in progress. The constants below follow the layout of a numeric keypad,
  ''' with 5 in the middle. This value is set only by MouseDown and reset only by MouseUp.
  ''' </summary>
  Private _resizeMode As Integer = 5
  ''' <summary>
  ''' Border zone under the pointer, recomputed on every form MouseMove. MouseDown copies it into
  ''' _resizeMode, so a press outside every zone (5) starts no resize.
  ''' </summary>
  Private _hoverMode As Integer = 5

  Private Const ResizeLeft = 4   '左サイズ変更操作
  Private Const ResizeRight = 6   '右サイズ変更操作
  Private Const ResizeTop = 8   '上サイズ変更操作
  Private Const ResizeBottom = 2   '下サイズ変更操作
  Private Const ResizeTopLeft = 7   '左上サイズ変更操作
  Private Const ResizeBottomLeft = 1   '左下サイズ変更操作
  Private Const ResizeTopRight = 9   '右上サイズ変更操作
  Private Const ResizeBottomRight = 3   '右下サイズ変更操作
  ''' <summary>各フォーム情報</summary>
  Public CurrentNote As PageCache.LayoutRecord
  ''' <summary>
  ''' Set True by ShowNote only when the page's attachment folder exists. UpdateAttachmentVisibility
  ''' recomputes it from the folder's entry count.
  ''' </summary>
  Public _hasAttachments As Boolean
  ''' <summary>
  ''' Press point inside TitleLabel or MoveBox, in that control's client coordinates. Both drags
  ''' share it because only one can be pressed at a time.
  ''' </summary>
  Private _dragOrigin As Point
  Private _desktopHandle As New System.IntPtr

  ''' <summary>
  ''' Parent returned by SetParent when the note is placed under the desktop window.
  ''' SetForcedTopMost hands it back to SetParent.
  ''' </summary>
  Private _parentHandle As New System.IntPtr
  Private _toolTip As New ToolTip
  ''' <summary>
  ''' True while Load configures the grid, so that TocGrid_CurrentCellChanged does not jump to a
  ''' page during setup.
  ''' </summary>
  Private _isLoading As Boolean = True
  ''' <summary>
  ''' Auto lets the runtime choose the ANSI or Unicode entry point, and LPTStr marshals the strings
  ''' to match.
  ''' </summary>
  Private Declare Auto Function FindWindow Lib "USER32.DLL" ( _
       <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpClassName As String, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpWindowName As String) As System.IntPtr
  Private Declare Auto Function SetParent Lib "USER32.DLL" ( _
       ByVal hWndChild As System.IntPtr, ByVal hWndNewParent As System.IntPtr) As System.IntPtr
#End Region

  Public Sub New()
    InitializeComponent()
    ' These MouseDown handlers are attached here rather than with Handles. They must record the
    ' press point before the matching MouseMove handlers use it.
    AddHandler Me.MouseDown, AddressOf StickyNoteForm_MouseDown
    AddHandler TitleLabel.MouseDown, AddressOf TitleLabel_MouseDown
    AddHandler MoveBox.MouseDown, AddressOf MoveBox_MouseDown
  End Sub

#Region "ローカルイベント"
  Private Sub TitleLabel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles TitleLabel.DoubleClick
    ' Double-clicking the title opens this note's page in the main window and brings that window
    ' forward.
    My.Forms.MainForm.ShowPage(CurrentNote.PageNumber)
    My.Forms.MainForm.Activate()
  End Sub
  ''' <summary>タイトルでの移動開始</summary>
  Private Sub TitleLabel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    ' Masks the button flags so a left press also counts when other buttons are held.
    If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
      _dragOrigin = e.Location
    End If
  End Sub
  Private Sub TitleLabel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
     Handles TitleLabel.MouseMove
    ' A hidden MoveBox means size and position are locked, so the title no longer drags the
    ' window.
    If MoveBox.Visible = False Then Exit Sub
    If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
      ' The form follows the pointer, so each event adds only the movement since the last event.
      ' For example, with a press at (20,5) and a pointer now at (23,7), the form moves 3 right
      ' and 2 down. The pointer is then back near (20,5) in label coordinates.
      Me.Left = Me.Left + (e.X - _dragOrigin.X)
      Me.Top = Me.Top + (e.Y - _dragOrigin.Y)
    End If
    ' Clears any resize cursor left by the form's own MouseMove when the pointer crosses onto the
    ' title.
    Me.Cursor = Cursors.Default
  End Sub

  Public Sub RefreshGridRows()
    ' Only the contents note has a grid to refresh, so calls on content notes do nothing.
    If CurrentNote.PageNumber = 0 Then
      PageCache.RefreshGrid(TocGrid, 1)
    End If
  End Sub
  ''' <summary>
  ''' The record's Top, Left, Width and Height place the window, and PageNumber holds the page
  ''' number (0 for the table of contents).
  ''' </summary>
  Public Sub ShowNote(ByVal note As PageCache.LayoutRecord, ByVal colorSource As Integer, Optional ByVal randomColor As Boolean = False)
    Dim textColor As Color
    ' Set before any text is loaded, so the option applies to the content read below.
    ContentBox.LanguageOption = AppSettings.RtbLanguageOption
    CurrentNote = note

    ' Converts the page number to text for the form's Name, for example page 12 gives "12".
    Name = note.PageNumber
    ' Zero-padded to five digits, for example 12 becomes "00012". The same name is used for both
    ' the text file and the attachment folder.
    Dim pageName As String = note.PageNumber.ToString("00000")
    Dim textPath As String
    If CurrentNote.PageNumber = 0 Then
      PageCache.RefreshGrid(TocGrid, 1)
      _hasAttachments = False
    Else
      ContentBox.Clear()
      ''テキスト内容
      textPath = AppSettings.MemoFolder & PageCache.FolderPrefix(note.PageNumber) & pageName
      LoadContent(ContentBox, textPath)
      ''フォルダ存在確認
      Dim folderPath As String = AppSettings.AttachmentFolder & PageCache.FolderPrefix(note.PageNumber) & pageName
      ' Only the folder's existence is tested here. UpdateAttachmentVisibility instead requires at
      ' least one entry.
      If pf.Directory.Exists(folderPath) Then
        _hasAttachments = True
      End If

    End If

    '' 付箋背景色
    If randomColor = True Then
      '' ランダム色生成
      If colorSource = 0 Then
        ' Only colorSource 0 gets a random colour; every other value uses the colour stored in Color.
        VBMath.Randomize()
        ' Rnd returns a value in [0,1), so Int(255*Rnd()) ranges from 0 to 254, and adding 1 gives
        ' each channel a value from 1 to 255.
        Dim red As Integer = CInt(Int(255 * Rnd()) + 1)
        Dim green As Integer = CInt(Int(255 * Rnd()) + 1)
        Dim blue As Integer = CInt(Int(255 * Rnd()) + 1)
        ' RGB builds a Win32 colour value, and FromWin32 turns it into a Color.
        FusenLayout.BackColor = ColorTranslator.FromWin32(RGB(red, green, blue))
      Else
        FusenLayout.BackColor = AppSettings.ParseColor(note.Color)
      End If
    Else
      FusenLayout.BackColor = AppSettings.ParseColor(note.Color)
    End If
    ' The form background matches the panel, so the rounded corners cut by SizeChanged show the
    ' same colour.
    BackColor = FusenLayout.BackColor

    TocGrid.BackgroundColor = FusenLayout.BackColor
    TocGrid.RowsDefaultCellStyle.BackColor = FusenLayout.BackColor
    ContentBox.BackColor = FusenLayout.BackColor

    '' 背景色に応じて内容の色を変更
    If CInt(FusenLayout.BackColor.GetBrightness * 100) <= 48 Then
      textColor = Color.White
    Else
      textColor = Color.Black
    End If
    TitleLabel.ForeColor = textColor
    TocGrid.ForeColor = textColor
    ContentBox.ForeColor = textColor
    ' The divider line is drawn in the text colour so it stays visible on either background.
    LineBox.BackColor = textColor

    ' CloseBox visibility also records the display lock that LockItem toggles.
    CloseBox.Visible = note.CloseBoxVisible
    '' ドラッグ操作できるブロック表示
    MoveBox.Visible = note.MoveBoxVisible
    '' 添付フォルダ表示
    AttachBox.Visible = _hasAttachments

    ' ZOrder 1 reparents the note under the "Program Manager" window so it stays on the desktop
    ' layer. SetParent returns the previous parent, which SetForcedTopMost later restores.
    Select Case PageCache.NoteSettings.TopMostMode
      Case 0 : TopMost = False : '' 最前面に表示しない
      Case -1 : TopMost = True : '' 常に最前面に表示
      Case 1
        TopMost = False
        ' If no such window exists, the handle stays zero and the note remains an ordinary
        ' top-level window.
        _desktopHandle = FindWindow(Nothing, "Program Manager")
        If Not _desktopHandle.Equals(IntPtr.Zero) Then
          _parentHandle = SetParent(Handle, _desktopHandle)
        End If
    End Select

    '' スクロールバー
    If PageCache.NoteSettings.AutoScrollBar = True Then
      TocGrid.ScrollBars = ScrollBars.Both
      ContentBox.ScrollBars = RichTextBoxScrollBars.Both
    Else
      TocGrid.ScrollBars = ScrollBars.None
      ContentBox.ScrollBars = RichTextBoxScrollBars.None
    End If

    ' The setting is stored as a percentage, for example 80 gives an opacity of 0.8.
    Opacity = PageCache.NoteSettings.Opacity * 0.01
    '// 各種設定セット
    Top = note.Top
    Left = note.Left
    Width = note.Width
    Height = note.Height
    TitleLabel.Text = note.Title

    '' テキスト or 見出し
    If CurrentNote.PageNumber = 0 Then
      ' The contents note shows only the grid. The hidden control is undocked so it does not
      ' compete with the Fill dock.
      Me.ContentBox.Visible = False
      ContentBox.Dock = DockStyle.None
      TocGrid.Visible = True
      TocGrid.Dock = DockStyle.Fill
      Return
    Else
      Me.TocGrid.Visible = False
      TocGrid.Dock = DockStyle.None
      Me.ContentBox.Visible = True
      ContentBox.Dock = DockStyle.Fill
    End If
  End Sub
  Public Sub SetForcedTopMost(ByVal forced As Boolean)
    ' Forcing puts the note back under its saved parent and on top. Releasing reapplies
    ' TopMostMode in the same way ShowNote does.
    If forced Then
      If IsNothing(_parentHandle) = False Then
        ' If ShowNote never reparented the note, the saved handle is still zero, and SetParent
        ' with a null parent makes the note a top-level window.
        SetParent(Me.Handle, _parentHandle)
      End If
      TopMost = True
    Else
      Select Case PageCache.NoteSettings.TopMostMode
        Case 0 : TopMost = False : '' 最前面に表示しない
        Case -1 : TopMost = True : '' 常に最前面に表示
        Case 1
          ' The desktop window is looked up again on each call instead of reusing _desktopHandle.
          _desktopHandle = FindWindow(Nothing, "Program Manager")
          If Not _desktopHandle.Equals(IntPtr.Zero) Then
            If IsNothing(_parentHandle) = True Then
              _parentHandle = SetParent(Me.Handle, _desktopHandle)
            Else
              SetParent(Me.Handle, _desktopHandle)
            End If
          End If
          TopMost = False
      End Select
    End If
  End Sub
  Public Sub CloseNote()
    Me.Dispose()
    Me.Close()
    Return
  End Sub

#Region "ポップアップメニューイベント"

  ''' <summary>メニュー実行</summary>
  Private Sub ColorBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ColorBox.Click
    ' The dialog starts at its default colour, and full-open mode lets the user edit the custom
    ' colour swatches.
    Dim dlg As New ColorDialog
    dlg.AllowFullOpen = True
    dlg.SolidColorOnly = False
    ' The ColorDialog always holds 16 custom colours. CustomColors must have at least 16 entries for
    ' this line and at most 16 for the copy-back loop below.
    dlg.CustomColors = New Integer(15) {
      PageCache.CustomColors(0), PageCache.CustomColors(1), PageCache.CustomColors(2), PageCache.CustomColors(3), PageCache.CustomColors(4), PageCache.CustomColors(5), PageCache.CustomColors(6), PageCache.CustomColors(7), _
      PageCache.CustomColors(8), PageCache.CustomColors(9), PageCache.CustomColors(10), PageCache.CustomColors(11), PageCache.CustomColors(12), PageCache.CustomColors(13), PageCache.CustomColors(14), PageCache.CustomColors(15)}

    ' Only the control that is visible for this note takes the new colour. The hidden one keeps
    ' its previous colour.
    If dlg.ShowDialog() = DialogResult.OK Then
      If CurrentNote.PageNumber = 0 Then
        TocGrid.BackgroundColor = dlg.Color
        TocGrid.RowsDefaultCellStyle.BackColor = dlg.Color
      Else
        ContentBox.BackColor = dlg.Color
      End If
      FusenLayout.BackColor = dlg.Color
      BackColor = dlg.Color

      ' Copies the edited swatches back into the shared array, so the next note's dialog starts
      ' with them.
      For i As Integer = 0 To PageCache.CustomColors.Length - 1
        PageCache.CustomColors(i) = dlg.CustomColors(i)
      Next
    End If

    ' Runs even when the dialog is cancelled, which only recomputes the same colours.
    If CInt(FusenLayout.BackColor.GetBrightness * 100) <= 48 Then
      Me.TitleLabel.ForeColor = Color.White
    Else
      Me.TitleLabel.ForeColor = Color.Black
    End If

    ' The text-colour rule matches ShowNote, with a threshold of 48 on the 0 to 100 scale, applied
    ' to whichever control is visible.
    If CurrentNote.PageNumber = 0 Then
      If CInt(TocGrid.BackgroundColor.GetBrightness * 100) <= 48 Then
        TocGrid.ForeColor = Color.White
      Else
        TocGrid.ForeColor = Color.Black
      End If
    Else
      If CInt(ContentBox.BackColor.GetBrightness * 100) <= 48 Then
        ContentBox.ForeColor = Color.White
      Else
        ContentBox.ForeColor = Color.Black
      End If
    End If
    ' The divider follows the title colour just chosen.
    LineBox.BackColor = TitleLabel.ForeColor
  End Sub

#End Region

#Region "マウスイベント"
  Private Sub TitleLayout_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles TitleLayout.MouseMove
    Me.Cursor = Cursors.Default
  End Sub
  Private Sub RestoreDefaultCursor1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Me.Cursor = Cursors.Default
  End Sub
  Private Sub RestoreDefaultCursor2(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Me.Cursor = Cursors.Default
  End Sub
  Private Sub ColorBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles ColorBox.MouseMove
    Me.Cursor = Cursors.Default
  End Sub
  Private Sub ContentBox_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) _
    Handles ContentBox.LinkClicked
    ' Process.Start hands the link text to the shell, which opens it with its associated program,
    ' such as a browser for a web address.
    Process.Start(e.LinkText)
  End Sub
  Private Sub CloseBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles CloseBox.Click    '' 削除アイコンCLICK
    ' PageNumber is set to -1 before closing, so it no longer matches page 0 or any page number.
    CurrentNote.PageNumber = -1
    Me.CloseNote()
  End Sub
  Private Sub AttachBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles AttachBox.Click    '' 添付フォルダアイコンCLICK
    ' The folder is checked again at click time, so a folder removed since ShowNote does nothing
    ' instead of making Process.Start fail.
    If pf.Directory.Exists(AppSettings.AttachmentFolder & PageCache.FolderPrefix(CurrentNote.PageNumber) & CurrentNote.PageNumber.ToString("00000")) Then
      Process.Start(AppSettings.AttachmentFolder & PageCache.FolderPrefix(CurrentNote.PageNumber) & CurrentNote.PageNumber.ToString("00000"))
    End If
  End Sub
  ''' <summary>ブロック移動の開始</summary>
  Private Sub MoveBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
      _dragOrigin = e.Location
    End If
  End Sub
  Private Sub MoveBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles MoveBox.MouseMove
    If MoveBox.Visible = False Then Exit Sub
    If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
      ' Same delta technique as the title drag. The window stays under the pointer, so each event
      ' carries only new movement.
      Me.Left = Me.Left + (e.X - _dragOrigin.X)
      Me.Top = Me.Top + (e.Y - _dragOrigin.Y)
      ' TopForm receives the same X and Y delta applied to this note, along with this note's page
      ' number.
      My.Forms.TopForm.MoveNotes(e.X - _dragOrigin.X, e.Y - _dragOrigin.Y, CurrentNote.PageNumber)
    End If
    Me.Cursor = Cursors.Default
  End Sub
  Private Sub AttachBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles AttachBox.MouseMove
    Me.Cursor = Cursors.Default
  End Sub
  Private Sub CloseBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles CloseBox.MouseMove
    Me.Cursor = Cursors.Default
  End Sub
  Private Sub MoveBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MoveBox.DoubleClick
    ' Double-clicking the move handle passes this note's page number to TopForm.ArrangeNotes.
    My.Forms.TopForm.ArrangeNotes(CurrentNote.PageNumber)
  End Sub
  Private Sub StickyNoteForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) _
    Handles Me.FormClosed
    ' Hides the window once it is closed.
    Me.Visible = False
  End Sub

#End Region
  Private Sub StickyNoteForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Load
    _isLoading = True
    ContentBox.LanguageOption = AppSettings.RtbLanguageOption
    ' The contents grid is made read-only with whole-row selection and no cell borders.
    If CurrentNote.PageNumber = 0 Then
      TocGrid.ReadOnly = True
      TocGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
      TocGrid.CellBorderStyle = DataGridViewCellBorderStyle.None
    End If
    '''''' ツールチップ
    _toolTip.ShowAlways = True
    ' The delay is in milliseconds, so tips appear after one second of hovering.
    _toolTip.InitialDelay = 1000
    _toolTip.SetToolTip(Me.TitleLabel, "めもを開く又は移動")
    _toolTip.SetToolTip(Me.MoveBox, "整列又はブロック移動")
    _toolTip.SetToolTip(Me.ColorBox, "色の設定")
    _toolTip.SetToolTip(Me.CloseBox, "閉じる")
    _toolTip.SetToolTip(Me.AttachBox, "添付フォルダを開く")

    '' メニュー設定
    ContentBox.ContextMenuStrip = NoteMenu
    TitleLabel.ContextMenuStrip = NoteMenu
    TocGrid.ContextMenuStrip = NoteMenu
    ' Read-only mode hides the menu and the heading editor. In both modes, page 0 also hides
    ' select-all, copy and zoom, because those items act on ContentBox, which that note hides.
    If AppSettings.ReadOnlyMode = True Then
      Me.NoteMenu.Visible = False
      Me.ThirdSeparator.Visible = False
      Me.HeadingEditItem.Visible = False
      If CurrentNote.PageNumber = 0 Then
        SelectAllItem.Visible = False
        CopyItem.Visible = False
        FirstSeparator.Visible = False
        ZoomInItem.Visible = False
        ZoomOutItem.Visible = False
        SecondSeparator.Visible = False
        Me.ThirdSeparator.Visible = False
      End If
    Else
      If CurrentNote.PageNumber = 0 Then
        SelectAllItem.Visible = False
        CopyItem.Visible = False
        FirstSeparator.Visible = False
        ZoomInItem.Visible = False
        ZoomOutItem.Visible = False
        SecondSeparator.Visible = False
        ThirdSeparator.Visible = False
        HeadingEditItem.Visible = True
      End If
    End If

    ' Setup is done, so grid cell changes may navigate from now on.
    _isLoading = False
  End Sub
  ''' <summary>マウスカーソルの位置を見て、ドラッグして実行できる操作を
  ''' 現在のマウスカーソルの位置を確認して、マウスカーソルの形を変更し、ドラッグ操作によって行える処理を表すように</summary>
  Private Sub StickyNoteForm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles Me.MouseMove
    ' A locked note keeps whatever cursor the pointer has and never enters resize mode.
    If MoveBox.Visible = False Then Exit Sub
    ' Corners are tested before edges, so a point in both the left and top strips counts as
    ' top-left. For example, on a 200×150 form, (195,145) is bottom-right (3) and (5,70) is left
    ' (4).
    If e.X < 10 And e.Y < 10 Then
      '// 左上限界領域の判断
      _hoverMode = ResizeTopLeft             '左上サイズ変更操作
    ElseIf (Width - 10) < e.X And (Height - 10) < e.Y Then
      '// 右下限界領域の判断
      _hoverMode = ResizeBottomRight         '右下サイズ変更操作
    ElseIf (Width - 10) < e.X And e.Y < 10 Then
      '// 右上限界領域の判断
      _hoverMode = ResizeTopRight            '右上サイズ変更操作
    ElseIf 10 > e.X And (Height - 10) < e.Y Then
      '// 左下限界領域の判断
      _hoverMode = ResizeBottomLeft          '左下サイズ変更操作
    ElseIf e.X < 10 Then
      '// 左限界領域の判断
      _hoverMode = ResizeLeft                '左サイズ変更操作
    ElseIf e.Y < 10 Then
      '// 上限界領域の判断
      _hoverMode = ResizeTop                 '上サイズ変更操作
    ElseIf (Width - 10) < e.X Then
      '// 右限界領域の判断
      _hoverMode = ResizeRight               '右サイズ変更操作
    ElseIf (Height - 10) < e.Y Then
      '// 下限界領域の判断
      _hoverMode = ResizeBottom              '下サイズ変更操作
    Else
      ' Pointer is in the interior, so no resize zone applies.
      _hoverMode = 5                         'Mouse_Downイベントのために必要
    End If

    ' While a resize is under way the pointer can leave its border zone. Pinning _hoverMode keeps
    ' the cursor shape fixed until MouseUp.
    If _resizeMode <> 5 Then
      _hoverMode = _resizeMode
    End If

    '現在のマウスカーソルの位置を確認して、
    'マウスカーソルの形を変更し、
    'ドラッグ操作によって行える処理を表すように
    Select Case _hoverMode
      ' Left and right share the horizontal arrow. Top-left and bottom-right share one diagonal,
      ' and the other two corners share the opposite diagonal.
      Case ResizeLeft '左サイズ変更
        Me.Cursor = Cursors.SizeWE
      Case ResizeTopLeft '左上サイズ変更
        Me.Cursor = Cursors.SizeNWSE
      Case ResizeBottomLeft '左下サイズ変更
        Me.Cursor = Cursors.SizeNESW
      Case ResizeRight '右サイズ変更
        Me.Cursor = Cursors.SizeWE
      Case ResizeTopRight '右上サイズ変更
        Me.Cursor = Cursors.SizeNESW
      Case ResizeBottomRight '右下サイズ変更
        Me.Cursor = Cursors.SizeNWSE
      Case ResizeTop '上サイズ変更
        Me.Cursor = Cursors.SizeNS
      Case ResizeBottom '下サイズ変更
        Me.Cursor = Cursors.SizeNS
      Case Else
        Me.Cursor = Cursors.Default
    End Select

    '//実際にサイズ変更処理を行う
    If (e.Button And MouseButtons.Left) = MouseButtons.Left AndAlso _
      _resizeMode <> 5 Then

      ' Left and top edges move the window by the offset from _resizeOrigin and shrink the size by
      ' the same amount, so the opposite edge stays put. Right and bottom edges set the size from
      ' the pointer, because the last pixel column is Width-1. For example, e.X = 249 gives Width
      ' 250. For a left drag from origin x 3 to x -7, the width grows by 10 and Left drops by 10.
      Select Case _resizeMode
        Case ResizeLeft : '//左サイズ変更
          ' The minimum-size test keeps Left from moving once Width cannot shrink further. Without
          ' it, the window would slide instead of stopping.
          If MinimumSize.Width <= Me.Width - (e.X - _resizeOrigin.X) Then
            Me.Width = Me.Width - (e.X - _resizeOrigin.X)
            Me.Left = Me.Left + (e.X - _resizeOrigin.X)
          End If
        Case ResizeTopLeft : '//左上サイズ変更
          If MinimumSize.Width <= Me.Width - (e.X - _resizeOrigin.X) Then
            Me.Width = Me.Width - (e.X - _resizeOrigin.X)
            Me.Left = Me.Left + (e.X - _resizeOrigin.X)
          End If
          If MinimumSize.Height <= Me.Height - (e.Y - _resizeOrigin.Y) Then
            Me.Height = Me.Height - (e.Y - _resizeOrigin.Y)
            Me.Top = Me.Top + (e.Y - _resizeOrigin.Y)
          End If
        Case ResizeBottomLeft : '//左下サイズ変更
          If MinimumSize.Width <= Me.Width - (e.X - _resizeOrigin.X) Then
            Me.Width = Me.Width - (e.X - _resizeOrigin.X)
            Me.Left = Me.Left + (e.X - _resizeOrigin.X)
          End If
          Me.Height = e.Y + 1
        Case ResizeRight : '//右サイズ変更
          Me.Width = e.X + 1
        Case ResizeTopRight : '//右上サイズ変更
          Me.Width = e.X + 1
          If MinimumSize.Height <= Me.Height - (e.Y - _resizeOrigin.Y) Then
            Me.Height = Me.Height - (e.Y - _resizeOrigin.Y)
            Me.Top = Me.Top + (e.Y - _resizeOrigin.Y)
          End If
        Case ResizeBottomRight : '//右下サイズ変更
          Me.Width = e.X + 1
          Me.Height = e.Y + 1
        Case ResizeTop : '//上サイズ変更
          If MinimumSize.Height <= Me.Height - (e.Y - _resizeOrigin.Y) Then
            Me.Height = Me.Height - (e.Y - _resizeOrigin.Y)
            Me.Top = Me.Top + (e.Y - _resizeOrigin.Y)
          End If
        Case ResizeBottom : '//下サイズ変更
          Me.Height = e.Y + 1
      End Select

      ' Lets the window repaint between successive resize steps.
      Application.DoEvents()
    End If

  End Sub
  ''' <summary>
  ''' Holds the edge that StickyNoteForm_MouseMove last found under the pointer for the whole drag,
  ''' and the point the resize is measured from. A note fixed in size and position does not resize.
  ''' </summary>
  Private Sub StickyNoteForm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    If MoveBox.Visible = False Then Exit Sub
    If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
      ' Adopts the zone found by the last MouseMove. A value of 5 means the press was in the
      ' interior and starts nothing.
      _resizeMode = _hoverMode
      _resizeOrigin = e.Location
    End If
  End Sub
  ''' <summary>サイズ変更用の操作を修了</summary>
  Private Sub StickyNoteForm_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles Me.MouseUp
    Me.Cursor = Cursors.Default
    ' Resetting both modes ends the resize and lets the next MouseMove classify the zone afresh.
    _resizeMode = 5
    _hoverMode = 5
  End Sub

#Region "テキストメニュー"

  Private Sub SelectAllItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles SelectAllItem.Click
    ContentBox.SelectAll()
  End Sub
  Private Sub CopyItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles CopyItem.Click
    ContentBox.Copy()
  End Sub

#End Region
  Public Sub LoadContent(ByRef box As RichTextBox, ByVal basePath As String)
    Try
      ' The box is emptied first, so an exception or a page with neither file leaves it blank.
      box.Clear()
      ContentBox.SelectionAlignment = HorizontalAlignment.Left
      ' An .rtf file takes priority over a .txt file.
      If pf.File.Exists(basePath & ".rtf") Then
        Try
          ' The RTF file is read as Shift-JIS text. If the read fails, the file is copied over a
          ' fixed temporary file in WorkFolder and read once more, and a second failure is
          ' rethrown.
          box.Rtf = AppSettings.ReadFileShiftJis(basePath & ".rtf")
        Catch ex As Exception
          Try
            pf.File.Copy(basePath & ".rtf", AppSettings.WorkFolder & "tmp.rtf", True)
            box.Rtf = AppSettings.ReadFileShiftJis(AppSettings.WorkFolder & "\tmp.rtf")
          Catch ex2 As Exception
            Throw ex2
          End Try
        End Try
        ' Returns here so that a .txt file beside the .rtf file is never loaded.
        Return
      End If
      If pf.File.Exists(basePath & ".txt") Then
        Try
          box.LoadFile(basePath & ".txt", RichTextBoxStreamType.PlainText)
        Catch ex As Exception
          Try
            ' The copy overwrites any earlier temporary file, and the copy is then loaded as plain
            ' text.
            pf.File.Copy(basePath & ".txt", AppSettings.WorkFolder & "tmp.txt", True)
            box.LoadFile(AppSettings.WorkFolder & "tmp.txt", RichTextBoxStreamType.PlainText)
          Catch ex2 As Exception
            Throw ex2
          End Try
        End Try
      End If
    Catch ex As Exception
      Throw ex
    End Try
  End Sub
  Public Sub ApplyRtf(ByVal source As PrintableRichTextBox)
    ' After copying RTF from another box, the text colour is recomputed from the current
    ' background with the same 48 threshold used by ShowNote.
    ContentBox.Rtf = source.Rtf
    ContentBox.ForeColor = Color.Black
    If CInt(ContentBox.BackColor.GetBrightness * 100) <= 48 Then
      ContentBox.ForeColor = Color.White
    Else
      ContentBox.ForeColor = Color.Black
    End If
  End Sub
  Public Sub UpdateAttachmentVisibility()
    Dim pageName As String = CurrentNote.PageNumber.ToString("00000")
    ' The folder path is built the same way as in ShowNote: folder prefix plus the five-digit page
    ' name.
    Dim folderPath As String = AppSettings.AttachmentFolder & PageCache.FolderPrefix(CurrentNote.PageNumber) & pageName
    _hasAttachments = False
    If CurrentNote.PageNumber = 0 Then
      _hasAttachments = False
    ElseIf PageCache.CountEntries(folderPath) > 0 Then
      _hasAttachments = True
    End If
    Me.AttachBox.Visible = _hasAttachments
  End Sub
#End Region

#Region "メニュー"
  ''' <summary>テキストサイズ＋</summary>
  Private Sub ZoomInItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ZoomInItem.Click
    ' The zoom grows by a fifth, for example 50 becomes 60. The estimate is rounded to an Integer,
    ' and growth is refused once it reaches 63, which keeps ZoomFactor below the RichTextBox limit
    ' of 64.
    Dim newZoom As Integer = ContentBox.ZoomFactor + (ContentBox.ZoomFactor / 5)
    If newZoom < 63 Then
      ContentBox.ZoomFactor += (ContentBox.ZoomFactor / 5)
    End If
  End Sub
  ''' <summary>テキストサイズ－</summary>
  Private Sub ZoomOutItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ZoomOutItem.Click
    If ContentBox.ZoomFactor <= 0 Then
      Return
    End If
    ' The estimate is rounded to an Integer. For example, 1.0 gives 0.8, which rounds to 1, so the
    ' zoom becomes 0.8. A zoom of 0.5 gives 0.4, which rounds to 0, so the zoom is set to 0.2.
    Dim newZoom As Integer = ContentBox.ZoomFactor - (ContentBox.ZoomFactor / 5)
    If newZoom <= 0.2 Then
      ContentBox.ZoomFactor = 0.2
    Else
      ContentBox.ZoomFactor -= (ContentBox.ZoomFactor / 5)
    End If
  End Sub
  ''' <summary>表示固定</summary>
  Private Sub LockItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles LockItem.Click
    ' NoteMenu_Opened relabels this item to show which way the next click will toggle.
    If CloseBox.Visible = True Then
      CloseBox.Visible = False
    Else
      CloseBox.Visible = True
    End If
  End Sub
  ''' <summary>見出し編集</summary>
  Private Sub HeadingEditItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles HeadingEditItem.Click
    Dim dlg As New ValueEditForm
    dlg.Confirmed = False
    dlg.SetInitialValue(TitleLabel.Text, 50)
    dlg.ShowDialog()

    ' The new heading goes only into the label and the layout record, and only when the dialog
    ' reports confirmation.
    If dlg.Confirmed Then
      TitleLabel.Text = dlg.EditedValue
      CurrentNote.Title = TitleLabel.Text
    End If
    ' Disposed explicitly because a form shown with ShowDialog is not disposed when it closes.
    dlg.Dispose()
  End Sub
  Private Sub NoteMenu_Opened(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles NoteMenu.Opened
    ' Captions show the action the click will take, based on the current CloseBox and MoveBox
    ' visibility.
    If CloseBox.Visible = True Then
      LockItem.Text = "表示ロック"
    Else
      LockItem.Text = "表示ロック解除"
    End If
    If MoveBox.Visible = True Then
      Me.SizeLockItem.Text = "サイズ・位置固定"
    Else
      Me.SizeLockItem.Text = "サイズ・位置固定解除"
    End If
  End Sub
  Private Sub TocGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
    Handles TocGrid.CellClick
    If TocGrid.CurrentCell Is Nothing Then Exit Sub
    Dim rowIndex As Integer = TocGrid.CurrentCell.RowIndex
    ' Column 1 holds the page number as text. Heading rows leave it empty and do not navigate.
    If TocGrid.Rows(rowIndex).Cells(1).Value Is Nothing Then Exit Sub
    If TocGrid.Rows(rowIndex).Cells(1).Value = "" Then Exit Sub
    ''  メモ本文へジャンプ
    Dim pageText As String = TocGrid.Rows(rowIndex).Cells(1).Value.ToString
    ' CInt throws if the cell holds non-numeric text.
    My.Forms.MainForm.ShowPage(CInt(pageText))
    My.Forms.MainForm.Activate()
    ' Keeps the main memo's selection visible even though focus returns to the grid on the next
    ' line.
    My.Forms.MainForm.MemoBox.HideSelection = False
    Me.TocGrid.Focus()
  End Sub
  Private Sub TocGrid_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles TocGrid.MouseMove
    Me.Cursor = Cursors.Default
  End Sub
  ''' <summary>ブロック移動（デフォルトは非表示）</summary>
  Private Sub SizeLockItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles SizeLockItem.Click

    If MoveBox.Visible = True Then
      MoveBox.Visible = False
    Else
      MoveBox.Visible = True
    End If
  End Sub
  Private Sub ContentBox_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ContentBox.SelectionChanged
    ' A single selected embedded object is deselected and the caret is moved past it, so a click
    ' cannot leave an object selected on its own.
    If ContentBox.SelectionLength = 1 Then
      If ContentBox.SelectionType = RichTextBoxSelectionTypes.Object Then
        ContentBox.SelectionLength = 0
        ContentBox.SelectionStart = ContentBox.SelectionStart + 1
      End If
    End If
  End Sub
  Private Sub BottomPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
   Handles BottomPanel.MouseMove
    Me.Cursor = Cursors.Default
  End Sub

#End Region

#Region "グリッドイベント"

  Private Sub TocGrid_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles TocGrid.CurrentCellChanged
    ' Same navigation as CellClick, so arrow-key moves in the grid also open pages once loading
    ' has finished.
    If _isLoading = True Then
      Return
    End If
    If TocGrid.CurrentCell Is Nothing Then Exit Sub
    Dim rowIndex As Integer = TocGrid.CurrentCell.RowIndex
    If TocGrid.Rows(rowIndex).Cells(1).Value Is Nothing Then Exit Sub
    If TocGrid.Rows(rowIndex).Cells(1).Value = "" Then Exit Sub
    ''  メモ本文へジャンプ
    Dim pageText As String = TocGrid.Rows(rowIndex).Cells(1).Value.ToString
    My.Forms.MainForm.ShowPage(CInt(pageText))
    My.Forms.MainForm.Activate()
    My.Forms.MainForm.MemoBox.HideSelection = False
    Me.TocGrid.Focus()
  End Sub
  Private Sub TocGrid_RowPrePaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs) _
   Handles TocGrid.RowPrePaint
    ' Removes the focus rectangle from the row paint steps, leaving only the selection highlight.
    e.PaintParts = e.PaintParts And Not DataGridViewPaintParts.Focus '選択時の四角のマークを外す
  End Sub

  ''' <summary>行更新</summary>
  Public Sub UpdateGridTitle(ByVal page As Integer, ByVal title As String)
    ' Rows are scanned from the bottom. The loop stops at the first row for this page whose title
    ' differs, after updating it. Rows with an empty page cell (headings) are skipped.
    For i As Integer = Me.TocGrid.RowCount - 1 To 0 Step -1
      ' AndAlso means CInt is reached only for rows with a page number.
      If CStr(Me.TocGrid.Item(1, i).Value) <> "" AndAlso page = CInt(Me.TocGrid.Item(1, i).Value) Then
        Dim current As Object = Me.TocGrid.Item(0, i).Value.ToString
        If title.Equals(current) = False Then
          Me.TocGrid.Item(0, i).Value = title
          Exit For
        End If
      End If
    Next
  End Sub
  ''' <summary>行存在チェック</summary>
  Public Function HasGridEntry(ByVal page As Integer) As Boolean
    For i As Integer = 0 To Me.TocGrid.RowCount - 1
      ' Empty page cells (Nothing or "") are skipped before CInt, which would fail on them.
      If CStr(Me.TocGrid.Item(1, i).Value) <> "" Then
        If page = CInt(Me.TocGrid.Item(1, i).Value) Then
          Return True
        End If
      End If
    Next
    ' Also the result for an empty grid.
    Return False
  End Function
#End Region

#Region "リサイズ"
  ''' <summary>
  ''' 角の丸いフォームにする
  ''' </summary>
  Private Sub StickyNoteForm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.SizeChanged
    Dim formHeight As Integer
    Dim side As Integer
    Dim diameter As Integer
    ' CornerDesign 0 or an unknown value leaves the window's current region in place. Designs 1 to
    ' 3 give corner radii of 0.5, 4 and 8 pixels.
    Select Case PageCache.NoteSettings.CornerDesign
      Case 0 : Return
      Case 1 : side = 1 : diameter = 1
      Case 2 : side = 4 : diameter = 8
      Case 3 : side = 8 : diameter = 16
      Case Else : Return
    End Select
    ' Each corner square lies under the full rectangle and contains its quarter pie. With the
    ' path's default alternate fill, points covered an even number of times are left out, so each
    ' square minus its pie is cut away. For example, with design 2, a radius-4 arc centred 4
    ' pixels in from each corner rounds the window.
    Dim path As New GraphicsPath()
    Dim formWidth As Integer = Width
    formHeight = Height

    '右下の四角
    path.AddRectangle(New Rectangle(formWidth - side, formHeight - side, side, side))

    '右下の扇
    path.AddPie(formWidth - diameter, formHeight - diameter, diameter, diameter, 0, 90)

    '左下の扇
    path.AddPie(0, formHeight - diameter, diameter, diameter, 90, 90)

    '左下の四角
    path.AddRectangle(New Rectangle(0, formHeight - side, side, side))

    '左上の四角
    path.AddRectangle(New Rectangle(0, 0, side, side))

    '左上の扇
    path.AddPie(0, 0, diameter, diameter, 180, 90)

    '右上の扇
    path.AddPie(formWidth - diameter, 0, diameter, diameter, 270, 90)

    '右上の四角
    path.AddRectangle(New Rectangle(formWidth - side, 0, side, side))
    '全体を塗る
    path.AddRectangle(New Rectangle(0, 0, formWidth, formHeight))

    'フォームの領域を変更する
    Dim oldRegion As Region = Region
    Region = New Region(path)
    path.Dispose()
    ' The old region is disposed only after the new one is assigned, so the form never holds a
    ' disposed region.
    If oldRegion IsNot Nothing Then oldRegion.Dispose()
    ' Repaints so the new outline shows straight away.
    Refresh()
  End Sub
#End Region
End Class
End Namespace
