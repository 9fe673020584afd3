Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StickyNoteForm
  Inherits System.Windows.Forms.Form

  'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Windows フォーム デザイナで必要です。
  Private components As System.ComponentModel.IContainer

  'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
  'Windows フォーム デザイナを使用して変更できます。  
  'コード エディタを使って変更しないでください。
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StickyNoteForm))
    Me.FusenLayout = New System.Windows.Forms.TableLayoutPanel
    Me.TitleLayout = New System.Windows.Forms.TableLayoutPanel
    Me.TitleLabel = New System.Windows.Forms.Label
    Me.ColorPanel = New System.Windows.Forms.Panel
    Me.ColorBox = New System.Windows.Forms.PictureBox
    Me.CloseBox = New System.Windows.Forms.PictureBox
    Me.MoveBox = New System.Windows.Forms.PictureBox
    Me.AttachBox = New System.Windows.Forms.PictureBox
    Me.LineBox = New System.Windows.Forms.PictureBox
    Me.NoteMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.SelectAllItem = New System.Windows.Forms.ToolStripMenuItem
    Me.CopyItem = New System.Windows.Forms.ToolStripMenuItem
    Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator
    Me.ZoomInItem = New System.Windows.Forms.ToolStripMenuItem
    Me.ZoomOutItem = New System.Windows.Forms.ToolStripMenuItem
    Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator
    Me.LockItem = New System.Windows.Forms.ToolStripMenuItem
    Me.SizeLockItem = New System.Windows.Forms.ToolStripMenuItem
    Me.ThirdSeparator = New System.Windows.Forms.ToolStripSeparator
    Me.HeadingEditItem = New System.Windows.Forms.ToolStripMenuItem
    Me.ContentBox = New System.Windows.Forms.RichTextBox
    Me.BottomPanel = New System.Windows.Forms.Panel
    Me.TocGrid = New AutoWidthGrid
    Me.ValueColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.PageColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.FusenLayout.SuspendLayout()
    Me.TitleLayout.SuspendLayout()
    Me.ColorPanel.SuspendLayout()
    CType(Me.ColorBox, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CloseBox, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.MoveBox, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.AttachBox, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LineBox, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.NoteMenu.SuspendLayout()
    Me.BottomPanel.SuspendLayout()
    CType(Me.TocGrid, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'FusenLayout
    '
    Me.FusenLayout.BackColor = System.Drawing.SystemColors.ActiveCaption
    Me.FusenLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.FusenLayout.CausesValidation = False
    Me.FusenLayout.ColumnCount = 1
    Me.FusenLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
    Me.FusenLayout.Controls.Add(Me.TitleLayout, 0, 0)
    Me.FusenLayout.Controls.Add(Me.LineBox, 0, 1)
    Me.FusenLayout.Dock = System.Windows.Forms.DockStyle.Top
    Me.FusenLayout.Location = New System.Drawing.Point(6, 3)
    Me.FusenLayout.Margin = New System.Windows.Forms.Padding(0)
    Me.FusenLayout.Name = "tlpFusen"
    Me.FusenLayout.RowCount = 3
    Me.FusenLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
    Me.FusenLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 1.0!))
    Me.FusenLayout.RowStyles.Add(New System.Windows.Forms.RowStyle)
    Me.FusenLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.FusenLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.FusenLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.FusenLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.FusenLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.FusenLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.FusenLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.FusenLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.FusenLayout.Size = New System.Drawing.Size(138, 18)
    Me.FusenLayout.TabIndex = 1
    '
    'TitleLayout
    '
    Me.TitleLayout.BackColor = System.Drawing.Color.Transparent
    Me.TitleLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.TitleLayout.CausesValidation = False
    Me.TitleLayout.ColumnCount = 5
    Me.TitleLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TitleLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
    Me.TitleLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
    Me.TitleLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
    Me.TitleLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
    Me.TitleLayout.Controls.Add(Me.TitleLabel, 0, 0)
    Me.TitleLayout.Controls.Add(Me.ColorPanel, 2, 0)
    Me.TitleLayout.Controls.Add(Me.CloseBox, 4, 0)
    Me.TitleLayout.Controls.Add(Me.MoveBox, 1, 0)
    Me.TitleLayout.Controls.Add(Me.AttachBox, 3, 0)
    Me.TitleLayout.Dock = System.Windows.Forms.DockStyle.Top
    Me.TitleLayout.Location = New System.Drawing.Point(0, 0)
    Me.TitleLayout.Margin = New System.Windows.Forms.Padding(0)
    Me.TitleLayout.Name = "TableLayoutPanel1"
    Me.TitleLayout.RowCount = 1
    Me.TitleLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
    Me.TitleLayout.Size = New System.Drawing.Size(138, 17)
    Me.TitleLayout.TabIndex = 3
    '
    'TitleLabel
    '
    Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
    Me.TitleLabel.CausesValidation = False
    Me.TitleLabel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TitleLabel.ForeColor = System.Drawing.Color.White
    Me.TitleLabel.Location = New System.Drawing.Point(0, 2)
    Me.TitleLabel.Margin = New System.Windows.Forms.Padding(0, 2, 3, 0)
    Me.TitleLabel.Name = "Label1"
    Me.TitleLabel.Size = New System.Drawing.Size(64, 15)
    Me.TitleLabel.TabIndex = 0
    '
    'ColorPanel
    '
    Me.ColorPanel.CausesValidation = False
    Me.ColorPanel.Controls.Add(Me.ColorBox)
    Me.ColorPanel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.ColorPanel.Location = New System.Drawing.Point(84, 0)
    Me.ColorPanel.Margin = New System.Windows.Forms.Padding(0)
    Me.ColorPanel.Name = "Panel1"
    Me.ColorPanel.Size = New System.Drawing.Size(19, 17)
    Me.ColorPanel.TabIndex = 4
    '
    'ColorBox
    '
    Me.ColorBox.Dock = System.Windows.Forms.DockStyle.Fill
    Me.ColorBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.ColorBox.Location = New System.Drawing.Point(0, 0)
    Me.ColorBox.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
    Me.ColorBox.Name = "PictureBox1"
    Me.ColorBox.Size = New System.Drawing.Size(19, 17)
    Me.ColorBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
    Me.ColorBox.TabIndex = 6
    Me.ColorBox.TabStop = False
    '
    'CloseBox
    '
    Me.CloseBox.Dock = System.Windows.Forms.DockStyle.Fill
    Me.CloseBox.Image = CType(resources.GetObject("PicDelete.Image"), System.Drawing.Image)
    Me.CloseBox.Location = New System.Drawing.Point(122, 0)
    Me.CloseBox.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
    Me.CloseBox.Name = "PicDelete"
    Me.CloseBox.Size = New System.Drawing.Size(14, 17)
    Me.CloseBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
    Me.CloseBox.TabIndex = 7
    Me.CloseBox.TabStop = False
    '
    'MoveBox
    '
    Me.MoveBox.Dock = System.Windows.Forms.DockStyle.Fill
    Me.MoveBox.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
    Me.MoveBox.Location = New System.Drawing.Point(67, 0)
    Me.MoveBox.Margin = New System.Windows.Forms.Padding(0)
    Me.MoveBox.Name = "PictureBox3"
    Me.MoveBox.Size = New System.Drawing.Size(17, 17)
    Me.MoveBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
    Me.MoveBox.TabIndex = 6
    Me.MoveBox.TabStop = False
    '
    'AttachBox
    '
    Me.AttachBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.AttachBox.Dock = System.Windows.Forms.DockStyle.Fill
    Me.AttachBox.Image = CType(resources.GetObject("PicTenpu.Image"), System.Drawing.Image)
    Me.AttachBox.Location = New System.Drawing.Point(103, 0)
    Me.AttachBox.Margin = New System.Windows.Forms.Padding(0)
    Me.AttachBox.Name = "PicTenpu"
    Me.AttachBox.Size = New System.Drawing.Size(19, 17)
    Me.AttachBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
    Me.AttachBox.TabIndex = 8
    Me.AttachBox.TabStop = False
    '
    'LineBox
    '
    Me.LineBox.BackColor = System.Drawing.Color.Black
    Me.LineBox.Dock = System.Windows.Forms.DockStyle.Fill
    Me.LineBox.Location = New System.Drawing.Point(0, 17)
    Me.LineBox.Margin = New System.Windows.Forms.Padding(0)
    Me.LineBox.Name = "PicLine"
    Me.LineBox.Size = New System.Drawing.Size(138, 1)
    Me.LineBox.TabIndex = 4
    Me.LineBox.TabStop = False
    '
    'NoteMenu
    '
    Me.NoteMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllItem, Me.CopyItem, Me.FirstSeparator, Me.ZoomInItem, Me.ZoomOutItem, Me.SecondSeparator, Me.LockItem, Me.SizeLockItem, Me.ThirdSeparator, Me.HeadingEditItem})
    Me.NoteMenu.Name = "ContextMenuStrip1"
    Me.NoteMenu.ShowImageMargin = False
    Me.NoteMenu.Size = New System.Drawing.Size(166, 176)
    '
    'SelectAllItem
    '
    Me.SelectAllItem.Name = "全て選択ToolStripMenuItem"
    Me.SelectAllItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
    Me.SelectAllItem.Size = New System.Drawing.Size(165, 22)
    Me.SelectAllItem.Text = "全て選択"
    '
    'CopyItem
    '
    Me.CopyItem.Name = "コピーToolStripMenuItem"
    Me.CopyItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
    Me.CopyItem.Size = New System.Drawing.Size(165, 22)
    Me.CopyItem.Text = "コピー"
    '
    'FirstSeparator
    '
    Me.FirstSeparator.Name = "ToolStripSeparator1"
    Me.FirstSeparator.Size = New System.Drawing.Size(162, 6)
    '
    'ZoomInItem
    '
    Me.ZoomInItem.Name = "ZOOMToolStripMenuItem"
    Me.ZoomInItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
    Me.ZoomInItem.Size = New System.Drawing.Size(165, 22)
    Me.ZoomInItem.Text = "ZOOM（+）"
    '
    'ZoomOutItem
    '
    Me.ZoomOutItem.Name = "ZOOMToolStripMenuItem1"
    Me.ZoomOutItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
    Me.ZoomOutItem.Size = New System.Drawing.Size(165, 22)
    Me.ZoomOutItem.Text = "ZOOM（-）"
    '
    'SecondSeparator
    '
    Me.SecondSeparator.Name = "ToolStripSeparator2"
    Me.SecondSeparator.Size = New System.Drawing.Size(162, 6)
    '
    'LockItem
    '
    Me.LockItem.Name = "表示ロックToolStripMenuItem"
    Me.LockItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
    Me.LockItem.Size = New System.Drawing.Size(165, 22)
    Me.LockItem.Text = "表示ロック"
    '
    'SizeLockItem
    '
    Me.SizeLockItem.Name = "ToolStripMenuItem1"
    Me.SizeLockItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
    Me.SizeLockItem.Size = New System.Drawing.Size(165, 22)
    Me.SizeLockItem.Text = "サイズ・位置固定"
    '
    'ThirdSeparator
    '
    Me.ThirdSeparator.Name = "ToolStripSeparator3"
    Me.ThirdSeparator.Size = New System.Drawing.Size(162, 6)
    '
    'HeadingEditItem
    '
    Me.HeadingEditItem.Name = "見出し編集ToolStripMenuItem"
    Me.HeadingEditItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
    Me.HeadingEditItem.Size = New System.Drawing.Size(165, 22)
    Me.HeadingEditItem.Text = "見出し編集"
    '
    'ContentBox
    '
    Me.ContentBox.BackColor = System.Drawing.Color.White
    Me.ContentBox.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.ContentBox.CausesValidation = False
    Me.ContentBox.Location = New System.Drawing.Point(4, 4)
    Me.ContentBox.Margin = New System.Windows.Forms.Padding(0)
    Me.ContentBox.Name = "txtNAIYOU"
    Me.ContentBox.ReadOnly = True
    Me.ContentBox.Size = New System.Drawing.Size(30, 16)
    Me.ContentBox.TabIndex = 2
    Me.ContentBox.TabStop = False
    Me.ContentBox.Text = ""
    '
    'BottomPanel
    '
    Me.BottomPanel.CausesValidation = False
    Me.BottomPanel.Controls.Add(Me.TocGrid)
    Me.BottomPanel.Controls.Add(Me.ContentBox)
    Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.BottomPanel.Location = New System.Drawing.Point(6, 21)
    Me.BottomPanel.Margin = New System.Windows.Forms.Padding(0)
    Me.BottomPanel.Name = "Panel2"
    Me.BottomPanel.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
    Me.BottomPanel.Size = New System.Drawing.Size(138, 31)
    Me.BottomPanel.TabIndex = 57
    '
    'TocGrid
    '
    Me.TocGrid.AllowUserToAddRows = False
    Me.TocGrid.AllowUserToDeleteRows = False
    Me.TocGrid.AllowUserToResizeColumns = False
    Me.TocGrid.AllowUserToResizeRows = False
    Me.TocGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.TocGrid.CausesValidation = False
    Me.TocGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    Me.TocGrid.ColumnHeadersVisible = False
    Me.TocGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ValueColumn, Me.PageColumn})
    Me.TocGrid.EnableHeadersVisualStyles = False
    Me.TocGrid.Location = New System.Drawing.Point(37, 4)
    Me.TocGrid.Margin = New System.Windows.Forms.Padding(0)
    Me.TocGrid.MultiSelect = False
    Me.TocGrid.Name = "Grd_Mokuji"
    Me.TocGrid.ReadOnly = True
    Me.TocGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
    Me.TocGrid.RowHeadersVisible = False
    Me.TocGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
    Me.TocGrid.RowTemplate.Height = 19
    Me.TocGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.TocGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.TocGrid.ShowCellErrors = False
    Me.TocGrid.ShowCellToolTips = False
    Me.TocGrid.ShowEditingIcon = False
    Me.TocGrid.ShowRowErrors = False
    Me.TocGrid.Size = New System.Drawing.Size(28, 16)
    Me.TocGrid.TabIndex = 3
    Me.TocGrid.TabStop = False
    '
    'ValueColumn
    '
    Me.ValueColumn.HeaderText = "内容"
    Me.ValueColumn.Name = "MoValue"
    Me.ValueColumn.ReadOnly = True
    Me.ValueColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.ValueColumn.Width = 5
    '
    'PageColumn
    '
    Me.PageColumn.HeaderText = "ページ"
    Me.PageColumn.Name = "MoPage"
    Me.PageColumn.ReadOnly = True
    Me.PageColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.PageColumn.Width = 50
    '
    'StickyNoteForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
    Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.ClientSize = New System.Drawing.Size(150, 55)
    Me.ControlBox = False
    Me.Controls.Add(Me.BottomPanel)
    Me.Controls.Add(Me.FusenLayout)
    Me.DoubleBuffered = True
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.MaximizeBox = False
    Me.MaximumSize = New System.Drawing.Size(1200, 930)
    Me.MinimizeBox = False
    Me.MinimumSize = New System.Drawing.Size(150, 55)
    Me.Name = "FrmFusen"
    Me.Padding = New System.Windows.Forms.Padding(6, 3, 6, 3)
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.FusenLayout.ResumeLayout(False)
    Me.TitleLayout.ResumeLayout(False)
    Me.ColorPanel.ResumeLayout(False)
    CType(Me.ColorBox, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CloseBox, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.MoveBox, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.AttachBox, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LineBox, System.ComponentModel.ISupportInitialize).EndInit()
    Me.NoteMenu.ResumeLayout(False)
    Me.BottomPanel.ResumeLayout(False)
    CType(Me.TocGrid, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents FusenLayout As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents TitleLayout As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents TitleLabel As System.Windows.Forms.Label
  Friend WithEvents ColorPanel As System.Windows.Forms.Panel
  Friend WithEvents MoveBox As System.Windows.Forms.PictureBox
  Friend WithEvents LineBox As System.Windows.Forms.PictureBox
  Friend WithEvents NoteMenu As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents SelectAllItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents CopyItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ColorBox As System.Windows.Forms.PictureBox
  Friend WithEvents AttachBox As System.Windows.Forms.PictureBox
  Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ZoomInItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ZoomOutItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents LockItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirdSeparator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents HeadingEditItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ContentBox As System.Windows.Forms.RichTextBox
  Friend WithEvents BottomPanel As System.Windows.Forms.Panel
  Friend WithEvents TocGrid As AutoWidthGrid
  Friend WithEvents ValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents PageColumn As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents SizeLockItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents CloseBox As System.Windows.Forms.PictureBox
End Class
End Namespace
