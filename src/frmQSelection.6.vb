' Drives the later steps of a question-paper form. It lets the user move between the first and
' second panels, recalculates marks per section row as cells change, and previews or exports the
' paper. After an export it copies a document into a year/exam/medium/standard/subject folder tree
' and records it in an XML index. ExportToWord sets m_PaperExported only after every step
' succeeds, and the export link saves the copy only when that flag is set. Changing the topic or
' the questions-per-page value renumbers the Page column of myQuestions rows, rebuilds the page
' buttons and refills the controls for page 1.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Word = Microsoft.Office.Interop.Word
Imports System.Drawing.Printing
Imports ICSharpCode.SharpZipLib.Zip
Imports System.IO

Partial Public Class frmQSelection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reset to False at the start of every ExportToWord and set to True only as its last
    ''' statement, so llblExport_LinkClicked saves a copy only for an export that ran to the end.
    ''' </summary>
    Private m_PaperExported As Boolean = False


    ''' <summary>
    ''' Runs Button1_Click with the form disabled and a wait cursor. Any exception is shown in a
    ''' message box instead of propagating, and the Finally block re-enables the form even after an
    ''' error.
    ''' </summary>
    Private Sub lblSecondNext_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSecondNext.LinkClicked
        Try
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            Button1_Click(sender, e)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Returns to the first panel and puts the grid back to its first-panel position, size and
    ''' column set. Columns 4 and 9 stay hidden while the other listed columns are shown.
    ''' </summary>
    Private Sub lblSecondBack_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSecondBack.LinkClicked
        pnlSecond.Visible = False
        pnlFirst.Visible = True
        SimpleTabControl1.Visible = False
        DataGridView1.Visible = True
        DataGridView1.Location = New Point(16, 209)
        DataGridView1.Size = New Size(968, 179)
        DataGridView1.Columns(0).Visible = True
        DataGridView1.Columns(1).Visible = True
        DataGridView1.Columns(2).Visible = True
        DataGridView1.Columns(3).Visible = True
        DataGridView1.Columns(4).Visible = False
        DataGridView1.Columns(5).Visible = True
        DataGridView1.Columns(6).Visible = True
        DataGridView1.Columns(7).Visible = True
        DataGridView1.Columns(8).Visible = True
        DataGridView1.Columns(9).Visible = False
        DataGridView1.ContextMenuStrip = ContextMenu2
        pbQuestion.Visible = True
        PagesPanel.Visible = False
    End Sub

    ''' <summary>
    ''' If column 0 of the current row is null, an Escape keystroke is sent to the grid. Column 8
    ''' gets the text "(col1 - col3) x col4 = total". For example, 10, 2 and 3 give "8 x 3 = 24". If
    ''' any of the three cells is null, column 8 is blanked.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        If IsDBNull(DataGrid1.Item(DataGrid1.CurrentRowIndex, 0)) Then
            SendKeys.Send("{Esc}")
        End If
        If IsDBNull(DataGrid1.Item(DataGrid1.CurrentRowIndex, 1)) Or IsDBNull(DataGrid1.Item(DataGrid1.CurrentRowIndex, 3)) Or IsDBNull(DataGrid1.Item(DataGrid1.CurrentRowIndex, 4)) Then
            DataGrid1.Item(DataGrid1.CurrentRowIndex, 8) = ""
        Else
            Dim total As Double
            ' Val reads the leading numeric part of each cell's text and gives 0 when there is
            ' none, so non-numeric cells count as zero rather than throwing.
            total = (Val(DataGrid1.Item(DataGrid1.CurrentRowIndex, 1)) - Val(DataGrid1.Item(DataGrid1.CurrentRowIndex, 3))) * Val(DataGrid1.Item(DataGrid1.CurrentRowIndex, 4))
            DataGrid1.Item(DataGrid1.CurrentRowIndex, 8) = Val(DataGrid1.Item(DataGrid1.CurrentRowIndex, 1)) - Val(DataGrid1.Item(DataGrid1.CurrentRowIndex, 3)) & " x " & Val(DataGrid1.Item(DataGrid1.CurrentRowIndex, 4)) & " = " & total
        End If
    End Sub

    ''' <summary>
    ''' Stops at once when Check_Questions returns True, leaving m_PaperExported False. Otherwise it
    ''' prepares the paper and then writes two kinds of records: one Previous_QuestionsClass row per
    ''' checked subject and one Previous_PapersClass row for the whole paper.
    ''' </summary>
    Private Sub ExportToWord(ByVal Export As Boolean)
        m_PaperExported = False
        If Check_Questions() = True Then
            Exit Sub
        End If
        Dim Subjects As String = ""
        Dim WithAnswers As Boolean
        If WithAnswersRadioButton.Checked = True Then
            WithAnswers = True
        Else
            WithAnswers = False
        End If
        Dim engExam As Boolean = False
        If ExamWiseRadioButton.Checked = True Then
            engExam = True
        Else
            engExam = False
        End If
        Dim FileExam As String = ""
        For Each items As ListViewItem In SubjectsListView.CheckedItems
            FileExam = FileExam + items.Text + ", "
        Next
        ' Drops the trailing ", " separator. An empty checked list leaves FileExam as "".
        If FileExam.Length > 2 Then FileExam = FileExam.Substring(0, FileExam.Length - 2)
        Dim tTime As String = DateTime.Now.ToString("hh:mm tt")
        Dim TDate As String = DateTime.Now.Date.ToString("dd-MM-yyyy")
        ' The file name is the date as dd-MM-yyyy followed by the hh:mm tt time with the colon
        ' removed, so 2:30 PM adds "0230 PM" to the date part.
        Dim FileName As String = TDate + tTime.Replace(":", "")
        StatusProgressBar.Minimum = 0
        ' The progress bar is scaled to the row count of the second table, for
        ' Prepare_QuestionPaper to advance.
        StatusProgressBar.Maximum = myDataSet.Tables(1).Rows.Count
        StatusProgressBar.Value = 0
        Prepare_QuestionPaper(StatusProgressBar, myDataSet, Subjects, StandardComboBox.Text, FileExam, ExamNameComboBox.Text, Export, MaxMarks, TimeTextBox.Text, FontComboBox.Text, FontSizeComboBox.Text, WithAnswers, FileName, engExam)
        Dim Subject As String = ""
        For Each item As ListViewItem In SubjectsListView.CheckedItems
            ' One insert per checked subject, keyed by that item's second subitem text, all
            ' sharing the same date and time captured above.
            Previous_QuestionsClass.Insert_QuestionPaper(Date.Now.Date, tTime, myDataSet, Convert.ToInt32(MediumComboBox.SelectedValue), Convert.ToInt32(StandardComboBox.SelectedValue), item.SubItems(1).Text, Convert.ToInt32(ExamNameComboBox.SelectedValue))
            Subject += item.Text + ", "
        Next

        If Subject.Length > 1 Then Subject = Subject.Substring(0, Subject.Length - 2)
        Dim Values As New Previous_Papers_Properties
        With Values
            .tDate = Date.Now.Date
            .tTime = tTime
            .MediumId = Convert.ToInt32(MediumComboBox.SelectedValue)
            .ClassId = Convert.ToInt32(StandardComboBox.SelectedValue)
            .ExamId = Convert.ToInt32(ExamNameComboBox.SelectedValue)
            .SubjectNames = Subject
            .FileName = FileName
        End With
        Previous_PapersClass.Insert_QuestionPaper(Values)
        ' Set last, so an exception in any earlier step leaves the flag False and no copy is
        ' saved.
        m_PaperExported = True
    End Sub

    ''' <summary>
    ''' Returns True to mean "stop", after showing a message for the first failing rule. Each
    ''' section row in the first table must have a non-null, non-zero column 1 and column 3. It
    ''' returns True with no message when the dataset has no tables. When every check passes it
    ''' falls through and returns False. Along the way it rebuilds MaxMarks as the sum of (col1 -
    ''' col2) * col3. For example, 10, 2 and 5 add 40.
    ''' </summary>
    Private Function Check_Preview_Questions() As Boolean
        If myDataSet.Tables.Count = 0 Then Return True
        MaxMarks = 0
        Dim QCount As Integer = 0
        For Each t1Row As DataRow In myDataSet.Tables(0).Rows
            If IsDBNull(t1Row(1)) Then
                MsgBox("No of Questions should be filled")
                Return True
            End If
            If t1Row(1) = 0 Then
                MsgBox("No of Questions should be filled")
                Return True
            End If
            If IsDBNull(t1Row(3)) Then
                MsgBox("Max marks should be filled")
                Return True
            End If
            If t1Row(3) = 0 Then
                MsgBox("Max marks should be filled")
                Return True
            End If
            ' Doubling single quotes keeps a section name such as "Teacher's" from breaking the
            ' Select filter expression.
            Dim rows() As DataRow = myDataSet.Tables(1).Select("SectionName='" & Convert.ToString(t1Row(0)).Replace("'", "''") & "'")
            QCount = QCount + rows.Length
            MaxMarks = MaxMarks + (Val(t1Row(1)) - Val(t1Row(2))) * Val(t1Row(3))
        Next
        ' All sections can be valid and still have no matching questions in the second table, so
        ' the total count is checked separately.
        If QCount = 0 Then
            MsgBox("No Questions Selected")
            Return True
        End If
    End Function

    ''' <summary>
    ''' Uses the same validation and subject list as export but through Check_Preview_Questions. It
    ''' records nothing and does not touch m_PaperExported. It passes the question-number flag and
    ''' False where ExportToWord passes a file name and the exam-wise flag. CInt throws if the font
    ''' size text is not numeric.
    ''' </summary>
    Private Sub PreviewToWord(ByVal Export As Boolean)
        If Check_Preview_Questions() = True Then
            Exit Sub
        End If

        Dim Subjects As String = ""
        Dim WithAnswers As Boolean
        If WithAnswersRadioButton.Checked = True Then
            WithAnswers = True
        Else
            WithAnswers = False
        End If
        Dim QNo As Boolean = False
        If QNoCheckBox.Checked = True Then
            QNo = True
        End If
        Dim FileExam As String = ""
        For Each items As ListViewItem In SubjectsListView.CheckedItems
            FileExam = FileExam + items.Text + ", "
        Next
        ' Each checked subject appends ", ", so any non-empty string has at least two characters
        ' to trim.
        If FileExam.Length > 0 Then FileExam = FileExam.Substring(0, FileExam.Length - 2)
        StatusProgressBar.Minimum = 0
        StatusProgressBar.Maximum = myDataSet.Tables(1).Rows.Count
        StatusProgressBar.Value = 0

        Prepare_QuestionPaper(StatusProgressBar, myDataSet, Subjects, StandardComboBox.Text, FileExam, ExamNameComboBox.Text, Export, MaxMarks, TimeTextBox.Text, FontComboBox.Text, CInt(FontSizeComboBox.Text), WithAnswers, QNo, False)
    End Sub

    ''' <summary>
    ''' There is no Catch here, so an exception from the export propagates after the Finally block
    ''' re-enables the form. The copy is saved only when ExportToWord reached its last step.
    ''' </summary>
    Private Sub llblExport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblExport.LinkClicked
        Try
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            ExportToWord(True)
            If m_PaperExported Then SelectedPaperSave()
        Finally
            Me.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The function save the detail of exported paper information to previous papers so 
    ''' that user can open any Previous papers
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub SelectedPaperSave()
        ' The year names the top folder of the saved-paper tree and fills the index's tYear
        ' column.
        Dim Year As String = DateTime.Now.Year
        Dim Path As String
        Dim dsPapers As New DataSet
        ' On first use an empty PrevPapers table is built with the index schema. Otherwise the
        ' existing index is loaded, so new rows are appended to it.
        If File.Exists(Application.StartupPath + "\PrevPapers.xml") = False Then
            dsPapers.Tables.Add("PrevPapers")
            dsPapers.Tables(0).Columns.Add("tYear", GetType(Int16))
            dsPapers.Tables(0).Columns.Add("tDate", GetType(String))
            dsPapers.Tables(0).Columns.Add("ExamName", GetType(String))
            dsPapers.Tables(0).Columns.Add("Medium", GetType(String))
            dsPapers.Tables(0).Columns.Add("Standard", GetType(String))
            dsPapers.Tables(0).Columns.Add("Subject", GetType(String))
            dsPapers.Tables(0).Columns.Add("Path", GetType(String))
        Else
            dsPapers.ReadXml(Application.StartupPath + "\PrevPapers.xml")
        End If
        ' Each level of the year/exam/medium/standard/subject tree is created only when it does
        ' not already exist.
        If Directory.Exists(Application.StartupPath + "\Info\PreviousPapers\" + Year) = False Then Directory.CreateDirectory(Application.StartupPath + "\Info\PreviousPapers\" + Year)
        If Directory.Exists(Application.StartupPath + "\Info\PreviousPapers\" + Year + "\" + ExamNameComboBox.Text) = False Then Directory.CreateDirectory(Application.StartupPath + "\Info\PreviousPapers\" + Year + "\" + ExamNameComboBox.Text)
        If Directory.Exists(Application.StartupPath + "\Info\PreviousPapers\" + Year + "\" + ExamNameComboBox.Text + "\" + MediumComboBox.Text) = False Then Directory.CreateDirectory(Application.StartupPath + "\Info\PreviousPapers\" + Year + "\" + ExamNameComboBox.Text + "\" + MediumComboBox.Text)
        If Directory.Exists(Application.StartupPath + "\Info\PreviousPapers\" + Year + "\" + ExamNameComboBox.Text + "\" + MediumComboBox.Text + "\" + StandardComboBox.Text) = False Then Directory.CreateDirectory(Application.StartupPath + "\Info\PreviousPapers\" + Year + "\" + ExamNameComboBox.Text + "\" + MediumComboBox.Text + "\" + StandardComboBox.Text)
        If Directory.Exists(Application.StartupPath + "\Info\PreviousPapers\" + Year + "\" + ExamNameComboBox.Text + "\" + MediumComboBox.Text + "\" + StandardComboBox.Text + "\" + SubjectComboBox.Text) = False Then Directory.CreateDirectory(Application.StartupPath + "\Info\PreviousPapers\" + Year + "\" + ExamNameComboBox.Text + "\" + MediumComboBox.Text + "\" + StandardComboBox.Text + "\" + SubjectComboBox.Text)

        ' Date.Now.ToString uses the current culture's format. Slashes and colons are replaced
        ' because they cannot appear in a file name.
        Path = Application.StartupPath + "\Info\PreviousPapers\" + Year + "\" + ExamNameComboBox.Text + "\" + MediumComboBox.Text + "\" + StandardComboBox.Text + "\" + SubjectComboBox.Text + "\" + Date.Now.ToString.Replace("/", "-").Replace(":", "-") + ".doc"
        ' Copies Example1.doc from the startup folder into the tree, so that file must exist.
        ' File.Copy without overwrite throws an IOException if the target name is already taken.
        File.Copy(Application.StartupPath + "\Example1.doc", (Path))
        Dim dRow As DataRow
        dRow = dsPapers.Tables(0).NewRow
        dRow("tYear") = DateTime.Now.Year
        dRow("tDate") = DateTime.Now.ToString("dd-MM-yyyy")
        dRow("ExamName") = ExamNameComboBox.Text
        dRow("Medium") = MediumComboBox.Text
        dRow("Standard") = StandardComboBox.Text
        ' The subject comes from SubjectComboBox, not from the checked subjects list used by the
        ' export.
        dRow("Subject") = SubjectComboBox.Text
        dRow("Path") = Path
        dsPapers.Tables(0).Rows.Add(dRow)
        ' Rewrites the whole index file with the appended row.
        dsPapers.WriteXml(Application.StartupPath + "\PrevPapers.xml")
    End Sub

    ''' <summary>
    ''' Shows the second panel and the page buttons again while keeping the tab control hidden.
    ''' </summary>
    Private Sub llblResultBack_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        pnlFirst.Visible = False
        pnlSecond.Visible = True
        SimpleTabControl1.Visible = False
        DataGridView1.Visible = True
        PagesPanel.Visible = True
    End Sub


    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint

        ' Resets m_nFirstCharOnPage to 0 at the start of each print job.
        m_nFirstCharOnPage = 0
    End Sub

    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opened modally, so this form waits until the previous-papers dialog is closed.
        Dim fPrevPapers As New frmPreviousPapers
        fPrevPapers.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds column 8 as "(col1 - col2) x col3 = total". For example, 10, 2 and 5 give "8 x 5 =
    ''' 40". A null in any of the three cells blanks it. Then it re-sums every row's marks into
    ''' TotalMarksTextBox. Note that this grid uses columns 1 to 3, while DataGrid1 uses 1, 3 and 4.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If IsDBNull(DataGridView1.Item(1, e.RowIndex).Value) Or IsDBNull(DataGridView1.Item(2, e.RowIndex).Value) Or IsDBNull(DataGridView1.Item(3, e.RowIndex).Value) Then
            DataGridView1.Item(8, e.RowIndex).Value = ""
        Else
            Dim total As Double
            total = (Val(DataGridView1.Rows(e.RowIndex).Cells(1).Value) - Val(DataGridView1.Rows(e.RowIndex).Cells(2).Value)) * Val(DataGridView1.Rows(e.RowIndex).Cells(3).Value)
            DataGridView1.Rows(e.RowIndex).Cells(8).Value = Val(DataGridView1.Rows(e.RowIndex).Cells(1).Value) - Val(DataGridView1.Rows(e.RowIndex).Cells(2).Value) & " x " & Val(DataGridView1.Rows(e.RowIndex).Cells(3).Value) & " = " & total
        End If
        Dim Marks As Double = 0
        For Each dgRow As DataGridViewRow In DataGridView1.Rows
            Marks = Marks + (Val(dgRow.Cells(1).Value) - Val(dgRow.Cells(2).Value)) * Val(dgRow.Cells(3).Value)
        Next
        TotalMarksTextBox.Text = Marks.ToString
    End Sub

    ''' <summary>
    ''' Setting a child's Checked raises AfterCheck for that child, so the new state cascades down
    ''' the whole subtree, not just one level.
    ''' </summary>
    Private Sub ChaptersTreeView_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles ChaptersTreeView.AfterCheck
        If e.Node.Nodes.Count > 0 Then
            For Each tnode As TreeNode In e.Node.Nodes
                If e.Node.Checked Then
                    tnode.Checked = True
                Else
                    tnode.Checked = False
                End If
            Next
        End If
    End Sub

    Private Sub QPriorityLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles QPriorityLinkLabel.LinkClicked
        ' The label's own text serves as the toggle state, so renaming either caption string
        ' breaks the toggle.
        If QPriorityLinkLabel.Text = "Select All" Then
            QPriorityLinkLabel.Text = "Deselect All"
            For Each lstItem As ListViewItem In QPriorityListView.Items
                lstItem.Checked = True
            Next
        Else
            QPriorityLinkLabel.Text = "Select All"
            For Each lstItem As ListViewItem In QPriorityListView.Items
                lstItem.Checked = False
            Next
        End If
    End Sub

    Private Sub QuestionsPerPageTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuestionsPerPageTextBox.TextChanged
        ' Reuses the topic handler to repaginate. Passing Nothing is harmless because that handler
        ' ignores its arguments.
        TopicComboBox_SelectionChangeCommitted(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Does nothing without loaded questions or with a per-page value below 1. Otherwise it clears
    ''' every Page value and filters by the most specific non-zero selection: topic, then chapter,
    ''' then subject, else all rows. It then numbers pages in blocks. For example, 23 rows at 10 per
    ''' page give 2.3, rounded up to 3 pages holding rows 0–9, 10–19 and 20–22. Zero matching rows
    ''' still produce one page button.
    ''' </summary>
    Private Sub TopicComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopicComboBox.SelectionChangeCommitted
        If myQuestions Is Nothing Then Exit Sub
        If Val(QuestionsPerPageTextBox.Text) >= 1 Then
            Dim dRows() As DataRow
            For Each dRow As DataRow In myQuestions.Rows
                dRow("Page") = DBNull.Value
            Next
            If Convert.ToInt32(TopicComboBox.SelectedValue) = 0 Then
                If Convert.ToInt32(ChapterSelComboBox.SelectedValue) = 0 Then
                    If Convert.ToInt32(SubjectSelComboBox.SelectedValue) = 0 Then
                        dRows = myQuestions.Select("")
                    Else
                        dRows = myQuestions.Select("SubjectId=" & Convert.ToInt32(SubjectSelComboBox.SelectedValue) & "")
                    End If
                Else
                    dRows = myQuestions.Select("ChapterId=" & Convert.ToInt32(ChapterSelComboBox.SelectedValue) & "")
                End If
            Else
                dRows = myQuestions.Select("TopicId=" & Convert.ToInt32(TopicComboBox.SelectedValue) & "")
            End If
            ' Int truncates, so a per-page value of "2.7" means 2 questions per page.
            Dim NoOfRows As Integer = CInt(Int(Val(QuestionsPerPageTextBox.Text)))
            Dim PaperCount As Double
            If dRows.Length > NoOfRows Then
                PaperCount = dRows.Length / NoOfRows
            Else
                PaperCount = 1
            End If
            NoofQuestionsLabel.Text = "No of Questions: " & dRows.Length
            Dim PageCount As Integer = 0
            If PaperCount <> Math.Floor(PaperCount) Then
                PageCount = CInt(Math.Floor(PaperCount))
                PageCount = PageCount + 1

            Else
                PageCount = Convert.ToInt32(PaperCount)
            End If

            ' Disposing a control removes it from its parent's collection, so this loop empties
            ' the panel and releases the old buttons.
            Do While PagesFlowLayoutPanel.Controls.Count > 0
                PagesFlowLayoutPanel.Controls(0).Dispose()
            Loop
            PagesFlowLayoutPanel.Controls.Clear()
            Dim i As Integer = 0
            For n As Integer = 1 To PageCount
                PageButton = New Button
                PageButton.Name = "Page" & n
                PageButton.Text = n
                PageButton.Width = 29
                PageButton.Height = 24
                PageButton.FlatStyle = FlatStyle.Flat
                ' Page 1 is highlighted because FillControls(1) below shows that page first.
                If n = 1 Then
                    PageButton.BackColor = Color.Green
                    PageButton.ForeColor = Color.Black
                Else
                    PageButton.BackColor = Color.IndianRed
                    PageButton.ForeColor = Color.White

                End If
                ' Each button is wired to PageButton_Click. The PageButton field ends up holding
                ' only the last button created.
                AddHandler PageButton.Click, AddressOf Me.PageButton_Click
                PagesFlowLayoutPanel.Controls.Add(PageButton)
                ' i runs on across pages rather than restarting, and the guard stops assignment
                ' past the last row on the final, partly filled page.
                For j As Integer = i To i + NoOfRows - 1

                    If i < dRows.Length Then
                        dRows(i).Item("Page") = n
                    End If
                    i = i + 1
                Next
            Next
            ' The panel is hidden while FillControls(1) refills it, then shown again.
            pnlControls.Visible = False
            FillControls(1)
            pnlControls.Visible = True
        End If
    End Sub

End Class
