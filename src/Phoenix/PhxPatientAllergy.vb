''' <summary>
''' Declares a class with no members of its own.
''' </summary>
Public Class PhxPatientAllergy
End Class
