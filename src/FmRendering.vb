''' <summary>
''' Declares the FmRendering class with an empty body that adds no members or behaviour.
''' </summary>
Public Class FmRendering

End Class
