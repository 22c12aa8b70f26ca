''' <summary>
''' Declares a public class that defines no fields, methods or other members.
''' </summary>
Public Class weapon_tree

End Class
