''' <summary>
''' Declares the class with no members in this part, so it adds no behaviour here.
''' </summary>
Public Class F_debug

End Class
