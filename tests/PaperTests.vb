Imports System.Reflection

''' <summary>
''' The paper screens run through their own handlers on a bank put in through the data classes.
''' </summary>
Public Class PaperTests

    Private Shared Function Run(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Function

    ''' <summary>
    ''' A category, standard and exam of their own, subject Maths, chapter Algebra with topics T1 and
    ''' T2, and questions a to f (priority 1 High, 2 Medium, 3 Low): T1 a, b short 1, c short 2, d
    ''' objective 1; T2 e short 1, f short 3. Returns the ids by name.
    ''' </summary>
    Private Shared Function Bank() As Dictionary(Of String, Integer)
        Dim tag As String = "Paper " & Date.Now.Ticks
        Dim id As Dictionary(Of String, Integer) = Classification(tag, "Tenth", "Maths", "Algebra", "T1", "T2")
        ExamTypes_MastClass.Insert(New ExamTypes_MastClass_Properties With {.ExamName = tag})
        id("Exam") = ExamTypes_MastClass.GetExamTypes().Select("examName='" & tag & "'")(0)("id")
        Dim types As DataTable = QuestionTypesClass.GetQuestionTypes(id("M"), "Maths")
        id("short") = types.Select("QuestionType='Short Answer Questions'")(0)("id")
        id("objective") = types.Select("QuestionType='Objective Type Questions'")(0)("id")
        For Each q As String In {"a T1 short 1", "b T1 short 1", "c T1 short 2", "d T1 objective 1", "e T2 short 1", "f T2 short 3"}
            Dim p() As String = q.Split(" "c)
            QuestionsClass.Insert(New QuestionsClass_Properties With {.Question = "{\rtf1 " & p(0) & "}", .A = "", .B = "", .C = "", .D = "", .Answer = "", .QTypeId = id(p(2)), .MediumId = id("M"), .ClassId = id("C"), .SubjectId = id("S"), .ChapterId = id("Ch"), .TopicId = id(p(1)), .QPriorityId = CInt(p(3))})
        Next
        For Each r As DataRow In QuestionsClass.GetQuestions_New(id("M"), id("C"), CStr(id("S")), {""}).Rows
            id(Mid(r("Question"), 8, 1)) = r("QId")
        Next
        Return id
    End Function

    ''' <summary>The automatic paper screen with the bank chosen on it and that many blank sections.</summary>
    Private Shared Function AutoForm(ByVal id As Dictionary(Of String, Integer), ByVal sections As Integer) As frmQSelectionAuto
        Dim f As New frmQSelectionAuto
        f.Show()
        f.MediumComboBox.SelectedValue = id("M")
        Run(f, "cmbBoard_SelectedIndexChanged", f, EventArgs.Empty)
        f.StandardComboBox.SelectedValue = id("C")
        Run(f, "cmbStandard_SelectedIndexChanged", f, EventArgs.Empty)
        f.SubjectListView.Items(0).Checked = True
        f.txtNoSection.Text = CStr(sections)
        f.ExamNameComboBox.SelectedValue = id("Exam")
        f.FontComboBox.SelectedIndex = 0
        Return f
    End Function

    ''' <summary>
    ''' Gives each section its NoQ, Q.Priority, Chapters (topic,count pairs) and Q.Types values as
    ''' their dialogs leave them, runs the random pick and returns each section's questions by name.
    ''' </summary>
    Private Shared Function Pick(ByVal f As frmQSelectionAuto, ByVal id As Dictionary(Of String, Integer), ParamArray rules()() As String) As String()
        Dim sections As DataTable = f.DataGridView1.DataSource, picked(rules.Length - 1) As String
        For i As Integer = 0 To rules.Length - 1
            sections.Rows(i)("NoQ") = rules(i)(0)
            sections.Rows(i)("QPriorityValue") = rules(i)(1)
            sections.Rows(i)("ChaptersValue") = String.Concat(rules(i)(2).Split(" "c).Select(Function(t) id("Ch") & "," & id(t.Split(","c)(0)) & "," & t.Split(","c)(1) & "#"))
            sections.Rows(i)("QTypesValue") = id("short")
        Next
        Run(f, "lblFirstNext_LinkClicked", f, Nothing)
        For i As Integer = 0 To rules.Length - 1
            picked(i) = String.Join(" ", sections.DataSet.Tables(1).Select("SectionName='" & sections.Rows(i)("SectionName") & "'").Select(Function(r) id.First(Function(k) k.Key.Length = 1 AndAlso Char.IsLower(k.Key(0)) AndAlso CStr(k.Value) = r("Path")).Key).OrderBy(Function(k) k))
        Next
        Return picked
    End Function

    <Fact>
    Public Sub AutoPaperKeepsPriorityTopicCountsAndTypesAndNeverRepeatsAQuestion()
        Dim id As Dictionary(Of String, Integer) = Bank()
        Using f As frmQSelectionAuto = AutoForm(id, 3)
            ' I: two High short ones of T1 (not c, Medium, nor d, objective). II: one High or Medium
            ' short one of T1, which leaves only c, and one of T2, not f (Low). III: none of T1,
            ' which does not end the pick, and one Low one of T2.
            Assert.Equal({"a b", "c e", "f"}, Pick(f, id, {"2", "1", "T1,2"}, {"2", "1,2", "T1,1 T2,1"}, {"1", "3", "T1,0 T2,1"}))
        End Using
    End Sub

    <Fact>
    Public Sub NotRepeatedLeavesOutQuestionsOfPapersInsideTheDatesAndRepeatedKeepsOnlyThem()
        Dim id As Dictionary(Of String, Integer) = Bank()
        For Each used As String In {"a 1", "b 10"}
            Dim paper As New DataSet
            paper.Tables.Add()
            paper.Tables.Add().Columns.AddRange({New DataColumn("SectionName"), New DataColumn("QNo"), New DataColumn("Path")})
            paper.Tables(1).Rows.Add("SECTION - I", "1", CStr(id(used.Split(" "c)(0))))
            Previous_QuestionsClass.Insert_QuestionPaper(Date.Today.AddDays(-CInt(used.Split(" "c)(1))), "10:00 AM", paper, id("M"), id("C"), id("S"), id("Exam"))
        Next
        Using f As frmQSelectionAuto = AutoForm(id, 1)
            ' Mode over the last three days (a yesterday, b ten days ago), from the section's Mode
            ' dialog answered as the grid opens it; then one High short question of T1.
            For Each mode As String In {"N b", "R a"}
                Dim answer As EventHandler = Sub(s, e)
                                                 Dim d As PreviousQuestionPapersForm = Application.OpenForms.OfType(Of PreviousQuestionPapersForm)().FirstOrDefault()
                                                 If d Is Nothing Then Exit Sub
                                                 d.FromDateTimePicker.Value = Date.Today.AddDays(-3)
                                                 d.NotRepeatRadioButton.Checked = mode.StartsWith("N")
                                                 d.RepeatRadioButton.Checked = mode.StartsWith("R")
                                                 Run(d, "btnStart_Click", d, EventArgs.Empty)
                                             End Sub
                AddHandler Application.Idle, answer
                f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(0)
                Run(f, "DataGridView1_CellContentClick", f.DataGridView1, New DataGridViewCellEventArgs(15, 0))
                RemoveHandler Application.Idle, answer
                Assert.Equal(mode.Substring(2), Pick(f, id, {"1", "1", "T1,1"})(0))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ManualPaperSectionMarksAreQuestionsLessChoiceTimesMarks()
        Dim id As Dictionary(Of String, Integer) = Bank()
        Using f As New frmQSelection
            f.Show()
            f.MediumComboBox.SelectedValue = id("M")
            f.txtNoSection.Text = "2"
            f.ExamNameComboBox.SelectedValue = id("Exam")
            For Each r() As Integer In {New Integer() {0, 10, 2, 5}, New Integer() {1, 4, 1, 3}}
                For k As Integer = 1 To 3
                    f.DataGridView1.Rows(r(0)).Cells(k).Value = r(k)
                Next
                Run(f, "DataGridView1_CellEndEdit", f.DataGridView1, New DataGridViewCellEventArgs(3, r(0)))
            Next
            Assert.Equal({"8 x 5 = 40", "3 x 3 = 9"}, {CStr(f.DataGridView1.Rows(0).Cells(8).Value), CStr(f.DataGridView1.Rows(1).Cells(8).Value)})
            Assert.Equal("49", f.TotalMarksTextBox.Text)
            ' Where the decimal separator is a comma, the six questions at five a page still get
            ' two pages.
            Run(f, "cmbBoard_SelectedIndexChanged", f, EventArgs.Empty)
            f.StandardComboBox.SelectedValue = id("C")
            Run(f, "cmbStandard_SelectedIndexChanged", f, EventArgs.Empty)
            f.SubjectsListView.Items(0).Checked = True
            f.QuestionsPerPageTextBox.Text = "5"
            Dim culture As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture
            Globalization.CultureInfo.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Try
                Run(f, "btnSearch_Click", f, EventArgs.Empty)
            Finally
                Globalization.CultureInfo.CurrentCulture = culture
            End Try
            Assert.Equal(2, f.PagesFlowLayoutPanel.Controls.Count)
        End Using
    End Sub

End Class
