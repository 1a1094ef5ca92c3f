' Base form that reads this form's save, add and delete permissions by its Name when it loads.
Imports DevExpress.XtraEditors

Public Class phxBaseForm : Inherits XtraForm

    Protected blnCanSave, blnCanNew, blnCanDelete As Boolean

    Protected Overrides Sub OnLoad(e As EventArgs)
        'get unpacked permission values
        blnCanSave = HasPermission(dicUserSecurity, Me.Name, PERM_EDIT)
        blnCanNew = HasPermission(dicUserSecurity, Me.Name, PERM_ADD)
        blnCanDelete = HasPermission(dicUserSecurity, Me.Name, PERM_DELETE)

        ' Flags set before Load fires.
        MyBase.OnLoad(e)
    End Sub

End Class
