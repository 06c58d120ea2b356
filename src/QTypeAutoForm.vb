''' <summary>
''' Lets the user pick question types for a medium and subject, leaving the chosen ids in
''' QTypeSelected as a comma-separated string. Medium, Subject and QTypeSelected must be set before
''' the form loads, because loading reads them to fill and pre-check the list. Each row keeps its id
''' in a second subitem, which pre-checking and the start button both read.
''' </summary>
Public Class QTypeAutoForm

    Public QTypeSelected As String = ""
    Public Subject As String
    Public Medium As Integer
    Private Sub QPriorityAutoForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim QPriorityDt As DataTable = QuestionTypesClass.GetQuestionTypesBySubjects(Medium, Subject)

        For Each dRow As DataRow In QPriorityDt.Rows

            Dim i As ListViewItem = QTypeListView.Items.Add(dRow.Item("QuestionType"))
            i.SubItems.Add(dRow.Item("id"))

            ' An empty QTypeSelected means there is no earlier choice, so every type starts
            ' checked.
            If QTypeSelected = "" Then

                i.Checked = True

            End If

        Next

        If Not QTypeSelected = "" Then
            Dim sp() As String = QTypeSelected.Split(",")
            For Each d As String In sp
                ' An id finds its row through the hidden Id column;
                ' only the item whose id equals d is checked.
                For Each item As ListViewItem In QTypeListView.Items
                    If item.SubItems(1).Text = d Then
                        item.Checked = True
                    End If
                Next
            Next
        End If

    End Sub

    Private Sub btnStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStart.Click
        QTypeSelected = ""
        For Each lvitem As ListViewItem In QTypeListView.CheckedItems
            QTypeSelected = QTypeSelected & lvitem.SubItems(1).Text & ","
        Next
        ' Checked ids 3 and 7 give "3,7,", which is trimmed to "3,7". If nothing is checked, the
        ' string stays empty, and the next load then checks every type.
        If QTypeSelected.Length > 1 Then
            QTypeSelected = QTypeSelected.Substring(0, QTypeSelected.Length - 1)
        End If
        Me.Close()
    End Sub

    Private Sub SelectAllLinkLabel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SelectAllLinkLabel.LinkClicked
        ' The link's own text holds the toggle state.
        If SelectAllLinkLabel.Text = "Select All" Then
            SelectAllLinkLabel.Text = "Deselect All"
            For Each lvitem As ListViewItem In QTypeListView.Items
                lvitem.Checked = True
            Next
        Else
            SelectAllLinkLabel.Text = "Select All"
            For Each lvitem As ListViewItem In QTypeListView.Items
                lvitem.Checked = False
            Next
        End If
    End Sub
End Class
