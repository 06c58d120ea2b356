' Manages exam section layouts for the chosen board, exam and part. It loads the stored sections
' or seeds new ones, shows them in a grid, and splits classes and subjects across two trees
' depending on whether those sections are already given to them. The grid's group menus split a
' section into named sub-rows or fold them back, and the MainSection column ties each sub-row to
' its parent. Saving adds the checked subjects to the mySections data set and saves it; deleting
' from the given tree removes those subject rows and the matching SectionData elements in
' Sections.xml. The save and delete handlers read mySections, which Sections_Subjects fills, so it
' has to run first.
#Region " Imports "

Imports System.Xml

#End Region

Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

#Region "Private Members"

#End Region


#Region " Controls "

#End Region


#Region " EventHandling "

    Private Sub Sections_Subjects()

        If MediumSecComboBox.SelectedIndex < 0 Then
            Exit Sub
        End If
        If ExamNameComboBox.SelectedIndex < 0 Then
            Exit Sub
        End If
        If PartsComboBox.SelectedIndex < 0 Then
            Exit Sub
        End If

        ' Board and exam are passed as ids from SelectedValue, but the part is passed as display
        ' text. The returned set must hold both a "Sections" and a "Subjects" table, because both
        ' are read below.
        mySections = SectionsClass.GetSections(Convert.ToInt32(MediumSecComboBox.SelectedValue), Convert.ToInt32(ExamNameComboBox.SelectedValue), PartsComboBox.Text)

        If mySections.Tables("Sections").Rows.Count = 0 Then

            ' The count box is required only when nothing is stored; if stored sections exist, its
            ' value is ignored.
            If NoSectionTextBox.Text = String.Empty Then
                MessageBox.Show("No of Sections should be filled", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim intCnt As Short

            ' Val reads the leading number, so "3" seeds SECTION - I, II and III with Q_Order 1 to
            ' 3, while text such as "abc" gives 0 and seeds no rows.
            For intCnt = 1 To Val(NoSectionTextBox.Text)

                Dim myRow As DataRow

                myRow = mySections.Tables("Sections").NewRow()

                ' Both names start out equal, and the delete-group handler treats equal names as a
                ' section with no groups.
                myRow("SectionName") = "SECTION - " & RomanCharacter(intCnt)
                myRow("MainSection") = "SECTION - " & RomanCharacter(intCnt)
                myRow("NoQ") = 0
                myRow("Choice") = 0
                myRow("MaxMarks") = 0
                myRow("SelQ") = 0
                myRow("Q_Order") = intCnt
                myRow("SubHeading") = ""
                myRow("SecMarks") = ""

                mySections.Tables("Sections").Rows.Add(myRow)

            Next
        End If

        ' Columns come from the designer rather than the table, and the group menus read cells by
        ' position: 0 is the section name, 5 is MainSection and 6 is Q_Order.
        SectionsDataGridView.AutoGenerateColumns = False
        SectionsDataGridView.DataSource = mySections.Tables("Sections")

        SectionsStandardsTreeView.Nodes.Clear()
        tvw_GivenSections.Nodes.Clear()

        ' One counter is shared by both trees, so subject keys never repeat across them. Class
        ' nodes use the current value without advancing it.
        Dim intKey As Integer = 1
        Dim ClassRow As DataRow
        Dim SubjectRow As DataRow
        Dim StandardNode As TreeNode
        Dim GivenStandardNode As TreeNode
        Dim SubjectNode As TreeNode
        Dim GivenSubjectNode As TreeNode

        For Each ClassRow In Class_MastClass.GetClasses(Convert.ToInt32(MediumSecComboBox.SelectedValue)).Rows

            StandardNode = SectionsStandardsTreeView.Nodes.Add("A" & intKey, ClassRow("ClassName").ToString())
            ' Tag carries the class id as text, and btnSave and MenuItem1 turn it back into a
            ' number for Subjects rows and filters. ToolTipText carries the order id.
            StandardNode.Tag = ClassRow("id").ToString()
            StandardNode.ToolTipText = ClassRow("orderId").ToString()

            GivenStandardNode = tvw_GivenSections.Nodes.Add("A" & intKey, ClassRow("ClassName").ToString())
            GivenStandardNode.Tag = ClassRow("id").ToString()
            GivenStandardNode.ToolTipText = ClassRow("orderId").ToString()

            For Each SubjectRow In Subject_MastClass.GetSubjects(Convert.ToInt32(MediumSecComboBox.SelectedValue), Convert.ToInt32(ClassRow("id").ToString())).Rows

                ' A subject that already has a Subjects row goes to the given tree, and any other
                ' subject goes to the checkable tree. For example, a row with StandardId=2 and
                ' SubjectId=7 puts subject 7 of class 2 under tvw_GivenSections. Every class
                ' appears in both trees, even when one side has no subjects under it.
                If mySections.Tables("Subjects").Select("StandardId=" & ClassRow("id") & " and SubjectId=" & SubjectRow("id") & "").Length = 0 Then
                    SubjectNode = StandardNode.Nodes.Add("A" & intKey, SubjectRow("subjectName").ToString())
                    SubjectNode.Tag = SubjectRow("id").ToString()
                    SubjectNode.ToolTipText = SubjectRow("orderId").ToString()
                    intKey += 1
                Else
                    GivenSubjectNode = GivenStandardNode.Nodes.Add("A" & intKey, SubjectRow("subjectName").ToString())
                    GivenSubjectNode.Tag = SubjectRow("id").ToString()
                    GivenSubjectNode.ToolTipText = SubjectRow("orderId").ToString()
                    intKey += 1
                End If

            Next
        Next

    End Sub

    Private Sub btnStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStart.Click

        Sections_Subjects()

    End Sub
    ''' <summary>
    ''' Builds the sections table on its own. The group menus read and write the table the grid
    ''' shows by column name, so this table and the one Sections_Subjects loads both serve.
    ''' </summary>
    Private Sub Fill_DataGrid()

        Dim intCnt As Short

        ' Replaces myDataTable on each call.
        myDataTable = New DataTable("Sections")

        ' WriteNode reads rows by position (0 to 3, 5, 7 and 8), so it depends on this column
        ' order: 4 is SelQ and 6 is Q_Order.
        myDataTable.Columns.Add("SectionName", GetType(String))
        myDataTable.Columns.Add("NoQ", GetType(Integer))
        myDataTable.Columns.Add("Choice", GetType(Integer))
        myDataTable.Columns.Add("MaxMarks", GetType(Double))
        myDataTable.Columns.Add("SelQ", GetType(Integer))
        myDataTable.Columns.Add("MainSection", GetType(String))
        myDataTable.Columns.Add("Q_Order", GetType(Integer))
        myDataTable.Columns.Add("SubHeading", GetType(String))
        myDataTable.Columns.Add("SecMarks", GetType(String))

        ' Unlike Sections_Subjects, a blank count is not rejected here; it simply produces an
        ' empty table.
        For intCnt = 1 To Val(NoSectionTextBox.Text)

            Dim myRow As DataRow

            myRow = myDataTable.NewRow()

            myRow("SectionName") = "SECTION - " + RomanCharacter(intCnt)
            myRow("MainSection") = "SECTION - " + RomanCharacter(intCnt)
            myRow("NoQ") = 0
            myRow("Choice") = 0
            myRow("MaxMarks") = 0
            myRow("SelQ") = 0
            myRow("Q_Order") = intCnt
            myRow("SubHeading") = ""
            myRow("SecMarks") = ""


            myDataTable.Rows.Add(myRow)

        Next
        SectionsDataGridView.AutoGenerateColumns = False
        SectionsDataGridView.DataSource = myDataTable
    End Sub

    ''' <summary>
    ''' Fixed lookup for 1 to 25. Any other number returns an empty string, so a 26th section would
    ''' be named "SECTION - ".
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
            Case Else : Return ""

        End Select

    End Function

    ''' <summary>
    ''' Returns Value as text for use inside an XML element.
    ''' </summary>
    Private Function XmlText(ByVal Value As Object) As String
        ' Escape turns &, <, >, quotes and apostrophes into entities, so the text can be pasted
        ' into the InnerXml string in WriteNode. Convert.ToString turns DBNull and Nothing into an
        ' empty string.
        Return System.Security.SecurityElement.Escape(Convert.ToString(Value))
    End Function

    ''' <summary>
    ''' Replaces the current section row with one row per group name entered in the dialog.
    ''' </summary>
    Private Sub mnuAddGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddGroup.Click

        With SectionsDataGridView
            ' An empty name in column 0 means the current row is a blank new row, so there is
            ' nothing to group.
            If IsDBNull(.Item(0, .CurrentRow.Index).Value) Then Return

            Dim frmQSG As New frmQSelGroups
            ' The dialog fills this list by reference, and the entries come back sorted by key.
            Dim myList As New SortedList(10)
            Dim MyEntry As DictionaryEntry
            Dim DRow As DataRow
            Dim myEnum As IDictionaryEnumerator
            Dim srcTable As DataTable = CType(.DataSource, DataTable)
            ' The parent is held as a DataRow so it can still be deleted after the new group rows
            ' are appended to the same table.
            Dim ParentRow As DataRow = CType(.CurrentRow.DataBoundItem, DataRowView).Row

            frmQSG.txtSectionName.Text = .Item(0, .CurrentRow.Index).Value
            frmQSG.myGroups = myList
            frmQSG.ShowDialog()

            Dim flag As Boolean = False
            myEnum = myList.GetEnumerator

            While myEnum.MoveNext
                MyEntry = myEnum.Current
                flag = True
                DRow = srcTable.NewRow()
                ' For example, "SECTION - II" with the group "Part A" becomes "SECTION - II | Part
                ' A" with MainSection "SECTION - II". Q_Order is copied from column 6 so the
                ' groups sort together with where their parent was.
                DRow.Item("SectionName") = .Item(0, .CurrentRow.Index).Value & " | " & MyEntry.Value
                DRow.Item("NoQ") = 0
                DRow.Item("Choice") = 0
                DRow.Item("MaxMarks") = 0
                DRow.Item("SelQ") = 0
                DRow.Item("MainSection") = .Item(0, .CurrentRow.Index).Value
                DRow.Item("Q_Order") = .Item(6, .CurrentRow.Index).Value
                srcTable.Rows.Add(DRow)
            End While
            ' If the dialog returns no entries, the parent row stays as it is.
            If flag Then
                ' The parent row taken before the dialog is deleted from the table the grid shows.
                ParentRow.Delete()
            End If
        End With


    End Sub

    Private Sub mnuDeleteGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteGroup.Click

        If MessageBox.Show("Are you sure you want to delete", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
            Return
        End If

        Dim srcTable As DataTable = CType(SectionsDataGridView.DataSource, DataTable)
        ' Finds every row that shares the current row's MainSection (column 5). Apostrophes are
        ' doubled so a name containing ' remains a valid filter literal.
        Dim all() As DataRow = srcTable.Select("MainSection='" & Convert.ToString(SectionsDataGridView.Item(5, SectionsDataGridView.CurrentRow.Index).Value).Replace("'", "''") & "'")

        ' A single match is either an ungrouped section, which is simply removed, or the last
        ' remaining group. The last group is swapped for a fresh parent row with the same name and
        ' Q_Order, so the section survives ungrouped. With two or more matches, only the current
        ' group row goes. For example, with groups A and B, deleting B leaves A; deleting A next
        ' restores plain "SECTION - II".
        If all.Length = 1 Then
            If all(0).Item("SectionName") = all(0).Item("MainSection") Then
                all(0).Delete()
            Else
                Dim DRow As DataRow

                DRow = srcTable.NewRow()
                DRow.Item("SectionName") = all(0).Item("MainSection")
                DRow.Item("NoQ") = 0
                DRow.Item("Choice") = 0
                DRow.Item("MaxMarks") = 0
                DRow.Item("SelQ") = 0
                DRow.Item("MainSection") = all(0).Item("MainSection")
                DRow.Item("Q_Order") = all(0).Item("Q_Order")

                srcTable.Rows.Add(DRow)
                all(0).Delete()
            End If
        Else
            CType(SectionsDataGridView.CurrentRow.DataBoundItem, DataRowView).Row.Delete()
        End If

    End Sub

    ''' <summary>
    ''' Appends one SectionData element for each checked subject that has no entry yet for this
    ''' exam, board, class, subject and part. Existing entries are left untouched rather than
    ''' overwritten.
    ''' </summary>
    Private Sub WriteNode(ByVal XMLFileName As String)
        Dim oXMLWriter As XmlTextWriter
        Dim xmlDoc As XmlDocument = New XmlDocument
        Dim flgNodeExists As Boolean = False
        Dim FlagSave As Boolean = False
        Dim strNote As String
        Dim strPart As String
        ' Writes a skeleton file when none exists; closing the writer ends the open root element
        ' and the document.
        If Not System.IO.File.Exists(XMLFileName & ".XML") Then
            oXMLWriter = New XmlTextWriter(XMLFileName & ".xml", System.Text.Encoding.UTF8)
            oXMLWriter.WriteStartDocument()
            oXMLWriter.WriteStartElement("Section_Configure")
            oXMLWriter.Close()
        End If

        strPart = PartsComboBox.Text

        ' With no resolver, loading does not fetch external DTDs or entities.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(XMLFileName & ".xml")
        flgNodeExists = False
        Dim Standard As String = ""
        Dim Subject As String = ""
        Dim SubjectNode As TreeNode
        Dim StandardNode As TreeNode
        Dim SubNode As XmlNode
        Dim sectionElement As XmlElement
        For Each StandardNode In SectionsStandardsTreeView.Nodes
            For Each SubjectNode In StandardNode.Nodes
                If SubjectNode.Checked Then
                    ' Subject takes the class node's text and Standard takes the subject node's.
                    ' The query and the written elements swap them back by tag, so the Standard
                    ' element ends up holding the class name, which is the order DeleteNode
                    ' matches on.
                    Subject = StandardNode.Text
                    Standard = SubjectNode.Text

                    ' The loop body only raises the flag, so any match at all means the subject is
                    ' skipped.
                    For Each SubNode In xmlDoc.SelectNodes("Section_Configure/SectionData[Exam=" & XPathLiteral(ExamNameComboBox.Text) & "][Board=" & XPathLiteral(MediumSecComboBox.Text) & "][Standard=" & XPathLiteral(Subject) & "][Subject=" & XPathLiteral(Standard) & "][Part=" & XPathLiteral(strPart) & "]")
                        flgNodeExists = True
                    Next
                    If Not flgNodeExists Then


                        sectionElement = xmlDoc.CreateElement("SectionData")
                        strNote = "<Exam>" & XmlText(ExamNameComboBox.Text) & "</Exam><Board>" & XmlText(MediumSecComboBox.Text) & "</Board><Standard>" & XmlText(Subject) & "</Standard><Subject>" & XmlText(Standard) & "</Subject><Part>" & XmlText(strPart) & "</Part>"

                        Dim intCnt As Integer
                        Dim dr As DataRow
                        Dim drArr() As DataRow
                        ' An empty filter sorted by Q_Order returns every row, so group rows come
                        ' out next to their parent's position.
                        drArr = myDataSet.Tables(0).Select("", "Q_Order")

                        For intCnt = 0 To drArr.Length - 1

                            dr = drArr(intCnt)

                            strNote = strNote & "<Sections><SectionName>" & XmlText(dr(0)) & "</SectionName>"

                            strNote = strNote & "<NoofQuestions>" & dr(1) & "</NoofQuestions>"

                            strNote = strNote & "<Choise>" & dr(2) & "</Choise>"

                            strNote = strNote & "<MaxMarks>" & dr(3) & "</MaxMarks>"

                            strNote = strNote & "<MainSectionName>" & XmlText(dr(5)) & "</MainSectionName>"

                            strNote = strNote & "<SubHeading>" & XmlText(dr(7)) & "</SubHeading>"

                            strNote = strNote & "<SecMarks>" & XmlText(dr(8)) & "</SecMarks></Sections>"
                            ' FlagSave turns on only when a section row is written. A checked
                            ' subject whose table is empty still gets a header-only element, but
                            ' unless another subject wrote rows, the file is not saved and
                            ' "Invalid Data" is shown.
                            FlagSave = True


                        Next
                        ' InnerXml parses the assembled string, so it must be well-formed; this is
                        ' why the text fields go through XmlText.
                        sectionElement.InnerXml = strNote
                        xmlDoc.DocumentElement.AppendChild(sectionElement)
                    End If
                    ' Reset so the next checked subject is looked up on its own.
                    flgNodeExists = False
                End If
            Next
        Next
        If FlagSave Then
            xmlDoc.Save(XMLFileName & ".xml")
            System.Windows.Forms.MessageBox.Show("Data Saved")
        Else
            System.Windows.Forms.MessageBox.Show("Invalid Data")
        End If
        FlagSave = False


    End Sub
    ''' <summary>
    ''' Clears the matching SectionData elements in Sections.xml under the startup folder, then
    ''' rebuilds the file keeping only the elements that still have content.
    ''' </summary>
    Private Sub DeleteNode(ByVal Standard As String, ByVal Subject As String)
        Dim strXMLText As String
        Dim xmlDoc As XmlDocument = New XmlDocument
        Dim flgNodeExists As Boolean = False

        Dim strPart As String = PartsComboBox.Text

        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(Application.StartupPath + "\Sections.xml")
        flgNodeExists = False

        Dim SubNode As XmlNode
        For Each SubNode In xmlDoc.SelectNodes("Section_Configure/SectionData[Exam=" & XPathLiteral(ExamNameComboBox.Text) & "][Board=" & XPathLiteral(MediumSecComboBox.Text) & "][Standard=" & XPathLiteral(Standard) & "][Subject=" & XPathLiteral(Subject) & "][Part=" & XPathLiteral(strPart) & "]")
            ' RemoveAll strips children and attributes but leaves the empty element in place,
            ' which the rebuild below then drops.
            SubNode.RemoveAll()
        Next
        xmlDoc.Save(Application.StartupPath + "\Sections.xml")

        ' for removing the section node if no child nodes
        Dim SectionNode As XmlNode
        Dim nodeReader As XmlNodeReader
        Dim x As String
        strXMLText = "<?xml version=""1.0"" encoding=""utf-8"" ?><Section_Configure>"
        For Each SectionNode In xmlDoc.SelectNodes("Section_Configure/SectionData")
            nodeReader = New XmlNodeReader(SectionNode)
            ' ReadInnerXml returns the element's content, which is empty for the elements cleared
            ' above, and moves past it. Only non-empty elements are copied.
            While nodeReader.Read
                x = nodeReader.ReadInnerXml
                If x <> "" Then
                    strXMLText = strXMLText & "<SectionData>" & x & "</SectionData>"
                End If
            End While
        Next

        strXMLText = strXMLText & "</Section_Configure>"
        ' The rebuilt document holds only SectionData elements; any other children of the root are
        ' not carried over.
        xmlDoc = New XmlDocument
        xmlDoc.LoadXml(strXMLText)
        xmlDoc.Save(Application.StartupPath + "\Sections.xml")


    End Sub

    ''' <summary>
    ''' Records a Subjects row for each checked subject and saves. When the Sections table is empty,
    ''' nothing is added, and the user gets the not-checked error.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim FlagSave As Boolean = False
        Dim myDRow As DataRow

        If mySections.Tables("Sections").Rows.Count > 0 Then

            Dim SubjectNode As TreeNode
            Dim StandardNode As TreeNode

            For Each StandardNode In SectionsStandardsTreeView.Nodes
                For Each SubjectNode In StandardNode.Nodes
                    If SubjectNode.Checked Then
                        myDRow = mySections.Tables("Subjects").NewRow()
                        myDRow.Item("StandardId") = Convert.ToInt32(StandardNode.Tag)
                        myDRow.Item("SubjectId") = Convert.ToInt32(SubjectNode.Tag)
                        mySections.Tables("Subjects").Rows.Add(myDRow)
                        FlagSave = True
                    End If
                Next
            Next
        End If

        If Not FlagSave Then
            MessageBox.Show("Class Subjects not checked", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Reloading moves the newly saved subjects from the checkable tree into the given tree.
        If SectionsClass.SaveSections(mySections) > 0 Then
            MessageBox.Show("Data Saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Sections_Subjects()
        End If


    End Sub


#End Region

    ''' <summary>
    ''' Reads waste.xml from the startup folder and shows the value of each authors/author/name node
    ''' in its own message box.
    ''' </summary>
    Private Sub DataStore()
        Dim xmldoc As XPath.XPathDocument
        Dim xmlnav As XPath.XPathNavigator
        Dim xmlnodes As XPath.XPathNodeIterator
        Dim expr As XPath.XPathExpression
        Dim nsmgr As XmlNamespaceManager

        xmldoc = New XPath.XPathDocument(Application.StartupPath + "\waste.xml")

        xmlnav = xmldoc.CreateNavigator()
        expr = xmlnav.Compile("authors/author/name")
        nsmgr = New XmlNamespaceManager(xmlnav.NameTable)

        nsmgr.AddNamespace("msbooks", "http://www.alpineskihouse.com/books")
        expr.SetContext(nsmgr)

        xmlnodes = xmlnav.Select(expr)

        While xmlnodes.MoveNext
            MessageBox.Show(xmlnodes.Current.Value)
        End While
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If tvw_GivenSections.SelectedNode Is Nothing Then
            MessageBox.Show("Invalid Selection", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else

            If MessageBox.Show("Are you sure you want to delete", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' FullPath is split on backslashes to get the depth: one part for a class node, two
            ' for a subject node. A name that itself contains a backslash would change the count.
            Dim strHierarchy() As String = Split(tvw_GivenSections.SelectedNode.FullPath, "\")

            ' The given tree is built from the loaded sections' subject rows, so the class's or
            ' subject's rows are deleted there too and saved.
            For Each SubjectRow As DataRow In mySections.Tables("Subjects").Select(If(strHierarchy.Length = 1, "StandardId=" & tvw_GivenSections.SelectedNode.Tag, "StandardId=" & tvw_GivenSections.SelectedNode.Parent.Tag & " and SubjectId=" & tvw_GivenSections.SelectedNode.Tag))
                SubjectRow.Delete()
            Next
            SectionsClass.SaveSections(mySections)

            ' For a class, each child subject is cleared from the file with the class text as the
            ' Standard argument. For example, "Class 5\Maths" calls DeleteNode("Class 5",
            ' "Maths").
            If strHierarchy.Length = 1 Then
                Dim Subnode As TreeNode
                For Each Subnode In tvw_GivenSections.SelectedNode.Nodes
                    DeleteNode(strHierarchy(0), Subnode.Text)
                Next
                tvw_GivenSections.SelectedNode.Remove()
            ElseIf strHierarchy.Length = 2 Then
                DeleteNode(strHierarchy(0), strHierarchy(1))
                tvw_GivenSections.SelectedNode.Remove()
            End If

        End If

    End Sub

    Private Sub cmbExamName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExamNameComboBox.SelectedIndexChanged
        Sections_Subjects()
    End Sub

    ''' <summary>
    ''' The delete menu is shown only for class or subject nodes; any deeper node hides it.
    ''' </summary>
    Private Sub tvw_GivenSections_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvw_GivenSections.BeforeSelect
        Dim strHierarchy As String = e.Node.FullPath
        Dim strSplit() As String = Split(strHierarchy, "\")

        If strSplit.Length = 1 Or strSplit.Length = 2 Then
            MenuItem1.Visible = True
        ElseIf strSplit.Length >= 3 Then
            MenuItem1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Insert returns the new id, and any value of zero or less is reported as a duplicate name.
    ''' </summary>
    Private Sub mnuExamTypeAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExamTypeAdd.Click

        Dim strExamType As String
        Dim XC As ExamTypes_MastClass_Properties

        strExamType = InputBox("Enter Exam Name")
        If strExamType = "" Then
            Exit Sub
        End If

        XC = New ExamTypes_MastClass_Properties

        XC.ExamName = strExamType
        Dim id As Integer = ExamTypes_MastClass.Insert(XC)

        If id > 0 Then
            MessageBox.Show("Exam Types information saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Calls the tab's activation handler directly to reload the exam types.
            TP_ExamTypes_ActivatedTab(Nothing, Nothing)
        Else
            MessageBox.Show("Exam Type Name already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

    Private Sub mnuExamTypeDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExamTypeDelete.Click


        If tvw_ExamTypes.SelectedNode Is Nothing Then
            MessageBox.Show("Invalid Selection", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else

            If MessageBox.Show("Are you sure you want to delete", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' Tag holds the exam type id as text. The node is removed only when the delete touched
            ' at least one row.
            Dim id As String = tvw_ExamTypes.SelectedNode.Tag.ToString()
            Dim rowsAffected As Integer = ExamTypes_MastClass.Delete(CInt(id))

            If rowsAffected > 0 Then
                tvw_ExamTypes.SelectedNode.Remove()
                MessageBox.Show("Exam Type deleted", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If


    End Sub


    Private Sub mnuQuestionTypesAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuestionTypesAdd.Click
        Dim strQuestionType As String
        Dim XB As QuestionTypesClass_Properties



        strQuestionType = InputBox("Enter Question Topic")
        If strQuestionType = "" Then
            Exit Sub
        End If

        XB = New QuestionTypesClass_Properties
        ' The medium is taken as an id, but the subject as display text; AnswerType is always "N"
        ' for types added here.
        XB.MediumId = CInt(QTMediumComboBox.SelectedValue)
        XB.SubjectName = SubjectComboBox.Text
        XB.QuestionType = strQuestionType
        XB.AnswerType = "N"

        If QuestionTypesClass.Insert(XB) > 0 Then
            MessageBox.Show("Question Type information saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Calls the commit handler directly to refresh the list. A failed insert shows no
            ' message.
            SubjectComboBox_SelectionChangeCommitted(Nothing, Nothing)
        End If


    End Sub

    Private Sub QuestionTypesAdd(ByVal MediumName As String, ByVal SubjectName As String, ByVal TopicName As String, ByVal AddDefault As Boolean)


    End Sub

    ''' <summary>
    ''' Searches Path and all its subfolders recursively and sets m_TopicFound when any folder's
    ''' name equals Topic. It never sets the flag back to False, so the caller must clear it first.
    ''' </summary>
    Private Sub TopicFound(ByVal Path As String, ByVal Topic As String)
        Dim strDirs() As String
        Dim strDir As String
        Dim strTopic As String
        Dim strFolder As String
        strDirs = IO.Directory.GetDirectories(Path)
        For Each strDir In strDirs
            ' Keeps only the text after the last backslash, so a path ending in "Topics\Algebra"
            ' gives "Algebra".
            strTopic = Mid(strDir, InStrRev(strDir, "\") + 1)
            If Topic = strTopic Then
                m_TopicFound = True
            End If
        Next
        ' Descends into every subfolder even after a match is found, so the whole tree is always
        ' walked.
        For Each strFolder In IO.Directory.GetDirectories(Path)
            TopicFound(strFolder, Topic)
        Next
    End Sub

End Class
