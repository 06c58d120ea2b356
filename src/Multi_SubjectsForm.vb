' Lets the user build the subject list of one medium and class pair from a master subject list. On
' load, a checked list view is filled with master subjects not yet assigned, and the grid is bound
' to a table of the assigned ones, each tagged "Modify". Moving checked items adds "New" rows to
' that table. Saving writes each row that has a name, inserting or modifying it, and closes with
' OK if any row was written. Deleting a grid row puts its master subject back in the list.
' MediumId and ClassId must be set before the form loads, since loading and saving both read them.
Imports MessageBox = System.Windows.Forms.MessageBox
Public Class Multi_SubjectsForm

#Region "Declarations"
    ''' <summary>
    ''' Master subject table with "subject" and "id" columns, kept for the form's lifetime so a
    ''' deleted grid row can find its list entry again.
    ''' </summary>
    Private mySubjects As DataTable
    ''' <summary>
    ''' Table bound to the grid; RecordType "Modify" marks rows already stored for this medium and
    ''' class, "New" marks rows moved from the list, and rows typed into the grid have no
    ''' RecordType.
    ''' </summary>
    Private myNewSubjects As DataTable
    Public MediumId As Integer
    Public ClassId As Integer
    ''' <summary>
    ''' Scratch fields shared by the handlers and overwritten on each use.
    ''' </summary>
    Private NewRow As DataRow
    Private myListItem As ListViewItem
#End Region

#Region "Methods"
#End Region

#Region "Events"
    Private Sub Multi_SubjectsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        myNewSubjects = New DataTable
        myNewSubjects.Columns.Add("SubjectName", GetType(String))
        myNewSubjects.Columns.Add("SubjectId", GetType(Integer))
        myNewSubjects.Columns.Add("RecordType", GetType(String))
        ' Adding or editing a row to repeat a subject name already in the grid throws a
        ' ConstraintException, as Unique = True did; blank names may repeat, since under Mono the
        ' table holds empty rows to type into (KeepTypedGridRows).
        AddHandler myNewSubjects.RowChanging, Sub(s, ev) If ev.Row("SubjectName").ToString <> "" AndAlso myNewSubjects.Select("SubjectName='" & ev.Row("SubjectName").ToString.Replace("'", "''") & "'").Any(Function(r) r IsNot ev.Row) Then Throw New ConstraintException("Subject '" & ev.Row("SubjectName").ToString & "' is already present.")
        mySubjects = SubjectClass.GetSubjects()
        Dim NewSubjects As DataTable = Subject_MastClass.GetSubjects(MediumId, ClassId)

        For Each MasterRow As DataRow In mySubjects.Rows

            ' Matches by name, with apostrophes doubled for the filter syntax, so Children's Art
            ' becomes 'Children''s Art'.
            Dim FoundRows() As DataRow = NewSubjects.Select("subjectName='" & MasterRow.Item("subject").ToString.Replace("'", "''") & "'")

            ' Only master subjects absent from the class's list are offered; sub item 1 holds the
            ' master id, which the move handler reads back.
            If FoundRows.Length = 0 Then
                myListItem = SubjectsListView.Items.Add(MasterRow.Item("subject").ToString)
                myListItem.SubItems.Add(MasterRow.Item("id").ToString)
            End If
        Next

        ' Stored rows keep their database id so saving can modify them in place.
        For Each NewDetailsRow As DataRow In NewSubjects.Rows
            NewRow = myNewSubjects.NewRow
            NewRow("SubjectName") = NewDetailsRow.Item("subjectName")
            NewRow("SubjectId") = NewDetailsRow.Item("id")
            NewRow("RecordType") = "Modify"
            myNewSubjects.Rows.Add(NewRow)
        Next
        ' The grid keeps its designed columns; the delete handler reads cell 0 as the name and
        ' cell 1 as the id.
        SubjectsDataGridView.AutoGenerateColumns = False
        KeepTypedGridRows(SubjectsDataGridView, myNewSubjects)
        SubjectsDataGridView.DataSource = myNewSubjects
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveNextButton.Click
        Dim CheckedLVItem As ListViewItem

        If SubjectsListView.CheckedItems.Count > 0 Then

            For Each CheckedLVItem In SubjectsListView.CheckedItems
                CheckedLVItem.Remove()
                ' A moved subject carries its master id in SubjectId but RecordType "New", so
                ' saving inserts it and deleting treats it as unsaved.
                NewRow = myNewSubjects.NewRow
                NewRow("SubjectName") = CheckedLVItem.Text
                NewRow("SubjectId") = CheckedLVItem.SubItems.Item(1).Text
                NewRow("RecordType") = "New"
                ' Under Mono the table ends in an empty row to type into (KeepTypedGridRows): moved subjects go before it.
                If Type.GetType("Mono.Runtime") IsNot Nothing Then myNewSubjects.Rows.InsertAt(NewRow, myNewSubjects.Rows.Count - 1) Else myNewSubjects.Rows.Add(NewRow)
            Next
        End If

    End Sub

    Private Sub SaveButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim mySubject As New Subject_MastClass_Properties
        Dim SavedRows As Integer = 0
        ' Rows whose name is null or only spaces, such as empty rows left to type into, are
        ' skipped.
        For Each NewRow As DataRow In myNewSubjects.Rows
            If Not IsDBNull(NewRow.Item("SubjectName")) Then

                If NewRow.Item("SubjectName").ToString.Trim <> "" Then
                    mySubject.MediumId = MediumId
                    mySubject.ClassId = ClassId
                    mySubject.SubjectName = NewRow.Item("SubjectName")
                    ' Any RecordType other than "Modify", including the null of a typed row, leads
                    ' to Insert.
                    If NewRow.Item("RecordType").ToString = "Modify" Then
                        mySubject.Id = NewRow.Item("SubjectId")
                        Subject_MastClass.Modify(mySubject)
                    Else
                        Subject_MastClass.Insert(mySubject)
                    End If
                    ' Used as a flag: it becomes 1 once any row has been written.
                    SavedRows = 1

                End If

            End If


        Next
        ' With, say, three rows that are all blank, nothing is written and the dialog returns
        ' Cancel.
        If SavedRows = 1 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    Private Sub SubjectsDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles SubjectsDataGridView.CellEndEdit
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Dim Id As Integer
        ' The grid's own new row has no table row behind it, so there is nothing to delete.
        If SubjectsDataGridView.CurrentRow Is Nothing OrElse SubjectsDataGridView.CurrentRow.IsNewRow Then Exit Sub
        If Not IsDBNull(SubjectsDataGridView.CurrentRow.Cells(0).Value) Then
            If Not IsDBNull(SubjectsDataGridView.CurrentRow.Cells(1).Value) AndAlso CType(SubjectsDataGridView.CurrentRow.DataBoundItem, DataRowView)("RecordType").ToString = "Modify" Then
                Id = SubjectsDataGridView.CurrentRow.Cells(1).Value
            End If
            ' Id stays 0 when the id cell is null, as for a row typed into the grid, or holds the
            ' master id of a row moved from the list and not yet saved, so such a row is only
            ' dropped from the grid.
            If Id > 0 Then
                If MessageBox.Show("Are you sure you want to delete", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

                    ' A count of zero is taken to mean the subject still has chapters, and the row
                    ' is kept.
                    If Subject_MastClass.Delete(Id) > 0 Then
                        ' Only names found in the master table go back to the list, so a name
                        ' typed into the grid never appears there.
                        Dim FoundRow() As DataRow = mySubjects.Select("Subject='" & Convert.ToString(SubjectsDataGridView.CurrentRow.Cells(0).Value).Replace("'", "''") & "'")
                        If FoundRow.Length > 0 Then

                            myListItem = SubjectsListView.Items.Add(FoundRow(0).Item("subject").ToString)
                            myListItem.SubItems.Add(FoundRow(0).Item("id").ToString)
                        End If
                        SubjectsDataGridView.Rows.RemoveAt(SubjectsDataGridView.CurrentRow.Index)
                    Else
                        MessageBox.Show("First remove chapters", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Else
                ' simply remove from the list.
                Dim FoundRow() As DataRow = mySubjects.Select("Subject='" & Convert.ToString(SubjectsDataGridView.CurrentRow.Cells(0).Value).Replace("'", "''") & "'")
                If FoundRow.Length > 0 Then

                    myListItem = SubjectsListView.Items.Add(FoundRow(0).Item("subject").ToString)
                    myListItem.SubItems.Add(FoundRow(0).Item("id").ToString)
                End If
                ' Deleting through the DataRowView removes the row from myNewSubjects and so from
                ' the grid, with no database call.
                CType(SubjectsDataGridView.CurrentRow.DataBoundItem, DataRowView).Delete()

            End If


        End If


    End Sub

#End Region

End Class
