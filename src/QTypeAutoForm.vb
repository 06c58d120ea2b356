Public Class QTypeAutoForm

    ''' <summary>
    ''' Comma-separated type ids, read on load and rewritten on OK.
    ''' </summary>
    Public QTypeSelected As String = ""
    Public Subject As String
    Public Medium As Integer
    Private Sub QPriorityAutoForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim QPriorityDt As DataTable = QuestionTypesClass.GetQuestionTypesBySubjects(Medium, Subject)

        For Each dRow As DataRow In QPriorityDt.Rows

            Dim i As ListViewItem = QTypeListView.Items.Add(dRow.Item("QuestionType"))
            i.SubItems.Add(dRow.Item("id"))

            If QTypeSelected = "" Then

                i.Checked = True

            End If

        Next

        If Not QTypeSelected = "" Then
            Dim sp() As String = QTypeSelected.Split(",")
            For Each d As String In sp
                ' Sub-items are searched too, so an id finds its row through the hidden Id column;
                ' the first item whose text begins with d is checked.
                Dim item As ListViewItem = QTypeListView.FindItemWithText(d, True, 0)
                If Not item Is Nothing Then
                    item.Checked = True
                End If
            Next
        End If

    End Sub

    Private Sub btnStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStart.Click
        QTypeSelected = ""
        For Each lvitem As ListViewItem In QTypeListView.CheckedItems
            QTypeSelected = QTypeSelected & lvitem.SubItems(1).Text & ","
        Next
        ' Drops the trailing comma, e.g. "3,7," becomes "3,7"; with nothing checked the result
        ' stays empty.
        If QTypeSelected.Length > 1 Then
            QTypeSelected = QTypeSelected.Substring(0, QTypeSelected.Length - 1)
        End If
        Me.Close()
    End Sub

    Private Sub SelectAllLinkLabel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SelectAllLinkLabel.LinkClicked
        ' The link text alone holds the toggle state, independent of which rows are checked.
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
