' Any button press on the txtBilling editor runs LookupBilling; which button was pressed is never
' checked.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmBilling
    Inherits Form

    Private Sub txtBilling_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtBilling.ButtonClick
        LookupBilling()
    End Sub

End Class
