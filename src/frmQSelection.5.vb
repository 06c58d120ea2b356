' Form logic for building a question selection: cascading combo boxes and lists narrow medium,
' standard, subject, chapters and question types, and a grid of sections can be split into named
' groups through a context menu. Section rows live in the first data table; in each row, column 0
' is the displayed name, column 5 the parent section and column 6 a value copied from it, and the
' context menu mirrors the same section/group tree. When the user moves on, each section or group
' is given a colour, per-row selection counts are reset and questions are gathered manually or
' automatically.
Option Strict Off
Option Explicit On
Partial Public Class frmQSelection
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Maps 1 to 25 to upper-case Roman numerals; any other value, including 0 or negatives, yields
	''' an empty string.
	''' </summary>
	Private Function RomanCharacter(ByVal No As Short) As String
		Select Case No
            Case 1 : Return "I"
            Case 2 : Return "II"
            Case 3 : Return "III"
            Case 4 : Return "IV"
            Case 5 : Return "V"
            Case 6 : Return "VI"
            Case 7 : Return "VII"
            Case 8 : Return "VIII"
            Case 9 : Return "IX"
            Case 10 : Return "X"
            Case 11 : Return "XI"
            Case 12 : Return "XII"
            Case 13 : Return "XIII"
            Case 14 : Return "XIV"
            Case 15 : Return "XV"
            Case 16 : Return "XVI"
            Case 17 : Return "XVII"
            Case 18 : Return "XVIII"
            Case 19 : Return "XIX"
            Case 20 : Return "XX"
            Case 21 : Return "XXI"
            Case 22 : Return "XXII"
            Case 23 : Return "XXIII"
            Case 24 : Return "XXIV"
            Case 25 : Return "XXV"
            Case Else
                Return ""
        End Select
    End Function

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Fill_DataGrid(False)
    End Sub

    ''' <summary>
    ''' Returns True when the grid is invalid, so callers stop; reaching the end without a Return
    ''' gives False, meaning valid. With no tables at all it also returns True. While checking, it
    ''' rebuilds MaxMarks row by row as (column 1 minus column 2) times column 3, so 10, 2 and 5 add
    ''' 40.
    ''' </summary>
    Private Function Check_Questions() As Boolean
        If myDataSet.Tables.Count = 0 Then
            Return True
        End If
        MaxMarks = 0
        For Each MyRow As DataRow In myDataSet.Tables(0).Rows
            ' A null and a zero count are reported with the same message, so the user cannot tell
            ' them apart.
            If IsDBNull(MyRow.Item(1)) Then
                MsgBox("No of Questions should be filled")
                Return True
            ElseIf MyRow.Item(1) = 0 Then
                MsgBox("No of Questions should be filled")
                Return True
            End If
            If IsDBNull(MyRow.Item(3)) Then
                MsgBox("Max marks should be filled")
                Return True
            ElseIf MyRow.Item(3) = 0 Then
                MsgBox("Max marks should be filled")
                Return True
            End If
            MaxMarks += (Val(MyRow.Item(1)) - Val(MyRow.Item(2))) * Val(MyRow.Item(3))

        Next
    End Function
    ''' <summary>
    ''' Only when every section row passes validation are both setup panels, the grid and the pages
    ''' panel hidden and the tab control shown.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Check_Questions() Then
            Exit Sub
        End If
        Dim MyStr As String = ""
        pnlFirst.Visible = False
        pnlSecond.Visible = False
        SimpleTabControl1.Visible = True
        DataGridView1.Visible = False
        PagesPanel.Visible = False
    End Sub

    ''' <summary>
    ''' Splits the current section into groups. The dialog gets an empty list, and each entry it
    ''' holds after closing becomes a new row and a submenu item under that section.
    ''' </summary>
    Private Sub mnuAddGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddGroup.Click
        Dim MyDatagrid1 As DataGridView = DataGridView1
        ' A null section name in the first cell means there is no section to split.
        If IsDBNull(MyDatagrid1.CurrentRow.Cells(0).Value) Then
            Exit Sub
        End If
        Dim frm As New frmQSelGroups
        Dim m_Temp As SortedList = New SortedList(10)
        frm.txtSectionName.Text = CType(MyDatagrid1.CurrentRow.Cells(0).Value, String)
        frm.myGroups = m_Temp
        frm.ShowDialog()
        Dim m_RowGroup As DictionaryEntry, Added As Boolean = False
        For Each m_RowGroup In m_Temp
            Added = True
            Dim MyRow As DataRow = myDataSet.Tables(0).NewRow
            ' Group rows are named "Section | Group", the same key format that
            ' lblFirstNext_LinkClicked builds for m_Sections, and they start with zero counts and
            ' marks so Check_Questions forces the user to fill them.
            MyRow.Item(0) = MyDatagrid1.CurrentRow.Cells(0).Value & " | " & m_RowGroup.Value
            MyRow.Item(1) = 0
            MyRow.Item(2) = 0
            MyRow.Item(3) = 0
            MyRow.Item(4) = 0
            MyRow.Item(5) = MyDatagrid1.CurrentRow.Cells(0).Value
            MyRow.Item(6) = MyDatagrid1.CurrentRow.Cells(6).Value
            myDataSet.Tables(0).Rows.Add(MyRow)

            ' The section's menu entry is rebuilt rather than extended: existing subitem texts are
            ' copied out, the old entry removed, and a new one created with those subitems plus
            ' the new group.
            Dim SubNames(0) As String, SubString As Short = 0, MenuItem As MenuItem, GMItem As MenuItem, ISub As Short, Sub1 As String
            For ISub = 0 To ContextMenu1.MenuItems.Count - 1
                If ContextMenu1.MenuItems(ISub).Text = MyDatagrid1.CurrentRow.Cells(0).Value Then
                    For Each GMItem In ContextMenu1.MenuItems(ISub).MenuItems
                        ReDim Preserve SubNames(SubString)
                        SubNames(SubString) = GMItem.Text
                        SubString = SubString + 1
                    Next
                    ContextMenu1.MenuItems.RemoveAt(ISub)
                    Exit For
                End If
            Next
            MenuItem = New System.Windows.Forms.MenuItem(CType(MyDatagrid1.CurrentRow.Cells(0).Value, String), New System.EventHandler(AddressOf MenuClick))

            ' SubNames starts with one empty slot, so when the section had no menu entry yet, this
            ' test skips that slot and only the new group is added.
            For Each Sub1 In SubNames
                If Sub1 <> "" Then
                    MenuItem.MenuItems.Add(Sub1, New System.EventHandler(AddressOf MenuClick))
                End If
            Next
            MenuItem.MenuItems.Add(m_RowGroup.Value, New System.EventHandler(AddressOf MenuClick))

            ContextMenu1.MenuItems.Add(MenuItem)
        Next
        ' The undivided section row is removed only if the dialog produced at least one group;
        ' otherwise the grid is left as it was.
        If Added Then myDataTable.Rows.Remove(CType(MyDatagrid1.CurrentRow.DataBoundItem, DataRowView).Row)

    End Sub

    ''' <summary>
    ''' Removes the current group. Rows are looked up by the current row's parent-section cell, with
    ''' single quotes doubled so names containing an apostrophe still form a valid filter.
    ''' </summary>
    Private Sub mnuDeleteGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteGroup.Click
        Dim MyRow() As DataRow = myDataTable.Select("MainSection='" & Convert.ToString(DataGridView1.CurrentRow.Cells(5).Value).Replace("'", "''") & "'")
        ' Exactly one match means this is the section's only row. If its name equals its parent,
        ' it is an undivided section and is deleted; otherwise it is the last group, so a plain
        ' section row with zero counts is restored before the group goes, keeping the section in
        ' the grid.
        If MyRow.Length = 1 Then
            If MyRow(0).Item(0) = MyRow(0).Item(5) Then
                MyRow(0).Delete()
            Else
                Dim NewRow As DataRow = myDataTable.NewRow
                NewRow.Item(0) = (MyRow(0).Item(5))
                NewRow.Item(1) = 0
                NewRow.Item(2) = 0
                NewRow.Item(3) = 0
                NewRow.Item(4) = 0
                NewRow.Item(5) = (MyRow(0).Item(5))
                NewRow.Item(6) = (MyRow(0).Item(6))
                myDataTable.Rows.Add(NewRow)
                MyRow(0).Delete()
            End If

        Else
            ' With several groups sharing the parent, only the selected group row is removed.
            myDataTable.Rows.Remove(CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Row)
        End If

    End Sub

    ''' <summary>
    ''' Fires only on a user-committed change. It reloads the standards for the chosen medium and
    ''' clears their selection, so a standard must be picked again.
    ''' </summary>
    Private Sub cmbBoard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediumComboBox.SelectionChangeCommitted
        Dim myTable As DataTable = Class_MastClass.GetClasses(MediumComboBox.SelectedValue)
        StandardComboBox.DataSource = myTable
        StandardComboBox.DisplayMember = "ClassName"
        StandardComboBox.ValueMember = "id"
        StandardComboBox.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Fills the medium and exam type combos unselected and appends an "All" priority with id 0 to
    ''' the priority list.
    ''' </summary>
    Private Sub frmQSelection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyMediums As DataTable = Medium_MastClass.GetMediums()
        MediumComboBox.DataSource = MyMediums
        MediumComboBox.DisplayMember = "medium"
        MediumComboBox.ValueMember = "id"
        MediumComboBox.SelectedIndex = -1
        Dim MyExamTypes As DataTable = ExamTypes_MastClass.GetExamTypes()

        ExamNameComboBox.DataSource = MyExamTypes
        ExamNameComboBox.DisplayMember = "examName"
        ExamNameComboBox.ValueMember = "id"
        ExamNameComboBox.SelectedIndex = -1

        Dim MyQPriorities As DataTable = QuestionPriorityClass.GetQuestionPriorities()
        Dim MyPriority As DataRow = MyQPriorities.NewRow
        MyPriority("QPriority") = "All"
        MyPriority("id") = 0
        MyQPriorities.Rows.Add(MyPriority)
        QPriorityComboBox.DataSource = MyQPriorities
        QPriorityComboBox.DisplayMember = "QPriority"
        QPriorityComboBox.ValueMember = "id"
        If Not m_ValidSerialKey Then
            llblExport.Enabled = True

        Else
            llblExport.Enabled = True
        End If
        ' A comma-separated Fonts.txt beside the executable replaces the installed font families.
        ' Names are de-duplicated by exact text before trimming and come out in sorted key order.
        If System.IO.File.Exists(Application.StartupPath & "\Fonts.txt") Then
            Dim myStream As New System.IO.FileStream(Application.StartupPath & "\Fonts.txt", IO.FileMode.Open)
            Dim myReader As New System.IO.StreamReader(myStream)
            Dim AllFonts As String = myReader.ReadToEnd
            myReader.Close()
            myStream.Close()
            Dim Fonts As SortedList = New SortedList
            For Each FontNM As String In AllFonts.Split(",")
                If Not Fonts.ContainsKey(FontNM) Then
                    Fonts.Add(FontNM, FontNM)
                End If
            Next
            For Each Efont As DictionaryEntry In Fonts
                cmbFontName.Items.Add(Efont.Value.ToString.Trim)
                FontComboBox.Items.Add(Efont.Value.ToString.Trim)
            Next
        Else
            For Each Fm As FontFamily In FontFamily.Families
                cmbFontName.Items.Add(Fm.Name)
                FontComboBox.Items.Add(Fm.Name)
            Next
        End If
        ' Times New Roman is applied as the default text before the save names are loaded.
        FontComboBox.Text = "Times New Roman"
        FillSaveNames()

    End Sub

    ''' <summary>
    ''' Lists the subjects for the chosen medium and standard, keeping each subject id in the first
    ''' subitem.
    ''' </summary>
    Private Sub cmbStandard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StandardComboBox.SelectionChangeCommitted
        Dim MyTabel As DataTable = Subject_MastClass.GetSubjects(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue)
        SubjectsListView.Items.Clear()
        For Each MyRow As DataRow In MyTabel.Rows
            Dim MyItem As ListViewItem = SubjectsListView.Items.Add(MyRow.Item("subjectName"))
            MyItem.SubItems.Add(MyRow.Item("id"))
        Next
    End Sub

    ''' <summary>
    ''' Builds a chapter tree with lessons as child nodes, each node's Tag holding its id, then
    ''' loads question types for the medium and subject text, refreshes the grid and checks every
    ''' question type.
    ''' </summary>
    Private Sub cmbSubject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectComboBox.SelectionChangeCommitted
        Dim myTable As DataTable = Chapter_MastClass.GetChapters(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue)
        ChaptersTreeView.Nodes.Clear()
        For Each MyRow As DataRow In myTable.Rows

            Dim Mynode As TreeNode = ChaptersTreeView.Nodes.Add(MyRow.Item("chapterName"))
            Mynode.Tag = MyRow.Item("id")
            Dim LessonTable As DataTable = Lesson_MastClass.GetLessons(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue, MyRow.Item("id"))
            For Each LesRow As DataRow In LessonTable.Rows
                Dim LesNode As TreeNode = Mynode.Nodes.Add(LesRow.Item("lessonName"))
                LesNode.Tag = LesRow.Item("id")
            Next
        Next
        Dim myQuestionTypes As DataTable = QuestionTypesClass.GetQuestionTypes(MediumComboBox.SelectedValue, SubjectComboBox.Text)
        QuestionTypeListView.Items.Clear()
        For Each MyRow As DataRow In myQuestionTypes.Rows
            Dim MyItem As ListViewItem = QuestionTypeListView.Items.Add(MyRow.Item("QuestionType"))
            MyItem.SubItems.Add(MyRow.Item("id"))

        Next
        Fill_DataGrid(True)
        For I As Integer = 0 To QuestionTypeListView.Items.Count - 1
            QuestionTypeListView.Items(I).Checked = True
        Next
    End Sub

    Private Sub cmbChapter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Any change of exam type, including the reset to -1 during load, refreshes the grid.
    ''' </summary>
    Private Sub txtExamName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExamNameComboBox.SelectedIndexChanged
        Fill_DataGrid(True)
    End Sub

    Private Sub optPartA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Fill_DataGrid(True)
    End Sub

    Private Sub optPartB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Fill_DataGrid(True)
    End Sub

    Private Sub optBoth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Fill_DataGrid(True)
    End Sub

    ''' <summary>
    ''' Toggles every question type together. With an empty list, Check stays False and the loop
    ''' does nothing, so the link text is left as is.
    ''' </summary>
    Private Sub llblTopicSelectAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblTopicSelectAll.LinkClicked
        Dim Check As Boolean
        If QuestionTypeListView.Items.Count > 0 Then
            If llblTopicSelectAll.Text = "Select All" Then
                Check = True
                llblTopicSelectAll.Text = "DeSelect All"
            Else
                Check = False
                llblTopicSelectAll.Text = "Select All"
            End If
        End If
        For I As Short = 0 To QuestionTypeListView.Items.Count - 1
            QuestionTypeListView.Items(I).Checked = Check
        Next
    End Sub

    ''' <summary>
    ''' Only top-level chapter nodes are toggled; lesson nodes are left unchanged.
    ''' </summary>
    Private Sub llblChapterSelectAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblChapterSelectAll.LinkClicked
        If llblChapterSelectAll.Text = "Select All" Then
            llblChapterSelectAll.Text = "Deselect All"
            For Each MyNode As TreeNode In ChaptersTreeView.Nodes
                MyNode.Checked = True
            Next
        Else
            llblChapterSelectAll.Text = "Select All"
            For Each MyNode As TreeNode In ChaptersTreeView.Nodes
                MyNode.Checked = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Gives section numbers 1 to 20 distinct colour names; any other index, including every
    ''' section after the twentieth, falls back to "Blue".
    ''' </summary>
    Private Function GetColor(ByVal Index As Short) As String
        Select Case Index
            Case 1 : Return "RosyBrown"
            Case 2 : Return "Salmon"
            Case 3 : Return "Tan"
            Case 4 : Return "SteelBlue"
            Case 5 : Return "Orchid"
            Case 6 : Return "SaddleBrown"
            Case 7 : Return "DarkKhaki"
            Case 8 : Return "DarkOrange"
            Case 9 : Return "LightSeaGreen"
            Case 10 : Return "DarkSeaGreen"
            Case 11 : Return "InactiveCaption"
            Case 12 : Return "DarkOrchid"
            Case 13 : Return "Aquamarine"
            Case 14 : Return "Pink"
            Case 15 : Return "Thistle"
            Case 16 : Return "Lavender"
            Case 17 : Return "DeepSkyBlue"
            Case 18 : Return "AliceBlue"
            Case 19 : Return "LightSteelBlue"
            Case 20 : Return "Khaki"
            Case Else : Return "Blue"
        End Select
    End Function

    ''' <summary>
    ''' Validates the setup fields in order and stops at the first missing one.
    ''' </summary>
    Private Sub lblFirstNext_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblFirstNext.LinkClicked
        If MediumComboBox.SelectedIndex < 0 Then
            System.Windows.Forms.MessageBox.Show("Category should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If StandardComboBox.SelectedIndex < 0 Then
            System.Windows.Forms.MessageBox.Show("Standard should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If SubjectsListView.CheckedItems.Count = 0 Then
            System.Windows.Forms.MessageBox.Show("Subject should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If txtNoSection.Text = "" Then
            System.Windows.Forms.MessageBox.Show("No of Sections should be filled", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If FontComboBox.SelectedIndex < 0 Then
            System.Windows.Forms.MessageBox.Show("Font should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If FontSizeComboBox.SelectedIndex < 0 Then
            System.Windows.Forms.MessageBox.Show("Font Size should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Colours are assigned from the context menu in its current order: each group is keyed
        ' "Section | Group" and an undivided section by its own name, numbered from 1. Three
        ' sections where the second has two groups get colours 1, 2, 3 and 4.
        m_Sections.Clear()
        Dim I As Short = 1
        For Each MItem As MenuItem In ContextMenu1.MenuItems
            If MItem.MenuItems.Count > 0 Then
                For Each Mnu As MenuItem In MItem.MenuItems
                    m_Sections.Add(MItem.Text & " | " & Mnu.Text, GetColor(I))
                    I = I + 1
                Next
            Else
                m_Sections.Add(MItem.Text, GetColor(I))
                I = I + 1
            End If
        Next
        ' Every row's selected-question count is reset and the second table emptied before a new
        ' selection begins.
        For Each MyRow As DataRow In myDataSet.Tables(0).Rows
            MyRow("SelQ") = 0
        Next
        myDataSet.Tables(1).Rows.Clear()
        ' In manual mode, removing the context menus stops sections being split or merged once
        ' searching has started.
        If optManual.Checked Then
            btnSearch_Click(sender, e)
            DataGrid1.ContextMenu = Nothing
            DataGridView1.ContextMenu = Nothing
        Else
            FindFiles_Auto()
        End If
    End Sub

End Class
