' Lets the user split a document's questions among question-type folders. Cascading combo boxes
' pick medium, standard, subject, chapter and topic. Show then lists each numbered file in that
' topic folder as a row of a checkbox, a number box, a preview and a hidden path box.
' Right-clicking the number, or pressing Space on it, opens a menu of question types that tags and
' colours the row. Save writes each tagged row to the next free number under the chapter's type
' folder, writes an empty answer file with the same number, and drops the row; the link label
' moves or copies tagged files and then reloads. The row fields set by Control_MouseUp are what
' MenuClick acts on.
Imports System.IO

Public Class QuestionsImportForm
    ''' <summary>
    ''' Keyed by the Int32 number taken from each file name and holding the full path, so rows are
    ''' laid out in numeric order (2 before 10) rather than text order.
    ''' </summary>
    Private m_QuestionOrder As New SortedList

    ''' <summary>
    ''' Topic names that already have a heading label; it is cleared on each Show, so a heading
    ''' appears once per rebuild.
    ''' </summary>
    Private m_QHeadings As New SortedList
    ''' <summary>
    ''' Next free vertical position in pnlControls: each heading label adds 25, and each row adds
    ''' its height plus 1.
    ''' </summary>
    Private myY As Long = 0
    Private myRichTextBox As RichTextBoxEx
    Private myQNo As TextBox
    Private myPath As TextBox
    Private myCheckBox As CheckBox
    Private myChapterLabel As Label
    ''' <summary>
    ''' Numeric suffix for row control names, reset to 1 on each Show.
    ''' </summary>
    Private myUniqueId As Long = 1
    ''' <summary>
    ''' Row controls found by GetNextControl from a checkbox or a number box; what each holds
    ''' depends on which control the search started from.
    ''' </summary>
    Private mySelControl, myNextControl, myPresentControl, myPathControl As Object
    ''' <summary>
    ''' Next number to save under each question-type tag. It is only created in btnShow_Click, so
    ''' Save acts on rows that Show has built.
    ''' </summary>
    Private m_Max_QuestionNo As SortedList
    Private myQuestionTypes As DataTable

    ''' <summary>
    ''' Total bytes and file count of the topic folder, and the rounded average per file, all filled
    ''' by GetLength.
    ''' </summary>
    Private m_FilesLength As Long
    Private m_Each_Q_Length As Long
    Private m_FileCount As Int16

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click

        ' Keeps the chosen file's name without its folder or its last four characters, e.g.
        ' "C:\Docs\Ch1.rtf" gives "Ch1", to match it against Word window titles.
        Dim strFileName As String = OpenFileDialog1.FileName.Substring(OpenFileDialog1.FileName.LastIndexOf("\") + 1)
        strFileName = strFileName.Substring(0, strFileName.Length - 4)
        ' A Word window whose title is that name followed by " - Microsoft Word" stops the import
        ' until the document is closed.
        For Each CurrWin As Process In Diagnostics.Process.GetProcessesByName("WINWORD")
            If (CurrWin.MainWindowTitle = strFileName & " - Microsoft Word") Then
                MessageBox.Show("Document should be closed", "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If
        Next

        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        myY = 0
        pnlControls.Visible = False
        ' Disposing a child also removes it from the collection, so index 0 is always the next one
        ' and the loop ends when the panel is empty.
        Do While pnlControls.Controls.Count > 0
            pnlControls.Controls(0).Dispose()
        Loop
        pnlControls.Controls.Clear()
        m_QHeadings.Clear()

        GetLength()

        myUniqueId = 1
        ' The rows are the question files (n.rtf) in the chosen topic's folder, where the document's
        ' questions are to be split.
        FindFiles(Application.StartupPath + "\Info\" + MediumComboBox.Text + "\" + StandardComboBox.Text + "\" + SubjectComboBox.Text + "\" + ChapterComboBox.Text + "\" + TopicComboBox.Text)
        ' A fresh list on each Show, so Save seeds each type's numbering again from its folder.
        m_Max_QuestionNo = New SortedList
        pnlControls.Visible = True
        pnlSecond.Visible = True
        Me.Enabled = True
        Me.Cursor = Cursors.Default

        Dim i As Integer = 0
        ' Question types past the sixth all reuse the last colour, e.g. the seventh type has i =
        ' 6, which is over 5, so it takes arr(5), "Yellow".
        Dim arr() As String = New String() {"IndianRed", "Blue", "WhiteSmoke", "Gray", "LightGreen", "Yellow"}
        myQuestionTypes = QuestionTypesClass.GetQuestionTypes(MediumComboBox.SelectedValue, SubjectComboBox.Text)
        ContextMenu1.MenuItems.Clear()
        Dim TmpMenuItem As MenuItem
        i = 0
        For Each dr As DataRow In myQuestionTypes.Rows
            ' Each item's text is a question type, and its Tag holds the colour name MenuClick
            ' applies to the row.
            TmpMenuItem = ContextMenu1.MenuItems.Add(dr("QuestionType"), New EventHandler(AddressOf MenuClick))

            If i > arr.Length - 1 Then
                TmpMenuItem.Tag = arr(arr.Length - 1)
            Else
                TmpMenuItem.Tag = arr(i)
            End If
            ' A separator follows every type; Control_MouseUp hides separators along with the
            ' other items when a row is already tagged.
            ContextMenu1.MenuItems.Add("-")
            i = i + 1
        Next
    End Sub
    Private Sub FindFiles(ByVal myFilePath As String)
        Dim myFileName, myRelativePath As String
        Dim i, j As Int16
        Dim Arr, Arr1 As String()
        Dim myAbsoPath As String
        Dim F_No As Int32
        j = 0
        myFileName = ""
        i = 0

        If System.IO.Directory.Exists(myFilePath) = False Then Exit Sub

        ' Names are rebuilt as folder & "\" & name, the form this code parses (Mono joins with "/").
        Dim FileNames() As String = Array.ConvertAll(System.IO.Directory.GetFiles(myFilePath), Function(f) myFilePath & "\" & IO.Path.GetFileName(f))
        m_QuestionOrder.Clear()
        For Each FileName As String In FileNames
            myFileName = FileName
            myAbsoPath = Mid(myFileName, InStrRev(myFileName, "\") + 1)
            ' The number is the name up to its first dot, e.g. "12.rtf" gives 12. A name with no
            ' number there fails the conversion, and two files with the same number fail the Add.
            F_No = Mid(myAbsoPath, 1, InStr(myAbsoPath, ".") - 1)
            m_QuestionOrder.Add(F_No, FileName)
        Next
        If m_QuestionOrder.Count > 0 Then
            ' Cuts the last segment off the topic path to find where the chapter name starts. E.g.
            ' "...\Sub\Ch1\T1" leaves "...\Sub\Ch1", the next Mid gives "Ch1\T1", and Arr1 is
            ' {"Ch1", "T1"}.
            myAbsoPath = Mid(myFilePath, 1, InStrRev(myFilePath, "\") - 1)
            myAbsoPath = Mid(myFilePath, InStrRev(myAbsoPath, "\") + 1)
            Arr1 = Split(myAbsoPath, "\")
            ' The larger heading shows Arr1(1), the topic name, and is added once per name; the
            ' chapter label below is added every time.
            If Not (m_QHeadings.ContainsKey(Arr1(1))) Then
                myChapterLabel = New Label
                myChapterLabel.BorderStyle = BorderStyle.FixedSingle
                myChapterLabel.Font = New Font("Microsoft Sans Serif", 14.25, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                myChapterLabel.Text = Arr1(1)
                myChapterLabel.Location = New Point(0, CInt(myY))
                myChapterLabel.Size = New Size(760, 25)
                myY = myY + 25
                pnlControls.Controls.Add(myChapterLabel)
                m_QHeadings.Add(Arr1(1), Arr1(1))
            End If

            myChapterLabel = New Label
            myChapterLabel.BorderStyle = BorderStyle.FixedSingle
            myChapterLabel.Font = New Font("Microsoft Sans Serif", 12.25, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            myChapterLabel.Text = Arr1(0)
            myChapterLabel.Location = New Point(0, CInt(myY))
            myChapterLabel.Size = New Size(760, 25)
            myY = myY + 25
            pnlControls.Controls.Add(myChapterLabel)

        End If

        For Each myFileName In m_QuestionOrder.GetValueList()

            myRichTextBox = New RichTextBoxEx()
            myRichTextBox.Name = "rtf" & myUniqueId
            myRichTextBox.BackColor = Color.LightBlue
            myRichTextBox.LoadFile(myFileName)
            myRichTextBox.BorderStyle = BorderStyle.None
            myRichTextBox.Location = New Point(72, CInt(myY))
            myRichTextBox.ReadOnly = True
            myRichTextBox.Size = New Size(688, 25)
            ' Height grows with the text's line count at 19 pixels a line plus 5. E.g. text with
            ' two line feeds has 3 lines, giving 62. j is Int16, so past 1724 lines the product
            ' overflows.
            Arr = Split(myRichTextBox.Text, Chr(10))
            j = Arr.Length * 19
            myRichTextBox.Height = j + 5
            myRichTextBox.TabStop = False

            myQNo = New TextBox
            myQNo.BorderStyle = BorderStyle.None
            myQNo.BackColor = Color.LightBlue
            ' The number box shows the file name without its folder or ".rtf", e.g. "...\12.rtf"
            ' gives "12"; the link label rebuilds the file path from this text.
            myQNo.Text = Mid(myFileName, InStrRev(myFileName, "\") + 1)
            myQNo.Text = Mid(myQNo.Text, 1, InStr(myQNo.Text, ".rtf") - 1)
            myQNo.Location = New Point(24, CInt(myY))
            myQNo.Multiline = True
            myQNo.Size = New Size(48, myRichTextBox.Height)

            myPath = New TextBox
            myPath.Name = "txt" & myUniqueId
            myPath.BorderStyle = BorderStyle.None
            myPath.Location = New Point(624, CInt(myY))
            myPath.Multiline = True
            myPath.ReadOnly = True
            ' Zero width, so the box is not visible; it holds the file's path relative to the Info
            ' folder.
            myPath.Size = New Size(0, myRichTextBox.Height)
            myPath.Text = Replace(myFileName, Application.StartupPath + "\Info\", "")
            myPath.TabStop = False

            myCheckBox = New CheckBox
            myCheckBox.Name = "A" & myUniqueId
            myCheckBox.BackColor = Color.LightBlue
            myCheckBox.CheckAlign = ContentAlignment.MiddleCenter
            myCheckBox.Text = ""
            myCheckBox.Location = New Point(0, CInt(myY))
            myCheckBox.Size = New Size(24, myRichTextBox.Height)
            myCheckBox.ContextMenu = ContextMenu1
            ' The checkbox stays disabled, so it is only checked or cleared through MenuClick.
            myCheckBox.Enabled = False

            ' Controls get tab indices in the order they are added. GetNextControl depends on this
            ' order: checkbox, number, preview, path.
            pnlControls.Controls.Add(myCheckBox)
            pnlControls.Controls.Add(myQNo)
            pnlControls.Controls.Add(myRichTextBox)
            pnlControls.Controls.Add(myPath)
            ' Only the number box gets these handlers, so it is the control that opens the type
            ' menu and ignores typing.
            AddHandler myQNo.KeyDown, AddressOf Control_KeyDown
            AddHandler myQNo.KeyPress, AddressOf Control_KeyPress
            AddHandler myQNo.MouseUp, AddressOf Control_MouseUp
            myY = myY + myRichTextBox.Height + 1
            myUniqueId = myUniqueId + 1
        Next
    End Sub

    Private Sub Control_MouseUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' From the number box, the previous control is the row's checkbox, the next is the preview
        ' and the one after that is the path box.
        mySelControl = pnlControls.GetNextControl(Sender, False)
        myNextControl = pnlControls.GetNextControl(Sender, True)
        myPathControl = pnlControls.GetNextControl(myNextControl, True)
        myPresentControl = Sender
        Dim TmpMainMenu As MenuItem
        Dim TmpSubMenu As MenuItem
        Dim myFlag As Boolean
        Dim TmpSubMenu1 As MenuItem


        ' Shows and enables every item first, so filtering from an earlier row does not carry
        ' over.
        For Each TmpMainMenu In ContextMenu1.MenuItems
            TmpMainMenu.Visible = True
            For Each TmpSubMenu In TmpMainMenu.MenuItems
                TmpSubMenu.Visible = True
                TmpSubMenu.Enabled = True
            Next
        Next

        ' On a tagged row, hides every item whose text differs from the tag (separators included),
        ' so only the row's own type shows; choosing it clears the tag in MenuClick. The submenu
        ' check keeps a parent visible when one of its sub-items matches "Parent | Sub".
        If mySelControl.checked = True Then
            myFlag = False
            For Each TmpMainMenu In ContextMenu1.MenuItems
                If TmpMainMenu.Text <> mySelControl.tag Then


                    For Each TmpSubMenu1 In TmpMainMenu.MenuItems
                        If TmpMainMenu.Text & " | " & TmpSubMenu1.Text <> mySelControl.tag Then
                            TmpSubMenu1.Visible = False
                        Else
                            myFlag = True
                        End If
                    Next
                    If myFlag = False Then
                        TmpMainMenu.Visible = False
                    Else
                        myFlag = False
                    End If
                End If
            Next
        Else

        End If

        ' Opens the menu at the horizontal middle of the number box's top edge.
        ContextMenu1.Show(Sender, New Point(Sender.width / 2, 0))
    End Sub

    Private Sub Control_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Swallows every typed character, so the number text cannot be edited.
        e.Handled = True
    End Sub

    Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' KeyValue 115 (Keys.F4) is left unhandled.
        If e.KeyValue = 115 Then
            Exit Sub
        End If

        ' Space (32) opens the same type menu as a mouse click, through a made-up left-button
        ' event.
        If e.KeyValue = 32 Then
            Control_MouseUp(sender, New MouseEventArgs(Windows.Forms.MouseButtons.Left, 1, 0, 0, 10))
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub FileLength(ByVal Path As String)
        If System.IO.Directory.Exists(Path) = False Then Exit Sub

        Dim FileNames() As String = System.IO.Directory.GetFiles(Path)
        For Each FileName As String In FileNames
            Dim File As New System.IO.FileInfo(FileName)
            ' Adds each file's byte size to the running total and counts the file; a missing
            ' folder leaves both unchanged.
            m_FilesLength += File.Length
            m_FileCount += 1
        Next

    End Sub
    Private Sub GetLength()
        m_FilesLength = 0
        m_FileCount = 0
        Dim Path11 As String = Application.StartupPath + "\Info\" + MediumComboBox.Text + "\" + StandardComboBox.Text + "\" + SubjectComboBox.Text + "\" + ChapterComboBox.Text + "\" + cmbTopic.Text

        FileLength(Path11)
        ' Both values must be non-zero; otherwise the average keeps its earlier value. E.g. 3
        ' files of 1000 bytes in all give 1000 / 3 = 333.3, which CLng rounds to 333.
        If m_FilesLength <> 0 And m_FileCount <> 0 Then
            m_Each_Q_Length = CLng(CDbl(m_FilesLength) / CDbl(m_FileCount))
        End If
    End Sub

    Private Sub QuestionsMoveForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim myMedium As DataTable = Medium_MastClass.GetMediums
        MediumComboBox.DataSource = myMedium
        MediumComboBox.DisplayMember = "medium"
        MediumComboBox.ValueMember = "id"
        ' Starts with no medium chosen. Each combo's SelectionChangeCommitted fills the next one
        ' from the values chosen above it: medium, standard, subject, chapter, then topic.
        MediumComboBox.SelectedIndex = -1

    End Sub

    Private Sub cmbBoard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediumComboBox.SelectionChangeCommitted


        Dim myStandard As DataTable = Class_MastClass.GetClasses(MediumComboBox.SelectedValue)
        StandardComboBox.DataSource = myStandard
        StandardComboBox.DisplayMember = "ClassName"
        StandardComboBox.ValueMember = "id"
        StandardComboBox.SelectedIndex = -1

    End Sub

    Private Sub cmbSubject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectComboBox.SelectionChangeCommitted


        Dim myChapter As DataTable = Chapter_MastClass.GetChapters(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue)
        ChapterComboBox.DataSource = myChapter
        ChapterComboBox.DisplayMember = "chapterName"
        ChapterComboBox.ValueMember = "id"
        ChapterComboBox.SelectedIndex = -1

    End Sub
    Private Sub MenuClick(ByVal Sender As Object, ByVal e As System.EventArgs)
        Dim mm As MenuItem
        Dim myQuestionType As String

        ' Any choice on an already tagged row clears the check and puts the three coloured
        ' controls back to light blue.
        If mySelControl.checked = True Then
            mySelControl.checked = False
            mySelControl.backcolor = Color.LightBlue
            myNextControl.backcolor = Color.LightBlue
            myPresentControl.backcolor = Color.LightBlue

            Exit Sub
        End If

        ' Otherwise the row is checked and tagged with the chosen type's text, and the checkbox,
        ' preview and number box take the colour name from the item's Tag.
        mm = Sender
        mySelControl.Checked = True
        mySelControl.Tag = mm.Text
        mySelControl.backcolor = Color.FromName(mm.Tag.ToString)
        myNextControl.backcolor = Color.FromName(mm.Tag.ToString)
        myPresentControl.backcolor = Color.FromName(mm.Tag.ToString)

    End Sub

    Private Sub cmbStandard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StandardComboBox.SelectionChangeCommitted

        Dim mySubject As DataTable = Subject_MastClass.GetSubjects(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue)
        SubjectComboBox.DataSource = mySubject
        SubjectComboBox.DisplayMember = "subjectName"
        SubjectComboBox.ValueMember = "id"
        SubjectComboBox.SelectedIndex = -1


    End Sub

    Private Sub lblSecondNext_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSecondNext.LinkClicked
        Dim myFileSav As String
        Dim myQN0 As Integer
        Dim strDestFile As String

        For Each ctrl As Object In pnlControls.Controls
            If TypeOf (ctrl) Is CheckBox Then
                If ctrl.checked = True Then
                    ' Starting from a checkbox, the next control is the number box, whose text
                    ' names the source file.
                    mySelControl = pnlControls.GetNextControl(ctrl, False)
                    myNextControl = pnlControls.GetNextControl(ctrl, True)
                    myPathControl = pnlControls.GetNextControl(myNextControl, True)
                    myPresentControl = ctrl

                    ' A tag beginning "Move" moves the topic file; any other tag is treated as
                    ' "Copy to ". The folder named after that prefix is looked up in the chapter
                    ' folder.
                    If ctrl.tag.ToString.Substring(0, 4) = "Move" Then
                        myFileSav = Application.StartupPath + "\Info\" + MediumComboBox.Text + "\" + StandardComboBox.Text + "\" + SubjectComboBox.Text + "\" + ChapterComboBox.Text + "\" + cmbTopic.Text + "\" & myNextControl.Text & ".rtf"
                        ' The destination number is worked out again for each file from what is in
                        ' the folder now, so files sent to the same folder in one pass get 1, 2, 3
                        ' and so on.
                        myQN0 = Get_QNo(Application.StartupPath + "\Info\" + MediumComboBox.Text + "\" + StandardComboBox.Text + "\" + SubjectComboBox.Text + "\" + ChapterComboBox.Text + "\" + ctrl.tag.ToString.Replace("Move to ", ""))
                        strDestFile = Application.StartupPath + "\Info\" + MediumComboBox.Text + "\" + StandardComboBox.Text + "\" + SubjectComboBox.Text + "\" + ChapterComboBox.Text + "\" + ctrl.tag.ToString.Replace("Move to ", "") + "\" & myQN0 & ".rtf"
                        File.Move(myFileSav, strDestFile)

                    Else
                        myFileSav = Application.StartupPath + "\Info\" + MediumComboBox.Text + "\" + StandardComboBox.Text + "\" + SubjectComboBox.Text + "\" + ChapterComboBox.Text + "\" + cmbTopic.Text + "\" & myNextControl.Text & ".rtf"
                        myQN0 = Get_QNo(Application.StartupPath + "\Info\" + MediumComboBox.Text + "\" + StandardComboBox.Text + "\" + SubjectComboBox.Text + "\" + ChapterComboBox.Text + "\" + ctrl.tag.ToString.Replace("Copy to ", ""))
                        strDestFile = Application.StartupPath + "\Info\" + MediumComboBox.Text + "\" + StandardComboBox.Text + "\" + SubjectComboBox.Text + "\" + ChapterComboBox.Text + "\" + ctrl.tag.ToString.Replace("Copy to ", "") + "\" & myQN0 & ".rtf"
                        File.Copy(myFileSav, strDestFile)
                    End If
                End If
            End If
        Next
        ' Rebuilds the rows from the topic folder, so moved files disappear and every tag is
        ' cleared.
        btnShow_Click(sender, e)
    End Sub
    Private Function Get_QNo(ByVal Path As String) As Integer
        ' A folder that does not exist yet starts numbering at 1.
        If System.IO.Directory.Exists(Path) = False Then Return 1
        Dim List As New SortedList(1500)
        Dim QNo As Int16
        Dim myMaxQNo As Int16
        QNo = 0

        Dim FileNames() As String = Array.ConvertAll(System.IO.Directory.GetFiles(Path, "*.rtf"), Function(f) Path & "\" & IO.Path.GetFileName(f))
        For Each FileName As String In FileNames
            ' Reads the digits between the last "\" and the last "." with Val, which gives 0 for a
            ' name that does not start with a number. E.g. "...\12.rtf" gives 12.
            If Val(FileName.Substring(InStrRev(FileName, "\"), InStrRev(FileName, ".") - InStrRev(FileName, "\") - 1)) > myMaxQNo Then
                myMaxQNo = CShort(Val(FileName.Substring(InStrRev(FileName, "\"), InStrRev(FileName, ".") - InStrRev(FileName, "\") - 1)))
            End If
            List.Add(Val(FileName.Substring(InStrRev(FileName, "\"), InStrRev(FileName, ".") - InStrRev(FileName, "\") - 1)), FileName)
            QNo = QNo + 1
        Next

        ' One past the highest number found, e.g. 1.rtf, 2.rtf and 7.rtf give 8; an empty folder
        ' gives 1.
        Return myMaxQNo + 1

    End Function
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim myPath As String
        Dim myQ As Int32
        Dim myText As RichTextBoxEx
        For Each ctrl As Object In pnlControls.Controls
            If TypeOf (ctrl) Is CheckBox Then
                If ctrl.checked = True Then
                    mySelControl = pnlControls.GetNextControl(ctrl, False)
                    myNextControl = pnlControls.GetNextControl(ctrl, True)
                    myPathControl = pnlControls.GetNextControl(myNextControl, True)
                    myPresentControl = ctrl

                    ' Questions are saved in a folder named after the type tag, directly under the
                    ' chapter folder.
                    myPath = Application.StartupPath + "\Info\" + MediumComboBox.Text + "\" + StandardComboBox.Text + "\" + SubjectComboBox.Text + "\" + ChapterComboBox.Text + "\" & ctrl.Tag

                    If System.IO.Directory.Exists(myPath) = False Then
                        System.IO.Directory.CreateDirectory(myPath)
                    End If
                    ' The first question of each type in an import takes the next free number in
                    ' its folder (1 in an empty one), the next ones follow on.
                    If Not m_Max_QuestionNo.ContainsKey(ctrl.Tag.ToString) Then m_Max_QuestionNo(ctrl.Tag.ToString) = Get_QNo(myPath)
                    myQ = Convert.ToInt32(m_Max_QuestionNo(ctrl.Tag.ToString))
                    ' From the checkbox, the control after the number box is the preview, whose
                    ' content is written out unchanged.
                    myText = CType(myPathControl, RichTextBoxEx)
                    myText.SaveFile(myPath + "\" & myQ & ".rtf")

                    ' Mirrors the question under Info\Answers with an empty file of the same
                    ' number, so each saved question has an answer file to fill in later.
                    myPath = Application.StartupPath + "\Info\Answers\" + MediumComboBox.Text + "\" + StandardComboBox.Text + "\" + SubjectComboBox.Text + "\" + ChapterComboBox.Text + "\" & ctrl.Tag
                    If System.IO.Directory.Exists(myPath) = False Then
                        System.IO.Directory.CreateDirectory(myPath)
                    End If
                    myQ = Convert.ToInt32(m_Max_QuestionNo(ctrl.Tag.ToString))
                    myText = New RichTextBoxEx
                    myText.Text = ""
                    myText.SaveFile(myPath + "\" & myQ & ".rtf")

                    ' The next checked row of the same type takes the following number, without
                    ' scanning the folder again.
                    m_Max_QuestionNo(ctrl.Tag.ToString) = myQ + 1
                End If
            End If
        Next
        Dim ex As Exception
        Try
            pnlControls.Enabled = False
            Me.Refresh()
            ' Removing controls while For Each walks the collection would break the loop, so each
            ' pass removes one checked row and GoTo Loop1 starts a new scan. Exit While runs once
            ' a full scan finds no checked box.
            While True
                For Each ctrl As Object In pnlControls.Controls
                    If TypeOf (ctrl) Is CheckBox Then
                        If ctrl.Checked = True Then
                            myNextControl = pnlControls.GetNextControl(ctrl, True)
                            myPathControl = pnlControls.GetNextControl(myNextControl, True)

                            ' From the checkbox this is the number box again, so it is removed
                            ' twice and the zero-width path box stays in the panel.
                            mySelControl = pnlControls.GetNextControl(ctrl, True)
                            myPresentControl = ctrl

                            pnlControls.Controls.Remove(ctrl)
                            pnlControls.Controls.Remove(mySelControl)
                            pnlControls.Controls.Remove(myNextControl)
                            pnlControls.Controls.Remove(myPathControl)

                            GoTo Loop1

                        End If
                    End If
                Next
                Exit While
Loop1:
            End While
        Catch ex

        Finally
            ' Runs even when an error is caught and ignored, so the panel is enabled again before
            ' the message shows.
            pnlControls.Enabled = True
        End Try
        MessageBox.Show("Importing Process Completed...", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub

    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        ' Only fills the text box; btnShow_Click reads the file name from OpenFileDialog1 itself.
        If OpenFileDialog1.ShowDialog() <> DialogResult.Cancel Then
            BrowseTextBox.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub ChapterComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChapterComboBox.SelectionChangeCommitted
        ' Lessons for the chosen chapter fill TopicComboBox, whose text is the last folder in
        ' FindFiles' path.
        Dim myLesson As DataTable = Lesson_MastClass.GetLessons(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue, ChapterComboBox.SelectedValue)
        TopicComboBox.DataSource = myLesson
        TopicComboBox.DisplayMember = "lessonName"
        TopicComboBox.ValueMember = "id"
        TopicComboBox.SelectedIndex = -1
    End Sub

End Class
