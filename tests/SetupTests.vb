Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' Master settings (frmSetup and its dialogs) and UsersForm, driven through their own controls and
''' handlers. Names end in "S7" so the rows stay apart from other classes' rows; each test removes
''' what it adds.
''' </summary>
Public Class SetupTests

    ''' <summary>
    ''' Runs action while a timer answers the modal boxes it opens: an InputBox gets the next of
    ''' typed, a message box Yes (or OK). Returns the messages shown, in order.
    ''' </summary>
    Private Shared Function Answering(ByVal action As Action, ByVal ParamArray typed() As String) As String()
        ' said collects message texts in the order shown, and queue hands out typed answers in
        ' order. seen lets each modal form be handled once, because HashSet.Add returns False for
        ' a form already answered that is still open on a later tick.
        Dim said As New List(Of String), queue As New Queue(Of String)(typed), seen As New HashSet(Of Form)
        ' This is a Windows Forms timer, so Tick runs on the UI thread. The message loop of a
        ' modal box keeps pumping ticks while action is blocked inside ShowDialog.
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   ' Modal forms only, copied with ToArray because answering a box
                                   ' closes it and changes OpenForms.
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso seen.Add(x)).ToArray()
                                       ' A modal form without a TextBox is treated as a message
                                       ' box, and one with a TextBox as an InputBox.
                                       Dim text As TextBox = box.Controls.OfType(Of TextBox)().FirstOrDefault()
                                       If text Is Nothing Then
                                           ' The text is read from the box's private msgbox_text
                                           ' field. If a modal form lacks that field, GetField
                                           ' returns Nothing and this line throws.
                                           said.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                           ' Setting DialogResult closes the modal form. Yes
                                           ' confirms deletions and also dismisses plain notices.
                                           box.DialogResult = DialogResult.Yes
                                       Else
                                           ' Dequeue throws when more input boxes open than
                                           ' answers were passed in typed.
                                           text.Text = queue.Dequeue()
                                           box.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                       End If
                                   Next
                               End Sub
            ' Started before action because action does not return until every box it opens is
            ' closed. Disposing the timer at End Using stops it.
            t.Start()
            action()
        End Using
        Return said.ToArray()
    End Function

    ''' <summary>A private member of a form: a handler is called with (Nothing, e), a field or control is returned.</summary>
    Private Shared Function Member(ByVal o As Object, ByVal name As String, Optional ByVal e As EventArgs = Nothing) As Object
        ' Handlers are looked up first. Any parameter shape is invoked with a two-element array,
        ' so only (sender, e) methods fit.
        Dim m As MethodInfo = o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        ' With no method of that name, it falls back to a non-public property. Designer controls
        ' declared WithEvents are reached this way, and fields such as msgbox_text are not.
        If m Is Nothing Then Return o.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
        ' The sender is passed as Nothing, and e is Nothing unless given.
        Return m.Invoke(o, {Nothing, e})
    End Function

    ''' <summary>
    ''' Path segments are separated by backslashes and matched level by level from the roots. "Board
    ''' S7\Std B7" finds the root "Board S7", then its child "Std B7".
    ''' </summary>
    Private Shared Function Node(ByVal tree As TreeView, ByVal path As String) As TreeNode
        Dim nodes As TreeNodeCollection = tree.Nodes, found As TreeNode = Nothing
        For Each part As String In path.Split("\"c)
            ' Single throws if a level has no node with that text or more than one.
            found = nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = part)
            nodes = found.Nodes
        Next
        Return found
    End Function

    ''' <summary>Shows a chapter or topic dialog, types one new name into its grid and saves.</summary>
    Private Shared Sub SaveTyped(ByVal dialog As Form, ByVal grid As String, ByVal name As String)
        ' Shown first so the dialog's load code binds its grid before a row is added.
        dialog.Show()
        ' The row goes into the bound DataTable, so it appears in the grid as a typed, unsaved
        ' name.
        CType(CType(Member(dialog, grid), DataGridView).DataSource, DataTable).Rows.Add(name)
        CType(Member(dialog, "SaveButton"), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub SchoolTabShowsTheStoredSchoolAndTrialRefusesSave()
        ' With no valid serial key the program runs as a trial, and the school save is refused.
        m_ValidSerialKey = False
        ' The stored school record is reused when there is one, so only its name and logo change.
        Dim school As School_InfoClass_Properties = If(School_InfoClass.GetSchool(), New School_InfoClass_Properties), logo As New MemoryStream
        ' The logo is stored as BinaryFormatter bytes of an 8 by 6 bitmap, and the tab is expected
        ' to show an image of that size.
        Call New BinaryFormatter().Serialize(logo, New Bitmap(8, 6))
        school.School_Name = "Hill View S7" : school.Logo = logo.ToArray()
        School_InfoClass.Insert(school)
        Dim f As New frmSetup
        f.Show()
        f.SimpleTabControl1.SelectedIndex = 0
        Assert.Equal("Hill View S7", f.SchoolNameTextBox.Text)
        Assert.Equal(New Size(8, 6), f.LogoPictureBox.Image.Size)
        Member(f, "DeleteLinkLabel_LinkClicked")
        Assert.Null(f.LogoPictureBox.Image)
        Assert.Equal({"You can not save trail version."}, Answering(AddressOf f.SaveButton.PerformClick))
        Assert.Equal(logo.ToArray(), School_InfoClass.GetSchool().Logo)
        f.Close()
    End Sub

    <Fact>
    Public Sub SubjectsTabAddsRenamesAndDeletesMasterSubjects()
        Dim f As New frmSetup
        f.Show()
        Dim grid As DataGridView = Member(f, "SubjectsDataGridView")
        ' name.Equals(value) tolerates an empty cell value. Single requires the subject to be
        ' listed exactly once.
        Dim pick = Sub(name As String) grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) name.Equals(r.Cells(0).Value)).Cells(0)
        f.SubjectTextBox.Text = "Geology S7"
        Assert.Equal({"Subject Information Saved"}, Answering(AddressOf f.SubjectSaveButton.PerformClick))
        pick("Geology S7")
        ' Edit copies the selected subject into the text box and turns the save button into
        ' Modify, so the same button then renames it.
        CType(Member(f, "editToolStripMenuItem"), ToolStripMenuItem).PerformClick()
        Assert.Equal({"Geology S7", "Modify"}, {f.SubjectTextBox.Text, f.SubjectSaveButton.Text})
        f.SubjectTextBox.Text = "Earth Science S7"
        Assert.Equal({"Subject Information Modified"}, Answering(AddressOf f.SubjectSaveButton.PerformClick))
        pick("Earth Science S7")
        ' The confirmation is answered Yes, then the deletion notice follows.
        Assert.Equal({"Are you sure you want to delete", "Selected Subject Deleted"}, Answering(AddressOf CType(Member(f, "deleteToolStripMenuItem1"), ToolStripMenuItem).PerformClick))
        Assert.Empty(SubjectClass.GetSubjects().Select("subject='Earth Science S7'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ExplorerTreeIsBuiltFromTheFiveTablesAndKeepsNodesWithChildren()
        ' The master subject is inserted directly so that it is offered in the Add Subject
        ' dialog's list.
        SubjectClass.Insert(New SubjectClass_Properties With {.subject = "Botany S7"})
        Dim f As New frmSetup
        f.Show()
        f.SimpleTabControl1.SelectedIndex = 2
        ' The category name is typed into the InputBox the link opens.
        Assert.Equal({"Category information saved"}, Answering(Sub() Member(f, "AddMediumLinkLabel_LinkClicked"), "Board S7"))
        For Each name As String In {"Std A7", "Std B7"}
            ' The board node is looked up again on each pass instead of being kept, and the
            ' standard is added under the selected node.
            f.TreeView1.SelectedNode = Node(f.TreeView1, "Board S7")
            Assert.Equal({"Standard information saved"}, Answering(AddressOf f.mnuStandard.PerformClick, name))
        Next
        f.TreeView1.SelectedNode = Node(f.TreeView1, "Board S7\Std B7")
        ' Moving Std B7 up must change the stored order: GetClasses then returns B before A.
        f.MoveUpButton.PerformClick()
        ' Node tags carry the ids: the category node holds the medium id and the standard node
        ' holds the class id.
        Dim m As Integer = Node(f.TreeView1, "Board S7").Tag, c As Integer = Node(f.TreeView1, "Board S7\Std B7").Tag
        Assert.Equal({"Std B7", "Std A7"}, Class_MastClass.GetClasses(m).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ClassName"))).ToArray())

        ' The dialogs behind Add Subject, Add Chapter and Add Topic.
        Dim subjects As New Multi_SubjectsForm With {.MediumId = m, .ClassId = c}
        subjects.Show()
        CType(Member(subjects, "SubjectsListView"), ListView).Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Botany S7").Checked = True
        ' Checking the subject and moving it next puts it into the grid as an unsaved row.
        subjects.MoveNextButton.PerformClick()
        ' Delete on the moved, unsaved row asks nothing and puts it back in the list (it deleted
        ' the class subject whose id was the master id); with no current row it does nothing.
        Dim subjectGrid As DataGridView = Member(subjects, "SubjectsDataGridView")
        subjectGrid.CurrentCell = subjectGrid.Rows(0).Cells(0)
        ' No message box at all, not even a confirmation.
        Assert.Empty(Answering(AddressOf subjects.DeleteToolStripMenuItem.PerformClick))
        subjectGrid.CurrentCell = Nothing
        subjects.DeleteToolStripMenuItem.PerformClick()
        ' Checked and moved again after the delete returned it to the list, then saved for real.
        CType(Member(subjects, "SubjectsListView"), ListView).Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Botany S7").Checked = True
        subjects.MoveNextButton.PerformClick()
        subjects.SaveButton.PerformClick()
        Dim s As Integer = Subject_MastClass.GetSubjects(m, c).Rows(0)("id")
        SaveTyped(New Multi_ChaptersForm With {.MediumId = m, .ClassId = c, .SubjId = s}, "ChaptersDataGridView", "Cells S7")
        Dim ch As Integer = Chapter_MastClass.GetChapters(m, c, s).Rows(0)("id")
        ' Deleting a typed, unsaved chapter leaves the database alone (it threw on its empty id).
        Dim chapters As New Multi_ChaptersForm With {.MediumId = m, .ClassId = c, .SubjId = s}
        chapters.Show()
        Dim grid As DataGridView = Member(chapters, "ChaptersDataGridView")
        ' Row 0 is the saved "Cells S7", so the draft lands in row 1.
        CType(grid.DataSource, DataTable).Rows.Add("Draft S7")
        grid.CurrentCell = grid.Rows(1).Cells(0)
        chapters.DeleteToolStripMenuItem.PerformClick()
        ' Only the saved chapter is stored.
        Assert.Single(Chapter_MastClass.GetChapters(m, c, s).Rows)
        chapters.Close()
        SaveTyped(New Multi_TopicsForm With {.MediumId = m, .ClassId = c, .SubjId = s, .ChapterId = ch}, "TopicsDataGridView", "Mitosis S7")
        f.Close()

        ' Reopened, the tree shows all five levels; a node with children is kept.
        f = New frmSetup
        f.Show()
        f.TreeView1.SelectedNode = Node(f.TreeView1, "Board S7\Std B7\Botany S7\Cells S7\Mitosis S7")
        ' Renaming asks for the new name through an InputBox.
        Assert.Equal({"Topic information modified"}, Answering(AddressOf f.mnuTopicEdit.PerformClick, "Meiosis S7"))
        Assert.Equal("Meiosis S7", Lesson_MastClass.GetLessons(m, c, s, ch).Rows(0)("lessonName"))
        ' Sections: a subject given to an exam's sections and deleted from the given tree stays
        ' out of it when the sections are loaded again (only Sections.xml was edited).
        ExamTypes_MastClass.Insert(New ExamTypes_MastClass_Properties With {.ExamName = "Term S7"})
        f.TP_Sections.BindingContext = f.BindingContext ' the page is never added to the tab control
        ' Called directly because the page is never activated through the tab control, and this
        ' loads its combo boxes.
        Member(f, "TP_Sections_ActivatedTab")
        f.MediumSecComboBox.SelectedValue = m
        f.PartsComboBox.SelectedIndex = 0
        f.NoSectionTextBox.Text = "1"
        f.ExamNameComboBox.SelectedIndex = f.ExamNameComboBox.FindStringExact("Term S7")
        ' The subject sits under the standard in the sections tree. Checking it assigns it to the
        ' exam's one section.
        Node(f.SectionsStandardsTreeView, "Std B7\Botany S7").Checked = True
        Assert.Equal({"Data Saved"}, Answering(AddressOf f.btnSave.PerformClick))
        f.tvw_GivenSections.SelectedNode = Node(f.tvw_GivenSections, "Std B7\Botany S7")
        ' The given tree's delete menu is answered through whatever boxes it opens.
        Answering(AddressOf f.MenuItem1.PerformClick)
        ' Start reloads the sections, so the empty standard node proves the deletion was kept.
        f.btnStart.PerformClick()
        Assert.Empty(Node(f.tvw_GivenSections, "Std B7").Nodes)
        ExamTypes_MastClass.Delete(ExamTypes_MastClass.GetExamTypes().Select("examName='Term S7'")(0)("id"))
        f.TreeView1.SelectedNode = Node(f.TreeView1, "Board S7\Std B7")
        ' A standard that still has subjects is refused after the confirmation.
        Assert.Equal({"Are you sure you want to delete?", "First remove subjects"}, Answering(AddressOf f.mnuStandardDel.PerformClick))
        ' Deletion goes from the leaf up, because a parent with children is refused as above. Each
        ' tuple holds the node path, its delete menu and the word in the expected notice.
        Dim steps = {("Board S7\Std B7\Botany S7\Cells S7\Meiosis S7", f.mnuTopicDel, "Topic"), ("Board S7\Std B7\Botany S7\Cells S7", f.mnuChapterDel, "Chapter"),
                     ("Board S7\Std B7\Botany S7", f.mnuSubjectDel, "Subject"), ("Board S7\Std B7", f.mnuStandardDel, "Standard"), ("Board S7\Std A7", f.mnuStandardDel, "Standard"), ("Board S7", f.MenuItem2, "Category")}
        For Each [step] In steps
            f.TreeView1.SelectedNode = Node(f.TreeView1, [step].Item1)
            ' Last skips the confirmation that precedes each notice.
            Assert.Equal([step].Item3 & " information deleted", Answering(AddressOf [step].Item2.PerformClick).Last())
        Next
        Assert.DoesNotContain("Board S7", f.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        Assert.Empty(Medium_MastClass.GetMediums().Select("medium='Board S7'"))
        f.Close()
        ' Cleanup of what the category delete leaves: question type rows listed for the subject
        ' under the deleted medium, then the master subject.
        For Each r As DataRow In QuestionTypesClass.GetQuestionTypes(m, "Botany S7").Rows : QuestionTypesClass.Delete(r("id")) : Next
        SubjectClass.Delete(SubjectClass.GetSubjects().Select("subject='Botany S7'")(0)("id"))
    End Sub

    <Fact>
    Public Sub AddDialogGridsKeepEveryTypedNameAndRefuseARepeatedOne()
        ' One name at each level, so every dialog starts with exactly one saved entry.
        Dim id As Dictionary(Of String, Integer) = Classification("Grid Board S7", "Grid Std S7", "Grid Subject S7", "Plants S7", "Leaves S7")
        ' Factories, so each dialog can be opened again fresh after saving.
        Dim dialogs As Func(Of Form)() = {Function() New Multi_SubjectsForm With {.MediumId = id("M"), .ClassId = id("C")},
                                          Function() New Multi_ChaptersForm With {.MediumId = id("M"), .ClassId = id("C"), .SubjId = id("S")},
                                          Function() New Multi_TopicsForm With {.MediumId = id("M"), .ClassId = id("C"), .SubjId = id("S"), .ChapterId = id("Ch")}}
        For Each dialog As Func(Of Form) In dialogs
            Dim f As Form = dialog(), grid As DataGridView = Nothing
            ' Convert.ToString turns the new row's empty value into "", which the filter drops.
            ' Names are sorted so the order they were typed does not matter.
            Dim names = Function() grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(r.Cells(0).Value)).Where(Function(n) n <> "").OrderBy(Function(n) n).ToArray()
            f.Show()
            ' Each dialog has exactly one grid placed directly on the form.
            grid = f.Controls.OfType(Of DataGridView)().Single()
            Dim existing As String = Assert.Single(names())
            ' Each name is typed where the cursor stands, starting in the grid's last row, and left with Enter.
            grid.CurrentCell = grid.Rows(grid.Rows.Count - 1).Cells(0)
            Dim said As String() = Answering(Sub()
                                                 For Each name As String In {"Cells S7", "Tissues S7", existing, "Bones S7"}
                                                     ' BeginEdit(True) selects the cell's text, so
                                                     ' setting the editing control replaces it.
                                                     grid.BeginEdit(True)
                                                     grid.EditingControl.Text = name
                                                     ' ProcessDialogKey is protected, and Enter commits
                                                     ' the edit and moves the cursor down to the next
                                                     ' row.
                                                     grid.GetType().GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {Keys.Enter})
                                                 Next
                                             End Sub)
            ' Only the repeated name raises a message, and just its ending is checked.
            Assert.EndsWith("'" & existing & "' is already present.", Assert.Single(said))
            CType(Member(f, "SaveButton"), Button).PerformClick()
            f = dialog()
            f.Show()
            grid = f.Controls.OfType(Of DataGridView)().Single()
            ' Reopened, the three typed names and the original are stored, and the repeat is not
            ' duplicated.
            Assert.Equal({"Bones S7", "Cells S7", existing, "Tissues S7"}.OrderBy(Function(n) n), names())
            f.Close()
        Next
        ' Removed from the lowest level up, as rows were added top down.
        For Each r As DataRow In Lesson_MastClass.GetLessons(id("M"), id("C"), id("S"), id("Ch")).Rows : Lesson_MastClass.Delete(r("id")) : Next
        For Each r As DataRow In Chapter_MastClass.GetChapters(id("M"), id("C"), id("S")).Rows : Chapter_MastClass.Delete(r("id")) : Next
        For Each r As DataRow In Subject_MastClass.GetSubjects(id("M"), id("C")).Rows : Subject_MastClass.Delete(r("id")) : Next
        Class_MastClass.Delete(id("C")) : Medium_MastClass.Delete(id("M"))
    End Sub

    <Fact>
    Public Sub ExamTypesAreAddedRenamedAndDeleted()
        Dim f As New frmSetup
        f.Show()
        f.SimpleTabControl1.SelectedIndex = 3
        ' The new exam type's name is typed into an InputBox.
        Assert.Equal({"Exam Types information saved"}, Answering(AddressOf f.mnuExamTypeAdd.PerformClick, "Term S7"))
        f.tvw_ExamTypes.SelectedNode = f.tvw_ExamTypes.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = "Term S7")
        Assert.Equal({"Exam Type modified"}, Answering(AddressOf f.mnuExamTypeEdit.PerformClick, "Final S7"))
        Assert.Single(ExamTypes_MastClass.GetExamTypes().Select("examName='Final S7'"))
        Assert.Equal({"Are you sure you want to delete", "Exam Type deleted"}, Answering(AddressOf f.mnuExamTypeDelete.PerformClick))
        Assert.DoesNotContain("Final S7", f.tvw_ExamTypes.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        Assert.Empty(ExamTypes_MastClass.GetExamTypes().Select("examName='Final S7'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub QuestionTypesAreKeptPerSubjectAndKeptWhileQuestionsUseThem()
        Medium_MastClass.Insert(New Medium_MastClass_Properties With {.Medium = "QT Board S7"})
        Dim m As Integer = Medium_MastClass.GetMediums().Select("medium='QT Board S7'")(0)("id")
        Class_MastClass.Insert(New Class_MastClass_Properties With {.ClassName = "QT Std S7", .MediumId = m})
        Dim c As Integer = Class_MastClass.GetClasses(m).Rows(0)("id")
        Subject_MastClass.Insert(New Subject_MastClass_Properties With {.SubjectName = "Zoology S7", .ClassId = c, .MediumId = m})
        Dim s As Integer = Subject_MastClass.GetSubjects(m, c).Rows(0)("id")
        Dim f As New frmSetup
        f.Show()
        f.SimpleTabControl1.SelectedIndex = 4
        f.QTMediumComboBox.SelectedValue = m
        ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so each handler
        ' is invoked directly.
        Member(f, "QTMediumComboBox_SelectionChangeCommitted", EventArgs.Empty)
        f.SubjectComboBox.SelectedIndex = 0
        Member(f, "SubjectComboBox_SelectionChangeCommitted", EventArgs.Empty)
        ' A subject with no types of its own already lists six.
        Assert.Equal(6, f.tvw_QuestionTypes.Nodes.Count)
        Assert.Equal({"Question Type information saved"}, Answering(AddressOf f.mnuQuestionTypesAdd.PerformClick, "Diagram S7"))
        Dim pick = Sub(name As String) f.tvw_QuestionTypes.SelectedNode = f.tvw_QuestionTypes.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = name)
        pick("Diagram S7")
        Assert.Equal({"Question Type information modified"}, Answering(AddressOf f.mnuQuestionTypesEdit.PerformClick, "Sketch S7"))
        pick("Sketch S7")
        ' The node tag holds comma-separated values, and its first is the type id.
        Dim t As Integer = f.tvw_QuestionTypes.SelectedNode.Tag.ToString().Split(","c)(0)
        QuestionsClass.Insert(New QuestionsClass_Properties With {.Question = "Draw a cell.", .A = "", .B = "", .C = "", .D = "", .Answer = "", .QTypeId = t, .MediumId = m, .ClassId = c, .SubjectId = s, .QPriorityId = 1})
        ' While a question uses the type, the confirmation is the only box and nothing is deleted,
        ' so seven nodes remain.
        Assert.Equal({"Are you sure you want to delete"}, Answering(AddressOf f.mnuQuestionTypesDelete.PerformClick))
        Assert.Equal(7, f.tvw_QuestionTypes.Nodes.Count)
        ' Removing the question frees the type for the second delete.
        QuestionsClass.Delete(QuestionsClass.GetQuestionNos(m, c, s, 0, 0, t).Rows(0)("QId"))
        Assert.Equal({"Are you sure you want to delete", "Question Type deleted"}, Answering(AddressOf f.mnuQuestionTypesDelete.PerformClick))
        Assert.Empty(QuestionTypesClass.GetQuestionTypes(m, "Zoology S7").Select("id=" & t))
        f.Close()
        For Each r As DataRow In QuestionTypesClass.GetQuestionTypes(m, "Zoology S7").Rows : QuestionTypesClass.Delete(r("id")) : Next
        Subject_MastClass.Delete(s) : Class_MastClass.Delete(c) : Medium_MastClass.Delete(m)
    End Sub

    <Fact>
    Public Sub UsersAreSavedToUsersXmlAndAdminIsNotDeleted()
        ' The file's text is kept so Finally can restore it whatever the test does.
        Dim file As String = Path.Combine(Application.StartupPath, "Users.xml"), kept As String = IO.File.ReadAllText(file)
        Try
            Dim users As New UsersForm
            users.Show()
            ' Added straight to the shared users table in column order: user, password, then four
            ' rights.
            myUsers.Tables("Users").Rows.Add("clerk7", "c7", "Yes", "No", "No", "Yes")
            ' Row 0 is Admin, as the reread rows show.
            myUsers.Tables("Users").Rows(0)("Password") = "admin7"
            Assert.Equal({"Users data saved"}, Answering(AddressOf users.SaveButton.PerformClick))
            ' The admin row's deleting handler is called with cancelable arguments. Cancel must
            ' come back True so the grid keeps the row.
            Dim admin As New DataGridViewRowCancelEventArgs(users.UsersDataGridView.Rows(0))
            Assert.Equal({"Invalid delete"}, Answering(Sub() Member(users, "UsersDataGridView_UserDeletingRow", admin)))
            Assert.True(admin.Cancel)
            users.Close()

            users = New UsersForm
            users.Show()
            ' The new row is skipped, and each remaining row's cell values are joined with spaces.
            Dim shown = users.UsersDataGridView.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell)().Select(Function(x) x.Value))).ToArray()
            ' Both the changed admin password and the new user survive a save and a fresh load.
            Assert.Equal({"Admin admin7 Yes Yes Yes Yes", "clerk7 c7 Yes No No Yes"}, shown)
            users.Close()
        Finally
            IO.File.WriteAllText(file, kept)
        End Try
    End Sub

    <Fact>
    Public Sub DeleteKeyOnAUsersRowHeaderRefusesAdminAndDeletesAnotherUser()
        Dim users As New UsersForm
        users.Show()
        myUsers.Tables("Users").Rows.Add("clerk7", "c7", "Yes", "No", "No", "Yes")
        ' OnMouseDown, OnMouseUp and OnKeyDown are protected, so they are called through
        ' reflection.
        Dim grid As DataGridView = users.UsersDataGridView, invoke = Sub(name As String, e As EventArgs) grid.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {e})
        Dim delete = Sub(row As Integer)
                         ' A left click halfway across the row header width, 5 pixels below the
                         ' row's top, selects the whole row so the Delete key targets it.
                         Dim header As New MouseEventArgs(MouseButtons.Left, 1, grid.RowHeadersWidth \ 2, grid.GetRowDisplayRectangle(row, True).Top + 5, 0)
                         invoke("OnMouseDown", header) : invoke("OnMouseUp", header) : invoke("OnKeyDown", New KeyEventArgs(Keys.Delete))
                     End Sub
        Assert.Equal({"Invalid delete"}, Answering(Sub() delete(0)))
        ' Deleting another user shows nothing.
        Assert.Empty(Answering(Sub() delete(1)))
        ' Only Admin remains in the shared table after both attempts.
        Assert.Equal({"Admin"}, myUsers.Tables("Users").Select().Select(Function(r) CStr(r("UserId"))))
        users.Close()
    End Sub

End Class
