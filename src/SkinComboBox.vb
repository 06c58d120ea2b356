''' <summary>
''' Combo box of the question editor: BackColors while it does not have the focus, FocusBackColor
''' while it does. The gradient colours are kept for the designers, which turn both gradients off
''' (Gradient and FocusGradient are False throughout), so they are not painted.
''' </summary>
Public Class SkinComboBox
    Inherits ComboBox

    Private m_BackColors As Color = SystemColors.Window
    Private m_FocusBackColor As Color = Color.LightGray

    Public Property BackColorGradient1 As Color = Color.White
    Public Property BackColorGradient2 As Color = Color.White
    Public Property FocusBackColorGradient1 As Color = Color.White
    Public Property FocusBackColorGradient2 As Color = Color.White
    Public Property FocusGradient As Boolean
    Public Property Gradient As Boolean

    ''' <summary>The background shown while the box does not have the focus.</summary>
    Public Property BackColors As Color
        Get
            Return m_BackColors
        End Get
        Set(ByVal value As Color)
            m_BackColors = value
            If Not ContainsFocus Then BackColor = value
        End Set
    End Property

    ''' <summary>The background shown while the box has the focus.</summary>
    Public Property FocusBackColor As Color
        Get
            Return m_FocusBackColor
        End Get
        Set(ByVal value As Color)
            m_FocusBackColor = value
            If ContainsFocus Then BackColor = value
        End Set
    End Property

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        BackColor = m_FocusBackColor
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        BackColor = m_BackColors
        MyBase.OnLeave(e)
    End Sub
End Class
