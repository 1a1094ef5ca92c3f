''' <summary>
''' Declares an empty class with no members, fields or behavior.
''' </summary>
Public Class CMS1500

End Class
