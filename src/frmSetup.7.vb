' Handles the setup form's edits for question types, exam types, exam sections and subjects. Each
' edit goes to QuestionTypesClass, ExamTypes_MastClass or SubjectClass, and a return value above
' zero counts as success. After a successful save, the handlers reset their inputs and call the
' list-loading handlers (SubjectComboBox_SelectionChangeCommitted or SubjectsTabPage_ActivatedTab)
' directly so the displayed lists reload. Two pieces of state choose between insert and modify.
' For question types it is the caption of SaveQTypeButton. For subjects it is the form field
' PkId_Subject, where zero means insert and any other value is the id to modify.
Imports System
Imports System.Data
Imports System.Windows.Forms
Imports System.Windows.Forms.Control
Imports Microsoft.Win32
Imports Word = Microsoft.Office.Interop.Word

Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validation runs first. After that, the button caption selects the mode: "Save" inserts a new
    ''' record, and any other caption modifies the record whose id is held in
    ''' QuestionTypeTextBox.Tag.
    ''' </summary>
    Private Sub SaveQTypeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveQTypeButton.Click
        If QuestionTypeTextBox.Text = String.Empty Then
            MessageBox.Show("Question Type should be filled", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf AnswerTypeComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Answer Type should be filled", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim QTProps As New QuestionTypesClass_Properties
            QTProps.MediumId = CInt(QTMediumComboBox.SelectedValue)
            QTProps.SubjectName = SubjectComboBox.Text
            QTProps.QuestionType = QuestionTypeTextBox.Text
            ' Only the first character of the selected answer type's display text is stored. For
            ' example, an entry reading "Short" stores "S".
            QTProps.AnswerType = AnswerTypeComboBox.Text.Substring(0, 1)
            If SaveQTypeButton.Text = "Save" Then
                ' On a zero or negative result no message is shown and the inputs keep their
                ' values, so the user can retry.
                Dim myVal As Boolean = QuestionTypesClass.Insert(QTProps) > 0
                If myVal Then
                    MessageBox.Show("Question Type information saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    QuestionTypeTextBox.Text = ""
                    AnswerTypeComboBox.SelectedIndex = -1
                    QuestionTypeGroupBox.Visible = False
                    ' Calls the subject combo handler with Nothing arguments to reload the
                    ' question types list for the current subject.
                    SubjectComboBox_SelectionChangeCommitted(Nothing, Nothing)
                End If
            Else
                ' In modify mode the record id is read from the text box Tag. The Tag is emptied
                ' again after a successful modify.
                QTProps.Id = Convert.ToInt32(QuestionTypeTextBox.Tag)
                Dim myVal As Boolean = QuestionTypesClass.Modify(QTProps) > 0
                If myVal Then
                    MessageBox.Show("Question Type information modified", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    QuestionTypeTextBox.Text = ""
                    QuestionTypeTextBox.Tag = ""
                    AnswerTypeComboBox.SelectedIndex = -1
                    QuestionTypeGroupBox.Visible = False
                    ' Setting the caption back to "Save" returns the button to insert mode for the
                    ' next entry.
                    SaveQTypeButton.Text = "Save"
                    SubjectComboBox_SelectionChangeCommitted(Nothing, Nothing)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The selected node's Tag is a comma-separated string: its first field is the record id and
    ''' its second is the answer type. For example, "12,M" gives id 12 and "M". The new name is
    ''' asked for through an InputBox.
    ''' </summary>
    Private Sub mnuQuestionTypesEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuestionTypesEdit.Click
        Dim myAnswerType As String
        Dim myQTypeId As String
        Dim myQuestionType As String
        If Not tvw_QuestionTypes.SelectedNode Is Nothing Then
            myQTypeId = tvw_QuestionTypes.SelectedNode.Tag.ToString.Split(","c)(0)
            myAnswerType = tvw_QuestionTypes.SelectedNode.Tag.ToString.Split(","c)(1)
            myQuestionType = InputBox("Enter Question Topic", , tvw_QuestionTypes.SelectedNode.Text)
            ' InputBox returns an empty string when the user cancels or clears the text, so
            ' nothing is modified in that case.
            If myQuestionType = "" Then Exit Sub
            Dim QTProps As New QuestionTypesClass_Properties
            QTProps.MediumId = CInt(QTMediumComboBox.SelectedValue)
            QTProps.SubjectName = SubjectComboBox.Text
            QTProps.QuestionType = myQuestionType
            QTProps.Id = Convert.ToInt32(myQTypeId)
            Dim myVal As Boolean = QuestionTypesClass.Modify(QTProps) > 0
            If myVal Then
                MessageBox.Show("Question Type information modified", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                QuestionTypeTextBox.Text = ""
                QuestionTypeTextBox.Tag = ""
                AnswerTypeComboBox.SelectedIndex = -1
                QuestionTypeGroupBox.Visible = False
                SaveQTypeButton.Text = "Save"
                SubjectComboBox_SelectionChangeCommitted(Nothing, Nothing)
            End If
        End If

    End Sub

    Private Sub EditLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles EditLinkLabel.LinkClicked

        ' Forwards to the menu handler, so the link and the context menu share the same
        ' selected-node logic.
        mnuQuestionTypesEdit_Click(sender, e)
    End Sub

    Private Sub mnuExamTypeEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExamTypeEdit.Click
        Dim NewExamName As String
        Dim ExamName As String
        Dim ExamId As String
        If Not tvw_ExamTypes.SelectedNode Is Nothing Then
            ExamName = tvw_ExamTypes.SelectedNode.Text
            ' The exam type node's Tag holds its id. It is converted to text here and then to an
            ' integer for the update.
            ExamId = CStr(tvw_ExamTypes.SelectedNode.Tag)
            NewExamName = InputBox("Edit ExamType", , ExamName)
            If NewExamName <> String.Empty Then
                Dim ETProps As New ExamTypes_MastClass_Properties
                ETProps.Id = CInt(ExamId)
                ETProps.ExamName = NewExamName
                Dim i As Integer = ExamTypes_MastClass.Modify(ETProps)
                If i > 0 Then
                    MessageBox.Show("Exam Type modified")
                    ' On success only the node's text is updated in place; the tree is not
                    ' reloaded from the data source.
                    tvw_ExamTypes.SelectedNode.Text = NewExamName
                End If
            End If
        End If
    End Sub

    Private Sub ExamTypeEditLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ExamTypeEditLinkLabel.LinkClicked

        ' The menu handler reads neither argument, so passing Nothing is harmless.
        mnuExamTypeEdit_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Fills the SecMarks cell with a readable formula, (NoQ − Choice) × MaxMarks. For example, NoQ
    ''' 10, Choice 2 and MaxMarks 5 give "8 x 5 = 40".
    ''' </summary>
    Private Sub SectionsDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles SectionsDataGridView.CellEndEdit
        ' If any of the three input cells is DBNull, the SecMarks text is blanked. Or does not
        ' short-circuit, so all three cells are checked every time.
        If IsDBNull(SectionsDataGridView("NoQ", e.RowIndex).Value) = True Or IsDBNull(SectionsDataGridView("Choice", e.RowIndex).Value) = True Or IsDBNull(SectionsDataGridView("MaxMarks", e.RowIndex).Value) = True Then
            SectionsDataGridView("SecMarks", e.RowIndex).Value = ""
            Exit Sub
        Else
            ' Val reads the leading numeric part of each value and returns 0 for text that does
            ' not start with a number, so non-numeric input yields a formula built from zeros.
            Dim i As Double = (Val(SectionsDataGridView("NoQ", e.RowIndex).Value) - Val(SectionsDataGridView("Choice", e.RowIndex).Value)) * Val(SectionsDataGridView("MaxMarks", e.RowIndex).Value)
            SectionsDataGridView("SecMarks", e.RowIndex).Value = CStr(Val(SectionsDataGridView("NoQ", e.RowIndex).Value) - Val(SectionsDataGridView("Choice", e.RowIndex).Value)) & " x " & CStr(Val(SectionsDataGridView("MaxMarks", e.RowIndex).Value)) & " = " & CStr(i)
        End If
    End Sub

    Private Sub SubjectSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectSaveButton.Click
        Dim myResult As Integer
        If SubjectTextBox.Text = String.Empty Then
            MessageBox.Show("Subject should be filled", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim mySubjectProps As New SubjectClass_Properties
        mySubjectProps.subject = SubjectTextBox.Text
        ' A PkId_Subject of zero means no row has been chosen for editing, so the subject is
        ' inserted as new.
        If PkId_Subject = 0 Then
            myResult = SubjectClass.Insert(mySubjectProps)
            If myResult > 0 Then
                MessageBox.Show("Subject Information Saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ClearButton_Click(Nothing, Nothing)
                SubjectsTabPage_ActivatedTab(Nothing, Nothing)
            Else
                ' Any non-positive insert result is reported to the user as a duplicate subject.
                MessageBox.Show("Subject Information already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else

            mySubjectProps.id = PkId_Subject
            myResult = SubjectClass.Modify(mySubjectProps)
            If myResult > 0 Then
                MessageBox.Show("Subject Information Modified", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ClearButton_Click(Nothing, Nothing)
                SubjectsTabPage_ActivatedTab(Nothing, Nothing)
                PkId_Subject = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the subject panel to insert mode: the id goes back to zero and the button caption to
    ''' "Save".
    ''' </summary>
    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        SubjectTextBox.Clear()
        PkId_Subject = 0
        SubjectSaveButton.Text = "Save"
        SubjectTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Reloads the subject grid. With AutoGenerateColumns off, only the designer-defined columns
    ''' are shown.
    ''' </summary>
    Private Sub SubjectsTabPage_ActivatedTab(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectsTabPage.ActivatedTab
        Dim myDataTable As DataTable
        myDataTable = SubjectClass.GetSubjects
        SubjectsDataGridView.AutoGenerateColumns = False
        SubjectsDataGridView.DataSource = myDataTable
    End Sub

    Private Sub editToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripMenuItem.Click
        ' In the subject grid, cell 1 holds the record id and cell 0 holds the subject name. A
        ' DBNull id means the row has no saved record, so nothing is loaded for editing.
        If IsDBNull(SubjectsDataGridView.CurrentRow.Cells(1).Value) Then Exit Sub
        PkId_Subject = Convert.ToInt32(SubjectsDataGridView.CurrentRow.Cells(1).Value)
        SubjectTextBox.Text = SubjectsDataGridView.CurrentRow.Cells(0).Value.ToString
        SubjectSaveButton.Text = "Modify"
    End Sub

    Private Sub deleteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripMenuItem1.Click
        If IsDBNull(SubjectsDataGridView.CurrentRow.Cells(1).Value) Then Exit Sub
        ' Deletion happens only after the user confirms with Yes.
        If MessageBox.Show("Are you sure you want to delete", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
            Dim myVal As Integer = SubjectClass.Delete(Convert.ToInt32(SubjectsDataGridView.CurrentRow.Cells(1).Value))
            If myVal > 0 Then
                MessageBox.Show("Selected Subject Deleted", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' On success the grid is reloaded and the editor is cleared, so a stale id cannot
                ' remain in PkId_Subject.
                SubjectsTabPage_ActivatedTab(Nothing, Nothing)
                ClearButton_Click(Nothing, Nothing)
            End If
        End If
    End Sub


End Class
