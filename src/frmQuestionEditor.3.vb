' Event handlers for a question editor that picks a question type, steps through stored questions,
' loads, deletes and searches them, and formats text in two rich-text editors. The medium,
' standard, subject, chapter, topic and type combo boxes act as the filter that every lookup
' passes to QuestionsClass. Navigation works on row positions in myQuestionNosData, bounded by
' MaxQuestionNo, and FillQuestion maps a position to a stored question number. QId holds the
' question now shown and is what delete and search act on. The myMainEditor flag decides whether
' each toolbar command goes to the question editor or the answer editor.
Option Strict Off
Option Explicit On 
Imports System.Windows.Forms
Imports SPB
Imports SPB.USPLITTYPE
Imports System.Threading

Partial Public Class frmQuestionEditor
    Inherits Form

    ''' <summary>
    ''' Runs when the user commits a question-type choice, not on every index change, so setting the
    ''' value from code does not raise it; FillQuestionByQId calls it directly for that reason.
    ''' </summary>
    Private Sub cmbTopic_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuestionTypeComboBox.SelectionChangeCommitted
        ' The entry whose value is 0 works as an "add new type" item: it asks for a name and
        ' stores a new type under the current medium and subject.
        If QuestionTypeComboBox.SelectedValue = 0 Then
            Dim myVal As String = InputBox("Enter Question Topic")
            ' InputBox gives an empty string both for a blank entry and for Cancel, so either one
            ' leaves the sub before the panels or question numbers are touched.
            If myVal = "" Then
                Exit Sub
            Else
                Dim myQuestionTypeProperty As New QuestionTypesClass_Properties
                myQuestionTypeProperty.MediumId = CInt(MediumComboBox.SelectedValue)
                myQuestionTypeProperty.SubjectName = SubjectComboBox.Text
                myQuestionTypeProperty.QuestionType = myVal
                ' New types are always stored with answer type "N", so they open with the normal
                ' answer panel rather than the multiple-choice one.
                myQuestionTypeProperty.AnswerType = "N"
                ' Insert returning a count above zero is taken as success; on zero nothing is
                ' reloaded and the add-new entry stays selected.
                If QuestionTypesClass.Insert(myQuestionTypeProperty) > 0 Then
                    MessageBox.Show("Question Type information saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The chapter and topic choices are saved before the subject handler reloads
                    ' the lists and are written back afterwards, so adding a type keeps the user's
                    ' place.
                    Dim myChapterId As Integer = ChapterComboBox.SelectedValue
                    Dim myTopicId As Integer = TopicComboBox.SelectedValue
                    cmbSubject_SelectedIndexChanged(Nothing, Nothing)
                    ChapterComboBox.SelectedValue = myChapterId
                    TopicComboBox.SelectedValue = myTopicId
                    ' Setting Text to the new name selects the matching entry in the reloaded
                    ' list.
                    QuestionTypeComboBox.Text = myVal
                End If
            End If
        End If
        ' Items are DataRowView rows of the bound table, so the row's AnswerType column picks the
        ' panel: "M" shows the four-option panel and anything else shows the single-answer panel.
        If QuestionTypeComboBox.SelectedIndex <> -1 Then
            Dim myView As DataRowView
            myView = QuestionTypeComboBox.Items(QuestionTypeComboBox.SelectedIndex)
            If myView.Row("AnswerType") = "M" Then
                MultiplePanel.Visible = True
                NormalPanel.Visible = False
            Else
                NormalPanel.Visible = True
                MultiplePanel.Visible = False
            End If
        End If

        ' Runs even when the add-new prompt failed to save, so the number list follows whatever is
        ' now selected.
        FillQuestionNo()
        ' The comparison ignores case because both sides are upper-cased. A matching-type question
        ' starts from a bordered table headed "Group - A" and "Group - B", with numbered rows and
        ' lettered options ready to fill in.
        If QuestionTypeComboBox.Text.ToUpper = "MATCHING" Then
            richTextBoxEx1.Rtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fswiss\fprq2\fcharset0 Microsoft Sans Serif;}{\f1\fnil\fcharset0 Microsoft Sans Serif;}}{\colortbl ;\red255\green255\blue255;}\viewkind4\uc1\trowd\trgaph108\trleft-108\trbrdrt\brdrs\brdrw50\brdrcf1 \clbrdrb\brdrw30\brdrs\clbrdrr\brdrw30\brdrs \cellx220\clbrdrl\brdrw30\brdrs\clbrdrb\brdrw30\brdrs\clbrdrr\brdrw30\brdrs \cellx4288\clbrdrl\brdrw30\brdrs\clbrdrb\brdrw30\brdrs\clbrdrr\brdrw30\brdrs \cellx5188\clbrdrl\brdrw30\brdrs\clbrdrb\brdrw30\brdrs\clbrdrr\brdrw30\brdrs \cellx5638\clbrdrl\brdrw30\brdrs\clbrdrb\brdrw30\brdrs \cellx9868\pard\intbl\f0\fs20\cell Group - A\cell\cell\cell Group - B\cell\row\trowd\trgaph108\trleft-108\trbrdrt\brdrs\brdrw50\brdrcf1 \clbrdrt\brdrw30\brdrs\clbrdrb\brdrw30\brdrs\clbrdrr\brdrw30\brdrs \cellx220\clbrdrt\brdrw30\brdrs\clbrdrl\brdrw30\brdrs\clbrdrb\brdrw30\brdrs\clbrdrr\brdrw30\brdrs \cellx4288\clbrdrt\brdrw30\brdrs\clbrdrl\brdrw30\brdrs\clbrdrb\brdrw30\brdrs\clbrdrr\brdrw30\brdrs \cellx5188\clbrdrt\brdrw30\brdrs\clbrdrl\brdrw30\brdrs\clbrdrb\brdrw30\brdrs\clbrdrr\brdrw30\brdrs \cellx5638\clbrdrt\brdrw30\brdrs\clbrdrl\brdrw30\brdrs\clbrdrb\brdrw30\brdrs \cellx9868\pard\intbl 1\cell\cell [          ]\cell A)\cell\cell\row\intbl 2\cell\cell [          ]\cell B)\cell\cell\row\intbl 3\cell\cell [          ]\cell C)\cell\cell\row\intbl 4\cell\cell [          ]\cell D)\cell\cell\row\intbl 5\cell\cell [          ]\cell E)\cell\cell\row\intbl\cell\cell [          ]\cell F)\cell\cell\row\trowd\trgaph108\trleft-108\trbrdrt\brdrs\brdrw50\brdrcf1 \clbrdrt\brdrw30\brdrs\clbrdrr\brdrw30\brdrs \cellx220\clbrdrt\brdrw30\brdrs\clbrdrl\brdrw30\brdrs\clbrdrr\brdrw30\brdrs \cellx4288\clbrdrt\brdrw30\brdrs\clbrdrl\brdrw30\brdrs\clbrdrr\brdrw30\brdrs \cellx5188\clbrdrt\brdrw30\brdrs\clbrdrl\brdrw30\brdrs\clbrdrr\brdrw30\brdrs \cellx5638\clbrdrt\brdrw30\brdrs\clbrdrl\brdrw30\brdrs \cellx9868\pard\intbl\cell\cell [          ]\cell G)\cell\cell\row\pard\f1\fs17\par}"
        End If
    End Sub

    ''' <summary>
    ''' Finds the next free question number from the .rtf files in a folder built from the selected
    ''' medium, standard, subject, chapter and type names under Info in the startup folder.
    ''' </summary>
    Private Sub Get_QNo(ByVal Path As String)
        Dim i As Short
        Dim mylist As New SortedList(1500)
        i = 0
        Dim myFiles As String()
        ' GetFiles throws if that folder does not exist, for example when one of the combo boxes
        ' is empty or its name has no folder.
        myFiles = IO.Directory.GetFiles(Application.StartupPath & "\Info\" & MediumComboBox.Text & "\" & _
                  StandardComboBox.Text & "\" & SubjectComboBox.Text & "\" & ChapterComboBox.Text & "\" & _
                  QuestionTypeComboBox.Text, "*.rtf")
        Dim myFile As String
        For Each myFile In myFiles
            ' The number is the file name between the last backslash and the last dot, read with
            ' Val. InStrRev is 1-based and Substring is 0-based, so starting at the backslash
            ' position lands on the first character after it. For C:\a\12.rtf the slash is at 5
            ' and the dot at 8, so Substring(5, 2) gives "12".
            If (Val(myFile.Substring(InStrRev(myFile, "\"), InStrRev(myFile, ".") - InStrRev(myFile, "\") - 1))) > myLastFile Then
                ' myLastFile is a field and is not reset here, so the result is the larger of its
                ' earlier value and the highest file number.
                myLastFile = CLng(Val((myFile.Substring(InStrRev(myFile, "\"), InStrRev(myFile, ".") - InStrRev(myFile, "\") - 1))))
            End If
            ' SortedList.Add throws on a repeated key, so two files whose names read as the same
            ' number, such as 7.rtf and 07.rtf, stop the scan with an exception.
            mylist.Add(Val(myFile.Substring(InStrRev(myFile, "\"), InStrRev(myFile, ".") - InStrRev(myFile, "\") - 1)), myFile)
            i = i + 1
        Next
        ' With files 3.rtf and 10.rtf and myLastFile starting below 10, the box shows 11.
        QNoTextBox.Text = CStr(myLastFile + 1)
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        ' When m_ValidSerialKey is False, deletion is refused before any confirmation is shown.
        If m_ValidSerialKey = False Then
            MessageBox.Show("You can not delete trail version.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Const mymsg As String = "Are you sure you want to delete"
        If MessageBox.Show(mymsg, "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
            Dim retval As Integer
            ' Deletes the question whose id is in QId, which FillQuestion, FillQuestionByQId or
            ' the search set when the question was shown.
            retval = QuestionsClass.Delete(QId)
            ' Only a positive count clears the editors; when no row was removed the form is left
            ' as it was.
            If retval > 0 Then
                SB1.Panels(0).Text = "Question deleted"
                richTextBoxEx1.Text = ""
                txtRichAnswer.Text = ""
                ARichTextBoxEx.Text = ""
                BRichTextBoxEx.Text = ""
                CRichTextBoxEx.Text = ""
                DRichTextBoxEx.Text = ""
                AnswerComboBox.SelectedIndex = -1
                richTextBoxEx1.Focus()
            Else

            End If
        End If
    End Sub

    Private Sub btnFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FirstButton.Click
        Find_Question("F")
    End Sub

    ''' <summary>
    ''' Turns a navigation code into a 1-based row position in myQuestionNosData, writes it to the
    ''' number box and loads that row. MaxQuestionNo is one past the last valid position: with
    ''' MaxQuestionNo 6, positions run 1 to 5, "L" goes to 5, and "N" from 5 computes 6 and stops.
    ''' </summary>
    Private Function Find_Question(ByVal SearchType As String) As Boolean
        Dim I As Integer
        SB1.Panels(0).Text = ""
        If SearchType = "F" Then
            I = 1
        ElseIf SearchType = "P" Then
            ' With Option Strict Off the box text is compared as a number, so at position 1 "P"
            ' does nothing. Text that is not a number makes the conversion below throw.
            If QNoTextBox.Text = 1 Then
                Exit Function
            End If
            I = Convert.ToInt32(QNoTextBox.Text) - 1
        ElseIf SearchType = "N" Then
            I = Convert.ToInt32(QNoTextBox.Text) + 1
            If I >= MaxQuestionNo Then Exit Function
        ElseIf SearchType = "L" Then
            I = MaxQuestionNo - 1
        End If

        QNoTextBox.Text = I
        FillQuestion(I)
    End Function

    ''' <summary>
    ''' Loads a question by the id in QId and rebuilds the whole filter chain from its stored
    ''' values, then locates its position in the number list.
    ''' </summary>
    Private Sub FillQuestionByQId()
        Dim myQuestion As QuestionsClass_Properties
        myQuestion = QuestionsClass.GetQuestionByQId(QId)
        If Not myQuestion Is Nothing Then
            ' Each parent value is set and its handler called before the child value is set, so
            ' each child is chosen after its parent's handler has run; the calls must stay in this
            ' order.
            MediumComboBox.SelectedValue = myQuestion.MediumId
            cmbBoard_SelectedIndexChanged(Nothing, Nothing)
            StandardComboBox.SelectedValue = myQuestion.ClassId
            cmbStandard_SelectedIndexChanged(Nothing, Nothing)
            SubjectComboBox.SelectedValue = myQuestion.SubjectId
            cmbSubject_SelectedIndexChanged(Nothing, Nothing)
            ChapterComboBox.SelectedValue = myQuestion.ChapterId
            cmbChapter_SelectedIndexChanged(Nothing, Nothing)
            TopicComboBox.SelectedValue = myQuestion.TopicId
            QuestionTypeComboBox.SelectedValue = myQuestion.QTypeId
            ' This calls the question-type handler in this file with QTypeId already chosen, so it
            ' shows that type's panel and loads its numbers (an empty choice would ask for a new type).
            cmbTopic_SelectedIndexChanged(Nothing, Nothing)
            QuestionPriorityComboBox.SelectedValue = myQuestion.QPriorityId
            ' The box receives the question's row position among the loaded numbers, as
            ' Find_Question and txtQNo_Leave read it.
            QNoTextBox.Text = myQuestionNosData.Rows.IndexOf(myQuestionNosData.Select("QId=" & myQuestion.QId)(0)) + 1
            richTextBoxEx1.Rtf = myQuestion.Question
            ARichTextBoxEx.Text = ""
            BRichTextBoxEx.Text = ""
            CRichTextBoxEx.Text = ""
            DRichTextBoxEx.Text = ""
            txtRichAnswer.Text = ""
            AnswerComboBox.SelectedIndex = -1
            Dim myView As DataRowView
            myView = QuestionTypeComboBox.Items(QuestionTypeComboBox.SelectedIndex)
            ' Reads the same AnswerType column as the type handler, so this needs a type to be
            ' selected; a SelectedIndex of -1 would make Items throw.
            If myView.Row("AnswerType") = "M" Then
                If myQuestion.A <> String.Empty Then
                    ARichTextBoxEx.Rtf = myQuestion.A
                End If
                If myQuestion.B <> String.Empty Then
                    BRichTextBoxEx.Rtf = myQuestion.B
                End If
                If myQuestion.C <> String.Empty Then
                    CRichTextBoxEx.Rtf = myQuestion.C
                End If
                If myQuestion.D <> String.Empty Then
                    DRichTextBoxEx.Rtf = myQuestion.D
                End If
                If myQuestion.Answer <> String.Empty Then
                    AnswerComboBox.Text = myQuestion.Answer
                End If
            Else
                If myQuestion.A <> String.Empty Then
                    txtRichAnswer.Rtf = myQuestion.A
                End If
            End If
            QuestionPriorityComboBox.SelectedValue = myQuestion.QPriorityId
            QId = myQuestion.QId
            ' FillQuestion holds the same loading steps as the block above; a change to how fields
            ' map to editors belongs in both.
            SaveButton.Text = "&Modify"
        Else
            richTextBoxEx1.Text = ""
            ARichTextBoxEx.Text = ""
            BRichTextBoxEx.Text = ""
            CRichTextBoxEx.Text = ""
            DRichTextBoxEx.Text = ""
            txtRichAnswer.Text = ""
            AnswerComboBox.SelectedIndex = -1
            SaveButton.Text = "&Save"
        End If
    End Sub
    ''' <summary>
    ''' QNo is a row position, not the stored number. The row's QNo column gives the number used in
    ''' the lookup, so with rows holding 3, 7 and 9, position 2 fetches question 7. A position
    ''' outside the rows makes the Rows index throw.
    ''' </summary>
    Private Sub FillQuestion(ByVal QNo As Integer)
        Dim QuestionNo As Integer
        QuestionNo = myQuestionNosData.Rows(QNo - 1).Item("QNo")
        Dim myQuestion As QuestionsClass_Properties
        ' The lookup is scoped by every filter combo box, so the same number under another chapter
        ' or type is a different question.
        myQuestion = QuestionsClass.GetQuestionByQNo(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, SubjectComboBox.SelectedValue, ChapterComboBox.SelectedValue, TopicComboBox.SelectedValue, QuestionTypeComboBox.SelectedValue, QuestionNo)
        If Not myQuestion Is Nothing Then
            richTextBoxEx1.Rtf = myQuestion.Question
            ' All answer boxes are cleared first so fields that are empty in the loaded question
            ' do not keep text from the one shown before.
            ARichTextBoxEx.Text = ""
            BRichTextBoxEx.Text = ""
            CRichTextBoxEx.Text = ""
            DRichTextBoxEx.Text = ""
            txtRichAnswer.Text = ""
            AnswerComboBox.SelectedIndex = -1
            Dim myView As DataRowView
            myView = QuestionTypeComboBox.Items(QuestionTypeComboBox.SelectedIndex)
            ' For "M" types, A to D fill the four option editors and Answer sets the combo box.
            ' For other types, field A holds the whole answer and goes to the single answer
            ' editor.
            If myView.Row("AnswerType") = "M" Then
                If myQuestion.A <> String.Empty Then
                    ARichTextBoxEx.Rtf = myQuestion.A
                End If
                If myQuestion.B <> String.Empty Then
                    BRichTextBoxEx.Rtf = myQuestion.B
                End If
                If myQuestion.C <> String.Empty Then
                    CRichTextBoxEx.Rtf = myQuestion.C
                End If
                If myQuestion.D <> String.Empty Then
                    DRichTextBoxEx.Rtf = myQuestion.D
                End If
                If myQuestion.Answer <> String.Empty Then
                    AnswerComboBox.Text = myQuestion.Answer
                End If
            Else
                If myQuestion.A <> String.Empty Then
                    txtRichAnswer.Rtf = myQuestion.A
                End If
            End If
            QuestionPriorityComboBox.SelectedValue = myQuestion.QPriorityId
            ' QId and the Modify caption mark the form as showing a stored question, which the
            ' delete and save handlers rely on.
            QId = myQuestion.QId
            SaveButton.Text = "&Modify"
        Else
            ' When no question has that number, the editors are emptied and the button returns to
            ' Save for entering a new one. QId keeps its earlier value here.
            richTextBoxEx1.Text = ""
            ARichTextBoxEx.Text = ""
            BRichTextBoxEx.Text = ""
            CRichTextBoxEx.Text = ""
            DRichTextBoxEx.Text = ""
            txtRichAnswer.Text = ""
            AnswerComboBox.SelectedIndex = -1
            SaveButton.Text = "&Save"
        End If
    End Sub

    Private Sub btnPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreviousButton.Click
        Find_Question("P")
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NextButton.Click
        Find_Question("N")
    End Sub

    Private Sub btnLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LastButton.Click
        Find_Question("L")
    End Sub

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindButton.Click
        ' Opens the number box for typing. Leaving it or pressing Enter loads the question, and
        ' txtQNo_Leave then disables the box again.
        QNoTextBox.Enabled = True
        QNoTextBox.Focus()
        QNoTextBox.Text = ""
    End Sub

    Private Sub txtQNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles QNoTextBox.Leave
        ' The text must be a row position from 1 to the number of loaded rows; other text loads
        ' nothing.
        If Val(QNoTextBox.Text) >= 1 AndAlso Val(QNoTextBox.Text) < MaxQuestionNo Then FillQuestion(Int(Val(QNoTextBox.Text)))
        ' The box is disabled whether or not a question was loaded, so it stays read-only until
        ' Find is pressed again.
        QNoTextBox.Enabled = False
    End Sub

    Private Sub txtQNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles QNoTextBox.KeyPress
        ' Enter (character 13) runs the same load as leaving the box, so the user need not tab
        ' out.
        If e.KeyChar = Chr(13) Then
            txtQNo_Leave(sender, New System.EventArgs)
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' The question editor's plain text is used as the search string, so it must contain some
        ' text.
        If richTextBoxEx1.Text = "" Then
            MessageBox.Show("Search String should be filled", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The search form receives all current filter values, so matches are limited to the
        ' selected medium through question type.
        Dim SObj As New frmQSearch
        SObj.L_Board = MediumComboBox.SelectedValue
        SObj.L_Standard = StandardComboBox.SelectedValue
        SObj.L_Subject = SubjectComboBox.SelectedValue
        SObj.L_Chapter = ChapterComboBox.SelectedValue
        SObj.L_Topic = TopicComboBox.SelectedValue
        SObj.L_QuestionType = QuestionTypeComboBox.SelectedValue
        SObj.richTextBoxEx1.Text = richTextBoxEx1.Text
        SObj.ShowDialog()
        ' The QId the dialog holds after it closes is loaded. If GetQuestionByQId returns Nothing
        ' for it, FillQuestionByQId clears the editors instead.
        QId = SObj.QId
        FillQuestionByQId()
    End Sub

    ''' <summary>
    ''' Resets the form to enter a new question: editors emptied, numbers reloaded, Save caption,
    ''' and QId 0 so no stored question stays targeted.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        QNoTextBox.Text = ""
        txtRichAnswer.Text = ""
        richTextBoxEx1.Text = ""
        ARichTextBoxEx.Text = ""
        BRichTextBoxEx.Text = ""
        CRichTextBoxEx.Text = ""
        DRichTextBoxEx.Text = ""
        richTextBoxEx1.Focus()
        FillQuestionNo()
        SaveButton.Text = "&Save"
        QId = 0
        SB1.Panels(0).Text = ""
    End Sub

    ''' <summary>
    ''' Reports the largest font height in the question editor's selection, with 12 as the floor.
    ''' For three characters of heights 10, 18 and 14 it shows 18; an empty selection shows 12.
    ''' </summary>
    Private Sub MenuItem22_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lngStart As Int64, lngEnd As Int64, sglHeight As Int16
        lngStart = richTextBoxEx1.SelectionStart
        lngEnd = richTextBoxEx1.SelectionStart + richTextBoxEx1.SelectionLength
        sglHeight = 12 'default size of memo span

        ' Each step moves the selection onto one character to read its font, so afterwards the
        ' original selection is replaced by the last character checked.
        For I As Int64 = (lngStart) To lngEnd - 1
            richTextBoxEx1.SelectionStart = I
            richTextBoxEx1.SelectionLength = 1
            If richTextBoxEx1.SelectionFont.Height > (sglHeight) Then
                sglHeight = richTextBoxEx1.SelectionFont.Height
            End If
        Next I
        MsgBox(sglHeight)
    End Sub
    ''' <summary>
    ''' Sizes the question editor to its text by adding the tallest font height of each line, with
    ''' 12 as each line's floor, and then 5 pixels.
    ''' </summary>
    Private Sub MenuItem23_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lngStart As Int64, lngEnd As Int64, sglHeight As Int16
        Dim intExtra As Int16
        lngStart = 1
        lngEnd = richTextBoxEx1.TextLength
        sglHeight = 12
        intExtra = 0

        ' step through memo's contents length letter by letter
        For I As Int64 = lngStart To lngEnd - 1
            ' set memo start
            richTextBoxEx1.SelectionStart = I
            ' set length of characters to check
            richTextBoxEx1.SelectionLength = 1
            ' A line feed ends a line: its tallest height is added to the total and the running
            ' height resets for the next line. Two lines with tallest heights 16 and 20 give 16 +
            ' 20 + 5 = 41.
            If richTextBoxEx1.SelectedText = vbLf Then
                intExtra = intExtra + sglHeight
                sglHeight = 12 ' 12 is default for a RichTextBox-based memo
            Else ' get sglHeight of current character
                If (richTextBoxEx1.SelectionFont.Height) > (sglHeight) Then
                    sglHeight = (richTextBoxEx1.SelectionFont.Height)
                End If
            End If
        Next I
        ' add for non-linear adjustments
        richTextBoxEx1.Height = intExtra + sglHeight + 5
    End Sub

    ''' <summary>
    ''' Checks the clipboard for a bitmap on each tmrImage tick. Once one is there, it is pasted
    ''' into the question editor and the timer is turned off, so it pastes at most once per enabling
    ''' of the timer.
    ''' </summary>
    Sub myThread()
        Dim B As Bitmap
        B = Clipboard.GetDataObject.GetData(DataFormats.Bitmap)
        If Not B Is Nothing Then
            richTextBoxEx1.Paste()
            tmrImage.Enabled = False
        End If
    End Sub
    Private Sub tmrImage_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrImage.Tick
        myThread()
    End Sub

    ''' <summary>
    ''' Opens the font dialog preset to the active editor's selection font and applies the chosen
    ''' font; Cancel leaves the text unchanged.
    ''' </summary>
    Private Sub RTB_22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_22.Click
        If myMainEditor Then
            FD.Font = richTextBoxEx1.SelectionFont
            If FD.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                richTextBoxEx1.SelectionFont = FD.Font
            End If
        Else
            FD.Font = txtRichAnswer.SelectionFont
            If FD.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                txtRichAnswer.SelectionFont = FD.Font
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every toolbar handler below checks myMainEditor: True sends the command to the question
    ''' editor, False to the answer editor txtRichAnswer.
    ''' </summary>
    Private Sub RTB_10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_10.Click
        If myMainEditor Then
            richTextBoxEx1.Redo()
        Else
            txtRichAnswer.Redo()
        End If
    End Sub

    Private Sub RTB_9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_9.Click
        If myMainEditor Then
            richTextBoxEx1.Undo()
        Else
            txtRichAnswer.Undo()
        End If
    End Sub

    Private Sub RTB_28_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If myMainEditor Then
            richTextBoxEx1.SelectAll()
        Else
            txtRichAnswer.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Inserts a picture by loading the chosen file, putting it on the clipboard and pasting it
    ''' into the active editor, so whatever was on the clipboard before is replaced.
    ''' </summary>
    Private Sub RTB_30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_30.Click
        If OFD_Image.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Dim B As Bitmap
            Dim Df As DataFormats.Format
            ' Image.FromFile throws if the file is not an image it can read.
            B = Image.FromFile(OFD_Image.FileName)
            Clipboard.SetDataObject(B)
            Df = DataFormats.GetFormat(DataFormats.Bitmap)
            If myMainEditor Then
                richTextBoxEx1.Paste()
            Else
                txtRichAnswer.Paste()
            End If
        End If
    End Sub

    Private Sub RTB_8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_8.Click
        If myMainEditor Then
            richTextBoxEx1.Paste()
        Else
            txtRichAnswer.Paste()
        End If
    End Sub

    Private Sub RTB_6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_6.Click
        If myMainEditor Then
            richTextBoxEx1.Cut()
        Else
            txtRichAnswer.Cut()
        End If
    End Sub

    Private Sub RTB_7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_7.Click
        If myMainEditor Then
            richTextBoxEx1.Copy()
        Else
            txtRichAnswer.Copy()
        End If
    End Sub

    Private Sub RTB_32_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_32.Click
        ' Starts the external equation program from the Equation folder under the startup folder;
        ' if the file is missing, Process.Start throws.
        System.Diagnostics.Process.Start(Application.StartupPath & "\Equation\EQNEDT32.exe")
    End Sub

    Private Sub RTB_12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_12.Click
        If myMainEditor Then
            richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Center
        Else
            txtRichAnswer.SelectionAlignment = HorizontalAlignment.Center
        End If
    End Sub

    Private Sub RTB_13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_13.Click
        If myMainEditor Then
            richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Right
        Else
            txtRichAnswer.SelectionAlignment = HorizontalAlignment.Right
        End If
    End Sub

    Private Sub RTB_11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_11.Click
        If myMainEditor Then
            richTextBoxEx1.SelectionAlignment = HorizontalAlignment.Left
        Else
            txtRichAnswer.SelectionAlignment = HorizontalAlignment.Left
        End If
    End Sub

    ''' <summary>
    ''' Empties the whole active editor, not just the selection.
    ''' </summary>
    Private Sub RTB_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_1.Click
        If myMainEditor Then
            richTextBoxEx1.Text = ""
        Else
            txtRichAnswer.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' With only a caret and no selected text, a new regular-style font is built from the name and
    ''' the size box (12 when the box is empty) and set at the caret, so it applies to text typed
    ''' next. With a selection, only the font name is changed through SetSelectionFont.
    ''' </summary>
    Private Sub cmbFontName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFontName.SelectedIndexChanged
        Try
            If cmbFontName.Text <> "" Then
                If myMainEditor Then
                    ' if cursor hasn't selected any text, apply font
                    ' to subsequent text.
                    If richTextBoxEx1.SelectedText = "" Then
                        Dim mysize As Single
                        If cmbFontSize.Text = "" Then
                            mysize = 12
                        Else
                            ' Val reads the leading number of the size text, so "14pt" gives 14,
                            ' while text with no number gives 0 and the Font constructor rejects
                            ' that size.
                            mysize = Convert.ToSingle(Val(cmbFontSize.Text))
                        End If
                        Dim newFont As New System.Drawing.Font(cmbFontName.Text, mysize, FontStyle.Regular)
                        richTextBoxEx1.SelectionFont = newFont
                    Else
                        If richTextBoxEx1.SelectionLength = 0 Then
                            Dim mysize As Single
                            If cmbFontSize.Text = "" Then
                                mysize = 12
                            Else
                                mysize = Convert.ToSingle(Val(cmbFontSize.Text))
                            End If
                            Dim newFont As New System.Drawing.Font(cmbFontName.Text, Convert.ToSingle(Val(cmbFontSize.Text)), FontStyle.Regular)
                            richTextBoxEx1.SelectionFont = newFont
                        Else
                            richTextBoxEx1.SetSelectionFont(cmbFontName.Text)
                        End If
                    End If
                Else
                    txtRichAnswer.SetSelectionFont(cmbFontName.Text)
                End If
            End If
        Catch ex As Exception
            ' Any failure, such as a size of 0 or a font that cannot be created, is shown in a
            ' message box instead of ending the handler with an error.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmbFontSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFontSize.SelectedIndexChanged
        ' Under Option Strict Off the text is compared as a number, so sizes of 1 or less are
        ' ignored, and text that is not numeric throws here.
        If cmbFontSize.Text > 1 Then
            If myMainEditor Then
                ' CInt rounds halves to the nearest even number, so "11.5" becomes 12 and "10.5"
                ' becomes 10.
                richTextBoxEx1.SetSelectionSize(CInt(Val(cmbFontSize.Text)))
            Else
                txtRichAnswer.SetSelectionSize(CInt(Val(cmbFontSize.Text)))
            End If
        End If
    End Sub

    Private Sub RTB_25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_25.Click
        If myMainEditor Then
            ' The new state is the opposite of the selection's current underline (the box's font's
            ' when the selection mixes fonts); italic below works the same way.
            If If(richTextBoxEx1.SelectionFont, richTextBoxEx1.Font).Underline Then
                richTextBoxEx1.SetSelectionUnderlined(False)
            Else
                richTextBoxEx1.SetSelectionUnderlined(True)
            End If
        Else
            If If(txtRichAnswer.SelectionFont, txtRichAnswer.Font).Underline Then
                txtRichAnswer.SetSelectionUnderlined(False)
            Else
                txtRichAnswer.SetSelectionUnderlined(True)
            End If
        End If
    End Sub

    Private Sub RTB_24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_24.Click
        If myMainEditor Then
            If If(richTextBoxEx1.SelectionFont, richTextBoxEx1.Font).Italic Then
                richTextBoxEx1.SetSelectionItalic(False)
            Else
                richTextBoxEx1.SetSelectionItalic(True)
            End If
        Else
            If If(txtRichAnswer.SelectionFont, txtRichAnswer.Font).Italic Then
                txtRichAnswer.SetSelectionItalic(False)
            Else
                txtRichAnswer.SetSelectionItalic(True)
            End If
        End If
    End Sub
End Class
