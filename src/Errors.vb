''' <summary>
''' Module members are shared and usable without naming the module.
''' </summary>
Public Module Errors
    'String Deklarationen *1xxx
    Public strFileVersion As String

End Module
