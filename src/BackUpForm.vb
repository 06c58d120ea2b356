Public Class BackUpForm

    Private Sub BackUpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackUpButton.Click
        ' Only a truly empty path is rejected; whitespace or a path typed by hand passes through
        ' to the zip step unchanged.
        If BrowseTextBox.Text = String.Empty Then
            MessageBox.Show("BackUp Directory Path should be selected")
            Return
        End If
        Dim myCursor As Cursor
        myCursor = Cursors.WaitCursor
        Cursor = myCursor
        ' The application's own startup folder is what gets zipped into the chosen directory.
        Dim path As String = Application.StartupPath
        ' Month and day are not zero-padded, and the name carries no time, so two backups on one
        ' day target the same file name.
        ZipClass.ZipData(path, BrowseTextBox.Text & "\QB_BackUp_" & DateTime.Now.Year & "-" & DateTime.Now.Month & _
                         "-" & DateTime.Now.Day & ".zip")
        myCursor = Cursors.Default
        Cursor = myCursor
        MessageBox.Show("BackUp Completed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        ' Cancelling keeps whatever path was shown before.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            BrowseTextBox.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
End Class
