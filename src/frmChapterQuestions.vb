''' <summary>
''' Lets the user narrow questions through a chain of combo boxes (medium, standard, subject, then
''' chapter and question type, then topic), where committing one choice reloads the list below it. A
''' search turns each matching row into a question-number box beside a read-only rich text box,
''' stacked down pnlControls. Choosing a question by F4 or the context menu's Edit sets QId and
''' closes the form. Callers may fill the L_ fields before Load, which replays the cascade in order
''' and runs a first search. Export reruns the search and hands the result table on, but only when
''' m_ValidSerialKey is True.
''' </summary>
Public Class frmChapterQuestions
    ''' <summary>
    ''' Vertical offset where the next row goes; each row adds its height plus one pixel, and it is
    ''' reset to 0 before a new search.
    ''' </summary>
    Dim myY As Long = 0
    Dim myRichTextBox As RichTextBoxEx
    Dim myQNo As TextBox
    Dim myPath As TextBox
    ''' <summary>
    ''' Number of rows laid out by the last search, shown in lblQuestions.
    ''' </summary>
    Dim myNo As Short = 0
    ''' <summary>
    ''' Ids kept as strings; an empty one leaves its combo unselected, while a non-empty one must
    ''' convert with CInt in Load.
    ''' </summary>
    Public L_Board As String
    Public L_Standard As String
    Public L_Subject As String
    Public L_Chapter As String
    Public L_Topic As String
    Public L_QuestionType As String
    Public QId As Integer

    Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyValue = Keys.F4 Then
            ' F4 on a question-number box picks that question: its number goes to m_Q_SelNo, its
            ' QId (in the Tag) to QId, which the editor loads, and the form closes.
            m_Q_SelNo = sender.text
            QId = sender.Tag
            ' m_Q_SelPath is set only if some panel control is named after the question number
            ' plus "A"; its text is joined to the medium, standard and subject texts.
            For Each ctl As Control In pnlControls.Controls
                If ctl.Name = (sender.text & "A") Then
                    m_Q_SelPath = MediumComboBox.Text & "\" & StandardComboBox.Text & "\" & SubjectComboBox.Text & "\" & ctl.Text
                End If
            Next

            m_Q_Bln = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Result of the last search, which export reuses.
    ''' </summary>
    Dim myQuestions As DataTable
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        ' The Finally block re-enables the form and shows the panel again even if the query
        ' throws.
        Me.Enabled = False

        Try
            myY = 0
            myNo = 0
            pnlControls.Visible = False
            ' Disposing a control removes it from the panel, so index 0 moves to the next one and
            ' the loop ends when the panel is empty.
            Do While pnlControls.Controls.Count > 0
                pnlControls.Controls(0).Dispose()
            Loop
            pnlControls.Controls.Clear()

            ' A combo left at index -1 passes Nothing as its SelectedValue.
            myQuestions = QuestionsClass.FindQuestionsByKeyword(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, _
                    SubjectComboBox.SelectedValue, ChapterComboBox.SelectedValue, TopicComboBox.SelectedValue, QuestionTypeComboBox.SelectedValue, "")

            FindFiles(myQuestions)
            lblQuestions.Text = "Q.Nos: " & CStr(myNo)
        Finally
            pnlControls.Visible = True
            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try
    End Sub

    Private Sub FindFiles(ByVal myQuestions As DataTable)
        Dim newLine As Short = 0
        Dim iCnt As Short = 0
        Dim mySplit() As String
        For Each row As DataRow In myQuestions.Rows
            myQNo = New Windows.Forms.TextBox()
            myQNo.BorderStyle = BorderStyle.None
            myQNo.Text = row("QNo")
            ' The QId rides in Tag so that F4 and Edit can read it back from the box.
            myQNo.Tag = row("QId")
            myQNo.Location = New Point(0, myY)
            myQNo.ReadOnly = True
            myQNo.Multiline = True
            myQNo.Size = New Size(48, 50)
            myQNo.ContextMenuStrip = ContextMenuStrip1
            myQNo.ContextMenu = Nothing ' Mono gives every TextBox an edit menu that would show instead of ContextMenuStrip1
            pnlControls.Controls.Add(myQNo)

            myRichTextBox = New RichTextBoxEx
            myRichTextBox.Rtf = row("Question")

            myRichTextBox.BorderStyle = BorderStyle.None
            myRichTextBox.Location = New Point(48, myY)
            myRichTextBox.ReadOnly = True
            myRichTextBox.Size = New Size(720, 25)

            ' Height is estimated from line count: plain text with two line feeds splits into 3
            ' parts, giving 3 * 19 + 5 = 62 pixels.
            mySplit = Split(myRichTextBox.Text, vbLf)
            newLine = mySplit.Length * 19
            myRichTextBox.Height = newLine + 5
            myRichTextBox.TabStop = False
            pnlControls.Controls.Add(myRichTextBox)
            ' The number box takes the question's height so the next row starts below both.
            myQNo.Height = myRichTextBox.Height
            ' Only the number box gets the F4 handler; the rich text box is also removed from tab
            ' order.
            AddHandler myQNo.KeyDown, AddressOf Control_KeyDown
            myY += myRichTextBox.Height + 1
            myNo += 1
        Next

    End Sub


    ''' <summary>
    ''' Wired to SelectionChangeCommitted, which fires only on user changes, so Load calls these
    ''' handlers directly after setting values in code. Resetting to -1 makes the user choose the
    ''' next level.
    ''' </summary>
    Private Sub cmbBoard_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MediumComboBox.SelectionChangeCommitted
        Dim dt As DataTable

        dt = Class_MastClass.GetClasses(MediumComboBox.SelectedValue)
        StandardComboBox.DataSource = dt
        StandardComboBox.DisplayMember = "ClassName"
        StandardComboBox.ValueMember = "id"
        StandardComboBox.SelectedIndex = -1
    End Sub

   
    Private Sub cmbStandard_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StandardComboBox.SelectionChangeCommitted
        Dim dt As DataTable

        dt = Subject_MastClass.GetSubjects(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue)
        SubjectComboBox.DataSource = dt
        SubjectComboBox.DisplayMember = "subjectName"
        SubjectComboBox.ValueMember = "id"
        SubjectComboBox.SelectedIndex = -1
    End Sub

    Private Sub cmbSubject_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubjectComboBox.SelectionChangeCommitted
        Dim testDataTable As DataTable
        Dim questionTypes As DataTable
        testDataTable = Chapter_MastClass.GetChapters(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue)
        ChapterComboBox.DataSource = testDataTable
        ChapterComboBox.DisplayMember = "chapterName"
        ChapterComboBox.ValueMember = "id"
        ChapterComboBox.SelectedIndex = -1

        ' Question types are fetched by the medium id and the subject's display text, not its id.
        questionTypes = QuestionTypesClass.GetQuestionTypes(MediumComboBox.SelectedValue, SubjectComboBox.Text)
        QuestionTypeComboBox.DataSource = questionTypes
        QuestionTypeComboBox.DisplayMember = "QuestionType"
        QuestionTypeComboBox.ValueMember = "id"
        QuestionTypeComboBox.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Order matters: each handler loads its list from the selection above, so the values must be
    ''' set top-down, each followed by its handler. Topic and question type have no dependent list.
    ''' </summary>
    Private Sub frmQSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable

        dt = Medium_MastClass.GetMediums
        MediumComboBox.DataSource = dt
        MediumComboBox.DisplayMember = "medium"
        MediumComboBox.ValueMember = "id"
        MediumComboBox.SelectedIndex = -1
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

        ' Runs a search with whatever filters the presets produced.
        btnSearch_Click(sender, New System.EventArgs)
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If m_ValidSerialKey = False Then
            MessageBox.Show("Software yet to be activated, It is demo only.", "License", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else

            ' Refreshes myQuestions so the exported table matches the current filters.
            btnSearch_Click(sender, New System.EventArgs)
            Me.Cursor = Cursors.WaitCursor
            Me.Enabled = False
            Dim myChapterId As Integer = 0
            Dim myQuestionTypeId As Integer = 0
            Dim myLessonTypeId As Integer = 0
            If ChapterComboBox.SelectedIndex >= 0 Then myChapterId = Convert.ToInt32(ChapterComboBox.SelectedValue)
            If TopicComboBox.SelectedIndex >= 0 Then myLessonTypeId = Convert.ToInt32(TopicComboBox.SelectedValue)
            If QuestionTypeComboBox.SelectedIndex >= 0 Then myQuestionTypeId = Convert.ToInt32(QuestionTypeComboBox.SelectedValue)

            ' Passes display texts rather than ids, together with the search result.
            Prepare_ChapterQuestions(MediumComboBox.Text, StandardComboBox.Text, SubjectComboBox.Text, ChapterComboBox.Text, TopicComboBox.Text, QuestionTypeComboBox.Text, myQuestions)
            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End If
    End Sub


    Private Sub ChapterComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChapterComboBox.SelectionChangeCommitted
        Dim testDataTable As DataTable

        testDataTable = Lesson_MastClass.GetLessons(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue, ChapterComboBox.SelectedValue)
        TopicComboBox.DataSource = testDataTable
        TopicComboBox.DisplayMember = "lessonName"
        TopicComboBox.ValueMember = "id"
        TopicComboBox.SelectedIndex = -1

    End Sub

    Private Sub EditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem.Click
        ' The strip is attached only to number boxes, so SourceControl is the box that was
        ' right-clicked. Unlike F4, this sets only QId and leaves m_Q_Bln alone.
        Dim myQNoTextBox As Windows.Forms.TextBox = ContextMenuStrip1.SourceControl
        QId = myQNoTextBox.Tag
        Me.Close()
    End Sub

End Class
