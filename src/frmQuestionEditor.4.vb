' Formatting, printing and image commands for the question editor form, plus the question-number
' and topic handlers. The question box and the answer box share one set of toolbar buttons, and
' myMainEditor picks the target for each command: entering the question box sets it True and
' entering the answer box sets it False, so a command acts on whichever box had focus last. Line
' spacing is set by sending the rich text control a PARAFORMAT2 structure through get and set
' messages. FillQuestionNo runs only once all six category combo boxes have a selection. It
' suggests the next question number and turns the find panel on or off.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Partial Public Class frmQuestionEditor
    Inherits System.Windows.Forms.Form

    'class common variables

    ' Creates necessary structure.
    Public Structure PARAFORMAT2
        ''' <summary>
        ''' Fields must keep this order and these widths, because the structure is marshalled to the
        ''' native control byte for byte and any change shifts every later field.
        ''' </summary>
        Dim cbSize As Int32
        Dim dwMask As Int32
        Dim wNumbering As Int16
        Dim wReserved As Int16
        Dim dxStartIndent As Int32
        Dim dxRightIndent As Int32
        Dim dxOffset As Int32
        Dim wAlignment As Int16
        Dim cTabCount As Int16
        ''' <summary>
        ''' ByValArray with SizeConst 32 writes the tab stops inline as 32 integers, as the native
        ''' layout needs, rather than as a pointer to an array.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=32)> Dim rgxTabs() As Int32

        ' PARAFORMAT2 from here onwards.
        Dim dySpaceBefore As Int32
        Dim dySpaceAfter As Int32
        Dim dyLineSpacing As Int32
        Dim sStyle As Int16
        Dim bLineSpacingRule As Byte
        Dim bOutlineLevel As Byte
        Dim wShadingWeight As Int16
        Dim wShadingStyle As Int16
        Dim wNumberingStart As Int16
        Dim wNumberingStyle As Int16
        Dim wNumberingTab As Int16
        Dim wBorderSpace As Int16
        Dim wBorderWidth As Int16
        Dim wBorders As Int16
    End Structure
    Private Const EM_GETPARAFORMAT As Integer = &H43D
    Private Const EM_SETPARAFORMAT As Integer = &H447

#Region "Editor Code"

    Private Sub RTB_23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_23.Click

        If myMainEditor = True Then
            ' SelectionFont is Nothing when the selection spans several fonts, so the control's
            ' own Font decides whether the click turns bold on or off.
            If If(richTextBoxEx1.SelectionFont, richTextBoxEx1.Font).Bold = True Then

                richTextBoxEx1.SetSelectionBold(False)

            Else
                richTextBoxEx1.SetSelectionBold(True)
            End If
        Else
            If If(txtRichAnswer.SelectionFont, txtRichAnswer.Font).Bold = True Then

                txtRichAnswer.SetSelectionBold(False)

            Else
                txtRichAnswer.SetSelectionBold(True)
            End If

        End If


    End Sub

    Private Sub RTB_5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_5.Click
        PrintDocument1.Print()

    End Sub

    Private Sub RTB_4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_4.Click
        ' The controller is put back after the dialog whether or not the user printed, so a later
        ' plain Print from RTB_5 uses the same controller as before the preview.
        Dim controller As PrintController = PrintDocument1.PrintController ' Mono's preview leaves its own in its place
        If PrintPreviewDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.Print()
        End If
        PrintDocument1.PrintController = controller

    End Sub

    Private Sub RTB_18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_18.Click
        If myMainEditor = True Then
            ' The bullet indent is set before each toggle, so every bulleted paragraph in either
            ' box gets the same 10 pixel indent.
            richTextBoxEx1.BulletIndent = 10
            If richTextBoxEx1.SelectionBullet = True Then
                richTextBoxEx1.SelectionBullet = False
            Else
                richTextBoxEx1.SelectionBullet = True
            End If
        Else
            txtRichAnswer.BulletIndent = 10
            If txtRichAnswer.SelectionBullet = True Then
                txtRichAnswer.SelectionBullet = False
            Else
                txtRichAnswer.SelectionBullet = True
            End If
        End If


    End Sub
    Private Sub RTB_29_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_29.Click

        If myMainEditor = True Then
            Dim frm As New frmClipArt
            ' The dialog receives the active box itself through myRTF, so it can insert into that
            ' box directly.
            frm.myRTF = richTextBoxEx1
            frm.ShowDialog()
        Else
            Dim frm As New frmClipArt
            frm.myRTF = txtRichAnswer
            frm.ShowDialog()
        End If


    End Sub

    Private Sub RTB_31_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_31.Click
        Dim tempFormat As DataFormats.Format
        ' This tells the drawing editor which form opened it. After the dialog closes, m_ImageSel
        ' and m_SavedImage carry the result back.
        m_ImageFrom = "QEditor"
        Dim frm As New frmDrawingEditor
        frm.ShowDialog()
        If m_ImageSel = True Then
            ' The drawing goes in through the clipboard and Paste, so whatever the user had on the
            ' clipboard is replaced by the image.
            Clipboard.SetDataObject(m_SavedImage)
            tempFormat = DataFormats.GetFormat(DataFormats.Bitmap)

            If myMainEditor = True Then
                richTextBoxEx1.Paste()
            Else
                txtRichAnswer.Paste()
            End If

        End If

    End Sub

    Private Sub RTB_33_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_33.Click

        If myMainEditor = True Then
            ' The selection font is saved before the symbol dialog and put back afterwards, so any
            ' font change made while inserting a symbol does not stay on the selection.
            Dim ftemp As System.Drawing.Font = richTextBoxEx1.SelectionFont
            Dim frmS As New frmSymbol
            frmS.ShowDialog()

            richTextBoxEx1.SelectionFont = ftemp
        Else
            Dim ftemp As System.Drawing.Font = txtRichAnswer.SelectionFont
            Dim frmS As New frmSymbol
            frmS.ShowDialog()

            txtRichAnswer.SelectionFont = ftemp
        End If

    End Sub

    Private Sub RTB_3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_3.Click
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub RTB_21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_21.Click
        If myMainEditor = True Then
            ' A positive SelectionCharOffset raises the text 10 pixels above the baseline
            ' (superscript), RTB_20 lowers it with -10 (subscript), and RTB_34 resets it to 0.
            richTextBoxEx1.SelectionCharOffset = 10
        Else
            txtRichAnswer.SelectionCharOffset = 10
        End If
    End Sub

    Private Sub RTB_20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_20.Click
        If myMainEditor = True Then
            richTextBoxEx1.SelectionCharOffset = -10
        Else
            txtRichAnswer.SelectionCharOffset = -10
        End If
    End Sub

    Private Sub RTB_34_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_34.Click
        If myMainEditor = True Then
            richTextBoxEx1.SelectionCharOffset = 0
        Else
            txtRichAnswer.SelectionCharOffset = 0
        End If
    End Sub

    Private Sub RTB_17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_17.Click

        ' The point is relative to the clicked button, so y equal to its height opens the
        ' line-spacing menu just below it. sender.height is resolved late, at run time.
        ContextMenu1.Show(CType(sender, Control), New Point(0, sender.height))

    End Sub

    Private Sub LineSpacing(ByVal Value As Double)

        ' Creates a PARAFORMAT2 structure.
        Dim pf As New PARAFORMAT2

        ' cbSize must hold the full marshalled size, so the control reads the structure as
        ' PARAFORMAT2 and not as the shorter PARAFORMAT.
        pf.cbSize = Marshal.SizeOf(pf)
        If myMainEditor = True Then
            Dim ptr As New HandleRef(richTextBoxEx1, richTextBoxEx1.Handle)
            ' Perform the required operation.
            SendMessage(ptr, EM_GETPARAFORMAT, 0, pf)
            ' The get message is sent before any field is changed. Then the mask and the spacing
            ' fields are overwritten and the same structure goes back with the set message.
            pf.dwMask = &H100
            ' Value is mapped to the rule code, so 1 gives 0 (single), 1.5 gives 1 and 2 gives
            ' 2 (double).
            pf.bLineSpacingRule = CByte((Value - 1) * 2)
            ' Only the rule code carries the spacing here, so the explicit spacing amount is
            ' cleared.
            pf.dyLineSpacing = 0

            ' Copy back the structure.
            ptr = New HandleRef(richTextBoxEx1, richTextBoxEx1.Handle)
            SendMessage(ptr, EM_SETPARAFORMAT, 0, pf)

        Else
            Dim ptr As New HandleRef(txtRichAnswer, txtRichAnswer.Handle)
            ' Perform the required operation.
            SendMessage(ptr, EM_GETPARAFORMAT, 0, pf)
            pf.dwMask = &H100
            pf.bLineSpacingRule = CByte((Value - 1) * 2)
            pf.dyLineSpacing = 0

            ' Copy back the structure.
            ptr = New HandleRef(txtRichAnswer, txtRichAnswer.Handle)
            SendMessage(ptr, EM_SETPARAFORMAT, 0, pf)
        End If

    End Sub
    Private Sub mnu1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu1.Click
        LineSpacing(1)
    End Sub

    Private Sub mnu11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu11.Click
        LineSpacing(1.5)
    End Sub


    Private Sub RTB_15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_15.Click
        If myMainEditor = True Then
            ' SelectionIndent is measured in pixels, so each click of RTB_15 or RTB_16 moves the
            ' selected paragraphs 10 pixels in or out.
            richTextBoxEx1.SelectionIndent += 10
        Else
            txtRichAnswer.SelectionIndent += 10
        End If


    End Sub

    Private Sub RTB_16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_16.Click
        If myMainEditor = True Then
            richTextBoxEx1.SelectionIndent -= 10
        Else
            txtRichAnswer.SelectionIndent -= 10
        End If


    End Sub

    Private Sub RTB_26_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_26.Click
        If myMainEditor = True Then
            ' Assigning SelectedText replaces the selection with the converted copy. An empty
            ' selection converts to an empty string, so nothing changes.
            richTextBoxEx1.SelectedText = richTextBoxEx1.SelectedText.ToUpper()
        Else
            txtRichAnswer.SelectedText = txtRichAnswer.SelectedText.ToUpper()
        End If

    End Sub

    Private Sub RTB_27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_27.Click
        If myMainEditor = True Then
            richTextBoxEx1.SelectedText = richTextBoxEx1.SelectedText.ToLower()
        Else
            txtRichAnswer.SelectedText = txtRichAnswer.SelectedText.ToLower()
        End If


    End Sub

    Private Sub RTB_35_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB_35.Click
        If myMainEditor = True Then
            ' ProperCase capitalises the first letter of each word and lowercases the rest, so
            ' "hELLO world" becomes "Hello World".
            richTextBoxEx1.SelectedText = StrConv(richTextBoxEx1.SelectedText, VbStrConv.ProperCase)
        Else
            txtRichAnswer.SelectedText = StrConv(txtRichAnswer.SelectedText, VbStrConv.ProperCase)
        End If

    End Sub
#End Region

    Private Sub btnChapterQuestions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChapterQuestions.Click


        ' Only category, standard and subject are checked, and they are checked through Text.
        ' Chapter, topic and question type are passed on as whatever SelectedValue they hold.
        If MediumComboBox.Text = String.Empty Then
            MessageBox.Show("Category should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If StandardComboBox.Text = String.Empty Then
            MessageBox.Show("Standard should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If SubjectComboBox.Text = String.Empty Then
            MessageBox.Show("Subject should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        Me.Cursor = Cursors.WaitCursor
        ' The form is disabled for as long as the chapter questions dialog is open and is enabled
        ' again only after the chosen question has been loaded.
        Me.Enabled = False

        Dim frm As New frmChapterQuestions

        frm.L_Board = MediumComboBox.SelectedValue
        frm.L_Standard = StandardComboBox.SelectedValue
        frm.L_Subject = SubjectComboBox.SelectedValue
        frm.L_Chapter = ChapterComboBox.SelectedValue
        frm.L_Topic = TopicComboBox.SelectedValue
        frm.L_QuestionType = QuestionTypeComboBox.SelectedValue

        frm.ShowDialog()
        ' QId is read back and FillQuestionByQId runs however the dialog was closed.
        QId = frm.QId
        FillQuestionByQId()
        Me.Cursor = Cursors.Default
        Me.Enabled = True

    End Sub

    Private Sub richTextBoxEx1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles richTextBoxEx1.SelectionChanged
        Try
            If IsDBNull(richTextBoxEx1.SelectionFont) = False Then
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lstBlankQNos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstBlankQNos.SelectedIndexChanged

        ' RemoveAt below changes the selection and raises this event again with index -1. This
        ' guard ends that second call.
        If lstBlankQNos.SelectedIndex < 0 Then
            Exit Sub
        End If
        QNoTextBox.Text = lstBlankQNos.SelectedItem
        lstBlankQNos.Items.RemoveAt(lstBlankQNos.SelectedIndex)
        If lstBlankQNos.Items.Count = 0 Then
            lstBlankQNos.Visible = False
        End If
    End Sub

    Private Sub mnuEquationEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEquationEditor.Click
        ' The equation editor starts as a separate process from the Equation folder under the
        ' application's startup path. The editor does not wait for it.
        System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath & "\Equation\EQNEDT32.exe")

    End Sub

    Private Sub mnuClipArt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClipArt.Click
        ' The menu items call the toolbar handlers, so the menu and the toolbar insert images in
        ' the same way and into the same active box.
        RTB_29_Click(sender, e)
    End Sub

    Private Sub mnuImageFromFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImageFromFile.Click
        RTB_30_Click(sender, e)
    End Sub

    Private Sub mnuImageEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImageEditor.Click
        RTB_31_Click(sender, e)
    End Sub

    Private Sub richTextBoxEx1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles richTextBoxEx1.Enter
        ' These two Enter handlers are the only code here that sets myMainEditor.
        myMainEditor = True
    End Sub

    Private Sub txtRichAnswer_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRichAnswer.Enter
        myMainEditor = False
    End Sub

    Private Sub FillQuestionNo()

        ' If any of the six combo boxes has no selection, the method returns before any query, so
        ' the number box and the find panel keep their previous state.
        If MediumComboBox.SelectedIndex < 0 Then
            Exit Sub
        End If
        If StandardComboBox.SelectedIndex < 0 Then
            Exit Sub
        End If
        If SubjectComboBox.SelectedIndex < 0 Then
            Exit Sub
        End If
        If ChapterComboBox.SelectedIndex < 0 Then
            Exit Sub
        End If
        If TopicComboBox.SelectedIndex < 0 Then
            Exit Sub
        End If
        If QuestionTypeComboBox.SelectedIndex < 0 Then
            Exit Sub
        End If
        myQuestionNosData = QuestionsClass.GetQuestionNos(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, _
                                                     SubjectComboBox.SelectedValue, ChapterComboBox.SelectedValue, _
                                                     TopicComboBox.SelectedValue, QuestionTypeComboBox.SelectedValue)
        Dim max As Integer
        max = QuestionsClass.MaxQNo(MediumComboBox.SelectedValue, StandardComboBox.SelectedValue, _
                                   SubjectComboBox.SelectedValue, ChapterComboBox.SelectedValue, _
                                   TopicComboBox.SelectedValue, QuestionTypeComboBox.SelectedValue)
        ' MaxQuestionNo counts existing rows plus one, for example 7 stored numbers give 8, and the
        ' text box shows that row position, as Find_Question reads it (MaxQNo's next number is
        ' larger after a deletion).
        MaxQuestionNo = myQuestionNosData.Rows.Count + 1
        QNoTextBox.Text = MaxQuestionNo
        ' FindPanel is enabled only when MaxQNo returns more than 1. A result of 1 or less leaves
        ' it disabled, while DeleteButton is shown in both branches.
        If max > 1 Then
            DeleteButton.Visible = True
            FindPanel.Enabled = True

        Else
            DeleteButton.Visible = True
            FindPanel.Enabled = False

        End If

    End Sub

    Private Sub TopicComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopicComboBox.SelectionChangeCommitted
        ' A SelectedValue of 0 marks the entry for adding a new topic, and it is the only case
        ' that prompts for a name.
        If TopicComboBox.SelectedValue = 0 Then
            Dim s As String
            s = InputBox("Enter Topic Name")
            ' InputBox returns an empty string both on Cancel and on empty input. Either way the
            ' topic selection is cleared and FillQuestionNo does not run.
            If s = "" Then
                TopicComboBox.SelectedIndex = -1
                Exit Sub
            End If

            Dim MediumId, ClassId, SubjectId, ChapterId, i, l As Integer
            Dim data As New Lesson_MastClass_Properties
            MediumId = Convert.ToInt32(MediumComboBox.SelectedValue)
            ClassId = Convert.ToInt32(StandardComboBox.SelectedValue)
            SubjectId = Convert.ToInt32(SubjectComboBox.SelectedValue)
            ChapterId = Convert.ToInt32(ChapterComboBox.SelectedValue)
            data.MediumId = MediumId
            data.ClassId = ClassId
            data.SubjectId = SubjectId
            data.ChapterId = ChapterId
            data.LessonName = s
            ' Insert returning 0 or less is treated as a duplicate topic. The method then exits
            ' without refreshing the question number.
            l = Lesson_MastClass.Insert(data)
            If l > 0 Then
                MessageBox.Show("Topic information saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The chapter handler is called with Nothing for sender and args, and the new
                ' topic is then selected by setting the combo's Text to the entered name.
                cmbChapter_SelectedIndexChanged(Nothing, Nothing)
                TopicComboBox.Text = s
            Else
                MessageBox.Show("Topic already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        End If
        FillQuestionNo()
    End Sub


    Private Sub ManageQuestionTypeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManageQuestionTypeButton.Click
        Dim frm As New QuestionsMoveForm
        ' The question move form opens modally, and this form does not refresh anything after it
        ' closes.
        frm.ShowDialog()
    End Sub
End Class
