''' <summary>
''' Lets the user edit, add and delete the chapter names of one medium, class and subject in a grid.
''' On load, the chapters returned by Chapter_MastClass.GetChapters are copied into a local table
''' with their ids and tagged "Modify", and the grid is bound to that table. On save, tagged rows
''' are updated by id and untagged rows, which are the ones typed in, are inserted. The caller must
''' set MediumId, ClassId and SubjId before showing the form, because loading and saving both use
''' them. The dialog result is OK only when at least one row was written.
''' </summary>
Public Class Multi_ChaptersForm
   
    Dim myChapters As DataTable
    Dim myNewChapters As DataTable
    Public MediumId, ClassId, SubjId As Integer
    Dim NewRow As DataRow

    Private Sub Multi_ChaptersForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        myNewChapters = New DataTable
        myNewChapters.Columns.Add("ChapterName", GetType(String))
        myNewChapters.Columns.Add("ChapterId", GetType(Integer))
        myNewChapters.Columns.Add("RecordType", GetType(String))
        ' Duplicate chapter names are rejected by the table, both for rows loaded below and for
        ' rows typed into the grid. Blank names may repeat: under Mono the table holds
        ' empty rows to type into (KeepTypedGridRows).
        AddHandler myNewChapters.RowChanging, Sub(s, ev) If ev.Row("ChapterName").ToString <> "" AndAlso myNewChapters.Select("ChapterName='" & ev.Row("ChapterName").ToString.Replace("'", "''") & "'").Any(Function(r) r IsNot ev.Row) Then Throw New ConstraintException("Chapter '" & ev.Row("ChapterName").ToString & "' is already present.")

        Dim chaptersTable As DataTable = Chapter_MastClass.GetChapters(MediumId, ClassId, SubjId)

        For Each r As DataRow In chaptersTable.Rows
            NewRow = myNewChapters.NewRow
            NewRow("ChapterName") = r("chapterName")
            NewRow("ChapterId") = r("id")
            ' The tag is what makes Save update this row by its id instead of inserting it again.
            NewRow("RecordType") = "Modify"
            myNewChapters.Rows.Add(NewRow)
        Next

        ' The delete handler reads cell 0 as the name and cell 1 as the id, so the designed column
        ' order matters.
        ChaptersDataGridView.AutoGenerateColumns = False
        KeepTypedGridRows(ChaptersDataGridView, myNewChapters)
        ChaptersDataGridView.DataSource = myNewChapters


    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' One object is refilled for each row that is written.
        Dim chpo As New Chapter_MastClass_Properties
        Dim i As Integer = 0
        For Each r As DataRow In myNewChapters.Rows
            ' Null and whitespace-only names are skipped, so blank grid rows never reach the
            ' database.
            If (Not IsDBNull(r("ChapterName"))) Then
                If (r("ChapterName").ToString.Trim <> "") Then
                    chpo.MediumId = MediumId
                    chpo.ClassId = ClassId
                    chpo.SubjectId = SubjId
                    chpo.ChapterName = r("ChapterName")
                    If (r("RecordType").ToString = "Modify") Then
                        chpo.Id = r("ChapterId")
                        Chapter_MastClass.Modify(chpo)
                    Else
                        Chapter_MastClass.Insert(chpo)
                    End If
                    ' Marks that at least one row was saved.
                    i = 1
                End If
            End If


        Next
        If (i = 1) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()

    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Dim ID As Integer
        ' The grid's placeholder row for new input has no data to delete.
        If ChaptersDataGridView.CurrentRow Is Nothing OrElse ChaptersDataGridView.CurrentRow.IsNewRow Then Exit Sub
        If (Not IsDBNull(ChaptersDataGridView.CurrentRow.Cells(0).Value)) Then
            ' ID stays 0 for unsaved rows, so those rows are only dropped from the grid without a
            ' database call.
            If Not IsDBNull(ChaptersDataGridView.CurrentRow.Cells(1).Value) Then ID = ChaptersDataGridView.CurrentRow.Cells(1).Value
            If (ID > 0) Then
                If MessageBox.Show("Are you sure you want to delete", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    ' A zero result is reported to the user as the chapter still having topics.
                    If Chapter_MastClass.Delete(ID) > 0 Then
                        ChaptersDataGridView.Rows.RemoveAt(ChaptersDataGridView.CurrentRow.Index)
                    Else
                        MessageBox.Show("First remove topics", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If

            Else
                ChaptersDataGridView.Rows.RemoveAt(ChaptersDataGridView.CurrentRow.Index)
            End If
        End If

    End Sub
  
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub
End Class
