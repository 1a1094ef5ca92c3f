' Resets the billing form's entry controls, checks diagnosis pointer letters against the chosen
' diagnosis codes, finds the earliest service date in the detail grid, loads the patient's cases
' into the case lookup, and stores the detail grid's column layout in the database. The grid's
' column popup menu hides several built-in commands and adds a Rename item, and both renaming and
' any layout change end in SaveCustomColumnConfiguration. That routine writes the serialized
' layout to CUSTOM_GRIDS and links a newly inserted layout to the current user in USER_SETTINGS.
' It is gated by blnLoadingGrid and picks the charge or payment layout by sCurrentGridType. A
' layout UID field holding -1 means no saved row yet.
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False when the cell is Nothing or DBNull, and otherwise converts with CBool, so a
    ''' cell holding 1 gives True and 0 gives False.
    ''' </summary>
    Private Function SafeBool(view As GridView, row As Integer, fieldName As String) As Boolean
        Dim Value As Object = view.GetRowCellValue(row, fieldName)
        If Value Is Nothing OrElse IsDBNull(Value) Then
            Return False
        Else
            Return CBool(Value)
        End If
    End Function

    Private Sub ClearBillingFields(Optional blnAlsoClearPatient As Boolean = True)

        ' blnLoading stays True for the whole reset and is cleared only as the last step; layout
        ' is suspended and the layout control held in update mode so the many assignments below
        ' don't each force a relayout.
        blnLoading = True
        Me.SuspendLayout()
        layoutcontrolMain.BeginUpdate()

        ' Passing False keeps the selected patient while everything else is reset. Lookups are
        ' cleared with -1 and text editors with an empty string throughout.
        If blnAlsoClearPatient = True Then lupPatient.EditValue = -1
        lupCase.EditValue = -1
        txtBilling.EditValue = ""
        lupProvider.EditValue = -1
        lupFacility.EditValue = -1
        lupLocation.EditValue = -1
        lupBillingCat1.EditValue = ""
        lupBillingCat2.EditValue = ""
        ckBillPatient.Checked = False
        cboPrimaryStatus.EditValue = ""
        cboSecondaryStatus.EditValue = ""
        cboTertiaryStatus.EditValue = ""

        ' The diagnosis token editor is cleared with Nothing, while the spinal condition token
        ' editor further down is cleared with an empty string.
        tknDxCodes.EditValue = Nothing

        lupPrimaryInsurance.EditValue = -1
        ' iFeeSchedule is a form field rather than a control, reset here together with the primary
        ' insurance.
        iFeeSchedule = -1
        lupPrimaryInsType.EditValue = ""
        ' The auto-ready boxes are reset to checked for all three insurances, unlike the other
        ' check boxes, which are cleared.
        ckPrimaryAutoReady.Checked = True
        txtPrimaryID.EditValue = ""
        txtPrimaryGroupID.EditValue = ""
        txtPrimaryGroupName.EditValue = ""
        dtpPrimaryIssueDate.EditValue = ""
        dtpPrimaryExpiration.EditValue = ""
        ' SelectedIndex 0 picks the first list entry as a default, whereas the fields set to -1
        ' further down are left with no selection at all.
        cboPrimaryAcceptAssignment.SelectedIndex = 0
        txtPrimaryClaimNumber.EditValue = ""
        txtPrimaryAuth.EditValue = ""
        txtPrimaryCCN.EditValue = ""
        cboPrimarySubscriberRelationship.SelectedIndex = 0
        cboPrimarySubscriberIs.SelectedIndex = 0
        cboPrimaryClaimFrequency.SelectedIndex = 0
        lupPrimarySubscriberGuarantor.EditValue = -1
        lupPrimarySubscriberPatient.EditValue = -1

        lupSecondaryInsurance.EditValue = -1
        lupSecondaryInsType.EditValue = ""
        ckSecondaryAutoReady.Checked = True
        txtSecondaryID.EditValue = ""
        txtSecondaryGroupID.EditValue = ""
        txtSecondaryGroupName.EditValue = ""
        dtpSecondaryIssueDate.EditValue = ""
        dtpSecondaryExpiration.EditValue = ""
        cboSecondaryAcceptAssignment.SelectedIndex = 0
        txtSecondaryClaimNumber.EditValue = ""
        txtSecondaryAuth.EditValue = ""
        txtSecondaryCCN.EditValue = ""
        cboSecondarySubscriberRelationship.SelectedIndex = 0
        cboSecondarySubscriberIs.SelectedIndex = 0
        cboSecondaryClaimFrequency.SelectedIndex = 0
        lupSecondarySubscriberGuarantor.EditValue = -1
        lupSecondarySubscriberPatient.EditValue = -1
        lupMSPReason.EditValue = ""

        lupTertiaryInsurance.EditValue = -1
        lupTertiaryInsType.EditValue = ""
        ckTertiaryAutoReady.Checked = True
        txtTertiaryID.EditValue = ""
        txtTertiaryGroupID.EditValue = ""
        txtTertiaryGroupName.EditValue = ""
        dtpTertiaryIssueDate.EditValue = ""
        dtpTertiaryExpiration.EditValue = ""
        cboTertiaryAcceptAssignment.SelectedIndex = 0
        txtTertiaryClaimNumber.EditValue = ""
        txtTertiaryAuth.EditValue = ""
        txtTertiaryCCN.EditValue = ""
        cboTertiarySubscriberRelationship.SelectedIndex = 0
        cboTertiarySubscriberIs.SelectedIndex = 0
        cboTertiaryClaimFrequency.SelectedIndex = 0
        lupTertiarySubscriberGuarantor.EditValue = -1
        lupTertiarySubscriberPatient.EditValue = -1

        ' Claim dates are cleared unconditionally, while the detail table below is cleared only
        ' when it has rows.
        flxClaimDates.Rows.Clear()

        cboBenefitsAssignmentIndicator.SelectedIndex = 0
        cboReleaseOfInformationAuthorized.SelectedIndex = 0
        cboEPSDT.SelectedIndex = -1
        chkFamilyPlanning.Checked = False
        cboEmploymentStatus.SelectedIndex = -1
        cboStudentStatus.SelectedIndex = -1

        cboAccidentType.SelectedIndex = -1
        txtAccidentState.EditValue = ""
        cboSpecialProgramCode.SelectedIndex = -1
        udMonthsTreated.Value = 0
        cboReturnToWorkType.SelectedIndex = -1
        cboBirthWeightUnits.SelectedIndex = -1
        txtBirthWeight.EditValue = ""

        tknSpinalConditionCodes.EditValue = ""

        lupReferringProvider.EditValue = -1
        lupSupervisingProvider.EditValue = -1
        lupPCP.EditValue = -1
        lupOperatingProvider.EditValue = -1
        lupPurchasedServicesProvider.EditValue = -1
        lupOrderingProvider.EditValue = -1

        lupEmployer.EditValue = -1
        lupAttorney.EditValue = -1

        txtCharges.EditValue = ""
        txtPatientPayments.EditValue = ""
        txtPrimaryPayments.EditValue = ""
        txtSecondaryPayments.EditValue = ""
        txtTertiaryPayments.EditValue = ""
        txtAdjustments.EditValue = ""
        txtBillingBalance.EditValue = ""

        If tblDetails.Rows.Count > 0 Then tblDetails.Rows.Clear()

        ' Layout is resumed before the layout control's update ends, and the loading flag is
        ' cleared only after both.
        Me.ResumeLayout()
        layoutcontrolMain.EndUpdate()
        blnLoading = False

    End Sub

    ''' <summary>
    ''' Each letter A through L stands for positions 1 to 12 in the selected diagnosis codes and
    ''' requires at least that many codes. For example, "AC" with two codes selected passes A (2 ≥
    ''' 1) but fails C (needs 3), so the result is False. Any other character, including lowercase
    ''' letters and spaces, returns False. An empty string returns True because the loop never runs.
    ''' </summary>
    Private Function ValidateDxPointers(sDxPointers As String) As Boolean

        Dim iIdx As Integer

        For iIdx = 0 To sDxPointers.Length - 1

            Select Case sDxPointers.Substring(iIdx, 1)
                Case "A"
                    If tknDxCodes.SelectedItems.Count < 1 Then Return False
                Case "B"
                    If tknDxCodes.SelectedItems.Count < 2 Then Return False
                Case "C"
                    If tknDxCodes.SelectedItems.Count < 3 Then Return False
                Case "D"
                    If tknDxCodes.SelectedItems.Count < 4 Then Return False
                Case "E"
                    If tknDxCodes.SelectedItems.Count < 5 Then Return False
                Case "F"
                    If tknDxCodes.SelectedItems.Count < 6 Then Return False
                Case "G"
                    If tknDxCodes.SelectedItems.Count < 7 Then Return False
                Case "H"
                    If tknDxCodes.SelectedItems.Count < 8 Then Return False
                Case "I"
                    If tknDxCodes.SelectedItems.Count < 9 Then Return False
                Case "J"
                    If tknDxCodes.SelectedItems.Count < 10 Then Return False
                Case "K"
                    If tknDxCodes.SelectedItems.Count < 11 Then Return False
                Case "L"
                    If tknDxCodes.SelectedItems.Count < 12 Then Return False
                Case Else
                    Return False
            End Select

        Next

        Return True

    End Function

    Private Function GetEarliestDOS() As Date

        ' A date in 2300 acts as a sentinel: it is returned unchanged when no row holds a valid
        ' DOS_FROM, so callers must treat it as meaning no service date.
        Dim dtReturn As Date = "01/01/2300"

        If viewDetails.RowCount > 0 Then

            Dim row As Integer
            For row = 0 To viewDetails.RowCount - 1
                ' IsDate skips blank or DBNull cells. Among the remaining cells the smallest value
                ' wins, so rows dated in March and in February return the February date.
                If IsDate(viewDetails.GetRowCellValue(row, "DOS_FROM")) Then
                    If viewDetails.GetRowCellValue(row, "DOS_FROM") < dtReturn Then dtReturn = viewDetails.GetRowCellValue(row, "DOS_FROM")
                End If
            Next

        End If

        Return dtReturn

    End Function

    Public Sub FillCaseTable()

        ' Without a numeric patient value, the method returns before touching tblPatientCase, so
        ' the lookup keeps its previous data.
        If Not IsNumeric(lupPatient.EditValue) Then
            Exit Sub
        End If

        ' A fresh table on each call keeps cases of a previously chosen patient from carrying
        ' over.
        tblPatientCase = New DataTable

        ' Active cases sort first, then by QCODE, so the first row is an active case whenever one
        ' exists.
        Using cmdSelect As New SqlClient.SqlCommand("SELECT [QCODE],[CASE_DESCRIPTION],[CASE_DATE],[EXPIRATION], [PRIINSID], [PRIINSCLAIM], [UID] FROM [Patient_Case] WHERE [PTID] = @PTID ORDER BY ACTIVE DESC, QCODE", cnLocal)
            cmdSelect.Parameters.AddWithValue("@PTID", lupPatient.EditValue)
            Try
                Using drData As SqlClient.SqlDataReader = cmdSelect.ExecuteReader
                    tblPatientCase.Load(drData)
                End Using
            Catch ex As Exception
                ' On a query error the message is shown and the lookup is still bound to the new,
                ' possibly empty, table.
                MsgBox(ex.Message)
            End Try
        End Using

        With lupCase
            .Properties.DataSource = tblPatientCase
            .Properties.PopupWidth = 600
            .Properties.DisplayMember = ("QCODE")
            .Properties.ValueMember = ("UID")
            ' PopulateColumns builds the popup columns from the loaded table. UID is then hidden,
            ' though it remains the value member.
            .Properties.PopulateColumns()
            If .Properties.Columns("UID") IsNot Nothing Then .Properties.Columns("UID").Visible = False
            .SearchColumns = {"QCODE", "CASE_DESCRIPTION", "CASE_DATE", "EXPIRATION", "PRIINSID", "PRIINSCLAIM"}
        End With

        ' Selects the first case in sort order. With no cases, EditValue is left as it was.
        If tblPatientCase.Rows.Count > 0 Then lupCase.EditValue = tblPatientCase.Rows(0)("UID")

        'Check for warnings
        If CheckWarnings(lupPatient.EditValue, "B", lupCase.EditValue) = True Then
            ' Warnings are checked with the "B" code for the patient and the case just selected,
            ' and are shown in a modal dialog.
            Dim frmDisp As New frmDisplayWarning(lupPatient.EditValue, "B", lupCase.EditValue)
            frmDisp.ShowDialog()
        End If

    End Sub

    Private Sub AddMissingDetailColumns()

        Using cmdSelect As New SqlClient.SqlCommand("Select COLUMN_NAME from information_schema.columns where table_name = 'BILLING_DETAIL'", cnLocal)

            Try
                Using drData As SqlClient.SqlDataReader = cmdSelect.ExecuteReader
                    Do While drData.Read

                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    Private Sub viewDetails_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles viewDetails.PopupMenuShowing

        If e.MenuType = GridMenuType.Row Then
            'Row menu
            PopupMenuDetailGrid.Tag = e.HitInfo.RowHandle
            e.ShowCustomMenu(PopupMenuDetailGrid)
        ElseIf e.MenuType = GridMenuType.Column Then
            'Column menu
            Dim i As Integer

            For i = 0 To e.Menu.Items.Count - 1
                ' Items are matched by their caption text, so a menu whose captions differ from
                ' these strings keeps these commands visible.
                Select Case e.Menu.Items(i).Caption
                    Case "Group By This Column"
                        e.Menu.Items(i).Visible = False
                    Case "Sort Ascending"
                        e.Menu.Items(i).Visible = False
                    Case "Sort Descending"
                        e.Menu.Items(i).Visible = False
                    Case "Show Group By Box"
                        e.Menu.Items(i).Visible = False
                    Case "Show Find Panel"
                        e.Menu.Items(i).Visible = False
                    Case "Filter Mode"
                        e.Menu.Items(i).Visible = False

                End Select

            Next i

            ' When the menu opens without a column under the pointer, only the hiding above
            ' applies and no Rename item is added.
            If e.HitInfo.Column Is Nothing Then Exit Sub

            Dim dxItem As DevExpress.Utils.Menu.DXMenuItem = New DevExpress.Utils.Menu.DXMenuItem
            ' The column's absolute index is carried in the item's Tag and read back by
            ' mnuCaptionColumn_Click to find the column.
            dxItem.Tag = e.HitInfo.Column.AbsoluteIndex
            Dim sCaption As String

            ' Columns with an empty caption fall back to their field name for the menu text.
            If e.HitInfo.Column.Caption <> "" Then
                'Static Caption column…determine the column name here
                sCaption = e.HitInfo.Column.Caption
            Else
                'Dynamic Caption column…determine the column name here
                sCaption = e.HitInfo.Column.FieldName
            End If

            dxItem.Caption = "Rename: " + sCaption
            ' A new item and handler are created each time the menu opens, since the menu's items
            ' are rebuilt for every popup.
            AddHandler dxItem.Click, New EventHandler(AddressOf mnuCaptionColumn_Click)
            e.Menu.Items.Add(dxItem)

        End If

    End Sub

    Private Sub mnuCaptionColumn_Click(sender As System.Object, e As System.EventArgs)

        Dim dxItem As DevExpress.Utils.Menu.DXMenuItem = CType(sender, DevExpress.Utils.Menu.DXMenuItem)

        If IsNumeric(dxItem.Tag) Then
            Dim grdCol As DevExpress.XtraGrid.Columns.GridColumn

            ' Looks up the column by the absolute index stored in the Tag. The Nothing check below
            ' covers a lookup that yields no column.
            grdCol = viewDetails.Columns.Item(CInt(dxItem.Tag))

            If grdCol Is Nothing Then Exit Sub

            ' The current caption is offered as the default. Cancel or an emptied box returns an
            ' empty string, which leaves the caption unchanged, so a caption can't be blanked this
            ' way.
            Dim s As String = InputBox("Please enter a new name for this column.", "Rename Column", grdCol.Caption)

            If s <> "" Then
                grdCol.Caption = s
                ' The rename is saved at once rather than waiting for a layout event.
                SaveCustomColumnConfiguration()
            End If

        End If

    End Sub

    Private Sub viewDetails_Layout(sender As Object, e As EventArgs) Handles viewDetails.Layout

        ' Every layout change of the view is saved unless the grid is being loaded.
        ' SaveCustomColumnConfiguration checks the same flag itself, so the direct call from a
        ' rename is gated too.
        If blnLoadingGrid = False Then SaveCustomColumnConfiguration()

    End Sub

    Private Sub SaveCustomColumnConfiguration()

        If blnLoadingGrid = False Then

            Dim sSQL As String = ""
            ' The full view layout is serialized into this stream, and its bytes become the LAYOUT
            ' value for both the update and the insert paths.
            Dim ms As New System.IO.MemoryStream()

            'Save custom column configuration
            viewDetails.SaveLayoutToStream(ms, DevExpress.Utils.OptionsLayoutBase.FullLayout)

            ' "C" selects the charge grid layout. Any other value falls through to the payment
            ' grid branch.
            If sCurrentGridType = "C" Then

                ' A UID above -1 means a CUSTOM_GRIDS row already exists, so the layout is
                ' overwritten in place.
                If iChgDetailGridLayoutUID > -1 Then

                    'Update existing custom grid layout
                    Using cmdUpdate As New SqlClient.SqlCommand("UPDATE CUSTOM_GRIDS SET LAYOUT=@LAYOUT WHERE UID=@UID", cnLocal)
                        cmdUpdate.Parameters.AddWithValue("@LAYOUT", ms.ToArray)
                        cmdUpdate.Parameters.AddWithValue("@UID", iChgDetailGridLayoutUID)
                        Try
                            cmdUpdate.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using

                Else

                    'Create a new gridview layout for the user
                    Using cmdInsert As New SqlClient.SqlCommand("INSERT INTO [CUSTOM_GRIDS] ([AREA], [SELECTION], [LAYOUT]) " &
                                                "VALUES ('BILLING', 'CUSTOM_CHARGE_GRID', @LAYOUT); SELECT @@IDENTITY", cnLocal)
                        cmdInsert.Parameters.AddWithValue("@LAYOUT", ms.ToArray)
                        Try
                            ' The identity returned after the insert is kept in
                            ' iChgDetailGridLayoutUID, so later layout changes take the update
                            ' path. If the insert fails, the method exits before any user setting
                            ' is written.
                            iChgDetailGridLayoutUID = cmdInsert.ExecuteScalar
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Exit Sub
                        End Try
                    End Using

                    ' Deleting before inserting leaves one CUSTOM_CHARGE_GRID setting per user,
                    ' with INT_VALUE pointing at the new layout row. The user code is read from
                    ' frmMain2.lblCurrentUser.Text.
                    sSQL = "DELETE FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA='BILLING' AND SELECTION = 'CUSTOM_CHARGE_GRID';" & vbCrLf
                    sSQL &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES "
                    sSQL &= "(@USER,'BILLING','CUSTOM_CHARGE_GRID',@LAYOUTUID,'');" & vbCrLf
                    Using cmdInsert As New SqlClient.SqlCommand(sSQL, cnLocal)
                        cmdInsert.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
                        cmdInsert.Parameters.AddWithValue("@LAYOUTUID", iChgDetailGridLayoutUID)
                        Try
                            cmdInsert.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using
                End If


            Else ' Must be payment grid layout

                ' Mirrors the charge branch, using iPayDetailGridLayoutUID and the
                ' CUSTOM_PAYMENT_GRID selection.
                If iPayDetailGridLayoutUID > -1 Then

                    'Update existing custom grid layout
                    Using cmdUpdate As New SqlClient.SqlCommand("UPDATE CUSTOM_GRIDS SET LAYOUT=@LAYOUT WHERE UID=@UID", cnLocal)
                        cmdUpdate.Parameters.AddWithValue("@LAYOUT", ms.ToArray)
                        cmdUpdate.Parameters.AddWithValue("@UID", iPayDetailGridLayoutUID)
                        Try
                            cmdUpdate.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using

                Else

                    'Create a new gridview layout for the user
                    Using cmdInsert As New SqlClient.SqlCommand("INSERT INTO [CUSTOM_GRIDS] ([AREA], [SELECTION], [LAYOUT]) " &
                                                "VALUES ('BILLING', 'CUSTOM_PAYMENT_GRID', @LAYOUT); SELECT @@IDENTITY", cnLocal)
                        cmdInsert.Parameters.AddWithValue("@LAYOUT", ms.ToArray)
                        cmdInsert.Parameters.AddWithValue("@UID", iPayDetailGridLayoutUID)
                        Try
                            iPayDetailGridLayoutUID = cmdInsert.ExecuteScalar
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Exit Sub
                        End Try
                    End Using

                    ' The payment setting is replaced the same way, pointing the user at the
                    ' layout row just inserted.
                    sSQL = "DELETE FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA='BILLING' AND SELECTION = 'CUSTOM_PAYMENT_GRID';" & vbCrLf
                    sSQL &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES "
                    sSQL &= "(@USER,'BILLING','CUSTOM_PAYMENT_GRID',@LAYOUTUID,'');" & vbCrLf

                    Using cmdInsert As New SqlClient.SqlCommand(sSQL, cnLocal)
                        cmdInsert.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
                        cmdInsert.Parameters.AddWithValue("@LAYOUTUID", iPayDetailGridLayoutUID)
                        Try
                            cmdInsert.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using
                End If


            End If


        End If

    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click

        SaveBill()

    End Sub

    Private Sub cmdPrintPrimary_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrintPrimary.Click

        ' The three print buttons differ only in the first argument (1, 2 or 3, matching primary,
        ' secondary and tertiary). All of them pass -1 as the second argument.
        PrintClaim(1, -1)

    End Sub

    Private Sub cmdPrintSecondary_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrintSecondary.Click

        PrintClaim(2, -1)

    End Sub

    Private Sub cmdPrintTertiary_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrintTertiary.Click

        PrintClaim(3, -1)

    End Sub

End Class
