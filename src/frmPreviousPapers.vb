''' <summary>
''' Lets the user filter previous exam papers by medium, class and exam type, then open a paper's
''' Word document. On load, the medium and exam-type lists are filled, each with an extra "All"
''' entry of id 0, and the chosen medium fills the class list the same way. The Show button passes
''' the three selected ids to the paper query and binds the result to the grid.
''' </summary>
Public Class frmPreviousPapers
    Dim myPrevPapers As DataTable
    Private Sub frmPreviousPapers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtItems As DataTable
        Dim drRow As DataRow

        dtItems = Medium_MastClass.GetMediums
        drRow = dtItems.NewRow
        drRow("id") = 0
        drRow("medium") = "All"
        ' The "All" row is appended after the loaded rows, so it appears last; setting
        ' SelectedValue to 0 makes it the starting choice.
        dtItems.Rows.Add(drRow)
        MediumComboBox.DataSource = dtItems
        MediumComboBox.DisplayMember = "medium"
        MediumComboBox.ValueMember = "id"
        MediumComboBox.SelectedValue = 0
        ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so the handler is
        ' called directly to fill the class list for the initial medium.
        Call MediumComboBox_SelectionChangeCommitted(Nothing, Nothing)


        dtItems = ExamTypes_MastClass.GetExamTypes
        drRow = dtItems.NewRow
        drRow("id") = 0
        drRow("examName") = "All"
        dtItems.Rows.Add(drRow)
        ExamNameComboBox.DataSource = dtItems
        ExamNameComboBox.DisplayMember = "examName"
        ExamNameComboBox.ValueMember = "id"
        ExamNameComboBox.SelectedValue = 0

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim sFileName As String

        ' Row index -1 is the header, so header clicks are ignored; a click in column 6 uses the
        ' name in column 5, e.g. "P1" becomes the startup folder plus "\Previous\P1.doc".
        If e.ColumnIndex = 6 AndAlso e.RowIndex >= 0 Then
            sFileName = DataGridView1.Rows(e.RowIndex).Cells(5).Value.ToString
            If System.IO.File.Exists(Application.StartupPath + "\Previous\" + sFileName + ".doc") Then
                Call Open_Document(Application.StartupPath + "\Previous\" + sFileName + ".doc")
            Else
                Call MessageBox.Show("File not found", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub

    Private Sub MediumComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles MediumComboBox.SelectionChangeCommitted
        Dim dtTable As DataTable
        Dim drRow As DataRow

        ' The class list is reloaded for the chosen medium id, which is 0 when "All" is selected.
        dtTable = Class_MastClass.GetClasses(CInt(MediumComboBox.SelectedValue))
        drRow = dtTable.NewRow
        drRow("id") = 0
        drRow("ClassName") = "All"
        dtTable.Rows.Add(drRow)
        StandardComboBox.DataSource = dtTable
        StandardComboBox.DisplayMember = "ClassName"
        StandardComboBox.ValueMember = "id"
        StandardComboBox.SelectedValue = 0
    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        myPrevPapers = Previous_PapersClass.GetPreviousPapers(CInt(MediumComboBox.SelectedValue), CInt(StandardComboBox.SelectedValue), CInt(ExamNameComboBox.SelectedValue))
        ' Only the grid's predefined columns are shown, so the indexes 5 and 6 used by the click
        ' handler keep referring to those columns.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.ReadOnly = True
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = myPrevPapers
    End Sub
End Class
