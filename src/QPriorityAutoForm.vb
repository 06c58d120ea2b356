''' <summary>
''' Lists every question priority with a checkbox and keeps the user's choice in QPrioritySelected
''' as a comma-separated list of ids. Load fills the list from
''' QuestionPriorityClass.GetQuestionPriorities, keeps each id in the second column, and then
''' re-checks the ids of an earlier selection. Start writes the checked ids back and closes the
''' form. An empty QPrioritySelected means there is no earlier choice, so every row starts checked.
''' </summary>
Public Class QPriorityAutoForm
    Public QPrioritySelected As String = ""
    Private Sub QPriorityAutoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim QPriorityDataTable As DataTable
        QPriorityDataTable = QuestionPriorityClass.GetQuestionPriorities
        For Each QPriorityDataRow As DataRow In QPriorityDataTable.Rows
            Dim lvitem As ListViewItem = QPriorityListView.Items.Add(QPriorityDataRow("QPriority"))
            lvitem.SubItems.Add(QPriorityDataRow("id"))
            If QPrioritySelected = "" Then
                lvitem.Checked = True
            End If
        Next

        If QPrioritySelected <> "" Then
            Dim QPrioritysSplited() As String = QPrioritySelected.Split(","c)
            For Each Priority As String In QPrioritysSplited
                ' A stored id finds its row through an exact match on the Id column.
                Dim PriorityFind As ListViewItem = Nothing
                For Each lvSearch As ListViewItem In QPriorityListView.Items
                    If lvSearch.SubItems(1).Text = Priority Then
                        PriorityFind = lvSearch
                        Exit For
                    End If
                Next
                ' An id with no matching row is skipped rather than causing a failure.
                If PriorityFind IsNot Nothing Then
                    PriorityFind.Checked = True
                End If
            Next
        End If
    End Sub
    Private Sub btnStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStart.Click
        QPrioritySelected = ""
        For Each lv As ListViewItem In QPriorityListView.CheckedItems
            QPrioritySelected = QPrioritySelected & lv.SubItems(1).Text & ","
        Next
        ' Each checked id adds a trailing comma, which is cut off here: ids 2 and 5 build "2,5,"
        ' and end as "2,5". If nothing is checked, the value stays empty, so the next load checks
        ' every row.
        If QPrioritySelected.Length > 1 Then
            QPrioritySelected = QPrioritySelected.Substring(0, QPrioritySelected.Length - 1)
        End If
        Me.Close()
    End Sub
    Private Sub SelectAllLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SelectAllLinkLabel.LinkClicked
        ' The link text doubles as the toggle state and switches between the two labels on each
        ' click.
        If SelectAllLinkLabel.Text = "Select All" Then
            SelectAllLinkLabel.Text = "Deselect All"
            For Each lvItem As ListViewItem In QPriorityListView.Items
                lvItem.Checked = True
            Next
        Else
            SelectAllLinkLabel.Text = "Select All"
            For Each lvItem As ListViewItem In QPriorityListView.Items
                lvItem.Checked = False
            Next
        End If
    End Sub
End Class
