Imports System.Reflection

''' <summary>
''' Backup and restore through ZipClass, and the numbers the import screen gives the questions it saves.
''' </summary>
Public Class BackupTests

    <Fact>
    Public Sub BackupThenRestoreBringsTheDatabaseBackAndOtherZipsAreRefused()
        Dim root As String = Path.Combine(Path.GetTempPath(), "qb_backup_" & Guid.NewGuid().ToString("N"))
        Dim app As String = Path.Combine(root, "app"), other As String = Path.Combine(root, "other")
        Directory.CreateDirectory(Path.Combine(app, "ClipArt"))
        Directory.CreateDirectory(other)
        File.WriteAllText(Path.Combine(app, "QuickSetter.mdb"), "before")
        File.WriteAllText(Path.Combine(app, "Users.xml"), "<NewDataSet />")
        File.WriteAllText(Path.Combine(app, "QuestionBank.exe"), "program")
        File.WriteAllText(Path.Combine(app, "ClipArt", "a.png"), "picture")
        File.WriteAllText(Path.Combine(other, "notes.txt"), "text")
        Dim backup As String = Path.Combine(root, "QB_BackUp.zip"), notBackup As String = Path.Combine(root, "other.zip")
        ZipClass.ZipData(app, backup)
        ZipClass.ZipData(other, notBackup)

        File.WriteAllText(Path.Combine(app, "QuickSetter.mdb"), "after")
        File.Delete(Path.Combine(app, "QuestionBank.exe"))
        Assert.True(ZipClass.UnZipDataFound(backup))
        ZipClass.UnzipData(backup, app & "\")
        Assert.Equal("before", File.ReadAllText(Path.Combine(app, "QuickSetter.mdb")))
        Assert.Equal("picture", File.ReadAllText(Path.Combine(app, "ClipArt", "a.png")))
        ' The program's binaries are left out of a backup.
        Assert.False(File.Exists(Path.Combine(app, "QuestionBank.exe")))
        ' RestoreForm refuses such a zip with "Invalid BackUp File".
        Assert.False(ZipClass.UnZipDataFound(notBackup))
        Directory.Delete(root, True)
    End Sub

    ''' <summary>
    ''' Two question files shown by Import are both tagged "Long" and saved: they follow the 1.rtf
    ''' already there, as 2.rtf and 3.rtf, each with an answer file of the same number.
    ''' </summary>
    <Fact>
    Public Sub ImportSavesQuestionsAfterTheLastNumberOfTheirType()
        Dim names() As String = {"Import " & Guid.NewGuid().ToString("N"), "Std", "Subject", "Chapter", "Topic"}
        Dim chapter As String = Path.Combine(Application.StartupPath, "Info", names(0), "Std", "Subject", "Chapter")
        Directory.CreateDirectory(Path.Combine(chapter, "Topic"))
        Directory.CreateDirectory(Path.Combine(chapter, "Long"))
        For i As Integer = 1 To 2
            File.WriteAllText(Path.Combine(chapter, "Topic", i & ".rtf"), "{\rtf1 Question " & i & "\par}")
        Next
        File.WriteAllText(Path.Combine(chapter, "Long", "1.rtf"), "{\rtf1 Kept\par}")

        Dim f As New QuestionsImportForm
        Dim boxes() As ComboBox = {f.MediumComboBox, f.StandardComboBox, f.SubjectComboBox, f.ChapterComboBox, f.TopicComboBox}
        For i As Integer = 0 To 4
            boxes(i).SelectedIndex = boxes(i).Items.Add(names(i))
        Next
        f.OpenFileDialog1.FileName = "Unit1.doc"
        GetType(QuestionsImportForm).GetMethod("btnShow_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
        For Each box As CheckBox In f.pnlControls.Controls.OfType(Of CheckBox)()
            box.Checked = True ' what the question type menu does
            box.Tag = "Long"
        Next
        ' Save ends with a message box; a timer closes it.
        Dim closer As New Timer With {.Interval = 300}
        AddHandler closer.Tick, Sub() Array.ForEach(Application.OpenForms.Cast(Of Form).Where(Function(w) w.GetType().DeclaringType Is GetType(MessageBox)).ToArray(), Sub(w) w.Close())
        closer.Start()
        GetType(QuestionsImportForm).GetMethod("SaveButton_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
        closer.Stop()

        Assert.Contains("Kept", File.ReadAllText(Path.Combine(chapter, "Long", "1.rtf")))
        Assert.Contains("Question 1", File.ReadAllText(Path.Combine(chapter, "Long", "2.rtf")))
        Assert.Contains("Question 2", File.ReadAllText(Path.Combine(chapter, "Long", "3.rtf")))
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "Info", "Answers", names(0), "Std", "Subject", "Chapter", "Long", "3.rtf")))
        f.Dispose()
        Directory.Delete(Path.Combine(Application.StartupPath, "Info", names(0)), True)
        Directory.Delete(Path.Combine(Application.StartupPath, "Info", "Answers"), True)
    End Sub
End Class
