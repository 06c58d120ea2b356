' Runs a question editor form: rich-text question and answer boxes, keyboard formatting shortcuts,
' paged printing, and database save. Loading fills the font list and the medium and priority
' combos. Choosing in the Medium, Standard, Subject and Chapter combos fills the next combo down,
' and each list gets a "<New>" row with id 0 that prompts for a name and inserts a new master
' record. Saving checks those selections, copies the editor contents into a properties object, and
' inserts or modifies depending on the Save button caption. Error_Raise and Error_Dispose share
' the m_Error_Raise_Bool flag, so a shown error is cleared only after it was raised.
Imports Boot.Lib
Imports ICSharpCode.SharpZipLib
Imports Gios.Word
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Drawing
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.ComponentModel


Partial Public Class frmQuestionEditor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the print cursor so every print job, including a repeat print, starts from the first
    ''' character.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        m_nFirstCharOnPage = 0
    End Sub

    ''' <summary>
    ''' Called once per page; m_nFirstCharOnPage carries the position between calls. For 2500
    ''' characters with 1200 fitting per page, the calls return 1200, then 2400, then 2500, giving
    ''' three pages.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Print the boundaries of the current page margins
        e.Graphics.DrawRectangle(System.Drawing.Pens.Blue, e.MarginBounds)

        ' make the RichTextBoxEx calculate and render as much text as will
        ' fit on the page and remember the last character printed for the
        ' beginning of the next page
        m_nFirstCharOnPage = richTextBoxEx1.FormatRange(False, e, _
            m_nFirstCharOnPage, richTextBoxEx1.TextLength)

        ' check if there are more pages to print
        If m_nFirstCharOnPage < richTextBoxEx1.TextLength Then
            ' Text remains past the last rendered character, so the print system asks for another
            ' page.
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub

    ''' <summary>
    ''' Runs after the last page, once FormatRange has finished with its cached render information.
    ''' </summary>
    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        ' Clean up cached information
        richTextBoxEx1.FormatRangeDone()
    End Sub

    ''' <summary>
    ''' Branches are tested in order and the first match wins; earlier branches don't test Shift, so
    ''' Ctrl+Shift with L, R, E or D still runs the plain Ctrl action.
    ''' </summary>
    Private Sub richTextBoxEx1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles richTextBoxEx1.KeyDown
        ' In VB "=" binds tighter than "And", so each test is e.Control combined with the key
        ' comparison. Ctrl with numpad plus raises the selection by 10.
        If e.Control And e.KeyCode = Keys.Add Then
            richTextBoxEx1.SelectionCharOffset = 10

        ElseIf e.Control And e.KeyCode = Keys.Oemplus Then
            richTextBoxEx1.SelectionCharOffset = -10

        ElseIf e.Control And e.KeyCode = Keys.OemMinus Then
            richTextBoxEx1.SelectionCharOffset = 0

        ElseIf e.Control And e.KeyCode = Asc("L") Then
            richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Left

        ElseIf e.Control And e.KeyCode = Asc("R") Then
            richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Right

        ElseIf e.Control And e.KeyCode = Asc("E") Then
            richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Center

        ElseIf e.Control And e.KeyCode = Asc("D") Then
            RTB_22_Click(sender, e)

        ElseIf e.Control And e.KeyCode = Keys.OemOpenBrackets Then

            ' SelectionFont is Nothing when the selection mixes fonts, so the control's base font
            ' supplies the size. The size check keeps a step down from going below 1.
            If If(richTextBoxEx1.SelectionFont, richTextBoxEx1.Font).Size > 1 Then
                richTextBoxEx1.SetSelectionSize(If(richTextBoxEx1.SelectionFont, richTextBoxEx1.Font).Size - 1)
            End If

        ElseIf e.Control And e.KeyCode = Keys.OemCloseBrackets Then
            ' Grows the selection by one point. The same greater-than-1 check as the shrink branch
            ' is applied here.
            If If(richTextBoxEx1.SelectionFont, richTextBoxEx1.Font).Size > 1 Then
                richTextBoxEx1.SetSelectionSize(If(richTextBoxEx1.SelectionFont, richTextBoxEx1.Font).Size + 1)
            End If

        ElseIf e.Control And e.KeyCode = Asc("F") Then
            ' Starts the equation editor from the Equation folder under the application directory.
            System.Diagnostics.Process.Start(Application.StartupPath + "\Equation\" + "EQNEDT32.exe")

        ElseIf e.Control And e.Shift And e.KeyCode = Asc("B") Then
            RTB_18_Click(sender, e)

        ElseIf e.Control And e.Shift And e.KeyCode = Asc("A") Then

            ' Replacing SelectedText rewrites the selected characters in place, here converting
            ' them to upper case.
            Me.richTextBoxEx1.SelectedText = Me.richTextBoxEx1.SelectedText.ToUpper

        ElseIf e.Control And e.Shift And e.KeyCode = Asc("S") Then
            Me.richTextBoxEx1.SelectedText = Me.richTextBoxEx1.SelectedText.ToLower

        ElseIf e.Control And e.Shift And e.KeyCode = Asc("P") Then
            ' ProperCase capitalises the first letter of each word, so "hello world" becomes
            ' "Hello World".
            Me.richTextBoxEx1.SelectedText = StrConv(Me.richTextBoxEx1.SelectedText, VbStrConv.ProperCase)


        ElseIf e.Control And e.Shift And e.KeyCode = Keys.Oemcomma Then
            If If(richTextBoxEx1.SelectionFont, richTextBoxEx1.Font).Size > 1 Then
                richTextBoxEx1.SetSelectionSize(If(richTextBoxEx1.SelectionFont, richTextBoxEx1.Font).Size - 2)
            End If

        ElseIf e.Control And e.KeyCode = Keys.OemPeriod Then
            If If(richTextBoxEx1.SelectionFont, richTextBoxEx1.Font).Size > 1 Then
                richTextBoxEx1.SetSelectionSize(If(richTextBoxEx1.SelectionFont, richTextBoxEx1.Font).Size + 2)
            End If

        ElseIf e.Control And e.KeyCode = Asc("Q") Then
            RTB_29_Click(sender, e)


        ElseIf e.Control And e.KeyCode = Asc("O") Then
            RTB_30_Click(sender, e)

        ElseIf e.Control And e.KeyCode = Asc("M") Then
            RTB_31_Click(sender, e)

        ElseIf e.Control And e.KeyCode = Asc("B") Then
            ' Toggles bold from the state of the selection, or from the base font when the
            ' selection has mixed fonts; the same pattern is used for italic and underline.
            If If(richTextBoxEx1.SelectionFont, richTextBoxEx1.Font).Bold Then
                richTextBoxEx1.SetSelectionBold(False)
            Else
                richTextBoxEx1.SetSelectionBold(True)
            End If

        ElseIf e.Control And e.KeyCode = Asc("I") Then
            If If(richTextBoxEx1.SelectionFont, richTextBoxEx1.Font).Italic Then
                richTextBoxEx1.SetSelectionItalic(False)
            Else
                richTextBoxEx1.SetSelectionItalic(True)
            End If

        ElseIf e.Control And e.KeyCode = Asc("U") Then
            If If(richTextBoxEx1.SelectionFont, richTextBoxEx1.Font).Underline Then
                richTextBoxEx1.SetSelectionUnderlined(False)
            Else
                richTextBoxEx1.SetSelectionUnderlined(True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Runs when the form first loads. Only the first two combos are filled here; the rest fill in
    ''' turn as selections are made.
    ''' </summary>
    Private Sub SampleFrame_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim dt As DataTable
        Dim dt1 As DataTable


        ' Without delete permission, the Delete button stays disabled for the life of the form.
        If Not m_QuestionDelete Then
            DeleteButton.Enabled = False
        End If
        ' A Fonts.txt file beside the executable replaces the installed-font list with its own
        ' comma-separated names.
        If File.Exists(Application.StartupPath + "\Fonts.txt") = True Then
            Dim fsFile As New FileStream(Application.StartupPath + "\Fonts.txt", FileMode.Open)
            Dim sr As New StreamReader(fsFile)
            Dim str As String

            Dim dictEntry As DictionaryEntry
            str = sr.ReadToEnd()
            sr.Close()
            fsFile.Close()
            Dim a As String
            ' The SortedList drops repeated names and orders the combo alphabetically by key.
            Dim sl As New SortedList()
            Dim strArr() As String
            strArr = str.Split(",")
            For Each a In strArr


                ' Add on an existing key would throw, so the key is checked first.
                If Not sl.ContainsKey(a) Then
                    sl.Add(a, a)
                End If

            Next
            For Each dictEntry In sl
                cmbFontName.Items.Add(dictEntry.Value.ToString.Trim)

            Next

        Else
            For Each oFontFamily As FontFamily In FontFamily.Families
                cmbFontName.Items.Add(oFontFamily.Name)
            Next
        End If

        ' Sets the default font name shown in the combo.
        cmbFontName.Text = "Microsoft Sans Serif"


        dt = Medium_MastClass.GetMediums()
        MediumComboBox.DataSource = dt
        MediumComboBox.DisplayMember = "medium"
        MediumComboBox.ValueMember = "id"
        ' A SelectedIndex of -1 leaves the combo blank, so the user must choose a medium before
        ' the Standard list is filled.
        MediumComboBox.SelectedIndex = -1
        dt1 = QuestionPriorityClass.GetQuestionPriorities()
        QuestionPriorityComboBox.DataSource = dt1
        QuestionPriorityComboBox.DisplayMember = "QPriority"
        QuestionPriorityComboBox.ValueMember = "id"
        QuestionPriorityComboBox.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Only continues when a valid serial key is present and all required selections are made;
    ''' otherwise it stops at the first failing check.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click

        Dim QObj As QuestionsClass_Properties
        Dim Id As Integer
        Dim Res As Integer
        Dim QTRow As DataRowView


        If Not m_ValidSerialKey Then
            MessageBox.Show("You can not save trail version.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The "<New>" rows carry id 0, so checks for a value of 0 or less also reject the
        ' placeholder.
        If MediumComboBox.SelectedValue <= 0 Then
            Error_Raise(MediumComboBox, "Medium is required")
            Exit Sub
        End If

        If StandardComboBox.SelectedValue <= 0 Then
            Error_Raise(StandardComboBox, "Standard is required")
            Exit Sub
        End If
        If SubjectComboBox.SelectedValue <= 0 Then
            Error_Raise(SubjectComboBox, "Subject is required")
            Exit Sub

        End If
        If ChapterComboBox.SelectedValue <= 0 Then
            Error_Raise(ChapterComboBox, "Chapter is required")
            Exit Sub

        End If
        If TopicComboBox.SelectedValue <= 0 Then
            Error_Raise(TopicComboBox, "Topic is required")
            Exit Sub

        End If
        If QuestionTypeComboBox.SelectedValue <= 0 Then
            Error_Raise(QuestionTypeComboBox, "Question Type is required")
            Exit Sub

        End If
        ' Text is the plain content of the editor, so a question containing only formatting still
        ' counts as empty.
        If richTextBoxEx1.Text = "" Then
            Error_Raise(QNoTextBox, "Question should be filled")
            Exit Sub
        End If
        QObj = New QuestionsClass_Properties
        ' The RTF is stored, not Text, so fonts, offsets and alignment are kept with the question.
        QObj.Question = Me.richTextBoxEx1.Rtf
        QObj.QTypeId = QuestionTypeComboBox.SelectedValue
        QObj.MediumId = MediumComboBox.SelectedValue
        QObj.ClassId = StandardComboBox.SelectedValue
        QObj.SubjectId = SubjectComboBox.SelectedValue
        QObj.ChapterId = ChapterComboBox.SelectedValue
        QObj.TopicId = TopicComboBox.SelectedValue
        QObj.QPriorityId = QuestionPriorityComboBox.SelectedValue
        ' The selected item is a DataRowView, so the row's AnswerType column decides the answer
        ' layout.
        QTRow = QuestionTypeComboBox.Items(QuestionTypeComboBox.SelectedIndex)
        ' Type "M" stores four options, with an empty string for each blank box, and takes the
        ' answer from the answer combo. Any other type stores one answer in A and blanks B, C, D
        ' and Answer.
        If QTRow.Row("AnswerType") = "M" Then
            If ARichTextBoxEx.Text <> String.Empty Then

                QObj.A = Me.ARichTextBoxEx.Rtf
            Else
                QObj.A = ""
            End If
            If BRichTextBoxEx.Text <> String.Empty Then

                QObj.B = Me.BRichTextBoxEx.Rtf
            Else
                QObj.B = ""
            End If
            If CRichTextBoxEx.Text <> String.Empty Then

                QObj.C = Me.CRichTextBoxEx.Rtf
            Else

                QObj.C = ""
            End If
            If DRichTextBoxEx.Text <> String.Empty Then
                QObj.D = Me.DRichTextBoxEx.Rtf
            Else
                QObj.D = ""
            End If
            QObj.Answer = AnswerComboBox.Text
        Else
            If Me.txtRichAnswer.Text <> String.Empty Then
                QObj.A = Me.txtRichAnswer.Rtf
            Else
                QObj.A = ""
            End If
            QObj.B = ""
            QObj.C = ""
            QObj.D = ""
            QObj.Answer = ""
        End If

        ' The button caption selects the mode: "&Save" inserts a new question, and any other
        ' caption modifies the question with id QId.
        If SaveButton.Text = "&Save" Then
            Id = QuestionsClass.Insert(QObj)
            ' An id above 0 means the insert succeeded. The editor is then cleared and reset, and
            ' the question number is refreshed, for the next entry.
            If Id > 0 Then
                SB1.Panels(0).Text = "Question Saved"
                FillQuestionNo()
                Me.richTextBoxEx1.Text = ""
                ' An empty size box falls back to 12 points for the reset editor font.
                If cmbFontSize.Text = "" Then
                    richTextBoxEx1.Font = New Font(cmbFontName.Text, 12)
                Else
                    richTextBoxEx1.Font = New Font(cmbFontName.Text, CType(cmbFontSize.Text, Single))
                End If
                richTextBoxEx1.SetSelectionFont(cmbFontName.Text)
                txtRichAnswer.Text = ""
                Me.ARichTextBoxEx.Text = ""
                Me.BRichTextBoxEx.Text = ""
                Me.CRichTextBoxEx.Text = ""
                Me.DRichTextBoxEx.Text = ""
                AnswerComboBox.SelectedIndex = -1
            End If
        Else
            ' Modify uses the QId field set elsewhere in the form; a positive result is reported
            ' in the status bar.
            QObj.QId = QId
            Res = QuestionsClass.Modify(QObj)
            If Res > 0 Then
                SB1.Panels(0).Text = "Question Modified"
            End If

        End If
        ' Returns focus to the question editor after either save path.
        richTextBoxEx1.Focus()

    End Sub


    ''' <summary>
    ''' Writes the editor RTF to a file under the Info folder. Returns True whenever the file
    ''' already existed, whether the user chose to overwrite it or declined, and False when a new
    ''' file was written.
    ''' </summary>
    Private Function Question_Creation(ByVal Path As String) As Boolean
        Dim flInfo As New FileInfo(Application.StartupPath + "\Info\" + Path)
        Dim ExistResult As Boolean = False


        If flInfo.Exists Then
            If MessageBox.Show("Question No already exists. Do you want to modify", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                richTextBoxEx1.SaveFile(Application.StartupPath + "\Info\" + Path)
                ExistResult = True
            Else
                Error_Raise(QNoTextBox, "Question No already exists")
                ExistResult = True
            End If
        Else
            richTextBoxEx1.SaveFile(Application.StartupPath + "\Info\" + Path)
            ExistResult = False
        End If
        Question_Creation = ExistResult
    End Function


    ''' <summary>
    ''' Makes sure the named folder under Info exists before files are written into it; an existing
    ''' folder is left as it is.
    ''' </summary>
    Private Sub Directory_Create(ByVal Path As String)
        Dim dirInfo As New DirectoryInfo(Application.StartupPath + "\Info\" + Path)
        If dirInfo.Exists Then

        Else
            dirInfo.Create()
        End If
    End Sub




    ''' <summary>
    ''' Shows the message in the status bar, marks the control through the error provider, and sets
    ''' the flag that Error_Dispose checks.
    ''' </summary>
    Private Sub Error_Raise(ByVal Control As Object, ByVal Message As String)
        SB1.Panels(0).Text = Message
        EP1.SetError(Control, Message)
        m_Error_Raise_Bool = True
    End Sub

    ''' <summary>
    ''' Clears the error only after one was raised and the sender now has non-empty text. The whole
    ''' error provider is disposed and the flag is reset.
    ''' </summary>
    Private Sub Error_Dispose(ByVal Sender As Object)
        If m_Error_Raise_Bool Then
            If Sender.Text <> "" Then
                EP1.Dispose()
                m_Error_Raise_Bool = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' A committed medium choice reloads the Standard list for that medium and appends the
    ''' "&lt;New&gt;" row with id 0.
    ''' </summary>
    Private Sub cmbBoard_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MediumComboBox.SelectionChangeCommitted


        Dim dtStd As DataTable
        Dim rwNew As DataRow
        Error_Dispose(sender)


        dtStd = Class_MastClass.GetClasses(MediumComboBox.SelectedValue)
        rwNew = dtStd.NewRow()
        rwNew("ClassName") = "<New>"
        rwNew("id") = 0
        dtStd.Rows.Add(rwNew)
        StandardComboBox.DataSource = dtStd
        StandardComboBox.DisplayMember = "ClassName"
        StandardComboBox.ValueMember = "id"
        ' Leaves Standard unselected, so the lower levels fill only after an explicit choice.
        StandardComboBox.SelectedIndex = -1


    End Sub

    ''' <summary>
    ''' On "&lt;New&gt;", asks for a name and inserts it. An empty name clears this level and all
    ''' lower levels, and no subjects are loaded.
    ''' </summary>
    Private Sub cmbStandard_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StandardComboBox.SelectionChangeCommitted


        Dim dtStd As DataTable
        Dim rwNew As DataRow
        Dim dm As Class_MastClass_Properties
        Dim Id As Integer
        Dim Str As String

        Error_Dispose(sender)
        Me.QNoTextBox.Text = ""
        If StandardComboBox.SelectedValue = 0 Then
            Str = InputBox("Enter Standard Name", "", "")
            If Str = "" Then
                StandardComboBox.SelectedIndex = -1
                SubjectComboBox.SelectedIndex = -1
                ChapterComboBox.SelectedIndex = -1
                TopicComboBox.SelectedIndex = -1
                Exit Sub
            End If
            dm = New Class_MastClass_Properties
            dm.ClassName = Str
            dm.MediumId = Convert.ToInt32(MediumComboBox.SelectedValue)
            ' A positive id means the insert succeeded. Any other result is reported as a
            ' duplicate, and the handler stops with "<New>" still selected.
            Id = Class_MastClass.Insert(dm)
            If Id > 0 Then
                MessageBox.Show("Standard information saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Re-runs the medium handler to reload the Standard list, which now contains the
                ' new row. Setting Text then selects that row by its display name, so the
                ' SelectedValue read below is its new id.
                cmbBoard_SelectedIndexChanged(Nothing, Nothing)
                StandardComboBox.Text = Str
            Else
                MessageBox.Show("Standard already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        End If
        ' Loads the subjects for the chosen medium and standard and resets the chapter and topic
        ' selections.
        dtStd = Subject_MastClass.GetSubjects(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue)
        rwNew = dtStd.NewRow()
        rwNew("subjectName") = "<New>"
        rwNew("id") = 0
        dtStd.Rows.Add(rwNew)
        SubjectComboBox.DataSource = dtStd
        SubjectComboBox.DisplayMember = "subjectName"
        SubjectComboBox.ValueMember = "id"
        SubjectComboBox.SelectedIndex = -1
        ChapterComboBox.SelectedIndex = -1
        TopicComboBox.SelectedIndex = -1


    End Sub

    ''' <summary>
    ''' Same pattern one level down. A new subject name is upper-cased before insert; after a
    ''' successful insert, the Standard handler is re-run to reload the Subject list.
    ''' </summary>
    Private Sub cmbSubject_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubjectComboBox.SelectionChangeCommitted

        Dim dtStd As DataTable
        Dim dtQTypes As DataTable
        Dim rwNew As DataRow
        Dim dm As Subject_MastClass_Properties
        Dim SId As Integer
        Dim CId As Integer
        Dim Str As String
        Dim Id As Integer

        Error_Dispose(sender)
        Me.QNoTextBox.Text = ""
        If SubjectComboBox.SelectedValue = 0 Then
            Str = InputBox("Enter Subject Name", "", "")
            If Str = "" Then
                SubjectComboBox.SelectedIndex = -1
                ChapterComboBox.SelectedIndex = -1
                TopicComboBox.SelectedIndex = -1
                Exit Sub
            End If
            Str = Str.ToUpper
            SId = Convert.ToInt32(MediumComboBox.SelectedValue)
            CId = Convert.ToInt32(StandardComboBox.SelectedValue)

            dm = New Subject_MastClass_Properties
            dm.MediumId = SId
            dm.ClassId = CId
            dm.SubjectName = Str
            Id = Subject_MastClass.Insert(dm)
            If Id > 0 Then
                MessageBox.Show("Subject information saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cmbStandard_SelectedIndexChanged(Nothing, Nothing)
                SubjectComboBox.Text = Str
            Else
                MessageBox.Show("Subject already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            End If

        End If


        dtStd = Chapter_MastClass.GetChapters(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue)
        rwNew = dtStd.NewRow()
        rwNew("chapterName") = "<New>"
        rwNew("id") = 0
        dtStd.Rows.Add(rwNew)
        ChapterComboBox.DataSource = dtStd
        ChapterComboBox.DisplayMember = "chapterName"
        ChapterComboBox.ValueMember = "id"
        ChapterComboBox.SelectedIndex = -1
        TopicComboBox.SelectedIndex = -1

        ' Question types are looked up by medium id and by the subject's display text, not its id,
        ' so they follow the subject name.
        dtQTypes = QuestionTypesClass.GetQuestionTypes(MediumComboBox.SelectedValue, SubjectComboBox.Text)

        rwNew = dtQTypes.NewRow()
        rwNew("QuestionType") = "<New>"
        rwNew("id") = 0
        dtQTypes.Rows.Add(rwNew)
        QuestionTypeComboBox.DataSource = dtQTypes
        QuestionTypeComboBox.DisplayMember = "QuestionType"
        QuestionTypeComboBox.ValueMember = "id"
        QuestionTypeComboBox.SelectedIndex = -1


    End Sub

    ''' <summary>
    ''' Same pattern for chapters. On a successful insert, the Subject handler reloads the Chapter
    ''' list and also refills the question types.
    ''' </summary>
    Private Sub cmbChapter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChapterComboBox.SelectionChangeCommitted

        Dim dtStd As DataTable
        Dim rwNew As DataRow
        Dim dm As Chapter_MastClass_Properties
        Dim Id As Integer
        Dim Str As String
        Dim CId As Integer
        Dim SId As Integer
        Dim SubId As Integer

        Error_Dispose(sender)
        If ChapterComboBox.SelectedValue = 0 Then
            Str = InputBox("Enter Chapter Name", "", "")
            If Str = "" Then
                ChapterComboBox.SelectedIndex = -1
                TopicComboBox.SelectedIndex = -1
                Exit Sub
            End If

            SId = Convert.ToInt32(MediumComboBox.SelectedValue)
            CId = Convert.ToInt32(StandardComboBox.SelectedValue)
            SubId = Convert.ToInt32(SubjectComboBox.SelectedValue)
            dm = New Chapter_MastClass_Properties
            dm.MediumId = SId
            dm.ClassId = CId
            dm.SubjectId = SubId
            dm.ChapterName = Str
            Id = Chapter_MastClass.Insert(dm)
            If Id > 0 Then
                MessageBox.Show("Chapter information saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cmbSubject_SelectedIndexChanged(Nothing, Nothing)
                ChapterComboBox.Text = Str
            Else
                MessageBox.Show("Chapter already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If
        ' Topics come from the lesson table, filtered by all four selected ids, and get the same
        ' "<New>" row.
        dtStd = Lesson_MastClass.GetLessons(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue, ChapterComboBox.SelectedValue)
        rwNew = dtStd.NewRow()
        rwNew("lessonName") = "<New>"
        rwNew("id") = 0
        dtStd.Rows.Add(rwNew)
        TopicComboBox.DataSource = dtStd
        TopicComboBox.DisplayMember = "lessonName"
        TopicComboBox.ValueMember = "id"
        TopicComboBox.SelectedIndex = -1


    End Sub

#Region " Windows Form Designer generated code "

#End Region

End Class
