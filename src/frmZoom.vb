''' <summary>
''' Offers three zoom choices. Each option's MouseUp writes 0.75, 1 or 2 into the shared myZoomValue
''' and closes the form. Load checks the option that matches the current value and leaves all three
''' unchecked for any other value. Because closing happens on MouseUp, checking an option in Load
''' does not close the form.
''' </summary>
Public Class frmZoom

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub RadioButton1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RadioButton1.MouseUp
        myZoomValue = 0.75
        Me.Close()
    End Sub

    Private Sub opt100_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles opt100.MouseUp
        myZoomValue = 1
        Me.Close()
    End Sub

    Private Sub opt200_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles opt200.MouseUp
        myZoomValue = 2
        Me.Close()
    End Sub

    Private Sub frmZoom_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If myZoomValue = 0.75 Then
            RadioButton1.Checked = True
        ElseIf myZoomValue = 1 Then
            opt100.Checked = True
        ElseIf myZoomValue = 2 Then
            opt200.Checked = True
        End If
    End Sub
End Class
