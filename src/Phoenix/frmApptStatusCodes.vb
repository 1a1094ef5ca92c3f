''' <summary>
''' The appointment statuses that the schedule reads (DisplayName, StatusColor as a .NET color
''' name).
''' </summary>
Public Class frmApptStatusCodes
    Inherits frmTableGrid

    Public Sub New()
        MyBase.New("SELECT * FROM Appointment_Status", "Appointment Status Codes")
        ' The name the security tree grants rights under.
        Name = "frmAppointmentStatusCodes"
    End Sub

End Class
