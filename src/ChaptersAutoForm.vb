''' <summary>
''' Lets the user pick chapters and topics from a tree, move the checked topics into a grid bound to
''' TopicsSelectedData, and enter a question count for each topic. The caller sets Medium, Standard,
''' Subject, TotalQuestions and optionally ReturnQuery before the form loads, and reads the
''' selection strings back after it closes. The load event rebuilds earlier choices from
''' ReturnQuery. The start button closes the form only when the entered counts add up exactly to
''' TotalQuestions. Checking a chapter checks or unchecks its topics only while FormLoad is False.
''' </summary>
Public Class ChaptersAutoForm

    Public ChaptersSelected As String = ""
    Public TopicsSelected As String = ""
    Public Subject As String
    Public Standard As Integer
    Public Medium As Integer
    Public FormLoad As Boolean
    Public TopicsSelectedData As DataTable
    Public TotalQuestions As Integer
    Private NewRow As DataRow
    ''' <summary>
    ''' Holds entries of the form "chapterId,topicId,count#". On load it supplies the earlier
    ''' selection, and btnStart_Click rebuilds it.
    ''' </summary>
    Public ReturnQuery As String = ""
    Public ReturnQueryNoQuestions As String = ""
    ''' <summary>
    ''' Assigned the lessons of the chapter being loaded. Inside the load event, the local array of
    ''' the same name hides it only within the If block.
    ''' </summary>
    Private myTopics As DataTable

    ''' <summary>
    ''' Builds the grid's table first, so earlier rows exist before the tree is filled. Then, as
    ''' each topic node is added, any row whose TopicId matches gets its name and available count
    ''' filled in, and the node is checked.
    ''' </summary>
    Private Sub QPriorityAutoForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        TopicsSelectedData = New DataTable
        TopicsSelectedData.Columns.Add("TopicId", GetType(Int32))
        TopicsSelectedData.Columns.Add("ChapterId", GetType(Int32))
        TopicsSelectedData.Columns.Add("TopicName", GetType(String))
        TopicsSelectedData.Columns.Add("AvailableQuestions", GetType(Integer))
        TopicsSelectedData.Columns.Add("NoofQuestions", GetType(Integer))
        TopicsDataGridView.AutoGenerateColumns = False
        TopicsDataGridView.DataSource = TopicsSelectedData
        If ReturnQuery <> "" Then
            Dim myTopics As String() = ReturnQuery.Split("#")
            Dim MyDetails As String()
            For Each strChapterTopic In myTopics
                If strChapterTopic <> "" Then
                    MyDetails = strChapterTopic.Split(",")
                    NewRow = TopicsSelectedData.NewRow
                    NewRow("ChapterId") = MyDetails(0)
                    NewRow("TopicId") = MyDetails(1)
                    ' For example, "3,12,5#3,14#" gives two rows. The first has NoofQuestions 5,
                    ' while the second has only two parts and keeps DBNull.
                    If MyDetails.Length = 3 Then
                        NewRow("NoofQuestions") = MyDetails(2)
                    End If
                    TopicsSelectedData.Rows.Add(NewRow)
                End If
            Next
        End If

        SectionQuestionsTextBox.Text = TotalQuestions
        Dim Chapters As DataTable
        Chapters = Chapter_MastClass.GetChapters(Medium, Standard, Subject)
        Dim MyNode As TreeNode
        Dim ChildNode As TreeNode

        For Each Chapter As DataRow In Chapters.Rows
            MyNode = ChaptersTreeView.Nodes.Add(Chapter("chapterName"))
            MyNode.Tag = Chapter("id")
            myTopics = Lesson_MastClass.GetLessons_QNos(Medium, Standard, Chapter("subjectId"), Chapter("id"))
            For Each Topic As DataRow In myTopics.Rows
                ChildNode = MyNode.Nodes.Add(Topic("lessonName"))
                ChildNode.Tag = Topic("id")
                ChildNode.ToolTipText = Topic("NoofQuestions")
                Dim RowsSelected() As DataRow
                RowsSelected = TopicsSelectedData.Select("TopicId=" & Topic("id") & "")
                If RowsSelected.Length > 0 Then
                    RowsSelected(0)("TopicName") = Topic("lessonName")
                    RowsSelected(0)("AvailableQuestions") = Topic("NoofQuestions")
                    ' Checking a topic raises AfterCheck, but a topic node has no children, so
                    ' nothing cascades.
                    ChildNode.Checked = True
                End If
            Next
        Next
        ' Reset after loading, so later chapter checks always cascade to their topics.
        FormLoad = False
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' CheckNoofQuestions returns True whenever the total differs. With TotalQuestions 10 and
        ' counts summing to 7, the form stays open and no output is changed.
        If CheckNoofQuestions() = True Then Exit Sub
        ChaptersSelected = ""
        TopicsSelected = ""
        For Each MyNode As TreeNode In ChaptersTreeView.Nodes
            If MyNode.Checked = True Then
                ChaptersSelected = ChaptersSelected & MyNode.Tag & ","
            End If
            For Each ChildNode As TreeNode In MyNode.Nodes
                If ChildNode.Checked = True Then
                    TopicsSelected = TopicsSelected & ChildNode.Tag & ","
                End If
            Next
        Next
        ' Removes the trailing comma, so "4,7," becomes "4,7". An empty result is left empty.
        If ChaptersSelected.Length > 1 Then
            ChaptersSelected = ChaptersSelected.Substring(0, ChaptersSelected.Length - 1)
        End If
        If TopicsSelected.Length > 1 Then
            TopicsSelected = TopicsSelected.Substring(0, TopicsSelected.Length - 1)
        End If
        ReturnQuery = ""
        ReturnQueryNoQuestions = ""
        For Each TopicRow As DataRow In TopicsSelectedData.Rows
            ' Rows with no count entered are left out of both return strings.
            If Not IsDBNull(TopicRow("NoofQuestions")) Then
                ReturnQuery = ReturnQuery & TopicRow("ChapterId") & "," & TopicRow("TopicId") & "," & TopicRow("NoofQuestions") & "#"
                ReturnQueryNoQuestions = ReturnQueryNoQuestions & TopicRow("ChapterId") & "," & TopicRow("TopicId") & "#"
            End If
        Next
        Me.Close()

    End Sub

    ''' <summary>
    ''' Toggles on the label's own text. Each chapter check then cascades to its topics through
    ''' AfterCheck.
    ''' </summary>
    Private Sub SelectAllLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SelectAllLinkLabel.LinkClicked
        If SelectAllLinkLabel.Text = "Select All" Then
            SelectAllLinkLabel.Text = "Deselect All"
            For Each MyNode As TreeNode In ChaptersTreeView.Nodes
                MyNode.Checked = True
            Next
        Else
            SelectAllLinkLabel.Text = "Select All"
            For Each MyNode As TreeNode In ChaptersTreeView.Nodes
                MyNode.Checked = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Setting a child's Checked raises this event again for that child. Because a topic has no
    ''' nodes, the recursion stops after one level.
    ''' </summary>
    Private Sub ChaptersTreeView_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles ChaptersTreeView.AfterCheck
        If Not Me.FormLoad Then
            If e.Node.Nodes.Count > 0 Then
                For Each ChildNode As TreeNode In e.Node.Nodes
                    If e.Node.Checked = True Then
                        ChildNode.Checked = True
                    Else
                        ChildNode.Checked = False
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clears the table before rebuilding it from the checked topics, so counts typed in earlier
    ''' are lost. The chapter id comes from the parent node's Tag. The available count is the
    ''' tooltip text, converted into the Integer column.
    ''' </summary>
    Private Sub MoveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveButton.Click
        TopicsSelectedData.Rows.Clear()
        For Each MyNode As TreeNode In ChaptersTreeView.Nodes
            For Each ChildNode As TreeNode In MyNode.Nodes
                If ChildNode.Checked = True Then
                    NewRow = TopicsSelectedData.NewRow
                    NewRow("ChapterId") = MyNode.Tag
                    NewRow("TopicId") = ChildNode.Tag
                    NewRow("TopicName") = ChildNode.Text
                    NewRow("AvailableQuestions") = ChildNode.ToolTipText
                    TopicsSelectedData.Rows.Add(NewRow)
                End If
            Next
        Next
    End Sub

    Private Sub TopicsDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TopicsDataGridView.CellEndEdit
        CheckNoofQuestions()
    End Sub

    ''' <summary>
    ''' Sums the NoofQuestions cells and skips DBNull values. It returns False only on an exact
    ''' match with TotalQuestions: counts of 4 and 6 against 10 pass, while 4 and 7 fail.
    ''' </summary>
    Private Function CheckNoofQuestions() As Boolean
        Dim TotalNoOfQuestions As Integer = 0
        For Each DataGridViewRow As DataGridViewRow In TopicsDataGridView.Rows
            If Not IsDBNull(DataGridViewRow.Cells("NoofQuestions").Value) Then
                TotalNoOfQuestions += DataGridViewRow.Cells("NoofQuestions").Value
            End If
        Next
        If TotalNoOfQuestions > TotalQuestions Then
            Return True
        ElseIf TotalNoOfQuestions = TotalQuestions Then
            Return False
        Else
            Return True
        End If
    End Function
End Class
