' Handles the billing form's diagnosis-code token editor and its keyboard shortcuts. Dragging a
' token onto tknDxCodes moves it out of startEdit's value list and appends or inserts it into the
' target list, then calls UpdateDiagnosisNames. Changing the selection also refreshes the names
' and sets cmdSave from blnCanSave. The form's KeyDown maps keys to group navigation, row
' deletion, save, layout reset, tab cycling and close. Escape closes the form only when cmdSave is
' disabled and IsAnyLookupPopupOpen finds no open lookup popup.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    Private Sub tknDxCodes_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tknDxCodes.DragDrop
        ' Casts the source of the drop to a TokenEditHitInfo.
        Dim hit As Object = _
            TryCast(e.Data.GetData(GetType(DevExpress.XtraEditors.ViewInfo.TokenEditHitInfo)), _
            DevExpress.XtraEditors.ViewInfo.TokenEditHitInfo)
        ' The drop is ignored unless the payload carries a TokenEditHitInfo that points at a
        ' token.
        If hit Is Nothing OrElse hit.Token Is Nothing Then Return

        ' Initializes the TokenEdit where the token was dropped.
        Dim sourceEdit As Object = TryCast(sender, DevExpress.XtraEditors.TokenEdit)

        ' Initializes the calculated hit on the TokenEdit where the token was dropped.
        Dim [to] As Object = _
            sourceEdit.CalcHitInfo(sourceEdit.PointToClient(New Point(e.X, e.Y)))

        ' Creates the value list of sourceEdit if it has none.

        If sourceEdit.EditValue Is Nothing Then
            ' Later steps cast EditValue to IList to add and insert, so an empty editor gets a new
            ' list first.
            sourceEdit.EditValue = New System.ComponentModel.BindingList(Of Object)
        End If

        Dim sourceCollection As Object = CType(sourceEdit.EditValue, System.Collections.IList)
        ' If the token's text is already in the target list, the drop goes on only when the target
        ' is startEdit itself. In that case it is a reorder within one editor. Dropping it into a
        ' different editor would make a duplicate.
        If sourceCollection.Contains(hit.Token.Value.ToString) Then
            If Not sourceEdit Is startEdit Then Return
        End If
        ' A token dropped onto itself leaves the list unchanged.
        If [to].InToken AndAlso hit.Token.Value.Equals([to].Token.Value) Then
            Return
        End If

        ' Removes the dragged token from the TokenEdit where the drag started.


        CType(startEdit.EditValue, System.Collections.IList).Remove(hit.Token.Value.ToString)



        ' The token has already been removed from startEdit by this point, so a move within one
        ' editor does not duplicate it. A drop on empty editor space appends the token to the end.
        If Not [to].InToken AndAlso [to].InEditorRect Then
            sourceCollection.Add(hit.Token.Value.ToString)
        End If

        ' Inserts a dropped token into sourceEdit
        ' if the target hit is placed on a token in sourceEdit.
        If [to].InToken Then
            ' A drop onto a token inserts before that token. Example: for [A,B,C], dragging A onto
            ' C first removes A, giving [B,C]. IndexOf(C) is then 1, and the insert gives [B,A,C].
            sourceCollection.Insert(sourceCollection.IndexOf([to].Token.Value), hit.Token.Value.ToString)
        End If

        ' Diagnosis names are recomputed after every completed drop so they follow the new token
        ' order.
        UpdateDiagnosisNames()

    End Sub

    Private Sub tknDxCodes_SelectedItemsChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles tknDxCodes.SelectedItemsChanged
        UpdateDiagnosisNames()

        ' Any selection change also re-evaluates whether saving is allowed.
        cmdSave.Enabled = blnCanSave
    End Sub


    Private Sub tknDxCodes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tknDxCodes.KeyDown
        ' F3 toggles the checked state of the second custom header button of lcgDiagnosisCodes.
        If e.KeyCode = Keys.F3 Then
            Dim btnSearchDesc As DevExpress.XtraEditors.ButtonPanel.IBaseButton = lcgDiagnosisCodes.CustomHeaderButtons.Item(1)
            If btnSearchDesc.IsChecked = True Then
                btnSearchDesc.Properties.Checked = False
            Else
                btnSearchDesc.Properties.Checked = True
            End If
        ElseIf e.KeyCode = Keys.Insert Then
            ' Insert opens the diagnosis code form non-modally, as an MDI child of frmMain2.
            Dim f As New frmDiagnosisCodes
            f.MdiParent = frmMain2
            f.Show()
        End If
    End Sub

    Private Sub lcgDiagnosisCodes_CustomButtonChecked(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgDiagnosisCodes.CustomButtonChecked
        ' With "Search Description" checked, the token popup matches text anywhere in an item.
        If e.Button.Properties.Caption = "Search Description" Then tknDxCodes.Properties.PopupFilterMode = DevExpress.XtraEditors.TokenEditPopupFilterMode.Contains
    End Sub

    Private Sub lcgDiagnosisCodes_CustomButtonUnchecked(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgDiagnosisCodes.CustomButtonUnchecked
        ' Unchecking it restores prefix matching.
        If e.Button.Properties.Caption = "Search Description" Then tknDxCodes.Properties.PopupFilterMode = DevExpress.XtraEditors.TokenEditPopupFilterMode.StartWith
    End Sub

    Private Sub lcgDiagnosisCodes_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgDiagnosisCodes.CustomButtonClick
        If e.Button.Properties.GroupIndex = 0 Then

        End If
    End Sub

    Private Sub frmBilling_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+Down and Ctrl+Up move one layout group forward or back through
        ' clsLayoutGroupNavigator.
        If e.Control AndAlso e.KeyCode = Keys.Down Then
            clsLayoutGroupNavigator.Navigate(layoutcontrolMain, 1)
        ElseIf e.Control AndAlso e.KeyCode = Keys.Up Then
            clsLayoutGroupNavigator.Navigate(layoutcontrolMain, -1)
        ElseIf e.Control And e.KeyCode = Keys.D Then
            If viewDetails.GetFocusedRow IsNot Nothing Then
                Dim sTransactionCode As String = riTransactionCodeLookupEdit.GetDisplayText(viewDetails.GetFocusedRowCellValue("TRANSACTION_CODE"))
                ' Ctrl+D asks before deleting the focused detail row. DefaultButton3 makes Cancel
                ' the default, so pressing Enter does not delete.
                If MsgBox("Are you sure wish to delete the row with Transaction Code: " & sTransactionCode & "?", MsgBoxStyle.DefaultButton3 + MsgBoxStyle.YesNoCancel, "Delete Row?") = MsgBoxResult.Yes Then
                    ' Only rows with a numeric UID above -1 are deleted from BILLING_DETAIL. Other
                    ' rows are only removed from the grid.
                    If IsNumeric(viewDetails.GetFocusedRowCellValue("UID")) Then
                        If viewDetails.GetFocusedRowCellValue("UID") > -1 Then
                            Using cmdLocal As New SqlClient.SqlCommand("DELETE FROM BILLING_DETAIL WHERE UID=@UID", cnLocal)
                                cmdLocal.Parameters.AddWithValue("@UID", viewDetails.GetFocusedRowCellValue("UID"))
                                Try
                                    cmdLocal.ExecuteNonQuery()

                                Catch ex As Exception
                                    ' A database error is shown, but the row is still removed from
                                    ' the view below.
                                    MsgBox(ex.Message)
                                End Try
                            End Using
                        End If
                    End If
                    ' The grid row is deleted whenever the user confirmed, whatever the database
                    ' outcome.
                    viewDetails.DeleteRow(viewDetails.FocusedRowHandle)

                End If
            End If

        ElseIf e.KeyCode = Keys.Home Then
            ' Home jumps to the charges grid. Handled stops the key from being processed further.
            tabsDetails.SelectedTabPage = lcgChargesAndPayments
            gridDetails.Focus()
            e.Handled = True
        ElseIf e.KeyCode = Keys.F2 Then
            ' F2 uses the same guard as the Save button, so the shortcut cannot save when the
            ' button is disabled.
            If cmdSave.Enabled = True Then SaveBill()
        ElseIf e.KeyCode = Keys.F4 Then
            ' F4 toggles ckMoreDetails.
            If ckMoreDetails.Checked = True Then
                ckMoreDetails.Checked = False
            Else
                ckMoreDetails.Checked = True
            End If
            e.Handled = True
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 reapplies the grid layout. When sCurrentGridType is "C" it uses a payment layout,
            ' otherwise a charge layout. It takes the custom layout when the matching layout UID
            ' is above -1 and the default layout otherwise.
            If sCurrentGridType = "C" Then
                If iPayDetailGridLayoutUID > -1 Then
                    SetGridToCustomPaymentLayout()
                Else
                    SetGridToDefaultPaymentLayout()
                End If

            Else
                If iChgDetailGridLayoutUID > -1 Then
                    SetGridToCustomChargeLayout()
                Else
                    SetGridToDefaultChargeLayout()
                End If
            End If
        ElseIf e.KeyCode = Keys.F6 Then
            ' F6 toggles ckHidePayments.
            If ckHidePayments.Checked = True Then
                ckHidePayments.Checked = False
            Else
                ckHidePayments.Checked = True
            End If
        ElseIf e.KeyCode = Keys.F8 Then

            ' F8 cycles the four tabs in a fixed order by page name, wrapping from billing history
            ' back to charges, and focuses a control on the new tab. Any other page name does
            ' nothing.
            Select Case tabsDetails.SelectedTabPage.Name
                Case "lcgChargesAndPayments"
                    tabsDetails.SelectedTabPage = lcgInsurances
                    viewDetails.Focus()
                    Exit Select
                Case "lcgInsurances"
                    tabsDetails.SelectedTabPage = lcgBillOptions
                    lupPrimaryInsurance.Focus()
                    Exit Select
                Case "lcgBillOptions"
                    tabsDetails.SelectedTabPage = lcgBillingHistory
                    flxClaimDates.Focus()
                    Exit Select
                Case "lcgBillingHistory"
                    tabsDetails.SelectedTabPage = lcgChargesAndPayments
                    viewHx.Focus()
                    Exit Select

            End Select
        ElseIf e.KeyCode = Keys.Escape Then

            ' Escape closes only when saving is disabled and no lookup popup is open. This way,
            ' closing a dropdown does not also close the form.
            If Not cmdSave.Enabled = True Then
                If IsAnyLookupPopupOpen() = False Then Me.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, starting from the form when no container is given, and
    ''' returns True at the first open popup. It checks phxLookupEdit controls and any LookUpEdit
    ''' that is the active in-place editor of a GridView-derived view inside a GridControl.
    ''' </summary>
    Private Function IsAnyLookupPopupOpen(Optional ByVal container As Control = Nothing) As Boolean
        If container Is Nothing Then container = Me
        For Each ctrl As Control In container.Controls
            Dim lookupEdit As phxLookupEdit = TryCast(ctrl, phxLookupEdit)

            If lookupEdit IsNot Nothing AndAlso lookupEdit.IsPopupOpen Then
                Return True
            End If
            Dim gridControl As DevExpress.XtraGrid.GridControl = TryCast(ctrl, Global.DevExpress.XtraGrid.GridControl)
            If gridControl IsNot Nothing Then
                ' Grid or BandedGrid views
                For Each vwBase As DevExpress.XtraGrid.Views.Base.BaseView In gridControl.Views
                    Dim gridview As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(vwBase, DevExpress.XtraGrid.Views.Grid.GridView)
                    If gridview IsNot Nothing Then
                        If gridview.ActiveEditor IsNot Nothing Then
                            Dim inplaceedit As DevExpress.XtraEditors.LookUpEdit = TryCast(gridview.ActiveEditor, DevExpress.XtraEditors.LookUpEdit)
                            If inplaceedit IsNot Nothing AndAlso inplaceedit.IsPopupOpen Then
                                Return True
                            End If
                        End If
                    End If
                Next
            End If
            ' Recurses so that controls nested in panels and layout groups are also checked.
            If ctrl.Controls.Count > 0 Then
                If IsAnyLookupPopupOpen(ctrl) Then Return True
            End If
        Next

        Return False
    End Function

    Private Sub layoutControlMain_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles layoutcontrolMain.PreviewKeyDown
        ' Marking Down as an input key lets the layout control handle it itself instead of
        ' treating it as focus navigation.
        If e.KeyCode = Keys.Down Then e.IsInputKey = True
    End Sub

    Private Sub frmBilling_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown

    End Sub

End Class
