Module Mod_QuestionPaper
    Public Sub Prepare_QuestionPaper(ByVal ProgressBar As ProgressBar, ByVal PaperData As DataSet, ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal Export As Boolean, ByVal MaxMarks As Double, ByVal PaperTime As String, ByVal FontName As String, ByVal FontSize As Integer, ByVal WithAnswers As Boolean, ByVal FileName As String, ByVal x As Boolean)
    End Sub
End Module
