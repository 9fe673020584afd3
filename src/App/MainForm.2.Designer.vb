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
        Me.TitleLabel = New ButtonControls.ShapedHoverButton
        Me.DropPanel = New System.Windows.Forms.Panel
        Me.ApplyButton = New ButtonControls.BackgroundImageButton
        Me.PrimaryButton = New ButtonControls.BackgroundImageButton
        Me.SecondaryButton = New ButtonControls.BackgroundImageButton
        Me.MoveDownButton = New ButtonControls.BackgroundImageButton
        Me.SearchTextBox = New System.Windows.Forms.TextBox
        Me.TitleLabel3 = New System.Windows.Forms.Label
        Me.MainLayout = New System.Windows.Forms.TableLayoutPanel
        Me.ContentPanel = New System.Windows.Forms.Panel
        Me.ToolbarExitItem = New ButtonControls.DimmableImageButton
        Me.PageList = New System.Windows.Forms.ListBox
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ReadOnlyLabel2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReadOnlyLabel3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.PrintMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DescriptionLabel = New PrintableRichTextBox
        Me.ButtonLayout = New System.Windows.Forms.TableLayoutPanel
        Me.DragTargetPanel = New System.Windows.Forms.Panel
        Me.ReadOnlyLabel1 = New System.Windows.Forms.ComboBox
        Me.FitPageButton = New ButtonControls.ShadedButton
        Me.ZoomOutButton = New ButtonControls.ShadedButton
        Me.ZoomInButton = New ButtonControls.ShadedButton
        Me.ToolbarHelpItem = New ButtonControls.DimmableImageButton
        Me.ToolbarPreviewItem = New ButtonControls.DimmableImageButton
        Me.ToolbarPrintItem = New ButtonControls.DimmableImageButton
        Me.ToolbarSaveItem = New ButtonControls.DimmableImageButton
        Me.ToolbarOpenItem = New ButtonControls.DimmableImageButton
        Me.LogoImage = New System.Windows.Forms.PictureBox
        Me.BannerImage = New System.Windows.Forms.PictureBox
        Me.ThumbnailImage = New System.Windows.Forms.PictureBox
        Me.KeyInputPanel = New System.Windows.Forms.Panel
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.PageSetupButton = New ButtonControls.ImageButton
        Me.HelpButton = New ButtonControls.ImageButton
        Me.MoveUpButton = New ButtonControls.ImageButton
        Me.RemoveItemButton = New ButtonControls.ImageButton
        Me.AddItemButton = New ButtonControls.ImageButton
        Me.ReadOnlyLabel4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ColorMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.RotateMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FlipMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReloadMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReloadSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.HelpMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SortMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.BookmarkMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SignaturePreview = New System.Windows.Forms.PictureBox
        Me.PrintOptionsDialog = New System.Windows.Forms.PrintDialog
        Me.PrintJob = New System.Drawing.Printing.PrintDocument
        Me.PreviewDialog = New System.Windows.Forms.PrintPreviewDialog
        Me.PageLayoutDialog = New System.Windows.Forms.PageSetupDialog
        Me.MouldingPanel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisplayMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Help = New System.Windows.Forms.HelpProvider
        Me.CellGrid = New AutoWidthGrid
        Me.TitleColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PageColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContentControl = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BoldMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ItalicMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnderlineMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Editor = New System.Windows.Forms.RichTextBox
        Me.Tips = New System.Windows.Forms.ToolTip(Me.components)
        Me.DropPanel.SuspendLayout()
        Me.MainLayout.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.ReadOnlyLabel2.SuspendLayout()
        Me.ButtonLayout.SuspendLayout()
        Me.DragTargetPanel.SuspendLayout()
        CType(Me.LogoImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BannerImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThumbnailImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KeyInputPanel.SuspendLayout()
        Me.ReadOnlyLabel4.SuspendLayout()
        CType(Me.SignaturePreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MouldingPanel.SuspendLayout()
        CType(Me.CellGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentControl.SuspendLayout()
        Me.SuspendLayout()
        'TitleLabel
        Me.TitleLabel.BackgroundImage = Global.Properties.ImageResources.Switch
        Me.TitleLabel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TitleLabel.Location = New System.Drawing.Point(-1, 1)
        Me.TitleLabel.Name = "ChengeBtn"
        Me.TitleLabel.Size = New System.Drawing.Size(17, 17)
        Me.TitleLabel.TabIndex = 42
        Me.TitleLabel.Text = "OwnerDrawButton41"
        Me.TitleLabel.UseVisualStyleBackColor = True
        'DropPanel
        Me.DropPanel.CausesValidation = False
        Me.DropPanel.Controls.Add(Me.ApplyButton)
        Me.DropPanel.Controls.Add(Me.PrimaryButton)
        Me.DropPanel.Controls.Add(Me.SecondaryButton)
        Me.DropPanel.Controls.Add(Me.MoveDownButton)
        Me.DropPanel.Controls.Add(Me.SearchTextBox)
        Me.DropPanel.Location = New System.Drawing.Point(2, 0)
        Me.DropPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.DropPanel.Name = "Panel2"
        Me.DropPanel.Size = New System.Drawing.Size(200, 22)
        Me.DropPanel.TabIndex = 50
        'ApplyButton
        Me.ApplyButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.BackgroundImage = Global.Properties.ImageResources.FastLeft
        Me.ApplyButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ApplyButton.CausesValidation = False
        Me.ApplyButton.Location = New System.Drawing.Point(0, 0)
        Me.ApplyButton.Name = "OwnerDrawButton24"
        Me.ApplyButton.Size = New System.Drawing.Size(32, 21)
        Me.ApplyButton.TabIndex = 4
        Me.ApplyButton.TabStop = False
        Me.ApplyButton.UseVisualStyleBackColor = True
        'PrimaryButton
        Me.PrimaryButton.BackgroundImage = Global.Properties.ImageResources.Left
        Me.PrimaryButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PrimaryButton.CausesValidation = False
        Me.PrimaryButton.Location = New System.Drawing.Point(35, 0)
        Me.PrimaryButton.Name = "OwnerDrawButton2"
        Me.PrimaryButton.Size = New System.Drawing.Size(32, 21)
        Me.PrimaryButton.TabIndex = 5
        Me.PrimaryButton.TabStop = False
        Me.PrimaryButton.UseVisualStyleBackColor = True
        'SecondaryButton
        Me.SecondaryButton.BackgroundImage = Global.Properties.ImageResources.Right
        Me.SecondaryButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SecondaryButton.CausesValidation = False
        Me.SecondaryButton.Location = New System.Drawing.Point(133, 0)
        Me.SecondaryButton.Name = "OwnerDrawButton1"
        Me.SecondaryButton.Size = New System.Drawing.Size(32, 21)
        Me.SecondaryButton.TabIndex = 7
        Me.SecondaryButton.TabStop = False
        Me.SecondaryButton.UseVisualStyleBackColor = True
        'MoveDownButton
        Me.MoveDownButton.BackgroundImage = Global.Properties.ImageResources.FastRight
        Me.MoveDownButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MoveDownButton.CausesValidation = False
        Me.MoveDownButton.Location = New System.Drawing.Point(168, 0)
        Me.MoveDownButton.Name = "OwnerDrawButton25"
        Me.MoveDownButton.Size = New System.Drawing.Size(32, 21)
        Me.MoveDownButton.TabIndex = 8
        Me.MoveDownButton.TabStop = False
        Me.MoveDownButton.UseVisualStyleBackColor = True
        'SearchTextBox
        Me.SearchTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SearchTextBox.CausesValidation = False
        Me.SearchTextBox.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SearchTextBox.Location = New System.Drawing.Point(75, 5)
        Me.SearchTextBox.MaxLength = 5
        Me.SearchTextBox.Name = "txtPage"
        Me.SearchTextBox.Size = New System.Drawing.Size(51, 12)
        Me.SearchTextBox.TabIndex = 6
        Me.SearchTextBox.TabStop = False
        Me.SearchTextBox.Text = "1"
        Me.SearchTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'TitleLabel3
        Me.TitleLabel3.BackColor = System.Drawing.Color.OrangeRed
        Me.TitleLabel3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.TitleLabel3.Location = New System.Drawing.Point(101, 10)
        Me.TitleLabel3.Name = "WriteRamp"
        Me.TitleLabel3.Size = New System.Drawing.Size(3, 3)
        Me.TitleLabel3.TabIndex = 9
        Me.TitleLabel3.Visible = False
        'MainLayout
        Me.MainLayout.CausesValidation = False
        Me.MainLayout.ColumnCount = 2
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.MainLayout.Controls.Add(Me.ContentPanel, 1, 0)
        Me.MainLayout.Controls.Add(Me.PageList, 0, 0)
        Me.MainLayout.Location = New System.Drawing.Point(24, 267)
        Me.MainLayout.Margin = New System.Windows.Forms.Padding(2, 0, 1, 3)
        Me.MainLayout.Name = "TableLayoutPanel3"
        Me.MainLayout.RowCount = 1
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayout.Size = New System.Drawing.Size(200, 39)
        Me.MainLayout.TabIndex = 16
        Me.MainLayout.Visible = False
        'ContentPanel
        Me.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.ContentPanel.CausesValidation = False
        Me.ContentPanel.Controls.Add(Me.ToolbarExitItem)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(167, 3)
        Me.ContentPanel.Margin = New System.Windows.Forms.Padding(2, 3, 6, 3)
        Me.ContentPanel.Name = "Panel6"
        Me.ContentPanel.Size = New System.Drawing.Size(27, 33)
        Me.ContentPanel.TabIndex = 22
        'ToolbarExitItem
        Me.ToolbarExitItem.BackgroundImage = Global.Properties.ImageResources.Folder
        Me.ToolbarExitItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolbarExitItem.CausesValidation = False
        Me.ToolbarExitItem.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolbarExitItem.Location = New System.Drawing.Point(4, 4)
        Me.ToolbarExitItem.Name = "PictureBox1"
        Me.ToolbarExitItem.Size = New System.Drawing.Size(16, 16)
        Me.ToolbarExitItem.TabIndex = 0
        Me.ToolbarExitItem.TabStop = False
        Me.ToolbarExitItem.UseVisualStyleBackColor = True
        'PageList
        Me.PageList.AllowDrop = True
        Me.PageList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PageList.CausesValidation = False
        Me.PageList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageList.FormattingEnabled = True
        Me.PageList.ItemHeight = 12
        Me.PageList.Location = New System.Drawing.Point(0, 0)
        Me.PageList.Margin = New System.Windows.Forms.Padding(0)
        Me.PageList.Name = "ListTenpu"
        Me.PageList.Size = New System.Drawing.Size(165, 38)
        Me.PageList.TabIndex = 3
        'ReadOnlyLabel2
        Me.ReadOnlyLabel2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadOnlyLabel3, Me.ExportSeparator, Me.PrintMenuItem2, Me.PrintPreviewMenuItem, Me.SearchMenuItem})
        Me.ReadOnlyLabel2.Name = "ContextMenuStrip1"
        Me.ReadOnlyLabel2.ShowImageMargin = False
        Me.ReadOnlyLabel2.Size = New System.Drawing.Size(92, 98)
        'ReadOnlyLabel3
        Me.ReadOnlyLabel3.Name = "CmsIndexItem1"
        Me.ReadOnlyLabel3.Size = New System.Drawing.Size(91, 22)
        Me.ReadOnlyLabel3.Text = "編集"
        'ExportSeparator
        Me.ExportSeparator.Name = "ToolStripSeparator1"
        Me.ExportSeparator.Size = New System.Drawing.Size(88, 6)
        'PrintMenuItem2
        Me.PrintMenuItem2.Name = "はがすToolStripMenuItem"
        Me.PrintMenuItem2.Size = New System.Drawing.Size(91, 22)
        Me.PrintMenuItem2.Text = "はがす"
        'PrintPreviewMenuItem
        Me.PrintPreviewMenuItem.Name = "整列ToolStripMenuItem"
        Me.PrintPreviewMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.PrintPreviewMenuItem.Text = "整列"
        'SearchMenuItem
        Me.SearchMenuItem.Name = "色の設定ToolStripMenuItem1"
        Me.SearchMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.SearchMenuItem.Text = "色の設定"
        'DescriptionLabel
        Me.DescriptionLabel.AcceptsTab = True
        Me.DescriptionLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DescriptionLabel.CausesValidation = False
        Me.DescriptionLabel.EnableAutoDragDrop = True
        Me.DescriptionLabel.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.DescriptionLabel.Location = New System.Drawing.Point(24, 55)
        Me.DescriptionLabel.Margin = New System.Windows.Forms.Padding(10)
        Me.DescriptionLabel.MaxLength = 1000000
        Me.DescriptionLabel.Name = "txtNAIYOU"
        Me.DescriptionLabel.Size = New System.Drawing.Size(199, 210)
        Me.DescriptionLabel.TabIndex = 0
        Me.DescriptionLabel.Text = ""
        'ButtonLayout
        Me.ButtonLayout.CausesValidation = False
        Me.ButtonLayout.ColumnCount = 3
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonLayout.Controls.Add(Me.DropPanel, 1, 0)
        Me.ButtonLayout.Location = New System.Drawing.Point(22, 312)
        Me.ButtonLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonLayout.Name = "TableLayoutPanel1"
        Me.ButtonLayout.RowCount = 1
        Me.ButtonLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ButtonLayout.Size = New System.Drawing.Size(204, 22)
        Me.ButtonLayout.TabIndex = 50
        'DragTargetPanel
        Me.DragTargetPanel.CausesValidation = False
        Me.DragTargetPanel.Controls.Add(Me.ReadOnlyLabel1)
        Me.DragTargetPanel.Controls.Add(Me.FitPageButton)
        Me.DragTargetPanel.Controls.Add(Me.ZoomOutButton)
        Me.DragTargetPanel.Controls.Add(Me.ZoomInButton)
        Me.DragTargetPanel.Controls.Add(Me.ToolbarHelpItem)
        Me.DragTargetPanel.Controls.Add(Me.ToolbarPreviewItem)
        Me.DragTargetPanel.Controls.Add(Me.ToolbarPrintItem)
        Me.DragTargetPanel.Controls.Add(Me.ToolbarSaveItem)
        Me.DragTargetPanel.Controls.Add(Me.ToolbarOpenItem)
        Me.DragTargetPanel.Controls.Add(Me.LogoImage)
        Me.DragTargetPanel.Controls.Add(Me.BannerImage)
        Me.DragTargetPanel.Controls.Add(Me.ThumbnailImage)
        Me.DragTargetPanel.Location = New System.Drawing.Point(18, 17)
        Me.DragTargetPanel.Name = "Panel4"
        Me.DragTargetPanel.Size = New System.Drawing.Size(135, 19)
        Me.DragTargetPanel.TabIndex = 52
        'ReadOnlyLabel1
        Me.ReadOnlyLabel1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ReadOnlyLabel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ReadOnlyLabel1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ReadOnlyLabel1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ReadOnlyLabel1.FormattingEnabled = True
        Me.ReadOnlyLabel1.IntegralHeight = False
        Me.ReadOnlyLabel1.ItemHeight = 12
        Me.ReadOnlyLabel1.Items.AddRange(New Object() {"", "業務", "学習", "日記"})
        Me.ReadOnlyLabel1.Location = New System.Drawing.Point(0, 0)
        Me.ReadOnlyLabel1.Margin = New System.Windows.Forms.Padding(0)
        Me.ReadOnlyLabel1.MaxDropDownItems = 10
        Me.ReadOnlyLabel1.Name = "cmbBunrui"
        Me.ReadOnlyLabel1.Size = New System.Drawing.Size(111, 18)
        Me.ReadOnlyLabel1.TabIndex = 57
        'FitPageButton
        Me.FitPageButton.BackColor = System.Drawing.Color.White
        Me.FitPageButton.CausesValidation = False
        Me.FitPageButton.Location = New System.Drawing.Point(85, 3)
        Me.FitPageButton.Name = "IBt2"
        Me.FitPageButton.Size = New System.Drawing.Size(7, 11)
        Me.FitPageButton.TabIndex = 41
        Me.FitPageButton.TabStop = False
        Me.FitPageButton.UseVisualStyleBackColor = False
        'ZoomOutButton
        Me.ZoomOutButton.BackColor = System.Drawing.Color.White
        Me.ZoomOutButton.CausesValidation = False
        Me.ZoomOutButton.Location = New System.Drawing.Point(70, 2)
        Me.ZoomOutButton.Name = "IBt1"
        Me.ZoomOutButton.Size = New System.Drawing.Size(14, 13)
        Me.ZoomOutButton.TabIndex = 40
        Me.ZoomOutButton.TabStop = False
        Me.ZoomOutButton.UseVisualStyleBackColor = False
        'ZoomInButton
        Me.ZoomInButton.BackColor = System.Drawing.Color.White
        Me.ZoomInButton.CausesValidation = False
        Me.ZoomInButton.Location = New System.Drawing.Point(97, 2)
        Me.ZoomInButton.Name = "IBt3"
        Me.ZoomInButton.Size = New System.Drawing.Size(13, 13)
        Me.ZoomInButton.TabIndex = 39
        Me.ZoomInButton.TabStop = False
        Me.ZoomInButton.UseVisualStyleBackColor = False
        'ToolbarHelpItem
        Me.ToolbarHelpItem.BackgroundImage = Global.Properties.ImageResources.Delete
        Me.ToolbarHelpItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolbarHelpItem.CausesValidation = False
        Me.ToolbarHelpItem.Location = New System.Drawing.Point(116, 1)
        Me.ToolbarHelpItem.Name = "obtn5"
        Me.ToolbarHelpItem.Size = New System.Drawing.Size(16, 16)
        Me.ToolbarHelpItem.TabIndex = 38
        Me.ToolbarHelpItem.TabStop = False
        Me.ToolbarHelpItem.Text = "OwnerDrawButton31"
        Me.ToolbarHelpItem.UseVisualStyleBackColor = True
        'ToolbarPreviewItem
        Me.ToolbarPreviewItem.BackgroundImage = Global.Properties.ImageResources.RightAligned
        Me.ToolbarPreviewItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolbarPreviewItem.CausesValidation = False
        Me.ToolbarPreviewItem.Location = New System.Drawing.Point(51, 1)
        Me.ToolbarPreviewItem.Name = "obtn4"
        Me.ToolbarPreviewItem.Size = New System.Drawing.Size(16, 16)
        Me.ToolbarPreviewItem.TabIndex = 37
        Me.ToolbarPreviewItem.TabStop = False
        Me.ToolbarPreviewItem.UseVisualStyleBackColor = True
        'ToolbarPrintItem
        Me.ToolbarPrintItem.BackgroundImage = Global.Properties.ImageResources.Center
        Me.ToolbarPrintItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolbarPrintItem.CausesValidation = False
        Me.ToolbarPrintItem.Location = New System.Drawing.Point(34, 1)
        Me.ToolbarPrintItem.Name = "obtn3"
        Me.ToolbarPrintItem.Size = New System.Drawing.Size(16, 16)
        Me.ToolbarPrintItem.TabIndex = 36
        Me.ToolbarPrintItem.TabStop = False
        Me.ToolbarPrintItem.UseVisualStyleBackColor = True
        'ToolbarSaveItem
        Me.ToolbarSaveItem.BackgroundImage = CType(resources.GetObject("obtn2.BackgroundImage"), System.Drawing.Image)
        Me.ToolbarSaveItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolbarSaveItem.CausesValidation = False
        Me.ToolbarSaveItem.Location = New System.Drawing.Point(17, 1)
        Me.ToolbarSaveItem.Name = "obtn2"
        Me.ToolbarSaveItem.Size = New System.Drawing.Size(16, 16)
        Me.ToolbarSaveItem.TabIndex = 35
        Me.ToolbarSaveItem.TabStop = False
        Me.ToolbarSaveItem.UseVisualStyleBackColor = True
        'ToolbarOpenItem
        Me.ToolbarOpenItem.BackgroundImage = Global.Properties.ImageResources.FontIcon
        Me.ToolbarOpenItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolbarOpenItem.CausesValidation = False
        Me.ToolbarOpenItem.Location = New System.Drawing.Point(0, 1)
        Me.ToolbarOpenItem.Name = "obtn1"
        Me.ToolbarOpenItem.Size = New System.Drawing.Size(16, 16)
        Me.ToolbarOpenItem.TabIndex = 34
        Me.ToolbarOpenItem.TabStop = False
        Me.ToolbarOpenItem.UseVisualStyleBackColor = True
        'LogoImage
        Me.LogoImage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LogoImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LogoImage.Location = New System.Drawing.Point(84, 2)
        Me.LogoImage.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.LogoImage.Name = "PictureBox2"
        Me.LogoImage.Size = New System.Drawing.Size(9, 13)
        Me.LogoImage.TabIndex = 32
        Me.LogoImage.TabStop = False
        'BannerImage
        Me.BannerImage.BackColor = System.Drawing.Color.White
        Me.BannerImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BannerImage.Location = New System.Drawing.Point(69, 1)
        Me.BannerImage.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.BannerImage.Name = "mk12"
        Me.BannerImage.Size = New System.Drawing.Size(16, 15)
        Me.BannerImage.TabIndex = 20
        Me.BannerImage.TabStop = False
        'ThumbnailImage
        Me.ThumbnailImage.BackColor = System.Drawing.Color.White
        Me.ThumbnailImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ThumbnailImage.Location = New System.Drawing.Point(96, 1)
        Me.ThumbnailImage.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ThumbnailImage.Name = "mk4"
        Me.ThumbnailImage.Size = New System.Drawing.Size(15, 15)
        Me.ThumbnailImage.TabIndex = 21
        Me.ThumbnailImage.TabStop = False
        'KeyInputPanel
        Me.KeyInputPanel.CausesValidation = False
        Me.KeyInputPanel.Controls.Add(Me.TitleLabel)
        Me.KeyInputPanel.Controls.Add(Me.StatusLabel)
        Me.KeyInputPanel.Controls.Add(Me.TitleLabel3)
        Me.KeyInputPanel.Controls.Add(Me.PageSetupButton)
        Me.KeyInputPanel.Controls.Add(Me.HelpButton)
        Me.KeyInputPanel.Controls.Add(Me.MoveUpButton)
        Me.KeyInputPanel.Controls.Add(Me.RemoveItemButton)
        Me.KeyInputPanel.Controls.Add(Me.AddItemButton)
        Me.KeyInputPanel.Location = New System.Drawing.Point(157, 17)
        Me.KeyInputPanel.Name = "Panel5"
        Me.KeyInputPanel.Size = New System.Drawing.Size(106, 19)
        Me.KeyInputPanel.TabIndex = 53
        'StatusLabel
        Me.StatusLabel.BackColor = System.Drawing.Color.YellowGreen
        Me.StatusLabel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.StatusLabel.Location = New System.Drawing.Point(101, 5)
        Me.StatusLabel.Name = "ReadRamp"
        Me.StatusLabel.Size = New System.Drawing.Size(3, 3)
        Me.StatusLabel.TabIndex = 36
        Me.StatusLabel.Visible = False
        'PageSetupButton
        Me.PageSetupButton.BackgroundImage = Global.Properties.ImageResources.Index
        Me.PageSetupButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PageSetupButton.CausesValidation = False
        Me.PageSetupButton.Location = New System.Drawing.Point(15, -1)
        Me.PageSetupButton.Name = "OwnerDrawButton3"
        Me.PageSetupButton.Size = New System.Drawing.Size(19, 19)
        Me.PageSetupButton.TabIndex = 35
        Me.PageSetupButton.TabStop = False
        Me.PageSetupButton.UseVisualStyleBackColor = True
        'HelpButton
        Me.HelpButton.BackgroundImage = CType(resources.GetObject("OwnerDrawButton26.BackgroundImage"), System.Drawing.Image)
        Me.HelpButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.HelpButton.CausesValidation = False
        Me.HelpButton.Location = New System.Drawing.Point(32, -1)
        Me.HelpButton.Name = "OwnerDrawButton26"
        Me.HelpButton.Size = New System.Drawing.Size(19, 19)
        Me.HelpButton.TabIndex = 34
        Me.HelpButton.TabStop = False
        Me.HelpButton.UseVisualStyleBackColor = True
        'MoveUpButton
        Me.MoveUpButton.BackgroundImage = Global.Properties.ImageResources.Settings
        Me.MoveUpButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MoveUpButton.CausesValidation = False
        Me.MoveUpButton.Location = New System.Drawing.Point(49, -1)
        Me.MoveUpButton.Name = "OwnerDrawButton23"
        Me.MoveUpButton.Size = New System.Drawing.Size(19, 19)
        Me.MoveUpButton.TabIndex = 0
        Me.MoveUpButton.TabStop = False
        Me.MoveUpButton.UseVisualStyleBackColor = True
        'RemoveItemButton
        Me.RemoveItemButton.BackgroundImage = Global.Properties.ImageResources.Quest
        Me.RemoveItemButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RemoveItemButton.CausesValidation = False
        Me.RemoveItemButton.Location = New System.Drawing.Point(66, -1)
        Me.RemoveItemButton.Name = "OwnerDrawButton22"
        Me.RemoveItemButton.Size = New System.Drawing.Size(19, 19)
        Me.RemoveItemButton.TabIndex = 1
        Me.RemoveItemButton.TabStop = False
        Me.RemoveItemButton.UseVisualStyleBackColor = True
        'AddItemButton
        Me.AddItemButton.BackgroundImage = Global.Properties.ImageResources.Close
        Me.AddItemButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.AddItemButton.CausesValidation = False
        Me.AddItemButton.Location = New System.Drawing.Point(83, -1)
        Me.AddItemButton.Name = "OwnerDrawButton21"
        Me.AddItemButton.Size = New System.Drawing.Size(19, 19)
        Me.AddItemButton.TabIndex = 2
        Me.AddItemButton.TabStop = False
        Me.AddItemButton.UseVisualStyleBackColor = True
        'ReadOnlyLabel4
        Me.ReadOnlyLabel4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutMenuItem, Me.ColorMenuItem, Me.AboutSeparator, Me.RotateMenuItem, Me.ZoomMenuItem, Me.FlipMenuItem, Me.UndoMenuItem, Me.ReloadMenuItem, Me.ReloadSeparator, Me.SelectAllMenuItem, Me.CloseMenuItem, Me.CloseSeparator, Me.HelpMenuItem2, Me.OptionsMenuItem, Me.HelpSeparator, Me.SortMenuItem, Me.RedoMenuItem, Me.CopyMenuItem, Me.PasteMenuItem, Me.DeleteMenuItem2, Me.BookmarkMenuItem})
        Me.ReadOnlyLabel4.Name = "ContextMenuStrip1"
        Me.ReadOnlyLabel4.ShowImageMargin = False
        Me.ReadOnlyLabel4.Size = New System.Drawing.Size(174, 402)
        'AboutMenuItem
        Me.AboutMenuItem.Name = "ToolStripMenuItem10"
        Me.AboutMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.AboutMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.AboutMenuItem.Text = "付箋表示/非表示"
        'ColorMenuItem
        Me.ColorMenuItem.Name = "ToolStripMenuItem13"
        Me.ColorMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ColorMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ColorMenuItem.Text = "検索"
        'AboutSeparator
        Me.AboutSeparator.Name = "ToolStripSeparator6"
        Me.AboutSeparator.Size = New System.Drawing.Size(170, 6)
        'RotateMenuItem
        Me.RotateMenuItem.Name = "コピーToolStripMenuItem"
        Me.RotateMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.RotateMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.RotateMenuItem.Text = "コピー"
        'ZoomMenuItem
        Me.ZoomMenuItem.Name = "切り取りToolStripMenuItem"
        Me.ZoomMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ZoomMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ZoomMenuItem.Text = "切り取り"
        'FlipMenuItem
        Me.FlipMenuItem.Name = "貼り付けToolStripMenuItem"
        Me.FlipMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.FlipMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.FlipMenuItem.Text = "貼り付け"
        'UndoMenuItem
        Me.UndoMenuItem.Name = "ToolStripMenuItem4"
        Me.UndoMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.UndoMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.UndoMenuItem.Text = "すべて選択"
        'ReloadMenuItem
        Me.ReloadMenuItem.Name = "タブToolStripMenuItem"
        Me.ReloadMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.ReloadMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ReloadMenuItem.Text = "元に戻す"
        'ReloadSeparator
        Me.ReloadSeparator.Name = "ToolStripSeparator3"
        Me.ReloadSeparator.Size = New System.Drawing.Size(170, 6)
        'SelectAllMenuItem
        Me.SelectAllMenuItem.Name = "ZOOMToolStripMenuItem"
        Me.SelectAllMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.SelectAllMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.SelectAllMenuItem.Text = "ZOOM（+）"
        'CloseMenuItem
        Me.CloseMenuItem.Name = "ZOOMToolStripMenuItem1"
        Me.CloseMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.CloseMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.CloseMenuItem.Text = "ZOOM（-）"
        'CloseSeparator
        Me.CloseSeparator.Name = "ToolStripSeparator4"
        Me.CloseSeparator.Size = New System.Drawing.Size(170, 6)
        'HelpMenuItem2
        Me.HelpMenuItem2.Name = "印刷設定ToolStripMenuItem"
        Me.HelpMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.HelpMenuItem2.Size = New System.Drawing.Size(173, 22)
        Me.HelpMenuItem2.Text = "印刷ページ設定"
        'OptionsMenuItem
        Me.OptionsMenuItem.Name = "プレビューToolStripMenuItem"
        Me.OptionsMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.OptionsMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.OptionsMenuItem.Text = "印刷プレビュー"
        'HelpSeparator
        Me.HelpSeparator.Name = "ToolStripSeparator5"
        Me.HelpSeparator.Size = New System.Drawing.Size(170, 6)
        'SortMenuItem
        Me.SortMenuItem.Name = "マークToolStripMenuItem"
        Me.SortMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.SortMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.SortMenuItem.Text = "日付挿入"
        'RedoMenuItem
        Me.RedoMenuItem.Name = "ToolStripMenuItem5"
        Me.RedoMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.RedoMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.RedoMenuItem.Text = "定型文１挿入"
        'CopyMenuItem
        Me.CopyMenuItem.Name = "ToolStripMenuItem6"
        Me.CopyMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.CopyMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.CopyMenuItem.Text = "定型文２挿入"
        'PasteMenuItem
        Me.PasteMenuItem.Name = "ToolStripMenuItem7"
        Me.PasteMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.PasteMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.PasteMenuItem.Text = "定型文３挿入"
        'DeleteMenuItem2
        Me.DeleteMenuItem2.Name = "ToolStripMenuItem8"
        Me.DeleteMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.DeleteMenuItem2.Size = New System.Drawing.Size(173, 22)
        Me.DeleteMenuItem2.Text = "定型文４挿入"
        'BookmarkMenuItem
        Me.BookmarkMenuItem.Name = "ToolStripMenuItem9"
        Me.BookmarkMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D5), System.Windows.Forms.Keys)
        Me.BookmarkMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.BookmarkMenuItem.Text = "定型文５挿入"
        'SignaturePreview
        Me.SignaturePreview.BackColor = System.Drawing.Color.Orange
        Me.SignaturePreview.Location = New System.Drawing.Point(21, 52)
        Me.SignaturePreview.Name = "PictureBox4"
        Me.SignaturePreview.Size = New System.Drawing.Size(206, 215)
        Me.SignaturePreview.TabIndex = 54
        Me.SignaturePreview.TabStop = False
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
        'MouldingPanel
        Me.MouldingPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMenuItem, Me.DisplayMenuItem})
        Me.MouldingPanel.Name = "ContextMenuStrip2"
        Me.MouldingPanel.ShowImageMargin = False
        Me.MouldingPanel.ShowItemToolTips = False
        Me.MouldingPanel.Size = New System.Drawing.Size(70, 48)
        'OpenMenuItem
        Me.OpenMenuItem.Name = "ToolStripMenuItem11"
        Me.OpenMenuItem.Size = New System.Drawing.Size(69, 22)
        Me.OpenMenuItem.Text = "開く"
        'DisplayMenuItem
        Me.DisplayMenuItem.Name = "削除ToolStripMenuItem"
        Me.DisplayMenuItem.Size = New System.Drawing.Size(69, 22)
        Me.DisplayMenuItem.Text = "削除"
        'Help
        Me.Help.HelpNamespace = "MemoNavi.chm"
        'CellGrid
        Me.CellGrid.AllowUserToAddRows = False
        Me.CellGrid.AllowUserToDeleteRows = False
        Me.CellGrid.AllowUserToResizeColumns = False
        Me.CellGrid.AllowUserToResizeRows = False
        Me.CellGrid.BackgroundColor = System.Drawing.Color.White
        Me.CellGrid.CausesValidation = False
        Me.CellGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.CellGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.CellGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.CellGrid.ColumnHeadersVisible = False
        Me.CellGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TitleColumn, Me.PageColumn})
        Me.CellGrid.GridColor = System.Drawing.Color.Silver
        Me.CellGrid.Location = New System.Drawing.Point(31, 62)
        Me.CellGrid.MultiSelect = False
        Me.CellGrid.Name = "Grd_Mokuji"
        Me.CellGrid.ReadOnly = True
        Me.CellGrid.RowHeadersVisible = False
        Me.CellGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CellGrid.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.CellGrid.RowTemplate.Height = 19
        Me.CellGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CellGrid.Size = New System.Drawing.Size(37, 38)
        Me.CellGrid.TabIndex = 0
        Me.CellGrid.Visible = False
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
        'ContentControl
        Me.ContentControl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpMenuItem, Me.PrintMenuItem, Me.MenuSeparator1, Me.SaveMenuItem, Me.DeleteMenuItem, Me.BoldMenuItem, Me.MenuSeparator2, Me.ItalicMenuItem, Me.UnderlineMenuItem})
        Me.ContentControl.Name = "ContextMenuStrip1"
        Me.ContentControl.ShowImageMargin = False
        Me.ContentControl.Size = New System.Drawing.Size(245, 170)
        'HelpMenuItem
        Me.HelpMenuItem.Name = "ToolStripMenuItem1"
        Me.HelpMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.HelpMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.HelpMenuItem.Text = "付箋表示/非表示"
        'PrintMenuItem
        Me.PrintMenuItem.Name = "ToolStripMenuItem25"
        Me.PrintMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.PrintMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.PrintMenuItem.Text = "編集する"
        'MenuSeparator1
        Me.MenuSeparator1.Name = "ToolStripSeparator11"
        Me.MenuSeparator1.Size = New System.Drawing.Size(241, 6)
        'SaveMenuItem
        Me.SaveMenuItem.Name = "ToolStripMenuItem2"
        Me.SaveMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.SaveMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.SaveMenuItem.Text = "コピー"
        'DeleteMenuItem
        Me.DeleteMenuItem.Name = "ToolStripMenuItem3"
        Me.DeleteMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.DeleteMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.DeleteMenuItem.Text = "切り取り"
        'BoldMenuItem
        Me.BoldMenuItem.Name = "ToolStripMenuItem12"
        Me.BoldMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.BoldMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.BoldMenuItem.Text = "貼り付け"
        'MenuSeparator2
        Me.MenuSeparator2.Name = "ToolStripSeparator8"
        Me.MenuSeparator2.Size = New System.Drawing.Size(241, 6)
        'ItalicMenuItem
        Me.ItalicMenuItem.Name = "ページの一行目を貼り付けToolStripMenuItem"
        Me.ItalicMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.ItalicMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.ItalicMenuItem.Text = "ページの一行目を貼り付け"
        'UnderlineMenuItem
        Me.UnderlineMenuItem.Name = "全行にページの一行目を貼り付けToolStripMenuItem"
        Me.UnderlineMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.UnderlineMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.UnderlineMenuItem.Text = "全行にページの一行目を貼り付け"
        'Editor
        Me.Editor.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Editor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Editor.CausesValidation = False
        Me.Editor.DetectUrls = False
        Me.Editor.Location = New System.Drawing.Point(195, 239)
        Me.Editor.Name = "TempRichTextBox"
        Me.Editor.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.Editor.ShortcutsEnabled = False
        Me.Editor.Size = New System.Drawing.Size(22, 21)
        Me.Editor.TabIndex = 56
        Me.Editor.TabStop = False
        Me.Editor.Text = ""
        Me.Editor.Visible = False
        Me.Editor.WordWrap = False
        'MainForm
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(286, 360)
        Me.Controls.Add(Me.Editor)
        Me.Controls.Add(Me.CellGrid)
        Me.Controls.Add(Me.MainLayout)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.SignaturePreview)
        Me.Controls.Add(Me.KeyInputPanel)
        Me.Controls.Add(Me.DragTargetPanel)
        Me.Controls.Add(Me.ButtonLayout)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1200, 930)
        Me.MinimumSize = New System.Drawing.Size(270, 360)
        Me.Name = "FrmMemo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Controls.SetChildIndex(Me.ButtonLayout, 0)
        Me.Controls.SetChildIndex(Me.DragTargetPanel, 0)
        Me.Controls.SetChildIndex(Me.KeyInputPanel, 0)
        Me.Controls.SetChildIndex(Me.SignaturePreview, 0)
        Me.Controls.SetChildIndex(Me.DescriptionLabel, 0)
        Me.Controls.SetChildIndex(Me.MainLayout, 0)
        Me.Controls.SetChildIndex(Me.CellGrid, 0)
        Me.Controls.SetChildIndex(Me.Editor, 0)
        Me.DropPanel.ResumeLayout(False)
        Me.DropPanel.PerformLayout()
        Me.MainLayout.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.ReadOnlyLabel2.ResumeLayout(False)
        Me.ButtonLayout.ResumeLayout(False)
        Me.DragTargetPanel.ResumeLayout(False)
        CType(Me.LogoImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BannerImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThumbnailImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KeyInputPanel.ResumeLayout(False)
        Me.ReadOnlyLabel4.ResumeLayout(False)
        CType(Me.SignaturePreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MouldingPanel.ResumeLayout(False)
        CType(Me.CellGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DropPanel As System.Windows.Forms.Panel
    Friend WithEvents ApplyButton As ButtonControls.BackgroundImageButton
    Friend WithEvents PrimaryButton As ButtonControls.BackgroundImageButton
    Friend WithEvents SecondaryButton As ButtonControls.BackgroundImageButton
    Friend WithEvents MoveDownButton As ButtonControls.BackgroundImageButton
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TitleLabel3 As System.Windows.Forms.Label
    Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents ToolbarExitItem As ButtonControls.DimmableImageButton
    Friend WithEvents PageList As System.Windows.Forms.ListBox
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ReadOnlyLabel2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ReadOnlyLabel3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DescriptionLabel As PrintableRichTextBox
    Friend WithEvents ButtonLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DragTargetPanel As System.Windows.Forms.Panel
    Friend WithEvents FitPageButton As ButtonControls.ShadedButton
    Friend WithEvents ZoomOutButton As ButtonControls.ShadedButton
    Friend WithEvents ZoomInButton As ButtonControls.ShadedButton
    Friend WithEvents ToolbarHelpItem As ButtonControls.DimmableImageButton
    Friend WithEvents ToolbarPreviewItem As ButtonControls.DimmableImageButton
    Friend WithEvents ToolbarPrintItem As ButtonControls.DimmableImageButton
    Friend WithEvents ToolbarSaveItem As ButtonControls.DimmableImageButton
    Friend WithEvents ToolbarOpenItem As ButtonControls.DimmableImageButton
    Friend WithEvents LogoImage As System.Windows.Forms.PictureBox
    Friend WithEvents BannerImage As System.Windows.Forms.PictureBox
    Friend WithEvents ThumbnailImage As System.Windows.Forms.PictureBox
    Friend WithEvents KeyInputPanel As System.Windows.Forms.Panel
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents PageSetupButton As ButtonControls.ImageButton
    Friend Shadows WithEvents HelpButton As ButtonControls.ImageButton
    Friend WithEvents MoveUpButton As ButtonControls.ImageButton
    Friend WithEvents RemoveItemButton As ButtonControls.ImageButton
    Friend WithEvents AddItemButton As ButtonControls.ImageButton
    Friend WithEvents ReadOnlyLabel4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RotateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlipMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReloadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReloadSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SortMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BookmarkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SignaturePreview As System.Windows.Forms.PictureBox
    Friend WithEvents PrintOptionsDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintJob As System.Drawing.Printing.PrintDocument
    Friend WithEvents PreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageLayoutDialog As System.Windows.Forms.PageSetupDialog
    Friend WithEvents MouldingPanel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Help As System.Windows.Forms.HelpProvider
    Friend WithEvents CellGrid As AutoWidthGrid
    Friend WithEvents TitleColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PageColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BoldMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItalicMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnderlineMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Editor As System.Windows.Forms.RichTextBox
    Friend WithEvents Tips As System.Windows.Forms.ToolTip
End Class
End Namespace
