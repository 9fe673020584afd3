Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits MouldingForm

    Public IndexButtons As ButtonControls.TabShapedButton()
    Public _applyColorAfterDialog As Boolean
    Private _printOffset As Integer
    Private _lastMousePoint As System.Drawing.Point
    Private _editorReady As Boolean

    <System.Runtime.InteropServices.DllImport("shell32.dll", EntryPoint:="FindExecutable")> _
    Public Shared Function FindExecutable(ByVal file As String, ByVal directory As String, ByVal result As System.Text.StringBuilder) As Integer
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents mk4 As System.Windows.Forms.PictureBox
    Friend WithEvents mk12 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents ListTenpu As System.Windows.Forms.ListBox
    Friend WithEvents OwnerDrawButton2 As ButtonControls.BackgroundImageButton
    Friend WithEvents OwnerDrawButton1 As ButtonControls.BackgroundImageButton
    Friend WithEvents OwnerDrawButton21 As ButtonControls.ImageButton
    Friend WithEvents OwnerDrawButton22 As ButtonControls.ImageButton
    Friend WithEvents OwnerDrawButton23 As ButtonControls.ImageButton
    Friend WithEvents OwnerDrawButton25 As ButtonControls.BackgroundImageButton
    Friend WithEvents txtPage As System.Windows.Forms.TextBox
    Friend WithEvents txtNAIYOU As App.PrintableRichTextBox
    Friend WithEvents OwnerDrawButton26 As ButtonControls.ImageButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CmsIndex As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CmsIndexItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents はがすToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 整列ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OwnerDrawButton3 As ButtonControls.ImageButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents OwnerDrawButton24 As ButtonControls.BackgroundImageButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents マークToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents タブToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 切り取りToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents コピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 貼り付けToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ZOOMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZOOMToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents プレビューToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents 印刷設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents obtn1 As ButtonControls.DimmableImageButton
    Friend WithEvents obtn2 As ButtonControls.DimmableImageButton
    Friend WithEvents obtn3 As ButtonControls.DimmableImageButton
    Friend WithEvents obtn4 As ButtonControls.DimmableImageButton
    Friend WithEvents obtn5 As ButtonControls.DimmableImageButton
    Friend WithEvents IBt3 As ButtonControls.ShadedButton
    Friend WithEvents IBt1 As ButtonControls.ShadedButton
    Friend WithEvents IBt2 As ButtonControls.ShadedButton
    Friend WithEvents PictureBox1 As ButtonControls.DimmableImageButton
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents 色の設定ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ページの一行目を貼り付けToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全行にページの一行目を貼り付けToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TempRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents Grd_Mokuji As App.AutoWidthGrid
    Friend WithEvents WriteRamp As System.Windows.Forms.Label
    Friend WithEvents ReadRamp As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MoPage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents toolTipMsg As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbBunrui As System.Windows.Forms.ComboBox
    Friend WithEvents ChengeBtn As ButtonControls.ShapedHoverButton

End Class
End Namespace
