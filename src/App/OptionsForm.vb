Namespace App
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class OptionsForm
    Inherits System.Windows.Forms.Form
    'オプション管理ダイアログ

    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' These fields are declared WithEvents, so Handles clauses anywhere in this partial class bind
    ''' to them by name. Renaming or removing a field breaks every handler that names it.
    ''' </summary>
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    ''' <summary>
    ''' Each WithEvents field is a property under the hood: assigning a different control to it
    ''' detaches every Handles-bound handler from the old control and attaches it to the new one,
    ''' and assigning Nothing leaves those handlers attached to nothing. A Button whose DialogResult
    ''' is set to anything other than None closes a form shown with ShowDialog when clicked, and
    ''' ShowDialog returns that value.
    ''' </summary>
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    ''' <summary>
    ''' Friend makes every control here reachable from any code in the same assembly, not just from
    ''' this form. A control's Visible getter returns False whenever any parent is hidden, so a
    ''' control on a tab page that is not selected reports False even though its own Visible flag is
    ''' True.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Setting a TabPage's Visible to False does not remove its header from the tab strip. The page
    ''' has to be taken out of the TabControl's TabPages collection to hide it, and that does not
    ''' dispose it or its child controls.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Setting Enabled to False on a group box disables every control inside it, and each child's
    ''' Enabled getter then returns False even if its own flag was left True. Re-enabling the group
    ''' box restores each child to its own flag.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, and setting it outside Minimum to Maximum throws
    ''' ArgumentOutOfRangeException. Stored settings must be checked against each control's range
    ''' before they are loaded into it.
    ''' </summary>
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' With Label.UseMnemonic at its default of True, an ampersand in Text is drawn as an underline
    ''' under the next character rather than shown. Text that may contain an ampersand must double
    ''' it as &amp;&amp; to display one.
    ''' </summary>
    Friend WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls on a tab page that has not been shown yet may not have their window handles created
    ''' until the page is first displayed. Code that needs a handle, or measures laid-out sizes,
    ''' gets different results before and after the user opens the tab.
    ''' </summary>
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' PictureBox does not dispose the Image it holds when a new Image is assigned or when the
    ''' control itself is disposed. Whoever assigns an Image owns it and must dispose the old one
    ''' when replacing it, or the bitmap stays in memory.
    ''' </summary>
    Friend WithEvents PictureBox08 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox07 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox06 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox05 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox04 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox03 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox02 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox01 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Tabs appear in the order of the TabControl's TabPages collection, and SelectedIndex counts
    ''' in that order. Inserting or removing a page shifts the index of every later page, so code
    ''' that selects a tab by number would land on a different page.
    ''' </summary>
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Setting Checked in code raises CheckedChanged exactly as a user click does. Any handler
    ''' bound to this check box therefore also runs while stored values are being loaded into the
    ''' form, not only when the user changes something.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Checked returns True for both the Checked and the Indeterminate CheckState. Code that needs
    ''' to tell these apart has to read CheckState instead.
    ''' </summary>
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text never returns Nothing. Assigning Nothing stores an empty string, so a cleared
    ''' box reads back as "". Assigning Text in code raises TextChanged just like typing does.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Rt As System.Windows.Forms.RichTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' With no item selected, SelectedIndex is -1 and SelectedItem is Nothing. Setting
    ''' SelectedIndex to anything below -1 or at or above Items.Count throws
    ''' ArgumentOutOfRangeException, so an index loaded from stored settings has to be range-checked
    ''' before it is applied.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons are mutually exclusive only among siblings in the same parent container.
    ''' Moving one into another group box or panel changes which buttons it clears.
    ''' </summary>
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Switching between two radio buttons raises CheckedChanged twice: once on the button being
    ''' cleared and once on the button being set. A handler shared by several buttons has to test
    ''' Checked on the sender, or it acts on the cleared button as well.
    ''' </summary>
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' CheckedChanged does not fire when the state moves between Checked and Indeterminate, because
    ''' Checked stays True through that change. Only CheckStateChanged reports it.
    ''' </summary>
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton46 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton47 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' ValueChanged fires when Value is set in code as well as by the user. It does not fire when
    ''' the new value equals the current one, so assigning an unchanged setting triggers no handler.
    ''' </summary>
    Friend WithEvents NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton44 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton45 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Button.PerformClick raises Click only when the button can be selected. If the button is
    ''' disabled or hidden, calling it does nothing and no handler runs.
    ''' </summary>
    Friend WithEvents Button15 As System.Windows.Forms.Button
    ''' <summary>
    ''' A PictureBox cannot take keyboard focus. A Click handler on it can be reached only with the
    ''' mouse, not by tabbing to it and pressing a key.
    ''' </summary>
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Changing Minimum or Maximum clamps the current Value into the new range. For example, with
    ''' Value 10, setting Minimum to 20 raises Value to 20 and raises ValueChanged. The order in
    ''' which the range and the value are assigned therefore changes the final result.
    ''' </summary>
    Friend WithEvents NumericUpDown13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Check boxes, unlike radio buttons, never clear one another, even when they sit in the same
    ''' group box. Any rule that only some combinations may be on at once has to be enforced by
    ''' handler code.
    ''' </summary>
    Friend WithEvents ChkFreeC As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFreeB As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFreeA As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' If AutoCheck is set to False, clicking a radio button neither checks it nor clears its
    ''' siblings. Code then has to set Checked itself.
    ''' </summary>
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' A TextBox keeps leading and trailing spaces exactly as typed. Code that compares or stores
    ''' the text must trim it itself if those spaces should not count.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton22 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Value is a Decimal, and VB's CInt rounds halves to the nearest even number. For example,
    ''' CInt(2.5D) gives 2 and CInt(3.5D) gives 4, so converting a fractional value to Integer can
    ''' differ from ordinary rounding.
    ''' </summary>
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton23 As System.Windows.Forms.RadioButton
    Friend WithEvents Button17 As System.Windows.Forms.Button
    ''' <summary>
    ''' Under the default SizeMode of Normal, an image larger than the box is drawn from the
    ''' top-left corner and clipped. It is not scaled to fit.
    ''' </summary>
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton24 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton25 As System.Windows.Forms.RadioButton
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' The TabControl's Selecting event fires before the selected page changes and can be cancelled
    ''' with e.Cancel. Checking a page's input when the user leaves it belongs there, not in this
    ''' page's own events.
    ''' </summary>
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    ''' <summary>
    ''' While AllowUserToAddRows is True, the grid keeps a blank placeholder row at the bottom, and
    ''' Rows.Count includes it. For example, two entered rows give a Count of 3. Loops over Rows
    ''' must skip any row whose IsNewRow is True, or they read empty cells.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A cell the user never typed in can hold Nothing. Convert.ToString(Nothing) returns "", while
    ''' calling .ToString() on Nothing throws NullReferenceException, so read text cells with the
    ''' former.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A combo box column cell whose value is not among the column's items raises the grid's
    ''' DataError event when it is drawn or edited. Fill the item list before loading row values.
    ''' </summary>
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewComboBoxColumn
    ''' <summary>
    ''' A check box column cell holds Nothing until a value is set, so code reading it must not
    ''' assume a Boolean.
    ''' </summary>
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' Removing the uncommitted placeholder row throws InvalidOperationException. Code that deletes
    ''' the selected rows has to leave out any row whose IsNewRow is True.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' With automatic sorting, a text column orders its values as strings rather than numbers. For
    ''' example, "10" sorts before "9" because "1" comes before "9", so numbers kept as text sort
    ''' out of numeric order.
    ''' </summary>
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' Toggling a check box cell leaves it dirty but uncommitted until the cell loses focus, so
    ''' CellValueChanged fires late. Calling CommitEdit from CurrentCellDirtyStateChanged commits
    ''' each click as it happens.
    ''' </summary>
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' As with Column6, a cell in this check box column holds Nothing until set, so test it before
    ''' converting it to a Boolean.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents RadioButton26 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton27 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton28 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton29 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton30 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton31 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton32 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton33 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButton34 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton35 As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents RadioButton36 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton37 As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents RadioButton38 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton39 As System.Windows.Forms.RadioButton
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButton40 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton41 As System.Windows.Forms.RadioButton
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Two numeric controls have no built-in link between them. If one value must stay at or below
    ''' another, handler code has to enforce that, and because ValueChanged fires on code
    ''' assignments too, loading both values can briefly break the rule between the two assignments.
    ''' </summary>
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    ''' <summary>
    ''' A TextBox holds whatever the user typed or pasted, and the control checks nothing about its
    ''' content. Any code that uses this Text must validate it, and be ready for an empty string.
    ''' </summary>
    Friend WithEvents txtBackUpPath As System.Windows.Forms.TextBox
    Friend WithEvents btnBackUp As System.Windows.Forms.Button
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox32 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Hiding a panel hides everything inside it, and every child's Visible then reads False even
    ''' if its own flag was left True. When the panel is shown again, each child returns to its own
    ''' flag.
    ''' </summary>
    Friend WithEvents ReadModePanel As System.Windows.Forms.Panel
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents RadioButton42 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox33 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton43 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox34 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton53 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton52 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton51 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton50 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton57 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton56 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton48 As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDown18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents GroupBox37 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox36 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox35 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The four corner buttons stay mutually exclusive only while they share one parent container.
    ''' </summary>
    Friend WithEvents RbCorner3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbCorner2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbCorner1 As System.Windows.Forms.RadioButton
    Friend WithEvents RbCorner0 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox38 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox39 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox40 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox41 As System.Windows.Forms.GroupBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls may be touched only on the thread that created them. Setting a property such as
    ''' Visible or Text from a worker thread must go through Invoke or BeginInvoke, and under the
    ''' debugger a direct cross-thread call throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents ProgressPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Changing a label's Text only marks it for repainting, and the paint happens when the UI
    ''' thread next processes messages. During a long loop running on that thread, a new message
    ''' stays unseen until the loop ends, unless Refresh or Update forces the paint.
    ''' </summary>
    Friend WithEvents LblMSG As System.Windows.Forms.Label
    Friend WithEvents GroupBox42 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox43 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' If DropDownStyle allows typing, the user can enter text that matches no item. SelectedIndex
    ''' then stays -1 while Text holds the typed string, so reading only SelectedItem can miss what
    ''' the user entered.
    ''' </summary>
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents RadioButton49 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton54 As System.Windows.Forms.RadioButton
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents RadioButton55 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton58 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton59 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox44 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton60 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton61 As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    ''' <summary>
    ''' Items holds objects, and each one shows as its ToString result unless DisplayMember is set.
    ''' SelectedItem returns the object itself, not the displayed text.
    ''' </summary>
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents RadioButton73 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton72 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents RadioButton71 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton70 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents RadioButton69 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton68 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents RadioButton67 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton66 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents RadioButton65 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton64 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents RadioButton63 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton62 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents RadioButton75 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton74 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents RadioButton77 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton76 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox45 As System.Windows.Forms.GroupBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    ''' <summary>
    ''' A LinkLabel only raises LinkClicked when clicked, and opening a target is up to the handler.
    ''' </summary>
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' A LinkLabel does not mark a link as visited on its own. The LinkVisited property stays False
    ''' until code sets it.
    ''' </summary>
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' MaxLength limits only what the user can type or paste. Assigning Text in code can exceed it
    ''' without any error.
    ''' </summary>
    Friend WithEvents txtBunruiMst As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox46 As System.Windows.Forms.GroupBox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls.Clear removes child controls from a container without disposing them. Controls that
    ''' are removed and not reused must be disposed explicitly, or their window handles stay
    ''' allocated.
    ''' </summary>
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    ''' <summary>
    ''' Disposing the form disposes every child control with it. Values have to be read from the
    ''' dialog's controls after ShowDialog returns but before the form is disposed.
    ''' </summary>
    Friend WithEvents Label141 As System.Windows.Forms.Label

    ''' <summary>
    ''' A Boolean field starts as False. Being Private, it can be changed only by members of this
    ''' class, in any of its partial files.
    ''' </summary>
    Private _initialized As Boolean

End Class
End Namespace
