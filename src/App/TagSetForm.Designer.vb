Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TagSetForm
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.TagLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.HobbyLabel = New System.Windows.Forms.Label
        Me.VbLabel = New System.Windows.Forms.Label
        Me.WorkLogLabel = New System.Windows.Forms.Label
        Me.JobLabel = New System.Windows.Forms.Label
        Me.UnsetLabel = New System.Windows.Forms.Label
        Me.FirstRadioButton = New System.Windows.Forms.RadioButton
        Me.SecondRadioButton = New System.Windows.Forms.RadioButton
        Me.ThirdRadioButton = New System.Windows.Forms.RadioButton
        Me.FourthRadioButton = New System.Windows.Forms.RadioButton
        Me.FifthRadioButton = New System.Windows.Forms.RadioButton
        Me.PageNumberLabel = New System.Windows.Forms.Label
        Me.TagLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'TagLayoutPanel
        '
        Me.TagLayoutPanel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TagLayoutPanel.ColumnCount = 2
        Me.TagLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 89.44954!))
        Me.TagLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.55046!))
        Me.TagLayoutPanel.Controls.Add(Me.FifthRadioButton, 1, 4)
        Me.TagLayoutPanel.Controls.Add(Me.FourthRadioButton, 1, 3)
        Me.TagLayoutPanel.Controls.Add(Me.ThirdRadioButton, 1, 2)
        Me.TagLayoutPanel.Controls.Add(Me.SecondRadioButton, 1, 1)
        Me.TagLayoutPanel.Controls.Add(Me.HobbyLabel, 0, 4)
        Me.TagLayoutPanel.Controls.Add(Me.VbLabel, 0, 3)
        Me.TagLayoutPanel.Controls.Add(Me.WorkLogLabel, 0, 2)
        Me.TagLayoutPanel.Controls.Add(Me.JobLabel, 0, 1)
        Me.TagLayoutPanel.Controls.Add(Me.UnsetLabel, 0, 0)
        Me.TagLayoutPanel.Controls.Add(Me.FirstRadioButton, 1, 0)
        Me.TagLayoutPanel.Location = New System.Drawing.Point(11, 11)
        Me.TagLayoutPanel.Name = "TableLayoutPanel1"
        Me.TagLayoutPanel.RowCount = 5
        Me.TagLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TagLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TagLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TagLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TagLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TagLayoutPanel.Size = New System.Drawing.Size(219, 108)
        Me.TagLayoutPanel.TabIndex = 0
        '
        'HobbyLabel
        '
        Me.HobbyLabel.AutoSize = True
        Me.HobbyLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HobbyLabel.Location = New System.Drawing.Point(4, 85)
        Me.HobbyLabel.Name = "Label5"
        Me.HobbyLabel.Size = New System.Drawing.Size(187, 22)
        Me.HobbyLabel.TabIndex = 9
        Me.HobbyLabel.Text = "趣味"
        Me.HobbyLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VbLabel
        '
        Me.VbLabel.AutoSize = True
        Me.VbLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VbLabel.Location = New System.Drawing.Point(4, 64)
        Me.VbLabel.Name = "Label4"
        Me.VbLabel.Size = New System.Drawing.Size(187, 20)
        Me.VbLabel.TabIndex = 8
        Me.VbLabel.Text = "VB関連"
        Me.VbLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WorkLogLabel
        '
        Me.WorkLogLabel.AutoSize = True
        Me.WorkLogLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WorkLogLabel.Location = New System.Drawing.Point(4, 43)
        Me.WorkLogLabel.Name = "Label3"
        Me.WorkLogLabel.Size = New System.Drawing.Size(187, 20)
        Me.WorkLogLabel.TabIndex = 7
        Me.WorkLogLabel.Text = "業務日誌"
        Me.WorkLogLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JobLabel
        '
        Me.JobLabel.AutoSize = True
        Me.JobLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JobLabel.Location = New System.Drawing.Point(4, 22)
        Me.JobLabel.Name = "Label2"
        Me.JobLabel.Size = New System.Drawing.Size(187, 20)
        Me.JobLabel.TabIndex = 6
        Me.JobLabel.Text = "仕事"
        Me.JobLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UnsetLabel
        '
        Me.UnsetLabel.AutoSize = True
        Me.UnsetLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UnsetLabel.Location = New System.Drawing.Point(4, 1)
        Me.UnsetLabel.Name = "Label1"
        Me.UnsetLabel.Size = New System.Drawing.Size(187, 20)
        Me.UnsetLabel.TabIndex = 5
        Me.UnsetLabel.Text = "未設定"
        Me.UnsetLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FirstRadioButton
        '
        Me.FirstRadioButton.AutoSize = True
        Me.FirstRadioButton.Location = New System.Drawing.Point(198, 4)
        Me.FirstRadioButton.Name = "RadioButton1"
        Me.FirstRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.FirstRadioButton.TabIndex = 10
        Me.FirstRadioButton.TabStop = True
        Me.FirstRadioButton.UseVisualStyleBackColor = True
        '
        'SecondRadioButton
        '
        Me.SecondRadioButton.AutoSize = True
        Me.SecondRadioButton.Location = New System.Drawing.Point(198, 25)
        Me.SecondRadioButton.Name = "RadioButton2"
        Me.SecondRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.SecondRadioButton.TabIndex = 11
        Me.SecondRadioButton.TabStop = True
        Me.SecondRadioButton.UseVisualStyleBackColor = True
        '
        'ThirdRadioButton
        '
        Me.ThirdRadioButton.AutoSize = True
        Me.ThirdRadioButton.Location = New System.Drawing.Point(198, 46)
        Me.ThirdRadioButton.Name = "RadioButton3"
        Me.ThirdRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.ThirdRadioButton.TabIndex = 12
        Me.ThirdRadioButton.TabStop = True
        Me.ThirdRadioButton.UseVisualStyleBackColor = True
        '
        'FourthRadioButton
        '
        Me.FourthRadioButton.AutoSize = True
        Me.FourthRadioButton.Location = New System.Drawing.Point(198, 67)
        Me.FourthRadioButton.Name = "RadioButton4"
        Me.FourthRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.FourthRadioButton.TabIndex = 13
        Me.FourthRadioButton.TabStop = True
        Me.FourthRadioButton.UseVisualStyleBackColor = True
        '
        'FifthRadioButton
        '
        Me.FifthRadioButton.AutoSize = True
        Me.FifthRadioButton.Location = New System.Drawing.Point(198, 88)
        Me.FifthRadioButton.Name = "RadioButton5"
        Me.FifthRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.FifthRadioButton.TabIndex = 14
        Me.FifthRadioButton.TabStop = True
        Me.FifthRadioButton.UseVisualStyleBackColor = True
        '
        'PageNumberLabel
        '
        Me.PageNumberLabel.AutoSize = True
        Me.PageNumberLabel.Location = New System.Drawing.Point(99, 128)
        Me.PageNumberLabel.Name = "Label6"
        Me.PageNumberLabel.Size = New System.Drawing.Size(43, 12)
        Me.PageNumberLabel.TabIndex = 21
        Me.PageNumberLabel.Text = "- 166 -"
        '
        'FrmTagSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(241, 145)
        Me.Controls.Add(Me.PageNumberLabel)
        Me.Controls.Add(Me.TagLayoutPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTagSet"
        Me.Text = "Tag"
        Me.TagLayoutPanel.ResumeLayout(False)
        Me.TagLayoutPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TagLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents HobbyLabel As System.Windows.Forms.Label
    Friend WithEvents VbLabel As System.Windows.Forms.Label
    Friend WithEvents WorkLogLabel As System.Windows.Forms.Label
    Friend WithEvents JobLabel As System.Windows.Forms.Label
    Friend WithEvents UnsetLabel As System.Windows.Forms.Label
    Friend WithEvents FifthRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FourthRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ThirdRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SecondRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FirstRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents PageNumberLabel As System.Windows.Forms.Label
End Class
End Namespace
