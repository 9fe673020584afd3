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
        Me.TrayIcon2 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TrayMenu2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MI_開く = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.TraySeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TrayMenu2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TrayIcon2
        '
        Me.TrayIcon2.ContextMenuStrip = Me.TrayMenu2
        Me.TrayIcon2.Text = "Sorano's MemoNavi"
        Me.TrayIcon2.Visible = True
        '
        'TrayMenu2
        '
        Me.TrayMenu2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MI_開く, Me.SearchMenuItem2, Me.TraySeparator2, Me.ExitMenuItem2})
        Me.TrayMenu2.Name = "ContextMenuStrip1"
        Me.TrayMenu2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TrayMenu2.ShowImageMargin = False
        Me.TrayMenu2.Size = New System.Drawing.Size(164, 98)
        '
        'MI_開く
        '
        Me.MI_開く.Name = "MI_開く"
        Me.MI_開く.Size = New System.Drawing.Size(163, 22)
        Me.MI_開く.Text = "Sorano's MemoNaviを開く"
        '
        'ExitMenuItem2
        '
        Me.ExitMenuItem2.Name = "MI_終了"
        Me.ExitMenuItem2.Size = New System.Drawing.Size(163, 22)
        Me.ExitMenuItem2.Text = "終了"
        '
        'SearchMenuItem2
        '
        Me.SearchMenuItem2.Name = "MI_検索"
        Me.SearchMenuItem2.Size = New System.Drawing.Size(163, 22)
        Me.SearchMenuItem2.Text = "検索画面を開く"
        '
        'TraySeparator2
        '
        Me.TraySeparator2.Name = "ToolStripSeparator1"
        Me.TraySeparator2.Size = New System.Drawing.Size(160, 6)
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
        Me.TrayMenu2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TrayIcon2 As System.Windows.Forms.NotifyIcon
    Friend WithEvents TrayMenu2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExitMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MI_開く As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraySeparator2 As System.Windows.Forms.ToolStripSeparator

End Class
End Namespace
