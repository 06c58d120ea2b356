Imports System.Net
Imports System.IO

''' <summary>
''' Activation form: it derives a product key from the system drive's volume serial, fetches a
''' serial key from a web service, checks it, and stores it in sysrni.ini so later launches go
''' straight to LoginScreen.
''' </summary>
Public Class SerialKeyForm
    Dim Sys_path As String = Environment.GetFolderPath(Environment.SpecialFolder.System)
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        If CDNoTextBox.Text = String.Empty Then
            MessageBox.Show("CD No should be filled")
            Exit Sub
        End If
        If ProductKeyTextBox.Text = String.Empty Then
            MessageBox.Show("Product Key should be filled")
            Exit Sub
        End If
        Try
            ' The body carries the two text box values as form fields, inserted as typed.
            Dim PostData As String = "CDNo=" + Me.CDNoTextBox.Text + "&ProductKey=" + Me.ProductKeyTextBox.Text
            Dim _HttpWebRequest As HttpWebRequest = WebRequest.Create("http://www.activation.example/Default.aspx")
            _HttpWebRequest.Method = "POST"
            _HttpWebRequest.ContentType = "application/x-www-form-urlencoded"
            ' The length is the character count, which equals the byte count because the writer
            ' below uses ASCII, one byte per character.
            _HttpWebRequest.ContentLength = PostData.Length
            Dim stOut As StreamWriter = New StreamWriter(_HttpWebRequest.GetRequestStream(), System.Text.Encoding.ASCII)
            stOut.Write(PostData)
            ' Closing the writer finishes the request body, which must happen before GetResponse
            ' is called.
            stOut.Close()

            Dim strResponse As String
            Dim stIn As StreamReader = New StreamReader(_HttpWebRequest.GetResponse().GetResponseStream)
            strResponse = stIn.ReadToEnd
            stIn.Close()

            ' The reply is read as "|"-separated parts, and only the first part is used, and only
            ' if at least one "|" is present; e.g. "SerialKey=ABC|x" fills in "ABC". A first part
            ' without "=" throws, and the Catch below shows the message.
            Dim strSplit() As String = strResponse.Split("|")
            If strSplit.Length > 1 Then
                If strSplit(0).Contains("SerialKey") Then
                    Me.SerialKeyTextBox.Text = strSplit(0).Split("=")(1)
                Else
                    MessageBox.Show(strSplit(0).Split("=")(1), "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub SerialKeyForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim VolumeSerial, ret As String
        ' Appending "C" before taking the first character keeps Substring valid even for an empty
        ' path; "C:\Windows\system32" gives "C".
        VolumeSerial = GetVolumeSerial((Environment.GetFolderPath(Environment.SpecialFolder.System) & "C").Substring(0, 1))
        ret = GetProductKeyByVolume(VolumeSerial)
        Me.ProductKeyTextBox.Text = ret
        ' The volume serial is kept in Tag because RTB_9_Click reads it from there, so this Load
        ' step must run first.
        Me.ProductKeyTextBox.Tag = VolumeSerial
        If File.Exists(Sys_path & "\" & "sysrni.ini") Then
            Dim SerialNo, line As String
            SerialNo = GetSerialKeyByVolume(VolumeSerial)
            line = ""
            FileOpen(1, Sys_path & "\" & "sysrni.ini", OpenMode.Input)
            ' Each Input overwrites line, so only the file's last entry is compared.
            Do While (Not EOF(1))
                Input(1, line)
            Loop
            FileClose(1)
            line = Enc_Dec_String(line, False)
            If SerialNo = line Then
                m_ValidSerialKey = True
                ' The form is minimized, made transparent and hidden before LoginScreen appears,
                ' so a stored valid key skips this screen.
                Me.WindowState = FormWindowState.Minimized
                Me.ShowInTaskbar = False
                Me.Opacity = 0
                Me.Hide()
                Dim sForm As New LoginScreen
                sForm.Show()
                sForm.WindowState = FormWindowState.Normal
                sForm.Activate()
                sForm.Focus()
            End If
        End If
    End Sub

    Private Sub RTB_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTB_9.Click
        If Me.CDNoTextBox.Text = String.Empty Then
            MessageBox.Show("CD No should be filled")
            Exit Sub
        End If
        If Me.ProductKeyTextBox.Text = String.Empty Then
            MessageBox.Show("Product Key should be filled")
            Exit Sub
        End If

        Dim SerialNo As String
        SerialNo = GetSerialKeyByVolume(Me.ProductKeyTextBox.Tag)

        ' The typed key is reversed before comparing; typing "CBA" matches an expected "ABC".
        If SerialNo = StrReverse(SerialKeyTextBox.Text) Then

            Dim tmp As String
            ' The encoded value written here is what SerialKeyForm_Load decodes with False and
            ' compares on the next start.
            tmp = Enc_Dec_String(SerialNo, True)
            FileOpen(1, Sys_path & "\" & "sysrni.ini", OpenMode.Output)
            PrintLine(1, tmp)
            FileClose(1)
            m_ValidSerialKey = True
            Me.Hide()
            Dim sForm As New LoginScreen
            sForm.Show()
        Else
            MessageBox.Show("Invalid Serial Key", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub RTB_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTB_10.Click
        ' This path opens LoginScreen with the flag cleared instead of set.
        m_ValidSerialKey = False
        Me.Hide()
        Dim sForm As New LoginScreen
        sForm.Show()
    End Sub
End Class
