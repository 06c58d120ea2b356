''' <summary>
''' Combo box of the question editor with plain and focused background colours.
''' </summary>
Public Class SkinComboBox
    Inherits ComboBox

    Public Property BackColorGradient1 As Color = Color.White
    Public Property BackColorGradient2 As Color = Color.White
    Public Property FocusBackColor As Color = Color.White
    Public Property FocusBackColorGradient1 As Color = Color.White
    Public Property FocusBackColorGradient2 As Color = Color.White
    Public Property FocusGradient As Boolean
    Public Property Gradient As Boolean

    ''' <summary>The background shown while the box does not have the focus.</summary>
    Public Property BackColors As Color
        Get
            Return BackColor
        End Get
        Set(ByVal value As Color)
            BackColor = value
        End Set
    End Property

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        m_Normal = BackColor
        BackColor = FocusBackColor
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        BackColor = m_Normal
        MyBase.OnLeave(e)
    End Sub

    Private m_Normal As Color = Color.White
End Class
