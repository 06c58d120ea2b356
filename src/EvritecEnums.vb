''' <summary>
''' Holds a nested enumeration of three text rendering modes, numbered zero to two.
''' </summary>
Public Class EvritecEnums
    Public Enum TextRendering
        SystemDefault = 0
        Antialias = 1
        ClearType = 2
    End Enum
End Class
