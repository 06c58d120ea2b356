''' <summary>
''' A search form for questions. It fills a chain of filter combo boxes (medium, standard, subject,
''' chapter, topic, question type) from lookup tables. It queries questions by keyword and lays out
''' each hit as a read-only number box beside a read-only rich text box in pnlControls. On load it
''' applies any preset L_ filter values in cascade order, then runs a search. Pressing F4 in a
''' number box, or choosing Edit from its context menu, stores that question's QId and closes the
''' form; F4 also sets m_Q_SelNo, m_Q_SelPath and m_Q_Bln.
''' </summary>
Public Class frmQSearch

    ''' <summary>
    ''' Running vertical offset for the next result row; each search resets it to 0.
    ''' </summary>
    Dim myY As Long = 0
    Dim myRichTextBox As RichTextBoxEx
    Dim myQNo As TextBox
    Dim myPath As TextBox
    ''' <summary>
    ''' Count of result rows added by the latest search, shown in lblQuestions.
    ''' </summary>
    Dim myQuestionNo As Int16 = 0
    ''' <summary>
    ''' Preset filter ids as strings; a Nothing value compares equal to "" in VB, so it is skipped
    ''' like an empty one.
    ''' </summary>
    Public L_Board As String
    Public L_Standard As String
    Public L_Subject As String
    Public L_Chapter, L_Topic, L_QuestionType As String

    Public QId As Integer

''' <summary>
''' Sender is a number box whose Text is the QNo and whose Tag is the QId. The path is built only
''' when some panel control is named that QNo plus "A"; otherwise m_Q_SelPath is left unchanged.
''' </summary>
Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyValue = Keys.F4 Then
            m_Q_SelNo = sender.text
            QId = sender.Tag
            Dim TextBox As System.Windows.Forms.Control
            For Each TextBox In pnlControls.Controls
                If TextBox.Name = sender.text & "A" Then
                    m_Q_SelPath = MediumComboBox.Text & "\" & StandardComboBox.Text & "\" & SubjectComboBox.Text & "\" & TextBox.Text
                End If
            Next
            m_Q_Bln = True
            Me.Close()
        End If
End Sub

Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        ' Disabling the form blocks a second search while the panel is being rebuilt; the Finally
        ' block re-enables it even if the query throws.
        Me.Enabled = False
        Try
            myY = 0
            myQuestionNo = 0
            pnlControls.Visible = False
            ' Dispose removes a control from the panel's Controls, so counting down keeps the
            ' remaining indices valid.
            For i As Integer = pnlControls.Controls.Count - 1 To 0 Step -1
                pnlControls.Controls(i).Dispose()
            Next
            pnlControls.Controls.Clear()
            Dim myQuestions As DataTable
            myQuestions = QuestionsClass.FindQuestionsByKeyword(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue, ChapterComboBox.SelectedValue, TopicComboBox.SelectedValue, QuestionTypeComboBox.SelectedValue, richTextBoxEx1.Text)
            FindFiles(myQuestions)

            lblQuestions.Text = "Q.Nos: " & CStr(myQuestionNo)
        Finally
            pnlControls.Visible = True
            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try
End Sub

    Private Sub FindFiles(ByVal myQuestions As DataTable)
        Dim QHeight As Int16 = 0
        Dim myRow As DataRow
        ' Rows stack top to bottom, each 1 pixel below the previous one, so the list grows with
        ' the result count.
        For Each myRow In myQuestions.Rows
            myQNo = New TextBox
            myQNo.BorderStyle = BorderStyle.None
            myQNo.Text = myRow("QNo")
            myQNo.Tag = myRow("QId")
            myQNo.Location = New Point(0, myY)
            myQNo.ReadOnly = True
            myQNo.Multiline = True
            myQNo.Size = New Size(48, 50)
            myQNo.ContextMenuStrip = ContextMenuStrip1
            ' Stops Mono's built-in edit menu from showing in place of ContextMenuStrip1.
            myQNo.ContextMenu = Nothing ' Mono gives every TextBox an edit menu that would show instead of ContextMenuStrip1
            pnlControls.Controls.Add(myQNo)

            myRichTextBox = New RichTextBoxEx
            myRichTextBox.Rtf = myRow("Question")
            myRichTextBox.BorderStyle = BorderStyle.None
            myRichTextBox.Location = New Point(48, myY)
            myRichTextBox.ReadOnly = True
            myRichTextBox.Size = New Size(720, 25)
            Dim arrPath As String()
            arrPath = Split(myRichTextBox.Text, vbLf)
            ' Height comes from the line count of the plain text: a question with 3 lines gives 3
            ' * 19 = 57, so the box is 62 high and the next row starts 63 lower.
            QHeight = arrPath.Length * 19
            myRichTextBox.Height = QHeight + 5
            ' With tab stops off, Tab moves only among the number boxes, which carry the F4
            ' handler.
            myRichTextBox.TabStop = False
            pnlControls.Controls.Add(myRichTextBox)

            ' The number box is stretched to the question's height so both columns of a row line
            ' up.
            myQNo.Height = myRichTextBox.Height
            AddHandler myQNo.KeyDown, AddressOf Control_KeyDown
            myY = myY + (myRichTextBox.Height + 1)
            myQuestionNo = myQuestionNo + 1
        Next

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on user choice, not when SelectedValue is set in code.
    ''' For that reason, Load calls these handlers directly. Resetting SelectedIndex to -1 leaves
    ''' the dependent combo blank until a choice is made.
    ''' </summary>
    Private Sub cmbBoard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
     MediumComboBox.SelectionChangeCommitted

        Dim tblStandard As DataTable
        tblStandard = Class_MastClass.GetClasses(MediumComboBox.SelectedValue)
        StandardComboBox.DataSource = tblStandard
        StandardComboBox.DisplayMember = "ClassName"
        StandardComboBox.ValueMember = "id"
        StandardComboBox.SelectedIndex = -1
    End Sub

    Private Sub cmbStandard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
       StandardComboBox.SelectionChangeCommitted
        Dim tblSubject As DataTable
        tblSubject = Subject_MastClass.GetSubjects(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue)
        SubjectComboBox.DataSource = tblSubject
        SubjectComboBox.DisplayMember = "subjectName"
        SubjectComboBox.ValueMember = "id"
        SubjectComboBox.SelectedIndex = -1
    End Sub

    Private Sub cmbSubject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
   SubjectComboBox.SelectionChangeCommitted
        Dim tblChapter As DataTable
        Dim tblQuestionTypes As DataTable
        tblChapter = Chapter_MastClass.GetChapters(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue)
        ChapterComboBox.DataSource = tblChapter
        ChapterComboBox.DisplayMember = "chapterName"
        ChapterComboBox.ValueMember = "id"
        ChapterComboBox.SelectedIndex = -1

        ' Question types are looked up by the subject's display text, not its id.
        tblQuestionTypes = QuestionTypesClass.GetQuestionTypes(MediumComboBox.SelectedValue, SubjectComboBox.Text)
        QuestionTypeComboBox.DataSource = tblQuestionTypes
        QuestionTypeComboBox.DisplayMember = "QuestionType"
        QuestionTypeComboBox.ValueMember = "id"
        QuestionTypeComboBox.SelectedIndex = -1
    End Sub

    Private Sub frmQSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tblMedium As DataTable
        tblMedium = Medium_MastClass.GetMediums

        MediumComboBox.DataSource = tblMedium
        MediumComboBox.DisplayMember = "medium"
        MediumComboBox.ValueMember = "id"
        MediumComboBox.SelectedIndex = -1

        ' The order matters. Each preset's combo is filled by the previous step's handler, so
        ' SelectedValue can match only after that. CInt throws on a non-numeric preset.
        If L_Board <> "" Then
            MediumComboBox.SelectedValue = CInt(L_Board)
            cmbBoard_SelectedIndexChanged(Nothing, Nothing)
        End If

        If L_Standard <> "" Then
            StandardComboBox.SelectedValue = CInt(L_Standard)
            cmbStandard_SelectedIndexChanged(Nothing, Nothing)
        End If

        If L_Subject <> "" Then
            SubjectComboBox.SelectedValue = CInt(L_Subject)
            cmbSubject_SelectedIndexChanged(Nothing, Nothing)
        End If

        If L_Chapter <> "" Then
            ChapterComboBox.SelectedValue = CInt(L_Chapter)
            ChapterComboBox_SelectionChangeCommitted(Nothing, Nothing)
        End If
        If L_Topic <> "" Then
            TopicComboBox.SelectedValue = CInt(L_Topic)
        End If

        If L_QuestionType <> "" Then
            QuestionTypeComboBox.SelectedValue = CInt(L_QuestionType)
        End If

        ' The initial search runs with whatever filters the presets selected, or none.
        btnSearch_Click(sender, New EventArgs)
    End Sub

Private Sub ChapterComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChapterComboBox.SelectionChangeCommitted
        Dim tblLessons As DataTable
        tblLessons = Lesson_MastClass.GetLessons(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue, ChapterComboBox.SelectedValue)
        TopicComboBox.DataSource = tblLessons
        TopicComboBox.DisplayMember = "lessonName"
        TopicComboBox.ValueMember = "id"
        TopicComboBox.SelectedIndex = -1

    End Sub

    Private Sub EditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem.Click
        Dim EditText As TextBox
        ' SourceControl is the number box that was right-clicked; its Tag holds the QId. Unlike
        ' F4, this path leaves m_Q_Bln unset.
        EditText = CType(ContextMenuStrip1.SourceControl, TextBox)
        QId = EditText.Tag
        Me.Close()
    End Sub

End Class
