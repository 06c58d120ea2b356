' Edits the topics of one chapter in a grid: on load it copies the stored lessons into a local
' table, and on save it sends each non-blank row to Lesson_MastClass.Modify or Insert, depending
' on its RecordType. MediumId, ClassId, SubjId and ChapterId must be set before the form loads,
' because both load and save use them. Delete removes a grid row, and first deletes it from
' storage when the row has a positive id.
Imports System.Data.SqlClient
Public Class Multi_TopicsForm
    'NEWTOPICS GRID DECLARATION

    Private myTopics As DataTable
    Private myNewTopics As DataTable
    Public MediumId As Integer
    Public ClassId As Integer
    Public SubjId As Integer
    Public ChapterId As Integer
    Dim NewRow As DataRow


    Private Sub Multi_TopicsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ''TOPICS GRID
        myNewTopics = New DataTable
        myNewTopics.Columns.Add("TopicName", GetType(String))
        myNewTopics.Columns.Add("TopicId", GetType(Integer))
        myNewTopics.Columns.Add("RecordType", GetType(String))
        ' Duplicate topic names, whether loaded or typed into the grid, raise a
        ' ConstraintException. Blank names may repeat: under Mono the table holds empty
        ' rows to type into (KeepTypedGridRows).
        AddHandler myNewTopics.RowChanging, Sub(s, ev) If ev.Row("TopicName").ToString <> "" AndAlso myNewTopics.Select("TopicName='" & ev.Row("TopicName").ToString.Replace("'", "''") & "'").Any(Function(r) r IsNot ev.Row) Then Throw New ConstraintException("Topic '" & ev.Row("TopicName").ToString & "' is already present.")
        Dim myTopics As DataTable = Lesson_MastClass.GetLessons(MediumId, ClassId, SubjId, ChapterId)
        For Each myrow As DataRow In myTopics.Rows
            NewRow = myNewTopics.NewRow
            NewRow("TopicName") = myrow("lessonName")
            NewRow("TopicId") = myrow("id")
            ' Loaded rows carry their stored id and "Modify". Rows typed in later leave RecordType
            ' null, which Save treats as an insert.
            NewRow("RecordType") = "Modify"
            myNewTopics.Rows.Add(NewRow)
        Next
        TopicsDataGridView.AutoGenerateColumns = False
        KeepTypedGridRows(TopicsDataGridView, myNewTopics)
        TopicsDataGridView.DataSource = myNewTopics
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click

        'NEWTOPICS GRID
        Dim tp As Lesson_MastClass_Properties = New Lesson_MastClass_Properties
        ' Becomes 1 once any row is saved. A grid holding only blank names therefore closes with
        ' Cancel.
        Dim success As Integer = 0
        For Each Myrow As DataRow In myNewTopics.Rows
            If Not IsDBNull(Myrow("TopicName")) Then
                If Not Myrow("TopicName").ToString.Trim = "" Then
                    ' One properties object is refilled for every saved row.
                    tp.MediumId = MediumId
                    tp.ClassId = ClassId
                    tp.SubjectId = SubjId
                    tp.ChapterId = ChapterId
                    tp.LessonName = Myrow("TopicName")
                    ' A null RecordType gives "" here, so new rows take the Insert branch.
                    If Myrow("RecordType").ToString = "Modify" Then
                        tp.Id = Myrow("TopicId")
                        Lesson_MastClass.Modify(tp)
                    Else
                        Lesson_MastClass.Insert(tp)
                    End If
                    success = 1
                End If
            End If
        Next
        If success = 1 Then
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ' Nothing is done when there is no current row or when it is the grid's new-row
        ' placeholder.
        If TopicsDataGridView.CurrentRow Is Nothing OrElse TopicsDataGridView.CurrentRow.IsNewRow Then Exit Sub
        If Not IsDBNull(TopicsDataGridView.CurrentRow.Cells(0).Value) Then
            Dim lessonid As Integer = 0
            ' The second grid cell is read as the stored id, so the column order matters.
            If Not IsDBNull(TopicsDataGridView.CurrentRow.Cells(1).Value) Then lessonid = TopicsDataGridView.CurrentRow.Cells(1).Value
            ' An id of 0 marks a row that was never saved. It is removed from the grid without
            ' confirmation.
            If lessonid > 0 Then
                If MessageBox.Show("Are you sure you want to delete", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                    ' The grid row goes only when the delete reports at least one affected record.
                    If Lesson_MastClass.Delete(lessonid) > 0 Then
                        TopicsDataGridView.Rows.RemoveAt(TopicsDataGridView.CurrentRow.Index)
                    End If
                End If
            Else
                TopicsDataGridView.Rows.RemoveAt(TopicsDataGridView.CurrentRow.Index)
            End If
        End If

    End Sub

   
End Class
