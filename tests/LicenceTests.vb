''' <summary>
''' Checks the licence key arithmetic, the round trip of this machine's keys, and the login screen.
''' The first test fixes worked values for the key functions. The second reads the real volume
''' serial of drive C. The third temporarily appends a user to Users.xml beside the executable and
''' drives the login handler. It then checks the global rights flags and restores the file in
''' Finally.
''' </summary>
Public Class LicenceTests
    <Fact>
    Public Sub ProductKeyAndSerialKeyAreComputedFromTheVolumeSerial()
        ' "AB": 65-2, 66-1 for the product key; 65-4, 66-2 for the serial key.
        Assert.Equal("6365", GetProductKeyByVolume("AB"))
        ' The inverse is required too: pairs 63 and 65, plus 2 and 1, give 65 and 66, which is
        ' "AB".
        Assert.Equal("AB", GetVolumeByProductKey("6365"))
        Assert.Equal("6164", GetSerialKeyByVolume("AB"))
    End Sub

    <Fact>
    Public Sub OnlyTheSerialKeyOfThisVolumeIsAccepted()
        Dim volume As String = GetVolumeSerial("C")
        Assert.False(String.IsNullOrEmpty(volume))
        Dim serial As String = GetSerialKeyByVolume(volume)
        ' The OK button compares the reversed key typed in with the volume's serial key.
        Assert.NotEqual(serial, StrReverse("123456"))
        ' If the key read the same reversed, typing it unreversed would also pass the comparison,
        ' so the test requires otherwise.
        Assert.NotEqual(serial, StrReverse(serial))
        ' The stored key (sysrni.ini) is read back with Enc_Dec_String(..., False).
        Dim stored As String = Enc_Dec_String(serial, True)
        Assert.NotEqual(serial, stored)
        Assert.Equal(serial, Enc_Dec_String(stored, False))
    End Sub

    <Fact>
    Public Sub LoginTakesTheUsersRightsFromUsersXml()
        Dim path As String = Application.StartupPath & "/Users.xml"
        Dim shipped As String = File.ReadAllText(path)
        Try
            File.WriteAllText(path, shipped.Replace("</NewDataSet>",
                "<Users><UserId>Typist</UserId><Password>pw</Password><QuestionEntry>Yes</QuestionEntry>" &
                "<QuestionModify>No</QuestionModify><QuestionDelete>No</QuestionDelete><QPPrepare>No</QPPrepare></Users></NewDataSet>"))
            Dim login As New LoginScreen
            login.Show()
            ' One entry per Users element: the shipped file's user plus the appended Typist.
            Assert.Equal(2, login.UserComboBox.Items.Count)
            login.UserComboBox.SelectedItem = "Typist"
            login.txtPassword.Text = "pw"
            ' The handler is not public, so it is found and invoked through reflection.
            GetType(LoginScreen).GetMethod("Login_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(login, Nothing)
            Assert.Equal("Typist", m_LoginUser)
            Assert.True(m_QuestionEntry)
            Assert.False(m_QuestionDelete)
            Assert.False(m_QuestionPrepare)
            ' A snapshot is taken so hiding forms does not disturb the live collection being
            ' enumerated.
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                f.Hide()
            Next
        Finally
            File.WriteAllText(path, shipped)
        End Try
    End Sub
End Class
