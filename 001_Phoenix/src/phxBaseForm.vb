Imports DevExpress.XtraEditors

Public Class phxBaseForm : Inherits XtraForm

    Protected blnCanSave, blnCanNew, blnCanDelete As Boolean

    ''' <summary>
    ''' Rights are set before the base OnLoad raises Load, so derived Load handlers can read them.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        'get unpacked permission values
        blnCanSave = HasPermission(dicUserSecurity, Me.Name, 4)
        blnCanNew = HasPermission(dicUserSecurity, Me.Name, 2)
        blnCanDelete = HasPermission(dicUserSecurity, Me.Name, 8)

        MyBase.OnLoad(e)
    End Sub

End Class
