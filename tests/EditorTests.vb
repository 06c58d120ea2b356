Imports System.Reflection

''' <summary>
''' The question editor's jobs run through its own handlers, as the screen runs them, on a
''' classification and questions of their own put in through the data classes. Windows the editor
''' opens modally (input boxes, messages, dialogs) are answered by a timer.
''' </summary>
Public Class EditorTests

    Private Shared ReadOnly Ids As Dictionary(Of String, Integer) = Classification("Editor Tests", "Std 9", "PHYSICS", "Light", "Mirrors")

    ''' <summary>Medium "Editor Tests" / Std 9 / PHYSICS / Light / Mirrors with three objective questions.</summary>
    Shared Sub New()
        Ids("t") = QuestionTypesClass.GetQuestionTypes(Ids("M"), "PHYSICS").Select("AnswerType='M'")(0)("id")
        If QuestionsClass.GetQuestionNos(Ids("M"), Ids("C"), Ids("S"), Ids("Ch"), Ids("Mirrors"), Ids("t")).Rows.Count > 0 Then Exit Sub
        For Each text As String In {"What does a plane mirror form?", "Which mirror is used in a torch?", "What is the focal length of a plane mirror?"}
            QuestionsClass.Insert(New QuestionsClass_Properties With {.Question = "{\rtf1\ansi " & text & "\par}", .A = "{\rtf1\ansi Option A of " & text & "}", .B = "", .C = "", .D = "", .Answer = "B",
                .QTypeId = Ids("t"), .MediumId = Ids("M"), .ClassId = Ids("C"), .SubjectId = Ids("S"), .ChapterId = Ids("Ch"), .TopicId = Ids("Mirrors"), .QPriorityId = 1, .QNo = 0})
        Next
    End Sub

    ''' <summary>Raises a control's event as the screen does, through its protected On... method.</summary>
    Private Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>Chooses an item as the user does: selects it and raises SelectionChangeCommitted.</summary>
    Private Shared Sub Choose(ByVal box As ComboBox, ByVal text As String)
        box.SelectedIndex = box.FindStringExact(text)
        Raise(box, "OnSelectionChangeCommitted", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Runs act while a timer answers each modal window it opens: answer (if given) sees it first;
    ''' if it is still open, its text boxes get reply (if given) and OK is pressed, or it is closed.
    ''' Returns the number of windows answered.
    ''' </summary>
    Private Shared Function Answering(ByVal act As Action, Optional ByVal reply As String = Nothing, Optional ByVal answer As Action(Of Form) = Nothing) As Integer
        Dim count As Integer = 0
        Dim failure As Exception = Nothing
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
                               If f Is Nothing Then Exit Sub
                               count += 1
                               Try
                                   If answer IsNot Nothing Then answer(f)
                               Catch ex As Exception
                                   failure = ex
                               End Try
                               If f.IsDisposed OrElse Not f.Visible Then Exit Sub
                               Dim controls As List(Of Control) = All(f)
                               If reply IsNot Nothing Then controls.OfType(Of TextBox).ToList().ForEach(Sub(b) b.Text = reply)
                               Dim ok As Button = controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "OK")
                               If ok IsNot Nothing Then ok.PerformClick() Else f.Close()
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Stop()
        End Try
        If failure IsNot Nothing Then Throw failure
        Return count
    End Function

    Private Shared Function All(ByVal c As Control) As List(Of Control)
        Dim list As New List(Of Control)
        For Each child As Control In c.Controls
            list.Add(child)
            list.AddRange(All(child))
        Next
        Return list
    End Function

    ''' <summary>An editor with the test classification chosen down to the topic, and the type if given.</summary>
    Private Shared Function Editor(Optional ByVal questionType As String = "Objective Type Questions") As frmQuestionEditor
        Dim e As New frmQuestionEditor
        e.Show()
        Choose(e.MediumComboBox, "Editor Tests")
        Choose(e.StandardComboBox, "Std 9")
        Choose(e.SubjectComboBox, "PHYSICS")
        Choose(e.ChapterComboBox, "Light")
        Choose(e.TopicComboBox, "Mirrors")
        If questionType <> "" Then Choose(e.QuestionTypeComboBox, questionType)
        Return e
    End Function

    ''' <summary>In a result list, opens the menu on the number box at index (-1: the last) and chooses Edit; returns the count shown and listed.</summary>
    Private Shared Function Edit(ByVal list As Panel, ByVal count As Label, ByVal menu As ContextMenuStrip, ByVal index As Integer) As String
        Dim numbers As List(Of TextBox) = list.Controls.OfType(Of TextBox).ToList()
        Dim number As TextBox = numbers(If(index < 0, numbers.Count - 1, index))
        ' A right click: the window message that opens the box's context menu.
        number.GetType().GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(number, {Message.Create(number.Handle, &H7B, number.Handle, New IntPtr(-1))})
        menu.Items(0).PerformClick()
        Return count.Text & " " & numbers.Count
    End Function

    <Fact>
    Public Sub NewClassificationIsAskedForAddedAndChosen()
        Dim e As frmQuestionEditor = Editor("")
        Dim n As String = CStr(Environment.TickCount And &HFFFF) ' new names each run
        Assert.Equal({"Light", "<New>"}, CType(e.ChapterComboBox.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("chapterName"))))
        ' An input box asks for the name, then "information saved"; subjects are kept in capitals.
        Assert.Equal(2, Answering(Sub() Choose(e.StandardComboBox, "<New>"), "Std " & n))
        Assert.Equal("Std " & n, e.StandardComboBox.Text)
        Assert.Equal(2, Answering(Sub() Choose(e.SubjectComboBox, "<New>"), "Chemistry" & n))
        Assert.Equal("CHEMISTRY" & n, e.SubjectComboBox.Text)
        Assert.Equal(7, e.QuestionTypeComboBox.Items.Count)
        Assert.Equal(2, Answering(Sub() Choose(e.ChapterComboBox, "<New>"), "Acids" & n))
        Assert.Equal(2, Answering(Sub() Choose(e.TopicComboBox, "<New>"), "Indicators" & n))
        Assert.Equal(2, Answering(Sub() Choose(e.QuestionTypeComboBox, "<New>"), "Equations" & n))
        Assert.Equal({"Acids" & n, "Indicators" & n, "Equations" & n}, {e.ChapterComboBox.Text, e.TopicComboBox.Text, e.QuestionTypeComboBox.Text})
        Assert.True(e.NormalPanel.Visible)
        ' An empty name adds nothing (no "saved" message); Matching loads its table.
        Assert.Equal(1, Answering(Sub() Choose(e.TopicComboBox, "<New>"), ""))
        Choose(e.QuestionTypeComboBox, "Matching")
        Assert.Contains("Group - A", e.richTextBoxEx1.Text)
        e.Dispose()
    End Sub

    <Fact>
    Public Sub QuestionsAreBrowsedInNumberOrderWithTheirOptions()
        Dim e As frmQuestionEditor = Editor()
        Assert.True(e.MultiplePanel.Visible)
        Dim shown As New List(Of String)
        For Each b As Button In {e.FirstButton, e.NextButton, e.NextButton, e.NextButton, e.PreviousButton, e.LastButton}
            b.PerformClick()
            shown.Add(e.QNoTextBox.Text & " " & e.richTextBoxEx1.Text.TrimEnd())
        Next
        Assert.Equal({"1 What does a plane mirror form?", "2 Which mirror is used in a torch?", "3 What is the focal length of a plane mirror?",
                      "3 What is the focal length of a plane mirror?", "2 Which mirror is used in a torch?", "3 What is the focal length of a plane mirror?"}, shown)
        Assert.Equal({"Option A of What is the focal length of a plane mirror?", "B", "&Modify"}, {e.ARichTextBoxEx.Text.TrimEnd(), e.AnswerComboBox.Text, e.SaveButton.Text})
        ' Find by number: the box takes a number and Enter loads it.
        e.FindButton.PerformClick()
        e.QNoTextBox.Text = "1"
        Raise(e.QNoTextBox, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
        Assert.Equal("What does a plane mirror form?", e.richTextBoxEx1.Text.TrimEnd())
        ' An empty box or a number past the last loads nothing (they threw).
        For Each text As String In {"", "9"}
            e.FindButton.PerformClick()
            e.QNoTextBox.Text = text
            Raise(e.QNoTextBox, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
            Assert.Equal("What does a plane mirror form?", e.richTextBoxEx1.Text.TrimEnd())
        Next
        e.Dispose()
    End Sub

    <Fact>
    Public Sub KeywordSearchFindsTheQuestionAndEditLoadsIt()
        Dim e As frmQuestionEditor = Editor()
        e.richTextBoxEx1.Text = "TORCH"
        Dim found As String = ""
        ' The search window gets the editor's classification and keyword; Edit on a result closes it.
        Assert.Equal(1, Answering(AddressOf e.btnSearch.PerformClick, answer:=Sub(f)
                                                                            Dim s As frmQSearch = f
                                                                            found = Edit(s.pnlControls, s.lblQuestions, s.ContextMenuStrip1, 0)
                                                                        End Sub))
        Assert.Equal("Q.Nos: 1 1", found)
        Assert.Equal({"Which mirror is used in a torch?", "2", "Objective Type Questions"}, {e.richTextBoxEx1.Text.TrimEnd(), e.QNoTextBox.Text, e.QuestionTypeComboBox.Text})
        e.Dispose()
        ' After a deleted question the numbers have a gap: Previous from a new question goes to
        ' the last, and a found question numbered 3 sits at position 2, Next going on to 4.
        Dim short1 As Integer = QuestionTypesClass.GetQuestionTypes(Ids("M"), "PHYSICS").Select("QuestionType='Short Answer Questions'")(0)("id")
        If QuestionsClass.GetQuestionNos(Ids("M"), Ids("C"), Ids("S"), Ids("Ch"), Ids("Mirrors"), short1).Rows.Count = 0 Then
            For Each text As String In {"Prism one", "Prism two", "Prism three"}
                QuestionsClass.Insert(New QuestionsClass_Properties With {.Question = "{\rtf1\ansi " & text & "\par}", .A = "", .B = "", .C = "", .D = "", .Answer = "",
                    .QTypeId = short1, .MediumId = Ids("M"), .ClassId = Ids("C"), .SubjectId = Ids("S"), .ChapterId = Ids("Ch"), .TopicId = Ids("Mirrors"), .QPriorityId = 1, .QNo = 0})
            Next
            QuestionsClass.Delete(QuestionsClass.GetQuestionNos(Ids("M"), Ids("C"), Ids("S"), Ids("Ch"), Ids("Mirrors"), short1).Rows(0)("QId"))
        End If
        e = Editor("Short Answer Questions")
        e.PreviousButton.PerformClick()
        Assert.Equal("Prism three", e.richTextBoxEx1.Text.TrimEnd())
        e.richTextBoxEx1.Text = "PRISM TWO"
        Answering(AddressOf e.btnSearch.PerformClick, answer:=Sub(f) Edit(CType(f, frmQSearch).pnlControls, CType(f, frmQSearch).lblQuestions, CType(f, frmQSearch).ContextMenuStrip1, 0))
        Assert.Equal({"Prism two", "1"}, {e.richTextBoxEx1.Text.TrimEnd(), e.QNoTextBox.Text})
        e.NextButton.PerformClick()
        Assert.Equal("Prism three", e.richTextBoxEx1.Text.TrimEnd())
        e.Dispose()
    End Sub

    <Fact>
    Public Sub TopicWiseListEditsAQuestionAndExportNeedsALicence()
        Dim e As frmQuestionEditor = Editor()
        Dim found As String = ""
        Dim licence As Integer = 0
        ' Export's licence message comes while the list is open, then Edit on the last question.
        Assert.Equal(1, Answering(AddressOf e.btnChapterQuestions.PerformClick, answer:=Sub(f)
                                                                                      Dim c As frmChapterQuestions = f
                                                                                      licence = Answering(AddressOf c.btnExport.PerformClick)
                                                                                      found = Edit(c.pnlControls, c.lblQuestions, c.ContextMenuStrip1, -1)
                                                                                  End Sub))
        Assert.Equal({"Q.Nos: 3 3", "1"}, {found, CStr(licence)})
        Assert.Equal("What is the focal length of a plane mirror?", e.richTextBoxEx1.Text.TrimEnd())
        ' F4 on a number box picks that question too.
        Answering(AddressOf e.btnChapterQuestions.PerformClick, answer:=Sub(f)
                                                                         Dim number As TextBox = CType(f, frmChapterQuestions).pnlControls.Controls.OfType(Of TextBox).First()
                                                                         Raise(number, "OnKeyDown", New KeyEventArgs(Keys.F4))
                                                                     End Sub)
        Assert.Equal("What does a plane mirror form?", e.richTextBoxEx1.Text.TrimEnd())
        e.Dispose()
    End Sub

    <Fact>
    Public Sub TrialVersionAnswersSaveDeleteAndMoveWithItsMessage()
        m_QuestionDelete = True
        Dim e As frmQuestionEditor = Editor()
        e.FirstButton.PerformClick()
        e.richTextBoxEx1.Text = "Changed"
        Assert.Equal(1, Answering(AddressOf e.SaveButton.PerformClick))
        Assert.Equal(1, Answering(AddressOf e.DeleteButton.PerformClick))
        Assert.Equal(3, QuestionsClass.GetQuestionNos(Ids("M"), Ids("C"), Ids("S"), Ids("Ch"), Ids("Mirrors"), Ids("t")).Rows.Count)
        Assert.StartsWith("{\rtf1\ansi What does", QuestionsClass.GetQuestionByQNo(Ids("M"), Ids("C"), Ids("S"), Ids("Ch"), Ids("Mirrors"), Ids("t"), 1).Question)
        ' Manage Question Type lists the chapter's questions of a type; its Save answers the same way.
        Dim m As New QuestionsMoveForm
        m.Show()
        Choose(m.MediumComboBox, "Editor Tests")
        Choose(m.StandardComboBox, "Std 9")
        Choose(m.SubjectComboBox, "PHYSICS")
        Choose(m.ChapterComboBox, "Light")
        Choose(m.QuestionTypeComboBox, "Objective Type Questions")
        m.btnShow.PerformClick()
        Assert.Equal(3, m.pnlControls.Controls.OfType(Of CheckBox).Count())
        Assert.Contains("Move to Matching", m.ContextMenu1.MenuItems.Cast(Of MenuItem).Select(Function(i) i.Text))
        Assert.Equal(1, Answering(AddressOf m.SaveButton.PerformClick))
        m.Dispose()
        e.Dispose()
    End Sub

    <Fact>
    Public Sub FormattingActsOnTheBoxThatLastHadFocus()
        Dim e As frmQuestionEditor = Editor("Long Answer Questions")
        e.txtRichAnswer.Text = "answer"
        Raise(e.txtRichAnswer, "OnEnter", EventArgs.Empty)
        e.txtRichAnswer.SelectAll()
        Raise(e.RTB_23, "OnClick", EventArgs.Empty)
        Raise(e.RTB_12, "OnClick", EventArgs.Empty)
        Assert.True(e.txtRichAnswer.SelectionFont.Bold)
        Assert.Equal(HorizontalAlignment.Center, e.txtRichAnswer.SelectionAlignment)
        ' Keyboard shortcuts belong to the question box: Ctrl+R aligns right.
        e.richTextBoxEx1.Text = "question"
        Raise(e.richTextBoxEx1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.R))
        Assert.Equal(HorizontalAlignment.Right, e.richTextBoxEx1.SelectionAlignment)
        ' A selection of two fonts has no one SelectionFont: Ctrl+B, Italic and Underline set the
        ' style on both (they threw).
        e.richTextBoxEx1.Select(0, 4)
        e.richTextBoxEx1.SetSelectionItalic(True)
        e.richTextBoxEx1.Select(0, 8)
        Raise(e.richTextBoxEx1, "OnEnter", EventArgs.Empty)
        Raise(e.richTextBoxEx1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.B))
        Raise(e.RTB_24, "OnClick", EventArgs.Empty)
        Raise(e.RTB_25, "OnClick", EventArgs.Empty)
        For Each i As Integer In {0, 7}
            e.richTextBoxEx1.Select(i, 1)
            Assert.Equal(FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline, e.richTextBoxEx1.SelectionFont.Style)
        Next
        e.Dispose()
    End Sub

    <Fact>
    Public Sub ClipArtListsItsFolderAndPreviewLeavesPrintingAsItWas()
        Dim c As New frmClipArt With {.myRTF = New RichTextBoxEx}
        c.Show()
        Assert.Equal(Directory.GetFiles(Path.Combine(Application.StartupPath, "ClipArt")).Length, c.pnlImages.Controls.Count)
        c.Dispose()
        Dim e As frmQuestionEditor = Editor()
        e.FirstButton.PerformClick()
        Dim controller As Printing.PrintController = e.PrintDocument1.PrintController
        ' With no printer installed the preview first reports the error, then opens anyway.
        Dim previewed As Boolean = False
        Answering(AddressOf e.RTB_4.PerformClick, answer:=Sub(f)
                                                             If TypeOf f Is PrintPreviewDialog Then CType(f, PrintPreviewDialog).PrintPreviewControl.Refresh() : previewed = True
                                                         End Sub)
        Assert.True(previewed)
        Assert.Same(controller, e.PrintDocument1.PrintController)
        e.Dispose()
    End Sub
End Class
