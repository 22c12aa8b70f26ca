''' <summary>
''' Declares an empty class with no fields or methods.
''' </summary>
Public Class have_jinki

End Class
