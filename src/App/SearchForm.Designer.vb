Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SearchForm))
        Me.KeywordBox = New System.Windows.Forms.TextBox()
        Me.SearchButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.DownButton = New System.Windows.Forms.Button()
        Me.UpButton = New System.Windows.Forms.Button()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.ProgressPanel = New System.Windows.Forms.Panel()
        Me.StopLabel = New System.Windows.Forms.Label()
        Me.StopButton = New System.Windows.Forms.Button()
        Me.ProgressLabel = New System.Windows.Forms.Label()
        Me.ListOutButton = New System.Windows.Forms.Button()
        Me.CountLabel = New System.Windows.Forms.Label()
        Me.CountUnitLabel = New System.Windows.Forms.Label()
        Me.ResultLabel = New System.Windows.Forms.Label()
        Me.CategoryComboBox = New System.Windows.Forms.ComboBox()
        Me.MainLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.TopLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.SearchPanel = New System.Windows.Forms.Panel()
        Me.OptionGroup = New System.Windows.Forms.GroupBox()
        Me.AttachmentCheck = New System.Windows.Forms.CheckBox()
        Me.DateUpCheck = New System.Windows.Forms.CheckBox()
        Me.BookmarkCheck = New System.Windows.Forms.CheckBox()
        Me.StickyCheck = New System.Windows.Forms.CheckBox()
        Me.DateGroup = New System.Windows.Forms.GroupBox()
        Me.LastMonthRadio = New System.Windows.Forms.RadioButton()
        Me.ThisMonthRadio = New System.Windows.Forms.RadioButton()
        Me.LastWeekRadio = New System.Windows.Forms.RadioButton()
        Me.ThisWeekRadio = New System.Windows.Forms.RadioButton()
        Me.DateRangeRadio = New System.Windows.Forms.RadioButton()
        Me.ThreeDaysRadio = New System.Windows.Forms.RadioButton()
        Me.ThirtyOneDaysRadio = New System.Windows.Forms.RadioButton()
        Me.DateSeparatorLabel = New System.Windows.Forms.Label()
        Me.DateToBox = New System.Windows.Forms.TextBox()
        Me.TodayRadio = New System.Windows.Forms.RadioButton()
        Me.SevenDaysRadio = New System.Windows.Forms.RadioButton()
        Me.DateFromBox = New System.Windows.Forms.TextBox()
        Me.DateCreatedCheck = New System.Windows.Forms.CheckBox()
        Me.FindOptionCheck = New System.Windows.Forms.CheckBox()
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.FooterLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.FooterLeftPanel = New System.Windows.Forms.Panel()
        Me.FooterRightPanel = New System.Windows.Forms.Panel()
        Me.ResultGrid = New ColumnFitGrid()
        Me.PageColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CategoryColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContentColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StickyColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BookmarkColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AttachmentColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CreatedColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UpdatedColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProgressPanel.SuspendLayout()
        Me.MainLayout.SuspendLayout()
        Me.TopLayout.SuspendLayout()
        Me.SearchPanel.SuspendLayout()
        Me.OptionGroup.SuspendLayout()
        Me.DateGroup.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.FooterLayout.SuspendLayout()
        Me.FooterLeftPanel.SuspendLayout()
        Me.FooterRightPanel.SuspendLayout()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KeywordBox
        '
        Me.KeywordBox.AcceptsTab = True
        Me.KeywordBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.KeywordBox.Location = New System.Drawing.Point(148, 5)
        Me.KeywordBox.Name = "txtKeyWord"
        Me.KeywordBox.Size = New System.Drawing.Size(229, 19)
        Me.KeywordBox.TabIndex = 1
        '
        'SearchButton
        '
        Me.SearchButton.Location = New System.Drawing.Point(382, 3)
        Me.SearchButton.Name = "btnSearch"
        Me.SearchButton.Size = New System.Drawing.Size(87, 23)
        Me.SearchButton.TabIndex = 2
        Me.SearchButton.Text = "検索"
        Me.SearchButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.White
        Me.CloseButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CloseButton.Location = New System.Drawing.Point(105, 4)
        Me.CloseButton.Name = "BtnCancel"
        Me.CloseButton.Size = New System.Drawing.Size(82, 23)
        Me.CloseButton.TabIndex = 25
        Me.CloseButton.Text = "閉じる"
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'DownButton
        '
        Me.DownButton.Location = New System.Drawing.Point(4, 4)
        Me.DownButton.Name = "btnDown"
        Me.DownButton.Size = New System.Drawing.Size(45, 23)
        Me.DownButton.TabIndex = 22
        Me.DownButton.Text = "↓"
        Me.DownButton.UseVisualStyleBackColor = True
        '
        'UpButton
        '
        Me.UpButton.Location = New System.Drawing.Point(51, 4)
        Me.UpButton.Name = "btnUp"
        Me.UpButton.Size = New System.Drawing.Size(45, 23)
        Me.UpButton.TabIndex = 23
        Me.UpButton.Text = "↑"
        Me.UpButton.UseVisualStyleBackColor = True
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(41, 8)
        Me.ProgressBar.Name = "ProgressBar1"
        Me.ProgressBar.Size = New System.Drawing.Size(298, 20)
        Me.ProgressBar.TabIndex = 6
        '
        'ProgressPanel
        '
        Me.ProgressPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressPanel.Controls.Add(Me.StopLabel)
        Me.ProgressPanel.Controls.Add(Me.StopButton)
        Me.ProgressPanel.Controls.Add(Me.ProgressLabel)
        Me.ProgressPanel.Controls.Add(Me.ProgressBar)
        Me.ProgressPanel.Location = New System.Drawing.Point(137, 84)
        Me.ProgressPanel.Name = "ProgressPanel"
        Me.ProgressPanel.Size = New System.Drawing.Size(348, 60)
        Me.ProgressPanel.TabIndex = 4
        Me.ProgressPanel.Visible = False
        '
        'StopLabel
        '
        Me.StopLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StopLabel.ForeColor = System.Drawing.Color.Red
        Me.StopLabel.Location = New System.Drawing.Point(6, 37)
        Me.StopLabel.Name = "LblStop"
        Me.StopLabel.Size = New System.Drawing.Size(253, 18)
        Me.StopLabel.TabIndex = 9
        Me.StopLabel.Text = "※検索結果が2000件を超え検索が中断されました。"
        '
        'StopButton
        '
        Me.StopButton.Location = New System.Drawing.Point(264, 31)
        Me.StopButton.Name = "btnStop"
        Me.StopButton.Size = New System.Drawing.Size(75, 23)
        Me.StopButton.TabIndex = 21
        Me.StopButton.Text = "中断"
        Me.StopButton.UseVisualStyleBackColor = True
        '
        'ProgressLabel
        '
        Me.ProgressLabel.AutoSize = True
        Me.ProgressLabel.Location = New System.Drawing.Point(6, 12)
        Me.ProgressLabel.Name = "Label1"
        Me.ProgressLabel.Size = New System.Drawing.Size(29, 12)
        Me.ProgressLabel.TabIndex = 7
        Me.ProgressLabel.Text = "進捗"
        '
        'ListOutButton
        '
        Me.ListOutButton.Location = New System.Drawing.Point(7, 4)
        Me.ListOutButton.Name = "BtnListOut"
        Me.ListOutButton.Size = New System.Drawing.Size(82, 23)
        Me.ListOutButton.TabIndex = 24
        Me.ListOutButton.Text = "一覧の保存"
        Me.ListOutButton.UseVisualStyleBackColor = True
        '
        'CountLabel
        '
        Me.CountLabel.Location = New System.Drawing.Point(193, 10)
        Me.CountLabel.Name = "lblCount"
        Me.CountLabel.Size = New System.Drawing.Size(30, 12)
        Me.CountLabel.TabIndex = 8
        Me.CountLabel.Text = "9999"
        Me.CountLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CountUnitLabel
        '
        Me.CountUnitLabel.AutoSize = True
        Me.CountUnitLabel.Location = New System.Drawing.Point(223, 10)
        Me.CountUnitLabel.Name = "Label3"
        Me.CountUnitLabel.Size = New System.Drawing.Size(17, 12)
        Me.CountUnitLabel.TabIndex = 9
        Me.CountUnitLabel.Text = "件"
        '
        'ResultLabel
        '
        Me.ResultLabel.AutoSize = True
        Me.ResultLabel.Location = New System.Drawing.Point(140, 10)
        Me.ResultLabel.Name = "Label2"
        Me.ResultLabel.Size = New System.Drawing.Size(53, 12)
        Me.ResultLabel.TabIndex = 10
        Me.ResultLabel.Text = "検索結果"
        '
        'CategoryComboBox
        '
        Me.CategoryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CategoryComboBox.FormattingEnabled = True
        Me.CategoryComboBox.ItemHeight = 12
        Me.CategoryComboBox.Location = New System.Drawing.Point(4, 4)
        Me.CategoryComboBox.Name = "cmbBunrui"
        Me.CategoryComboBox.Size = New System.Drawing.Size(139, 20)
        Me.CategoryComboBox.TabIndex = 0
        '
        'MainLayout
        '
        Me.MainLayout.ColumnCount = 1
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayout.Controls.Add(Me.TopLayout, 0, 0)
        Me.MainLayout.Controls.Add(Me.BottomPanel, 0, 1)
        Me.MainLayout.Controls.Add(Me.FooterLayout, 0, 2)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(5, 3)
        Me.MainLayout.Name = "TableLayoutPanel1"
        Me.MainLayout.RowCount = 3
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.MainLayout.Size = New System.Drawing.Size(629, 351)
        Me.MainLayout.TabIndex = 11
        '
        'TopLayout
        '
        Me.TopLayout.ColumnCount = 2
        Me.TopLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TopLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TopLayout.Controls.Add(Me.SearchPanel, 0, 0)
        Me.TopLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopLayout.Location = New System.Drawing.Point(0, 0)
        Me.TopLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.TopLayout.Name = "TableLayoutPanel2"
        Me.TopLayout.RowCount = 1
        Me.TopLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TopLayout.Size = New System.Drawing.Size(629, 115)
        Me.TopLayout.TabIndex = 0
        '
        'SearchPanel
        '
        Me.TopLayout.SetColumnSpan(Me.SearchPanel, 2)
        Me.SearchPanel.Controls.Add(Me.OptionGroup)
        Me.SearchPanel.Controls.Add(Me.FindOptionCheck)
        Me.SearchPanel.Controls.Add(Me.SearchButton)
        Me.SearchPanel.Controls.Add(Me.CategoryComboBox)
        Me.SearchPanel.Controls.Add(Me.KeywordBox)
        Me.SearchPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SearchPanel.Location = New System.Drawing.Point(0, 0)
        Me.SearchPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.SearchPanel.Name = "Panel1"
        Me.SearchPanel.Size = New System.Drawing.Size(629, 115)
        Me.SearchPanel.TabIndex = 0
        '
        'OptionGroup
        '
        Me.OptionGroup.Controls.Add(Me.AttachmentCheck)
        Me.OptionGroup.Controls.Add(Me.DateUpCheck)
        Me.OptionGroup.Controls.Add(Me.BookmarkCheck)
        Me.OptionGroup.Controls.Add(Me.StickyCheck)
        Me.OptionGroup.Controls.Add(Me.DateGroup)
        Me.OptionGroup.Controls.Add(Me.DateCreatedCheck)
        Me.OptionGroup.Location = New System.Drawing.Point(4, 29)
        Me.OptionGroup.Name = "GroupBox2"
        Me.OptionGroup.Size = New System.Drawing.Size(560, 78)
        Me.OptionGroup.TabIndex = 28
        Me.OptionGroup.TabStop = False
        Me.OptionGroup.Text = "検索オプション"
        '
        'AttachmentCheck
        '
        Me.AttachmentCheck.AutoSize = True
        Me.AttachmentCheck.Location = New System.Drawing.Point(10, 53)
        Me.AttachmentCheck.Name = "CheckBox3"
        Me.AttachmentCheck.Size = New System.Drawing.Size(66, 16)
        Me.AttachmentCheck.TabIndex = 6
        Me.AttachmentCheck.Text = "添付あり"
        Me.AttachmentCheck.UseVisualStyleBackColor = True
        '
        'DateUpCheck
        '
        Me.DateUpCheck.AutoSize = True
        Me.DateUpCheck.Location = New System.Drawing.Point(108, 17)
        Me.DateUpCheck.Name = "chkDateUp"
        Me.DateUpCheck.Size = New System.Drawing.Size(60, 16)
        Me.DateUpCheck.TabIndex = 8
        Me.DateUpCheck.Text = "更新日"
        Me.DateUpCheck.UseVisualStyleBackColor = True
        '
        'BookmarkCheck
        '
        Me.BookmarkCheck.AutoSize = True
        Me.BookmarkCheck.Location = New System.Drawing.Point(10, 35)
        Me.BookmarkCheck.Name = "CheckBox2"
        Me.BookmarkCheck.Size = New System.Drawing.Size(69, 16)
        Me.BookmarkCheck.TabIndex = 5
        Me.BookmarkCheck.Text = "しおりあり"
        Me.BookmarkCheck.UseVisualStyleBackColor = True
        '
        'StickyCheck
        '
        Me.StickyCheck.AutoSize = True
        Me.StickyCheck.Location = New System.Drawing.Point(10, 17)
        Me.StickyCheck.Name = "CheckBox1"
        Me.StickyCheck.Size = New System.Drawing.Size(66, 16)
        Me.StickyCheck.TabIndex = 4
        Me.StickyCheck.Text = "付箋あり"
        Me.StickyCheck.UseVisualStyleBackColor = True
        '
        'DateGroup
        '
        Me.DateGroup.Controls.Add(Me.LastMonthRadio)
        Me.DateGroup.Controls.Add(Me.ThisMonthRadio)
        Me.DateGroup.Controls.Add(Me.LastWeekRadio)
        Me.DateGroup.Controls.Add(Me.ThisWeekRadio)
        Me.DateGroup.Controls.Add(Me.DateRangeRadio)
        Me.DateGroup.Controls.Add(Me.ThreeDaysRadio)
        Me.DateGroup.Controls.Add(Me.ThirtyOneDaysRadio)
        Me.DateGroup.Controls.Add(Me.DateSeparatorLabel)
        Me.DateGroup.Controls.Add(Me.DateToBox)
        Me.DateGroup.Controls.Add(Me.TodayRadio)
        Me.DateGroup.Controls.Add(Me.SevenDaysRadio)
        Me.DateGroup.Controls.Add(Me.DateFromBox)
        Me.DateGroup.Location = New System.Drawing.Point(196, 7)
        Me.DateGroup.Name = "GroupBox1"
        Me.DateGroup.Size = New System.Drawing.Size(357, 65)
        Me.DateGroup.TabIndex = 27
        Me.DateGroup.TabStop = False
        '
        'LastMonthRadio
        '
        Me.LastMonthRadio.AutoSize = True
        Me.LastMonthRadio.Location = New System.Drawing.Point(278, 26)
        Me.LastMonthRadio.Name = "RadioButton8"
        Me.LastMonthRadio.Size = New System.Drawing.Size(47, 16)
        Me.LastMonthRadio.TabIndex = 16
        Me.LastMonthRadio.Text = "先月"
        Me.LastMonthRadio.UseVisualStyleBackColor = True
        '
        'ThisMonthRadio
        '
        Me.ThisMonthRadio.AutoSize = True
        Me.ThisMonthRadio.Location = New System.Drawing.Point(174, 26)
        Me.ThisMonthRadio.Name = "RadioButton7"
        Me.ThisMonthRadio.Size = New System.Drawing.Size(47, 16)
        Me.ThisMonthRadio.TabIndex = 15
        Me.ThisMonthRadio.Text = "今月"
        Me.ThisMonthRadio.UseVisualStyleBackColor = True
        '
        'LastWeekRadio
        '
        Me.LastWeekRadio.AutoSize = True
        Me.LastWeekRadio.Location = New System.Drawing.Point(82, 26)
        Me.LastWeekRadio.Name = "RadioButton6"
        Me.LastWeekRadio.Size = New System.Drawing.Size(47, 16)
        Me.LastWeekRadio.TabIndex = 14
        Me.LastWeekRadio.Text = "先週"
        Me.LastWeekRadio.UseVisualStyleBackColor = True
        '
        'ThisWeekRadio
        '
        Me.ThisWeekRadio.AutoSize = True
        Me.ThisWeekRadio.Location = New System.Drawing.Point(10, 26)
        Me.ThisWeekRadio.Name = "RadioButton5"
        Me.ThisWeekRadio.Size = New System.Drawing.Size(47, 16)
        Me.ThisWeekRadio.TabIndex = 13
        Me.ThisWeekRadio.Text = "今週"
        Me.ThisWeekRadio.UseVisualStyleBackColor = True
        '
        'DateRangeRadio
        '
        Me.DateRangeRadio.AutoSize = True
        Me.DateRangeRadio.Location = New System.Drawing.Point(10, 43)
        Me.DateRangeRadio.Name = "RadioButton9"
        Me.DateRangeRadio.Size = New System.Drawing.Size(71, 16)
        Me.DateRangeRadio.TabIndex = 17
        Me.DateRangeRadio.Text = "日付指定"
        Me.DateRangeRadio.UseVisualStyleBackColor = True
        '
        'ThreeDaysRadio
        '
        Me.ThreeDaysRadio.AutoSize = True
        Me.ThreeDaysRadio.Location = New System.Drawing.Point(82, 9)
        Me.ThreeDaysRadio.Name = "RadioButton2"
        Me.ThreeDaysRadio.Size = New System.Drawing.Size(67, 16)
        Me.ThreeDaysRadio.TabIndex = 10
        Me.ThreeDaysRadio.Text = "３日以内"
        Me.ThreeDaysRadio.UseVisualStyleBackColor = True
        '
        'ThirtyOneDaysRadio
        '
        Me.ThirtyOneDaysRadio.AutoSize = True
        Me.ThirtyOneDaysRadio.Location = New System.Drawing.Point(278, 9)
        Me.ThirtyOneDaysRadio.Name = "RadioButton4"
        Me.ThirtyOneDaysRadio.Size = New System.Drawing.Size(75, 16)
        Me.ThirtyOneDaysRadio.TabIndex = 12
        Me.ThirtyOneDaysRadio.Text = "３１日以内"
        Me.ThirtyOneDaysRadio.UseVisualStyleBackColor = True
        '
        'DateSeparatorLabel
        '
        Me.DateSeparatorLabel.AutoSize = True
        Me.DateSeparatorLabel.Location = New System.Drawing.Point(159, 45)
        Me.DateSeparatorLabel.Name = "Label5"
        Me.DateSeparatorLabel.Size = New System.Drawing.Size(17, 12)
        Me.DateSeparatorLabel.TabIndex = 6
        Me.DateSeparatorLabel.Text = "～"
        '
        'DateToBox
        '
        Me.DateToBox.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DateToBox.Location = New System.Drawing.Point(180, 42)
        Me.DateToBox.MaxLength = 10
        Me.DateToBox.Name = "txtDateTo"
        Me.DateToBox.Size = New System.Drawing.Size(72, 19)
        Me.DateToBox.TabIndex = 19
        '
        'TodayRadio
        '
        Me.TodayRadio.AutoSize = True
        Me.TodayRadio.Location = New System.Drawing.Point(10, 10)
        Me.TodayRadio.Name = "RadioButton1"
        Me.TodayRadio.Size = New System.Drawing.Size(47, 16)
        Me.TodayRadio.TabIndex = 9
        Me.TodayRadio.Text = "今日"
        Me.TodayRadio.UseVisualStyleBackColor = True
        '
        'SevenDaysRadio
        '
        Me.SevenDaysRadio.AutoSize = True
        Me.SevenDaysRadio.Checked = True
        Me.SevenDaysRadio.Location = New System.Drawing.Point(174, 10)
        Me.SevenDaysRadio.Name = "RadioButton3"
        Me.SevenDaysRadio.Size = New System.Drawing.Size(67, 16)
        Me.SevenDaysRadio.TabIndex = 11
        Me.SevenDaysRadio.TabStop = True
        Me.SevenDaysRadio.Text = "７日以内"
        Me.SevenDaysRadio.UseVisualStyleBackColor = True
        '
        'DateFromBox
        '
        Me.DateFromBox.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DateFromBox.Location = New System.Drawing.Point(82, 42)
        Me.DateFromBox.MaxLength = 10
        Me.DateFromBox.Name = "txtDateFrom"
        Me.DateFromBox.Size = New System.Drawing.Size(72, 19)
        Me.DateFromBox.TabIndex = 18
        '
        'DateCreatedCheck
        '
        Me.DateCreatedCheck.AutoSize = True
        Me.DateCreatedCheck.Location = New System.Drawing.Point(108, 35)
        Me.DateCreatedCheck.Name = "chkDateCleate"
        Me.DateCreatedCheck.Size = New System.Drawing.Size(60, 16)
        Me.DateCreatedCheck.TabIndex = 7
        Me.DateCreatedCheck.Text = "作成日"
        Me.DateCreatedCheck.UseVisualStyleBackColor = True
        Me.DateCreatedCheck.Visible = False
        '
        'FindOptionCheck
        '
        Me.FindOptionCheck.AutoSize = True
        Me.FindOptionCheck.Location = New System.Drawing.Point(478, 8)
        Me.FindOptionCheck.Name = "chkFindOption"
        Me.FindOptionCheck.Size = New System.Drawing.Size(91, 16)
        Me.FindOptionCheck.TabIndex = 3
        Me.FindOptionCheck.Text = "検索オプション"
        Me.FindOptionCheck.UseVisualStyleBackColor = True
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.ProgressPanel)
        Me.BottomPanel.Controls.Add(Me.ResultGrid)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BottomPanel.Location = New System.Drawing.Point(3, 118)
        Me.BottomPanel.Name = "Panel2"
        Me.BottomPanel.Size = New System.Drawing.Size(623, 200)
        Me.BottomPanel.TabIndex = 2
        '
        'FooterLayout
        '
        Me.FooterLayout.ColumnCount = 2
        Me.FooterLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.FooterLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 190.0!))
        Me.FooterLayout.Controls.Add(Me.FooterLeftPanel, 0, 0)
        Me.FooterLayout.Controls.Add(Me.FooterRightPanel, 1, 0)
        Me.FooterLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterLayout.Location = New System.Drawing.Point(0, 321)
        Me.FooterLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.FooterLayout.Name = "TableLayoutPanel3"
        Me.FooterLayout.RowCount = 1
        Me.FooterLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.FooterLayout.Size = New System.Drawing.Size(629, 30)
        Me.FooterLayout.TabIndex = 3
        '
        'FooterLeftPanel
        '
        Me.FooterLeftPanel.Controls.Add(Me.CountUnitLabel)
        Me.FooterLeftPanel.Controls.Add(Me.ResultLabel)
        Me.FooterLeftPanel.Controls.Add(Me.CountLabel)
        Me.FooterLeftPanel.Controls.Add(Me.DownButton)
        Me.FooterLeftPanel.Controls.Add(Me.UpButton)
        Me.FooterLeftPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterLeftPanel.Location = New System.Drawing.Point(0, 0)
        Me.FooterLeftPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.FooterLeftPanel.Name = "Panel3"
        Me.FooterLeftPanel.Size = New System.Drawing.Size(439, 30)
        Me.FooterLeftPanel.TabIndex = 0
        '
        'FooterRightPanel
        '
        Me.FooterRightPanel.Controls.Add(Me.CloseButton)
        Me.FooterRightPanel.Controls.Add(Me.ListOutButton)
        Me.FooterRightPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterRightPanel.Location = New System.Drawing.Point(439, 0)
        Me.FooterRightPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.FooterRightPanel.Name = "Panel4"
        Me.FooterRightPanel.Size = New System.Drawing.Size(190, 30)
        Me.FooterRightPanel.TabIndex = 1
        '
        'ResultGrid
        '
        Me.ResultGrid.AllowUserToAddRows = False
        Me.ResultGrid.AllowUserToDeleteRows = False
        Me.ResultGrid.AllowUserToResizeColumns = False
        Me.ResultGrid.AllowUserToResizeRows = False
        Me.ResultGrid.BackgroundColor = System.Drawing.Color.White
        Me.ResultGrid.CausesValidation = False
        Me.ResultGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.ResultGrid.ColumnHeadersHeight = 24
        Me.ResultGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ResultGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PageColumn, Me.CategoryColumn, Me.ContentColumn, Me.StickyColumn, Me.BookmarkColumn, Me.AttachmentColumn, Me.CreatedColumn, Me.UpdatedColumn})
        Me.ResultGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResultGrid.EnableHeadersVisualStyles = False
        Me.ResultGrid.GridColor = System.Drawing.Color.Gray
        Me.ResultGrid.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.ResultGrid.Location = New System.Drawing.Point(0, 0)
        Me.ResultGrid.Margin = New System.Windows.Forms.Padding(10, 2, 10, 5)
        Me.ResultGrid.MultiSelect = False
        Me.ResultGrid.Name = "DataGridView1"
        Me.ResultGrid.ReadOnly = True
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.ResultGrid.RowHeadersVisible = False
        Me.ResultGrid.RowHeadersWidth = 20
        Me.ResultGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultGrid.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.ResultGrid.RowTemplate.Height = 26
        Me.ResultGrid.RowTemplate.ReadOnly = True
        Me.ResultGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultGrid.ShowCellErrors = False
        Me.ResultGrid.ShowCellToolTips = False
        Me.ResultGrid.ShowEditingIcon = False
        Me.ResultGrid.ShowRowErrors = False
        Me.ResultGrid.Size = New System.Drawing.Size(623, 200)
        Me.ResultGrid.TabIndex = 20
        '
        'PageColumn
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PageColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.PageColumn.HeaderText = "ページ"
        Me.PageColumn.MaxInputLength = 5
        Me.PageColumn.Name = "Column5"
        Me.PageColumn.ReadOnly = True
        Me.PageColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PageColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.PageColumn.Width = 40
        '
        'CategoryColumn
        '
        Me.CategoryColumn.HeaderText = "分類"
        Me.CategoryColumn.Name = "Column4"
        Me.CategoryColumn.ReadOnly = True
        Me.CategoryColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'ContentColumn
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ContentColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.ContentColumn.HeaderText = "内容"
        Me.ContentColumn.MaxInputLength = 15
        Me.ContentColumn.Name = "DataGridViewTextBoxColumn1"
        Me.ContentColumn.ReadOnly = True
        Me.ContentColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ContentColumn.Width = 275
        '
        'StickyColumn
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.StickyColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.StickyColumn.HeaderText = "付箋"
        Me.StickyColumn.MaxInputLength = 2
        Me.StickyColumn.Name = "Column2"
        Me.StickyColumn.ReadOnly = True
        Me.StickyColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StickyColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.StickyColumn.Width = 40
        '
        'BookmarkColumn
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BookmarkColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.BookmarkColumn.HeaderText = "しおり"
        Me.BookmarkColumn.MaxInputLength = 2
        Me.BookmarkColumn.Name = "Column3"
        Me.BookmarkColumn.ReadOnly = True
        Me.BookmarkColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BookmarkColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.BookmarkColumn.Width = 40
        '
        'AttachmentColumn
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AttachmentColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.AttachmentColumn.HeaderText = "添付"
        Me.AttachmentColumn.MaxInputLength = 2
        Me.AttachmentColumn.Name = "Column1"
        Me.AttachmentColumn.ReadOnly = True
        Me.AttachmentColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AttachmentColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AttachmentColumn.Width = 40
        '
        'CreatedColumn
        '
        Me.CreatedColumn.HeaderText = "作成日時"
        Me.CreatedColumn.Name = "Column6"
        Me.CreatedColumn.ReadOnly = True
        Me.CreatedColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CreatedColumn.Visible = False
        Me.CreatedColumn.Width = 85
        '
        'UpdatedColumn
        '
        Me.UpdatedColumn.HeaderText = "更新日時"
        Me.UpdatedColumn.Name = "Column7"
        Me.UpdatedColumn.ReadOnly = True
        Me.UpdatedColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.UpdatedColumn.Width = 85
        '
        'SearchForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(639, 357)
        Me.Controls.Add(Me.MainLayout)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 260)
        Me.Name = "frmSearch"
        Me.Opacity = 0.99R
        Me.Padding = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "検索"
        Me.ProgressPanel.ResumeLayout(False)
        Me.ProgressPanel.PerformLayout()
        Me.MainLayout.ResumeLayout(False)
        Me.TopLayout.ResumeLayout(False)
        Me.SearchPanel.ResumeLayout(False)
        Me.SearchPanel.PerformLayout()
        Me.OptionGroup.ResumeLayout(False)
        Me.OptionGroup.PerformLayout()
        Me.DateGroup.ResumeLayout(False)
        Me.DateGroup.PerformLayout()
        Me.BottomPanel.ResumeLayout(False)
        Me.FooterLayout.ResumeLayout(False)
        Me.FooterLeftPanel.ResumeLayout(False)
        Me.FooterLeftPanel.PerformLayout()
        Me.FooterRightPanel.ResumeLayout(False)
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KeywordBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents DownButton As System.Windows.Forms.Button
    Friend WithEvents UpButton As System.Windows.Forms.Button
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressPanel As System.Windows.Forms.Panel
    Friend WithEvents ProgressLabel As System.Windows.Forms.Label
    Friend WithEvents StopButton As System.Windows.Forms.Button
    Friend WithEvents StopLabel As System.Windows.Forms.Label
    Friend WithEvents ListOutButton As System.Windows.Forms.Button
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents CountUnitLabel As System.Windows.Forms.Label
    Friend WithEvents ResultLabel As System.Windows.Forms.Label
    Friend WithEvents CategoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TopLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SearchPanel As System.Windows.Forms.Panel
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents FooterLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FooterLeftPanel As System.Windows.Forms.Panel
    Friend WithEvents FooterRightPanel As System.Windows.Forms.Panel
    Friend WithEvents DateSeparatorLabel As System.Windows.Forms.Label
    Friend WithEvents DateToBox As System.Windows.Forms.TextBox
    Friend WithEvents DateFromBox As System.Windows.Forms.TextBox
    Friend WithEvents AttachmentCheck As System.Windows.Forms.CheckBox
    Friend WithEvents BookmarkCheck As System.Windows.Forms.CheckBox
    Friend WithEvents StickyCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SevenDaysRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ThreeDaysRadio As System.Windows.Forms.RadioButton
    Friend WithEvents TodayRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ThirtyOneDaysRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DateRangeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FindOptionCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DateUpCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DateCreatedCheck As System.Windows.Forms.CheckBox
    Friend WithEvents OptionGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DateGroup As System.Windows.Forms.GroupBox
    Friend WithEvents LastMonthRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ThisMonthRadio As System.Windows.Forms.RadioButton
    Friend WithEvents LastWeekRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ThisWeekRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ResultGrid As ColumnFitGrid
    Friend WithEvents PageColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CategoryColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContentColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StickyColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BookmarkColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AttachmentColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreatedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UpdatedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
