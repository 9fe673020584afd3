Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TopForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TrayMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraySeparator = New System.Windows.Forms.ToolStripSeparator
        Me.TrayMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'TrayIcon
        '
        Me.TrayIcon.ContextMenuStrip = Me.TrayMenu
        Me.TrayIcon.Text = "Sorano's MemoNavi"
        Me.TrayIcon.Visible = True
        '
        'TrayMenu
        '
        Me.TrayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMenuItem, Me.SearchMenuItem, Me.TraySeparator, Me.ExitMenuItem})
        Me.TrayMenu.Name = "ContextMenuStrip1"
        Me.TrayMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TrayMenu.ShowImageMargin = False
        Me.TrayMenu.Size = New System.Drawing.Size(164, 98)
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Name = "MI_開く"
        Me.OpenMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.OpenMenuItem.Text = "Sorano's MemoNaviを開く"
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "MI_終了"
        Me.ExitMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ExitMenuItem.Text = "終了"
        '
        'SearchMenuItem
        '
        Me.SearchMenuItem.Name = "MI_検索"
        Me.SearchMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.SearchMenuItem.Text = "検索画面を開く"
        '
        'TraySeparator
        '
        Me.TraySeparator.Name = "ToolStripSeparator1"
        Me.TraySeparator.Size = New System.Drawing.Size(160, 6)
        '
        'TopForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(35, 35)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTop"
        Me.RightToLeftLayout = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.White
        Me.TrayMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TrayMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraySeparator As System.Windows.Forms.ToolStripSeparator

End Class
End Namespace
