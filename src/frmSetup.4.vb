Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Win32
Imports System.Data
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization
Imports System.Xml
Imports NETXP.Controls.Bars

Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the exam-type list each time the tab is activated, so rows added elsewhere appear.
    ''' Every exam type becomes one root node showing examName, with its id kept as a string in Tag
    ''' for later lookups.
    ''' </summary>
    Private Sub TP_ExamTypes_ActivatedTab(ByVal sender As Object, ByVal e As System.EventArgs) Handles TP_ExamTypes.ActivatedTab
        Dim RT As DataTable
        RT = ExamTypes_MastClass.GetExamTypes()
        ' Cleared first because the handler runs on every activation; without it each visit would
        ' append a second copy of the list.
        tvw_ExamTypes.Nodes.Clear()

        Dim Tnod As TreeNode
        For Each RW As DataRow In RT.Rows
            Tnod = tvw_ExamTypes.Nodes.Add(RW("examName"))
            Tnod.Tag = RW("id").ToString
        Next
    End Sub

    Private Sub RTB_ET_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' WriteSchema stores the table layout along with the rows, so a later read of
        ' ExamTypes.xml can rebuild the columns and their types without a separate schema.
        m_ExamTypes.WriteXml(Application.StartupPath & "\ExamTypes.xml", XmlWriteMode.WriteSchema)

    End Sub
    ''' <summary>
    ''' Rebuilds the whole curriculum tree from the data classes in five nested levels: medium,
    ''' standard (class), subject, chapter and topic (lesson). Each level's query takes the ids of
    ''' all its ancestors, so subjects are fetched for one medium and class pair and lessons for one
    ''' medium, class, subject and chapter. Every node stores its row id in Tag, which the menu
    ''' handlers convert back to integers, and its orderId in ToolTipText.
    ''' </summary>
    Private Sub FillMediumUnderList()
        Dim nod As TreeNode
        Dim subnod As TreeNode
        Dim topnodn As TreeNode
        Dim lessnod As TreeNode
        nod = Nothing
        subnod = Nothing
        topnodn = Nothing
        lessnod = Nothing
        TreeView1.Nodes.Clear()

        ' One counter shared by all levels gives every node a distinct key in depth-first order.
        ' The first medium is A1, its first class A2 and that class's first subject A3, so keys
        ' never repeat anywhere in the tree.
        Dim leveindx As Integer = 1
        For Each MediumRow As DataRow In Medium_MastClass.GetMediums().Rows
            nod = TreeView1.Nodes.Add("A" & leveindx, MediumRow("medium").ToString())
            nod.Tag = MediumRow("id").ToString()
            nod.ToolTipText = MediumRow("orderId").ToString
            leveindx = leveindx + 1
            For Each dr As DataRow In Class_MastClass.GetClasses(Convert.ToInt32(MediumRow("id"))).Rows
                subnod = nod.Nodes.Add("A" & leveindx, dr("ClassName").ToString())
                subnod.Tag = dr("id").ToString()
                subnod.ToolTipText = dr("orderId").ToString
                leveindx = leveindx + 1
                For Each sid As DataRow In Subject_MastClass.GetSubjects(Convert.ToInt32(MediumRow("id").ToString()), Convert.ToInt32(dr("id").ToString())).Rows
                    topnodn = subnod.Nodes.Add("A" & leveindx, sid("subjectName").ToString())
                    topnodn.Tag = sid("id").ToString()
                    topnodn.ToolTipText = sid("orderId").ToString
                    leveindx = leveindx + 1
                    For Each Cid As DataRow In Chapter_MastClass.GetChapters(Convert.ToInt32(MediumRow("id").ToString()), Convert.ToInt32(dr("id").ToString()), Convert.ToInt32(sid("id").ToString())).Rows
                        Dim CNode As TreeNode
                        CNode = topnodn.Nodes.Add("A" & leveindx, Cid("chapterName").ToString())
                        CNode.Tag = Cid("id").ToString()
                        CNode.ToolTipText = Cid("orderId").ToString
                        leveindx = leveindx + 1
                        For Each LID As DataRow In Lesson_MastClass.GetLessons(Convert.ToInt32(MediumRow("id").ToString()), Convert.ToInt32(dr("id").ToString()), Convert.ToInt32(sid("id").ToString()), Convert.ToInt32(Cid("id").ToString())).Rows
                            lessnod = CNode.Nodes.Add("A" & leveindx, LID("lessonName").ToString())
                            lessnod.Tag = LID("id").ToString()
                            lessnod.ToolTipText = LID("orderId").ToString
                            leveindx = leveindx + 1
                        Next
                    Next
                Next
            Next
        Next
        ' After a rebuild, m_TopNode still refers to a node of the discarded tree, so it is
        ' matched by key name instead. Because keys follow depth-first creation order, A7 again
        ' names the seventh node created. Find searches all levels, and the match is scrolled into
        ' view, put at the top and selected.
        If Not (m_TopNode Is Nothing) Then
            Dim LST As TreeNode() = TreeView1.Nodes.Find(m_TopNode.Name, True)
            For Each TN As TreeNode In LST
                TN.EnsureVisible()
                TreeView1.TopNode = TN
                TreeView1.SelectedNode = TN
            Next
        End If

    End Sub
    ''' <summary>
    ''' Loads the school record into the header fields, then builds the curriculum tree. A missing
    ''' record leaves the name and logo empty, but the tree is still filled.
    ''' </summary>
    Private Sub frmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim School As School_InfoClass_Properties = School_InfoClass.GetSchool()
        If Not (School Is Nothing) Then
            m_SchoolId = School.Id
            SchoolNameTextBox.Text = School.School_Name
            ' The logo is kept as a serialized Image object, not as raw image file bytes, so it is
            ' read back with BinaryFormatter. A null or zero-length array means no logo, and the
            ' picture box is left unchanged.
            Dim imageData As Byte() = School.Logo
            If Not (imageData Is Nothing) Then
                If (imageData.Length > 0) Then
                    Dim ms As New System.IO.MemoryStream(imageData, True)
                    Dim formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter() 'create a binary formatter needed to unstream the image
                    ' The binder assigned to the formatter takes part in resolving the types named
                    ' in the stream during Deserialize.
                    formatter.Binder = New MainScreen.SchoolLogoBinder()
                    Dim logoImage As Image
                    logoImage = (formatter.Deserialize(ms)) 'use the deserialize function of the formatter to create the image from memorystream
                    LogoPictureBox.Image = logoImage
                End If
            End If
        End If

        FillMediumUnderList()
    End Sub


    ''' <summary>
    ''' Adjusts the action links, context-menu items and move buttons to the depth of the node about
    ''' to be selected, so only actions for that level are offered. Depth is the number of segments
    ''' in FullPath split on the backslash separator: medium gives 1, standard 2, subject 3, chapter
    ''' 4 and topic 5. For example, a path of Medium\Standard\Subject splits into three parts and
    ''' enables "Add Chapter" plus delete and edit for the subject.
    ''' </summary>
    Private Sub TreeView1_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeSelect
        Dim Select_Path As String = e.Node.FullPath
        Dim Levels() As String
        Levels = Split(Select_Path, "\")


        ' At medium level, children can be added, but the medium itself is neither edited nor
        ' deleted here, so only the add link and add items are shown.
        If Levels.Length = 1 Then
            llblSchConfigAdd.Text = "Add Standard"
            llblSch_ConfigDel.Visible = False
            llblSch_ConfigEdit.Visible = False
            llblSchConfigAdd.Visible = True
            MenuItem2.Visible = True
            mnuStandard.Visible = True
            mnuSubject.Visible = False
            mnuChapter.Visible = False
            mnuLesson.Visible = False
            mnuStandardDel.Visible = False
            mnuSubjectDel.Visible = False
            mnuChapterDel.Visible = False
            mnuTopicDel.Visible = False
            mnuStandardEdit.Visible = False
            mnuSubjectEdit.Visible = False
            mnuChapterEdit.Visible = False
            mnuTopicEdit.Visible = False
            MoveUpButton.Visible = True
            MoveDownButton.Visible = True
        ElseIf Levels.Length = 2 Then
            llblSchConfigAdd.Text = "Add Subject"
            llblSch_ConfigDel.Text = "Delete Standard"
            llblSch_ConfigEdit.Text = "Edit Standard"
            llblSch_ConfigEdit.Visible = True
            llblSch_ConfigDel.Visible = True
            llblSchConfigAdd.Visible = True
            mnuStandard.Visible = False
            mnuSubject.Visible = True
            mnuChapter.Visible = False
            mnuLesson.Visible = False
            mnuStandardDel.Visible = True
            mnuSubjectDel.Visible = False
            mnuChapterDel.Visible = False
            mnuTopicDel.Visible = False
            mnuStandardEdit.Visible = True
            mnuSubjectEdit.Visible = False
            mnuChapterEdit.Visible = False
            mnuTopicEdit.Visible = False
            MenuItem2.Visible = False
            MoveUpButton.Visible = True
            MoveDownButton.Visible = True
        ElseIf Levels.Length = 3 Then
            llblSchConfigAdd.Text = "Add Chapter"
            llblSch_ConfigDel.Text = "Delete Subject"
            llblSch_ConfigEdit.Text = "Edit Subject"
            llblSch_ConfigEdit.Visible = True
            llblSch_ConfigDel.Visible = True
            llblSchConfigAdd.Visible = True
            mnuStandard.Visible = False
            mnuSubject.Visible = False
            mnuChapter.Visible = True
            mnuLesson.Visible = False
            mnuStandardDel.Visible = False
            mnuSubjectDel.Visible = True
            mnuChapterDel.Visible = False
            mnuTopicDel.Visible = False
            mnuStandardEdit.Visible = False
            mnuSubjectEdit.Visible = True
            mnuChapterEdit.Visible = False
            mnuTopicEdit.Visible = False
            MenuItem2.Visible = False
            MoveUpButton.Visible = True
            MoveDownButton.Visible = True
        ElseIf Levels.Length = 4 Then
            llblSchConfigAdd.Text = "Add Topic"
            llblSch_ConfigDel.Text = "Delete Chapter"
            llblSch_ConfigEdit.Text = "Edit Chapter"
            llblSch_ConfigEdit.Visible = True
            llblSch_ConfigDel.Visible = True
            llblSchConfigAdd.Visible = True
            mnuStandard.Visible = False
            mnuSubject.Visible = False
            mnuChapter.Visible = False
            mnuLesson.Visible = True
            mnuStandardDel.Visible = False
            mnuSubjectDel.Visible = False
            mnuChapterDel.Visible = True
            mnuTopicDel.Visible = False
            mnuStandardEdit.Visible = False
            mnuSubjectEdit.Visible = False
            mnuChapterEdit.Visible = True
            mnuTopicEdit.Visible = False
            MenuItem2.Visible = False
            MoveUpButton.Visible = True
            MoveDownButton.Visible = True
        ElseIf Levels.Length = 5 Then
            llblSch_ConfigDel.Text = "Delete Topic"
            llblSch_ConfigEdit.Text = "Edit Topic"
            llblSch_ConfigEdit.Visible = True
            llblSchConfigAdd.Visible = False
            llblSch_ConfigDel.Visible = True
            mnuStandard.Visible = False
            mnuSubject.Visible = False
            mnuChapter.Visible = False
            mnuLesson.Visible = False
            mnuStandardDel.Visible = False
            mnuSubjectDel.Visible = False
            mnuChapterDel.Visible = False
            mnuTopicDel.Visible = True
            mnuStandardEdit.Visible = False
            mnuSubjectEdit.Visible = False
            mnuChapterEdit.Visible = False
            mnuTopicEdit.Visible = True
            MenuItem2.Visible = False
            MoveUpButton.Visible = True
            MoveDownButton.Visible = True
        Else
            llblSchConfigAdd.Visible = False
            llblSch_ConfigDel.Visible = False
            llblSch_ConfigEdit.Visible = False
            mnuStandard.Visible = False
            mnuSubject.Visible = False
            mnuChapter.Visible = False
            mnuLesson.Visible = False
            mnuStandardDel.Visible = False
            mnuSubjectDel.Visible = False
            mnuChapterDel.Visible = False
            mnuTopicDel.Visible = False
            mnuStandardEdit.Visible = False
            mnuSubjectEdit.Visible = False
            mnuChapterEdit.Visible = False
            mnuTopicEdit.Visible = False
            MenuItem2.Visible = False
            MoveUpButton.Visible = False
            MoveDownButton.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Adds a standard under the selected medium node, whose Tag holds the medium id. An empty
    ''' answer, which InputBox also returns when the user cancels, ends without saving. A positive
    ''' result from Insert counts as success; zero or less is reported as a duplicate name.
    ''' </summary>
    Private Sub mnuStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStandard.Click

        Dim strEnterName As String = InputBox("Enter Standard Name")
        If (strEnterName = "") Then Exit Sub
        Dim CLS As New Class_MastClass_Properties
        CLS.ClassName = strEnterName
        CLS.MediumId = Convert.ToInt32(TreeView1.SelectedNode.Tag)

        Dim RV As Integer
        RV = Class_MastClass.Insert(CLS)
        If RV > 0 Then
            ' Remembered before the full rebuild so FillMediumUnderList can select the same
            ' position again afterwards.
            m_TopNode = TreeView1.SelectedNode
            MessageBox.Show("Standard information saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call FillMediumUnderList()
        Else
            MessageBox.Show("Standard already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Runs with a standard node selected; its Parent is the medium, which gives the two ids the
    ''' subject dialog needs. Only when the dialog returns OK is the selected node's subtree
    ''' rebuilt, with subjects, chapters and lessons loaded again, leaving the rest of the tree
    ''' untouched.
    ''' </summary>
    Private Sub mnuSubject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSubject.Click
        Dim MId As Integer = CInt(TreeView1.SelectedNode.Parent.Tag)
        Dim CId As Integer = CInt(TreeView1.SelectedNode.Tag)
        Dim Subj As New Multi_SubjectsForm
        Subj.MediumId = MId
        Subj.ClassId = CId

        If Subj.ShowDialog = DialogResult.OK Then
            m_TopNode = TreeView1.SelectedNode
            m_TopNode.Nodes.Clear()
            ' Keys here count from A1 again within this subtree, with one counter shared across
            ' the three levels.
            Dim indx As Integer = 1
            Dim nod As TreeNode
            Dim nod1 As TreeNode
            Dim nod2 As TreeNode
            nod = Nothing
            nod1 = Nothing
            nod2 = Nothing
            For Each dr As DataRow In Subject_MastClass.GetSubjects(MId, CId).Rows
                nod = m_TopNode.Nodes.Add("A" & indx, dr("subjectName").ToString)
                nod.Tag = dr("id").ToString
                nod.ToolTipText = dr("orderId").ToString
                indx = indx + 1
                For Each dr1 As DataRow In Chapter_MastClass.GetChapters(MId, CId, Convert.ToInt32(dr("id").ToString)).Rows
                    nod1 = nod.Nodes.Add("A" & indx, dr1("chapterName").ToString)
                    nod1.Tag = dr1("id").ToString
                    nod1.ToolTipText = dr1("orderId").ToString
                    indx = indx + 1
                    For Each dr2 As DataRow In Lesson_MastClass.GetLessons(MId, CId, Convert.ToInt32(dr("id").ToString), Convert.ToInt32(dr1("id").ToString)).Rows
                        nod2 = nod1.Nodes.Add("A" & indx, dr2("lessonName").ToString())
                        nod2.Tag = dr2("id").ToString()
                        nod2.ToolTipText = dr2("orderId").ToString
                        indx = indx + 1
                    Next
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs with a subject node selected, so the medium and class ids are read from the grandparent
    ''' and parent. After OK from the chapter dialog, only that subject's chapters and their lessons
    ''' are reloaded under the selected node.
    ''' </summary>
    Private Sub mnuChapter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChapter.Click
        Dim MId As Integer = CInt(TreeView1.SelectedNode.Parent.Parent.Tag)
        Dim CId As Integer = CInt(TreeView1.SelectedNode.Parent.Tag)
        Dim SId As Integer = CInt(TreeView1.SelectedNode.Tag)
        Dim Chaps As New Multi_ChaptersForm
        Chaps.MediumId = MId
        Chaps.ClassId = CId
        Chaps.SubjId = SId
        If Chaps.ShowDialog = DialogResult.OK Then
            m_TopNode = TreeView1.SelectedNode
            m_TopNode.Nodes.Clear()
            Dim Indx As Integer = 1
            Dim NOD1, NOD2 As TreeNode
            NOD1 = Nothing
            NOD2 = Nothing
            For Each ChapterRow As DataRow In Chapter_MastClass.GetChapters(MId, CId, SId).Rows
                NOD1 = m_TopNode.Nodes.Add("A" & Indx, ChapterRow("chapterName").ToString())
                NOD1.Tag = ChapterRow("id").ToString()
                NOD1.ToolTipText = ChapterRow("orderId").ToString
                ' Lesson keys use the current Indx before it advances. Starting from 1, the first
                ' chapter and its first lesson both get A1, a second lesson gets A2, and the next
                ' chapter gets A3, because Indx rises once per lesson and once more per chapter.
                For Each dr As DataRow In Lesson_MastClass.GetLessons(MId, CId, SId, Convert.ToInt32(ChapterRow("id"))).Rows
                    NOD2 = NOD1.Nodes.Add("A" & Indx, dr("lessonName").ToString())
                    NOD2.Tag = dr("id").ToString()
                    NOD2.ToolTipText = dr("orderId").ToString()
                    Indx = Indx + 1
                Next
                Indx = Indx + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the standard whose id is in the selected node's Tag. A positive
    ''' result removes the node from the tree directly instead of rebuilding; any other result is
    ''' reported as the standard still having subjects.
    ''' </summary>
    Private Sub mnuStandardDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStandardDel.Click
        If MessageBox.Show("Are you sure you want to delete?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            Dim Di As Integer = CInt(TreeView1.SelectedNode.Tag)
            Dim RV As Integer
            RV = Class_MastClass.Delete(Di)
            If RV > 0 Then
                MessageBox.Show("Standard information deleted")
                TreeView1.SelectedNode.Remove()
                ' Cleared because the remembered node no longer exists and must not be searched
                ' for on the next rebuild.
                m_TopNode = Nothing
            Else
                MessageBox.Show("First remove subjects")

            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns a string into an XPath 1.0 literal, which has no escape for quotes. Text without an
    ''' apostrophe goes in single quotes. Text with an apostrophe but no double quote goes in double
    ''' quotes, so it's becomes "it's". Text with both is split at each apostrophe and joined with
    ''' concat, so a'b"c becomes concat('a', "'", 'b"c').
    ''' </summary>
    Private Shared Function XPathLiteral(ByVal Value As String) As String
        If Value Is Nothing Then Value = ""
        If Not Value.Contains("'") Then Return "'" & Value & "'"
        If Not Value.Contains(Chr(34)) Then Return Chr(34) & Value & Chr(34)
        Return "concat('" & Value.Replace("'", "', " & Chr(34) & "'" & Chr(34) & ", '") & "')"
    End Function

    ''' <summary>
    ''' Removes every SectionData entry in Sections.xml whose Board, Standard and Subject children
    ''' all match, with each value quoted through XPathLiteral. RemoveAll only empties the matching
    ''' elements and leaves empty SectionData tags behind. So after the first save, the document is
    ''' rebuilt from the remaining entries and saved again.
    ''' </summary>
    Private Sub DeleteNodeForSubject(ByVal Board As String, ByVal Standard As String, ByVal Subject As String)
        Dim Part As String = PartsComboBox.Text

        Dim Doc As XmlDocument = New XmlDocument


        Doc.Load(Application.StartupPath + "\Sections.xml")

        Dim Bool As Boolean = False

        ' Each bracketed predicate must hold, so an entry matches only when all three child values
        ' equal the arguments.
        For Each nod As XmlNode In Doc.SelectNodes("Section_Configure/SectionData[Board=" & XPathLiteral(Board) & "][Standard=" & XPathLiteral(Standard) & "][Subject=" & XPathLiteral(Subject) & "]")
            nod.RemoveAll()
        Next

        Doc.Save(Application.StartupPath + "\Sections.xml")

        Dim xmlstr As String = "<?xml version=" + Chr(34) + "1.0" + Chr(34) + " encoding=" + Chr(34) + "utf-8" + Chr(34) + " ?>"
        xmlstr += "<Section_Configure>"

        Dim ValueString As String
        ValueString = ""
        ' For each entry, the reader's first Read moves onto the SectionData element, and
        ' ReadInnerXml returns its content and moves past it, which ends the loop. An emptied
        ' entry yields an empty string and is dropped, so only filled entries are written back.
        For Each ND As XmlNode In Doc.SelectNodes("Section_Configure/SectionData")
            Dim nodereader As New XmlNodeReader(ND)
            Do While (nodereader.Read)
                ValueString = nodereader.ReadInnerXml
                If Not (ValueString = "") Then
                    xmlstr = xmlstr + "<SectionData>" + ValueString + "</SectionData>"
                End If
            Loop
        Next
        xmlstr = xmlstr + "</Section_Configure>"

        ' Loading the built string into a new document also checks that it is well-formed XML
        ' before it replaces the file.
        Doc = New XmlDocument
        Doc.LoadXml(xmlstr)
        Doc.Save(Application.StartupPath + "\Sections.xml")

    End Sub

    ''' <summary>
    ''' Same pattern for a subject: a positive result removes the node, and any other result is
    ''' reported as chapters still being attached.
    ''' </summary>
    Private Sub mnuSubjectDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSubjectDel.Click
        If MessageBox.Show("Are you sure you want to delete?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            Dim Di As Integer = CInt(TreeView1.SelectedNode.Tag)
            Dim RV As Integer
            RV = Subject_MastClass.Delete(Di)
            If RV > 0 Then
                m_TopNode = Nothing
                MessageBox.Show("Subject information deleted")
                TreeView1.SelectedNode.Remove()
            Else
                MessageBox.Show("First remove chapters")

            End If
        End If
    End Sub


    ''' <summary>
    ''' Deletes every file and subfolder inside DirPath but leaves DirPath itself. Each subfolder is
    ''' emptied by the recursive call first, because Directory.Delete without the recursive flag
    ''' fails on a folder that still has content. A path that does not exist is ignored.
    ''' </summary>
    Private Sub DeleteFiles(ByVal DirPath As String)


        If IO.Directory.Exists(DirPath) Then
            Dim strFiles() As String = IO.Directory.GetFiles(DirPath)

            Dim stfile As String
            For Each stfile In strFiles
                IO.File.Delete(stfile)
            Next

            Dim strDirs() As String = IO.Directory.GetDirectories(DirPath)
            Dim stDir As String
            For Each stDir In strDirs
                DeleteFiles(stDir)
                IO.Directory.Delete(stDir)
            Next
        End If
    End Sub


    ''' <summary>
    ''' Same pattern for a chapter: a positive result removes the node and clears m_TopNode, and any
    ''' other result is reported as lessons still being attached.
    ''' </summary>
    Private Sub mnuChapterDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChapterDel.Click
        If MessageBox.Show("Are you sure you want to delete?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            Dim Di As Integer = CInt(TreeView1.SelectedNode.Tag)
            Dim RV As Integer

            RV = Chapter_MastClass.Delete(Di)
            If RV > 0 Then
                m_TopNode = Nothing
                MessageBox.Show("Chapter information deleted")
                TreeView1.SelectedNode.Remove()
            Else
                MessageBox.Show("First remove lessons")

            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for a topic: a positive result removes the node, and any other result is
    ''' reported as questions still being attached.
    ''' </summary>
    Private Sub mnuTopicDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopicDel.Click
        If MessageBox.Show("Are you sure you want to delete?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            Dim Di As Integer = CInt(TreeView1.SelectedNode.Tag)
            Dim RV As Integer

            RV = Lesson_MastClass.Delete(Di)
            If RV > 0 Then
                m_TopNode = Nothing
                MessageBox.Show("Topic information deleted")
                TreeView1.SelectedNode.Remove()
            Else
                MessageBox.Show("First remove questions")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Binds the medium list to the question-type combo box each time the tab opens. Setting
    ''' SelectedIndex to -1 afterwards clears the first item that data binding selects, so no medium
    ''' is chosen until the user picks one.
    ''' </summary>
    Private Sub TP_QuestionTypes_ActivatedTab(ByVal sender As Object, ByVal e As System.EventArgs) Handles TP_QuestionTypes.ActivatedTab
        Dim DT As DataTable
        DT = Medium_MastClass.GetMediums()
        QTMediumComboBox.DataSource = DT
        QTMediumComboBox.DisplayMember = "medium"
        QTMediumComboBox.ValueMember = "id"
        QTMediumComboBox.SelectedIndex = -1
    End Sub

    Private Sub RenleLiaToolBarButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Clears the section tree and rebinds the medium and exam-type lists, each left with no
    ''' selection. Binding and the reset to -1 can raise SelectedIndexChanged on MediumSecComboBox,
    ''' which runs Sections_Subjects.
    ''' </summary>
    Private Sub TP_Sections_ActivatedTab(ByVal sender As Object, ByVal e As System.EventArgs) Handles TP_Sections.ActivatedTab
        Dim DT, DT2 As DataTable
        tvw_GivenSections.Nodes.Clear()

        DT = Medium_MastClass.GetMediums()
        MediumSecComboBox.DataSource = DT
        MediumSecComboBox.DisplayMember = "medium"
        MediumSecComboBox.ValueMember = "id"
        MediumSecComboBox.SelectedIndex = -1


        DT2 = ExamTypes_MastClass.GetExamTypes()
        ExamNameComboBox.DataSource = DT2
        ExamNameComboBox.DisplayMember = "examName"
        ExamNameComboBox.ValueMember = "id"
        ExamNameComboBox.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Refreshes the section subject data whenever the chosen medium changes, including changes
    ''' caused by rebinding when the sections tab is activated.
    ''' </summary>
    Private Sub cmbSecBoard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediumSecComboBox.SelectedIndexChanged
        Call Sections_Subjects()
    End Sub


End Class
