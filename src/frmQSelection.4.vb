' Lets the user assign questions to exam sections through a context menu raised on controls in
' pnlControls, keeping a per-section tally in a grid. Fill_DataGrid must run first: it builds the
' shared myDataSet, with the Sections table at index 0 and the QuestionPaths table at index 1, and
' fills ContextMenu1 with one item per section. Control_MouseUp records the clicked control and
' its neighbours in form fields and trims the menu. MenuClick then reads those same fields to
' check or uncheck the neighbour control, calls DataGrid_ItemAdd to move the selected and balance
' counts, and adds or deletes the QuestionPaths row. The two style methods bind the older
' DataGrid1 to the Sections table with two column layouts.
Partial Public Class frmQSelection
    Inherits System.Windows.Forms.Form

#Region " Class Varibale Declaration "

#End Region

#Region " ContextMenu"
    '----------------------------------------------------------------
    Private Sub Control_MouseUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        '------------------------------------------------------------------------
        'Purpose -  provide Context menu for section selection
        'Input   -  Mouse action by the user
        'Output  -  Menu at the control of mouse action
        '------------------------------------------------------------------------

        mySelControl = pnlControls.GetNextControl(Sender, False)
        ' The clicked control's tab-order neighbours form one question's group: the control before
        ' it is the checkable control whose Tag holds the assigned section, the one after it is
        ' myNextControl, and the one after that supplies the path text; MenuClick and
        ' DataGrid_ItemAdd use these fields, so this handler must run before a menu click.
        myNextControl = pnlControls.GetNextControl(Sender, True)
        myPathControl = pnlControls.GetNextControl(myNextControl, True)
        myPresentControl = Sender

        ' Items hidden or disabled on an earlier right-click would otherwise stay that way, so
        ' every item and sub-item is made visible and enabled first.
        Dim mItem As MenuItem, mSubItem As MenuItem
        For Each mItem In ContextMenu1.MenuItems
            mItem.Visible = True
            For Each mSubItem In mItem.MenuItems
                mSubItem.Visible = True
                mSubItem.Enabled = True
            Next
        Next

        ' Already assigned: only the entry matching Tag is left, so the one action offered
        ' releases that assignment; Tag is either a section name or "Section | Sub" as MenuClick
        ' builds it.
        If mySelControl.checked = True Then
            Dim Flag As Boolean = False
            For Each mItem In ContextMenu1.MenuItems
                ' An item whose own text equals Tag is skipped and keeps all its sub-items;
                ' otherwise each sub-item whose combined "Item | Sub" text differs from Tag is
                ' hidden, and Flag records whether one matched.
                If mItem.Text <> mySelControl.tag Then
                    For Each mSubItem In mItem.MenuItems
                        If mItem.Text & " | " & mSubItem.Text <> mySelControl.tag Then
                            mSubItem.Visible = False
                        Else
                            Flag = True
                        End If
                    Next
                    ' With no matching sub-item the whole top-level entry is hidden; Flag is reset
                    ' so a match does not carry over to the next item.
                    If Not Flag Then
                        mItem.Visible = False
                    Else
                        Flag = False
                    End If
                End If
            Next

        Else
            ' Not assigned: sections that are already full are removed from the menu; column 0
            ' (SectionName) is matched against the item text, which Fill_DataGrid used when it
            ' created each item.
            For Each mItem In ContextMenu1.MenuItems
                For Each mRow As DataRow In myDataSet.Tables(0).Rows
                    If mRow(0) = mItem.Text Then
                        ' Column 1 is NoQ and column 4 is SelQ, so NoQ 5 with SelQ 5 hides the
                        ' item while SelQ 4 keeps it; only the first matching row is tested, and
                        ' an item with no matching row stays visible.
                        If mRow(1) = mRow(4) Then mItem.Visible = False
                        Exit For
                    End If
                Next

                For Each mSubItem In mItem.MenuItems
                    For Each mRow As DataRow In myDataSet.Tables(0).Rows
                        If mRow(0) = mItem.Text & " | " & mSubItem.Text Then
                            ' Sub-items are disabled rather than hidden, using the same full test
                            ' against the row named "Item | Sub".
                            If mRow(1) = mRow(4) Then mSubItem.Enabled = False
                            Exit For
                        End If
                    Next
                Next
            Next

        End If
        ' The menu opens at the top edge, horizontally centred on the clicked control.
        ContextMenu1.Show(Sender, New Point(Sender.width / 2, 0))

    End Sub

    ''' <summary>
    ''' Every key press is marked handled, so typed characters never reach the control.
    ''' </summary>
    Private Sub Control_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'suppress keyboard input
        e.Handled = True
    End Sub
    '---------------------------------------------------------------- 
    Private Sub MenuClick(ByVal Sender As Object, ByVal e As System.EventArgs)

        'Handle menuitem click event
        Dim iPos As Short
        ' A checked control means this click releases its assignment, whichever item was chosen;
        ' the fields used here were set by the last Control_MouseUp.
        If mySelControl.checked = True Then
            mySelControl.checked = False

            ' Decrements SelQ for the section in Tag and restores the LightBlue colours; the
            ' return value is ignored because the decrement branch never refuses.
            DataGrid_ItemAdd(mySelControl.tag, False)

            ' Single quotes are doubled so a name containing an apostrophe still forms a valid
            ' Select filter; every QuestionPaths row with this section and path is deleted.
            Dim myRows() As DataRow = myDataSet.Tables(1).Select("SectionName='" & Replace(CStr(mySelControl.tag), "'", "''") & "' and Path='" & Replace(CStr(myPathControl.text), "'", "''") & "'")
            Dim i As Short
            For i = 0 To UBound(myRows)
                myRows(i).Delete()
            Next


        Else
            ' For a sub-item, the parent item's ToString carries its caption after "Text: ", and
            ' iPos + 6 skips those six characters, so "…, Text: SECTION - I" with clicked text "A"
            ' gives "SECTION - I | A"; when no marker is found (iPos 0) the clicked text is used
            ' alone.
            Dim menuData As String = Sender.Parent.ToString
            iPos = InStr(menuData, "Text: ")

            If iPos = 0 Then
                menuData = Sender.text
            Else
                menuData = Mid(menuData, iPos + 6) & " | " & Sender.text
            End If

            ' DataGrid_ItemAdd returns True only when it refused, either because NoQ is empty or
            ' because the section is full, and then nothing is marked; otherwise the control is
            ' checked, tagged and recorded.
            If DataGrid_ItemAdd(menuData, True) Then Exit Sub

            mySelControl.checked = True
            mySelControl.tag = menuData

            ' The QuestionPaths row keeps the section, the clicked control's text as QNo and the
            ' path text; its SectionName and Path are what the release branch above matches on.
            Dim addRow As DataRow = myDataSet.Tables(1).NewRow
            addRow(0) = menuData
            addRow(1) = myPresentControl.text
            addRow(2) = myPathControl.text
            myDataSet.Tables(1).Rows.Add(addRow)

        End If
    End Sub
    '----------------------------------------------------------------
#End Region


    '----------------------------------------------------------------
    Private Function DataGrid_ItemAdd(ByVal mySection As String, ByVal Increment As Boolean) As Boolean
        ' Rows are counted in myDataTable but read through DataGridView1, so both must list the
        ' sections in the same order; the first row whose column 0 equals mySection is changed and
        ' the loop stops, and with no match the function returns False.
        For i As Short = 0 To myDataTable.Rows.Count - 1
            If DataGridView1.Item(0, i).Value = mySection Then

                ' Cells 1, 4 and 9 are read as NoQ, SelQ and BalQ, the positions those columns
                ' have in the Sections table.
                If Increment Then
                    ' Check maximum no. of questions to be selected cell has valid value
                    If IsDBNull(DataGridView1.Item(1, i).Value) Then
                        ' True tells MenuClick to abandon the assignment.
                        MessageBox.Show("Invalid Questions", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return True
                    End If

                    ' set default value for selected questions
                    If IsDBNull(DataGridView1.Item(4, i).Value) Then DataGridView1.Item(4, i).Value = 0

                    ' A full section, such as NoQ 5 with SelQ 5, is left unchanged and True is
                    ' returned.
                    If DataGridView1.Item(1, i).Value = DataGridView1.Item(4, i).Value Then
                        MessageBox.Show("Questions Selection Completed", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return True
                    End If


                    ' Val treats the cells numerically, so NoQ 5 with SelQ 2 becomes SelQ 3 and a
                    ' balance of 5 - 3 = 2.
                    DataGridView1.Rows(i).Cells(4).Value = Val(DataGridView1.Rows(i).Cells(4).Value) + 1
                    DataGridView1.Rows(i).Cells(9).Value = Val(DataGridView1.Rows(i).Cells(1).Value) - Val(DataGridView1.Rows(i).Cells(4).Value)

                    ' The group's three controls take the colour name stored in m_Sections under
                    ' the section string, or Blue when that key is absent.
                    Dim myBackColor As String = "Blue"
                    If m_Sections.Contains(mySection) Then
                        myBackColor = m_Sections(mySection)
                    End If
                    mySelControl.backcolor = Color.FromName(myBackColor)
                    myNextControl.backcolor = Color.FromName(myBackColor)
                    myPresentControl.backcolor = Color.FromName(myBackColor)
                Else
                    ' Release mirrors the increment: NoQ 5 with SelQ 3 becomes SelQ 2 and a
                    ' balance of 3.
                    DataGridView1.Rows(i).Cells(4).Value = Val(DataGridView1.Rows(i).Cells(4).Value) - 1
                    DataGridView1.Rows(i).Cells(9).Value = Val(DataGridView1.Rows(i).Cells(1).Value) - Val(DataGridView1.Rows(i).Cells(4).Value)
                    mySelControl.backcolor = Color.LightBlue
                    myNextControl.backcolor = Color.LightBlue
                    myPresentControl.backcolor = Color.LightBlue
                End If

                Exit For
            End If
        Next
    End Function

    '----------------------------------------------------------------
    Private Sub Fill_DataGrid(Optional ByVal Exists As Boolean = False)
        'refresh DataGridView

        ' check the medium and exam names have been selected
        If MediumComboBox.SelectedIndex < 0 Then Exit Sub
        ' Unless both a medium and an exam name are chosen, the grid and the menu are left as they
        ' were.
        If ExamNameComboBox.SelectedIndex < 0 Then Exit Sub


        myDataSet = New DataSet

        Dim i As Short = 1
        Dim mainSectionName As String = ""

        ' Section definitions are loaded for the selected medium and exam ids, with
        ' mainSectionName passed in empty.
        myDataTable = SectionsClass.GetSectionsView _
            (Convert.ToInt32(MediumComboBox.SelectedValue), Convert.ToInt32(ExamNameComboBox.SelectedValue), mainSectionName)


        ' With no stored sections, an empty table with the ten Sections columns is built, and
        ' txtNoSection decides how many default rows it gets; Val returns 0 for blank or
        ' non-numeric text, which gives no rows.
        If myDataTable.Rows.Count = 0 Then
            myDataTable = New DataTable("Sections")
            myDataTable.Columns.Add("SectionName", GetType(String))
            myDataTable.Columns.Add("NoQ", GetType(Integer))
            myDataTable.Columns.Add("Choice", GetType(Integer))
            myDataTable.Columns.Add("MaxMarks", GetType(Double))
            myDataTable.Columns.Add("SelQ", GetType(Integer))
            myDataTable.Columns.Add("MainSection", GetType(String))
            myDataTable.Columns.Add("Q_Order", GetType(Integer))
            myDataTable.Columns.Add("SubHeading", GetType(String))
            myDataTable.Columns.Add("SecMarks", GetType(String))
            myDataTable.Columns.Add("BalQ", GetType(Integer))

            Me.ContextMenu1.MenuItems.Clear()
            For i = 1 To Val(Me.txtNoSection.Text)
                Dim addRow As DataRow = myDataTable.NewRow
                ' Rows are named "SECTION - " plus RomanCharacter(i), all counts start at 0 and
                ' Q_Order is the 1-based position.
                addRow(0) = "SECTION - " & RomanCharacter(i)
                addRow(5) = "SECTION - " & RomanCharacter(i)
                addRow(1) = 0
                addRow(2) = 0
                addRow(3) = 0
                addRow(4) = 0
                addRow(6) = i
                addRow(7) = ""
                addRow(8) = ""
                addRow(9) = 0
                myDataTable.Rows.Add(addRow)

                ' Each section becomes a top-level menu item handled by MenuClick, and its text is
                ' the same SectionName that Control_MouseUp and DataGrid_ItemAdd match on.
                Me.ContextMenu1.MenuItems.Add(addRow(0), AddressOf MenuClick)
            Next
        Else
            ' Stored sections set both the count shown in txtNoSection and the menu items.
            Me.txtNoSection.Text = myDataTable.Rows.Count
            Me.ContextMenu1.MenuItems.Clear()
            For Each addRow As DataRow In myDataTable.Rows
                Me.ContextMenu1.MenuItems.Add(addRow(0), AddressOf MenuClick)
            Next
        End If


        ' QuestionPaths starts empty on every refresh, so earlier assignments are dropped from it;
        ' MenuClick adds and deletes its rows.
        mySectionDataTable = New DataTable("QuestionPaths")
        mySectionDataTable.Columns.Add("SectionName", GetType(String))
        mySectionDataTable.Columns.Add("QNo", GetType(Integer))
        mySectionDataTable.Columns.Add("Path", GetType(String))


        ' Table order matters, because the other methods reach Sections as Tables(0) and
        ' QuestionPaths as Tables(1).
        myDataSet = New DataSet
        myDataSet.Tables.Add(myDataTable)
        myDataSet.Tables.Add(mySectionDataTable)

        DataGridView1.AutoGenerateColumns = False
        ' Columns are not generated, so the grid shows only columns defined for it elsewhere,
        ' bound to the Sections table.
        DataGridView1.DataSource = myDataSet.Tables("Sections")
        Me.lblFirstNext.Enabled = True

    End Sub
    '----------------------------------------------------------------
    Private Sub Parent_DataTableStyle()
        ' The style's MappingName "Sections" must equal the bound table's name for these column
        ' styles to apply.
        Me.DataGrid1.DataSource = myDataSet.Tables(0)

        Dim myDataTableStyle As New DataGridTableStyle
        Dim col As DataGridTextBoxColumn


        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "SectionName"
            .NullText = ""
            .HeaderText = "Name"
            .Width = 100
            .ReadOnly = True
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "NoQ"
            .NullText = ""
            .HeaderText = "Questions"
            .Width = 66
            .TextBox.Text = 0
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "SelQ"
            .NullText = ""
            .HeaderText = "Selected Q"
            ' Width 0 hides SelQ, as it does MainSection and Q_Order below, while keeping them in
            ' the style; BalQ has no column style, so this grid does not show it.
            .Width = 0
            .TextBox.Text = 0
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "Choice"
            .NullText = ""
            .HeaderText = "Choice"
            .Width = 50
            .TextBox.Text = 0
        End With
        myDataTableStyle.GridColumnStyles.Add(col)


        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "MaxMarks"
            .NullText = ""
            .HeaderText = "Max Marks"
            .Width = 70
            .TextBox.Text = 0
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "MainSection"
            .NullText = ""
            .HeaderText = "Name"
            .Width = 0
            .ReadOnly = True
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "Q_Order"
            .NullText = ""
            .HeaderText = "Order"
            .Width = 0
            .ReadOnly = True
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "SubHeading"
            .NullText = ""
            .HeaderText = "Sub Heading"
            .Width = 368
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "SecMarks"
            .NullText = ""
            .HeaderText = "Sec.Marks"
            .Width = 70
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        myDataTableStyle.MappingName = "Sections"
        myDataTableStyle.HeaderBackColor = Color.LightSlateGray
        myDataTableStyle.HeaderForeColor = Color.White
        myDataTableStyle.BackColor = Color.DarkSeaGreen
        myDataTableStyle.AlternatingBackColor = Color.LightGray
        myDataTableStyle.GridLineColor = Color.SlateGray
        myDataTableStyle.ForeColor = Color.Black
        myDataTableStyle.SelectionBackColor = Color.DarkKhaki
        myDataTableStyle.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

        ' Clearing first leaves this style as the only one, so switching between the two layouts
        ' replaces the old style rather than adding to it.
        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.TableStyles.Add(myDataTableStyle)
        Me.DataGrid1.Focus()
    End Sub

    ''' <summary>
    ''' Same layout as Parent_DataTableStyle except that SelQ is shown at width 50 and SubHeading
    ''' narrows from 368 to 318, keeping the total width unchanged.
    ''' </summary>
    Private Sub QS_Parent_DataTableStyle()
        Me.DataGrid1.DataSource = myDataSet.Tables(0)

        Dim myDataTableStyle As New DataGridTableStyle
        Dim col As DataGridTextBoxColumn


        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "SectionName"
            .NullText = ""
            .HeaderText = "Name"
            .Width = 100
            .ReadOnly = True
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "NoQ"
            .NullText = ""
            .HeaderText = "Questions"
            .Width = 66
            .TextBox.Text = 0
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "SelQ"
            .NullText = ""
            .HeaderText = "Selected Q"
            .Width = 50
            .TextBox.Text = 0
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "Choice"
            .NullText = ""
            .HeaderText = "Choice"
            .Width = 50
            .TextBox.Text = 0
        End With
        myDataTableStyle.GridColumnStyles.Add(col)


        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "MaxMarks"
            .NullText = ""
            .HeaderText = "Max Marks"
            .Width = 70
            .TextBox.Text = 0
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "MainSection"
            .NullText = ""
            .HeaderText = "Name"
            .Width = 0
            .ReadOnly = True
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "Q_Order"
            .NullText = ""
            .HeaderText = "Order"
            .Width = 0
            .ReadOnly = True
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "SubHeading"
            .NullText = ""
            .HeaderText = "Sub Heading"
            .Width = 318
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "SecMarks"
            .NullText = ""
            .HeaderText = "Sec.Marks"
            .Width = 70
        End With
        myDataTableStyle.GridColumnStyles.Add(col)

        myDataTableStyle.MappingName = "Sections"
        myDataTableStyle.HeaderBackColor = Color.LightSlateGray
        myDataTableStyle.HeaderForeColor = Color.White
        myDataTableStyle.BackColor = Color.DarkSeaGreen
        myDataTableStyle.AlternatingBackColor = Color.LightGray
        myDataTableStyle.GridLineColor = Color.SlateGray
        myDataTableStyle.ForeColor = Color.Black
        myDataTableStyle.SelectionBackColor = Color.DarkKhaki
        myDataTableStyle.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.TableStyles.Add(myDataTableStyle)
        Me.DataGrid1.Focus()
    End Sub
    '----------------------------------------------------------------

End Class
