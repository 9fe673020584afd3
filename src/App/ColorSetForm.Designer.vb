Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorSetForm
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.CancelButton = New System.Windows.Forms.Button
        Me.BlackButton = New System.Windows.Forms.RadioButton
        Me.BrownButton = New System.Windows.Forms.RadioButton
        Me.OliveButton = New System.Windows.Forms.RadioButton
        Me.GreenButton = New System.Windows.Forms.RadioButton
        Me.PurpleButton = New System.Windows.Forms.RadioButton
        Me.DarkBlueButton = New System.Windows.Forms.RadioButton
        Me.GrayTextButton = New System.Windows.Forms.RadioButton
        Me.TealButton = New System.Windows.Forms.RadioButton
        Me.RedButton = New System.Windows.Forms.RadioButton
        Me.InactiveBorderButton = New System.Windows.Forms.RadioButton
        Me.WhiteButton = New System.Windows.Forms.RadioButton
        Me.PinkButton = New System.Windows.Forms.RadioButton
        Me.MagentaButton = New System.Windows.Forms.RadioButton
        Me.SlateBlueButton = New System.Windows.Forms.RadioButton
        Me.CornflowerBlueButton = New System.Windows.Forms.RadioButton
        Me.BlueButton = New System.Windows.Forms.RadioButton
        Me.YellowButton = New System.Windows.Forms.RadioButton
        Me.GreenYellowButton = New System.Windows.Forms.RadioButton
        Me.LimeButton = New System.Windows.Forms.RadioButton
        Me.OrangeButton = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.CancelButton.BackColor = System.Drawing.Color.White
        Me.CancelButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CancelButton.Location = New System.Drawing.Point(211, 72)
        Me.CancelButton.Name = "Button1"
        Me.CancelButton.Size = New System.Drawing.Size(87, 24)
        Me.CancelButton.TabIndex = 19
        Me.CancelButton.Text = "キャンセル"
        Me.CancelButton.UseVisualStyleBackColor = False
        '
        'R01
        '
        Me.BlackButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.BlackButton.BackColor = System.Drawing.Color.Black
        Me.BlackButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BlackButton.Location = New System.Drawing.Point(12, 12)
        Me.BlackButton.Name = "R01"
        Me.BlackButton.Size = New System.Drawing.Size(25, 25)
        Me.BlackButton.TabIndex = 20
        Me.BlackButton.TabStop = True
        Me.BlackButton.UseVisualStyleBackColor = False
        '
        'R02
        '
        Me.BrownButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.BrownButton.BackColor = System.Drawing.Color.Brown
        Me.BrownButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BrownButton.Location = New System.Drawing.Point(41, 41)
        Me.BrownButton.Name = "R02"
        Me.BrownButton.Size = New System.Drawing.Size(25, 25)
        Me.BrownButton.TabIndex = 21
        Me.BrownButton.TabStop = True
        Me.BrownButton.UseVisualStyleBackColor = False
        '
        'R04
        '
        Me.OliveButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.OliveButton.BackColor = System.Drawing.Color.Olive
        Me.OliveButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OliveButton.Location = New System.Drawing.Point(273, 12)
        Me.OliveButton.Name = "R04"
        Me.OliveButton.Size = New System.Drawing.Size(25, 25)
        Me.OliveButton.TabIndex = 23
        Me.OliveButton.TabStop = True
        Me.OliveButton.UseVisualStyleBackColor = False
        '
        'R03
        '
        Me.GreenButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.GreenButton.BackColor = System.Drawing.Color.Green
        Me.GreenButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GreenButton.Location = New System.Drawing.Point(157, 12)
        Me.GreenButton.Name = "R03"
        Me.GreenButton.Size = New System.Drawing.Size(25, 25)
        Me.GreenButton.TabIndex = 22
        Me.GreenButton.TabStop = True
        Me.GreenButton.UseVisualStyleBackColor = False
        '
        'R06
        '
        Me.PurpleButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.PurpleButton.BackColor = System.Drawing.Color.Purple
        Me.PurpleButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.PurpleButton.Location = New System.Drawing.Point(12, 41)
        Me.PurpleButton.Name = "R06"
        Me.PurpleButton.Size = New System.Drawing.Size(25, 25)
        Me.PurpleButton.TabIndex = 25
        Me.PurpleButton.TabStop = True
        Me.PurpleButton.UseVisualStyleBackColor = False
        '
        'R05
        '
        Me.DarkBlueButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.DarkBlueButton.BackColor = System.Drawing.Color.DarkBlue
        Me.DarkBlueButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.DarkBlueButton.Location = New System.Drawing.Point(41, 12)
        Me.DarkBlueButton.Name = "R05"
        Me.DarkBlueButton.Size = New System.Drawing.Size(25, 25)
        Me.DarkBlueButton.TabIndex = 24
        Me.DarkBlueButton.TabStop = True
        Me.DarkBlueButton.UseVisualStyleBackColor = False
        '
        'R08
        '
        Me.GrayTextButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.GrayTextButton.BackColor = System.Drawing.SystemColors.GrayText
        Me.GrayTextButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GrayTextButton.Location = New System.Drawing.Point(215, 41)
        Me.GrayTextButton.Name = "R08"
        Me.GrayTextButton.Size = New System.Drawing.Size(25, 25)
        Me.GrayTextButton.TabIndex = 27
        Me.GrayTextButton.TabStop = True
        Me.GrayTextButton.UseVisualStyleBackColor = False
        '
        'R07
        '
        Me.TealButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.TealButton.BackColor = System.Drawing.Color.Teal
        Me.TealButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.TealButton.Location = New System.Drawing.Point(186, 12)
        Me.TealButton.Name = "R07"
        Me.TealButton.Size = New System.Drawing.Size(25, 25)
        Me.TealButton.TabIndex = 26
        Me.TealButton.TabStop = True
        Me.TealButton.UseVisualStyleBackColor = False
        '
        'R10
        '
        Me.RedButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.RedButton.BackColor = System.Drawing.Color.Red
        Me.RedButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RedButton.Location = New System.Drawing.Point(70, 41)
        Me.RedButton.Name = "R10"
        Me.RedButton.Size = New System.Drawing.Size(25, 25)
        Me.RedButton.TabIndex = 29
        Me.RedButton.TabStop = True
        Me.RedButton.UseVisualStyleBackColor = False
        '
        'R09
        '
        Me.InactiveBorderButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.InactiveBorderButton.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.InactiveBorderButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.InactiveBorderButton.Location = New System.Drawing.Point(244, 41)
        Me.InactiveBorderButton.Name = "R09"
        Me.InactiveBorderButton.Size = New System.Drawing.Size(25, 25)
        Me.InactiveBorderButton.TabIndex = 28
        Me.InactiveBorderButton.TabStop = True
        Me.InactiveBorderButton.UseVisualStyleBackColor = False
        '
        'R20
        '
        Me.WhiteButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.WhiteButton.BackColor = System.Drawing.Color.White
        Me.WhiteButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.WhiteButton.Location = New System.Drawing.Point(273, 41)
        Me.WhiteButton.Name = "R20"
        Me.WhiteButton.Size = New System.Drawing.Size(25, 25)
        Me.WhiteButton.TabIndex = 39
        Me.WhiteButton.TabStop = True
        Me.WhiteButton.UseVisualStyleBackColor = False
        '
        'R19
        '
        Me.PinkButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.PinkButton.BackColor = System.Drawing.Color.Pink
        Me.PinkButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.PinkButton.Location = New System.Drawing.Point(128, 41)
        Me.PinkButton.Name = "R19"
        Me.PinkButton.Size = New System.Drawing.Size(25, 25)
        Me.PinkButton.TabIndex = 38
        Me.PinkButton.TabStop = True
        Me.PinkButton.UseVisualStyleBackColor = False
        '
        'R18
        '
        Me.MagentaButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.MagentaButton.BackColor = System.Drawing.Color.Magenta
        Me.MagentaButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MagentaButton.Location = New System.Drawing.Point(99, 41)
        Me.MagentaButton.Name = "R18"
        Me.MagentaButton.Size = New System.Drawing.Size(25, 25)
        Me.MagentaButton.TabIndex = 37
        Me.MagentaButton.TabStop = True
        Me.MagentaButton.UseVisualStyleBackColor = False
        '
        'R17
        '
        Me.SlateBlueButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.SlateBlueButton.BackColor = System.Drawing.Color.SlateBlue
        Me.SlateBlueButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SlateBlueButton.Location = New System.Drawing.Point(128, 12)
        Me.SlateBlueButton.Name = "R17"
        Me.SlateBlueButton.Size = New System.Drawing.Size(25, 25)
        Me.SlateBlueButton.TabIndex = 36
        Me.SlateBlueButton.TabStop = True
        Me.SlateBlueButton.UseVisualStyleBackColor = False
        '
        'R16
        '
        Me.CornflowerBlueButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.CornflowerBlueButton.BackColor = System.Drawing.Color.CornflowerBlue
        Me.CornflowerBlueButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CornflowerBlueButton.Location = New System.Drawing.Point(99, 12)
        Me.CornflowerBlueButton.Name = "R16"
        Me.CornflowerBlueButton.Size = New System.Drawing.Size(25, 25)
        Me.CornflowerBlueButton.TabIndex = 35
        Me.CornflowerBlueButton.TabStop = True
        Me.CornflowerBlueButton.UseVisualStyleBackColor = False
        '
        'R15
        '
        Me.BlueButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.BlueButton.BackColor = System.Drawing.Color.Blue
        Me.BlueButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BlueButton.Location = New System.Drawing.Point(70, 12)
        Me.BlueButton.Name = "R15"
        Me.BlueButton.Size = New System.Drawing.Size(25, 25)
        Me.BlueButton.TabIndex = 34
        Me.BlueButton.TabStop = True
        Me.BlueButton.UseVisualStyleBackColor = False
        '
        'R14
        '
        Me.YellowButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.YellowButton.BackColor = System.Drawing.Color.Yellow
        Me.YellowButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.YellowButton.Location = New System.Drawing.Point(157, 41)
        Me.YellowButton.Name = "R14"
        Me.YellowButton.Size = New System.Drawing.Size(25, 25)
        Me.YellowButton.TabIndex = 33
        Me.YellowButton.TabStop = True
        Me.YellowButton.UseVisualStyleBackColor = False
        '
        'R13
        '
        Me.GreenYellowButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.GreenYellowButton.BackColor = System.Drawing.Color.GreenYellow
        Me.GreenYellowButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GreenYellowButton.Location = New System.Drawing.Point(244, 12)
        Me.GreenYellowButton.Name = "R13"
        Me.GreenYellowButton.Size = New System.Drawing.Size(25, 25)
        Me.GreenYellowButton.TabIndex = 32
        Me.GreenYellowButton.TabStop = True
        Me.GreenYellowButton.UseVisualStyleBackColor = False
        '
        'R12
        '
        Me.LimeButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.LimeButton.BackColor = System.Drawing.Color.Lime
        Me.LimeButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LimeButton.Location = New System.Drawing.Point(215, 12)
        Me.LimeButton.Name = "R12"
        Me.LimeButton.Size = New System.Drawing.Size(25, 25)
        Me.LimeButton.TabIndex = 31
        Me.LimeButton.TabStop = True
        Me.LimeButton.UseVisualStyleBackColor = False
        '
        'R11
        '
        Me.OrangeButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.OrangeButton.BackColor = System.Drawing.Color.Orange
        Me.OrangeButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OrangeButton.Location = New System.Drawing.Point(186, 41)
        Me.OrangeButton.Name = "R11"
        Me.OrangeButton.Size = New System.Drawing.Size(25, 25)
        Me.OrangeButton.TabIndex = 30
        Me.OrangeButton.TabStop = True
        Me.OrangeButton.UseVisualStyleBackColor = False
        '
        'FrmFontColorSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 102)
        Me.Controls.Add(Me.WhiteButton)
        Me.Controls.Add(Me.PinkButton)
        Me.Controls.Add(Me.MagentaButton)
        Me.Controls.Add(Me.SlateBlueButton)
        Me.Controls.Add(Me.CornflowerBlueButton)
        Me.Controls.Add(Me.BlueButton)
        Me.Controls.Add(Me.YellowButton)
        Me.Controls.Add(Me.GreenYellowButton)
        Me.Controls.Add(Me.LimeButton)
        Me.Controls.Add(Me.OrangeButton)
        Me.Controls.Add(Me.RedButton)
        Me.Controls.Add(Me.InactiveBorderButton)
        Me.Controls.Add(Me.GrayTextButton)
        Me.Controls.Add(Me.TealButton)
        Me.Controls.Add(Me.PurpleButton)
        Me.Controls.Add(Me.DarkBlueButton)
        Me.Controls.Add(Me.OliveButton)
        Me.Controls.Add(Me.GreenButton)
        Me.Controls.Add(Me.BrownButton)
        Me.Controls.Add(Me.BlackButton)
        Me.Controls.Add(Me.CancelButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFontColorSet"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "色の設定"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents BlackButton As System.Windows.Forms.RadioButton
    Friend WithEvents BrownButton As System.Windows.Forms.RadioButton
    Friend WithEvents OliveButton As System.Windows.Forms.RadioButton
    Friend WithEvents GreenButton As System.Windows.Forms.RadioButton
    Friend WithEvents PurpleButton As System.Windows.Forms.RadioButton
    Friend WithEvents DarkBlueButton As System.Windows.Forms.RadioButton
    Friend WithEvents GrayTextButton As System.Windows.Forms.RadioButton
    Friend WithEvents TealButton As System.Windows.Forms.RadioButton
    Friend WithEvents RedButton As System.Windows.Forms.RadioButton
    Friend WithEvents InactiveBorderButton As System.Windows.Forms.RadioButton
    Friend WithEvents WhiteButton As System.Windows.Forms.RadioButton
    Friend WithEvents PinkButton As System.Windows.Forms.RadioButton
    Friend WithEvents MagentaButton As System.Windows.Forms.RadioButton
    Friend WithEvents SlateBlueButton As System.Windows.Forms.RadioButton
    Friend WithEvents CornflowerBlueButton As System.Windows.Forms.RadioButton
    Friend WithEvents BlueButton As System.Windows.Forms.RadioButton
    Friend WithEvents YellowButton As System.Windows.Forms.RadioButton
    Friend WithEvents GreenYellowButton As System.Windows.Forms.RadioButton
    Friend WithEvents LimeButton As System.Windows.Forms.RadioButton
    Friend WithEvents OrangeButton As System.Windows.Forms.RadioButton
End Class
End Namespace
