''' <summary>
''' Windows Forms editor for a user list with per-user permission flags, persisted as Users.xml
''' beside the executable. Load reads that file into the shared myUsers DataSet, or builds a one-row
''' "Users" table with every flag set to "Yes", then binds the grid to it and locks the first row.
''' The delete and key handlers stop that row from being removed. Save drops fully blank rows and
''' writes the XML only when the DataSet reports changes.
''' </summary>
Public Class UsersForm

    Private Sub UsersForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim newRow As DataRow
        Dim columnCount As Int16
        Dim headerCellStyle As DataGridViewCellStyle
        myUsers = New DataSet

        ' The file's own schema is used when it exists; the six columns below are built only for a
        ' first run.
        If System.IO.File.Exists(Application.StartupPath + "\Users.xml") = True Then
            myUsers.ReadXml(Application.StartupPath + "\Users.xml")
        Else
            myUsers.Tables.Add("Users")
            myUsers.Tables("Users").Columns.Add("UserId", GetType(String))
            myUsers.Tables("Users").Columns.Add("Password", GetType(String))
            myUsers.Tables("Users").Columns.Add("QuestionEntry", GetType(String))
            myUsers.Tables("Users").Columns.Add("QuestionModify", GetType(String))
            myUsers.Tables("Users").Columns.Add("QuestionDelete", GetType(String))
            myUsers.Tables("Users").Columns.Add("QPPrepare", GetType(String))
            newRow = myUsers.Tables(0).NewRow
            newRow("UserId") = "Admin"
            newRow("Password") = "admin"
            newRow("QuestionEntry") = "Yes"
            newRow("QuestionModify") = "Yes"
            newRow("QuestionDelete") = "Yes"
            newRow("QPPrepare") = "Yes"
            myUsers.Tables("Users").Rows.Add(newRow)
        End If
        ' The grid keeps its designer-defined columns and does not generate them from the table.
        UsersDataGridView.AutoGenerateColumns = False
        UsersDataGridView.DataSource = myUsers.Tables("Users")

        headerCellStyle = New DataGridViewCellStyle
        headerCellStyle.BackColor = Color.IndianRed
        headerCellStyle.ForeColor = Color.White

        ' Row 0, the first user, is coloured and made read-only in every column except index 1,
        ' which stays editable.
        For columnCount = 0 To UsersDataGridView.ColumnCount - 1
            If columnCount <> 1 Then
                UsersDataGridView.Rows(0).Cells(columnCount).Style = headerCellStyle
                UsersDataGridView.Rows(0).Cells(columnCount).ReadOnly = True
            End If
        Next
    End Sub

    Private Sub UsersDataGridView_UserDeletingRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles UsersDataGridView.UserDeletingRow
        ' UCase makes the match case-insensitive on the first cell, so "ADMIN" or "Admin" is
        ' refused alike.
        If UCase(e.Row.Cells(0).Value) = UCase("admin") Then
            e.Cancel = True
            MessageBox.Show("Invalid delete")
        End If
    End Sub

    Private Sub UsersDataGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UsersDataGridView.KeyDown
        ' Mono's grid deletes the selected rows for the Delete key without raising UserDeletingRow: a refused row is unselected first
        For Each row As DataGridViewRow In UsersDataGridView.SelectedRows
            ' A fresh args object starts uncancelled, so for keys other than Delete each row stays
            ' selected.
            Dim deleting As New DataGridViewRowCancelEventArgs(row)
            If e.KeyCode = Keys.Delete Then UsersDataGridView_UserDeletingRow(sender, deleting)
            row.Selected = Not deleting.Cancel
        Next
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Mono's grid adds an empty row to the table each time its new row is entered and left
        For Each emptyRow As DataRow In myUsers.Tables("Users").Select("UserId IS NULL AND Password IS NULL AND QuestionEntry IS NULL AND QuestionModify IS NULL AND QuestionDelete IS NULL AND QPPrepare IS NULL")
            emptyRow.Delete()
        Next
        ' Rows loaded and left unedited add no changes, so closing after no edits leaves the file
        ' untouched.
        If myUsers.HasChanges Then
            myUsers.WriteXml(Application.StartupPath + "\Users.xml")
            MessageBox.Show("Users data saved")
        End If
    End Sub
End Class
