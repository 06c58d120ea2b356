Imports System.IO
Imports Gios.Word
''' <summary>
''' The question paper, where both paper screens end (frmQSelection.6.vb ExportToWord and
''' PreviewToWord, frmQSelectionAuto.5.vb ExportToWord). Tables(0) of their data set holds the
''' sections (SectionName, NoQ, Choice, MaxMarks, SelQ, MainSection, Q_Order, SubHeading, SecMarks;
''' a group row is named "Section | Group" and keeps the section in MainSection), Tables(1) the
''' chosen questions (SectionName, QNo, Path), where Path holds the question's QId.
''' </summary>
Module Mod_QuestionPaper
    ''' <summary>
    ''' Writes the paper to Example1.doc beside the exe, which frmQSelection's SelectedPaperSave
    ''' copies, and opens it. An export also keeps it as Previous\FileName.doc, which
    ''' frmPreviousPapers opens for the FileName the screen records; a preview writes Example1.doc
    ''' only. The callers differ in two arguments: FontSize is the combo's text or an Integer, and
    ''' the 13th is the FileName (export) or PreviewToWord's "Continue Q.No" check. Questions are
    ''' numbered through the paper when that is checked or ExamWise ("Question Serial No: Exam
    ''' Wise") is set, and from 1 in each section otherwise. Watermark comes empty from both screens.
    ''' </summary>
    Public Sub Prepare_QuestionPaper(ByVal ProgressBar As ProgressBar, ByVal PaperData As DataSet, ByVal Watermark As String, ByVal Standard As String, ByVal Subjects As String, ByVal ExamName As String, ByVal Export As Boolean, ByVal MaxMarks As Double, ByVal PaperTime As String, ByVal FontName As String, ByVal FontSize As Object, ByVal WithAnswers As Boolean, ByVal FileNameOrQNo As Object, ByVal ExamWise As Boolean)
        Dim FileName As String = ""
        Dim ContinueQNo As Boolean = ExamWise
        If TypeOf FileNameOrQNo Is Boolean Then
            ContinueQNo = ContinueQNo Or CBool(FileNameOrQNo)
        Else
            FileName = Convert.ToString(FileNameOrQNo)
        End If
        Dim Size As Single = CSng(Val(Convert.ToString(FontSize)))
        If Size <= 0 Then Size = 12
        If FontName = "" Then FontName = "Times New Roman"

        Dim rd As WordDocument = Write_QuestionPaper(PaperData, m_SchoolName, Watermark, Standard, Subjects, ExamName, MaxMarks, PaperTime, FontName, Size, WithAnswers, ContinueQNo, AddressOf QuestionsClass.GetQuestionByQId_Export, ProgressBar)
        ' Path.Combine, not "\": on Linux the path handed to the opening program is not mapped.
        Dim PaperPath As String = Path.Combine(Application.StartupPath, "Example1.doc")
        Try
            rd.SaveToFile(PaperPath)
        Catch ex As IOException
            ' Word keeps the file it shows locked.
            MessageBox.Show("Document should be closed", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        If Export Then
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Previous"))
            File.Copy(PaperPath, Path.Combine(Application.StartupPath, "Previous", FileName & ".doc"), True)
        End If
        Open_Document(PaperPath)
    End Sub

    ''' <summary>
    ''' Opens a written document in the program that opens .doc files. Mono 6.8 throws for a file
    ''' that is not a program instead of handing it to xdg-open, so on Linux xdg-open (from
    ''' xdg-utils) is started directly. Failing both, a message tells where the document is.
    ''' </summary>
    Friend Sub Open_Document(ByVal DocPath As String)
        Dim Problem As String
        Try
            Process.Start(DocPath)
            Exit Sub
        Catch ex As System.ComponentModel.Win32Exception
            Problem = ex.Message
        End Try
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Try
                Process.Start("xdg-open", """" & DocPath.Replace("\", "/") & """")
                Exit Sub
            Catch ex As System.ComponentModel.Win32Exception
                Problem = ex.Message
            End Try
        End If
        MessageBox.Show("The document is saved as " & DocPath & ", but it could not be opened: " & Problem, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' The paper as a document: the school, exam, standard, subjects, time and maximum marks, then
    ''' each section in Q_Order with its heading and marks, its sub-heading and its numbered
    ''' questions, options (A) to (D) for "M" answer types, and the answers when asked; the paper's
    ''' own text is in the chosen font and size, the questions keep theirs. GetQuestion gives a
    ''' question by its QId; the progress bar, if any, moves one step a question.
    ''' </summary>
    Friend Function Write_QuestionPaper(ByVal PaperData As DataSet, ByVal SchoolName As String, ByVal Watermark As String, ByVal Standard As String, ByVal Subjects As String, ByVal ExamName As String, ByVal MaxMarks As Double, ByVal PaperTime As String, ByVal FontName As String, ByVal FontSize As Single, ByVal WithAnswers As Boolean, ByVal ContinueQNo As Boolean, ByVal GetQuestion As Func(Of Integer, QuestionsClass_Properties), ByVal ProgressBar As ProgressBar) As WordDocument
        Dim rd As New WordDocument(WordDocumentFormat.Letter_8_5x11)
        Dim TextFont As New Font(FontName, FontSize)
        Dim BoldFont As New Font(FontName, FontSize, FontStyle.Bold)
        Dim HeadFont As New Font(FontName, FontSize, FontStyle.Bold Or FontStyle.Underline)

        rd.SetTextAlign(WordTextAlign.Center)
        If SchoolName <> "" Then
            rd.SetFont(New Font(FontName, FontSize + 6, FontStyle.Bold))
            rd.WriteLine(SchoolName)
        End If
        If Watermark <> "" Then
            rd.SetFont(New Font(FontName, FontSize, FontStyle.Italic))
            rd.WriteLine(Watermark)
        End If
        rd.SetFont(New Font(FontName, FontSize + 4, FontStyle.Bold))
        rd.WriteLine(UCase(ExamName))
        rd.SetFont(New Font(FontName, FontSize + 2, FontStyle.Bold))
        rd.WriteLine("Standard: " & Standard)
        rd.WriteLine("Subject: " & Subjects)
        Dim Head As WordTable = rd.NewTable(BoldFont, Color.Black, 1, 2, 0)
        Head.SetColumnsWidth(New Integer() {50, 50})
        Head.Rows(0)(0).Write("Time: " & PaperTime)
        Head.Rows(0)(1).Write("Max. Marks: " & Format(MaxMarks, "0.##"))
        Head.Rows(0)(1).SetContentAlignment(ContentAlignment.MiddleRight)
        Head.SetBorders(Color.Black, 1, False, True, False, False)
        Head.SaveToDocument(10000, 0)

        Dim QNo As Integer = 0
        Dim LastMain As String = ""
        For Each Section As DataRow In PaperData.Tables(0).Select("", "Q_Order")
            Dim Name As String = Convert.ToString(Section("SectionName"))
            Dim Heading As String = Name
            ' A group row "Section | Group": the section's heading once, then the group's.
            If Name <> Convert.ToString(Section("MainSection")) AndAlso Name.Contains("|") Then
                Dim Main As String = Trim(Name.Substring(0, Name.IndexOf("|")))
                Heading = Trim(Name.Substring(Name.IndexOf("|") + 1))
                If Main <> LastMain Then
                    rd.SetTextAlign(WordTextAlign.Center)
                    rd.SetFont(HeadFont) : rd.WriteLine()
                    rd.WriteLine(UCase(Main))
                End If
                LastMain = Main
            Else
                LastMain = ""
            End If
            Dim NoQ As Double = Val(Convert.ToString(Section("NoQ"))), Choice As Double = Val(Convert.ToString(Section("Choice")))
            Dim Marks As String = Convert.ToString(Section("SecMarks"))
            If Marks = "" Then
                Dim Each_Q As Double = Val(Convert.ToString(Section("MaxMarks")))
                Marks = (NoQ - Choice) & " x " & Each_Q & " = " & (NoQ - Choice) * Each_Q
            End If
            rd.SetTextAlign(WordTextAlign.Center)
            rd.SetFont(HeadFont)
            rd.WriteLine()
            rd.WriteLine(UCase(Heading) & " (" & Marks & ")")
            rd.SetTextAlign(WordTextAlign.Left)
            rd.SetFont(BoldFont)
            If Convert.ToString(Section("SubHeading")) <> "" Then
                rd.WriteLine(Convert.ToString(Section("SubHeading")))
            ElseIf Choice > 0 Then
                rd.WriteLine("Answer any " & (NoQ - Choice) & " of the following " & NoQ & " questions.")
            End If

            ' The section's questions, in the order they were chosen.
            Dim Questions As New List(Of QuestionsClass_Properties)
            For Each Chosen As DataRow In PaperData.Tables(1).Select("SectionName='" & Name.Replace("'", "''") & "'")
                Dim Q As QuestionsClass_Properties = GetQuestion(Convert.ToInt32(Chosen("Path")))
                If Q IsNot Nothing Then Questions.Add(Q)
                If ProgressBar IsNot Nothing AndAlso ProgressBar.Value < ProgressBar.Maximum Then
                    ProgressBar.Value += 1
                    Application.DoEvents()
                End If
            Next
            If Not ContinueQNo Then QNo = 0
            If Questions.Count = 0 Then Continue For

            ' One row a question, two more for options, one more for an answer.
            Dim RowCount As Integer = 0
            For Each Q As QuestionsClass_Properties In Questions
                RowCount += 1 + If(IsChoice(Q), 2, 0) + If(WithAnswers AndAlso Has_Answer(Q), 1, 0)
            Next
            Dim QTable As WordTable = rd.NewTable(TextFont, Color.Black, RowCount, 3, 0)
            QTable.SetColumnsWidth(New Integer() {7, 47, 46})
            QTable.SetContentAlignment(ContentAlignment.TopLeft)
            Dim r As Integer = 0
            For Each Q As QuestionsClass_Properties In Questions
                QNo += 1
                QTable.Rows(r)(0).Write(QNo & ".")
                QTable.Rows(r)(1).ColSpan = 2
                QTable.Rows(r)(1).WriteRtf(Q.Question)
                r += 1
                If IsChoice(Q) Then
                    Dim Options() As String = {Q.A, Q.B, Q.C, Q.D}
                    For k As Integer = 0 To 3
                        QTable.Rows(r + k \ 2)(1 + k Mod 2).Write("(" & Chr(65 + k) & ") ")
                        QTable.Rows(r + k \ 2)(1 + k Mod 2).WriteRtf(Options(k))
                    Next
                    r += 2
                End If
                If WithAnswers AndAlso Has_Answer(Q) Then
                    QTable.Rows(r)(1).ColSpan = 2
                    QTable.Rows(r)(1).SetFont(BoldFont)
                    QTable.Rows(r)(1).Write("Ans: ")
                    If IsChoice(Q) Then QTable.Rows(r)(1).Write("(" & Q.Answer & ") ")
                    QTable.Rows(r)(1).WriteRtf(Answer_Of(Q))
                    r += 1
                End If
            Next
            QTable.SaveToDocument(10000, 0)
        Next
        Return rd
    End Function

    ''' <summary>Answer types containing "M" have options A to D, as in Prepare_ChapterQuestions.</summary>
    Private Function IsChoice(ByVal Q As QuestionsClass_Properties) As Boolean
        Return InStr(Q.AnswerType, "M") > 0
    End Function

    ''' <summary>An "M" type's answer is the letter in Answer; the other types keep theirs in A.</summary>
    Private Function Has_Answer(ByVal Q As QuestionsClass_Properties) As Boolean
        If IsChoice(Q) Then Return Trim(Q.Answer) <> ""
        Return Q.A <> ""
    End Function

    ''' <summary>The answer's text: for an "M" type, the text of the option its letter names.</summary>
    Private Function Answer_Of(ByVal Q As QuestionsClass_Properties) As String
        If Not IsChoice(Q) Then Return Q.A
        Select Case UCase(Trim(Q.Answer))
            Case "A" : Return Q.A
            Case "B" : Return Q.B
            Case "C" : Return Q.C
            Case "D" : Return Q.D
            Case Else : Return ""
        End Select
    End Function
End Module
