' Main menu: each button opens one form modally and returns when it closes.
Option Explicit On 

Public Class Form1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim myForm As New frmSetup
        myForm.ShowDialog()
        myForm.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The editor goes into myEditor rather than a local and is not disposed, so it stays
        ' reachable after its dialog closes.
        myEditor = New frmQuestionEditor
        myEditor.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim myForm As New frmQSelection
        myForm.ShowDialog()
        myForm.Dispose()
    End Sub
End Class
