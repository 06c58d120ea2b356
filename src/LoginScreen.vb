''' <summary>
''' Login form that fills a user list from Users.xml beside the executable and checks the chosen
''' user and typed password against that data. Pressing Enter in the password box or clicking RTB_9
''' runs the check. A match stores the user id and four Yes/No permission flags in shared fields,
''' hides this form and opens MainScreen. Escape on any wired control, clicking RTB_10 or closing
''' the form ends the program. Login_Click relies on myUsers having been filled by the Load handler.
''' </summary>
Public Class LoginScreen

    ''' <summary>
    ''' End stops the whole process, so closing the login window quits the application.
    ''' </summary>
    Private Sub LoginScreen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

    Private Sub LoginScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Every listed control routes KeyDown to Control_KeyDown, so Escape exits wherever the
        ' focus is.
        AddHandler btnCancel.KeyDown, AddressOf Control_KeyDown
        AddHandler btnLogin.KeyDown, AddressOf Control_KeyDown
        AddHandler Label1.KeyDown, AddressOf Control_KeyDown
        AddHandler Label2.KeyDown, AddressOf Control_KeyDown
        AddHandler panLedgerNameSelect.KeyDown, AddressOf Control_KeyDown
        AddHandler txtPassword.KeyDown, AddressOf Control_KeyDown
        AddHandler UserComboBox.KeyDown, AddressOf Control_KeyDown

        Dim Rw_Custom_As_DataRow As DataRow
        If IO.File.Exists(Application.StartupPath & "\Users.xml") = True Then
            myUsers = New DataSet
            myUsers.ReadXml(Application.StartupPath & "\Users.xml")
            ' Column 0 of the first table supplies the names in the list; Login_Click later
            ' matches them against the UserId column.
            For Each Rw_Custom_As_DataRow In myUsers.Tables(0).Rows
                UserComboBox.Items.Add(Rw_Custom_As_DataRow.Item(0))
            Next
        End If
    End Sub

    Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' End exits at once, without any prompt.
        If e.KeyValue = 27 Then   'Pressing ESC key
            End
        End If
    End Sub

    Private Sub Login_Click()
        If UserComboBox.Text = "" Then
            MsgBox("User Name should be selected", MsgBoxStyle.Information)
            UserComboBox.Focus()
            Exit Sub
        End If

        If txtPassword.Text = "" Then
            MsgBox("Password should be filled", MsgBoxStyle.Information)
            txtPassword.Focus()
            Exit Sub
        End If

        Dim rwPassword As DataRow()
        ' Single quotes are doubled so that a name or password containing ' stays inside the
        ' filter literal; both values must match in the same row.
        rwPassword = myUsers.Tables(0).Select("UserId='" & Replace(UserComboBox.Text, "'", "''") & "' and Password='" & Replace(txtPassword.Text, "'", "''") & "'")
        If rwPassword.Length > 0 Then
            m_LoginUser = rwPassword(0).Item("UserId")

            ' Each flag is True only when its column holds exactly "Yes", and any other text gives
            ' False.
            If rwPassword(0).Item("QuestionEntry") = "Yes" Then
                m_QuestionEntry = True
            Else
                m_QuestionEntry = False
            End If

            If rwPassword(0).Item("QuestionModify") = "Yes" Then
                m_QuestionModify = True
            Else
                m_QuestionModify = False
            End If

            If rwPassword(0).Item("QuestionDelete") = "Yes" Then
                m_QuestionDelete = True
            Else
                m_QuestionDelete = False
            End If

            If rwPassword(0).Item("QPPrepare") = "Yes" Then
                m_QuestionPrepare = True
            Else
                m_QuestionPrepare = False
            End If
            WindowState = FormWindowState.Minimized
            ShowInTaskbar = False
            Opacity = 0
            ' Hide, not Close, is used because closing would fire FormClosed, and its End would
            ' also kill MainScreen.
            Hide()
            Dim objFrm As MainScreen
            objFrm = New MainScreen()
            objFrm.Show()
            objFrm.Activate()
            objFrm.Focus()
        Else
            MessageBox.Show("Invalid Password")
        End If
    End Sub

    Private Sub txtUserName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        ' Chr(13) is Enter, so Enter in the password box submits the login.
        If e.KeyChar = Chr(13) Then
            Login_Click()
        End If
    End Sub

    Private Function MonitorClass() As Boolean
        Dim m_Size As System.Drawing.Size = SystemInformation.PrimaryMonitorSize
        Dim m_Height, m_Width As Integer
        m_Height = m_Size.Height
        m_Width = m_Size.Width

        ' Returns False only for an 800 by 600 primary screen, and True for every other size.
        If m_Height = 600 And m_Width = 800 Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub LoginScreen_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

    End Sub

    Private Sub RTB_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTB_9.Click
        Login_Click()
    End Sub

    Private Sub RTB_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTB_10.Click
        End
    End Sub
End Class
