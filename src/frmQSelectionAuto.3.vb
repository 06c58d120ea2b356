' Builds the question selection for a paper, either automatically from section settings or by hand
' through a context menu on generated controls. FindFiles_Auto walks each section row in
' myDataSet.Tables(0), asks QuestionsClass for candidate questions per chapter part, and appends
' randomly drawn, not-yet-used ones to Tables(1); GetRandomNos supplies the row indexes. For
' manual picking, a click or the space key on a control runs Control_MouseUp, which stores the
' neighbouring controls in shared fields and filters the menu. MenuClick then adds or removes the
' Tables(1) row, and DataGrid_ItemAdd keeps the section's count in the grid and recolours the
' controls, so Control_MouseUp must run first.
Imports ICSharpCode.SharpZipLib.Zip
Imports Microsoft.Win32
Imports System
Imports System.IO

Imports System.Windows.forms
Imports System.Data.SqlClient
Imports System.threading

Partial Public Class frmQSelectionAuto
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Key value 115 is let through unhandled, and 32 opens the selection menu as a left click
    ''' would. Every other key is marked handled, so it has no effect on the control.
    ''' </summary>
    Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyValue = 115 Then Exit Sub
        If e.KeyValue = 32 Then
            Control_MouseUp(sender, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 10))
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Adds the size and count of the files directly inside Path to m_FilesLength and m_FileCount.
    ''' Subfolders are not searched, the totals are never reset here, and a missing folder leaves
    ''' both unchanged.
    ''' </summary>
    Private Sub FileLength(ByVal Path As String)
        If Not Directory.Exists(Path) Then
            Exit Sub
        End If
        Dim CurrentFile As String
        For Each CurrentFile In Directory.GetFiles(Path)
            Dim file As FileInfo = New FileInfo(CurrentFile)
            m_FilesLength += file.Length
            m_FileCount += 1
        Next
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click


        ' The form is disabled and the wait cursor is shown while the panel is rebuilt; DoEvents
        ' lets both take effect on screen before the work starts.
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        myY = 0
        pnlControls.Visible = False
        ' Disposing a control removes it from its parent's collection, so index 0 always holds the
        ' next remaining child until the panel is empty.
        Do While pnlControls.Controls.Count > 0
            pnlControls.Controls(0).Dispose()
        Loop
        pnlControls.Controls.Clear()
        m_QHeadings.Clear() : FindFiles()
        myUniqueId = 1
        pnlControls.Visible = True
        pnlFirst.Visible = False
        pnlSecond.Visible = True
        DataGridView1.Visible = True
        ' The grid is shrunk to a single headerless strip 760 by 23 pixels wide at (16, 544) below
        ' the second panel.
        DataGridView1.Location = New System.Drawing.Point(16, 544)
        DataGridView1.ColumnHeadersVisible = False
        DataGridView1.Size = New System.Drawing.Size(760, 23)
        pbQuestion.Visible = False
        pbQuestion.Value = 0
        Me.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub FindFiles_Auto()
        Dim FileURL As String
        For Each rw As DataRow In myDataSet.Tables(0).Rows
            ' ChaptersValue holds "#"-separated parts, each read below as "chapter,marks,count".
            ' Splitting it needs at least two parts, or the index 1 lookup fails.
            Dim ChaptersValue As String = rw("ChaptersValue")
            Dim QTypesValue As String = rw("QTypesValue")
            Dim QPriorityValue As String = rw("QPriorityValue")
            Dim ModeValue As String = rw("ModeValue")
            Dim NoofQ As Integer = Convert.ToInt32(rw("NoQ"))
            Dim ChoiceValue As Integer = 0
            If Not IsDBNull(rw("Choice")) Then ChoiceValue = Convert.ToInt32(rw("Choice"))
            Dim ChaptersList, ChaptersMarks As String
            ChaptersList = ChaptersValue.Split("#")(0)
            ChaptersMarks = ChaptersValue.Split("#")(1)
            Dim Chapters() As String = ChaptersList.Split(",")
            Dim Marks() As String = ChaptersMarks.Split(",")
            Dim TypesValue() As String = QTypesValue.Split(",")
            Dim PriorityValue() As String = QPriorityValue.Split(",")
            Dim PublishersValue() As String = ModeValue.Split("#")
            Dim SubjectValue As String = ""
            ' The checked subjects' second-column values are joined with commas, and the trailing
            ' comma is trimmed. With nothing checked, the string stays empty.
            For Each item As ListViewItem In SubjectListView.CheckedItems
                SubjectValue &= item.SubItems(1).Text & ","
            Next
            If SubjectValue.Length > 1 Then SubjectValue = SubjectValue.Substring(0, SubjectValue.Length - 1)
            Dim ChapterStringArray As String() = ChaptersValue.Split("#")
            For Each strval As String In ChapterStringArray
                If strval <> "" Then
                    ' Each part queries one chapter with its own marks, so the arrays are resized
                    ' to a single element. For example, "4,2,3" asks for three 2-mark questions
                    ' from chapter 4.
                    ReDim Chapters(0) : ReDim Marks(0)
                    Dim val() As String = strval.Split(",")
                    Chapters(0) = val(0) : Marks(0) = val(1)
                    Dim CnoofQ As Integer = val(2)
                    Dim dt As DataTable = QuestionsClass.GetQuestions(Convert.ToInt32(MediumComboBox.SelectedValue), Convert.ToInt32(StandardComboBox.SelectedValue), SubjectValue, Chapters, Marks, TypesValue, PriorityValue, PublishersValue)
                    ' Too few candidates stops the whole run, not just this section; rows already
                    ' added to Tables(1) stay there.
                    If dt.Rows.Count < CnoofQ Then
                        MessageBox.Show("Invalid Questions for " & rw("SectionName"))
                        Exit Sub
                    End If

                    ' A count of 0 skips only this chapter part.
                    If CnoofQ - 1 < 0 Then Continue For
                    ' Asking for CnoofQ - 1 yields CnoofQ indexes, because GetRandomNos sizes its
                    ' array as the upper bound plus one. The indexes are 1-based, hence the ch - 1
                    ' lookups below.
                    Dim RadInt() As Integer = GetRandomNos(dt.Rows.Count, CnoofQ - 1, dt)
                    For Each ch As Integer In RadInt
                        ' QId is put into the filter unquoted, so the match against QNo is a
                        ' numeric one. A question already taken by any section is not added twice.
                        If myDataSet.Tables(1).Select("QNo=" & dt.Rows(ch - 1).Item("QId") & "").Length = 0 Then
                            Dim NewRow As DataRow = myDataSet.Tables(1).NewRow()
                            NewRow("SectionName") = rw("SectionName")
                            NewRow("QNo") = dt.Rows(ch - 1).Item("QId")
                            ' Path receives the same QId as QNo. MenuClick later deletes rows by
                            ' SectionName and Path.
                            NewRow("Path") = dt.Rows(ch - 1).Item("QId")
                            myDataSet.Tables(1).Rows.Add(NewRow)
                        Else
                            Dim IsCont As Boolean = False
                            Dim c As Integer = 0
                            Do While Not IsCont
                                ' Each retry draws from the same generator. After five misses the
                                ' first question not yet in Tables(1) is added, if there is one.
                                Dim RadNo() As Integer = GetRandomNos(dt.Rows.Count, 0, dt)
                                If myDataSet.Tables(1).Select("QNo=" & dt.Rows(RadNo(0) - 1).Item("QId") & "").Length = 0 Then
                                    Dim NewRow As DataRow = myDataSet.Tables(1).NewRow()
                                    NewRow("SectionName") = rw("SectionName")
                                    NewRow("QNo") = dt.Rows(RadNo(0) - 1).Item("QId")
                                    NewRow("Path") = dt.Rows(RadNo(0) - 1).Item("QId")
                                    myDataSet.Tables(1).Rows.Add(NewRow)
                                    IsCont = True
                                    Exit Do
                                End If
                                c += 1
                                If c = 5 Then
                                    For Each dtRow As DataRow In dt.Rows
                                        If myDataSet.Tables(1).Select("QNo=" & dtRow.Item("QId") & "").Length = 0 Then
                                            Dim NewRow As DataRow = myDataSet.Tables(1).NewRow()
                                            NewRow("SectionName") = rw("SectionName")
                                            NewRow("QNo") = dtRow.Item("QId")
                                            NewRow("Path") = dtRow.Item("QId")
                                            myDataSet.Tables(1).Rows.Add(NewRow)
                                            Exit For
                                        End If
                                    Next
                                    Exit Do
                                End If
                            Loop
                        End If
                    Next
                End If
            Next
        Next
        FileURL = ""
    End Sub
    ''' <summary>
    ''' Returns SelQuestions + 1 distinct 1-based indexes into dt whose QId is not yet in Tables(1).
    ''' The loop only returns once that many have been found, so dt must hold at least that many
    ''' unused rows.
    ''' </summary>
    Private Function GetRandomNos(ByVal NoofQuestions As Integer, ByVal SelQuestions As Integer, ByVal dt As DataTable) As Integer()
        GetRandomNos = Nothing
        ' Created once and reused, so successive calls continue one sequence.
        Static objRadom As New System.Random()
        ReDim GetRandomNos(SelQuestions)
        Dim i As Integer = 0
        Dim num As Integer
        Do
            ' Next's upper bound is exclusive, so num falls in 0 to NoofQuestions.
            num = objRadom.Next(0, NoofQuestions + 1)
            If num = NoofQuestions + 1 Then num = 1
            If num < 0 Then Continue Do
            ' The check runs up to i, which includes the unfilled slot still holding 0, so a draw
            ' of 0 is always rejected. For example, with NoofQuestions 5 and SelQuestions 2, draws
            ' of 3, 0, 3, 5 and 1 give {3, 5, 1}.
            For kk As Integer = 0 To i
                If GetRandomNos.GetValue(kk) = num Then Continue Do
            Next
            ' Rows whose question is already selected are skipped, which keeps picks unique across
            ' sections as well as within this call.
            If myDataSet.Tables(1).Select("QNo=" & dt.Rows(num - 1).Item("QId") & "").Length > 0 Then Continue Do
            GetRandomNos.SetValue(num, i)
            i += 1
            If Not i = GetRandomNos.Length Then Continue Do
            Return GetRandomNos
        Loop
    End Function

    Private Sub FindFiles()
    End Sub

    Private Sub Control_MouseUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The sender is treated as sitting between a check control before it in tab order and two
        ' controls after it. The second of those holds the path that is stored with the selection.
        mySelControl = pnlControls.GetNextControl(Sender, False)
        myNextControl = pnlControls.GetNextControl(Sender, True)
        myPathControl = pnlControls.GetNextControl(myNextControl, True)
        myPresentControl = Sender
        ' Every menu item and sub-item is first made visible and enabled, so the filtering below
        ' starts from a full menu each time.
        For Each MyItem As MenuItem In ContextMenu1.MenuItems
            MyItem.Visible = True
            For Each ChField As MenuItem In MyItem.MenuItems
                ChField.Visible = True
                ChField.Enabled = True
            Next
        Next
        ' For a checked control, only the entry named by its tag stays visible, whether that is a
        ' top-level caption or "Parent | Child". NotAdded keeps a parent visible when one of its
        ' children matches, and it is reset for the next parent.
        If mySelControl.checked = True Then
            Dim NotAdded As Boolean = False
            For Each MyItem As MenuItem In ContextMenu1.MenuItems
                If MyItem.Text <> mySelControl.tag Then
                    For Each ChField As MenuItem In MyItem.MenuItems
                        If MyItem.Text & " | " & ChField.Text <> mySelControl.tag Then
                            ChField.Visible = False
                        Else
                            NotAdded = True
                        End If
                    Next
                    If Not NotAdded Then
                        MyItem.Visible = False
                    Else
                        NotAdded = False
                    End If
                End If
            Next
        Else
            For Each MyItem As MenuItem In ContextMenu1.MenuItems
                ' For an unchecked control, a top-level item is hidden and a sub-item is disabled
                ' when its Tables(0) row has equal values in columns 1 and 4. Only the first row
                ' whose column 0 matches the caption is checked.
                For Each rwSection As DataRow In myDataSet.Tables(0).Rows
                    If rwSection(0) = MyItem.Text Then
                        If rwSection(1) = rwSection(4) Then MyItem.Visible = False
                        Exit For
                    End If
                Next
                For Each ChField As MenuItem In MyItem.MenuItems
                    For Each rwSecField As DataRow In myDataSet.Tables(0).Rows
                        If rwSecField(0) = MyItem.Text & " | " & ChField.Text Then
                            If rwSecField(1) = rwSecField(4) Then ChField.Enabled = False
                            Exit For
                        End If
                    Next
                Next
            Next
        End If
        ' The menu opens at the top edge of the control, centred horizontally.
        Me.ContextMenu1.Show(CType(Sender, Control), New Point(Sender.width / 2, 0))
    End Sub

    ''' <summary>
    ''' Swallowing every character keeps the control's text from being edited by typing.
    ''' </summary>
    Private Sub Control_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True
    End Sub


    Private Sub MenuClick(ByVal Sender As Object, ByVal e As System.EventArgs)
        ' Clicking any menu entry on a checked control undoes that selection. The grid count goes
        ' down, and the Tables(1) rows for that section and path are deleted.
        If mySelControl.checked = True Then
            mySelControl.checked = False
            DataGrid_ItemAdd(mySelControl.tag, False)
            Dim SearchRow As DataRow()
            SearchRow = myDataSet.Tables(1).Select("SectionName='" & mySelControl.tag & "' and Path='" & myPathControl.text & "'")
            For kk As Int16 = 0 To UBound(SearchRow)
                SearchRow(kk).Delete()
            Next
        Else
            ' If the parent's string form contains "Text: ", the rest of it is taken as the parent
            ' caption. A parent "Text: A" and an item "B" give "A | B", the same format the tags
            ' and Tables(0) use.
            Dim strText As String = Sender.Parent.ToString
            Dim intPos As Int16 = InStr(strText, "Text: ")
            If intPos = 0 Then
                strText = Sender.text
            Else
                strText = Mid(strText, intPos + 6) & " | " & Sender.text
            End If
            ' True from DataGrid_ItemAdd means the selection was refused, so the control stays
            ' unchecked and no row is added.
            If DataGrid_ItemAdd(strText, True) Then Exit Sub
            mySelControl.checked = True
            mySelControl.tag = strText
            Dim dr As DataRow
            dr = myDataSet.Tables(1).NewRow()
            dr(0) = strText
            dr(1) = myPresentControl.text
            dr(2) = myPathControl.text
            myDataSet.Tables(1).Rows.Add(dr)
        End If
    End Sub

    ''' <summary>
    ''' Finds the grid row whose column 0 equals mySection. Column 1 is read as the target and
    ''' column 2 as the running count. The function returns True only when an increment is refused;
    ''' otherwise, including when no row matches, it returns False.
    ''' </summary>
    Private Function DataGrid_ItemAdd(ByVal mySection As String, ByVal Increment As Boolean) As Boolean
        For i As Int16 = 0 To myDataTable.Rows.Count - 1
            If DataGrid1(i, 0) = mySection Then
                If Increment Then
                    If IsDBNull(DataGrid1(i, 1)) Then
                        MessageBox.Show("Invalid Questions", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return True
                    End If
                    ' An empty count is treated as 0 before it is compared with the target, so the
                    ' first selection in a section moves it from 0 to 1.
                    If IsDBNull(DataGrid1(i, 2)) Then DataGrid1(i, 2) = 0
                    If DataGrid1(i, 1) = DataGrid1(i, 2) Then
                        MessageBox.Show("Questions Selection Completed", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return True
                    End If

                    DataGrid1(i, 2) = Val(DataGrid1(i, 2)) + 1
                    Dim bkcolor As String = "Blue"
                    ' The section's colour name from m_Sections is used when present, otherwise
                    ' Blue. A name that Color.FromName does not know yields an empty colour.
                    If m_Sections.Contains(mySection) Then bkcolor = m_Sections(mySection)
                    mySelControl.backcolor = Color.FromName(bkcolor)
                    myNextControl.backcolor = Color.FromName(bkcolor)
                    myPresentControl.backcolor = Color.FromName(bkcolor)
                Else
                    ' Decrementing does not check for a lower bound, so the count is kept correct
                    ' only by undoing selections that were counted before.
                    DataGrid1(i, 2) = Val(DataGrid1(i, 2)) - 1
                    mySelControl.backcolor = Color.LightBlue
                    myNextControl.backcolor = Color.LightBlue
                    myPresentControl.backcolor = Color.LightBlue
                End If
                Exit For
            End If
        Next
    End Function

#End Region

End Class
