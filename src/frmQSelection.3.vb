' Runs a question search and lays the results out page by page as rows of controls inside
' pnlControls. btnSearch_Click clears the panel and calls FindFiles, which loads the questions for
' the checked subjects into myQuestions and tags each row with a Page number. FindFiles then
' builds one numbered button per page and renders page 1 through FillControls, and each page
' button re-renders its own page the same way. FillAllControls lays out every row with no paging,
' and the layout methods share myY as the running vertical offset, myUniqueId as a counter and
' pbQuestion as a progress bar. GetRandomNos draws distinct random numbers, and FileLength adds
' the sizes and count of the files in one folder to running totals.
Partial Public Class frmQSelection
    Inherits System.Windows.Forms.Form

#Region "--Global Variables--"
    ''' <summary>
    ''' Points at the page button most recently created in FindFiles; clicks are wired with
    ''' AddHandler on each new button, so this field holds only the last one built.
    ''' </summary>
    Dim WithEvents PageButton As Button
#End Region

    ''' <summary>
    ''' F4 returns without setting Handled, so the key keeps its normal behaviour. The space bar
    ''' (key value 32) is passed on as a single left-button mouse-up, so it acts like a click. Every
    ''' other key is marked handled and so gets no default processing.
    ''' </summary>
    Private Sub Control_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyValue = Keys.F4 Then
            Exit Sub
        End If
        If e.KeyValue = 32 Then
            Call Control_MouseUp(sender, New System.Windows.Forms.MouseEventArgs(MouseButtons.Left, 1, 0, 0, 10))
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Adds to m_FilesLength and m_FileCount rather than resetting them, so totals build up across
    ''' calls. Only files directly in Path are counted, not files in subfolders, and a folder that
    ''' does not exist leaves both totals unchanged.
    ''' </summary>
    Private Sub FileLength(ByVal Path As String)
        Dim xDir As String
        Dim xFile As System.IO.FileInfo
        Dim strs() As String
        Dim i As Integer

        If IO.Directory.Exists(Path) = False Then
            Exit Sub
        End If

        strs = IO.Directory.GetFiles(Path)
        For i = 0 To strs.Length - 1
            xDir = strs(i)
            xFile = New IO.FileInfo(xDir)
            m_FilesLength = m_FilesLength + xFile.Length
            m_FileCount = m_FileCount + 1
        Next i
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' The form is disabled with a wait cursor during the rebuild, and the Finally block
        ' restores both even if FindFiles throws.
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Try
            Application.DoEvents()
            myY = 0
            pnlControls.Visible = False
            ' Disposing a control also removes it from its parent's Controls collection, so index
            ' 0 is always the next control until the panel is empty; the Clear call after the loop
            ' then has nothing left to remove.
            Do While pnlControls.Controls.Count > 0
                pnlControls.Controls(0).Dispose()
            Loop
            pnlControls.Controls.Clear()
            m_QHeadings.Clear()
            PagesPanel.Visible = True
            ' FindFiles rebuilds the page buttons and renders page 1, so the counter reset and the
            ' panel and grid changes below run after page 1 is already drawn.
            FindFiles()
            myUniqueId = 1
            pnlControls.Visible = True
            pnlFirst.Visible = False
            pnlSecond.Visible = True
            SimpleTabControl1.Visible = False
            DataGridView1.Visible = True
            DataGridView1.Location = New Point(8, 595)
            ' Of the grid's ten columns, only 0, 1, 4 and 9 stay visible in this search view.
            DataGridView1.Columns(0).Visible = True
            DataGridView1.Columns(1).Visible = True
            DataGridView1.Columns(2).Visible = False
            DataGridView1.Columns(3).Visible = False
            DataGridView1.Columns(4).Visible = True
            DataGridView1.Columns(5).Visible = False
            DataGridView1.Columns(6).Visible = False
            DataGridView1.Columns(7).Visible = False
            DataGridView1.Columns(8).Visible = False
            DataGridView1.Columns(9).Visible = True

            DataGridView1.Size = New Size(468, 115)
            pbQuestion.Visible = False
            pbQuestion.Value = 0
        Finally
            Me.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub FindFiles_Auto()

    End Sub

    ''' <summary>
    ''' The array has SelQuestions + 1 slots because a VB array bound is its upper index. Each draw
    ''' is a value from 0 to NoofQuestions, and a draw is retried whenever it matches a slot from 0
    ''' to i. Slot i is still 0 when it is checked, so 0 is always rejected and results lie between
    ''' 1 and NoofQuestions. The loop only ends when NoofQuestions is at least SelQuestions + 1.
    ''' Example: NoofQuestions 5 and SelQuestions 2 give three distinct numbers from 1 to 5.
    ''' </summary>
    Private Function GetRandomNos(ByVal NoofQuestions As Integer, ByVal SelQuestions As Integer) As Integer()
        Dim R1 As New System.Random(Now.Millisecond)
        Dim iNums(SelQuestions) As Integer
        Dim j As Integer
        Dim i As Integer = 0
ANo:
        j = R1.Next(0, NoofQuestions + 1)
        If j = NoofQuestions + 1 Then j = 1
        If j < 0 Then GoTo ANo
        For k = 0 To i
            If iNums(k) = j Then GoTo ANo
        Next
        iNums(i) = j
        i = i + 1
        If i <> iNums.Length Then GoTo ANo
        Return iNums
    End Function

    Private Sub FindFiles()
        Dim UId As Int16 = 0
        Dim TID As String = ""
        Dim QTId As Integer = 0
        SubjectSelComboBox.DataSource = Nothing
        Dim mySubjects As List(Of Subject_MastClass_Properties) = New List(Of Subject_MastClass_Properties)
        Dim p As Subject_MastClass_Properties = New Subject_MastClass_Properties
        Dim SubjectsList As String = ""
        Dim li As ListViewItem
        ' Each checked subject supplies its id (second column) to a comma-joined list and an
        ' id/name pair for the subject filter combo.
        For Each li In SubjectsListView.CheckedItems
            SubjectsList = SubjectsList + li.SubItems(1).Text + ","
            p = New Subject_MastClass_Properties()
            p.Id = li.SubItems(1).Text
            p.SubjectName = li.Text
            mySubjects.Add(p)
        Next
        ' Drops the trailing comma, so ids 3 and 7 give "3,7". With nothing checked the list stays
        ' empty.
        If SubjectsList.Length > 1 Then SubjectsList = SubjectsList.Substring(0, SubjectsList.Length - 1)
        ' An "All" entry with Id 0 is always added last, and selecting value 0 makes it the
        ' default choice.
        p = New Subject_MastClass_Properties()
        p.Id = 0
        p.SubjectName = "All"
        mySubjects.Add(p)
        SubjectSelComboBox.DataSource = mySubjects
        SubjectSelComboBox.DisplayMember = "SubjectName"
        SubjectSelComboBox.ValueMember = "Id"
        SubjectSelComboBox.SelectedValue = 0
        '**Qty Types
        Dim QTypes(QuestionTypeListView.CheckedItems.Count - 1) As String
        For i = 0 To QuestionTypeListView.CheckedItems.Count - 1
            QTypes(i) = QuestionTypeListView.CheckedItems(i).SubItems(1).Text
        Next
        '***********************Question Priority************************
        Dim QPriority As String = ""
        For Each li In QPriorityListView.CheckedItems
            QPriority = QPriority + li.SubItems(1).Text + ","
        Next
        If QPriority.Length > 1 Then QPriority = QPriority.Substring(0, QPriority.Length - 1)
        Dim PriorityNos() As String
        PriorityNos = QPriority.Split(",")

        ' Questions are fetched by the selected medium, the selected standard and the comma-joined
        ' subject ids.
        myQuestions = QuestionsClass.GetQuestions_New(Convert.ToInt32(MediumComboBox.SelectedValue), Convert.ToInt32(StandardComboBox.SelectedValue), SubjectsList, New String() {""})

        ' The Page column is filled below and is the key that FillControls filters on.
        myQuestions.Columns.Add("Page", GetType(Integer))
        '*************************Page Size**********************
        Dim QNosPerPage As Integer = Convert.ToInt32(QuestionsPerPageTextBox.Text)

        '*************Get No of Pages**********************
        Dim Pages As Double = myQuestions.Rows.Count() / QNosPerPage
        ' This rounds the page count up. For example, 25 questions at 10 per page gives 2.5,
        ' which becomes 3 pages, while 20 gives 2, which stays 2.
        Dim MyPages As Integer = 0
        If Pages <> Math.Floor(Pages) Then
            MyPages = Convert.ToInt32(Math.Floor(Pages))
            MyPages = MyPages + 1
        Else
            MyPages = Convert.ToInt32(Pages)
        End If
        '*************Create Page Navigation Buttons***********
        NoofQuestionsLabel.Text = "No of Questions: " & myQuestions.Rows.Count
        ' Old page buttons are disposed the same way the question panel is emptied in
        ' btnSearch_Click.
        Do While PagesFlowLayoutPanel.Controls.Count > 0
            PagesFlowLayoutPanel.Controls(0).Dispose()
        Loop
        PagesFlowLayoutPanel.Controls.Clear()
        '**************Fill All Pages-number****************
        Dim k As Integer = 0
        ' Page 1 starts green and the others start IndianRed, matching the colours
        ' PageButton_Click uses for the current and other pages.
        For l = 1 To MyPages
            PageButton = New Button()
            PageButton.Name = "Page" & l
            PageButton.Text = l
            PageButton.Width = 29
            PageButton.Height = 24
            PageButton.FlatStyle = FlatStyle.Flat
            If l = 1 Then
                PageButton.BackColor = Color.Green
                PageButton.ForeColor = Color.Black
            Else
                PageButton.BackColor = Color.IndianRed
                PageButton.ForeColor = Color.White
            End If
            AddHandler PageButton.Click, AddressOf Me.PageButton_Click
            PagesFlowLayoutPanel.Controls.Add(PageButton)
            ' The bounds are fixed when the loop starts, so it runs QNosPerPage times. k carries
            ' on across pages and is guarded against the row count. Example: 25 rows at 10 per
            ' page put rows 0–9 on page 1, rows 10–19 on page 2 and rows 20–24 on page 3. On page
            ' 3, k goes on to 29 without touching any row.
            For i = k To k + QNosPerPage - 1
                If k < myQuestions.Rows.Count Then myQuestions.Rows(k).Item("Page") = l
                k = k + 1
            Next i
        Next l
        ' The panel is hidden while it is rebuilt and shown again afterwards. With zero rows no
        ' buttons are made and page 1 renders nothing.
        pnlControls.Visible = False
        Call FillControls(1)
        pnlControls.Visible = True
    End Sub

    Private Sub PageButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'FillPage
        Dim PageNo As Integer = Convert.ToInt32(CType(sender, Button).Text)
        pnlControls.Visible = False
        Call FillControls(PageNo)
        pnlControls.Visible = True
        ' All buttons are reset to the other-page colours before the clicked one is marked green,
        ' so only one page ever shows as current.
        For Each btn As Button In PagesFlowLayoutPanel.Controls
            btn.BackColor = Color.IndianRed
            btn.ForeColor = Color.White
        Next
        sender.BackColor = Color.Green
        sender.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The layout starts at myY = 0 and row numbering (Rno) restarts at 1, so every page is
    ''' numbered from 1.
    ''' </summary>
    Private Sub FillControls(ByVal PageNo As Integer)
        Dim myTopic As Integer
        Dim myQType As Integer
        myTopic = 0
        myQType = 0
        Dim NoOfQuestionsArray() As System.Data.DataRow
        Dim i As Int16 = 0
        myY = 0
        Dim myHeight As Integer
        Dim Rno As Integer
        Rno = 1
        myHeight = 35
        Do While pnlControls.Controls.Count > 0
            pnlControls.Controls(0).Dispose()
        Loop
        pnlControls.Controls.Clear()
        Dim NoofQuestions As Integer = myQuestions.Select("Page=" & PageNo & "").Length()
        ' A page with fewer than 12 questions shares 560 pixels evenly, so 5 questions give 560 /
        ' 5 = 112 each. Pages with 12 or more questions, or with none, keep 35, and the value 35
        ' then switches to sizing each box by its line count.
        If myQuestions.Select("Page=" & PageNo & "").Length() < 12 Then
            If myQuestions.Select("Page=" & PageNo & "").Length() > 0 Then
                myHeight = 560 / (myQuestions.Select("Page=" & PageNo & "").Length())
            End If
        End If
        '***************
        Dim SubjectsList As String = ""
        Dim SubjectsListNames As String = ""

        For Each li As ListViewItem In SubjectsListView.CheckedItems
            SubjectsList = SubjectsList + li.SubItems(1).Text + ","
            SubjectsListNames = SubjectsListNames + "'" + li.Text + "',"
        Next
        If SubjectsList.Length > 0 Then
            SubjectsList = SubjectsList.Substring(0, SubjectsList.Length - 1)
            SubjectsListNames = SubjectsListNames.Substring(0, SubjectsListNames.Length - 1)
        End If

        ' The question type names for the checked subjects are fetched once per page and looked up
        ' by id for the type headers.
        Dim QuestionTypes As DataTable = QuestionTypesClass.GetQuestionTypesBySubjects(CInt(MediumComboBox.SelectedValue), SubjectsListNames)
        NoOfQuestionsArray = myQuestions.Select("Page=" & PageNo & "")
        '***************
        Dim Dr As DataRow
        ' A 25-pixel topic header is added whenever TopicId differs from the previous row's, and
        ' likewise a type header whenever QTypeId changes. Rows are taken in the order Select
        ' returns them, so a topic or type that shows up again later gets a second header.
        For Each Dr In NoOfQuestionsArray
            If myTopic <> Dr("TopicId") Then
                myChapterLabel = New Label
                myChapterLabel.BorderStyle = BorderStyle.FixedSingle
                myChapterLabel.Font = New Font("Microsoft Sans Serif", 14.25, FontStyle.Bold, GraphicsUnit.Point, 0)
                myChapterLabel.Text = "Topic: " + Lesson_MastClass.GetLessonName(Dr("TopicId"))
                myChapterLabel.Location = New Point(0, myY)
                myChapterLabel.Size = New Size(980, 25)
                myY = myY + 25
                pnlControls.Controls.Add(myChapterLabel)
                myTopic = Dr("TopicId")
            End If
            If myQType <> Dr("QTypeId") Then
                Dim QuestionTypeRow() As DataRow = QuestionTypes.Select("id=" & Dr("QTypeId") & "")
                myChapterLabel = New Label
                myChapterLabel.BorderStyle = BorderStyle.FixedSingle
                myChapterLabel.Font = New Font("Microsoft Sans Serif", 12.25, FontStyle.Bold, GraphicsUnit.Point, 0)

                If QuestionTypeRow.Length > 0 Then
                    ' The type name is used when the id is found. Otherwise the raw QTypeId is
                    ' shown.
                    myChapterLabel.Text = "Question Type: " & QuestionTypeRow(0)("QuestionType")
                Else
                    myChapterLabel.Text = "Question Type: " & Dr("QTypeId")
                End If
                myChapterLabel.Location = New Point(0, myY)
                myChapterLabel.Size = New Size(980, 25)
                myY = myY + 25
                pnlControls.Controls.Add(myChapterLabel)
                myQType = Dr("QTypeId")
            End If
            myRichTextBox = New RichTextBoxEx
            myRichTextBox.Name = "rtf" & Dr("QId")
            myRichTextBox.BackColor = Color.LightBlue
            myRichTextBox.Rtf() = Dr("Question")
            myRichTextBox.BorderStyle = BorderStyle.None
            myRichTextBox.Location = New Point(72, myY)
            myRichTextBox.ReadOnly = True
            myRichTextBox.Size = New Size(910, myHeight)
            Dim strs() As String
            strs = Microsoft.VisualBasic.Split(myRichTextBox.Text, Chr(10))
            ' Only in the 35-pixel mode is the height set from the text: 19 pixels per
            ' line-feed-separated line plus 5. For example, 3 lines give 3 × 19 + 5 = 62.
            If myHeight = 35 Then
                i = strs.Length * 19
                myRichTextBox.Height = i + 5
            End If


            myRichTextBox.TabStop = False

            myQNo = New TextBox()
            myQNo.BorderStyle = BorderStyle.None
            myQNo.BackColor = Color.LightBlue
            myQNo.Text() = Rno
            myQNo.Location = New Point(24, myY)
            myQNo.Multiline = True
            myQNo.Size = New Size(48, myRichTextBox.Height)


            ' This textbox has zero width, so it holds the question id without showing it. The
            ' "txt", "rtf" and "A" name prefixes each carry that QId.
            myPath = New TextBox()
            myPath.Name = "txt" & Dr("QId")
            myPath.BorderStyle = BorderStyle.None
            myPath.Location = New Point(624, myY)
            myPath.Multiline = True
            myPath.ReadOnly() = True
            myPath.Size = New Size(0, myRichTextBox.Height)
            myPath.Text = Dr("QId")
            myPath.TabStop = False

            myCheckBox = New CheckBox()
            myCheckBox.Name = "A" & Dr("QId")
            myCheckBox.BackColor = Color.LightBlue
            myCheckBox.CheckAlign = ContentAlignment.MiddleCenter
            myCheckBox.Text = ""
            myCheckBox.Location = New Point(0, myY)
            myCheckBox.Size = New Size(24, myRichTextBox.Height)
            myCheckBox.ContextMenu = ContextMenu1
            myCheckBox.Enabled = False
            Dim DRows() As DataRow
            ' A question counts as already selected when table 1 of myDataSet has a row whose Path
            ' equals its QId. Its box is then ticked, and the row's SectionName is kept in Tag.
            DRows = myDataSet.Tables(1).Select("Path='" & Dr("QId") & "'")
            If DRows.Length > 0 Then
                myCheckBox.Checked = True
                myCheckBox.Tag = DRows(0)("SectionName")
                ' The section's colour name comes from m_Sections when that section is listed
                ' there, and otherwise "Blue" is used. The checkbox, number and question boxes are
                ' all painted with it.
                Dim myColor As String = "Blue"
                If m_Sections.Contains(myCheckBox.Tag) = True Then
                    myColor = m_Sections(myCheckBox.Tag)
                End If
                myQNo.BackColor = Color.FromName(myColor)
                myCheckBox.BackColor = Color.FromName(myColor)
                myRichTextBox.BackColor = Color.FromName(myColor)
            End If
            pnlControls.Controls.Add(myCheckBox)
            pnlControls.Controls.Add(myQNo)
            pnlControls.Controls.Add(myRichTextBox)
            pnlControls.Controls.Add(myPath)
            AddHandler myQNo.KeyDown, AddressOf Control_KeyDown
            AddHandler myQNo.KeyPress, AddressOf Control_KeyPress
            AddHandler myQNo.MouseUp, AddressOf Control_MouseUp
            ' The next row starts one pixel below this question's box, which is also the height
            ' the checkbox and number boxes were given.
            myY = myY + myRichTextBox.Height + 1
            Rno = Rno + 1
            myUniqueId = myUniqueId + 1
            ' The progress bar moves by m_Each_Q_Length for each question but is capped at
            ' Maximum, so it never goes past its limit.
            If pbQuestion.Value + m_Each_Q_Length <= pbQuestion.Maximum Then
                pbQuestion.Value = pbQuestion.Value + m_Each_Q_Length
            Else
                pbQuestion.Value = pbQuestion.Maximum
            End If
            ' Lets the form repaint and handle pending input between questions while a long page
            ' is built.
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Lays out every row of myQuestions without paging. It continues from the current myY instead
    ''' of resetting it, groups headers by ChapterId, shows each row's own QNo and sizes every box
    ''' from its line count. It does not check or colour rows by section.
    ''' </summary>
    Private Sub FillAllControls()
        Dim myTopic As Integer
        Dim myQType As Integer
        myTopic = 0
        myQType = 0
        Dim i As Int16 = 0
        For Each Dr As DataRow In myQuestions.Rows
            If myTopic <> Dr("ChapterId") Then
                myChapterLabel = New Label
                myChapterLabel.BorderStyle = BorderStyle.FixedSingle
                myChapterLabel.Font = New Font("Microsoft Sans Serif", 14.25, FontStyle.Bold, GraphicsUnit.Point, 0)
                myChapterLabel.Text = "Chapter: " + Chapter_MastClass.GetChapterName(Dr("ChapterId"))
                myChapterLabel.Location = New Point(0, myY)
                myChapterLabel.Size = New Size(980, 25)
                myY = myY + 25
                pnlControls.Controls.Add(myChapterLabel)
                myTopic = Dr("ChapterId")
            End If
            If myQType <> Dr("QTypeId") Then
                ' The id is matched exactly on the Id column of the type list. When nothing
                ' matches, the raw id is shown.
                Dim QuestionTypeRow As ListViewItem = Nothing
                ' Every item is checked and the loop does not stop early, so when ids repeat the
                ' last matching item supplies the name.
                For Each lvType As ListViewItem In QuestionTypeListView.Items
                    If lvType.SubItems(1).Text = CStr(Dr("QTypeId")) Then QuestionTypeRow = lvType
                Next
                myChapterLabel = New Label
                myChapterLabel.BorderStyle = BorderStyle.FixedSingle
                myChapterLabel.Font = New Font("Microsoft Sans Serif", 12.25, FontStyle.Bold, GraphicsUnit.Point, 0)

                If QuestionTypeRow Is Nothing = False Then
                    myChapterLabel.Text = "Question Type: " + QuestionTypeRow.Text
                Else
                    myChapterLabel.Text = "Question Type: " & Dr("QTypeId")
                End If
                myChapterLabel.Location = New Point(0, myY)
                myChapterLabel.Size = New Size(980, 25)
                myY = myY + 25
                pnlControls.Controls.Add(myChapterLabel)
                myQType = Dr("QTypeId")
            End If
            myRichTextBox = New RichTextBoxEx
            myRichTextBox.Name = "rtf" & Dr("QId")
            myRichTextBox.BackColor = Color.LightBlue
            myRichTextBox.Rtf() = Dr("Question")
            myRichTextBox.BorderStyle = BorderStyle.None
            myRichTextBox.Location = New Point(72, myY)
            myRichTextBox.ReadOnly = True
            myRichTextBox.Size = New Size(910, 25)
            Dim strs() As String
            strs = Microsoft.VisualBasic.Split(myRichTextBox.Text, Chr(10))
            ' Here the height always comes from the line count (19 pixels per line plus 5),
            ' whatever the starting height of 25.
            i = strs.Length * 19
            myRichTextBox.Height = i + 5
            myRichTextBox.TabStop = False

            myQNo = New TextBox()
            myQNo.BorderStyle = BorderStyle.None
            myQNo.BackColor = Color.LightBlue
            ' Unlike FillControls, the number shown is the row's stored QNo, not a running count.
            myQNo.Text() = Dr("QNo")
            myQNo.Location = New Point(24, myY)
            myQNo.Multiline = True
            myQNo.Size = New Size(48, myRichTextBox.Height)


            myPath = New TextBox()
            myPath.Name = "txt" & Dr("QId")
            myPath.BorderStyle = BorderStyle.None
            myPath.Location = New Point(624, myY)
            myPath.Multiline = True
            myPath.ReadOnly() = True
            myPath.Size = New Size(0, myRichTextBox.Height)
            myPath.Text = Dr("QId")
            myPath.TabStop = False
            myCheckBox = New CheckBox()
            myCheckBox.Name = "A" & Dr("QId")
            myCheckBox.BackColor = Color.LightBlue
            myCheckBox.CheckAlign = ContentAlignment.MiddleCenter
            myCheckBox.Text = ""
            myCheckBox.Location = New Point(0, myY)
            myCheckBox.Size = New Size(24, myRichTextBox.Height)
            myCheckBox.ContextMenu = ContextMenu1
            myCheckBox.Enabled = False
            pnlControls.Controls.Add(myCheckBox)
            pnlControls.Controls.Add(myQNo)
            pnlControls.Controls.Add(myRichTextBox)
            pnlControls.Controls.Add(myPath)
            AddHandler myQNo.KeyDown, AddressOf Control_KeyDown
            AddHandler myQNo.KeyPress, AddressOf Control_KeyPress
            AddHandler myQNo.MouseUp, AddressOf Control_MouseUp
            myY = myY + myRichTextBox.Height + 1

            myUniqueId = myUniqueId + 1
            If pbQuestion.Value + m_Each_Q_Length <= pbQuestion.Maximum Then
                pbQuestion.Value = pbQuestion.Value + m_Each_Q_Length
            Else
                pbQuestion.Value = pbQuestion.Maximum
            End If
            Application.DoEvents()
        Next
    End Sub

End Class
