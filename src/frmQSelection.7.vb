' Saves and reloads section layouts under a save name in SectionsInfo.xml in the application
' folder, and re-pages the loaded questions when the subject or chapter filter changes. Saving
' copies each row of the first table of myDataSet into the SaveNames table for that name. Choosing
' a saved name rebuilds the Sections and QuestionPaths tables, rebinds the grid and refills the
' context menu. The subject and chapter handlers refill the dependent combo boxes with an "All"
' entry of id 0, renumber the Page column of myQuestions, recreate the page buttons and show page
' 1 through FillControls.
Imports System.Xml
Imports System.IO


Partial Public Class frmQSelection
    Inherits System.Windows.Forms.Form

#Region "Form Control Events"

    ''' <summary>
    ''' Reuses the export link handler with Nothing for both sender and event data, so preview runs
    ''' that handler without any sender or event details.
    ''' </summary>
    Private Sub PreviewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewButton.Click
        llblExport_LinkClicked(Nothing, Nothing)
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' An empty save name stops here, before the file is read or written.
        If SaveNamesComboBox.Text = String.Empty Then
            MessageBox.Show("Save Name is required", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim xmlSet As New DataSet
        Dim mSaveName As String = SaveNamesComboBox.Text
        Dim saveRow As DataRow
        Dim mySelect() As DataRow
        ' An existing file supplies its own schema. Otherwise the SaveNames table is built with
        ' the seven stored columns, so the Select and NewRow calls below find them.
        If System.IO.File.Exists(Application.StartupPath + "\SectionsInfo.xml") Then
            xmlSet.ReadXml(Application.StartupPath + "\SectionsInfo.xml")
        Else
            xmlSet.Tables.Add("SaveNames")
            xmlSet.Tables("SaveNames").Columns.Add("SectionName", GetType(System.String))
            xmlSet.Tables("SaveNames").Columns.Add("NoQ", GetType(System.Int32))
            xmlSet.Tables("SaveNames").Columns.Add("Choice", GetType(System.Int32))
            xmlSet.Tables("SaveNames").Columns.Add("MaxMarks", GetType(System.Double))
            xmlSet.Tables("SaveNames").Columns.Add("SubHeading", GetType(System.String))
            xmlSet.Tables("SaveNames").Columns.Add("SecMarks", GetType(System.String))
            xmlSet.Tables("SaveNames").Columns.Add("SaveName", GetType(System.String))
        End If
        ' Single quotes are doubled so a name such as Term's Test stays one string literal inside
        ' the filter expression.
        mySelect = xmlSet.Tables("SaveNames").Select("SaveName='" + mSaveName.Replace("'", "''") + "'")
        ' When the save name already exists, its stored rows are removed first and each grid
        ' section is then written again.
        If mySelect.Length > 0 Then 'If exiting then overwrite
            Dim mDataRow As DataRow
            Dim myRows() As DataRow
            ' Delete marks these rows as deleted. WriteXml writes only current rows, so the old
            ' entries for this name drop out of the file.
            For Each mDataRow In mySelect
                mDataRow.Delete()
            Next
            For Each mDataRow In myDataSet.Tables(0).Rows
                ' Select skips deleted rows by default, so a match here can only be a row added
                ' earlier in this loop. This happens when two grid rows share a section name, and
                ' the later grid row then overwrites the earlier one instead of adding a
                ' duplicate.
                myRows = xmlSet.Tables("SaveNames").Select("SectionName='" & mDataRow("SectionName").ToString().Replace("'", "''") & "' and SaveName='" & mSaveName.Replace("'", "''") & "'")
                If myRows.Length = 0 Then
                    saveRow = xmlSet.Tables("SaveNames").NewRow()
                    saveRow("SectionName") = mDataRow("SectionName")
                    saveRow("NoQ") = mDataRow("NoQ")
                    saveRow("Choice") = mDataRow("Choice")
                    saveRow("MaxMarks") = mDataRow("MaxMarks")
                    saveRow("SubHeading") = mDataRow("SubHeading")
                    saveRow("SecMarks") = mDataRow("SecMarks")
                    saveRow("SaveName") = mSaveName
                    xmlSet.Tables("SaveNames").Rows.Add(saveRow)
                Else
                    ' Copies the grid values onto the row that already holds this section and save
                    ' name, so the file keeps one row per section name.
                    saveRow = myRows(0)
                    saveRow("SectionName") = mDataRow("SectionName")
                    saveRow("NoQ") = mDataRow("NoQ")
                    saveRow("Choice") = mDataRow("Choice")
                    saveRow("MaxMarks") = mDataRow("MaxMarks")
                    saveRow("SubHeading") = mDataRow("SubHeading")
                    saveRow("SecMarks") = mDataRow("SecMarks")
                    saveRow("SaveName") = mSaveName
                End If
            Next
        Else
            Dim mDataRow As DataRow
            ' For a new save name, one row is appended for each grid section, with no duplicate
            ' check.
            For Each mDataRow In myDataSet.Tables(0).Rows
                saveRow = xmlSet.Tables("SaveNames").NewRow()
                saveRow("SectionName") = mDataRow("SectionName")
                saveRow("NoQ") = mDataRow("NoQ")
                saveRow("Choice") = mDataRow("Choice")
                saveRow("MaxMarks") = mDataRow("MaxMarks")
                saveRow("SubHeading") = mDataRow("SubHeading")
                saveRow("SecMarks") = mDataRow("SecMarks")
                saveRow("SaveName") = mSaveName
                xmlSet.Tables("SaveNames").Rows.Add(saveRow)
            Next
        End If
        ' Rewrites the whole file, including the rows stored under every other save name.
        xmlSet.WriteXml(Application.StartupPath + "\SectionsInfo.xml")
        MessageBox.Show("Sections information saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' FillSaveNames clears and reloads the list, so the name is put back into the text
        ' afterwards to keep it shown.
        FillSaveNames()
        SaveNamesComboBox.Text = mSaveName
    End Sub

    ''' <summary>
    ''' Lists each distinct save name once, sorted, followed by "&lt;New&gt;". If the file does not
    ''' exist, only "&lt;New&gt;" is added.
    ''' </summary>
    Private Sub FillSaveNames()
        Dim xmlSet As New DataSet
        If System.IO.File.Exists(Application.StartupPath + "\SectionsInfo.xml") Then
            Dim saveRow As DataRow
            xmlSet.ReadXml(Application.StartupPath + "\SectionsInfo.xml")
            ' The SortedList keys the names, which drops duplicates and returns them in sorted
            ' order. Each value equals its key.
            Dim savenames As New SortedList
            ' Reads the first table of the file, which is the SaveNames table written by
            ' SaveButton_Click.
            For Each saveRow In xmlSet.Tables(0).Rows
                If Not savenames.ContainsKey(saveRow("SaveName").ToString) Then
                    savenames.Add(saveRow("SaveName").ToString, saveRow("SaveName").ToString)
                End If
            Next
            ' The list is cleared only in this branch, when the file exists.
            SaveNamesComboBox.Items.Clear()
            Dim objenum As IDictionaryEnumerator
            objenum = savenames.GetEnumerator
            Dim objEntry As DictionaryEntry
            Do While objenum.MoveNext
                objEntry = objenum.Current
                SaveNamesComboBox.Items.Add(objEntry.Value.ToString)
            Loop
        End If
        ' "<New>" always ends the list. Selecting it makes
        ' SaveNamesComboBox_SelectionChangeCommitted prompt for a name.
        SaveNamesComboBox.Items.Add("<New>")
    End Sub

    Private Sub SaveNamesComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveNamesComboBox.SelectionChangeCommitted
        Dim SNo As Integer
        ' Only a real save name loads data. Selecting "<New>" takes the Else branch.
        If SaveNamesComboBox.SelectedIndex >= 0 And SaveNamesComboBox.Text <> "<New>" Then
            Dim dSet As New DataSet
            dSet.ReadXml(Application.StartupPath + "\SectionsInfo.xml")
            ' Besides the stored columns, the grid table carries the working columns SelQ,
            ' MainSection, Q_Order and BalQ. These are not saved and are initialised below.
            myDataTable = New DataTable("Sections")
            myDataTable.Columns.Add("SectionName", GetType(System.String))
            myDataTable.Columns.Add("NoQ", GetType(System.Int32))
            myDataTable.Columns.Add("Choice", GetType(System.Int32))
            myDataTable.Columns.Add("MaxMarks", GetType(System.Double))
            myDataTable.Columns.Add("SelQ", GetType(System.Int32))
            myDataTable.Columns.Add("MainSection", GetType(System.String))
            myDataTable.Columns.Add("Q_Order", GetType(System.Int32))
            myDataTable.Columns.Add("SubHeading", GetType(System.String))
            myDataTable.Columns.Add("SecMarks", GetType(System.String))
            myDataTable.Columns.Add("BalQ", GetType(System.Int32))
            ' The menu is rebuilt with one item per loaded section, and each item is wired to
            ' MenuClick.
            ContextMenu1.MenuItems.Clear()
            Dim mc As Integer = 1
            Dim mTotalMarks As Double = 0
            Dim mSelRows() As DataRow = dSet.Tables(0).Select("SaveName='" & SaveNamesComboBox.Text.Replace("'", "''") & "'")
            For SNo = 0 To mSelRows.Length - 1
                Dim mDataRow, mNewRow As DataRow
                mDataRow = mSelRows(SNo)
                mNewRow = myDataTable.NewRow
                ' The numeric indexes follow the column order above: 0 SectionName, 1 NoQ, 2
                ' Choice, 3 MaxMarks, 4 SelQ, 5 MainSection, 6 Q_Order, 7 SubHeading, 8 SecMarks,
                ' 9 BalQ.
                mNewRow(0) = mDataRow("SectionName") 'Name
                mNewRow(5) = mDataRow("SectionName") 'MainSection
                mNewRow(1) = mDataRow("NoQ") 'Questions selected
                mNewRow(2) = mDataRow("Choice") 'Choices
                mNewRow(3) = mDataRow("MaxMarks")  'MarksQ
                mNewRow(4) = 0 'Selected Questions
                mNewRow(6) = mc
                mNewRow(7) = mDataRow("SubHeading")
                mNewRow(8) = mDataRow("SecMarks")
                mNewRow(9) = 0 'BalQ Questions
                myDataTable.Rows.Add(mNewRow)
                ContextMenu1.MenuItems.Add(mNewRow(0), AddressOf MenuClick)
                ' Each section adds (NoQ − Choice) × MaxMarks to the total. For example, NoQ 6,
                ' Choice 2 and MaxMarks 2.5 add 10 marks.
                mTotalMarks += (Convert.ToDouble(mNewRow(1)) - Convert.ToDouble(mNewRow(2))) * Convert.ToDouble(mNewRow(3))
            Next

            ' The question paths table starts empty for the loaded layout.
            mySectionDataTable = New DataTable("QuestionPaths")
            mySectionDataTable.Columns.Add("SectionName", GetType(System.String))
            mySectionDataTable.Columns.Add("QNo", GetType(System.Int32))
            mySectionDataTable.Columns.Add("Path", GetType(System.String))

            ' Sections is added first so that SaveButton_Click, which reads myDataSet.Tables(0),
            ' saves this grid table.
            myDataSet = New DataSet
            myDataSet.Tables.Add(myDataTable)
            myDataSet.Tables.Add(mySectionDataTable)
            ' With AutoGenerateColumns off, the grid shows only its designer-defined columns,
            ' bound by property name.
            DataGridView1.AutoGenerateColumns = False
            DataGridView1.DataSource = myDataSet.Tables("Sections")
            lblFirstNext.Enabled = True
            txtNoSection.Text = myDataSet.Tables("Sections").Rows.Count
            TotalMarksTextBox.Text = mTotalMarks.ToString
        Else
            ' InputBox returns an empty string on Cancel, which leaves the list unchanged. A typed
            ' name exists only in the combo box until it is saved.
            Dim sName As String = InputBox("Enter Blue Print Name")
            If sName <> "" Then
                SaveNamesComboBox.Items.Add(sName)
                SaveNamesComboBox.Text = sName
            End If
        End If
    End Sub
#End Region

    Private Sub SubjectsListView_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles SubjectsListView.ItemChecked
        ' The grid is refilled only while at least one subject stays checked. Unchecking the last
        ' subject leaves the grid as it is.
        If SubjectsListView.CheckedItems.Count > 0 Then
            Fill_DataGrid(True)
        End If
    End Sub

    Private Sub SubjectSelComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectSelComboBox.SelectionChangeCommitted
        Dim dt As DataTable
        dt = Chapter_MastClass.GetChapters(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectSelComboBox.SelectedValue)
        ' An "All" row with id 0 is appended and preselected. An id of 0 is treated below as "no
        ' filter".
        Dim dr As DataRow = dt.NewRow
        dr("chapterName") = "All"
        dr("id") = 0
        dt.Rows.Add(dr)
        ChapterSelComboBox.DataSource = dt
        ChapterSelComboBox.DisplayMember = "chapterName"
        ChapterSelComboBox.ValueMember = "id"
        ChapterSelComboBox.SelectedValue = 0

        ' Question types are looked up by the subject's display text, not by its id.
        Dim dtType As DataTable = QuestionTypesClass.GetQuestionTypes(MediumComboBox.SelectedValue, SubjectSelComboBox.Text)
        dr = dtType.NewRow
        dr("QuestionType") = "All"
        dr("id") = 0
        dtType.Rows.Add(dr)
        QuestionTypeComboBox.DataSource = dtType
        QuestionTypeComboBox.DisplayMember = "QuestionType"
        QuestionTypeComboBox.ValueMember = "id"
        QuestionTypeComboBox.SelectedValue = 0

        ' Paging runs only after questions have been loaded.
        If myQuestions Is Nothing Then
            Exit Sub
        End If
        ' Val returns 0 for non-numeric text, so an empty or invalid page size skips paging.
        If Val(QuestionsPerPageTextBox.Text) > 0 Then
            ' Every Page value is cleared first, so questions outside the new filter belong to no
            ' page.
            For Each drRow As DataRow In myQuestions.Rows
                drRow("Page") = DBNull.Value
            Next

            Dim foundrows() As DataRow
            If Convert.ToInt32(SubjectSelComboBox.SelectedValue) = 0 Then
                foundrows = myQuestions.Select("")
            Else
                foundrows = myQuestions.Select("SubjectId=" & Convert.ToInt32(SubjectSelComboBox.SelectedValue) & "")
            End If
            ' A fractional page size is rounded up. For example, 2.5 becomes 3.
            Dim Number As Integer = CInt(Math.Ceiling(Val(QuestionsPerPageTextBox.Text)))
            Dim Pages As Double
            ' Fewer rows than the page size, including none, still give one page.
            If foundrows.Length > Number Then
                Pages = foundrows.Length / Number
            Else
                Pages = 1
            End If
            NoofQuestionsLabel.Text = "No of Questions: " & foundrows.Length
            Dim nopage As Integer = 0
            ' A fractional quotient is rounded up to a whole page. For example, 23 rows at 10 per
            ' page give 2.3, so 3 pages, while 20 rows give exactly 2.
            If Pages <> Math.Floor(Pages) Then
                nopage = Convert.ToInt32(Math.Floor(Pages))
                nopage += 1
            Else
                nopage = Convert.ToInt32(Pages)
            End If
            ' Disposing a control removes it from the panel, so this loop ends once the panel is
            ' empty.
            Do While PagesFlowLayoutPanel.Controls.Count > 0
                PagesFlowLayoutPanel.Controls(0).Dispose()
            Loop
            PagesFlowLayoutPanel.Controls.Clear()
            Dim j As Integer = 0
            For i As Integer = 1 To nopage
                ' PageButton holds the most recently created button. Each button gets its own
                ' Click handler.
                PageButton = New Button
                PageButton.Name = "Page" & i
                PageButton.Text = i
                PageButton.Width = 29
                PageButton.Height = 24
                PageButton.FlatStyle = FlatStyle.Flat
                ' Page 1 starts highlighted because it is the page shown by FillControls(1) below.
                If i = 1 Then
                    PageButton.BackColor = Color.Green
                    PageButton.ForeColor = Color.Black
                Else
                    PageButton.BackColor = Color.IndianRed
                    PageButton.ForeColor = Color.White
                End If
                AddHandler PageButton.Click, AddressOf PageButton_Click
                PagesFlowLayoutPanel.Controls.Add(PageButton)
                ' Each pass advances j by Number rows and numbers them with the current page. With
                ' 23 rows at 10 per page, rows 0–9 get page 1, rows 10–19 page 2 and rows 20–22
                ' page 3. The guard skips the index values past the last row.
                For p As Integer = j To j + Number - 1
                    If j < foundrows.Length Then
                        foundrows(j).Item("Page") = i
                    End If
                    j = j + 1
                Next
            Next
            ' The panel stays hidden while FillControls builds page 1 and is shown again
            ' afterwards.
            pnlControls.Visible = False
            FillControls(1)
            pnlControls.Visible = True
        End If
    End Sub

    Private Sub ChapterSelComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChapterSelComboBox.SelectionChangeCommitted
        ' Topics are refilled for the chosen chapter, with an "All" entry of id 0 preselected.
        Dim dt As DataTable = Lesson_MastClass.GetLessons(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectSelComboBox.SelectedValue, ChapterSelComboBox.SelectedValue)
        Dim dr As DataRow = dt.NewRow
        dr("lessonName") = "All"
        dr("id") = 0
        dt.Rows.Add(dr)
        TopicComboBox.DataSource = dt
        TopicComboBox.DisplayMember = "lessonName"
        TopicComboBox.ValueMember = "id"
        TopicComboBox.SelectedValue = 0

        ' From here on, the paging matches the subject handler, but the rows are chosen by
        ' chapter.
        If myQuestions Is Nothing Then
            Exit Sub
        End If
        If Val(QuestionsPerPageTextBox.Text) > 0 Then
            For Each drRow As DataRow In myQuestions.Rows
                drRow("Page") = DBNull.Value
            Next

            Dim foundrows() As DataRow
            ' Chapter "All" falls back to the subject filter. A specific chapter filters by
            ' ChapterId only, without the subject.
            If Convert.ToInt32(ChapterSelComboBox.SelectedValue) = 0 Then
                If Convert.ToInt32(SubjectSelComboBox.SelectedValue) = 0 Then
                    foundrows = myQuestions.Select("")
                Else
                    foundrows = myQuestions.Select("SubjectId=" & Convert.ToInt32(SubjectSelComboBox.SelectedValue) & "")
                End If
            Else
                foundrows = myQuestions.Select("ChapterId=" & Convert.ToInt32(ChapterSelComboBox.SelectedValue) & "")
            End If
            ' Same rounding as in the subject handler: the page size is rounded up, and a partial
            ' last page counts as a page.
            Dim Number As Integer = CInt(Math.Ceiling(Val(QuestionsPerPageTextBox.Text)))
            Dim Pages As Double
            If foundrows.Length > Number Then
                Pages = foundrows.Length / Number
            Else
                Pages = 1
            End If
            NoofQuestionsLabel.Text = "No of Questions: " & foundrows.Length
            Dim nopage As Integer = 0
            If Pages <> Math.Floor(Pages) Then
                nopage = Convert.ToInt32(Math.Floor(Pages))
                nopage += 1
            Else
                nopage = Convert.ToInt32(Pages)
            End If
            ' Old page buttons are disposed before the new set is added.
            Do While PagesFlowLayoutPanel.Controls.Count > 0
                PagesFlowLayoutPanel.Controls(0).Dispose()
            Loop
            PagesFlowLayoutPanel.Controls.Clear()
            Dim j As Integer = 0
            For i As Integer = 1 To nopage
                PageButton = New Button
                PageButton.Name = "Page" & i
                PageButton.Text = i
                PageButton.Width = 29
                PageButton.Height = 24
                PageButton.FlatStyle = FlatStyle.Flat
                If i = 1 Then
                    PageButton.BackColor = Color.Green
                    PageButton.ForeColor = Color.Black
                Else
                    PageButton.BackColor = Color.IndianRed
                    PageButton.ForeColor = Color.White
                End If
                AddHandler PageButton.Click, AddressOf PageButton_Click
                PagesFlowLayoutPanel.Controls.Add(PageButton)
                ' Rows are numbered in page-sized blocks in the same way as in the subject
                ' handler.
                For p As Integer = j To j + Number - 1
                    If j < foundrows.Length Then
                        foundrows(j).Item("Page") = i
                    End If
                    j = j + 1
                Next
            Next
            ' Page 1 is rebuilt while the panel is hidden.
            pnlControls.Visible = False
            FillControls(1)
            pnlControls.Visible = True
        End If
    End Sub
End Class
