' Drives the automatic question-paper screen: the user picks a medium, a standard, one or more
' units, the sections, the font and the time, then builds and exports a paper.
' lblFirstNext_LinkClicked checks the inputs and gives each section a colour in m_Sections. It
' also resets myDataSet.Tables(0).SelQ, empties Tables(1) and calls FindFiles_Auto, and it sets
' m_SelectionReady only when every check passes. llblExport_LinkClicked reruns that step and
' exports only if the flag is set. ExportToWord passes the dataset to Prepare_QuestionPaper and
' then records the paper through Previous_QuestionsClass and Previous_PapersClass. The grid edit
' handlers rebuild each row's marks text and the total.
Imports Gios.Word
Imports System.Math

Partial Public Class frmQSelectionAuto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on SelectionChangeCommitted, so it reacts to user choices only. Each unit item carries
    ''' the subject name as text and the id in sub-item 1, which ExportToWord later converts with
    ''' Convert.ToInt32.
    ''' </summary>
    Private Sub cmbStandard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StandardComboBox.SelectionChangeCommitted
        Dim dt As DataTable = Subject_MastClass.GetSubjects(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue)
        ' Clearing first drops the units and check marks left from the previous standard, so only
        ' the current standard's subjects can be checked.
        Me.SubjectListView.Items.Clear()
        Dim lvItem As ListViewItem
        For Each dr As DataRow In dt.Rows
            lvItem = Me.SubjectListView.Items.Add(dr("subjectName"))
            lvItem.SubItems.Add(dr("id"))
        Next
    End Sub

    Private Sub cmbSubject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectComboBox.SelectionChangeCommitted
        Dim dt As DataTable = Chapter_MastClass.GetChapters(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue)
        ' The grid is rebuilt for the newly committed subject through Fill_DataGrid(True).
        Fill_DataGrid(True)
    End Sub

    Private Sub cmbChapter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtExamName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExamNameComboBox.SelectedIndexChanged
        ' Changing the exam name refreshes the grid in the same way as changing the subject.
        Fill_DataGrid(True)
    End Sub

    Private Sub optPartA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Fill_DataGrid(True)
    End Sub

    Private Sub optPartB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Fill_DataGrid(True)
    End Sub

    Private Sub optBoth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Fill_DataGrid(True)
    End Sub

    ''' <summary>
    ''' Maps a 1-based section position to a named colour. Positions 1 to 20 each get their own
    ''' colour, and any other value, including 0 and 21 onward, gets "Blue", so every section after
    ''' the twentieth shares that colour.
    ''' </summary>
    Private Function GetColor(ByVal Index As Int16) As String
        Select Case Index
            Case 1
                Return "RosyBrown"
            Case 2
                Return "Salmon"
            Case 3
                Return "Tan"
            Case 4
                Return "SteelBlue"
            Case 5
                Return "Orchid"
            Case 6
                Return "SaddleBrown"
            Case 7
                Return "DarkKhaki"
            Case 8
                Return "DarkOrange"
            Case 9
                Return "LightSeaGreen"
            Case 10
                Return "DarkSeaGreen"
            Case 11
                Return "InactiveCaption"
            Case 12
                Return "DarkOrchid"
            Case 13
                Return "Aquamarine"
            Case 14
                Return "Pink"
            Case 15
                Return "Thistle"
            Case 16
                Return "Lavender"
            Case 17
                Return "DeepSkyBlue"
            Case 18
                Return "AliceBlue"
            Case 19
                Return "LightSteelBlue"
            Case 20
                Return "Khaki"
            Case Else
                Return "Blue"
        End Select
    End Function

    ''' <summary>
    ''' Set back to False at the start of lblFirstNext_LinkClicked and set to True only after
    ''' FindFiles_Auto returns, so any early Return leaves it False and llblExport_LinkClicked skips
    ''' the export.
    ''' </summary>
    Private m_SelectionReady As Boolean

    Private Sub lblFirstNext_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblFirstNext.LinkClicked
        m_SelectionReady = False
        ' The checks run in this fixed order and stop at the first failure, so the user sees one
        ' message at a time. The section count box is only tested for being empty, not for holding
        ' a number.
        If MediumComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Category should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return
        ElseIf StandardComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Standard should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return
        ElseIf SubjectListView.CheckedItems.Count = 0 Then
            MessageBox.Show("Unit should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return
        ElseIf txtNoSection.Text = "" Then
            MessageBox.Show("No of Sections should be filled", "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return
        ElseIf FontComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Font should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return
        ElseIf FontSizeComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Font Size should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return
        End If

        ' nIndex counts across both menu levels, so colours run on without restarting. For
        ' example, menu A with sub-items x and y followed by menu B with none gives "A | x"
        ' RosyBrown, "A | y" Salmon and "B" Tan.
        Dim nIndex As Int16 = 1
        Dim miItem As MenuItem, miSubItem As MenuItem

        ' m_Sections is rebuilt on every run, so section names and colours always follow the
        ' current menu contents.
        m_Sections.Clear()
        For Each miItem In ContextMenu1.MenuItems
            If miItem.MenuItems.Count > 0 Then
                For Each miSubItem In miItem.MenuItems
                    m_Sections.Add(miItem.Text & " | " & miSubItem.Text, GetColor(nIndex))
                    nIndex += 1
                Next
            Else
                m_Sections.Add(miItem.Text, GetColor(nIndex))
                nIndex += 1
            End If
        Next

        ' Every section's SelQ goes back to 0 and Tables(1) is emptied, so a repeated run starts
        ' with no questions selected.
        For Each dr As DataRow In myDataSet.Tables(0).Rows
            dr("SelQ") = 0
        Next
        myDataSet.Tables(1).Rows.Clear()
        Dim chapValue, typeValue, priorityValue, sectionName As String
        Dim noQuestions, choice As Integer
        For Each drSection As DataRow In myDataSet.Tables(0).Rows
            sectionName = drSection("SectionName")
            chapValue = drSection("ChaptersValue")
            typeValue = drSection("QTypesValue")
            priorityValue = drSection("QPriorityValue")
            ' Choice and NoQ are checked for DBNull and default to 0.
            noQuestions = 0
            If (Not IsDBNull(drSection("NoQ"))) Then
                noQuestions = Convert.ToInt32(drSection("NoQ"))
            End If
            choice = 0
            If (Not IsDBNull(drSection("Choice"))) Then
                choice = Convert.ToInt32(drSection("Choice"))
            End If
            ' The "#" is written to the row, while the local chapValue keeps the blank. Rows
            ' processed before a later failure keep this change.
            If chapValue = "" Then drSection("ChaptersValue") = "#"

            ' A section whose NoQ is null or 0 stops the step with a message naming that section.
            ' FindFiles_Auto is then not called and m_SelectionReady stays False.
            If noQuestions = 0 Then
                MessageBox.Show(sectionName & " No of Questions should be filled", "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Return
            End If
        Next

        ' This point is reached only when every section row has a question count.
        FindFiles_Auto()
        m_SelectionReady = True
    End Sub

    Private Sub lblSecondNext_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSecondNext.LinkClicked
        Try
            ' The form is disabled and shows the wait cursor while Button1_Click runs. Any
            ' exception becomes a message box, and Finally restores the form whether or not it
            ' failed.
            Me.Enabled = False : Cursor = Cursors.WaitCursor
            Me.Button1_Click(sender, e)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            Me.Enabled = True : Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub lblSecondBack_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSecondBack.LinkClicked
        ' Returns to the first panel and puts the grid back at its fixed first-panel location and
        ' size, with headers shown and ContextMenu2 attached.
        pnlSecond.Visible = False
        pnlFirst.Visible = True
        Me.DataGridView1.Visible = True
        Me.DataGridView1.Location = New System.Drawing.Point(16, 304)
        Me.DataGridView1.Size = New System.Drawing.Size(965, 136)
        Me.DataGridView1.ColumnHeadersVisible = True
        Me.DataGridView1.ContextMenuStrip = ContextMenu2
        Me.pbQuestion.Visible = True
    End Sub


    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        ' On the older DataGrid, a DBNull in column 0 of the current row sends Esc to cancel the
        ' edit in progress.
        If IsDBNull(Me.DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 0)) Then
            System.Windows.Forms.SendKeys.Send("{Esc}")
        End If
        ' Column 8 becomes blank when column 1, 3 or 4 is null. Otherwise it shows "(col1 − col3)
        ' x col4 = product".
        If IsDBNull(Me.DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 1)) Or _
            IsDBNull(Me.DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 3)) Or _
            IsDBNull(Me.DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 4)) Then
            Me.DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 8) = ""
        Else
            ' Val returns Double, and the product is kept as a Double; e.g. (5 − 1)
            ' × 2.5 shows "4 x 2.5 = 10".
            Dim nTot As Double = (Val(Me.DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 1)) - Val(Me.DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 3))) * _
                                    Val(Me.DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 4))
            Me.DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 8) = (Val(Me.DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 1)) - Val(Me.DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 3))) & " x " & _
                                                            Val(Me.DataGrid1.Item(Me.DataGrid1.CurrentRowIndex, 4)) & " = " & nTot
        End If
    End Sub

    Private Sub ExportToWord(ByVal Export As Boolean)
        ' When Check_Questions returns True, nothing is exported or recorded.
        If Check_Questions() Then Return
        Dim Watermark_Text As String = ""
        Dim QPWithAnswers As Boolean
        If WithAnswersRadioButton.Checked Then
            QPWithAnswers = True
        Else
            QPWithAnswers = False
        End If
        Dim ExamWisePaper As Boolean = False
        If ExamWiseRadioButton.Checked Then
            ExamWisePaper = True
        Else
            ExamWisePaper = False
        End If

        ' Builds a comma list of the checked unit names and trims the trailing ", ". For units P
        ' and Q this gives "P, Q".
        Dim subNames As String = ""
        For Each item As ListViewItem In SubjectListView.CheckedItems
            subNames = subNames & item.Text & ", "
        Next
        If subNames.Length > 2 Then subNames = subNames.Substring(0, subNames.Length - 2)

        ' One clock reading serves both records. ModifiedDate joins the dd-MM-yyyy date directly
        ' to the time with its colons removed, so "02:05 PM" adds "0205 PM", space kept, and that
        ' string becomes FileName below.
        Dim QuestionTime As String = Date.Now.ToString("hh:mm tt")
        Dim ModifiedDate As String = Date.Now.Date.ToString("dd-MM-yyyy") + QuestionTime.Replace(":", "")
        StatusProgressBar.Minimum = 0
        ' The progress bar runs from 0 to the number of rows in Tables(1), which
        ' Prepare_QuestionPaper receives together with the bar.
        StatusProgressBar.Maximum = myDataSet.Tables(1).Rows.Count
        StatusProgressBar.Value = 0


        Prepare_QuestionPaper(StatusProgressBar, myDataSet, Watermark_Text, Me.StandardComboBox.Text, subNames, _
            Me.ExamNameComboBox.Text, Export, MaxMarks, TimeTextBox.Text, FontComboBox.Text, FontSizeComboBox.Text, _
            QPWithAnswers, ModifiedDate, ExamWisePaper)

        Dim SubjectNames As String = ""
        ' Makes one Insert_QuestionPaper call per checked unit, each with that unit's id and the
        ' same date and time. After the loop, a single Previous_PapersClass record holds all the
        ' unit names joined together.
        For Each item As ListViewItem In SubjectListView.CheckedItems
            Previous_QuestionsClass.Insert_QuestionPaper(Date.Now.Date, QuestionTime, myDataSet, _
                Convert.ToInt32(MediumComboBox.SelectedValue), Convert.ToInt32(StandardComboBox.SelectedValue), _
                Convert.ToInt32(item.SubItems(1).Text), Convert.ToInt32(ExamNameComboBox.SelectedValue))
            SubjectNames = SubjectNames & item.Text & ", "
        Next
        If SubjectNames.Length > 1 Then SubjectNames = SubjectNames.Substring(0, SubjectNames.Length - 2)

        Dim prevPapers As New Previous_Papers_Properties
        With prevPapers
            .tDate = Date.Now.Date
            .tTime = QuestionTime
            .MediumId = Convert.ToInt32(MediumComboBox.SelectedValue)
            .ClassId = Convert.ToInt32(StandardComboBox.SelectedValue)
            .ExamId = Convert.ToInt32(ExamNameComboBox.SelectedValue)
            .SubjectNames = SubjectNames
            .FileName = ModifiedDate
            Previous_PapersClass.Insert_QuestionPaper(prevPapers)
        End With
    End Sub


    Private Sub llblExport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblExport.LinkClicked
        ' Reruns the first step with Nothing arguments, so validation, section colours and
        ' question selection are redone from the current inputs before each export.
        lblFirstNext_LinkClicked(Nothing, Nothing)
        If Not m_SelectionReady Then Return
        Try
            ' The form is disabled during the Word export and save. Errors from either are shown
            ' as a message, and Finally always restores the form.
            Me.Enabled = False : Cursor = Cursors.WaitCursor

            ExportToWord(True)
            SelectedPaperSave()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            Me.Enabled = True : Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SelectedPaperSave()

    End Sub

    Private Sub llblResultBack_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Like lblSecondBack_LinkClicked, but it leaves the grid's position unchanged and hides
        ' pbQuestion instead of showing it.
        pnlSecond.Visible = False
        pnlFirst.Visible = True
        Me.DataGridView1.Visible = True
        Me.DataGridView1.ColumnHeadersVisible = True
        Me.DataGridView1.ContextMenuStrip = ContextMenu2
        Me.pbQuestion.Visible = False
        pnlFirst.Visible = True
        pnlSecond.Visible = False
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Start at the beginning of the text
        m_nFirstCharOnPage = 0
    End Sub

    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim frm As New frmPreviousPapers()
        ' Opens the previous-papers form modally, so this form waits until it is closed.
        frm.ShowDialog()
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Here the columns are 1, 2 and 3, and the result goes to column 8. For example, 10, 2 and
        ' 0.5 give "8 x 0.5 = 4".
        If IsDBNull(DataGridView1.Item(1, e.RowIndex).Value) Or IsDBNull(DataGridView1.Item(2, e.RowIndex).Value) Or IsDBNull(DataGridView1.Item(3, e.RowIndex).Value) Then
            DataGridView1.Item(8, e.RowIndex).Value = ""
        Else
            Dim nTot As Double = (Val(DataGridView1.Item(1, e.RowIndex).Value) - Val(DataGridView1.Item(2, e.RowIndex).Value)) * Val(DataGridView1.Item(3, e.RowIndex).Value)
            DataGridView1.Item(8, e.RowIndex).Value = (Val(DataGridView1.Item(1, e.RowIndex).Value) - Val(DataGridView1.Item(2, e.RowIndex).Value)) & " x " & Val(DataGridView1.Item(3, e.RowIndex).Value) & " = " & nTot
        End If

        ' The total is recomputed over every grid row after each edit, rather than adjusted by the
        ' change in one row, so it always matches the grid as it stands.
        Dim dblTotal As Double = 0
        For Each row As DataGridViewRow In DataGridView1.Rows
            dblTotal += (Val(row.Cells(1).Value) - Val(row.Cells(2).Value)) * Val(row.Cells(3).Value)
        Next
        TotalMarksTextBox.Text = dblTotal.ToString
    End Sub

End Class
