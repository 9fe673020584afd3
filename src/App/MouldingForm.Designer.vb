Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MouldingForm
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MouldingPanel = New System.Windows.Forms.Panel
        Me.TocLabel = New System.Windows.Forms.Label
        Me.ReadOnlyLabel3 = New System.Windows.Forms.Label
        Me.ReadOnlyLabel4 = New System.Windows.Forms.Label
        Me.ReadOnlyLabel2 = New System.Windows.Forms.Label
        Me.ReadOnlyLabel1 = New System.Windows.Forms.Label
        Me.ContentControl = New RoundedFramePictureBox
        Me.MouldingPanel.SuspendLayout()
        CType(Me.ContentControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MouldingPanel
        '
        Me.MouldingPanel.Controls.Add(Me.TocLabel)
        Me.MouldingPanel.Controls.Add(Me.ReadOnlyLabel3)
        Me.MouldingPanel.Controls.Add(Me.ReadOnlyLabel4)
        Me.MouldingPanel.Controls.Add(Me.ReadOnlyLabel2)
        Me.MouldingPanel.Controls.Add(Me.ReadOnlyLabel1)
        Me.MouldingPanel.Controls.Add(Me.ContentControl)
        Me.MouldingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MouldingPanel.Location = New System.Drawing.Point(0, 0)
        Me.MouldingPanel.Name = "Moulding"
        Me.MouldingPanel.Size = New System.Drawing.Size(249, 346)
        Me.MouldingPanel.TabIndex = 1
        '
        'TocLabel
        '
        Me.TocLabel.AutoEllipsis = True
        Me.TocLabel.BackColor = System.Drawing.Color.Black
        Me.TocLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TocLabel.ForeColor = System.Drawing.Color.White
        Me.TocLabel.Location = New System.Drawing.Point(20, 17)
        Me.TocLabel.Name = "lbl_MOKUJI"
        Me.TocLabel.Size = New System.Drawing.Size(118, 16)
        Me.TocLabel.TabIndex = 47
        Me.TocLabel.Text = "目　次"
        Me.TocLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TocLabel.Visible = False
        '
        'ReadOnlyLabel3
        '
        Me.ReadOnlyLabel3.AutoEllipsis = True
        Me.ReadOnlyLabel3.BackColor = System.Drawing.Color.ForestGreen
        Me.ReadOnlyLabel3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ReadOnlyLabel3.ForeColor = System.Drawing.Color.White
        Me.ReadOnlyLabel3.Location = New System.Drawing.Point(40, 19)
        Me.ReadOnlyLabel3.Name = "lblReadOnly3"
        Me.ReadOnlyLabel3.Size = New System.Drawing.Size(98, 12)
        Me.ReadOnlyLabel3.TabIndex = 43
        Me.ReadOnlyLabel3.Text = "READ ONLY"
        Me.ReadOnlyLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ReadOnlyLabel3.Visible = False
        '
        'ReadOnlyLabel4
        '
        Me.ReadOnlyLabel4.BackColor = System.Drawing.Color.ForestGreen
        Me.ReadOnlyLabel4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ReadOnlyLabel4.ForeColor = System.Drawing.Color.White
        Me.ReadOnlyLabel4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ReadOnlyLabel4.Location = New System.Drawing.Point(36, 17)
        Me.ReadOnlyLabel4.Name = "lblReadOnly4"
        Me.ReadOnlyLabel4.Size = New System.Drawing.Size(4, 16)
        Me.ReadOnlyLabel4.TabIndex = 46
        Me.ReadOnlyLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ReadOnlyLabel4.Visible = False
        '
        'ReadOnlyLabel2
        '
        Me.ReadOnlyLabel2.BackColor = System.Drawing.Color.LimeGreen
        Me.ReadOnlyLabel2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ReadOnlyLabel2.ForeColor = System.Drawing.Color.White
        Me.ReadOnlyLabel2.Location = New System.Drawing.Point(27, 17)
        Me.ReadOnlyLabel2.Name = "lblReadOnly2"
        Me.ReadOnlyLabel2.Size = New System.Drawing.Size(9, 16)
        Me.ReadOnlyLabel2.TabIndex = 45
        Me.ReadOnlyLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ReadOnlyLabel2.Visible = False
        '
        'ReadOnlyLabel1
        '
        Me.ReadOnlyLabel1.BackColor = System.Drawing.Color.GreenYellow
        Me.ReadOnlyLabel1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ReadOnlyLabel1.ForeColor = System.Drawing.Color.White
        Me.ReadOnlyLabel1.Location = New System.Drawing.Point(20, 17)
        Me.ReadOnlyLabel1.Name = "lblReadOnly1"
        Me.ReadOnlyLabel1.Size = New System.Drawing.Size(7, 16)
        Me.ReadOnlyLabel1.TabIndex = 44
        Me.ReadOnlyLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ReadOnlyLabel1.Visible = False
        '
        'ContentControl
        '
        Me.ContentControl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ContentControl.CausesValidation = False
        Me.ContentControl.Location = New System.Drawing.Point(5, 5)
        Me.ContentControl.Margin = New System.Windows.Forms.Padding(0)
        Me.ContentControl.Name = "UserControl11"
        Me.ContentControl.Size = New System.Drawing.Size(237, 334)
        Me.ContentControl.TabIndex = 0
        Me.ContentControl.TabStop = False
        '
        'MouldingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(249, 346)
        Me.ControlBox = False
        Me.Controls.Add(Me.MouldingPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BaseForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.MouldingPanel.ResumeLayout(False)
        CType(Me.ContentControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContentControl As RoundedFramePictureBox
    Friend WithEvents MouldingPanel As System.Windows.Forms.Panel
    Friend WithEvents ReadOnlyLabel3 As System.Windows.Forms.Label
    Friend WithEvents ReadOnlyLabel2 As System.Windows.Forms.Label
    Friend WithEvents ReadOnlyLabel1 As System.Windows.Forms.Label
    Friend WithEvents ReadOnlyLabel4 As System.Windows.Forms.Label
    Friend WithEvents TocLabel As System.Windows.Forms.Label
End Class
End Namespace
