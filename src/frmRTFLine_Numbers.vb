' Changes the paragraph and character formatting of the RichTextBox rtb by sending rich-edit
' messages straight to its window handle, and also moves some text around inside it. Each
' formatting handler uses the same order: set cbSize, read the selection's current format with a
' GET message, change the mask and the fields it names, then write it back with the matching SET
' message. Paragraph formatting passes PARAFORMAT2 by reference through one SendMessage overload.
' Und copies STRUCT_CHARFORMAT through unmanaged memory and uses the IntPtr overload. The other
' handlers copy selected lines to the end of the text and paste the clipboard at a clicked
' character.
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Public Class frmRTFLine_Numbers
    ''' <summary>
    ''' Field order and sizes follow the native PARAFORMAT2 layout, because SendMessage marshals the
    ''' structure field by field. cbSize, taken from Marshal.SizeOf, tells the control how many
    ''' fields are present, so adding, removing or reordering members changes what the control
    ''' reads.
    ''' </summary>
    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential)> _
                     Public Structure PARAFORMAT2
        Public cbSize As Integer
        Public dwMask As Integer
        Public wNumbering As Short
        Public wReserved As Short
        Public dxStartIndent As Integer
        Public dxRightIndent As Integer
        Public dxOffset As Integer
        Public wAlignment As Short
        Public cTabCount As Short
        ''' <summary>
        ''' rgxTabs marshals as exactly 32 inline Integers so the fields after it fall at their
        ''' native offsets.
        ''' </summary>
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=32)> _
        Public rgxTabs As Integer()
        ' PARAFORMAT2 from here onwards.
        Public dySpaceBefore As Integer
        Public dySpaceAfter As Integer
        Public dyLineSpacing As Integer
        Public sStyle As Short
        Public bLineSpacingRule As Byte
        Public bOutlineLevel As Byte
        Public wShadingWeight As Short
        Public wShadingStyle As Short
        Public wNumberingStart As Short
        Public wNumberingStyle As Short
        Public wNumberingTab As Short
        Public wBorderSpace As Short
        Public wBorderWidth As Short
        Public wBorders As Short
    End Structure
    ''' <summary>
    ''' With a ByRef structure the marshaler copies para in and back out, which is how
    ''' EM_GETPARAFORMAT fills the fields that are later sent back.
    ''' </summary>
    Private Declare Auto Function SendMessage Lib "user32" (ByVal hWnd As System.Runtime.InteropServices.HandleRef, ByVal msg As Int32, ByVal wParam As Int32, ByRef lParam As PARAFORMAT2) As Integer
    ''' <summary>
    ''' WM_USER is &amp;H400, so these messages are 1085 and 1095; class constants may refer to
    ''' WM_USER before its declaration.
    ''' </summary>
    Const EM_GETPARAFORMAT As Integer = (WM_USER + 61)
    Const EM_SETPARAFORMAT As Integer = (WM_USER + 71)
    Private Const PFM_NUMBERING As Integer = &H20
    Private Const BULLET_NUMBER As Integer = &H2
    Private Const WM_USER As Integer = &H400
    Public Const PFM_NUMBERINGSTYLE As Long = &H300
    Public Const PFM_NUMBERINGSTART As Long = &H8000 ' *
    Public Const PFM_BORDER As Long = &H800         ' *
    Public Const PFM_SHADING As Long = &H1000       '*
    Public Const PFM_LINESPACING As Long = &H100
    Public Const CFM_SMALLCAPS As Long = &H40
    Public Const CFM_ALLCAPS As Long = &H80
    Public Const CFM_HIDDEN As Long = &H100
    Public Const CFM_OUTLINE As Long = &H200
    Public Const CFM_SHADOW As Long = &H400
    Public Const CFM_EMBOSS As Long = &H800
    Public Const CFM_IMPRINT As Long = &H1000
    Public Const CFM_DISABLED As Long = &H2000
    Public Const CFM_REVISED As Long = &H4000

    Public Const CFM_BACKCOLOR As Integer = &H4000000
    Public Const CFM_LCID As Integer = &H2000000
    Public Const CFM_UNDERLINETYPE As Integer = &H800000    ' (*)
    Public Const CFM_WEIGHT As Integer = &H400000
    Public Const CFM_SPACING As Integer = &H200000          ' (**)
    Public Const CFM_KERNING As Integer = &H100000          ' (**)
    Public Const CFM_STYLE As Integer = &H80000             ' (**)
    Public Const CFM_ANIMATION As Integer = &H40000         ' (**)
    Public Const CFM_REVAUTHOR As Long = &H8000&


    Public Const CFE_SUBSCRIPT As Integer = &H10000          ' (*)
    Public Const CFE_SUPERSCRIPT As Integer = &H20000        ' (*)

    Public Const CFM_BOLD As Integer = &H1
    Public Const CFM_ITALIC As Integer = &H2
    Public Const CFM_UNDERLINE As Integer = &H4
    Public Const CFM_STRIKEOUT As Integer = &H8
    Public Const CFM_PROTECTED As Integer = &H10
    Public Const CFM_LINK As Long = &H20          ' (*)      
    Public Const CFM_SIZE As Integer = &H80000000
    Public Const CFE_AUTOCOLOR As Integer = &H40000000
    Public Const CFM_COLOR As Integer = &H40000000
    Public Const CFM_FACE As Integer = &H20000000
    Public Const CFM_OFFSET As Integer = &H10000000
    Public Const CFM_CHARSET As Integer = &H8000000

    Public Const CFE_BOLD As Long = &H1
    Public Const CFE_ITALIC As Long = &H2
    Public Const CFE_UNDERLINE As Long = &H4
    Public Const CFE_STRIKEOUT As Long = &H8
    Public Const CFE_PROTECTED As Long = &H10
    Public Const CFE_LINK As Long = &H20
    Public Const yHeightCharPtsMost As Long = 1638

    ''' <summary>
    ''' Mixing Integer and Long constants makes the result Long: 1 Or 2 Or 4 Or &amp;H40000000 Or 8
    ''' Or &amp;H10 Or &amp;H20 gives &amp;H4000003F.
    ''' </summary>
    Public Const CFM_EFFECTS As Long = (CFM_BOLD Or CFM_ITALIC Or _
    CFM_UNDERLINE Or CFM_COLOR Or CFM_STRIKEOUT Or CFE_PROTECTED Or _
       CFM_LINK)

    ''' <summary>
    ''' Both masks are &amp;H30000, so either one covers the subscript and superscript effect bits
    ''' together.
    ''' </summary>
    Public Const CFM_SUBSCRIPT As Integer = CFE_SUBSCRIPT Or CFE_SUPERSCRIPT
    Public Const CFM_SUPERSCRIPT As Integer = CFE_SUBSCRIPT Or CFE_SUPERSCRIPT

    Public Const CFM_ALL As Long = (CFM_EFFECTS Or CFM_SIZE Or CFM_FACE Or CFM_OFFSET Or CFM_CHARSET)
    Public Const CFM_EFFECTS2 As Long = (CFM_EFFECTS Or CFM_DISABLED Or CFM_SMALLCAPS Or _
                                        CFM_ALLCAPS Or CFM_HIDDEN Or CFM_OUTLINE Or _
                                        CFM_SHADOW Or CFM_EMBOSS Or CFM_IMPRINT Or _
                                        CFM_DISABLED Or CFM_REVISED Or CFM_SUBSCRIPT Or _
                                        CFM_SUPERSCRIPT Or CFM_BACKCOLOR)
    Public Const CFM_ALL2 As Long = (CFM_ALL Or CFM_EFFECTS2 Or _
                                    CFM_BACKCOLOR Or CFM_LCID Or CFM_UNDERLINETYPE Or _
                                    CFM_WEIGHT Or CFM_REVAUTHOR Or _
                                    CFM_SPACING Or CFM_KERNING Or CFM_STYLE Or CFM_ANIMATION)

    ''' <summary>
    ''' Effect values reuse the mask bit of the same name, so one value can go into both dwMask and
    ''' dwEffects, as Und does with CFE_UNDERLINE.
    ''' </summary>
    Public Const CFE_SMALLCAPS As Long = CFM_SMALLCAPS
    Public Const CFE_ALLCAPS As Long = CFM_ALLCAPS
    Public Const CFE_HIDDEN As Long = CFM_HIDDEN
    Public Const CFE_OUTLINE As Long = CFM_OUTLINE
    Public Const CFE_SHADOW As Long = CFM_SHADOW
    Public Const CFE_EMBOSS As Long = CFM_EMBOSS
    Public Const CFE_IMPRINT As Long = CFM_IMPRINT
    Public Const CFE_DISABLED As Long = CFM_DISABLED
    Public Const CFE_REVISED As Long = CFM_REVISED

    Public Const CFE_AUTOBACKCOLOR As Integer = CFM_BACKCOLOR


    Public Const CFU_CF1UNDERLINE As Long = &HFF                ' map charformat's bit underline to CF2
    Public Const CFU_INVERT As Long = &HFE                      ' For IME composition fake a selection
    Public Const CFU_UNDERLINEDOTTED As Long = &H4             ' (***) displayed as ordinary underline
    Public Const CFU_UNDERLINEDOUBLE As Long = &H3             ' (***) displayed as ordinary underline
    Public Const CFU_UNDERLINEWORD As Long = &H2               ' (***) displayed as ordinary underline
    Public Const CFU_UNDERLINE As Long = &H1
    Public Const CFU_UNDERLINENONE As Long = &H0


    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim para As PARAFORMAT2 = New PARAFORMAT2()
        para.cbSize = CType(System.Runtime.InteropServices.Marshal.SizeOf(para), Integer)
        ' Reading the current format first keeps the other fields at their existing values; the
        ' SET message applies only the members named in dwMask.
        SendMessage(New System.Runtime.InteropServices.HandleRef(rtb, rtb.Handle), EM_GETPARAFORMAT, 0, para)
        ' The mask limits the change to numbering type and style of the selected paragraphs; the
        ' Long &H300 narrows to Short when stored in wNumberingStyle.
        para.dwMask = PFM_NUMBERING Or PFM_NUMBERINGSTYLE
        para.wNumberingStyle = PFM_NUMBERINGSTYLE
        para.wNumbering = BULLET_NUMBER
        SendMessage(New System.Runtime.InteropServices.HandleRef(rtb, rtb.Handle), EM_SETPARAFORMAT, 0, para)

    End Sub

    ''' <summary>
    ''' Shows a line number in Label1 and appends a copy of the text from Begin to the selection end
    ''' at the bottom of rtb.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim i, Begin, LN, CharCount As Integer
        Dim SL, SL1 As String
        ' Point (0, 0) is the control's top-left corner, so this is the first visible character
        ' (or the selection start if that is earlier), not the start of the text.
        Begin = Math.Min(rtb.GetCharIndexFromPosition(New Point(0, 0)), rtb.SelectionStart)
        LN = rtb.GetLineFromCharIndex(Begin)
        ' Begin never exceeds SelectionStart, so CharCount is at least SelectionLength and
        ' Substring never gets a negative length.
        CharCount = (rtb.SelectionStart + rtb.SelectionLength) - Begin
        SL = rtb.Text.Substring(Begin, CharCount)
        i = SL.Split(ControlChars.Lf).Length
        Label1.Text = "Line " & LN + i
        ' With the caret at TextLength, each SelectedText assignment inserts at the end and leaves
        ' the caret after the new text, so the two line breaks come first and the pieces follow in
        ' their original order.
        rtb.SelectionStart = rtb.TextLength
        rtb.SelectedText = ControlChars.CrLf
        rtb.SelectedText = ControlChars.CrLf
        For Each SL1 In SL.Split(ControlChars.Lf)
            rtb.SelectedText = SL1 & ControlChars.CrLf
        Next
    End Sub

    ''' <summary>
    ''' Each spinner change reapplies line spacing to the selected paragraphs with the same
    ''' read-modify-write order as Button1.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Dim para As PARAFORMAT2 = New PARAFORMAT2()
        para.cbSize = CType(System.Runtime.InteropServices.Marshal.SizeOf(para), Integer)
        SendMessage(New System.Runtime.InteropServices.HandleRef(rtb, rtb.Handle), EM_GETPARAFORMAT, 0, para)

        para.dwMask = PFM_LINESPACING
        ' The Decimal converts implicitly to Byte, so fractions are rounded and values outside 0
        ' to 255 throw OverflowException; any rule that takes its spacing from dyLineSpacing gets
        ' 0.
        para.bLineSpacingRule = NumericUpDown1.Value
        para.dyLineSpacing = 0
        SendMessage(New System.Runtime.InteropServices.HandleRef(rtb, rtb.Handle), EM_SETPARAFORMAT, 0, para)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Und()
    End Sub
    ''' <summary>
    ''' Member order and sizes set the offsets the control reads once Und copies this structure into
    ''' unmanaged memory.
    ''' </summary>
    Private Structure STRUCT_CHARFORMAT
        Public cbSize As Integer
        Public dwMask As UInt32
        Public dwEffects As UInt32
        Public yHeight As Integer
        Public yOffset As Integer
        Public crTextColor As Integer
        Public bCharSet As Byte
        Public bPitchAndFamily As Byte
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=32)> _
        Public szFaceName() As Char
        Public wPad1 As Byte
        Public wPad2 As Byte
        Public sSpacing As Short
        Public crBackColor As Integer
        Public lLCID As Integer
        Public dwReserved As Integer
        Public sStyle As Short
        Public wKerning As Short
        Public bUnderlineType As Byte
        Public bAnimation As Byte
    End Structure

    '-------------------------------------------------------------------------------
    Private SCF_SELECTION As Integer = &H1
    Private Const EM_GETCHARFORMAT As Integer = WM_USER + 58
    ''' <summary>
    ''' Und passes rtb.Handle and an unmanaged pointer, so its calls resolve to this IntPtr
    ''' overload, while the HandleRef calls use the PARAFORMAT2 overload.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32.dll" _
        Alias "SendMessage" (ByVal hWnd As IntPtr, _
        ByVal msg As Integer, _
        ByVal wParam As Integer, _
        ByVal lParam As IntPtr) As Integer

    Private Const EM_SETCHARFORMAT As Integer = WM_USER + 68
    ''' <summary>
    ''' Underlines the selection. Returns True when EM_SETCHARFORMAT returns 0 and False otherwise;
    ''' Button3 discards the result.
    ''' </summary>
    Private Function Und() As Boolean
        '-------------------------------------------------
        Dim format As New STRUCT_CHARFORMAT()
        ' The block is released by FreeCoTaskMem below, which runs only after the last read from
        ' it.
        Dim wpf As IntPtr = AllocCoTaskMem(Marshal.SizeOf(format))
        format.cbSize = Marshal.SizeOf(format)
        ' The fresh block holds nothing to release, so fDeleteOld is False; cbSize has to be in
        ' the block before the GET message.
        Marshal.StructureToPtr(format, wpf, False)

        SendMessage(rtb.Handle, EM_GETCHARFORMAT, SCF_SELECTION, wpf)
        ' The control wrote the selection's format into unmanaged memory, not into format, so it
        ' must be copied back before editing.
        format = CType(Marshal.PtrToStructure(wpf, GetType(STRUCT_CHARFORMAT)), STRUCT_CHARFORMAT)

        '' Set attributes for this format: underlined.
        format.dwMask = CFE_UNDERLINE
        format.dwEffects = CFE_UNDERLINE

        ' Set the underlining format.
        format.bUnderlineType = 4
        ' SendMessage sees only the unmanaged block, so the edited structure has to be copied in
        ' again.
        Marshal.StructureToPtr(format, wpf, False)


        ' Apply the format to the selected range.
        Dim result As Integer = SendMessage(rtb.Handle, EM_SETCHARFORMAT, SCF_SELECTION, wpf)
        FreeCoTaskMem(wpf)
        If result = 0 Then
            Return True
        Else
            Return False
        End If
        '--------------------------------------------------
    End Function

    Private Sub rtb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtb.TextChanged

    End Sub
    ''' <summary>
    ''' On mouse release over non-empty text, shows the character under the computed point and then
    ''' pastes the clipboard at that character's index.
    ''' </summary>
    Private Sub rtb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rtb.MouseUp

        If rtb.TextLength > 0 Then
            ' The character lookups below take coordinates relative to rtb, so the form's and the
            ' control's Location are subtracted from the screen cursor position.
            Dim cp As New Point(Cursor.Position.X - Me.Location.X - _
        Me.rtb.Location.X, Cursor.Position.Y - Me.Location.Y - _
        Me.rtb.Location.Y)

            MsgBox(rtb.GetCharFromPosition(cp))

            ' A zero-length selection makes Paste insert at that index instead of replacing text;
            ' MsgBox is modal, so this runs only after the box is closed.
            rtb.SelectionStart = rtb.GetCharIndexFromPosition(cp)
            rtb.SelectionLength = 0
            rtb.Paste()
        End If
    End Sub

End Class
