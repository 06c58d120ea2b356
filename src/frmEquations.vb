''' <summary>
''' Lets the user pick a symbol: each gradient button shows the character coded by its Tag, and a
''' click records that button's font and code, then closes the form.
''' </summary>
Public Class frmEquations

    Private Sub frmEquations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each ctl As Object In Me.Controls
            If TypeOf ctl Is HoverGradientButton Then
                ' Tag must hold a numeric character code for Chr to convert.
                ctl.text = Chr(ctl.tag)
                AddHandler CType(ctl, HoverGradientButton).Click, AddressOf Button_Click
            End If
        Next
    End Sub

    Private Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs)
        m_Click_EqFontName = sender.Font.Name : m_Click_EqFont = sender.Font
        m_Click_EqChar = sender.Tag : Me.Close()
    End Sub
End Class
