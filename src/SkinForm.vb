''' <summary>
''' Base form of the program's skinned windows (login, main screen, clip art, equations, size).
''' </summary>
Public Class SkinForm
    Inherits Form
End Class
