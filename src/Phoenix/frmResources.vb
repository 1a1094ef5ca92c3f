''' <summary>
''' The schedule's resources (Resource_Name, Color, Inactive, ...), as frmSchedule and
''' frmCustomizeResources read them.
''' </summary>
Public Class frmResources
    Inherits frmTableGrid

    Public Sub New()
        MyBase.New("SELECT * FROM RESOURCES", "Resources")
    End Sub

End Class
