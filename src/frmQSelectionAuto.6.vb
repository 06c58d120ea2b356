' Lets the user set extra selection settings for each section row of DataGridView1 through modal
' pickers, and loads a saved blueprint of sections into the grid. Clicking a button column opens a
' picker preloaded from the row's stored value, and the picker's result is written back into
' another cell of the same row. Picking a saved name reads that name's sections from
' SectionsInfo.xml into a fresh Sections table bound to the grid, with an empty QuestionPaths
' table beside it in myDataSet. It also refreshes the section count, the total marks and the
' section context menu. The chapter and question-type pickers need a medium and at least one
' checked subject first.
Partial Public Class frmQSelectionAuto
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Column 9 opens the priority picker. The value stored in cell 12 is passed in unless it
        ' is DBNull, and whatever the picker holds afterwards is written back, even if the user
        ' changed nothing.
        If e.ColumnIndex = 9 Then
            Dim myForm As New QPriorityAutoForm
            If Not IsDBNull(Me.DataGridView1.CurrentRow.Cells(12).Value) Then
                myForm.QPrioritySelected = Me.DataGridView1.CurrentRow.Cells(12).Value
            End If
            myForm.ShowDialog()
            Me.DataGridView1.CurrentRow.Cells(12).Value = myForm.QPrioritySelected
        End If

        If e.ColumnIndex = 10 Then
            ' The chapter picker also needs a standard, unlike the question-type picker below. It
            ' silently does nothing while any of the three is unset.
            If Me.MediumComboBox.SelectedIndex < 0 Then Exit Sub
            If Me.StandardComboBox.SelectedIndex < 0 Then Exit Sub
            If Me.SubjectListView.CheckedItems.Count = 0 Then Exit Sub
            Dim Subject As String = ""
            For Each Item As ListViewItem In Me.SubjectListView.CheckedItems
                ' Subject codes come from the second subitem and are joined by commas. Two checked
                ' codes 3 and 5 give "3,5,", and the trailing comma is cut to leave "3,5".
                Subject = Subject & Item.SubItems(1).Text & ","
            Next
            If Subject.Length > 1 Then
                Subject = Subject.Substring(0, Subject.Length - 1)
            End If

            ' Cell 1 holds the section's question count. Without it, the picker cannot be told how
            ' many questions to choose.
            If IsDBNull(Me.DataGridView1.CurrentRow.Cells(1).Value) Then
                System.Windows.Forms.MessageBox.Show("No of Questions required")
                Exit Sub
            End If

            Dim totalQ As Integer = CInt(Me.DataGridView1.CurrentRow.Cells(1).Value)
            Dim ChoiceQ As Integer = 0
            If Not IsDBNull(Me.DataGridView1.CurrentRow.Cells(2).Value) Then
                ChoiceQ = CInt(Me.DataGridView1.CurrentRow.Cells(2).Value)
            End If
            Dim myForm As New ChaptersAutoForm
            myForm.Medium = CInt(Me.MediumComboBox.SelectedValue)
            myForm.Standard = CInt(Me.StandardComboBox.SelectedValue)
            myForm.Subject = Subject
            myForm.FormLoad = True
            ' All the section's questions, choices included (10 with 2 choices gives 10): the paper lists
            ' them all, and Check_Questions wants NoQ picked.
            myForm.TotalQuestions = totalQ
            ' An earlier query in cell 13 is handed back so the picker can reopen with the
            ' previous choice. An empty string is treated the same as no value.
            If Not IsDBNull(Me.DataGridView1.CurrentRow.Cells(13).Value) Then
                If Me.DataGridView1.CurrentRow.Cells(13).Value <> "" Then
                    myForm.ReturnQuery = Me.DataGridView1.CurrentRow.Cells(13).Value.ToString
                End If
            End If
            myForm.ShowDialog()
            ' Only the first row's choice spreads to other rows. Besides storing its own query, it
            ' gives every later row with no query yet the value ReturnQueryNoQuestions, while rows
            ' that already have one keep it.
            If Me.DataGridView1.CurrentRow.Index = 0 Then
                Me.DataGridView1.CurrentRow.Cells(13).Value = myForm.ReturnQuery
                Dim nRow As Integer
                For nRow = 1 To Me.DataGridView1.RowCount - 1
                    If IsDBNull(Me.DataGridView1.Rows(nRow).Cells(13).Value) OrElse Me.DataGridView1.Rows(nRow).Cells(13).Value = "" Then
                        Me.DataGridView1.Rows(nRow).Cells(13).Value = myForm.ReturnQueryNoQuestions
                    End If
                Next nRow
            Else
                Me.DataGridView1.CurrentRow.Cells(13).Value = myForm.ReturnQuery
            End If


        End If
        If e.ColumnIndex = 11 Then
            If Me.MediumComboBox.SelectedIndex < 0 Then Exit Sub
            If Me.SubjectListView.CheckedItems.Count = 0 Then Exit Sub
            Dim Subject As String = ""
            For Each Item As ListViewItem In Me.SubjectListView.CheckedItems
                ' Unlike the chapter list, this one uses the item text and quotes each entry, so
                ' subjects A and B give 'A','B'.
                Subject = Subject & "'" & Item.Text & "',"
            Next
            If Subject.Length > 1 Then
                Subject = Subject.Substring(0, Subject.Length - 1)
            End If

            Dim myForm As New QTypeAutoForm
            myForm.Medium = CInt(Me.MediumComboBox.SelectedValue)
            myForm.Subject = Subject
            If Not IsDBNull(Me.DataGridView1.CurrentRow.Cells(14).Value) Then
                ' Cell 14 keeps the chosen question types between openings of the picker.
                myForm.QTypeSelected = Me.DataGridView1.CurrentRow.Cells(14).Value
            End If
            myForm.ShowDialog()
            Me.DataGridView1.CurrentRow.Cells(14).Value = myForm.QTypeSelected
        End If

        If e.ColumnIndex = 15 Then
            Dim myForm As New PreviousQuestionPapersForm
            If Not IsDBNull(Me.DataGridView1.CurrentRow.Cells(16).Value) Then
                Dim savedValue As String = Me.DataGridView1.CurrentRow.Cells(16).Value.ToString
                ' Cell 16 keeps the previous-papers filter in the form from#to#type. A value that
                ' does not split into exactly three parts is ignored, and the picker opens with
                ' its own defaults.
                Dim savedValues() As String = savedValue.Split("#"c)
                If savedValues.Length = 3 Then
                    myForm.FromDateSelected = savedValues(0)
                    myForm.ToDateSelected = savedValues(1)
                    myForm.TypeSelected = savedValues(2)
                End If
            End If

            myForm.ShowDialog()
            ' The value is rebuilt from the picker after every opening, in the same from#to#type
            ' layout that is read above.
            Me.DataGridView1.CurrentRow.Cells(16).Value = myForm.FromDateSelected & "#" & myForm.ToDateSelected & "#" & myForm.TypeSelected
        End If
    End Sub

    Private Sub SaveNamesComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveNamesComboBox.SelectionChangeCommitted
        Dim myDS As DataSet

        ' Choosing an existing name loads that blueprint. Choosing <New>, or having nothing
        ' selected, asks for a new blueprint name instead.
        If Me.SaveNamesComboBox.SelectedIndex >= 0 And Me.SaveNamesComboBox.Text <> "<New>" Then
            myDS = New DataSet
            ' The XML file in the startup folder holds the saved blueprints. The rows of its first
            ' table are filtered by SaveName, one row per section.
            myDS.ReadXml(Application.StartupPath & "\SectionsInfo.xml")
            ' Each load builds a new table for the grid's source, so any per-row picker values
            ' from the previous blueprint are dropped.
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
            myDataTable.Columns.Add("QPriority", GetType(System.String))
            myDataTable.Columns.Add("Chapters", GetType(System.String))
            myDataTable.Columns.Add("QTypes", GetType(System.String))
            myDataTable.Columns.Add("QPriorityValue", GetType(System.String))
            myDataTable.Columns.Add("ChaptersValue", GetType(System.String))
            myDataTable.Columns.Add("QTypesValue", GetType(System.String))
            myDataTable.Columns.Add("Mode", GetType(System.String))
            myDataTable.Columns.Add("ModeValue", GetType(System.String))
            myDataTable.Columns.Add("BalQ", GetType(System.Int32))
            Dim myRow As DataRow
            Dim mySaveRow As DataRow
            Dim Q_Order As Integer
            Dim intMaxRows As Double
            ContextMenu1.MenuItems.Clear()
            Q_Order = 1
            intMaxRows = 0
            ' Apostrophes are doubled so that a name containing ' still forms a valid Select
            ' filter string.
            For Each myRow In myDS.Tables(0).Select("SaveName='" & Me.SaveNamesComboBox.Text.Replace("'", "''") & "'")
                mySaveRow = myDataTable.NewRow()
                mySaveRow.Item(0) = myRow("SectionName")
                ' MainSection starts as a copy of the section name. SelQ and QPriority start at 0,
                ' and the picker-value columns stay empty.
                mySaveRow.Item(5) = myRow("SectionName")
                mySaveRow.Item(1) = myRow("NoQ")
                mySaveRow.Item(2) = myRow("Choice")
                mySaveRow.Item(3) = myRow("MaxMarks")
                mySaveRow.Item(4) = 0
                mySaveRow.Item(6) = Q_Order
                mySaveRow.Item(7) = myRow("SubHeading")
                mySaveRow.Item(8) = myRow("SecMarks")
                mySaveRow.Item(9) = 0
                myDataTable.Rows.Add(mySaveRow)
                ' Each section also becomes a context-menu item, handled by MenuClick.
                ContextMenu1.MenuItems.Add(mySaveRow.Item(0), AddressOf MenuClick)
                ' Marks count only the questions that must be answered. For example, NoQ 10,
                ' Choice 2 and MaxMarks 5 add (10 - 2) * 5 = 40.
                intMaxRows = intMaxRows + ((Convert.ToDouble(mySaveRow.Item(1))) - (Convert.ToDouble(mySaveRow.Item(2)))) * (Convert.ToDouble(mySaveRow.Item(3)))
            Next

            mySectionDataTable = New DataTable("QuestionPaths")
            mySectionDataTable.Columns.Add("SectionName", GetType(System.String))
            mySectionDataTable.Columns.Add("QNo", GetType(System.Int32))
            mySectionDataTable.Columns.Add("Path", GetType(System.String))

            myDataSet = New DataSet
            myDataSet.Tables.Add(myDataTable)
            myDataSet.Tables.Add(mySectionDataTable)
            ' Turning off column generation keeps the grid's predefined columns, so binding adds
            ' no columns from the table.
            Me.DataGridView1.AutoGenerateColumns = False
            Me.DataGridView1.DataSource = myDataSet.Tables("Sections")

            Me.lblFirstNext.Enabled = True

            Me.txtNoSection.Text = myDataSet.Tables("Sections").Rows.Count
            Me.TotalMarksTextBox.Text = intMaxRows.ToString

        Else
            Dim NewName As String
            NewName = InputBox("Enter Blue Print Name")
            ' Cancelling or entering nothing adds no name. A new name is only added to the list
            ' and selected; nothing is loaded or saved here.
            If NewName <> "" Then
                Me.SaveNamesComboBox.Items.Add(NewName)
                Me.SaveNamesComboBox.Text = NewName
            End If

        End If
    End Sub

End Class
