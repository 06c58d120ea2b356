''' <summary>
''' Holds two border colors and four fill colors for drawing a button.
''' </summary>
Public Structure ButtonColors

    Public BorderColor1 As Color
    Public BorderColor2 As Color
    Public FillColor1 As Color
    Public FillColor2 As Color
    Public FillColor3 As Color
    Public FillColor4 As Color

End Structure
