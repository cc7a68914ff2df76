''' <summary>
''' Declares a public class with no members, fields or behaviour of its own.
''' </summary>
Public Class XL1or2

End Class
