' Builds and edits the section layout of a question paper, then checks it before moving on.
' Fill_DataGrid loads the sections stored for the chosen medium and exam, or makes txtNoSection
' blank ones, and adds selector columns to them. It pairs this "Sections" table with an empty
' "QuestionPaths" table in myDataSet and binds the first table to DataGridView1. ContextMenu1
' holds one entry per section; mnuAddGroup_Click splits a section into group rows and
' mnuDeleteGroup_Click merges them back. Check_Questions validates each section against the path
' rows and totals MaxMarks, and the Load handler fills the combos the rest of the form depends on.
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.StringReader
Imports Gios.Pdf
Imports System.Xml
Imports BL.GlobalSettings
Imports Microsoft.Office.Core
Imports System.Drawing.Printing
Imports BL.QuestionPaper
Imports BL

Partial Public Class frmQSelectionAuto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds myDataSet and both tables on every call, so earlier grid edits and collected
    ''' question paths are lost.
    ''' </summary>
    Private Sub Fill_DataGrid(Optional ByVal Exists As Boolean = False)

        Dim No As Short
        Dim Chaps As String
        Dim dtRow As DataRow
        Dim l As Integer

        ' Both selections are needed because their SelectedValue feeds the section lookup; with
        ' either missing, the grid and dataset keep their previous contents.
        If MediumComboBox.SelectedIndex < 0 Then Exit Sub
        If ExamNameComboBox.SelectedIndex < 0 Then Exit Sub
        myDataSet = New DataSet()
        No = 1
        Chaps = ""
        ' The loaded rows are read by position later (columns 0 to 6), so the stored layout must
        ' keep the same column order as the hand-built table below.
        myDataTable = SectionsClass.GetSectionsView(Convert.ToInt32(MediumComboBox.SelectedValue), Convert.ToInt32(ExamNameComboBox.SelectedValue), Chaps)
        ' If nothing is stored for this medium and exam, a table with the same schema is built by
        ' hand and seeded from the section count box.
        If myDataTable.Rows.Count = 0 Then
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
            ContextMenu1.MenuItems.Clear()
            l = 1
            ' Val of non-numeric text gives 0, so no rows are added. A Double outside the Short
            ' range throws on this conversion.
            Dim ia As Short = Val(txtNoSection.Text)
            No = l
            Do While No <= ia
                dtRow = myDataTable.NewRow
                ' SectionName and MainSection start equal; mnuDeleteGroup_Click treats that
                ' equality as an ungrouped section. For example, No = 3 gives "SECTION - III" in
                ' both columns.
                dtRow(0) = "SECTION - " & RomanCharacter(No)
                dtRow(5) = "SECTION - " & RomanCharacter(No)
                dtRow(1) = 0
                dtRow(2) = 0
                dtRow(3) = 0
                dtRow(4) = 0
                ' Q_Order keeps the 1-based section position, and group rows inherit it in
                ' mnuAddGroup_Click.
                dtRow(6) = No
                dtRow(7) = ""
                dtRow(8) = ""
                ' Each selector column starts as the text "Select" with an empty companion
                ' ...Value column.
                dtRow("QPriority") = "Select"
                dtRow("Chapters") = "Select"
                dtRow("QTypes") = "Select"
                dtRow("QPriorityValue") = ""
                dtRow("ChaptersValue") = ""
                dtRow("QTypesValue") = ""
                dtRow("Mode") = "Select"
                dtRow("ModeValue") = ""
                myDataTable.Rows.Add(dtRow)
                ' Menu text equals the section name, which is how mnuAddGroup_Click finds this
                ' entry again.
                ContextMenu1.MenuItems.Add(dtRow(0), AddressOf MenuClick)
                No = No + 1
            Loop
        Else
            ' The count box is synced to the stored layout so it shows how many sections were
            ' loaded.
            txtNoSection.Text = myDataTable.Rows.Count
            ContextMenu1.MenuItems.Clear()
            ' These columns are added to the loaded table, so it must not already contain columns
            ' with these names, or Add throws a DuplicateNameException.
            myDataTable.Columns.Add("QPriority", GetType(System.String))
            myDataTable.Columns.Add("Chapters", GetType(System.String))
            myDataTable.Columns.Add("QTypes", GetType(System.String))
            myDataTable.Columns.Add("QPriorityValue", GetType(System.String))
            myDataTable.Columns.Add("ChaptersValue", GetType(System.String))
            myDataTable.Columns.Add("QTypesValue", GetType(System.String))
            myDataTable.Columns.Add("Mode", GetType(System.String))
            myDataTable.Columns.Add("ModeValue", GetType(System.String))
            For Each dtRow In myDataTable.Rows
                dtRow("QPriority") = "Select"
                dtRow("Chapters") = "Select"
                dtRow("QTypes") = "Select"
                dtRow("QPriorityValue") = ""
                dtRow("ChaptersValue") = ""
                dtRow("QTypesValue") = ""
                dtRow("Mode") = "Select"
                dtRow("ModeValue") = ""
                ContextMenu1.MenuItems.Add(dtRow(0), AddressOf MenuClick)
            Next
        End If

        ' QuestionPaths always starts empty; Check_Questions counts its rows per SectionName to
        ' confirm enough questions were picked.
        mySectionDataTable = New DataTable("QuestionPaths")
        mySectionDataTable.Columns.Add("SectionName", GetType(System.String))
        mySectionDataTable.Columns.Add("QNo", GetType(System.Int32))
        mySectionDataTable.Columns.Add("Path", GetType(System.String))
        myDataSet = New DataSet
        myDataSet.Tables.Add(myDataTable)
        myDataSet.Tables.Add(mySectionDataTable)
        DataGridView1.AutoGenerateColumns = False
        ' Binding goes through the table name "Sections", so the first table must carry that name,
        ' as the hand-built one does. With AutoGenerateColumns off, only the columns defined on
        ' the grid are shown.
        DataGridView1.DataSource = myDataSet.Tables("Sections")
        lblFirstNext.Enabled = True

    End Sub

    ''' <summary>
    ''' Gives DataGrid1 a fixed style over the first table. SelQ, MainSection and Q_Order have width
    ''' 0, so they stay bound but hidden. The visible widths add up to 724.
    ''' </summary>
    Private Sub Parent_DataTableStyle()

        Dim aGrid As New DataGridTableStyle
        Dim aCol As DataGridTextBoxColumn

        DataGrid1.DataSource = myDataSet.Tables(0)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "SectionName"
            .NullText = ""
            .HeaderText = "Name"
            .Width = 100
            .ReadOnly = True
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "NoQ"
            .NullText = ""
            .HeaderText = "Questions"
            .Width = 66
            .TextBox.Text = 0
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "SelQ"
            .NullText = ""
            .HeaderText = "Selected Q"
            .Width = 0
            .TextBox.Text = 0
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "Choice"
            .NullText = ""
            .HeaderText = "Choice"
            .Width = 50
            .TextBox.Text = 0
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "MaxMarks"
            .NullText = ""
            .HeaderText = "Max Marks"
            .Width = 70
            .TextBox.Text = 0
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "MainSection"
            .NullText = ""
            .HeaderText = "Name"
            .Width = 0
            .ReadOnly = True
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "Q_Order"
            .NullText = ""
            .HeaderText = "Order"
            .Width = 0
            .ReadOnly = True
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "SubHeading"
            .NullText = ""
            .HeaderText = "Sub Heading"
            .Width = 368
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "SecMarks"
            .NullText = ""
            .HeaderText = "Sec.Marks"
            .Width = 70
        End With
        aGrid.GridColumnStyles.Add(aCol)

        ' The style's MappingName must match the bound table's TableName, or DataGrid1 ignores the
        ' style and uses its default layout.
        aGrid.MappingName = "Sections"
        aGrid.HeaderBackColor = Color.LightSlateGray
        aGrid.HeaderForeColor = Color.White
        aGrid.BackColor = Color.DarkSeaGreen
        aGrid.AlternatingBackColor = Color.LightGray
        aGrid.GridLineColor = Color.SlateGray
        aGrid.ForeColor = Color.Black
        aGrid.SelectionBackColor = Color.DarkKhaki
        aGrid.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, 0)


        ' Clearing first leaves this as the grid's only table style.
        DataGrid1.TableStyles.Clear()
        DataGrid1.TableStyles.Add(aGrid)
        DataGrid1.Focus()

    End Sub

    ''' <summary>
    ''' Same layout as Parent_DataTableStyle except that Selected Q is shown at width 50 and Sub
    ''' Heading narrows from 368 to 318. The total visible width therefore stays at 724.
    ''' </summary>
    Private Sub QS_Parent_DataTableStyle()

        Dim aGrid As New DataGridTableStyle
        Dim aCol As DataGridTextBoxColumn

        DataGrid1.DataSource = myDataSet.Tables(0)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "SectionName"
            .NullText = ""
            .HeaderText = "Name"
            .Width = 100
            .ReadOnly = True
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "NoQ"
            .NullText = ""
            .HeaderText = "Questions"
            .Width = 66
            .TextBox.Text = 0
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "SelQ"
            .NullText = ""
            .HeaderText = "Selected Q"
            .Width = 50
            .TextBox.Text = 0
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "Choice"
            .NullText = ""
            .HeaderText = "Choice"
            .Width = 50
            .TextBox.Text = 0
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "MaxMarks"
            .NullText = ""
            .HeaderText = "Max Marks"
            .Width = 70
            .TextBox.Text = 0
        End With
        aGrid.GridColumnStyles.Add(aCol)


        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "MainSection"
            .NullText = ""
            .HeaderText = "Name"
            .Width = 0
            .ReadOnly = True
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "Q_Order"
            .NullText = ""
            .HeaderText = "Order"
            .Width = 0
            .ReadOnly = True
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "SubHeading"
            .NullText = ""
            .HeaderText = "Sub Heading"
            .Width = 318
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aCol = New DataGridTextBoxColumn()
        With aCol
            .MappingName = "SecMarks"
            .NullText = ""
            .HeaderText = "Sec.Marks"
            .Width = 70
        End With
        aGrid.GridColumnStyles.Add(aCol)

        aGrid.MappingName = "Sections"
        aGrid.HeaderBackColor = Color.LightSlateGray
        aGrid.HeaderForeColor = Color.White
        aGrid.BackColor = Color.DarkSeaGreen
        aGrid.AlternatingBackColor = Color.LightGray
        aGrid.GridLineColor = Color.SlateGray
        aGrid.ForeColor = Color.Black
        aGrid.SelectionBackColor = Color.DarkKhaki
        aGrid.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, 0)

        DataGrid1.TableStyles.Clear()
        DataGrid1.TableStyles.Add(aGrid)
        DataGrid1.Focus()

    End Sub

    ''' <summary>
    ''' Lookup covering only 1 to 25. Any other value, such as 0 or 26, returns "", which gives a
    ''' section name of "SECTION - " with nothing after it.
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

    ''' <summary>
    ''' Calls Fill_DataGrid with its default argument, so the layout is reloaded or regenerated from
    ''' the current selections.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Fill_DataGrid()
    End Sub

    ''' <summary>
    ''' Returns True when validation fails, so callers stop, and False when every section passes. As
    ''' a side effect it resets MaxMarks and recomputes it from the rows it accepts.
    ''' </summary>
    Private Function Check_Questions() As Boolean
        ' An empty dataset counts as a failure, so nothing proceeds before Fill_DataGrid has built
        ' the tables.
        If myDataSet.Tables.Count = 0 Then Return True
        MaxMarks = 0
        For Each dtRow As DataRow In myDataSet.Tables(0).Rows
            If IsDBNull(dtRow(1)) Then
                MsgBox("No of Questions should be filled")
                Return True
            End If
            ' A question count of zero is rejected the same way as a missing value.
            If dtRow(1) = 0 Then
                MsgBox("No of Questions should be filled")
                Return True
            End If
            If IsDBNull(dtRow(3)) Then
                MsgBox("Max marks should be filled")
                Return True
            End If
            If dtRow(3) = 0 Then
                MsgBox("Max marks should be filled")
                Return True
            End If
            ' Single quotes are doubled so that section names containing an apostrophe still form
            ' a valid Select filter expression.
            Dim aDtRowArray() As DataRow = myDataSet.Tables(1).Select("SectionName='" & Convert.ToString(dtRow(0)).Replace("'", "''") & "'")
            ' Example: a section with NoQ 5 but only 3 matching QuestionPaths rows fails here.
            If aDtRowArray.Length < dtRow(1) Then
                MsgBox("Invalid Selected Questions")
                Return True
            End If
            ' Marks per section are the answerable questions (questions minus choice) times the
            ' marks each. Example: NoQ 10, Choice 2, MaxMarks 3 adds 24 to the total.
            MaxMarks = MaxMarks + (Val(dtRow(1)) - Val(dtRow(2))) * Val(dtRow(3))
        Next
        Return False
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Nothing is hidden unless every section passes Check_Questions.
        If Check_Questions() Then Exit Sub

        Dim err As String = ""
        pnlFirst.Visible = False
        pnlSecond.Visible = False
        DataGrid1.Visible = False

    End Sub

    ''' <summary>
    ''' Opens frmQSelGroups with an empty SortedList that the dialog fills. Each entry becomes a new
    ''' "Section | Group" row with zeroed numbers, MainSection set to the parent name and the
    ''' parent's Q_Order. The section's menu entry is then rebuilt with one submenu item per group.
    ''' </summary>
    Private Sub mnuAddGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddGroup.Click

        With DataGridView1
            If IsDBNull(.CurrentRow.Cells(0).Value) Then Exit Sub
            Dim dtRow As DataRow

            Dim FrmGrp As New frmQSelGroups
            Dim myGroup As New Collections.SortedList(10)
            FrmGrp.txtSectionName.Text = .CurrentRow.Cells(0).Value
            FrmGrp.myGroups = myGroup
            FrmGrp.ShowDialog()

            Dim [rem] As Boolean = False
            Dim aDictionaryEntry As DictionaryEntry
            ' SortedList enumerates in key order, so group rows and submenu items are added in key
            ' order, not in the order they were entered.
            For Each aDictionaryEntry In myGroup
                [rem] = True
                dtRow = myDataSet.Tables(0).NewRow
                dtRow(0) = .CurrentRow.Cells(0).Value & " | " & aDictionaryEntry.Value
                dtRow(1) = 0
                dtRow(2) = 0
                dtRow(3) = 0
                dtRow(4) = 0
                dtRow(5) = .CurrentRow.Cells(0).Value
                dtRow(6) = .CurrentRow.Cells(6).Value
                myDataSet.Tables(0).Rows.Add(dtRow)
                ' aStr starts with one empty slot, so a section with no submenu yet still gives an
                ' array to loop over; empty strings are skipped when the menu is rebuilt.
                Dim aStr(0) As String
                Dim j As Short
                Dim i As Short
                ' Finds the menu entry whose text matches the section, saves its submenu texts and
                ' removes it. On later groups in the same loop, the entry re-added below is found
                ' again, so earlier groups carry over.
                For i = 0 To ContextMenu1.MenuItems.Count - 1
                    If ContextMenu1.MenuItems(i).Text = .CurrentRow.Cells(0).Value Then
                        j = 0
                        For Each itm As MenuItem In ContextMenu1.MenuItems(i).MenuItems
                            ReDim Preserve aStr(j)
                            aStr(j) = itm.Text
                            j = j + 1
                        Next
                        ContextMenu1.MenuItems.RemoveAt(i)
                        Exit For
                    End If
                Next

                Dim aMenuItem As New MenuItem(.CurrentRow.Cells(0).Value, AddressOf MenuClick)
                Dim afor As String
                For Each afor In aStr
                    If afor <> "" Then aMenuItem.MenuItems.Add(afor, AddressOf MenuClick)
                Next
                aMenuItem.MenuItems.Add(aDictionaryEntry.Value, AddressOf MenuClick)
                ContextMenu1.MenuItems.Add(aMenuItem)
            Next
            ' The parent row is removed only if the dialog produced at least one group; an empty
            ' list leaves the layout unchanged.
            If [rem] Then
                ' The grid's current index is used as the table position. The new rows were
                ' appended at the end, so this index still points at the parent.
                myDataTable.Rows.RemoveAt(.CurrentRow.Index)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Looks at every row sharing the current row's MainSection. With several, only the current row
    ''' is removed. With a single row, it is deleted if it is already an ungrouped section;
    ''' otherwise it is replaced by a fresh ungrouped parent row.
    ''' </summary>
    Private Sub mnuDeleteGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteGroup.Click
        Dim dtRowArray() As DataRow = myDataTable.Select("MainSection='" & Convert.ToString(DataGridView1.CurrentRow.Cells(5).Value).Replace("'", "''") & "'")
        If dtRowArray.Length = 1 Then
            ' Example: the lone row "SECTION - I | A" has MainSection "SECTION - I", so the names
            ' differ and the else branch restores a plain "SECTION - I" row.
            If dtRowArray(0)(0) = dtRowArray(0)(5) Then
                dtRowArray(0).Delete()
            Else
                ' Only the first six columns are set on the restored row; Q_Order and the selector
                ' columns are not filled here.
                Dim dtRow As DataRow = myDataTable.NewRow
                dtRow(0) = dtRowArray(0)(5)
                dtRow(1) = 0
                dtRow(2) = 0
                dtRow(3) = 0
                dtRow(4) = 0
                dtRow(5) = dtRowArray(0)(5)
                myDataTable.Rows.Add(dtRow)
                dtRowArray(0).Delete()
            End If
        Else
            ' Removal is by grid index, which matches the table position only while the grid shows
            ' rows in table order.
            myDataTable.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
        End If
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires on user changes, not on the programmatic reset in the Load
    ''' handler. The standard list is reloaded for the chosen medium and left with no selection.
    ''' </summary>
    Private Sub cmbBoard_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MediumComboBox.SelectionChangeCommitted
        Dim dt As DataTable = Class_MastClass.GetClasses(MediumComboBox.SelectedValue)
        StandardComboBox.DataSource = dt
        StandardComboBox.DisplayMember = "ClassName"
        StandardComboBox.ValueMember = "id"
        StandardComboBox.SelectedIndex = -1
    End Sub

    Private Sub frmQSelection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both combos start with no selection, so Fill_DataGrid returns early until the user picks
        ' a medium and an exam.
        Dim dtMediums As DataTable = Medium_MastClass.GetMediums

        MediumComboBox.DataSource = dtMediums
        MediumComboBox.DisplayMember = "medium"
        MediumComboBox.ValueMember = "id"
        MediumComboBox.SelectedIndex = -1

        Dim dt As DataTable = ExamTypes_MastClass.GetExamTypes
        ExamNameComboBox.DataSource = dt
        ExamNameComboBox.DisplayMember = "examName"
        ExamNameComboBox.ValueMember = "id"
        ExamNameComboBox.SelectedIndex = -1

        If Not m_ValidSerialKey Then
            llblExport.Enabled = True
        Else
            llblExport.Enabled = True
        End If

        ' A Fonts.txt beside the executable replaces the installed font list with its
        ' comma-separated names.
        If System.IO.File.Exists(Application.StartupPath & "\Fonts.txt") Then
            Dim fs As IO.FileStream
            fs = New IO.FileStream(Application.StartupPath & "\Fonts.txt", IO.FileMode.Open)
            Dim sr As IO.StreamReader = New IO.StreamReader(fs)
            Dim strData As String = sr.ReadToEnd
            sr.Close()
            fs.Close()
            Dim l As New System.Collections.SortedList()
            ' Duplicates are detected on the untrimmed text and trimmed only for display, so "
            ' Arial" and "Arial" both appear as "Arial".
            For Each aFont As String In strData.Split(",")
                If Not l.ContainsKey(aFont) Then l.Add(aFont, aFont)
            Next
            Dim aDictionaryEntry As DictionaryEntry
            ' SortedList enumeration gives the font names in sorted key order.
            For Each aDictionaryEntry In l
                FontComboBox.Items.Add(aDictionaryEntry.Value.ToString.Trim)
            Next
        Else
            Dim aFamily As FontFamily
            For Each aFamily In FontFamily.Families
                FontComboBox.Items.Add(aFamily.Name)
            Next
        End If

        FontComboBox.Text = "Times New Roman"

        FillSaveNames()

    End Sub

    ''' <summary>
    ''' Lists the distinct SaveName values from SectionsInfo.xml in sorted order, followed by
    ''' "&lt;New&gt;". If the file is absent, the combo is left untouched. The first table read from
    ''' the file must have a SaveName column.
    ''' </summary>
    Private Sub FillSaveNames()
        Dim aDS As New DataSet
        If IO.File.Exists(Application.StartupPath & "\SectionsInfo.xml") Then
            aDS.ReadXml(Application.StartupPath & "\SectionsInfo.xml")
            Dim l As New System.Collections.SortedList
            For Each aDR As DataRow In aDS.Tables(0).Rows
                If Not l.ContainsKey(aDR("SaveName").ToString) Then
                    l.Add(aDR("SaveName").ToString, aDR("SaveName").ToString)
                End If
            Next

            ' Clearing happens only when the file exists, so reloading does not duplicate entries.
            SaveNamesComboBox.Items.Clear()
            Dim aDictionaryEntry As DictionaryEntry
            For Each aDictionaryEntry In l
                SaveNamesComboBox.Items.Add(aDictionaryEntry.Value.ToString)
            Next
            ' "<New>" is always the last item, after the sorted names.
            SaveNamesComboBox.Items.Add("<New>")
        End If
    End Sub

End Class
