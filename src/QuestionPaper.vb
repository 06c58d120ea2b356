' Hosts a rich-text editor form that lays out a question paper and then lets the user edit,
' format, save and print it. When the form loads, it writes a header from the exam name, standard,
' subject and part fields. It then walks the first table of myDataSet in Q_Order, writing section
' headings and pasting in the numbered question files that the second table lists. The public
' fields and myDataSet must therefore be set before the form is shown. Printing runs through
' PrintDocument1's BeginPrint, PrintPage and EndPrint events, which share m_nFirstCharOnPage to
' page through the text.
Option Strict Off
Imports System.Drawing.Printing

Public Class QuestionPaper
    ''' <summary>
    ''' Character index at which the next printed page starts; BeginPrint resets it and each
    ''' PrintPage call advances it.
    ''' </summary>
    Dim m_nFirstCharOnPage As Integer
    Dim m_Error_Raise_Bool As Boolean = False
    ''' <summary>
    ''' Supplies the paper's content on load: table 0 holds section rows read by column position and
    ''' sorted on Q_Order, and table 1 lists question files per SectionName, with the file name in
    ''' column 2.
    ''' </summary>
    Public myDataSet As DataSet
    ''' <summary>
    ''' These four header strings are read only in the Load handler, so they must be assigned before
    ''' the form is shown.
    ''' </summary>
    Public m_Standard As String
    Public m_Subject As String
    Public m_ExamName As String
    Public m_Part As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs at the start of every print job, including each print-preview rendering, so paging
    ''' always restarts from the first character.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        'Start at the beginning of the text
        m_nFirstCharOnPage = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' FormatRange lays out text on this page from the given start index up to TextLength and
        ' returns the index reached; that index becomes the start of the next page.
        m_nFirstCharOnPage = richTextBoxEx1.FormatRange(False, e, m_nFirstCharOnPage, richTextBoxEx1.TextLength)

        ' Example: with 5000 characters and 2100 fitting on page one, the returned 2100 is below
        ' 5000, so another page is requested; paging stops once the returned index reaches
        ' TextLength.
        If m_nFirstCharOnPage < richTextBoxEx1.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub

    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        'Free the cached information needed for the formatting of text
        richTextBoxEx1.FormatRangeDone()
    End Sub

    Private Sub MenuFilePageSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFilePageSetup.Click
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub MenuFilePrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFilePrintPreview.Click
        ' The preview dialog raises the print events itself to render pages; the document goes to
        ' the printer afterward only when ShowDialog returns OK.
        If PrintPreviewDialog1.ShowDialog() = DialogResult.OK Then PrintDocument1.Print()
    End Sub

    Private Sub MenuFilePrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFilePrint.Click
        ' Prints with PrintDocument1's current settings, without showing a print dialog first.
        PrintDocument1.Print()
    End Sub

    Private Sub MenuFormatBold_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFormatBold.Click
        ' These formatting handlers only switch a style on for the current selection; none of them
        ' switches it off again.
        richTextBoxEx1.SetSelectionBold(True)
    End Sub

    Private Sub MenuFormatItalic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFormatItalic.Click
        richTextBoxEx1.SetSelectionItalic(True)
    End Sub

    Private Sub MenuFormatUnderlined_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFormatUnderlined.Click
        richTextBoxEx1.SetSelectionUnderlined(True)
    End Sub

    Private Sub MenuFontSize8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFontSize8.Click
        richTextBoxEx1.SetSelectionSize(8)
    End Sub

    Private Sub MenuFontSize10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFontSize10.Click
        richTextBoxEx1.SetSelectionSize(10)
    End Sub

    Private Sub MenuFontSize12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFontSize12.Click
        richTextBoxEx1.SetSelectionSize(12)
    End Sub

    Private Sub MenuFontSize18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFontSize18.Click
        richTextBoxEx1.SetSelectionSize(18)
    End Sub

    Private Sub MenuFontSize24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFontSize24.Click
        richTextBoxEx1.SetSelectionSize(24)
    End Sub

    Private Sub MenuFontArial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFontArial.Click
        richTextBoxEx1.SetSelectionFont("Arial")
    End Sub

    Private Sub MenuFontCourier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFontCourier.Click
        richTextBoxEx1.SetSelectionFont("Courier New")
    End Sub

    Private Sub MenuFontTimes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFontTimes.Click
        richTextBoxEx1.SetSelectionFont("Times New Roman")
    End Sub

    Private Sub mnuNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        ' Clears the text at once, without asking to save first.
        richTextBoxEx1.Text = ""
    End Sub

    ''' <summary>
    ''' Inserts a picture chosen by the user by routing it through the system clipboard, so whatever
    ''' the clipboard held before is replaced.
    ''' </summary>
    Private Sub MenuItem19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        If Not OFD_Image.ShowDialog = DialogResult.Cancel Then
            Dim m_Image As Bitmap = Image.FromFile(OFD_Image.FileName)

            ' Passing True keeps the bitmap on the clipboard after the application exits; the
            ' Paste below then inserts it at the caret.
            Clipboard.SetDataObject(m_Image, True)

            Dim Format As DataFormats.Format = DataFormats.GetFormat(DataFormats.Bitmap)
            richTextBoxEx1.Paste()
            m_Image.Dispose()
        End If
    End Sub

    Private Sub mnuLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLeft.Click
        richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub mnuRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRight.Click
        richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Right
    End Sub

    Private Sub mnuCenter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCenter.Click
        richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        ' Starts an executable from the Equation folder under the startup path; Process.Start
        ' throws if that file is not there.
        Diagnostics.Process.Start(Application.StartupPath + "\Equation\EQNEDT32.exe")
    End Sub

    Private Sub mnuCut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCut.Click
        richTextBoxEx1.Cut()
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        richTextBoxEx1.Copy()
    End Sub

    Private Sub mnuPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPaste.Click
        richTextBoxEx1.Paste()
    End Sub

    Private Sub mnuUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUndo.Click
        richTextBoxEx1.Undo()
    End Sub

    Private Sub mnuRedo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRedo.Click
        richTextBoxEx1.Redo()
    End Sub

    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        If Not SFD.ShowDialog = DialogResult.Cancel Then
            richTextBoxEx1.SaveFile(SFD.FileName)
        End If
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        If Not OFD.ShowDialog = DialogResult.Cancel Then
            ' Loading replaces the whole current content, including the paper generated on load.
            richTextBoxEx1.LoadFile(OFD.FileName)
        End If


    End Sub

    Private Sub mnuSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
        richTextBoxEx1.SelectAll()

    End Sub

    ''' <summary>
    ''' The End statement stops the process at once, without raising the form's closing events.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        End
    End Sub

    Private Sub mnuFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFont.Click
        ' Seeds the font dialog with the selection's font so it opens on the current settings; a
        ' selection mixing several fonts yields Nothing here.
        FD.Font = richTextBoxEx1.SelectionFont
        If Not FD.ShowDialog = DialogResult.Cancel Then
            richTextBoxEx1.SelectionFont = FD.Font
        End If

    End Sub

    Private Sub mnuBullets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBullets.Click
        ' The indent is reapplied on every click, then the bullet state of the selection is
        ' flipped.
        richTextBoxEx1.BulletIndent = 10
        If richTextBoxEx1.SelectionBullet = True Then
            richTextBoxEx1.SelectionBullet = False
        Else
            richTextBoxEx1.SelectionBullet = True
        End If
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        If Not OFD_Image.ShowDialog = DialogResult.Cancel Then

        End If

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        richTextBoxEx1.BackColor = Color.LightBlue

    End Sub

    Private Sub mnuZoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuZoom.Click
        Dim mfrmzoom As New frmZoom
        ' myZoomValue is loaded with the current zoom before the dialog opens and read back after
        ' it closes, so whatever it holds then becomes the zoom factor; if nothing changes it, the
        ' zoom stays as it was.
        myZoomValue = richTextBoxEx1.ZoomFactor

        mfrmzoom.ShowDialog()
        richTextBoxEx1.ZoomFactor = myZoomValue

    End Sub

    Private Sub richTextBoxEx1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles richTextBoxEx1.KeyDown
        Dim m_EqFont As Font
        ' Ctrl+Up raises the selected or next-typed text by 10 pixels, Ctrl+Down lowers it by 10,
        ' and Ctrl+Left or Ctrl+Right returns it to the baseline.
        If (e.Control = True And e.KeyValue = Keys.Up) Then
            richTextBoxEx1.SelectionCharOffset = 10
        ElseIf (e.Control = True And e.KeyValue = Keys.Down) Then
            richTextBoxEx1.SelectionCharOffset = -10
        ElseIf (e.Control = True And (e.KeyValue = Keys.Left Or e.KeyValue = Keys.Right)) Then
            richTextBoxEx1.SelectionCharOffset = 0
        ElseIf e.Shift = True And e.Alt = True Then

            ' Shift+Alt opens the symbol picker at the caret: the caret's position inside the
            ' editor is added to the editor's offset in the form and the form's screen location.
            ' Example: form at (100,50), editor at (10,30), caret at (40,20) gives (150,100).
            Dim Vpt As System.Drawing.Point = richTextBoxEx1.GetPositionFromCharIndex(richTextBoxEx1.SelectionStart)
            Dim myEq As New frmEquations
            myEq.Location = New Point(Me.Location.X + richTextBoxEx1.Location.X + Vpt.X, Me.Location.Y + richTextBoxEx1.Location.Y + Vpt.Y)
            myEq.ShowDialog()
            ' The symbol's font and character code are read from m_Click_EqFont and m_Click_EqChar
            ' after the dialog closes; the current font is kept first so typing can continue in
            ' it.
            m_EqFont = richTextBoxEx1.SelectionFont

            richTextBoxEx1.SelectionFont = m_Click_EqFont
            richTextBoxEx1.SelectedText = Chr(m_Click_EqChar)
            ' The saved font is reapplied just after the inserted symbol, where the caret now
            ' stands.
            richTextBoxEx1.SelectionLength = 0
            richTextBoxEx1.SelectionFont = m_EqFont
        End If
    End Sub

    ''' <summary>
    ''' Builds the paper by appending at the end of the box: each piece is inserted as SelectedText,
    ''' reselected by its start index m_Count and its length to apply size, bold and alignment, and
    ''' the caret is moved back to TextLength before the next insert.
    ''' </summary>
    Private Sub SampleFrame_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim m_Subhead1 As String
        Dim m_Text As String
        Dim x As New RichTextBoxEx
        Dim m_Count As Long = 0
        richTextBoxEx1.SelectionStart = 1
        ' The size is set on the empty caret position, so the rule line below is typed in 8-point
        ' text.
        richTextBoxEx1.SetSelectionSize(8)
        richTextBoxEx1.SelectedText = "_______________________________________________________________________________________________________________"
        richTextBoxEx1.SelectionStart = richTextBoxEx1.TextLength
        m_Count = richTextBoxEx1.TextLength
        richTextBoxEx1.SelectedText = vbCrLf

        m_Count = richTextBoxEx1.TextLength

        ' Example: an exam name of "annual exam" is written as ANNUAL EXAM, then the 11 characters
        ' from m_Count are set to 20-point bold and the paragraph is centred.
        richTextBoxEx1.SelectedText = UCase(m_ExamName)
        richTextBoxEx1.SelectionStart = m_Count
        richTextBoxEx1.SelectionLength = Len(m_ExamName)
        richTextBoxEx1.SetSelectionSize(20)
        richTextBoxEx1.SetSelectionBold(True)
        richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Center
        richTextBoxEx1.SelectionStart = richTextBoxEx1.TextLength
        richTextBoxEx1.SelectedText = vbCrLf

        m_Count = richTextBoxEx1.TextLength
        richTextBoxEx1.SelectedText = UCase(m_Standard)
        richTextBoxEx1.SelectionStart = m_Count
        richTextBoxEx1.SelectionLength = Len(m_Standard)
        richTextBoxEx1.SetSelectionSize(16)
        richTextBoxEx1.SetSelectionBold(True)
        richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Center
        richTextBoxEx1.SelectionStart = richTextBoxEx1.TextLength
        richTextBoxEx1.SelectedText = vbCrLf

        m_Count = richTextBoxEx1.TextLength
        richTextBoxEx1.SelectedText = UCase(m_Subject)
        richTextBoxEx1.SelectedText = vbCrLf

        richTextBoxEx1.SelectionStart = m_Count
        richTextBoxEx1.SelectionLength = Len(m_Subject)
        richTextBoxEx1.SetSelectionSize(16)
        richTextBoxEx1.SetSelectionBold(True)
        richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Center
        richTextBoxEx1.SelectionStart = richTextBoxEx1.TextLength

        richTextBoxEx1.SelectedText = vbCrLf

        m_Count = richTextBoxEx1.TextLength
        ' Unlike the three header lines above, the part text is written as given, not upper-cased.
        richTextBoxEx1.SelectedText = m_Part
        richTextBoxEx1.SelectedText = vbCrLf
        richTextBoxEx1.SelectionStart = m_Count
        richTextBoxEx1.SelectionLength = Len(m_Part)
        richTextBoxEx1.SetSelectionSize(16)
        richTextBoxEx1.SetSelectionBold(True)
        richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Center
        richTextBoxEx1.SelectionStart = richTextBoxEx1.TextLength

        ' These settings act on the empty caret position and reset the running style, before the
        ' closing rule line is switched to 8 points.
        richTextBoxEx1.SetSelectionSize(12)
        richTextBoxEx1.SetSelectionBold(False)
        richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Left

        m_Count = richTextBoxEx1.TextLength
        richTextBoxEx1.SetSelectionSize(8)
        richTextBoxEx1.SelectedText = "_______________________________________________________________________________________________________________"
        richTextBoxEx1.SelectionStart = richTextBoxEx1.TextLength
        richTextBoxEx1.SelectedText = vbCrLf
        m_Count = richTextBoxEx1.TextLength

        ' Holds the last section heading written, so consecutive rows that share a heading print
        ' it only once.
        m_Subhead1 = ""

        Dim Rw As DataRow
        Dim myInfo As DataRow()
        Dim m_MyArray As String()

        Dim m_Text1 As String
        Dim m_row As DataRow
        ' An empty filter selects every row of table 0, visited in ascending Q_Order.
        For Each Rw In myDataSet.Tables(0).Select("", "Q_Order")

            ' When column 0 differs from column 5, column 0 holds a heading and a subheading
            ' separated by "|"; when they are equal, it is written whole as a single heading.
            If Rw(0) <> Rw(5) Then


                ' Example: "Section A|Part I" splits into "Section A" and "Part I"; this branch
                ' reads index 1, so column 0 must contain a "|" here.
                m_MyArray = Split(Rw(0), "|", -1)
                ' A new heading prints the upper-cased heading, bold, underlined and centred, then
                ' column 7 in bold, then the subheading; a repeated heading prints only the
                ' subheading.
                If m_Subhead1 <> m_MyArray(0) Then
                    richTextBoxEx1.SelectedText = vbCrLf
                    m_Count = richTextBoxEx1.TextLength
                    richTextBoxEx1.SelectionStart = m_Count
                    richTextBoxEx1.SetSelectionSize(12)
                    If Rw(8) = "" Then
                        richTextBoxEx1.SelectedText = UCase(m_MyArray(0))
                    Else
                        ' Example: heading "Section A" with column 8 "20 Marks" gives "SECTION A
                        ' (20 Marks)"; the same expression is rebuilt below so the reselected
                        ' length matches the inserted text.
                        richTextBoxEx1.SelectedText = UCase(m_MyArray(0)) & " (" & Rw(8) & ")"

                    End If
                    richTextBoxEx1.SelectedText = vbCrLf
                    richTextBoxEx1.SelectionStart = m_Count
                    If Rw(8) = "" Then
                        richTextBoxEx1.SelectionLength = Len(UCase(m_MyArray(0)))
                    Else
                        richTextBoxEx1.SelectionLength = Len(UCase(m_MyArray(0)) & " (" & Rw(8) & ")")

                    End If
                    richTextBoxEx1.SetSelectionBold(True)
                    richTextBoxEx1.SetSelectionUnderlined(True)
                    richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Center
                    richTextBoxEx1.SelectionStart = richTextBoxEx1.TextLength
                    m_Count = richTextBoxEx1.TextLength
                    ' Column 7 follows on its own line in 12-point bold, and a blank line then
                    ' separates it from the subheading.
                    m_Text1 = Rw(7)
                    richTextBoxEx1.SetSelectionSize(12)
                    richTextBoxEx1.SelectedText = m_Text1
                    richTextBoxEx1.SelectionStart = m_Count
                    richTextBoxEx1.SelectionLength = Len(m_Text1)



                    richTextBoxEx1.SetSelectionBold(True)
                    richTextBoxEx1.SelectionStart = richTextBoxEx1.TextLength
                    richTextBoxEx1.SelectedText = vbCrLf

                    richTextBoxEx1.SelectedText = vbCrLf
                    m_Count = richTextBoxEx1.TextLength
                    richTextBoxEx1.SelectionStart = m_Count
                    richTextBoxEx1.SetSelectionSize(12)
                    richTextBoxEx1.SelectedText = UCase(m_MyArray(1))
                    richTextBoxEx1.SelectedText = vbCrLf
                    richTextBoxEx1.SelectionStart = m_Count
                    richTextBoxEx1.SelectionLength = Len(m_MyArray(1))
                    richTextBoxEx1.SetSelectionBold(True)
                    richTextBoxEx1.SetSelectionUnderlined(True)
                    richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Center
                    richTextBoxEx1.SelectionStart = richTextBoxEx1.TextLength
                Else


                    richTextBoxEx1.SelectedText = vbCrLf
                    m_Count = richTextBoxEx1.TextLength
                    richTextBoxEx1.SelectionStart = m_Count
                    richTextBoxEx1.SetSelectionSize(12)
                    richTextBoxEx1.SelectedText = UCase(m_MyArray(1))
                    richTextBoxEx1.SelectedText = vbCrLf
                    richTextBoxEx1.SelectionStart = m_Count
                    richTextBoxEx1.SelectionLength = Len(m_MyArray(1))
                    richTextBoxEx1.SetSelectionBold(True)
                    richTextBoxEx1.SetSelectionUnderlined(True)
                    richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Center
                    richTextBoxEx1.SelectionStart = richTextBoxEx1.TextLength
                End If
                ' Remembered so that the next row's heading is compared against it.
                m_Subhead1 = m_MyArray(0)
            Else
                ' Rows whose columns 0 and 5 match get the same heading and column 7 layout, with
                ' all of column 0 as the heading and no subheading.
                richTextBoxEx1.SelectedText = vbCrLf

                m_Count = richTextBoxEx1.TextLength
                richTextBoxEx1.SelectionStart = m_Count

                richTextBoxEx1.SetSelectionSize(12)


                If Rw(8) = "" Then
                    richTextBoxEx1.SelectedText = UCase(Rw(0))
                Else
                    richTextBoxEx1.SelectedText = UCase(Rw(0)) & " (" & Rw(8) & ")"

                End If
                richTextBoxEx1.SelectedText = vbCrLf
                richTextBoxEx1.SelectionStart = m_Count


                If Rw(8) = "" Then
                    richTextBoxEx1.SelectionLength = Len(UCase(Rw(0)))
                Else
                    richTextBoxEx1.SelectionLength = Len(UCase(Rw(0)) & " (" & Rw(8) & ")")

                End If
                richTextBoxEx1.SetSelectionBold(True)
                richTextBoxEx1.SetSelectionUnderlined(True)
                richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Center
                richTextBoxEx1.SelectionStart = richTextBoxEx1.TextLength
                m_Count = richTextBoxEx1.TextLength
                m_Text = Rw(7)

                richTextBoxEx1.SetSelectionSize(12)
                richTextBoxEx1.SelectedText = m_Text
                richTextBoxEx1.SelectionStart = m_Count
                richTextBoxEx1.SelectionLength = Len(m_Text)

                richTextBoxEx1.SetSelectionBold(True)
                richTextBoxEx1.SelectionStart = richTextBoxEx1.TextLength
                richTextBoxEx1.SelectedText = vbCrLf
            End If

            ' Table 1 rows are matched on SectionName equal to the whole column 0 value; single
            ' quotes are doubled so a name such as Pupil's Work stays valid inside the filter
            ' expression.
            myInfo = myDataSet.Tables(1).Select("SectionName='" & Replace(Convert.ToString(Rw(0)), "'", "''") & "'")
            ' Numbering restarts at 1 for each row of table 0.
            Dim m_index As Short = 1
            For Each m_row In myInfo
                ' Each listed file is loaded from the Info folder under the startup path into the
                ' unseen box x and copied whole through the clipboard, which replaces the
                ' clipboard's previous contents.
                x.LoadFile(Application.StartupPath + "\Info\" & m_row(2))
                x.SelectAll()
                x.Copy()


                richTextBoxEx1.SelectionStart = richTextBoxEx1.TextLength

                richTextBoxEx1.SetSelectionSize(12)

                richTextBoxEx1.SelectedText = vbCrLf
                ' Example: the second file of a section is placed on a new line after five spaces
                ' and "2. ".
                richTextBoxEx1.SelectedText = "     " + CStr(m_index) + ". "
                richTextBoxEx1.Paste()
                m_index = m_index + 1
            Next

        Next
        ' x is created in this handler and never shown, so it is disposed once every row has been
        ' written.
        x.Dispose()


    End Sub
    ''' <summary>
    ''' Reports in a message box the largest font height found in the selection, starting from 12,
    ''' by selecting each character in turn.
    ''' </summary>
    Private Sub MenuItem22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        Dim s As Long = richTextBoxEx1.SelectionStart, m_End As Long = richTextBoxEx1.SelectionStart + richTextBoxEx1.SelectionLength, i As Long
        Dim max As Short = 12
        ' Example: three selected characters with font heights 10, 15 and 22 report 22; an empty
        ' selection skips the loop and reports 12. The loop leaves the selection on the last
        ' character it scanned.
        For i = s To m_End - 1
            richTextBoxEx1.SelectionStart = i
            richTextBoxEx1.SelectionLength = 1
            If richTextBoxEx1.SelectionFont.Height > max Then
                max = richTextBoxEx1.SelectionFont.Height
            End If
        Next i
        MsgBox(max)


    End Sub

    ''' <summary>
    ''' Inserts a three-by-three table of "Col" cells at the caret by splicing hand-built RTF into
    ''' the box's own RTF.
    ''' </summary>
    Private Sub MenuItem23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        Dim m_RTF_Text As String

        m_RTF_Text = "\par \trowd"

        Dim j As Integer
        Dim i As Integer
        ' In RTF, \trgaph sets the gap between cells and \trleft the row's left offset, both in
        ' twips.
        m_RTF_Text = m_RTF_Text + "\trgaph108\trleft" + CStr(35)
        For j = 1 To 3


            m_RTF_Text = m_RTF_Text + "\cellx"


            Dim m_Count As Long = 0
            ' Each \cellx gives a cell's right edge as a running total of the widths 775, 1775 and
            ' 2775: j=1 gives 775, j=2 gives 2550, j=3 gives 5325.
            For i = 1 To j
                If i = 1 Then
                    m_Count = m_Count + 775
                ElseIf i = 2 Then
                    m_Count = m_Count + 1775
                Else
                    m_Count = m_Count + 2775
                End If
            Next

            m_RTF_Text = m_RTF_Text + CStr(m_Count)
        Next
        m_RTF_Text = m_RTF_Text + "\pard"
        ' Loop for each row.
        Dim row_index As Integer
        ' Each of the three rows marks its text as table text with \intbl, ends every cell with
        ' \cell and closes with \row.
        For row_index = 1 To 3
            ' Start a new row.
            Dim txt_text As String = "\intbl"


            ' Add columns to this row.
            For col_index As Integer = 1 To 3
                ' Add a cell to this row.
                txt_text = txt_text + " " + "Col" + "\cell"

            Next col_index
            m_RTF_Text = m_RTF_Text + txt_text + "\row" + vbCrLf
        Next row_index
        m_RTF_Text = m_RTF_Text + "\pard" + vbCrLf + "\par" + vbCrLf


        With richTextBoxEx1
            ' A character 128 is typed at the caret as a marker; in the whole-text RTF it appears
            ' as the escape \'80, which Replace swaps for the table, so any other character 128
            ' already in the text is replaced too.
            .SelectedText = Chr(128)
            .SelectionStart = 0
            .SelectionLength = .TextLength
            Dim m_SelText As String
            m_SelText = .SelectedRtf
            m_SelText = Replace(.SelectedRtf, "\'80", m_RTF_Text)

            ' The box is cleared and the edited RTF inserted as the selection, so the whole
            ' content is replaced by the version that contains the table.
            .Text = ""
            .SelectedRtf = m_SelText

        End With

    End Sub

    ''' <summary>
    ''' Moves any cell boundary at 1550 twips to 2550 by editing the RTF from the second character
    ''' to the end; the first character lies outside the selection and is left as it is.
    ''' </summary>
    Private Sub MenuItem24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        With richTextBoxEx1
            .SelectionStart = 1
            .SelectionLength = .TextLength
            Dim m_SelText As String
            m_SelText = .SelectedRtf
            m_SelText = Replace(m_SelText, "\cellx1550", "\cellx2550")
            .SelectedRtf = m_SelText

        End With
    End Sub


End Class
