' Lets the user narrow questions through cascading medium, standard, subject, chapter, topic and
' question-type lists, show them as rows, and mark rows to go to another question type. Show
' queries the questions and stacks each as a disabled check box, a read-only number box and a
' read-only rich text box in pnlControls. It also rebuilds ContextMenu1 with one "Move to" item
' per other type. Opening that menu records the row's controls in shared fields, and choosing an
' item toggles the row's mark, storing caption, question id and type id in the check box tag. The
' link label then moves each marked row's .rtf file into the target type folder, while Save passes
' the ids to QuestionsClass.Modify_QType; both end by rerunning Show, which clears all marks.
Imports System.IO
Imports System.IO.DirectoryInfo

Public Class QuestionsMoveForm
    Dim m_QuestionOrder As New SortedList()
    Dim m_QHeadings As New SortedList()
    ''' <summary>
    ''' Top offset of the next row in pnlControls; reset to 0 by each Show and advanced by each
    ''' row's height plus one pixel.
    ''' </summary>
    Dim myY As Long = 0
    Dim myRichTextBox As RichTextBoxEx
    Dim myQNo As TextBox
    Dim myPath As TextBox
    Dim myCheckBox As CheckBox
    Dim myChapterLabel As Label
    Dim myUniqueId As Long = 1
    ''' <summary>
    ''' Popup sets these for the row whose menu opened (check box, question box, number box) and
    ''' MenuClick reads them, so a click acts on the row of the last Popup; the link and Save loops
    ''' reassign them relative to each check box instead.
    ''' </summary>
    Dim mySelControl, myNextControl, myPresentControl, myPathControl As Object
    Dim myQuestions As DataTable
    ''' <summary>
    ''' Totals filled by GetLength: bytes and file count of one question-type folder, and their
    ''' average.
    ''' </summary>
    Dim m_FilesLength As Long
    Dim m_Each_Q_Length As Long
    Dim m_FileCount As Int16


    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click

        ' Only standard, subject and chapter are required; medium, topic and question type are
        ' passed to the query as they are, even when empty.
        If StandardComboBox.Text = String.Empty Then
            MessageBox.Show("Standard should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        ElseIf SubjectComboBox.Text = String.Empty Then
            MessageBox.Show("Subject should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        ElseIf ChapterComboBox.Text = String.Empty Then
            MessageBox.Show("Chapter should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        ' DoEvents lets the wait cursor and disabled state paint before the query blocks the UI
        ' thread.
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Try
            Application.DoEvents()

            myY = 0

            ' The panel stays hidden while rows are torn down and rebuilt, so it is not redrawn
            ' for each control.
            pnlControls.Visible = False
            ' Disposing a control also removes it from the panel's collection, so the loop runs
            ' from the end to keep the remaining indexes valid.
            For idx As Integer = pnlControls.Controls.Count - 1 To 0 Step -1
                pnlControls.Controls(idx).Dispose()
            Next
            pnlControls.Controls.Clear()
            m_QHeadings.Clear()

            myUniqueId = 1

            myQuestions = QuestionsClass.FindQuestionsByKeyword(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue, ChapterComboBox.SelectedValue, TopicComboBox.SelectedValue, QuestionTypeComboBox.SelectedValue, "")
            myQuestions.Columns.Add("Given", GetType(String))
            FindFiles(myQuestions)
        Finally
            ' Runs even if the query or the row building throws, so the form is never left
            ' disabled.
            pnlControls.Visible = True
            pnlSecond.Visible = True

            Me.Enabled = True
            Me.Cursor = Cursors.Default
        End Try

        ' One "Move to <type>" item is added per type other than the selected one, tagged with
        ' that type's id and followed by a separator; the link handler relies on the "Move" prefix
        ' and strips "Move to " to get a folder name.
        ContextMenu1.MenuItems.Clear()

        Dim myTable As DataTable = QuestionTypesClass.GetQuestionTypes(MediumComboBox.SelectedValue, SubjectComboBox.Text)
        For Each myRow As DataRow In myTable.Rows
            If myRow.Item("QuestionType") <> QuestionTypeComboBox.Text Then
                Dim myMenuItem As MenuItem
                myMenuItem = New MenuItem("Move to " & myRow.Item("QuestionType"), AddressOf MenuClick)
                myMenuItem.Tag = myRow.Item("id")
                ContextMenu1.MenuItems.Add(myMenuItem)
                ContextMenu1.MenuItems.Add("-")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rows are added as check box (x 0), number box (x 24) and question box (x 48) in that order,
    ''' so tab order lets GetNextControl in Popup and in the link and Save loops find a row's
    ''' partners from any one of them.
    ''' </summary>
    Private Sub FindFiles(ByVal myQuestions As DataTable)
        Dim myPos, MyLines, MyLength As Int16
        myPos = 0
        MyLines = 0
        MyLength = 0
        Dim i As Integer = 1
        For Each myRow As DataRow In myQuestions.Rows
            myQNo = New TextBox()
            myQNo.BorderStyle = BorderStyle.None
            ' The shown number is the 1-based row position, and the link and Save handlers use it
            ' as the source file name; row 3 reads "3.rtf" from the current type folder.
            myQNo.Text = i
            myQNo.Tag = myRow.Item("QId")
            myQNo.Location = New Point(24, myY)
            myQNo.ReadOnly = True
            myQNo.Multiline = True
            myQNo.Size = New Size(24, 50)
            myQNo.ContextMenu = ContextMenu1
            myRichTextBox = New RichTextBoxEx()
            myRichTextBox.Rtf = myRow.Item("Question")
            myRichTextBox.BorderStyle = BorderStyle.None
            myRichTextBox.Location = New Point(48, myY)
            myRichTextBox.ReadOnly = True
            myRichTextBox.Size = New Size(720, 25)
            ' Height comes from the plain text's line-feed count, at 19 pixels per line plus 5:
            ' text with two line feeds splits into 3 parts, giving 57 + 5 = 62 pixels, and the
            ' number box and check box take the same height.
            Dim myLine As String() = Split(myRichTextBox.Text, vbLf)
            MyLength = myLine.Length * 19
            myRichTextBox.Height = MyLength + 5
            myRichTextBox.TabStop = False
            myQNo.Height = myRichTextBox.Height
            myCheckBox = New CheckBox()
            myCheckBox.Name = "A" & myUniqueId
            myCheckBox.BackColor = Color.LightBlue
            myCheckBox.CheckAlign = ContentAlignment.MiddleCenter
            myCheckBox.Text = ""
            myCheckBox.Tag = myRow.Item("QId")
            myCheckBox.Location = New Point(0, myY)
            myCheckBox.Size = New Size(24, myRichTextBox.Height)
            myCheckBox.ContextMenu = ContextMenu1
            ' The check box cannot be ticked by hand; its Checked state is changed only by
            ' MenuClick.
            myCheckBox.Enabled = False
            pnlControls.Controls.Add(myCheckBox)
            pnlControls.Controls.Add(myQNo)
            pnlControls.Controls.Add(myRichTextBox)

            ' Key and mouse handlers go on the number box only, so it is the control through which
            ' a row's menu is driven.
            AddHandler myQNo.KeyDown, AddressOf Control_KeyDown
            AddHandler myQNo.KeyPress, AddressOf Control_KeyPress
            AddHandler myQNo.MouseUp, AddressOf Control_MouseUp

            myY += myRichTextBox.Height + 1
            i += 1
        Next
    End Sub
    ''' <summary>
    ''' Shows the menu centred on the top edge of the control; this raises Popup with that control
    ''' as the source. Control_KeyDown also calls it for Space.
    ''' </summary>
    Private Sub Control_MouseUp(ByVal Sender As Object, ByVal e As MouseEventArgs)
        ContextMenu1.Show(Sender, New Point(Sender.width / 2, 0))
    End Sub

    Private Sub ContextMenu1_Popup(ByVal MenuSender As Object, ByVal e As System.EventArgs) Handles ContextMenu1.Popup
        ' The row and the items shown are set as the menu opens: under Mono a right-click opens
        ' it, and its item is chosen, before Control_MouseUp runs.
        Dim Sender As Object = ContextMenu1.SourceControl
        ' From the number box, the control before it in tab order is the row's check box and the
        ' one after is its question box.
        mySelControl = pnlControls.GetNextControl(Sender, False)
        myNextControl = pnlControls.GetNextControl(Sender, True)
        myPresentControl = Sender
        ' Every item and sub-item is first made visible and enabled again, so hiding done for a
        ' marked row does not carry over to the next row.
        For Each myMenuItem As MenuItem In ContextMenu1.MenuItems
            myMenuItem.Visible = True
            For Each myMenuItem1 As MenuItem In myMenuItem.MenuItems
                myMenuItem1.Visible = True
                myMenuItem1.Enabled = True
            Next
        Next
        ' For a marked row, only the item it was marked with stays visible, so picking it again
        ' unmarks the row in MenuClick; separators and all other items are hidden.
        If mySelControl.checked = True Then
            Dim blnShow As Boolean = False
            Dim str_MarkedText As String = mySelControl.tag.ToString
            ' The tag is "caption|QId|typeId", and cutting before the second-last bar leaves the
            ' caption: "Move to Short|42|7" gives "Move to Short".
            str_MarkedText = str_MarkedText.Substring(0, str_MarkedText.LastIndexOf("|", str_MarkedText.LastIndexOf("|") - 1))
            For Each myMenuItem As MenuItem In ContextMenu1.MenuItems
                If myMenuItem.Text <> str_MarkedText Then
                    For Each myMenuItem1 As MenuItem In myMenuItem.MenuItems
                        ' A sub-item matches when "parent | child" equals the stored caption, the
                        ' form MenuClick builds for nested items; its parent stays visible if any
                        ' sub-item matched, and blnShow is reset for the next parent.
                        If (myMenuItem.Text & " | " & myMenuItem1.Text) <> str_MarkedText Then
                            myMenuItem1.Visible = False
                        Else
                            blnShow = True
                        End If
                    Next
                    If blnShow = False Then
                        myMenuItem.Visible = False
                    Else
                        blnShow = False
                    End If
                End If
            Next
        Else
        End If
    End Sub

    ''' <summary>
    ''' Swallows every typed character so the number box text never changes.
    ''' </summary>
    Private Sub Control_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True
    End Sub

    ''' <summary>
    ''' F4 passes through unhandled, Space opens the row's menu as a mouse-up would, and every other
    ''' key is suppressed.
    ''' </summary>
    Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyValue = Keys.F4 Then
            Exit Sub
        ElseIf e.KeyValue = Keys.Space Then
            Control_MouseUp(sender, New MouseEventArgs(Windows.Forms.MouseButtons.Left, 1, 0, 0, 10))
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Adds the size and count of the files directly inside Path to the running totals; a missing
    ''' folder adds nothing and subfolders are not counted. Totals are not reset here, so callers
    ''' zero them first as GetLength does.
    ''' </summary>
    Private Sub FileLength(ByVal Path As String)
        Dim m_objFileInfo As IO.FileInfo
        Dim m_File As String

        If Not System.IO.Directory.Exists(Path) Then
        Else
            For Each m_File In System.IO.Directory.GetFiles(Path)
                m_objFileInfo = New System.IO.FileInfo(m_File)
                m_FilesLength = m_FilesLength + m_objFileInfo.Length
                m_FileCount = m_FileCount + 1
            Next
        End If
    End Sub

    Private Sub GetLength()
        Dim myPath As String

        m_FilesLength = 0
        m_FileCount = 0

        ' The folder is StartupPath\Info\medium\standard\subject\chapter\type, built from the
        ' combo boxes' display texts.
        myPath = Application.StartupPath & "\Info\" & MediumComboBox.Text & "\" & StandardComboBox.Text & _
                 "\" & SubjectComboBox.Text & "\" & ChapterComboBox.Text & "\" & QuestionTypeComboBox.Text

        FileLength(myPath)

        ' Three files totalling 3000 bytes give an average of 1000; when the folder is missing or
        ' empty the previous m_Each_Q_Length is kept.
        If m_FilesLength <> 0 And m_FileCount <> 0 Then
            m_Each_Q_Length = m_FilesLength / m_FileCount
        End If
    End Sub

    ''' <summary>
    ''' Only the medium list is filled at start; each lower list is filled when the one above it is
    ''' committed, with nothing preselected.
    ''' </summary>
    Private Sub QuestionsMoveForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable = Medium_MastClass.GetMediums()
        MediumComboBox.DataSource = dt
        MediumComboBox.DisplayMember = "medium"
        MediumComboBox.ValueMember = "id"
        MediumComboBox.SelectedIndex = -1
    End Sub

    Private Sub cmbBoard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediumComboBox.SelectionChangeCommitted
        Dim dt As DataTable = Class_MastClass.GetClasses(MediumComboBox.SelectedValue)
        StandardComboBox.DataSource = dt
        StandardComboBox.DisplayMember = "ClassName"
        StandardComboBox.ValueMember = "id"
        StandardComboBox.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' A committed subject refills both chapters and question types; question types are looked up
    ''' by the subject's display text rather than its id.
    ''' </summary>
    Private Sub cmbSubject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectComboBox.SelectionChangeCommitted
        Dim dt As DataTable = Chapter_MastClass.GetChapters(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue)
        ChapterComboBox.DataSource = dt
        ChapterComboBox.DisplayMember = "chapterName"
        ChapterComboBox.ValueMember = "id"
        ChapterComboBox.SelectedIndex = -1

        Dim QTdt As DataTable = QuestionTypesClass.GetQuestionTypes(MediumComboBox.SelectedValue, SubjectComboBox.Text)
        QuestionTypeComboBox.DataSource = QTdt
        QuestionTypeComboBox.DisplayMember = "QuestionType"
        QuestionTypeComboBox.ValueMember = "id"
        QuestionTypeComboBox.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Toggles the mark on the row recorded by the last Popup, colouring the row blue when marked
    ''' and light blue when not.
    ''' </summary>
    Private Sub MenuClick(ByVal Sender As Object, ByVal e As System.EventArgs)
        ' Unmarking keeps the three-part tag, so a later mark of the same row finds it already
        ' split by bars.
        If mySelControl.checked = True Then
            mySelControl.checked = False
            mySelControl.backcolor = Color.LightBlue
            myNextControl.backcolor = Color.LightBlue
            myPresentControl.backcolor = Color.LightBlue
        Else
            ' When the parent's string form carries "Text: ", the part after it is taken as the
            ' parent's caption and joined as "parent | child", the form Popup compares against;
            ' otherwise the item's own text is used.
            Dim str_MenuText As String = Sender.Parent.ToString
            Dim Pos As Int16 = InStr(str_MenuText, "Text: ")
            If Pos = 0 Then
                str_MenuText = Sender.text
            Else
                str_MenuText = Mid$(str_MenuText, Pos + 6) & " | " & Sender.text
            End If
            mySelControl.checked = True
            Dim str_SelControlText As String = ""
            Dim str_SelControlTag As String = ""
            ' On a first mark the tag is the bare QId and the chosen item's tag supplies the type
            ' id; when the tag already holds three parts, its QId and type id are kept and only
            ' the caption is replaced.
            If mySelControl.tag.ToString.Contains("|") Then
                Dim str_SelControlTextArray() As String = mySelControl.tag.ToString.Split("|")
                str_SelControlText = str_SelControlTextArray(1)
                str_SelControlTag = str_SelControlTextArray(2)
            Else
                str_SelControlText = mySelControl.tag.ToString
                str_SelControlTag = Sender.Tag.ToString
            End If
            ' QId 42 marked with "Move to Short", tagged 7, gives "Move to Short|42|7"; Popup, the
            ' link handler and Save all parse this layout.
            mySelControl.tag = str_MenuText & "|" & str_SelControlText & "|" & str_SelControlTag
            mySelControl.backcolor = Color.Blue
            myNextControl.backcolor = Color.Blue
            myPresentControl.backcolor = Color.Blue
        End If
    End Sub

    Private Sub cmbStandard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StandardComboBox.SelectionChangeCommitted
        Dim dt As DataTable = Subject_MastClass.GetSubjects(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue)
        SubjectComboBox.DataSource = dt
        SubjectComboBox.DisplayMember = "subjectName"
        SubjectComboBox.ValueMember = "id"
        SubjectComboBox.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' For each checked check box, moves or copies that row's question file from the current type
    ''' folder into a target type folder, then rebuilds the list.
    ''' </summary>
    Private Sub lblSecondNext_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSecondNext.LinkClicked
        Dim Src As String
        Dim Dest As String
        Dim QNO As Integer
        For Each ControlNew In pnlControls.Controls
            If TypeOf ControlNew Is CheckBox Then
                If ControlNew.checked = True Then
                    ' Relative to the check box, the next control is the row's number box, whose
                    ' text names the source file, and the one after that is its question box.
                    mySelControl = pnlControls.GetNextControl(ControlNew, False)
                    myNextControl = pnlControls.GetNextControl(ControlNew, True)
                    myPathControl = pnlControls.GetNextControl(myNextControl, True)
                    myPresentControl = ControlNew
                    ' Row 3 tagged "Move to Short|42|7" moves ...\<current type>\3.rtf to
                    ' ...\Short\<next number>.rtf, the type name being the first tag part without
                    ' "Move to ".
                    If ControlNew.tag.ToString.Substring(0, 4) = "Move" Then
                        Src = Application.StartupPath & "\Info\" & MediumComboBox.Text & "\" & _
                                StandardComboBox.Text & "\" & SubjectComboBox.Text & "\" & _
                                ChapterComboBox.Text & "\" & QuestionTypeComboBox.Text & "\" & myNextControl.Text & ".rtf"
                        ' The target number is one past the largest numeric file name in the
                        ' target folder. An exception from File.Move ends the loop, leaving
                        ' earlier rows already moved and skipping the refresh.
                        QNO = Me.Get_QNo(Application.StartupPath & "\Info\" & MediumComboBox.Text & "\" & _
                                    StandardComboBox.Text & "\" & SubjectComboBox.Text & "\" & _
                                    ChapterComboBox.Text & "\" & ControlNew.tag.ToString.Split("|")(0).Replace("Move to ", "")).ToString
                        Dest = Application.StartupPath & "\Info\" & MediumComboBox.Text & "\" & StandardComboBox.Text & "\" & _
                                    SubjectComboBox.Text & "\" & ChapterComboBox.Text & "\" & _
                                    ControlNew.tag.ToString.Split("|")(0).Replace("Move to ", "") & "\" & QNO & ".rtf"
                        IO.File.Move(Src, Dest)
                    Else
                        ' Any other tag is read whole as "Copy to <type>" and the file is copied,
                        ' so the source stays in place.
                        Src = Application.StartupPath & "\Info\" & MediumComboBox.Text & "\" & _
                                StandardComboBox.Text & "\" & SubjectComboBox.Text & "\" & _
                                ChapterComboBox.Text & "\" & QuestionTypeComboBox.Text & "\" & myNextControl.Text & ".rtf"
                        QNO = Me.Get_QNo(Application.StartupPath & "\Info\" & MediumComboBox.Text & "\" & _
                                    StandardComboBox.Text & "\" & SubjectComboBox.Text & "\" & _
                                    ChapterComboBox.Text & "\" & ControlNew.tag.ToString.Replace("Copy to ", "")).ToString
                        Dest = Application.StartupPath & "\Info\" & MediumComboBox.Text & "\" & StandardComboBox.Text & "\" & _
                                    SubjectComboBox.Text & "\" & ChapterComboBox.Text & "\" & _
                                    ControlNew.tag.ToString.Replace("Copy to ", "") & "\" & QNO & ".rtf"
                        IO.File.Copy(Src, Dest)
                    End If
                End If
            End If
        Next
        ' Rebuilding the rows from the query clears every mark and renumbers rows by position.
        btnShow_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Gives one more than the largest numeric .rtf name in the folder, creating the folder if it
    ''' is missing: 3.rtf and 10.rtf give 11, an empty folder gives 1, and names that Val reads as 0
    ''' do not raise the maximum.
    ''' </summary>
    Private Function Get_QNo(ByVal Path As String) As Integer
        Dim MaxQNo As Int16

        ' Create SortedList with an initial capacity of 1500.
        Dim sl As New SortedList(1500)

        Dim i As Int16 = 0

        If Not Directory.Exists(Path) Then
            Directory.CreateDirectory(Path)
        End If

        ' Put the (question number,file path) in the temporary list.
        For Each str As String In System.IO.Directory.GetFiles(Path, "*.rtf")
            ' Add it to the SortedList with the question number as the key.
            If Val(str.Substring(InStrRev(str, "\"), InStrRev(str, ".") - InStrRev(str, "\") - 1)) > MaxQNo Then
                MaxQNo = Val(str.Substring(InStrRev(str, "\"), InStrRev(str, ".") - InStrRev(str, "\") - 1))
            End If
            ' A repeated key, as from names such as "7.rtf" and "07.rtf" in one folder, keeps
            ' only the last path.
            sl(Val(str.Substring(InStrRev(str, "\"), InStrRev(str, ".") - InStrRev(str, "\") - 1))) = str
            i += 1
        Next
        Get_QNo = MaxQNo + 1
    End Function

    ''' <summary>
    ''' For each marked row, a "Move" tag passes tag parts 1 and 2, the QId and type id, to
    ''' QuestionsClass.Modify_QType without touching any file; any other tag copies the question
    ''' file to the next free number in the target type folder.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim Src, Dest, DestAns As String

        ' m_ValidSerialKey must be True before anything is saved; otherwise the handler stops
        ' after the message.
        If m_ValidSerialKey = False Then
            MessageBox.Show("You can not save trail version.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim QNO As Integer
        For Each ControlNew In pnlControls.Controls
            If TypeOf ControlNew Is CheckBox Then
                If ControlNew.checked = True Then
                    mySelControl = pnlControls.GetNextControl(ControlNew, False)
                    myNextControl = pnlControls.GetNextControl(ControlNew, True)
                    myPathControl = pnlControls.GetNextControl(myNextControl, True)
                    myPresentControl = ControlNew
                    If ControlNew.tag.ToString.Substring(0, 4) = "Move" Then
                        Dim mtarr() As String = ControlNew.tag.ToString.Split("|")
                        QuestionsClass.Modify_QType(mtarr(1), mtarr(2))
                    Else
                        Src = Application.StartupPath & "\Info\" & MediumComboBox.Text & "\" & StandardComboBox.Text & "\" & _
                            SubjectComboBox.Text & "\" & ChapterComboBox.Text & "\" & _
                           QuestionTypeComboBox.Text & "\" & myNextControl.Text & ".rtf"
                        QNO = Get_QNo(Application.StartupPath & "\Info\" & MediumComboBox.Text & "\" & StandardComboBox.Text & "\" & _
                                SubjectComboBox.Text & "\" & ChapterComboBox.Text & "\" & _
                                ControlNew.tag.ToString.Replace("Copy to ", ""))
                        Dest = Application.StartupPath & "\Info\" & MediumComboBox.Text & "\" & StandardComboBox.Text & "\" & _
                                SubjectComboBox.Text & "\" & ChapterComboBox.Text & "\" & _
                                ControlNew.tag.ToString.Replace("Copy to ", "") & "\" & QNO & ".rtf"
                        System.IO.File.Copy(Src, Dest)

                        ' Answer files mirror the question layout under Info\Answers; one is
                        ' copied only if it exists, under the same number as the question copy.
                        Src = Application.StartupPath & "\Info\Answers\" & MediumComboBox.Text & "\" & StandardComboBox.Text & "\" & _
                            SubjectComboBox.Text & "\" & ChapterComboBox.Text & "\" & _
                            QuestionTypeComboBox.Text & "\" & myNextControl.Text & ".rtf"
                        DestAns = Application.StartupPath & "\Info\Answers\" & MediumComboBox.Text & "\" & StandardComboBox.Text & "\" & _
                                SubjectComboBox.Text & "\" & ChapterComboBox.Text & "\" & _
                                ControlNew.tag.ToString.Replace("Copy to ", "") & "\" & QNO & ".rtf"
                        If System.IO.File.Exists(Src) Then
                            System.IO.File.Copy(Src, DestAns)
                        End If
                    End If
                End If
            End If
        Next
        ' Refreshing rebuilds the rows and drops every mark, including those just saved.
        btnShow_Click(sender, e)
    End Sub

    ''' <summary>
    ''' A committed chapter refills the topic list for the chosen medium, standard, subject and
    ''' chapter, with nothing preselected.
    ''' </summary>
    Private Sub ChapterComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChapterComboBox.SelectionChangeCommitted
        Dim dt As DataTable = Lesson_MastClass.GetLessons(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue, ChapterComboBox.SelectedValue)
        TopicComboBox.DataSource = dt
        TopicComboBox.DisplayMember = "lessonName"
        TopicComboBox.ValueMember = "id"
        TopicComboBox.SelectedIndex = -1
    End Sub
End Class
