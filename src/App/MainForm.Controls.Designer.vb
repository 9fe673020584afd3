Namespace App
Partial Class MainForm
    Inherits MouldingForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.CategoryToggleButton = New ButtonControls.ShapedHoverButton
        Me.NavigationPanel = New System.Windows.Forms.Panel
        Me.ContentsButton = New ButtonControls.BackgroundImageButton
        Me.PreviousPageButton = New ButtonControls.BackgroundImageButton
        Me.NextPageButton = New ButtonControls.BackgroundImageButton
        Me.LastPageButton = New ButtonControls.BackgroundImageButton
        Me.PageNumberBox = New System.Windows.Forms.TextBox
        Me.WriteLamp = New System.Windows.Forms.Label
        Me.AttachmentLayout = New System.Windows.Forms.TableLayoutPanel
        Me.AttachmentFolderPanel = New System.Windows.Forms.Panel
        Me.AttachmentFolderButton = New ButtonControls.DimmableImageButton
        Me.AttachmentList = New System.Windows.Forms.ListBox
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.IndexTabMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditTabMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.RemoveTabMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArrangeTabsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabColorMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MemoBox = New PrintableRichTextBox
        Me.NavigationLayout = New System.Windows.Forms.TableLayoutPanel
        Me.FormatToolbarPanel = New System.Windows.Forms.Panel
        Me.CategoryComboBox = New System.Windows.Forms.ComboBox
        Me.MarkerColorButton = New ButtonControls.ShadedButton
        Me.MarkerButton = New ButtonControls.ShadedButton
        Me.ClearMarkerButton = New ButtonControls.ShadedButton
        Me.DeleteMemoButton = New ButtonControls.DimmableImageButton
        Me.AlignRightButton = New ButtonControls.DimmableImageButton
        Me.AlignCenterButton = New ButtonControls.DimmableImageButton
        Me.AlignLeftButton = New ButtonControls.DimmableImageButton
        Me.FontButton = New ButtonControls.DimmableImageButton
        Me.MarkerColorFrame = New System.Windows.Forms.PictureBox
        Me.MarkerFrame = New System.Windows.Forms.PictureBox
        Me.ClearMarkerFrame = New System.Windows.Forms.PictureBox
        Me.CommandPanel = New System.Windows.Forms.Panel
        Me.ReadLamp = New System.Windows.Forms.Label
        Me.ToggleIndexTabButton = New ButtonControls.ImageButton
        Me.SearchButton = New ButtonControls.ImageButton
        Me.SettingsButton = New ButtonControls.ImageButton
        Me.HelpFileButton = New ButtonControls.ImageButton
        Me.CloseButton = New ButtonControls.ImageButton
        Me.MemoMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NoteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.MemoCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MemoCutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MemoPasteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MemoSelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MemoUndoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ZoomInMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomOutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.PageSetupMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.InsertDateMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Template1MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Template2MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Template3MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Template4MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Template5MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MemoFrame = New System.Windows.Forms.PictureBox
        Me.PrintOptionsDialog = New System.Windows.Forms.PrintDialog
        Me.PrintJob = New System.Drawing.Printing.PrintDocument
        Me.PreviewDialog = New System.Windows.Forms.PrintPreviewDialog
        Me.PageLayoutDialog = New System.Windows.Forms.PageSetupDialog
        Me.AttachmentMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteAttachmentMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Help = New System.Windows.Forms.HelpProvider
        Me.ContentsGrid = New AutoWidthGrid
        Me.TitleColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PageColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContentsGridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GridNoteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GridLockMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.GridCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GridCutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GridPasteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.PasteFirstLineMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteAllFirstLinesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ScratchRichTextBox = New System.Windows.Forms.RichTextBox
        Me.Tips = New System.Windows.Forms.ToolTip(Me.components)
        Me.NavigationPanel.SuspendLayout()
        Me.AttachmentLayout.SuspendLayout()
        Me.AttachmentFolderPanel.SuspendLayout()
        Me.IndexTabMenu.SuspendLayout()
        Me.NavigationLayout.SuspendLayout()
        Me.FormatToolbarPanel.SuspendLayout()
        CType(Me.MarkerColorFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarkerFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClearMarkerFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CommandPanel.SuspendLayout()
        Me.MemoMenu.SuspendLayout()
        CType(Me.MemoFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AttachmentMenu.SuspendLayout()
        CType(Me.ContentsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentsGridMenu.SuspendLayout()
        Me.SuspendLayout()
        'CategoryToggleButton
        Me.CategoryToggleButton.BackgroundImage = Global.Properties.ImageResources.Switch
        Me.CategoryToggleButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CategoryToggleButton.Location = New System.Drawing.Point(-1, 1)
        Me.CategoryToggleButton.Name = "ChengeBtn"
        Me.CategoryToggleButton.Size = New System.Drawing.Size(17, 17)
        Me.CategoryToggleButton.TabIndex = 42
        Me.CategoryToggleButton.Text = "OwnerDrawButton41"
        Me.CategoryToggleButton.UseVisualStyleBackColor = True
        'NavigationPanel
        Me.NavigationPanel.CausesValidation = False
        Me.NavigationPanel.Controls.Add(Me.ContentsButton)
        Me.NavigationPanel.Controls.Add(Me.PreviousPageButton)
        Me.NavigationPanel.Controls.Add(Me.NextPageButton)
        Me.NavigationPanel.Controls.Add(Me.LastPageButton)
        Me.NavigationPanel.Controls.Add(Me.PageNumberBox)
        Me.NavigationPanel.Location = New System.Drawing.Point(2, 0)
        Me.NavigationPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.NavigationPanel.Name = "Panel2"
        Me.NavigationPanel.Size = New System.Drawing.Size(200, 22)
        Me.NavigationPanel.TabIndex = 50
        'ContentsButton
        Me.ContentsButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ContentsButton.BackgroundImage = Global.Properties.ImageResources.FastLeft
        Me.ContentsButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ContentsButton.CausesValidation = False
        Me.ContentsButton.Location = New System.Drawing.Point(0, 0)
        Me.ContentsButton.Name = "OwnerDrawButton24"
        Me.ContentsButton.Size = New System.Drawing.Size(32, 21)
        Me.ContentsButton.TabIndex = 4
        Me.ContentsButton.TabStop = False
        Me.ContentsButton.UseVisualStyleBackColor = True
        'PreviousPageButton
        Me.PreviousPageButton.BackgroundImage = Global.Properties.ImageResources.Left
        Me.PreviousPageButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PreviousPageButton.CausesValidation = False
        Me.PreviousPageButton.Location = New System.Drawing.Point(35, 0)
        Me.PreviousPageButton.Name = "OwnerDrawButton2"
        Me.PreviousPageButton.Size = New System.Drawing.Size(32, 21)
        Me.PreviousPageButton.TabIndex = 5
        Me.PreviousPageButton.TabStop = False
        Me.PreviousPageButton.UseVisualStyleBackColor = True
        'NextPageButton
        Me.NextPageButton.BackgroundImage = Global.Properties.ImageResources.Right
        Me.NextPageButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.NextPageButton.CausesValidation = False
        Me.NextPageButton.Location = New System.Drawing.Point(133, 0)
        Me.NextPageButton.Name = "OwnerDrawButton1"
        Me.NextPageButton.Size = New System.Drawing.Size(32, 21)
        Me.NextPageButton.TabIndex = 7
        Me.NextPageButton.TabStop = False
        Me.NextPageButton.UseVisualStyleBackColor = True
        'LastPageButton
        Me.LastPageButton.BackgroundImage = Global.Properties.ImageResources.FastRight
        Me.LastPageButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.LastPageButton.CausesValidation = False
        Me.LastPageButton.Location = New System.Drawing.Point(168, 0)
        Me.LastPageButton.Name = "OwnerDrawButton25"
        Me.LastPageButton.Size = New System.Drawing.Size(32, 21)
        Me.LastPageButton.TabIndex = 8
        Me.LastPageButton.TabStop = False
        Me.LastPageButton.UseVisualStyleBackColor = True
        'PageNumberBox
        Me.PageNumberBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PageNumberBox.CausesValidation = False
        Me.PageNumberBox.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.PageNumberBox.Location = New System.Drawing.Point(75, 5)
        Me.PageNumberBox.MaxLength = 5
        Me.PageNumberBox.Name = "txtPage"
        Me.PageNumberBox.Size = New System.Drawing.Size(51, 12)
        Me.PageNumberBox.TabIndex = 6
        Me.PageNumberBox.TabStop = False
        Me.PageNumberBox.Text = "1"
        Me.PageNumberBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'WriteLamp
        Me.WriteLamp.BackColor = System.Drawing.Color.OrangeRed
        Me.WriteLamp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.WriteLamp.Location = New System.Drawing.Point(101, 10)
        Me.WriteLamp.Name = "WriteRamp"
        Me.WriteLamp.Size = New System.Drawing.Size(3, 3)
        Me.WriteLamp.TabIndex = 9
        Me.WriteLamp.Visible = False
        'AttachmentLayout
        Me.AttachmentLayout.CausesValidation = False
        Me.AttachmentLayout.ColumnCount = 2
        Me.AttachmentLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.AttachmentLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.AttachmentLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.AttachmentLayout.Controls.Add(Me.AttachmentFolderPanel, 1, 0)
        Me.AttachmentLayout.Controls.Add(Me.AttachmentList, 0, 0)
        Me.AttachmentLayout.Location = New System.Drawing.Point(24, 267)
        Me.AttachmentLayout.Margin = New System.Windows.Forms.Padding(2, 0, 1, 3)
        Me.AttachmentLayout.Name = "TableLayoutPanel3"
        Me.AttachmentLayout.RowCount = 1
        Me.AttachmentLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.AttachmentLayout.Size = New System.Drawing.Size(200, 39)
        Me.AttachmentLayout.TabIndex = 16
        Me.AttachmentLayout.Visible = False
        'AttachmentFolderPanel
        Me.AttachmentFolderPanel.BackColor = System.Drawing.Color.Transparent
        Me.AttachmentFolderPanel.CausesValidation = False
        Me.AttachmentFolderPanel.Controls.Add(Me.AttachmentFolderButton)
        Me.AttachmentFolderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AttachmentFolderPanel.Location = New System.Drawing.Point(167, 3)
        Me.AttachmentFolderPanel.Margin = New System.Windows.Forms.Padding(2, 3, 6, 3)
        Me.AttachmentFolderPanel.Name = "Panel6"
        Me.AttachmentFolderPanel.Size = New System.Drawing.Size(27, 33)
        Me.AttachmentFolderPanel.TabIndex = 22
        'AttachmentFolderButton
        Me.AttachmentFolderButton.BackgroundImage = Global.Properties.ImageResources.Folder
        Me.AttachmentFolderButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.AttachmentFolderButton.CausesValidation = False
        Me.AttachmentFolderButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AttachmentFolderButton.Location = New System.Drawing.Point(4, 4)
        Me.AttachmentFolderButton.Name = "PictureBox1"
        Me.AttachmentFolderButton.Size = New System.Drawing.Size(16, 16)
        Me.AttachmentFolderButton.TabIndex = 0
        Me.AttachmentFolderButton.TabStop = False
        Me.AttachmentFolderButton.UseVisualStyleBackColor = True
        'AttachmentList
        Me.AttachmentList.AllowDrop = True
        Me.AttachmentList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AttachmentList.CausesValidation = False
        Me.AttachmentList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AttachmentList.FormattingEnabled = True
        Me.AttachmentList.ItemHeight = 12
        Me.AttachmentList.Location = New System.Drawing.Point(0, 0)
        Me.AttachmentList.Margin = New System.Windows.Forms.Padding(0)
        Me.AttachmentList.Name = "ListTenpu"
        Me.AttachmentList.Size = New System.Drawing.Size(165, 38)
        Me.AttachmentList.TabIndex = 3
        'IndexTabMenu
        Me.IndexTabMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditTabMenuItem, Me.TabMenuSeparator, Me.RemoveTabMenuItem, Me.ArrangeTabsMenuItem, Me.TabColorMenuItem})
        Me.IndexTabMenu.Name = "ContextMenuStrip1"
        Me.IndexTabMenu.ShowImageMargin = False
        Me.IndexTabMenu.Size = New System.Drawing.Size(92, 98)
        'EditTabMenuItem
        Me.EditTabMenuItem.Name = "CmsIndexItem1"
        Me.EditTabMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.EditTabMenuItem.Text = "編集"
        'TabMenuSeparator
        Me.TabMenuSeparator.Name = "ToolStripSeparator1"
        Me.TabMenuSeparator.Size = New System.Drawing.Size(88, 6)
        'RemoveTabMenuItem
        Me.RemoveTabMenuItem.Name = "はがすToolStripMenuItem"
        Me.RemoveTabMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.RemoveTabMenuItem.Text = "はがす"
        'ArrangeTabsMenuItem
        Me.ArrangeTabsMenuItem.Name = "整列ToolStripMenuItem"
        Me.ArrangeTabsMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.ArrangeTabsMenuItem.Text = "整列"
        'TabColorMenuItem
        Me.TabColorMenuItem.Name = "色の設定ToolStripMenuItem1"
        Me.TabColorMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.TabColorMenuItem.Text = "色の設定"
        'MemoBox
        Me.MemoBox.AcceptsTab = True
        Me.MemoBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MemoBox.CausesValidation = False
        Me.MemoBox.EnableAutoDragDrop = True
        Me.MemoBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.MemoBox.Location = New System.Drawing.Point(24, 55)
        Me.MemoBox.Margin = New System.Windows.Forms.Padding(10)
        Me.MemoBox.MaxLength = 1000000
        Me.MemoBox.Name = "txtNAIYOU"
        Me.MemoBox.Size = New System.Drawing.Size(199, 210)
        Me.MemoBox.TabIndex = 0
        Me.MemoBox.Text = ""
        'NavigationLayout
        Me.NavigationLayout.CausesValidation = False
        Me.NavigationLayout.ColumnCount = 3
        Me.NavigationLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.NavigationLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.NavigationLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.NavigationLayout.Controls.Add(Me.NavigationPanel, 1, 0)
        Me.NavigationLayout.Location = New System.Drawing.Point(22, 312)
        Me.NavigationLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.NavigationLayout.Name = "TableLayoutPanel1"
        Me.NavigationLayout.RowCount = 1
        Me.NavigationLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.NavigationLayout.Size = New System.Drawing.Size(204, 22)
        Me.NavigationLayout.TabIndex = 50
        'FormatToolbarPanel
        Me.FormatToolbarPanel.CausesValidation = False
        Me.FormatToolbarPanel.Controls.Add(Me.CategoryComboBox)
        Me.FormatToolbarPanel.Controls.Add(Me.MarkerColorButton)
        Me.FormatToolbarPanel.Controls.Add(Me.MarkerButton)
        Me.FormatToolbarPanel.Controls.Add(Me.ClearMarkerButton)
        Me.FormatToolbarPanel.Controls.Add(Me.DeleteMemoButton)
        Me.FormatToolbarPanel.Controls.Add(Me.AlignRightButton)
        Me.FormatToolbarPanel.Controls.Add(Me.AlignCenterButton)
        Me.FormatToolbarPanel.Controls.Add(Me.AlignLeftButton)
        Me.FormatToolbarPanel.Controls.Add(Me.FontButton)
        Me.FormatToolbarPanel.Controls.Add(Me.MarkerColorFrame)
        Me.FormatToolbarPanel.Controls.Add(Me.MarkerFrame)
        Me.FormatToolbarPanel.Controls.Add(Me.ClearMarkerFrame)
        Me.FormatToolbarPanel.Location = New System.Drawing.Point(18, 17)
        Me.FormatToolbarPanel.Name = "Panel4"
        Me.FormatToolbarPanel.Size = New System.Drawing.Size(135, 19)
        Me.FormatToolbarPanel.TabIndex = 52
        'CategoryComboBox
        Me.CategoryComboBox.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.CategoryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CategoryComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CategoryComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CategoryComboBox.FormattingEnabled = True
        Me.CategoryComboBox.IntegralHeight = False
        Me.CategoryComboBox.ItemHeight = 12
        Me.CategoryComboBox.Items.AddRange(New Object() {"", "業務", "学習", "日記"})
        Me.CategoryComboBox.Location = New System.Drawing.Point(0, 0)
        Me.CategoryComboBox.Margin = New System.Windows.Forms.Padding(0)
        Me.CategoryComboBox.MaxDropDownItems = 10
        Me.CategoryComboBox.Name = "cmbBunrui"
        Me.CategoryComboBox.Size = New System.Drawing.Size(111, 18)
        Me.CategoryComboBox.TabIndex = 57
        'MarkerColorButton
        Me.MarkerColorButton.BackColor = System.Drawing.Color.White
        Me.MarkerColorButton.CausesValidation = False
        Me.MarkerColorButton.Location = New System.Drawing.Point(85, 3)
        Me.MarkerColorButton.Name = "IBt2"
        Me.MarkerColorButton.Size = New System.Drawing.Size(7, 11)
        Me.MarkerColorButton.TabIndex = 41
        Me.MarkerColorButton.TabStop = False
        Me.MarkerColorButton.UseVisualStyleBackColor = False
        'MarkerButton
        Me.MarkerButton.BackColor = System.Drawing.Color.White
        Me.MarkerButton.CausesValidation = False
        Me.MarkerButton.Location = New System.Drawing.Point(70, 2)
        Me.MarkerButton.Name = "IBt1"
        Me.MarkerButton.Size = New System.Drawing.Size(14, 13)
        Me.MarkerButton.TabIndex = 40
        Me.MarkerButton.TabStop = False
        Me.MarkerButton.UseVisualStyleBackColor = False
        'ClearMarkerButton
        Me.ClearMarkerButton.BackColor = System.Drawing.Color.White
        Me.ClearMarkerButton.CausesValidation = False
        Me.ClearMarkerButton.Location = New System.Drawing.Point(97, 2)
        Me.ClearMarkerButton.Name = "IBt3"
        Me.ClearMarkerButton.Size = New System.Drawing.Size(13, 13)
        Me.ClearMarkerButton.TabIndex = 39
        Me.ClearMarkerButton.TabStop = False
        Me.ClearMarkerButton.UseVisualStyleBackColor = False
        'DeleteMemoButton
        Me.DeleteMemoButton.BackgroundImage = Global.Properties.ImageResources.Delete
        Me.DeleteMemoButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DeleteMemoButton.CausesValidation = False
        Me.DeleteMemoButton.Location = New System.Drawing.Point(116, 1)
        Me.DeleteMemoButton.Name = "obtn5"
        Me.DeleteMemoButton.Size = New System.Drawing.Size(16, 16)
        Me.DeleteMemoButton.TabIndex = 38
        Me.DeleteMemoButton.TabStop = False
        Me.DeleteMemoButton.Text = "OwnerDrawButton31"
        Me.DeleteMemoButton.UseVisualStyleBackColor = True
        'AlignRightButton
        Me.AlignRightButton.BackgroundImage = Global.Properties.ImageResources.RightAligned
        Me.AlignRightButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.AlignRightButton.CausesValidation = False
        Me.AlignRightButton.Location = New System.Drawing.Point(51, 1)
        Me.AlignRightButton.Name = "obtn4"
        Me.AlignRightButton.Size = New System.Drawing.Size(16, 16)
        Me.AlignRightButton.TabIndex = 37
        Me.AlignRightButton.TabStop = False
        Me.AlignRightButton.UseVisualStyleBackColor = True
        'AlignCenterButton
        Me.AlignCenterButton.BackgroundImage = Global.Properties.ImageResources.Center
        Me.AlignCenterButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.AlignCenterButton.CausesValidation = False
        Me.AlignCenterButton.Location = New System.Drawing.Point(34, 1)
        Me.AlignCenterButton.Name = "obtn3"
        Me.AlignCenterButton.Size = New System.Drawing.Size(16, 16)
        Me.AlignCenterButton.TabIndex = 36
        Me.AlignCenterButton.TabStop = False
        Me.AlignCenterButton.UseVisualStyleBackColor = True
        'AlignLeftButton
        Me.AlignLeftButton.BackgroundImage = CType(resources.GetObject("obtn2.BackgroundImage"), System.Drawing.Image)
        Me.AlignLeftButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.AlignLeftButton.CausesValidation = False
        Me.AlignLeftButton.Location = New System.Drawing.Point(17, 1)
        Me.AlignLeftButton.Name = "obtn2"
        Me.AlignLeftButton.Size = New System.Drawing.Size(16, 16)
        Me.AlignLeftButton.TabIndex = 35
        Me.AlignLeftButton.TabStop = False
        Me.AlignLeftButton.UseVisualStyleBackColor = True
        'FontButton
        Me.FontButton.BackgroundImage = Global.Properties.ImageResources.FontIcon
        Me.FontButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FontButton.CausesValidation = False
        Me.FontButton.Location = New System.Drawing.Point(0, 1)
        Me.FontButton.Name = "obtn1"
        Me.FontButton.Size = New System.Drawing.Size(16, 16)
        Me.FontButton.TabIndex = 34
        Me.FontButton.TabStop = False
        Me.FontButton.UseVisualStyleBackColor = True
        'MarkerColorFrame
        Me.MarkerColorFrame.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MarkerColorFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MarkerColorFrame.Location = New System.Drawing.Point(84, 2)
        Me.MarkerColorFrame.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MarkerColorFrame.Name = "PictureBox2"
        Me.MarkerColorFrame.Size = New System.Drawing.Size(9, 13)
        Me.MarkerColorFrame.TabIndex = 32
        Me.MarkerColorFrame.TabStop = False
        'MarkerFrame
        Me.MarkerFrame.BackColor = System.Drawing.Color.White
        Me.MarkerFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MarkerFrame.Location = New System.Drawing.Point(69, 1)
        Me.MarkerFrame.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MarkerFrame.Name = "mk12"
        Me.MarkerFrame.Size = New System.Drawing.Size(16, 15)
        Me.MarkerFrame.TabIndex = 20
        Me.MarkerFrame.TabStop = False
        'ClearMarkerFrame
        Me.ClearMarkerFrame.BackColor = System.Drawing.Color.White
        Me.ClearMarkerFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClearMarkerFrame.Location = New System.Drawing.Point(96, 1)
        Me.ClearMarkerFrame.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ClearMarkerFrame.Name = "mk4"
        Me.ClearMarkerFrame.Size = New System.Drawing.Size(15, 15)
        Me.ClearMarkerFrame.TabIndex = 21
        Me.ClearMarkerFrame.TabStop = False
        'CommandPanel
        Me.CommandPanel.CausesValidation = False
        Me.CommandPanel.Controls.Add(Me.CategoryToggleButton)
        Me.CommandPanel.Controls.Add(Me.ReadLamp)
        Me.CommandPanel.Controls.Add(Me.WriteLamp)
        Me.CommandPanel.Controls.Add(Me.ToggleIndexTabButton)
        Me.CommandPanel.Controls.Add(Me.SearchButton)
        Me.CommandPanel.Controls.Add(Me.SettingsButton)
        Me.CommandPanel.Controls.Add(Me.HelpFileButton)
        Me.CommandPanel.Controls.Add(Me.CloseButton)
        Me.CommandPanel.Location = New System.Drawing.Point(157, 17)
        Me.CommandPanel.Name = "Panel5"
        Me.CommandPanel.Size = New System.Drawing.Size(106, 19)
        Me.CommandPanel.TabIndex = 53
        'ReadLamp
        Me.ReadLamp.BackColor = System.Drawing.Color.YellowGreen
        Me.ReadLamp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ReadLamp.Location = New System.Drawing.Point(101, 5)
        Me.ReadLamp.Name = "ReadRamp"
        Me.ReadLamp.Size = New System.Drawing.Size(3, 3)
        Me.ReadLamp.TabIndex = 36
        Me.ReadLamp.Visible = False
        'ToggleIndexTabButton
        Me.ToggleIndexTabButton.BackgroundImage = Global.Properties.ImageResources.Index
        Me.ToggleIndexTabButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToggleIndexTabButton.CausesValidation = False
        Me.ToggleIndexTabButton.Location = New System.Drawing.Point(15, -1)
        Me.ToggleIndexTabButton.Name = "OwnerDrawButton3"
        Me.ToggleIndexTabButton.Size = New System.Drawing.Size(19, 19)
        Me.ToggleIndexTabButton.TabIndex = 35
        Me.ToggleIndexTabButton.TabStop = False
        Me.ToggleIndexTabButton.UseVisualStyleBackColor = True
        'SearchButton
        Me.SearchButton.BackgroundImage = CType(resources.GetObject("OwnerDrawButton26.BackgroundImage"), System.Drawing.Image)
        Me.SearchButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SearchButton.CausesValidation = False
        Me.SearchButton.Location = New System.Drawing.Point(32, -1)
        Me.SearchButton.Name = "OwnerDrawButton26"
        Me.SearchButton.Size = New System.Drawing.Size(19, 19)
        Me.SearchButton.TabIndex = 34
        Me.SearchButton.TabStop = False
        Me.SearchButton.UseVisualStyleBackColor = True
        'SettingsButton
        Me.SettingsButton.BackgroundImage = Global.Properties.ImageResources.Settings
        Me.SettingsButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SettingsButton.CausesValidation = False
        Me.SettingsButton.Location = New System.Drawing.Point(49, -1)
        Me.SettingsButton.Name = "OwnerDrawButton23"
        Me.SettingsButton.Size = New System.Drawing.Size(19, 19)
        Me.SettingsButton.TabIndex = 0
        Me.SettingsButton.TabStop = False
        Me.SettingsButton.UseVisualStyleBackColor = True
        'HelpFileButton
        Me.HelpFileButton.BackgroundImage = Global.Properties.ImageResources.Quest
        Me.HelpFileButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.HelpFileButton.CausesValidation = False
        Me.HelpFileButton.Location = New System.Drawing.Point(66, -1)
        Me.HelpFileButton.Name = "OwnerDrawButton22"
        Me.HelpFileButton.Size = New System.Drawing.Size(19, 19)
        Me.HelpFileButton.TabIndex = 1
        Me.HelpFileButton.TabStop = False
        Me.HelpFileButton.UseVisualStyleBackColor = True
        'CloseButton
        Me.CloseButton.BackgroundImage = Global.Properties.ImageResources.Close
        Me.CloseButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CloseButton.CausesValidation = False
        Me.CloseButton.Location = New System.Drawing.Point(83, -1)
        Me.CloseButton.Name = "OwnerDrawButton21"
        Me.CloseButton.Size = New System.Drawing.Size(19, 19)
        Me.CloseButton.TabIndex = 2
        Me.CloseButton.TabStop = False
        Me.CloseButton.UseVisualStyleBackColor = True
        'MemoMenu
        Me.MemoMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NoteMenuItem, Me.FindMenuItem, Me.FindSeparator, Me.MemoCopyMenuItem, Me.MemoCutMenuItem, Me.MemoPasteMenuItem, Me.MemoSelectAllMenuItem, Me.MemoUndoMenuItem, Me.EditSeparator, Me.ZoomInMenuItem, Me.ZoomOutMenuItem, Me.ZoomSeparator, Me.PageSetupMenuItem, Me.PreviewMenuItem, Me.PrintSeparator, Me.InsertDateMenuItem, Me.Template1MenuItem, Me.Template2MenuItem, Me.Template3MenuItem, Me.Template4MenuItem, Me.Template5MenuItem})
        Me.MemoMenu.Name = "ContextMenuStrip1"
        Me.MemoMenu.ShowImageMargin = False
        Me.MemoMenu.Size = New System.Drawing.Size(174, 402)
        'NoteMenuItem
        Me.NoteMenuItem.Name = "ToolStripMenuItem10"
        Me.NoteMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.NoteMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.NoteMenuItem.Text = "付箋表示/非表示"
        'FindMenuItem
        Me.FindMenuItem.Name = "ToolStripMenuItem13"
        Me.FindMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FindMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.FindMenuItem.Text = "検索"
        'FindSeparator
        Me.FindSeparator.Name = "ToolStripSeparator6"
        Me.FindSeparator.Size = New System.Drawing.Size(170, 6)
        'MemoCopyMenuItem
        Me.MemoCopyMenuItem.Name = "コピーToolStripMenuItem"
        Me.MemoCopyMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.MemoCopyMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.MemoCopyMenuItem.Text = "コピー"
        'MemoCutMenuItem
        Me.MemoCutMenuItem.Name = "切り取りToolStripMenuItem"
        Me.MemoCutMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.MemoCutMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.MemoCutMenuItem.Text = "切り取り"
        'MemoPasteMenuItem
        Me.MemoPasteMenuItem.Name = "貼り付けToolStripMenuItem"
        Me.MemoPasteMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.MemoPasteMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.MemoPasteMenuItem.Text = "貼り付け"
        'MemoSelectAllMenuItem
        Me.MemoSelectAllMenuItem.Name = "ToolStripMenuItem4"
        Me.MemoSelectAllMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.MemoSelectAllMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.MemoSelectAllMenuItem.Text = "すべて選択"
        'MemoUndoMenuItem
        Me.MemoUndoMenuItem.Name = "タブToolStripMenuItem"
        Me.MemoUndoMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.MemoUndoMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.MemoUndoMenuItem.Text = "元に戻す"
        'EditSeparator
        Me.EditSeparator.Name = "ToolStripSeparator3"
        Me.EditSeparator.Size = New System.Drawing.Size(170, 6)
        'ZoomInMenuItem
        Me.ZoomInMenuItem.Name = "ZOOMToolStripMenuItem"
        Me.ZoomInMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.ZoomInMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ZoomInMenuItem.Text = "ZOOM（+）"
        'ZoomOutMenuItem
        Me.ZoomOutMenuItem.Name = "ZOOMToolStripMenuItem1"
        Me.ZoomOutMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.ZoomOutMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ZoomOutMenuItem.Text = "ZOOM（-）"
        'ZoomSeparator
        Me.ZoomSeparator.Name = "ToolStripSeparator4"
        Me.ZoomSeparator.Size = New System.Drawing.Size(170, 6)
        'PageSetupMenuItem
        Me.PageSetupMenuItem.Name = "印刷設定ToolStripMenuItem"
        Me.PageSetupMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.PageSetupMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.PageSetupMenuItem.Text = "印刷ページ設定"
        'PreviewMenuItem
        Me.PreviewMenuItem.Name = "プレビューToolStripMenuItem"
        Me.PreviewMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PreviewMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.PreviewMenuItem.Text = "印刷プレビュー"
        'PrintSeparator
        Me.PrintSeparator.Name = "ToolStripSeparator5"
        Me.PrintSeparator.Size = New System.Drawing.Size(170, 6)
        'InsertDateMenuItem
        Me.InsertDateMenuItem.Name = "マークToolStripMenuItem"
        Me.InsertDateMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.InsertDateMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.InsertDateMenuItem.Text = "日付挿入"
        'Template1MenuItem
        Me.Template1MenuItem.Name = "ToolStripMenuItem5"
        Me.Template1MenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.Template1MenuItem.Size = New System.Drawing.Size(173, 22)
        Me.Template1MenuItem.Text = "定型文１挿入"
        'Template2MenuItem
        Me.Template2MenuItem.Name = "ToolStripMenuItem6"
        Me.Template2MenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.Template2MenuItem.Size = New System.Drawing.Size(173, 22)
        Me.Template2MenuItem.Text = "定型文２挿入"
        'Template3MenuItem
        Me.Template3MenuItem.Name = "ToolStripMenuItem7"
        Me.Template3MenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.Template3MenuItem.Size = New System.Drawing.Size(173, 22)
        Me.Template3MenuItem.Text = "定型文３挿入"
        'Template4MenuItem
        Me.Template4MenuItem.Name = "ToolStripMenuItem8"
        Me.Template4MenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.Template4MenuItem.Size = New System.Drawing.Size(173, 22)
        Me.Template4MenuItem.Text = "定型文４挿入"
        'Template5MenuItem
        Me.Template5MenuItem.Name = "ToolStripMenuItem9"
        Me.Template5MenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D5), System.Windows.Forms.Keys)
        Me.Template5MenuItem.Size = New System.Drawing.Size(173, 22)
        Me.Template5MenuItem.Text = "定型文５挿入"
        'MemoFrame
        Me.MemoFrame.BackColor = System.Drawing.Color.Orange
        Me.MemoFrame.Location = New System.Drawing.Point(21, 52)
        Me.MemoFrame.Name = "PictureBox4"
        Me.MemoFrame.Size = New System.Drawing.Size(206, 215)
        Me.MemoFrame.TabIndex = 54
        Me.MemoFrame.TabStop = False
        'PrintOptionsDialog
        Me.PrintOptionsDialog.Document = Me.PrintJob
        Me.PrintOptionsDialog.UseEXDialog = True
        'PreviewDialog
        Me.PreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PreviewDialog.Document = Me.PrintJob
        Me.PreviewDialog.Enabled = True
        Me.PreviewDialog.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PreviewDialog.Name = "PrintPreviewDialog1"
        Me.PreviewDialog.Visible = False
        'PageLayoutDialog
        Me.PageLayoutDialog.Document = Me.PrintJob
        'AttachmentMenu
        Me.AttachmentMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMenuItem, Me.DeleteAttachmentMenuItem})
        Me.AttachmentMenu.Name = "ContextMenuStrip2"
        Me.AttachmentMenu.ShowImageMargin = False
        Me.AttachmentMenu.ShowItemToolTips = False
        Me.AttachmentMenu.Size = New System.Drawing.Size(70, 48)
        'OpenMenuItem
        Me.OpenMenuItem.Name = "ToolStripMenuItem11"
        Me.OpenMenuItem.Size = New System.Drawing.Size(69, 22)
        Me.OpenMenuItem.Text = "開く"
        'DeleteAttachmentMenuItem
        Me.DeleteAttachmentMenuItem.Name = "削除ToolStripMenuItem"
        Me.DeleteAttachmentMenuItem.Size = New System.Drawing.Size(69, 22)
        Me.DeleteAttachmentMenuItem.Text = "削除"
        'Help
        Me.Help.HelpNamespace = "MemoNavi.chm"
        'ContentsGrid
        Me.ContentsGrid.AllowUserToAddRows = False
        Me.ContentsGrid.AllowUserToDeleteRows = False
        Me.ContentsGrid.AllowUserToResizeColumns = False
        Me.ContentsGrid.AllowUserToResizeRows = False
        Me.ContentsGrid.BackgroundColor = System.Drawing.Color.White
        Me.ContentsGrid.CausesValidation = False
        Me.ContentsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.ContentsGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.ContentsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ContentsGrid.ColumnHeadersVisible = False
        Me.ContentsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TitleColumn, Me.PageColumn})
        Me.ContentsGrid.GridColor = System.Drawing.Color.Silver
        Me.ContentsGrid.Location = New System.Drawing.Point(31, 62)
        Me.ContentsGrid.MultiSelect = False
        Me.ContentsGrid.Name = "Grd_Mokuji"
        Me.ContentsGrid.ReadOnly = True
        Me.ContentsGrid.RowHeadersVisible = False
        Me.ContentsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.ContentsGrid.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.ContentsGrid.RowTemplate.Height = 19
        Me.ContentsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ContentsGrid.Size = New System.Drawing.Size(37, 38)
        Me.ContentsGrid.TabIndex = 0
        Me.ContentsGrid.Visible = False
        'TitleColumn
        Me.TitleColumn.HeaderText = "内容"
        Me.TitleColumn.MaxInputLength = 256
        Me.TitleColumn.Name = "MoValue"
        Me.TitleColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TitleColumn.Width = 5
        'PageColumn
        Me.PageColumn.HeaderText = "ページ"
        Me.PageColumn.MaxInputLength = 5
        Me.PageColumn.Name = "MoPage"
        Me.PageColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PageColumn.Width = 50
        'ContentsGridMenu
        Me.ContentsGridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GridNoteMenuItem, Me.GridLockMenuItem, Me.MenuSeparator1, Me.GridCopyMenuItem, Me.GridCutMenuItem, Me.GridPasteMenuItem, Me.MenuSeparator2, Me.PasteFirstLineMenuItem, Me.PasteAllFirstLinesMenuItem})
        Me.ContentsGridMenu.Name = "ContextMenuStrip1"
        Me.ContentsGridMenu.ShowImageMargin = False
        Me.ContentsGridMenu.Size = New System.Drawing.Size(245, 170)
        'GridNoteMenuItem
        Me.GridNoteMenuItem.Name = "ToolStripMenuItem1"
        Me.GridNoteMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.GridNoteMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.GridNoteMenuItem.Text = "付箋表示/非表示"
        'GridLockMenuItem
        Me.GridLockMenuItem.Name = "ToolStripMenuItem25"
        Me.GridLockMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.GridLockMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.GridLockMenuItem.Text = "編集する"
        'MenuSeparator1
        Me.MenuSeparator1.Name = "ToolStripSeparator11"
        Me.MenuSeparator1.Size = New System.Drawing.Size(241, 6)
        'GridCopyMenuItem
        Me.GridCopyMenuItem.Name = "ToolStripMenuItem2"
        Me.GridCopyMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.GridCopyMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.GridCopyMenuItem.Text = "コピー"
        'GridCutMenuItem
        Me.GridCutMenuItem.Name = "ToolStripMenuItem3"
        Me.GridCutMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.GridCutMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.GridCutMenuItem.Text = "切り取り"
        'GridPasteMenuItem
        Me.GridPasteMenuItem.Name = "ToolStripMenuItem12"
        Me.GridPasteMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.GridPasteMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.GridPasteMenuItem.Text = "貼り付け"
        'MenuSeparator2
        Me.MenuSeparator2.Name = "ToolStripSeparator8"
        Me.MenuSeparator2.Size = New System.Drawing.Size(241, 6)
        'PasteFirstLineMenuItem
        Me.PasteFirstLineMenuItem.Name = "ページの一行目を貼り付けToolStripMenuItem"
        Me.PasteFirstLineMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.PasteFirstLineMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.PasteFirstLineMenuItem.Text = "ページの一行目を貼り付け"
        'PasteAllFirstLinesMenuItem
        Me.PasteAllFirstLinesMenuItem.Name = "全行にページの一行目を貼り付けToolStripMenuItem"
        Me.PasteAllFirstLinesMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.PasteAllFirstLinesMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.PasteAllFirstLinesMenuItem.Text = "全行にページの一行目を貼り付け"
        'ScratchRichTextBox
        Me.ScratchRichTextBox.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ScratchRichTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ScratchRichTextBox.CausesValidation = False
        Me.ScratchRichTextBox.DetectUrls = False
        Me.ScratchRichTextBox.Location = New System.Drawing.Point(195, 239)
        Me.ScratchRichTextBox.Name = "TempRichTextBox"
        Me.ScratchRichTextBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.ScratchRichTextBox.ShortcutsEnabled = False
        Me.ScratchRichTextBox.Size = New System.Drawing.Size(22, 21)
        Me.ScratchRichTextBox.TabIndex = 56
        Me.ScratchRichTextBox.TabStop = False
        Me.ScratchRichTextBox.Text = ""
        Me.ScratchRichTextBox.Visible = False
        Me.ScratchRichTextBox.WordWrap = False
        'MainForm
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(286, 360)
        Me.Controls.Add(Me.ScratchRichTextBox)
        Me.Controls.Add(Me.ContentsGrid)
        Me.Controls.Add(Me.AttachmentLayout)
        Me.Controls.Add(Me.MemoBox)
        Me.Controls.Add(Me.MemoFrame)
        Me.Controls.Add(Me.CommandPanel)
        Me.Controls.Add(Me.FormatToolbarPanel)
        Me.Controls.Add(Me.NavigationLayout)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1200, 930)
        Me.MinimumSize = New System.Drawing.Size(270, 360)
        Me.Name = "FrmMemo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Controls.SetChildIndex(Me.NavigationLayout, 0)
        Me.Controls.SetChildIndex(Me.FormatToolbarPanel, 0)
        Me.Controls.SetChildIndex(Me.CommandPanel, 0)
        Me.Controls.SetChildIndex(Me.MemoFrame, 0)
        Me.Controls.SetChildIndex(Me.MemoBox, 0)
        Me.Controls.SetChildIndex(Me.AttachmentLayout, 0)
        Me.Controls.SetChildIndex(Me.ContentsGrid, 0)
        Me.Controls.SetChildIndex(Me.ScratchRichTextBox, 0)
        Me.NavigationPanel.ResumeLayout(False)
        Me.NavigationPanel.PerformLayout()
        Me.AttachmentLayout.ResumeLayout(False)
        Me.AttachmentFolderPanel.ResumeLayout(False)
        Me.IndexTabMenu.ResumeLayout(False)
        Me.NavigationLayout.ResumeLayout(False)
        Me.FormatToolbarPanel.ResumeLayout(False)
        CType(Me.MarkerColorFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarkerFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClearMarkerFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CommandPanel.ResumeLayout(False)
        Me.MemoMenu.ResumeLayout(False)
        CType(Me.MemoFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AttachmentMenu.ResumeLayout(False)
        CType(Me.ContentsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentsGridMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents NavigationPanel As System.Windows.Forms.Panel
    Friend WithEvents ContentsButton As ButtonControls.BackgroundImageButton
    Friend WithEvents PreviousPageButton As ButtonControls.BackgroundImageButton
    Friend WithEvents NextPageButton As ButtonControls.BackgroundImageButton
    Friend WithEvents LastPageButton As ButtonControls.BackgroundImageButton
    Friend WithEvents PageNumberBox As System.Windows.Forms.TextBox
    Friend WithEvents WriteLamp As System.Windows.Forms.Label
    Friend WithEvents AttachmentLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents AttachmentFolderPanel As System.Windows.Forms.Panel
    Friend WithEvents AttachmentFolderButton As ButtonControls.DimmableImageButton
    Friend WithEvents AttachmentList As System.Windows.Forms.ListBox
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents IndexTabMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditTabMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RemoveTabMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrangeTabsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabColorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemoBox As PrintableRichTextBox
    Friend WithEvents NavigationLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FormatToolbarPanel As System.Windows.Forms.Panel
    Friend WithEvents MarkerColorButton As ButtonControls.ShadedButton
    Friend WithEvents MarkerButton As ButtonControls.ShadedButton
    Friend WithEvents ClearMarkerButton As ButtonControls.ShadedButton
    Friend WithEvents DeleteMemoButton As ButtonControls.DimmableImageButton
    Friend WithEvents AlignRightButton As ButtonControls.DimmableImageButton
    Friend WithEvents AlignCenterButton As ButtonControls.DimmableImageButton
    Friend WithEvents AlignLeftButton As ButtonControls.DimmableImageButton
    Friend WithEvents FontButton As ButtonControls.DimmableImageButton
    Friend WithEvents MarkerColorFrame As System.Windows.Forms.PictureBox
    Friend WithEvents MarkerFrame As System.Windows.Forms.PictureBox
    Friend WithEvents ClearMarkerFrame As System.Windows.Forms.PictureBox
    Friend WithEvents CommandPanel As System.Windows.Forms.Panel
    Friend WithEvents ReadLamp As System.Windows.Forms.Label
    Friend WithEvents ToggleIndexTabButton As ButtonControls.ImageButton
    Friend WithEvents SearchButton As ButtonControls.ImageButton
    Friend WithEvents SettingsButton As ButtonControls.ImageButton
    Friend WithEvents HelpFileButton As ButtonControls.ImageButton
    Friend WithEvents CloseButton As ButtonControls.ImageButton
    Friend WithEvents MemoMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NoteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MemoCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemoCutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemoPasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemoSelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemoUndoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZoomInMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomOutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PageSetupMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InsertDateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Template1MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Template2MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Template3MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Template4MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Template5MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemoFrame As System.Windows.Forms.PictureBox
    Friend WithEvents PrintOptionsDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintJob As System.Drawing.Printing.PrintDocument
    Friend WithEvents PreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageLayoutDialog As System.Windows.Forms.PageSetupDialog
    Friend WithEvents AttachmentMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteAttachmentMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Help As System.Windows.Forms.HelpProvider
    Friend WithEvents ContentsGrid As AutoWidthGrid
    Friend WithEvents TitleColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PageColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridNoteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GridLockMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GridCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GridCutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GridPasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PasteFirstLineMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteAllFirstLinesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScratchRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents Tips As System.Windows.Forms.ToolTip
End Class
End Namespace
