''' <summary>
''' The appointment types that the schedule reads as its labels (DisplayName, MenuCaption,
''' ApptColor as a .NET color name).
''' </summary>
Public Class frmApptTypes
    Inherits frmTableGrid

    Public Sub New()
        MyBase.New("SELECT * FROM Appointment_Types", "Appointment Types")
    End Sub

End Class
