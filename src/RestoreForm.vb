' Restores the application's data from an archive the user picks. The browse handler puts the
' archive path in the text box. The restore handler first checks the archive with
' ZipClass.UnZipDataFound, then saves the current data into a timestamped folder under BackUp, and
' only then unzips the archive into the startup directory. If any step fails after that folder is
' named, RestoreMovedData puts the saved folders and files back in the startup directory.
Imports System.Windows.Forms
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib
Imports System.IO

Public Class RestoreForm

    Private Sub BackUpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackUpButton.Click
        ' Stays Nothing until the snapshot path is built, so the Catch skips rollback when the
        ' failure came earlier, for example during the archive check.
        Dim CurrentDirectoryPath As String = Nothing

        If BrowseTextBox.Text = String.Empty Then
            MessageBox.Show("BackUp Directory Path should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Try
            Cursor = Cursors.WaitCursor
            ' Exit Sub inside the Try still runs the Finally block, so the cursor is reset on this
            ' path too.
            If ZipClass.UnZipDataFound(BrowseTextBox.Text) = False Then
                MessageBox.Show("Invalid BackUp File")
                Exit Sub
            End If
            If Not Directory.Exists(Application.StartupPath & "\BackUp") Then
                Directory.CreateDirectory(Application.StartupPath & "\BackUp")
            End If
            ' Day, month, year, hour, minute and second are joined with hyphens and are not
            ' zero-padded, so the folder name changes at most once per second.
            CurrentDirectoryPath = Application.StartupPath & "\BackUp" & "\BackUp" & "_" & System.DateTime.Now.Day & "-" & System.DateTime.Now.Month & "-" & System.DateTime.Now.Year & "-" & System.DateTime.Now.Hour & "-" & System.DateTime.Now.Minute & "-" & System.DateTime.Now.Second
            Directory.CreateDirectory(CurrentDirectoryPath)
            ' These folders are moved, not copied. If a later step throws, the moved folders and
            ' the copied files are put back in the application directory.
            Directory.Move(Application.StartupPath & "\" & "ClipArt", CurrentDirectoryPath & "\" & "ClipArt")
            Directory.Move(Application.StartupPath & "\" & "Info", CurrentDirectoryPath & "\" & "Info")
            Directory.Move(Application.StartupPath & "\" & "Equation", CurrentDirectoryPath & "\" & "Equation")
            ' Unlike the folders, the files also stay in the application directory, which is why
            ' the rollback copies them back with overwrite instead of moving them.
            File.Copy(Application.StartupPath & "\" & "AcademicYear.xml", CurrentDirectoryPath & "\" & "AcademicYear.xml")
            File.Copy(Application.StartupPath & "\" & "ExamTypes.xml", CurrentDirectoryPath & "\" & "ExamTypes.xml")
            File.Copy(Application.StartupPath & "\" & "Information.xml", CurrentDirectoryPath & "\" & "Information.xml")
            File.Copy(Application.StartupPath & "\" & "Information.rits", CurrentDirectoryPath & "\" & "Information.rits")
            File.Copy(Application.StartupPath & "\" & "login info.txt", CurrentDirectoryPath & "\" & "login info.txt")
            File.Copy(Application.StartupPath & "\" & "PrevPapers.xml", CurrentDirectoryPath & "\" & "PrevPapers.xml")
            File.Copy(Application.StartupPath & "\" & "QuestionTypes.xml", CurrentDirectoryPath & "\" & "QuestionTypes.xml")
            File.Copy(Application.StartupPath & "\" & "Sections.xml", CurrentDirectoryPath & "\" & "Sections.xml")
            File.Copy(Application.StartupPath & "\" & "Setups.xml", CurrentDirectoryPath & "\" & "Setups.xml")
            File.Copy(Application.StartupPath & "\" & "Users.xml", CurrentDirectoryPath & "\" & "Users.xml")
            ' Extraction starts only after every folder and file has been saved, so a failure in
            ' any earlier copy, such as a missing file, stops before any archive content is
            ' written.
            ZipClass.UnzipData(BrowseTextBox.Text, Application.StartupPath & "\")
            MessageBox.Show("Restore Completed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            System.Threading.Thread.Sleep(1000)
        Catch ex As Exception
            ' Any error from the rollback is shown first, and then the original error is shown.
            If CurrentDirectoryPath IsNot Nothing Then
                Try
                    RestoreMovedData(CurrentDirectoryPath)
                Catch restoreEx As Exception
                    MessageBox.Show(restoreEx.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Reverses the snapshot. Each saved folder replaces the application's folder, which is deleted
    ''' first because Directory.Move fails when the destination exists. Each saved file is copied
    ''' back with overwrite. Items missing from the backup are skipped, so a partial snapshot
    ''' restores only what was saved. Both name lists must match the names used in the restore
    ''' handler.
    ''' </summary>
    Private Sub RestoreMovedData(ByVal BackUpPath As String)
        For Each FolderName As String In New String() {"ClipArt", "Info", "Equation"}
            If Directory.Exists(BackUpPath & "\" & FolderName) Then
                If Directory.Exists(Application.StartupPath & "\" & FolderName) Then
                    Directory.Delete(Application.StartupPath & "\" & FolderName, True)
                End If
                Directory.Move(BackUpPath & "\" & FolderName, Application.StartupPath & "\" & FolderName)
            End If
        Next
        For Each FileName As String In New String() {"AcademicYear.xml", "ExamTypes.xml", "Information.xml", "Information.rits", "login info.txt", "PrevPapers.xml", "QuestionTypes.xml", "Sections.xml", "Setups.xml", "Users.xml"}
            If File.Exists(BackUpPath & "\" & FileName) Then
                File.Copy(BackUpPath & "\" & FileName, Application.StartupPath & "\" & FileName, True)
            End If
        Next
    End Sub

    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        ' Any result other than Cancel is treated as a choice, and the selected file name fills
        ' the text box.
        If OpenFileDialog1.ShowDialog() <> DialogResult.Cancel Then
            BrowseTextBox.Text = OpenFileDialog1.FileName
        End If
    End Sub
End Class
