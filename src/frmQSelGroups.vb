''' <summary>
''' Builds one labelled text box per section, for up to ten sections, and then collects the names
''' typed into them into the shared myGroups list. Typing a count into txtNoSection rebuilds Panel1.
''' Clicking RTB_9 reads the boxes back in the order they were added. The form closes only when
''' every box is filled, so the caller should read myGroups after the form has closed.
''' </summary>
Public Class frmQSelGroups

    Public myGroups As SortedList

    Private Sub txtNoSection_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNoSection.TextChanged
        Dim nCol, nRow As Short
        ' A count above ten is refused before the panel is cleared, so the earlier boxes stay on
        ' screen. A blank or non-numeric entry gives 0, which just empties the panel.
        If Val(txtNoSection.Text) > 10 Then
            System.Windows.Forms.MessageBox.Show("Invalid No of Sections")
            Exit Sub
        End If
        Panel1.Controls.Clear()
        Dim myTextBox As TextBox
        Dim myLabel As Label
        nRow = 0
        For nCol = 1 To Val(txtNoSection.Text)
            myTextBox = New TextBox
            myLabel = New Label
            With myLabel
                .Text = "Group Name " & nCol
                .Location = New Drawing.Point(0, nRow)
                .Size = New Drawing.Size(96, 20)
                .BorderStyle = BorderStyle.FixedSingle
                .BackColor = Color.Gray
            End With

            With myTextBox
                .Text = ""
                ' Each row is 20 pixels tall, with the box placed right of its 96-wide label, so
                ' the third row sits at y 40.
                .Location = New Drawing.Point(myLabel.Width, nRow)
                .Size = New Drawing.Size(136, 20)
                .BorderStyle = BorderStyle.FixedSingle
            End With

            Panel1.Controls.Add(myLabel)
            Panel1.Controls.Add(myTextBox)
            nRow = nRow + 20
        Next nCol
    End Sub

    Private Sub RTB_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTB_9.Click
        Dim nRow As Short
        Dim myObj As Control
        nRow = 1
        If Val(Me.txtNoSection.Text) <= 0 Then
            Exit Sub
        End If
        For Each myObj In Panel1.Controls
            If TypeOf (myObj) Is TextBox Then
                If myObj.Text = "" Then
                    ' An empty box discards every name already added and leaves the form open so
                    ' the user can try again.
                    myGroups.Clear()
                    System.Windows.Forms.MessageBox.Show("Group Name should be filled")
                    Exit Sub
                Else
                    ' Keys run A1, A2 and so on in panel order. Because a SortedList compares them
                    ' as strings, A10 sorts before A2.
                    myGroups.Add("A" & nRow, myObj.Text)
                    nRow = nRow + 1
                End If
            End If
        Next myObj
        Me.Close()
    End Sub
End Class
