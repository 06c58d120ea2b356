' Handles the setup screen's events: deleting question types, changing the admin login kept in a
' local text file, appending academic years to an XML file, saving the school name and logo, and
' keeping the category, standard, subject, chapter and topic tree in TreeView1. Link labels on
' several tabs pass their clicks to the menu handlers, so links and menus share one add, edit or
' delete path. Tree nodes keep a record id in Tag. Nodes in the main tree also keep their sort
' order in ToolTipText, and the move, edit and reload handlers read and write both. Node depth,
' counted from the segments of FullPath, decides which data class receives a reorder.
Imports QuestionBank.mod_Classes
Imports System.IO
Imports System.Xml
Imports System.Data.SqlClient
Imports System.Runtime.Serialization.Formatters.Binary
Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

#Region " QuestionTypes Events "

    ''' <summary>
    ''' Deletes the question type on the selected node after a Yes. Tag holds "id,AnswerType", as
    ''' built in SubjectComboBox_SelectionChangeCommitted, so the id is the first comma-separated
    ''' part: a Tag of "7,2" gives QSID 7. The node is removed only when Delete returns more than
    ''' zero. Any other result leaves the tree as it is and shows nothing.
    ''' </summary>
    Private Sub mnuQuestionTypesDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuestionTypesDelete.Click
        If tvw_QuestionTypes.SelectedNode Is Nothing Then
            MessageBox.Show("Invalid Selection", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If MessageBox.Show("Are you sure you want to delete", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            Dim qv = tvw_QuestionTypes.SelectedNode.Tag.ToString()
            Dim qTemp = qv.Split(",")
            ' The string part is converted implicitly to Int32, so a first part that is not
            ' numeric throws here.
            Dim QSID As Int32 = qTemp(0)
            If QuestionTypesClass.Delete(QSID) > 0 Then
                tvw_QuestionTypes.SelectedNode.Remove()
                MessageBox.Show("Question Type deleted", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub optPartA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub optPartB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub optBoth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

#End Region

#Region "Admin"

    ''' <summary>
    ''' Changes the admin user name and password. It first reads the stored pair from
    ''' Information.ixrelin, then checks the typed old values against it, and only then overwrites
    ''' the file with the new pair. The path is relative, so the file is resolved against the
    ''' current directory.
    ''' </summary>
    Private Sub btnAdminSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdminSave.Click
        Dim UN As String = ""
        Dim Pass As String = ""
        ' FileMode.Open needs the file to exist. This open is outside the Try, so a missing file
        ' raises its exception here rather than in the Catch below.
        Dim obj As New FileStream("Information.ixrelin", FileMode.Open)
        Dim objstr As New StreamReader(obj)
        ' Each pass reads two lines, so when the file holds several pairs the last pair wins. With
        ' an odd line count, ReadLine returns Nothing for Pass, and the StartsWith call below
        ' throws into the Catch.
        While objstr.Peek > -1
            UN = objstr.ReadLine
            Pass = objstr.ReadLine
        End While
        objstr.Close()
        obj.Close()
        Try
            ' Stored values go through Enc_Dec_String without the flag here, and with True when
            ' the new values are written below.
            ' The lines written below carry UID: and PWD: in front.
            If UN.StartsWith("UID:") Then UN = UN.Substring(4)
            If Pass.StartsWith("PWD:") Then Pass = Pass.Substring(4)
            ' After decoding, the stored values are compared with the old values as typed.
            UN = Mod_Encrypt.Enc_Dec_String(UN)
            Pass = Mod_Encrypt.Enc_Dec_String(Pass)
            ' The user name is checked before the password, so a wrong user name reports only that
            ' and stops.
            If txtOldUserName.Text <> UN Then
                MessageBox.Show("Invalid Old UserName")
                Exit Sub
            ElseIf txtOldPassword.Text <> Pass Then
                MessageBox.Show("Invalid Old Password")
                Exit Sub
            End If
            ' Whatever is typed is encoded and written, including empty text.
            UN = Mod_Encrypt.Enc_Dec_String(txtNewUserName.Text, True)
            Pass = Mod_Encrypt.Enc_Dec_String(txtNewPassword.Text, True)
            ' FileMode.Create truncates the file, so afterwards it holds exactly the two new
            ' prefixed lines. The read loop above then takes those lines as the pair on the next
            ' save.
            obj = New FileStream("Information.ixrelin", FileMode.Create)
            Dim objstrwrt As New StreamWriter(obj)
            objstrwrt.WriteLine("UID:" & UN)
            objstrwrt.WriteLine("PWD:" & Pass)
            objstrwrt.Close()
            obj.Close()
            MessageBox.Show("Data Saved", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Errors from decoding, encoding or writing end up here. In that case the file is left
            ' as it was before the failing step.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub
#End Region

#Region " School Configure events "
    ''' <summary>
    ''' Chooses the menu handler by the link's caption, which is read late-bound from sender. The
    ''' caption "Add Topic" goes to mnuLesson_Click. A caption that matches none of the four does
    ''' nothing.
    ''' </summary>
    Private Sub llblSchConfigAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblSchConfigAdd.LinkClicked
        If sender.text = "Add Standard" Then
            mnuStandard_Click(sender, e)
        ElseIf sender.text = "Add Subject" Then
            mnuSubject_Click(sender, e)
        ElseIf sender.text = "Add Chapter" Then
            mnuChapter_Click(sender, e)
        ElseIf sender.text = "Add Topic" Then
            mnuLesson_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same caption dispatch as the add link, routing to the four delete handlers.
    ''' </summary>
    Private Sub llblSch_ConfigDel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblSch_ConfigDel.LinkClicked
        If sender.text = "Delete Standard" Then
            mnuStandardDel_Click(sender, e)
        ElseIf sender.text = "Delete Subject" Then
            mnuSubjectDel_Click(sender, e)
        ElseIf sender.text = "Delete Chapter" Then
            mnuChapterDel_Click(sender, e)
        ElseIf sender.text = "Delete Topic" Then
            mnuTopicDel_Click(sender, e)
        End If
    End Sub
#End Region

#Region "Exam Forms"
    ''' <summary>
    ''' Passes sender and e straight to the menu handler, so the link and the menu behave the same.
    ''' </summary>
    Private Sub llblExamTypeAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblExamTypeAdd.LinkClicked
        mnuExamTypeAdd_Click(sender, e)
    End Sub

    Private Sub llblExamTypeDelete_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblExamTypeDelete.LinkClicked
        mnuExamTypeDelete_Click(sender, e)
    End Sub
#End Region

#Region "QuestionTypes Events"
    ''' <summary>
    ''' Forwards to the question-type add menu handler, as the exam-type links do.
    ''' </summary>
    Private Sub llblQTypeAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblQTypeAdd.LinkClicked
        mnuQuestionTypesAdd_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Runs mnuQuestionTypesDelete_Click, so the link gets its selection check and Yes/No
    ''' confirmation.
    ''' </summary>
    Private Sub llblQTypeDelete_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblQTypeDelete.LinkClicked
        mnuQuestionTypesDelete_Click(sender, e)
    End Sub
#End Region

#Region " Academic Year Save Link click Event "
    ''' <summary>
    ''' Creates AcademicYear.xml with an empty NewDataSet root if it is missing. It then appends one
    ''' AcademicYear element holding the up-down control's text and saves the file. The file name is
    ''' checked as ".XML" but written as ".xml"; both name the same file because Windows file names
    ''' are case-insensitive.
    ''' </summary>
    Private Sub llblAcademicYearSave_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblAcademicYearSave.LinkClicked
        If (IO.File.Exists(Application.StartupPath & "\AcademicYear.XML") = False) Then
            Dim SchoolXMLFile As XmlTextWriter = New XmlTextWriter(Application.StartupPath & "\AcademicYear.xml", System.Text.Encoding.UTF8)
            SchoolXMLFile.WriteStartDocument()
            SchoolXMLFile.WriteStartElement("NewDataSet")
            ' Closing the XmlTextWriter closes the open NewDataSet element, which leaves a
            ' well-formed root that the Load below can read.
            SchoolXMLFile.Close()
        End If
        Dim AcademicXML As New XmlDocument
        AcademicXML.Load(Application.StartupPath & "\AcademicYear.xml")
        Dim n_AcademicXMLNode As XmlElement
        n_AcademicXMLNode = AcademicXML.CreateElement("AcademicYear")
        ' InnerXml parses the text as markup, so a plain year string becomes a text node. Each
        ' click appends another element, even for a year that is already in the file.
        n_AcademicXMLNode.InnerXml = dud_AcademicYear.Text
        AcademicXML.DocumentElement.AppendChild(n_AcademicXMLNode)
        AcademicXML.Save(Application.StartupPath & "\AcademicYear.xml")
    End Sub
#End Region

#Region " Add Categary Link "
    ''' <summary>
    ''' Adds a category. InputBox returns "" on Cancel as well as for an empty entry, so both exit.
    ''' Insert returns the new id, and any result of zero or less is reported as an existing name.
    ''' On success, FillMediumUnderList reloads the list so it shows the new category.
    ''' </summary>
    Private Sub AddMediumLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AddMediumLinkLabel.LinkClicked
        Dim ModuleName As String
        Dim Medium_MastClass_Properties As Medium_MastClass_Properties
        ModuleName = InputBox("Enter Category Name")
        If ModuleName = "" Then
            Exit Sub
        End If
        Medium_MastClass_Properties = New Medium_MastClass_Properties
        Dim MediumId As Integer
        Medium_MastClass_Properties.Medium = ModuleName
        MediumId = Medium_MastClass.Insert(Medium_MastClass_Properties)
        If MediumId > 0 Then
            MessageBox.Show("Category information saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            FillMediumUnderList()
        Else
            MessageBox.Show("Category Name already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region " Question Sections Events "
    Private Sub SubjectComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectComboBox.SelectedIndexChanged
    End Sub
#End Region

#Region "Section/Subject"
    Private Sub PartsComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PartsComboBox.SelectedIndexChanged
        ' Changing the part reloads the section and subject data through Sections_Subjects.
        Sections_Subjects() 'Important
    End Sub

    ''' <summary>
    ''' Copies a node's checked state to its direct children. Setting a child's Checked raises
    ''' AfterCheck for that child, so the change passes down the whole subtree: checking a standard
    ''' also checks its subjects and everything under them. Parents are not changed when a child is
    ''' checked.
    ''' </summary>
    Private Sub SectionsStandardsTreeView_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles SectionsStandardsTreeView.AfterCheck
        If e.Node.Checked = True Then
            Dim oNode As TreeNode
            For Each oNode In e.Node.Nodes
                oNode.Checked = True
            Next
        Else
            Dim oNode As TreeNode
            For Each oNode In e.Node.Nodes
                oNode.Checked = False
            Next
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Deletes the selected category after a Yes. Tag must be an integer or a numeric string for
    ''' CType. A result of zero is reported as the category still having standards. The node is
    ''' removed only after Delete returns more than zero.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim ClassId As Integer
        Dim Result As Integer
        Dim IsDelete As Boolean
        IsDelete = MessageBox.Show("Are you sure you want to delete?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.Yes
        If IsDelete = True Then
            ClassId = CType(TreeView1.SelectedNode.Tag, Integer)
            Result = Medium_MastClass.Delete(ClassId)
            If Result > 0 Then
                MessageBox.Show("Category information deleted")
                TreeView1.SelectedNode.Remove()
            Else
                MessageBox.Show("First remove standards")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Swaps the selected node with the sibling above it, both in the data and in the tree. Depth
    ''' is the number of "\"-separated segments in FullPath: 1 is a category, 2 a standard, 3 a
    ''' subject, 4 a chapter and 5 a topic. For example, "English\5th\Maths" gives 3, which goes to
    ''' Subject_MastClass. The count depends on node texts containing no backslash.
    ''' </summary>
    Private Sub MoveUpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveUpButton.Click
        Dim Path As String
        Dim Array() As String
        Dim SourceID As Integer
        Dim TargetId As Integer
        Dim SourceOrder As Integer
        Dim TargetOrder As Integer
        Dim Result As Integer = 0
        Path = TreeView1.SelectedNode.FullPath
        Array = Split(Path, "\")
        Dim SourceNode As TreeNode = TreeView1.SelectedNode
        Dim TargetNode As TreeNode = TreeView1.SelectedNode.PrevNode
        Dim NoOfSourceNodes() As TreeNode
        Dim NoOftargetNodes() As TreeNode
        Dim SourceText As String
        Dim TargetTxt As String

        ' The first sibling has no node above it, so the handler only returns focus to the tree.
        If Not TargetNode Is Nothing Then
            SourceID = Convert.ToInt32(SourceNode.Tag)
            TargetId = Convert.ToInt32(TargetNode.Tag)
            ' ToolTipText holds the numeric order id, as loaded in mnuLesson_Click. An empty or
            ' non-numeric tooltip makes Convert.ToInt32 throw.
            SourceOrder = Convert.ToInt32(SourceNode.ToolTipText)
            TargetOrder = Convert.ToInt32(TargetNode.ToolTipText)
            SourceText = SourceNode.Text
            TargetTxt = TargetNode.Text
            If Array.Length = 1 Then
                Result = Medium_MastClass.Modify_Order(SourceID, SourceOrder, TargetId, TargetOrder)
            ElseIf Array.Length = 2 Then
                Result = Class_MastClass.Modify_Order(SourceID, SourceOrder, TargetId, TargetOrder)
            ElseIf Array.Length = 3 Then
                Result = Subject_MastClass.Modify_Order(SourceID, SourceOrder, TargetId, TargetOrder)
            ElseIf Array.Length = 4 Then
                Result = Chapter_MastClass.Modify_Order(SourceID, SourceOrder, TargetId, TargetOrder)
            ElseIf Array.Length = 5 Then
                Result = Lesson_MastClass.Modify_Order(SourceID, SourceOrder, TargetId, TargetOrder)
            End If
            ' The TreeNode objects stay where they are; their Tag, Text and child lists are
            ' swapped instead. Selecting TargetNode afterwards makes the selection follow the
            ' moved item. ToolTipText is not swapped, so each position keeps the order value it
            ' had. A depth beyond 5 leaves Result at 0, and nothing changes.
            If Result > 0 Then
                ' For a node without children, Count - 1 is -1, which gives an empty array, so
                ' CopyTo and AddRange still work.
                ReDim NoOfSourceNodes(SourceNode.Nodes.Count - 1)
                ReDim NoOftargetNodes(TargetNode.Nodes.Count - 1)
                SourceNode.Nodes.CopyTo(NoOfSourceNodes, 0)
                TargetNode.Nodes.CopyTo(NoOftargetNodes, 0)
                SourceNode.Tag = TargetId
                TargetNode.Tag = SourceID
                SourceNode.Text = TargetTxt
                TargetNode.Text = SourceText
                ' The children are copied out first because Clear detaches them. AddRange then
                ' reattaches each set under the other node.
                SourceNode.Nodes.Clear()
                TargetNode.Nodes.Clear()
                SourceNode.Nodes.AddRange(NoOftargetNodes)
                TargetNode.Nodes.AddRange(NoOfSourceNodes)
                TreeView1.SelectedNode = TargetNode
                TreeView1.Focus()
            End If
        Else
            TreeView1.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Works like MoveUpButton_Click but uses NextNode, so the item and the selection move one
    ''' place down. The last sibling only gets focus back.
    ''' </summary>
    Private Sub MoveDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveDownButton.Click
        Dim Path As String
        Dim Array() As String
        Dim SourceID As Integer
        Dim TargetId As Integer
        Dim SourceOrder As Integer
        Dim TargetOrder As Integer
        Dim Result As Integer = 0
        Path = TreeView1.SelectedNode.FullPath
        Array = Split(Path, "\")
        Dim SourceNode As TreeNode = TreeView1.SelectedNode
        Dim TargetNode As TreeNode = TreeView1.SelectedNode.NextNode
        Dim Source() As TreeNode
        Dim target() As TreeNode
        Dim SourceText As String
        Dim TargetTxt As String

        If Not TargetNode Is Nothing Then
            SourceID = Convert.ToInt32(SourceNode.Tag)
            TargetId = Convert.ToInt32(TargetNode.Tag)
            SourceOrder = Convert.ToInt32(SourceNode.ToolTipText)
            TargetOrder = Convert.ToInt32(TargetNode.ToolTipText)
            SourceText = SourceNode.Text
            TargetTxt = TargetNode.Text
            If Array.Length = 1 Then
                Result = Medium_MastClass.Modify_Order(SourceID, SourceOrder, TargetId, TargetOrder)
            ElseIf Array.Length = 2 Then
                Result = Class_MastClass.Modify_Order(SourceID, SourceOrder, TargetId, TargetOrder)
            ElseIf Array.Length = 3 Then
                Result = Subject_MastClass.Modify_Order(SourceID, SourceOrder, TargetId, TargetOrder)
            ElseIf Array.Length = 4 Then
                Result = Chapter_MastClass.Modify_Order(SourceID, SourceOrder, TargetId, TargetOrder)
            ElseIf Array.Length = 5 Then
                Result = Lesson_MastClass.Modify_Order(SourceID, SourceOrder, TargetId, TargetOrder)
            End If
            If Result > 0 Then
                ReDim Source(SourceNode.Nodes.Count - 1)
                ReDim target(TargetNode.Nodes.Count - 1)
                SourceNode.Nodes.CopyTo(Source, 0)
                TargetNode.Nodes.CopyTo(target, 0)
                SourceNode.Tag = TargetId
                TargetNode.Tag = SourceID
                SourceNode.Text = TargetTxt
                TargetNode.Text = SourceText
                SourceNode.Nodes.Clear()
                TargetNode.Nodes.Clear()
                SourceNode.Nodes.AddRange(target)
                TargetNode.Nodes.AddRange(Source)
                TreeView1.SelectedNode = TargetNode
                TreeView1.Focus()
            End If
        Else
            TreeView1.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Saves the school name and logo under m_SchoolId. Nothing is saved while m_ValidSerialKey is
    ''' False or the name is empty. The logo image is serialized with BinaryFormatter into a memory
    ''' stream. A success message is shown only when Insert returns more than zero; any other result
    ''' shows nothing.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        If m_ValidSerialKey = False Then
            MessageBox.Show("You can not save trail version.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If SchoolNameTextBox.Text = String.Empty Then
            MessageBox.Show("School Name is required")
            Exit Sub
        End If
        Dim School_InfoClass_Properties As School_InfoClass_Properties
        School_InfoClass_Properties = New School_InfoClass_Properties
        School_InfoClass_Properties.Id = m_SchoolId
        School_InfoClass_Properties.School_Name = SchoolNameTextBox.Text
        Dim Result As Integer
        Dim ms As New System.IO.MemoryStream
        Dim bf As New BinaryFormatter
        Dim bytImage As Byte()
        If Not LogoPictureBox.Image Is Nothing Then
            bf.Serialize(ms, LogoPictureBox.Image)
        End If
        ' When no image was serialized, ToArray returns a zero-length array rather than Nothing,
        ' so Logo is always set.
        bytImage = ms.ToArray
        School_InfoClass_Properties.Logo = bytImage
        Result = School_InfoClass.Insert(School_InfoClass_Properties)
        If Result > 0 Then
            MessageBox.Show("School Information Saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Shows the chosen path and loads the file into a new Bitmap. The previous image is disposed
    ''' only after it has been replaced, so the picture box never holds a disposed image. A Bitmap
    ''' built from a path keeps that file open while the bitmap is alive. The save uses the image
    ''' itself, not the path text.
    ''' </summary>
    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        If OpenFileDialog1.ShowDialog <> DialogResult.Cancel Then
            LogoTextBox.Text = OpenFileDialog1.FileName
            Dim oldImage As Image = LogoPictureBox.Image
            LogoPictureBox.Image = New Bitmap(OpenFileDialog1.FileName)
            If Not oldImage Is Nothing Then
                oldImage.Dispose()
            End If
        End If
    End Sub
    Private Sub DeleteLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DeleteLinkLabel.LinkClicked
        ' With the image cleared, the next save stores a zero-length Logo array.
        LogoPictureBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Opens Multi_TopicsForm for the selected chapter. It passes the chapter id and, by walking up
    ''' the parents, the subject, standard and category ids. The selection must be at depth 4,
    ''' because at a shallower depth one of the Parent calls is Nothing and throws. Only on OK are
    ''' the chapter's topic nodes rebuilt.
    ''' </summary>
    Private Sub mnuLesson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLesson.Click
        Dim MediumId As Integer
        Dim ClassId As Integer
        Dim SubjId As Integer
        Dim ChapterId As Integer
        MediumId = CType(TreeView1.SelectedNode.Parent.Parent.Parent.Tag, Integer)
        ClassId = CType(TreeView1.SelectedNode.Parent.Parent.Tag, Integer)
        SubjId = CType(TreeView1.SelectedNode.Parent.Tag, Integer)
        ChapterId = CType(TreeView1.SelectedNode.Tag, Integer)
        Dim LessonForm As Multi_TopicsForm
        Dim Node As TreeNode
        Dim iCnt As Integer

        LessonForm = New Multi_TopicsForm
        LessonForm.MediumId = MediumId
        LessonForm.ClassId = ClassId
        LessonForm.SubjId = SubjId
        LessonForm.ChapterId = ChapterId
        If LessonForm.ShowDialog() = DialogResult.OK Then
            m_TopNode = TreeView1.SelectedNode
            ' The children are cleared before reloading, so topics added in the dialog appear
            ' once, in the order GetLessons returns them.
            m_TopNode.Nodes.Clear()
            iCnt = 1
            For Each dtr As DataRow In Lesson_MastClass.GetLessons(MediumId, ClassId, SubjId, ChapterId).Rows
                ' Keys run "A1", "A2" and so on. Tag gets the id and ToolTipText the orderId,
                ' which the move buttons later read back with Convert.ToInt32.
                Node = m_TopNode.Nodes.Add("A" & iCnt, dtr("lessonName").ToString)
                Node.Tag = dtr("id").ToString
                Node.ToolTipText = dtr("orderId").ToString
                iCnt = iCnt + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Uses the same caption dispatch as the add and delete links, routing to the four edit
    ''' handlers.
    ''' </summary>
    Private Sub llblSch_ConfigEdit_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblSch_ConfigEdit.LinkClicked
        If sender.text = "Edit Standard" Then
            mnuStandardEdit_Click(sender, e)
        ElseIf sender.text = "Edit Subject" Then
            mnuSubjectEdit_Click(sender, e)
        ElseIf sender.text = "Edit Chapter" Then
            mnuChapterEdit_Click(sender, e)
        ElseIf sender.text = "Edit Topic" Then
            mnuTopicEdit_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Renames the selected standard. InputBox is prefilled with the current text, and Cancel
    ''' returns "", which exits without change. Only Text is updated after Modify returns more than
    ''' zero; Tag and ToolTipText are unchanged. Any other result is shown as an invalid standard.
    ''' </summary>
    Private Sub mnuStandardEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStandardEdit.Click
        Dim ClassName As String
        Dim Result As Integer
        ClassName = InputBox("Edit Standard Name", "", TreeView1.SelectedNode.Text)
        If ClassName = "" Then
            Exit Sub
        End If
        Dim Class_MastClass_Properties As Class_MastClass_Properties
        Class_MastClass_Properties = New Class_MastClass_Properties
        Class_MastClass_Properties.ClassName = ClassName
        Class_MastClass_Properties.Id = Convert.ToInt32(TreeView1.SelectedNode.Tag)
        Result = Class_MastClass.Modify(Class_MastClass_Properties)
        If Result > 0 Then
            m_TopNode = TreeView1.SelectedNode
            MessageBox.Show("Standard information modified", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            m_TopNode.Text = ClassName
        Else
            MessageBox.Show("Invalid Standard", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same rename steps as the standard edit, sending a SubjectName and the node's Tag id
    ''' to Subject_MastClass.Modify.
    ''' </summary>
    Private Sub mnuSubjectEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSubjectEdit.Click
        Dim SubjectName As String
        Dim Result As Integer
        SubjectName = InputBox("Edit Subject Name", "", TreeView1.SelectedNode.Text)
        If SubjectName = "" Then
            Exit Sub
        End If
        Dim Subject_MastClass_Properties As Subject_MastClass_Properties
        Subject_MastClass_Properties = New Subject_MastClass_Properties
        Subject_MastClass_Properties.SubjectName = SubjectName
        Subject_MastClass_Properties.Id = Convert.ToInt32(TreeView1.SelectedNode.Tag)
        Result = Subject_MastClass.Modify(Subject_MastClass_Properties)
        If Result > 0 Then
            m_TopNode = TreeView1.SelectedNode
            MessageBox.Show("Subject information modified", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            m_TopNode.Text = SubjectName
        Else
            MessageBox.Show("Invalid Subject", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same rename steps as the standard edit, applied through Chapter_MastClass.Modify.
    ''' </summary>
    Private Sub mnuChapterEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChapterEdit.Click
        Dim ChapterName As String
        Dim Result As Integer
        ChapterName = InputBox("Edit Chapter Name", "", TreeView1.SelectedNode.Text)
        If ChapterName = "" Then
            Exit Sub
        End If
        Dim Chapter_MastClass_Properties As Chapter_MastClass_Properties
        Chapter_MastClass_Properties = New Chapter_MastClass_Properties
        Chapter_MastClass_Properties.ChapterName = ChapterName
        Chapter_MastClass_Properties.Id = Convert.ToInt32(TreeView1.SelectedNode.Tag)
        Result = Chapter_MastClass.Modify(Chapter_MastClass_Properties)
        If Result > 0 Then
            m_TopNode = TreeView1.SelectedNode
            MessageBox.Show("Chapter information modified", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            m_TopNode.Text = ChapterName
        Else
            MessageBox.Show("Invalid Chapter", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Renames a topic with the same steps, through Lesson_MastClass.Modify. The topic's Tag is the
    ''' id string set in mnuLesson_Click.
    ''' </summary>
    Private Sub mnuTopicEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopicEdit.Click
        Dim LessonName As String
        Dim Result As Integer
        LessonName = InputBox("Edit Topic Name", "", TreeView1.SelectedNode.Text)
        If LessonName = "" Then
            Exit Sub
        End If
        Dim Lesson_MastClass_Properties As Lesson_MastClass_Properties
        Lesson_MastClass_Properties = New Lesson_MastClass_Properties
        Lesson_MastClass_Properties.LessonName = LessonName
        Lesson_MastClass_Properties.Id = Convert.ToInt32(TreeView1.SelectedNode.Tag)
        Result = Lesson_MastClass.Modify(Lesson_MastClass_Properties)
        If Result > 0 Then
            m_TopNode = TreeView1.SelectedNode
            MessageBox.Show("Topic information modified", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            m_TopNode.Text = LessonName
        Else
            MessageBox.Show("Invalid Topic", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub TP_QuestionTypes_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TP_QuestionTypes.Paint

    End Sub

    ''' <summary>
    ''' Loads the subjects for the committed category. ValueMember is also subjectName, so the
    ''' subject is identified by its name. With SelectedIndex set to -1 no subject is selected, so
    ''' the question-type tree reloads only when the user commits a subject; setting DataSource does
    ''' not raise SelectionChangeCommitted.
    ''' </summary>
    Private Sub QTMediumComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles QTMediumComboBox.SelectionChangeCommitted
        If Me.QTMediumComboBox.SelectedIndex >= 0 Then
            Dim DtSub As DataTable
            DtSub = Subject_MastClass.GetSubjectsByMedium(CType(Me.QTMediumComboBox.SelectedValue, Integer))
            Me.SubjectComboBox.DataSource = DtSub
            Me.SubjectComboBox.DisplayMember = "subjectName"
            Me.SubjectComboBox.ValueMember = "subjectName"
            Me.SubjectComboBox.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds tvw_QuestionTypes for the chosen category value and subject text. Each root node
    ''' gets a Tag of "id,AnswerType", which mnuQuestionTypesDelete_Click splits again: id 12 with
    ''' AnswerType 3 gives "12,3".
    ''' </summary>
    Private Sub SubjectComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubjectComboBox.SelectionChangeCommitted
        Dim tn As TreeNode

        Dim DtQuestionTypes As DataTable
        DtQuestionTypes = QuestionTypesClass.GetQuestionTypes(CInt(Me.QTMediumComboBox.SelectedValue), Me.SubjectComboBox.Text)

        tvw_QuestionTypes.Nodes.Clear()
        For Each dr As DataRow In DtQuestionTypes.Rows()
            tn = tvw_QuestionTypes.Nodes.Add(dr("QuestionType").ToString)
            tn.Tag = dr("id").ToString & "," & dr("AnswerType")
        Next
    End Sub
End Class
