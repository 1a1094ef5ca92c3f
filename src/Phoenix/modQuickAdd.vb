Module modQuickAdd

    Public Function IsQuickAddMode(iCallingUID As Integer,
                                   ctrlCallingControl As DevExpress.XtraEditors.BaseEdit) As Boolean
        ' Quick-add mode requires both a calling UID of -1 and a control to receive the new
        ' record.
        Return iCallingUID = -1 AndAlso ctrlCallingControl IsNot Nothing
    End Function

    Public Sub CompleteQuickAdd(iNewUID As Integer,
                                ctrlCallingControl As DevExpress.XtraEditors.BaseEdit,
                                Optional actRefreshCallingSource As System.Action = Nothing)

        ' The refresh runs before EditValue is set, so the new UID is already in the editor's
        ' source when it is assigned. With none passed, the calling lookup's own refresh runs.
        If actRefreshCallingSource Is Nothing Then actRefreshCallingSource = TryCast(ctrlCallingControl, phxLookupEdit)?.RefreshDataSourceAction
        If Not actRefreshCallingSource Is Nothing Then
            actRefreshCallingSource()
        End If


        If ctrlCallingControl IsNot Nothing Then
            ctrlCallingControl.EditValue = iNewUID
        End If
    End Sub


End Module
