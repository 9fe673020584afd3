' Extends the rich text box with two jobs: printing a span of its text onto a print page, and
' block indenting of the selected lines with Tab. FormatRange converts the page's margin and page
' rectangles to twips. It packs them with the printer device context and the character range into
' an unmanaged structure and sends that to the control's own window. ProcessCmdKey catches Tab and
' Shift+Tab when text is selected and rewrites the selection with the same line rules as
' IndentSelection and UnindentSelection. SuppressShortcuts restricts keyboard commands before any
' of that runs.
Namespace App
Public Class PrintableRichTextBox
    Inherits RichTextBox


    Sub New()


    End Sub

    Private Const WM_USER As Int32 = &H400
    Private Const EM_FORMATRANGE As Int32 = WM_USER + 57

    <System.Runtime.InteropServices.DllImport("USER32", EntryPoint:="SendMessageA", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, _
    ByVal lParam As IntPtr) As IntPtr

    End Function

    ''' <summary>
    ''' Fields are marshalled in declaration order, so Left, Top, Right, Bottom must keep this order
    ''' to match the native rectangle the control reads.
    ''' </summary>
    Private Structure TwipRect
        Dim Left, Top, Right, Bottom As Integer
    End Structure

    Private Structure CharRange
        Dim Min As Integer ' First character of range (0 for start of doc)
        Dim Max As Integer ' Last character of range (-1 for end of doc)
    End Structure

    ''' <summary>
    ''' Passed to the control as one unmanaged block whose field order and types are the layout the
    ''' format-range message expects, so adding or reordering fields changes what the control reads.
    ''' </summary>
    Private Structure FormatRangeInfo
        Dim Hdc As IntPtr ' Actual DC to draw on
        Dim HdcTarget As IntPtr ' Target DC for determining text formatting
        Dim RenderRect As TwipRect ' Region of the DC to draw to (in twips)
        Dim PageRect As TwipRect ' Region of the whole DC (page size) (in twips)
        Dim CharRange As CharRange
    End Structure


    ''' <summary>
    ''' When True, ProcessCmdKey passes only Ctrl with F, C, A, U, D, O or P to the base class and
    ''' reports every other key as handled, so the Tab indenting is off too.
    ''' </summary>
    Public SuppressShortcuts As Boolean = False

    ''' <summary>
    ''' Print bounds are in hundredths of an inch and a twip is a 1440th of an inch, giving 14.4
    ''' twips per unit; a one-inch margin of 100 becomes 1440 twips.
    ''' </summary>
    Const INCH As Double = 14.4


    ''' <summary>
    ''' Renders characters charFrom to charTo into the margin area of the page being printed and
    ''' returns the message result, the index of the first character that did not fit; a page loop
    ''' can pass that back as charFrom for the next page.
    ''' </summary>
    Public Function FormatRange(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Integer


        ' Calculate the area to render and print

        Dim rectToPrint As TwipRect

        ' MarginBounds is the printable area inside the margins; CInt rounds each twip value to a
        ' whole number.
        rectToPrint.Top = CInt(e.MarginBounds.Top * INCH)

        rectToPrint.Bottom = CInt(e.MarginBounds.Bottom * INCH)

        rectToPrint.Left = CInt(e.MarginBounds.Left * INCH)

        rectToPrint.Right = CInt(e.MarginBounds.Right * INCH)

        ' Calculate the size of the page

        Dim rectPage As TwipRect

        ' PageBounds covers the whole sheet, so the control knows the full page around the render
        ' area.
        rectPage.Top = CInt(e.PageBounds.Top * INCH)


        rectPage.Bottom = CInt(e.PageBounds.Bottom * INCH)

        rectPage.Left = CInt(e.PageBounds.Left * INCH)

        rectPage.Right = CInt(e.PageBounds.Right * INCH)

        ' While this handle is held the Graphics object must not be drawn on; it is released only
        ' after the message has been sent.
        Dim printerHdc As IntPtr = e.Graphics.GetHdc


        Dim fmtRange As New FormatRangeInfo


        fmtRange.CharRange.Max = charTo ' Indicate character from to character to

        fmtRange.CharRange.Min = charFrom

        fmtRange.Hdc = printerHdc ' Use the same DC for measuring and rendering

        fmtRange.HdcTarget = printerHdc ' Point at printer hDC

        fmtRange.RenderRect = rectToPrint ' Indicate the area on page to print

        fmtRange.PageRect = rectPage ' Indicate size of page


        Dim res As IntPtr = IntPtr.Zero

        Dim wpar As IntPtr = IntPtr.Zero

        ' A nonzero wParam tells the control to draw; zero would only measure how much text fits.
        wpar = New IntPtr(1)


        Dim lpar As IntPtr = IntPtr.Zero


        ' The message carries only a pointer, so the structure is copied into unmanaged memory
        ' sized from its marshalled layout.
        lpar = System.Runtime.InteropServices.Marshal.AllocCoTaskMem(System.Runtime.InteropServices.Marshal.SizeOf(fmtRange))

        ' False because the block is freshly allocated and holds no earlier structure to release.
        System.Runtime.InteropServices.Marshal.StructureToPtr(fmtRange, lpar, False)


        ' SendMessage returns only after the control has read the block and drawn, which is why
        ' the memory is freed and the handle released after it.
        res = SendMessage(Handle, EM_FORMATRANGE, wpar, lpar)


        System.Runtime.InteropServices.Marshal.FreeCoTaskMem(lpar)


        e.Graphics.ReleaseHdc(printerHdc)


        Return res.ToInt32


    End Function

    ''' <summary>
    ''' Tab and Shift+Tab with a non-empty selection rewrite the selected lines and report the key
    ''' handled. Tab with no selection returns False, which leaves the key to normal processing. Any
    ''' other key goes to the base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If SuppressShortcuts Then

            If keyData = (Keys.Control Or Keys.F) Or keyData = (Keys.Control Or Keys.C) Or keyData = (Keys.Control Or Keys.A) Or keyData = (Keys.Control Or Keys.U) Or keyData = (Keys.Control Or Keys.D) Or keyData = (Keys.Control Or Keys.O) Or keyData = (Keys.Control Or Keys.P) Then
                Return MyBase.ProcessCmdKey(msg, keyData)
            Else
                Return True
            End If

        End If

        If keyData = Keys.Tab Or keyData = (Keys.Shift Or Keys.Tab) Then

            Dim selected As String = Me.SelectedText


            ' A nonzero length counts as True, so this block runs only when text is selected.
            If selected.Length Then


                Dim start As Integer = Me.SelectionStart

                ' cl is the last selected character and clm the one before it; clm stays empty for
                ' selections of two characters or fewer, so those never take the double line-feed
                ' branch.
                Dim cl As String = selected.Substring(selected.Length - 1, 1)
                Dim clm As String = ""
                If selected.Length > 2 Then
                    clm = selected.Substring(selected.Length - 2, 1)
                End If

                '--------------------------------------------------------------------------------

                If keyData = (Keys.Shift Or Keys.Tab) Then

                    ' Removes at most one tab from the first line, and the replace removes one tab
                    ' after each line feed; a tab, a, line feed, tab, tab, b becomes a, line feed,
                    ' tab, b.
                    If selected.Substring(0, 1) = vbTab Then
                        selected = selected.Substring(1, selected.Length - 1)
                    End If

                    selected = selected.Replace(vbLf & vbTab, vbLf)

                    ' Assigning SelectedText replaces the selection, and Select marks the new text
                    ' from the same start, so repeated presses act on the same block.
                    Me.SelectedText = selected
                    Me.Select(start, selected.Length)
                    Return True

                End If


                ' A selection ending in two line feeds has both cut off before tabs are added and
                ' then appended back, so the line after the selection gets no tab.
                If cl = vbLf And clm = vbLf Then

                    selected = selected.Substring(0, selected.Length - 2)

                    selected = selected.Replace(vbLf, vbLf + vbTab)

                    selected += vbLf + vbLf
                    selected = vbTab + selected

                    selected = selected.Replace(vbTab + vbLf, vbLf)

                    Me.SelectedText = selected
                    Me.Select(start, selected.Length)

                Else

                    '------------------------------------------------------------------------------------------------
                    selected = selected.Substring(0, selected.Length - 1)

                    ' The last character is set aside before tabs are added after line feeds, so a
                    ' trailing line feed puts no tab on the line after the selection; it is
                    ' appended back next.
                    selected = selected.Replace(vbLf, vbLf + vbTab)

                    selected += cl
                    '------------------------------------------------------------------------------------------------
                    selected = vbTab + selected
                    ' Removes any tab that landed before a line feed, so blank lines stay empty:
                    ' a, line feed, line feed, b passes through a, line feed, tab, line feed, tab,
                    ' b and ends as tab a, line feed, line feed, tab b.
                    selected = selected.Replace(vbTab + vbLf, vbLf)
                    Me.SelectedText = selected
                    Me.Select(start, selected.Length)

                End If
                Return True
            End If

        Else

            Return MyBase.ProcessCmdKey(msg, keyData)

        End If

        ' Reached only for Tab or Shift+Tab with an empty selection.
        Return False

    End Function


    ''' <summary>
    ''' Removes one leading tab from each selected line.
    ''' </summary>
    Public Sub UnindentSelection()
        Dim selected As String = Me.SelectedText

        ' Follows the Shift+Tab rules in ProcessCmdKey: at most one tab is removed at the start
        ' and after each line feed. An empty selection returns unchanged.
        If selected.Length Then


            Dim start As Integer = Me.SelectionStart

            Dim cl As String = selected.Substring(selected.Length - 1, 1)
            Dim clm As String = ""
            If selected.Length > 2 Then
                clm = selected.Substring(selected.Length - 2, 1)
            End If

            '--------------------------------------------------------------------------------

            If selected.Substring(0, 1) = vbTab Then selected = selected.Substring(1, selected.Length - 1)


            selected = selected.Replace(vbLf & vbTab, vbLf)



            Me.SelectedText = selected
            Me.Select(start, selected.Length)

        Else
            Return

        End If
    End Sub

    ''' <summary>
    ''' Adds a leading tab to each selected line.
    ''' </summary>
    Public Sub IndentSelection()
        Dim selected As String = Me.SelectedText

        ' Uses the same steps as the Tab path in ProcessCmdKey, including the double line-feed
        ' case, so blank lines and the line after the selection get no tab.
        If selected.Length Then

            Dim start As Integer = Me.SelectionStart

            Dim cl As String = selected.Substring(selected.Length - 1, 1)
            Dim clm As String = ""
            If selected.Length > 2 Then
                clm = selected.Substring(selected.Length - 2, 1)
            End If

            '--------------------------------------------------------------------------------

            If cl = vbLf And clm = vbLf Then

                selected = selected.Substring(0, selected.Length - 2)

                selected = selected.Replace(vbLf, vbLf + vbTab)

                selected += vbLf + vbLf
                selected = vbTab + selected

                selected = selected.Replace(vbTab + vbLf, vbLf)

                Me.SelectedText = selected
                Me.Select(start, selected.Length)

            Else

                '------------------------------------------------------------------------------------------------
                selected = selected.Substring(0, selected.Length - 1)

                selected = selected.Replace(vbLf, vbLf + vbTab)

                selected += cl
                '------------------------------------------------------------------------------------------------
                selected = vbTab + selected
                selected = selected.Replace(vbTab + vbLf, vbLf)
                Me.SelectedText = selected
                Me.Select(start, selected.Length)

            End If
        Else

            ' With nothing selected, SelectedText is empty and this inserts a single tab at the
            ' caret.
            Me.SelectedText = vbTab + Me.SelectedText

        End If
    End Sub


End Class
End Namespace
