''' <summary>
''' Stores the chosen date range and repeat type in public fields when Start is clicked, then closes
''' the form, so the values can still be read afterwards. On load, a non-empty TypeSelected means an
''' earlier choice exists, and it is put back into the pickers and radio buttons.
''' </summary>
Public Class PreviousQuestionPapersForm
    Public FromDateSelected As Date
    Public ToDateSelected As Date
    Public TypeSelected As String = ""
    Private Sub btnStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStart.Click
        FromDateSelected = FromDateTimePicker.Value
        ToDateSelected = ToDateTimePicker.Value
        If (RepeatRadioButton.Checked = True) Then
            TypeSelected = "R"
        ElseIf (NotRepeatRadioButton.Checked = True) Then
            TypeSelected = "N"
        Else
            ' If neither of the other two buttons is checked, the type falls back to "A".
            TypeSelected = "A"
        End If

        Me.Close()
    End Sub
    Private Sub PreviousQuestionPapersForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If (TypeSelected <> "") Then
            FromDateTimePicker.Value = FromDateSelected
            ToDateTimePicker.Value = ToDateSelected
            If (TypeSelected = "R") Then
                RepeatRadioButton.Checked = True
            ElseIf (TypeSelected = "N") Then
                NotRepeatRadioButton.Checked = True
            Else
                AllRadioButton.Checked = True
            End If
        End If

    End Sub
End Class
