Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Namespace Controls
Public Class ExtendedRichTextBox

    Inherits System.Windows.Forms.RichTextBox
    ' convert units in 1/100ths of an inch to twips.
    Const AnInch As Double = 14.4

    Private Const WM_USER As Integer = 1024
    ''' <summary>
    ''' Rich edit message 1081 (1024 + 57): renders or measures a range of text onto a device
    ''' context.
    ''' </summary>
    Private Const EM_FORMATRANGE As Integer = WM_USER + 57

    ''' <summary>
    ''' Raised on Click and PreviewKeyDown. PreviewKeyDown fires before the key is processed, so the
    ''' caret may still be at its old position when handlers run.
    ''' </summary>
    Public Event CaretPositionChanged(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' These layouts must match the native structures field for field, so don't reorder or retype
    ''' fields.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure CHARRANGE
        Public cpMin As Int32         ' First character of range (0 for start of doc)
        Public cpMax As Integer     ' Last character of range (-1 for end of doc)
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Private Structure RECT
        Public Left As Int32
        Public Top As Int32
        Public Right As Int32
        Public Bottom As Int32
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Private Structure FORMATRANGE
        Public hdc As IntPtr              ' HDC that measure text is based on
        Public hdcTarget As IntPtr        ' HDC that specifies the target device
        Public rc As RECT                 ' Region of the DC to draw to (in twips)
        Public rcPage As RECT             ' Region of the whole DC (page size) (in twips)
        Public chrg As CHARRANGE          ' Range of text to draw (see Remarks)
    End Structure

    <DllImport("USER32", EntryPoint:="SendMessageA", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Int32, _
                                        ByVal wp As IntPtr, ByVal lp As IntPtr) As IntPtr
    End Function
    Private checkPrint As Integer

    Sub New()
        MyBase.New()
    End Sub

    Sub _textd(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click, MyBase.PreviewKeyDown
        RaiseEvent CaretPositionChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Returns the index of the first character that did not fit. Pass it as charFrom when printing
    ''' the next page.
    ''' </summary>
    Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, _
                                    ByVal e As PrintPageEventArgs) As Integer

        ' Calculate the area to render and print.
        Dim rectToPrint As New RECT()

        ' Bounds are in hundredths of an inch. A margin Top of 100 (one inch) becomes 1440 twips.
        rectToPrint.Top = CInt(e.MarginBounds.Top * ExtendedRichTextBox.AnInch)
        rectToPrint.Bottom = CInt(e.MarginBounds.Bottom * ExtendedRichTextBox.AnInch)
        rectToPrint.Left = CInt(e.MarginBounds.Left * ExtendedRichTextBox.AnInch)
        rectToPrint.Right = CInt(e.MarginBounds.Right * ExtendedRichTextBox.AnInch)

        ' Calculate the size of the page.
        Dim rectPage As New RECT()


        rectPage.Top = CInt(e.PageBounds.Top * ExtendedRichTextBox.AnInch)
        rectPage.Bottom = CInt(e.PageBounds.Bottom * ExtendedRichTextBox.AnInch)
        rectPage.Left = CInt(e.PageBounds.Left * ExtendedRichTextBox.AnInch)
        rectPage.Right = CInt(e.PageBounds.Right * ExtendedRichTextBox.AnInch)

        ' Between GetHdc and ReleaseHdc, e.Graphics must not be used for drawing.
        Dim hdc As IntPtr = e.Graphics.GetHdc()

        Dim fmtRange As New FORMATRANGE()

        Dim chrg As New CHARRANGE()
        chrg.cpMin = charFrom
        chrg.cpMax = charTo
        fmtRange.chrg = chrg        ' Indicate character from to character to 
        fmtRange.hdc = hdc          ' Use the same DC for measuring and rendering
        fmtRange.hdcTarget = hdc    ' Point at printer hDC
        fmtRange.rc = rectToPrint   ' Indicate the area on page to print
        fmtRange.rcPage = rectPage  ' Indicate size of page

        Dim res As IntPtr = System.IntPtr.Zero

        Dim wpar As IntPtr = System.IntPtr.Zero
        ' A nonzero wParam makes the control render the text. Zero would only measure it.
        wpar = New IntPtr(1)

        ' Allocate the FORMATRANGE structure and store the
        ' values aggregated in fmtRange.
        Dim lpar As IntPtr = System.IntPtr.Zero
        ' The message takes a pointer, so the structure is copied to unmanaged memory. SendMessage
        ' is synchronous, so freeing the memory after it returns is in order.
        lpar = Marshal.AllocCoTaskMem(Marshal.SizeOf(CObj(fmtRange)))
        Marshal.StructureToPtr(fmtRange, lpar, False)

        ' Send the rendered data for printing. 
        res = SendMessage(Handle, ExtendedRichTextBox.EM_FORMATRANGE, wpar, lpar)

        ' Free the block of memory allocated.
        Marshal.FreeCoTaskMem(lpar)

        ' Release the device context handle obtained by GetHdc.
        e.Graphics.ReleaseHdc(hdc)

        Return res.ToInt32()
    End Function

End Class
End Namespace
