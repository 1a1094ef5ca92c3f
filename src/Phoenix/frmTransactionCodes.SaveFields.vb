' Saves the transaction code on this form to the Transaction_Code table, as a new record or as an
' edit to an existing one. Checks run in a fixed order: the quick-code text, the description, the
' open connection, then a query for a duplicate quick code, and any failure exits before anything
' is written. A negative iCodeUID selects the new-record path, which fills a new DataRow in
' tblTransCodes. Otherwise each column is passed to UpdateTransactionCodeField by name. Both paths
' then send changes through daTransCode, write an audit entry and call SaveCustomFields. The form
' then either closes, refreshing any open billing forms on a quick add, or stays open with Save
' disabled.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Partial Public Class frmTransactionCodes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every failed check ends with Exit Sub before tblTransCodes or the database is touched, so a
    ''' rejected save leaves no partial changes behind.
    ''' </summary>
    Private Sub SaveFields()
        ' InStr returns the 1-based position of the apostrophe, or 0 when there is none, so an
        ' apostrophe anywhere in the quick code rejects the save.
        If InStr(1, lupQCODE.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", , "Invalid Character in Quick-Code") : Exit Sub
        ElseIf lupQCODE.Text = "" And iCodeUID < 0 Then
            MsgBox("Please enter a Quick Code'", , "Missing Quick Code") : Exit Sub
        End If

        ' The description is required on both the new and the edit path.
        If txtDescription.Text = "" Then
            MsgBox("We Cannot Save this Transaction Code without at least a name.", , "Save Failed") : Exit Sub
        End If

        ' The queries below need an open connection, and their Catch blocks handle only
        ' SqlException, so a closed connection is stopped here with a message.
        If cnLocal.State <> ConnectionState.Open Then
            MsgBox("The connection to the database has been lost. Please move to a better location or plug into a wired network to continue saving")
            Exit Sub
        End If

        Dim sSQLChk As String
        ' For a new record, any existing row with the same QCODE is a conflict.
        If iCodeUID < 0 Then
            sSQLChk = "SELECT QCODE, DESCRIPTION FROM Transaction_Code WHERE QCODE=@QCODE"
            Using cmdChk As SqlCommand = New SqlCommand(sSQLChk, cnLocal)
                ' The quick code is bound as a parameter value rather than joined into the SQL
                ' text.
                cmdChk.Parameters.AddWithValue("@QCODE", lupQCODE.Text)
                Try
                    Using readChk As SqlDataReader = cmdChk.ExecuteReader()
                        ' Only the first matching row is read, and its DESCRIPTION is named in the
                        ' message; any further matches are not reported.
                        If readChk.HasRows Then
                            readChk.Read()
                            MsgBox("The Quick-Code '" & lupQCODE.Text & "' has already been used to describe Transaction Code '" & readChk("DESCRIPTION").ToString & " . Please select a unique Quick-Code", , "Quick-Code must be Unique")
                            readChk.Close() : Exit Sub
                        End If
                        readChk.Close()
                    End Using
                Catch ex As SqlException
                    ' A database error shows its message and abandons the save before any write.
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
        Else
            ' For an edit, the record's own UID is excluded, so keeping its current quick code is
            ' not a conflict. Example: while editing UID 12 with quick code OV, the save fails
            ' only if a row with another UID also has OV.
            sSQLChk = "SELECT * FROM Transaction_Code WHERE QCODE=@QCODE AND UID <> " & iCodeUID
            Using cmdChk As SqlCommand = New SqlCommand(sSQLChk, cnLocal)
                cmdChk.Parameters.AddWithValue("@QCODE", lupQCODE.Text)
                Try
                    Using readChk As SqlDataReader = cmdChk.ExecuteReader()
                        If readChk.HasRows Then
                            readChk.Read()
                            MsgBox("The Quick-Code '" & lupQCODE.Text & "' has already been used to describe Transaction Code '" & readChk("DESCRIPTION").ToString & " . Please select a unique Quick-Code", , "Quick-Code must be Unique")
                            readChk.Close() : Exit Sub
                        End If
                        readChk.Close()
                    End Using
                Catch ex As SqlException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
        End If
        'All Checks Passed - add record
        If iCodeUID < 0 Then
            'New Record
            Dim rowCurr As DataRow = tblTransCodes.NewRow
            ' New record: every column is set on the detached row before it is added to the table.
            rowCurr.Item("QCODE") = lupQCODE.Text
            rowCurr.Item("Description") = txtDescription.Text
            rowCurr.Item("Send_Description") = ckSendDescription.Checked

            ' The combo's index picks a one-character CODE_TYPE, for example index 0 gives C and
            ' index 5 gives 2. An index outside 0 to 16, such as -1 with nothing selected, matches
            ' no case, and the column keeps the row's default.
            Select Case cboCodeType.SelectedIndex
                Case 0 : rowCurr.Item("CODE_TYPE") = "C"
                Case 1 : rowCurr.Item("CODE_TYPE") = "1"
                Case 2 : rowCurr.Item("CODE_TYPE") = "P"
                Case 3 : rowCurr.Item("CODE_TYPE") = "H"
                Case 4 : rowCurr.Item("CODE_TYPE") = "A"
                Case 5 : rowCurr.Item("CODE_TYPE") = "2"
                Case 6 : rowCurr.Item("CODE_TYPE") = "I"
                Case 7 : rowCurr.Item("CODE_TYPE") = "3"
                Case 8 : rowCurr.Item("CODE_TYPE") = "4"
                Case 9 : rowCurr.Item("CODE_TYPE") = "5"
                Case 10 : rowCurr.Item("CODE_TYPE") = "6"
                Case 11 : rowCurr.Item("CODE_TYPE") = "B"
                Case 12 : rowCurr.Item("CODE_TYPE") = "V"
                Case 13 : rowCurr.Item("CODE_TYPE") = "R"
                Case 14 : rowCurr.Item("CODE_TYPE") = "T"
                Case 15 : rowCurr.Item("CODE_TYPE") = "X"
                Case 16 : rowCurr.Item("CODE_TYPE") = "N"
            End Select

            ' Payment_Type stores the combo's index, not its text.
            rowCurr.Item("Payment_Type") = cboPaymentType.SelectedIndex
            ' A category with no numeric value, for example when nothing is chosen, is stored as
            ' -1; the same applies to the other two categories.
            If IsNumeric(lupCodeCat1.EditValue) Then
                rowCurr.Item("Category1") = lupCodeCat1.EditValue
            Else
                rowCurr.Item("Category1") = -1
            End If
            If IsNumeric(lupCodeCat2.EditValue) Then
                rowCurr.Item("Category2") = lupCodeCat2.EditValue
            Else
                rowCurr.Item("Category2") = -1
            End If
            If IsNumeric(lupCodeCat3.EditValue) Then
                rowCurr.Item("Category3") = lupCodeCat3.EditValue
            Else
                rowCurr.Item("Category3") = -1
            End If
            ' POS takes the lookup's EditValue as is, without the numeric check used for the
            ' categories.
            rowCurr.Item("POS") = lupPOS.EditValue
            ' ToArgb packs the chosen colour into a single Integer.
            rowCurr.Item("Appt_Back_Color") = cpeApptBack.Color.ToArgb

            ' The duration is stored in minutes. Example: 2 hours and 15 minutes give 2*60+15 =
            ' 135, and 0 hours with 45 minutes give 45.
            If spinApptHours.EditValue > 0 Then
                rowCurr.Item("Appt_Duration") = (spinApptHours.EditValue * 60) + spinApptMinutes.EditValue
            Else
                rowCurr.Item("Appt_Duration") = spinApptMinutes.EditValue
            End If

            rowCurr.Item("CLIA") = ckSendClia.Checked
            rowCurr.Item("Taxable") = ckTaxable.Checked

            ' On this path the two Include flags are stored as 0 or 1; the edit path passes the
            ' Boolean Checked value instead.
            If ckIncludeOnCMS.Checked = False Then
                rowCurr.Item("Include_On_CMS") = 0
            Else
                rowCurr.Item("Include_On_CMS") = 1
            End If

            If ckIncludeOnUB04.Checked = False Then
                rowCurr.Item("Include_On_UB04") = 0
            Else
                rowCurr.Item("Include_On_UB04") = 1
            End If

            rowCurr.Item("Charge_Patient_Only") = ckChargePatientOnly.Checked
            ' Prices, stock counts and the reorder point fall back to 0 when the editor holds
            ' nothing numeric.
            If IsNumeric(txtRetailPrice.EditValue) Then
                rowCurr.Item("Retail") = txtRetailPrice.EditValue
            Else
                rowCurr.Item("Retail") = 0
            End If

            If IsNumeric(txtWholesalePrice.EditValue) Then
                rowCurr.Item("Wholesale") = txtWholesalePrice.EditValue
            Else
                rowCurr.Item("Wholesale") = 0
            End If

            If IsNumeric(txtQOH.EditValue) Then
                rowCurr.Item("On_Hand") = txtQOH.EditValue
            Else
                rowCurr.Item("On_Hand") = 0
            End If

            If IsNumeric(txtReorderPoint.EditValue) Then
                rowCurr.Item("Re_Order") = txtReorderPoint.EditValue
            Else
                rowCurr.Item("Re_Order") = 0
            End If
            rowCurr.Item("Inventory_Remind") = ckWarnReorder.Checked

            ' The CPT, modifier and revenue code text is copied as typed, and empty text is
            ' allowed.
            rowCurr.Item("CPT") = txtDefaultCPT.Text
            rowCurr.Item("M1") = txtM1.Text
            rowCurr.Item("M2") = txtM2.Text
            rowCurr.Item("M3") = txtM3.Text
            rowCurr.Item("M4") = txtM4.Text
            rowCurr.Item("Revenue_Code") = txtRevenueCode.Text

            ' The charge and expected amounts are tested on EditValue here, while the edit path
            ' tests the editor's Text.
            If IsNumeric(txtDefaultCharge.EditValue) Then
                rowCurr.Item("CHARGE") = txtDefaultCharge.EditValue
            Else
                rowCurr.Item("CHARGE") = 0
            End If
            If IsNumeric(txtExpected.EditValue) Then
                rowCurr.Item("EXPECTED") = txtExpected.EditValue
            Else
                rowCurr.Item("EXPECTED") = 0
            End If

            rowCurr.Item("Inactive") = chkInactive.Checked
            rowCurr.Item("Recall") = ckAutoRecall.Checked
            ' Recall_Amount comes from the spin editor's value, and Recall_Interval from the units
            ' combo's index.
            rowCurr.Item("Recall_Amount") = spinAutoRecallCount.Value
            rowCurr.Item("Recall_Interval") = cboAutoRecallUnits.SelectedIndex
            rowCurr.Item("NDCCode") = txtNDC.Text
            ' The NDC unit count is tested and stored from Text, with 0 when the text is not
            ' numeric.
            If IsNumeric(txtNDCUnits.Text) Then
                rowCurr.Item("NDCUnitCount") = txtNDCUnits.Text
            Else
                rowCurr.Item("NDCUnitCount") = 0
            End If
            rowCurr.Item("NDCUnitMeasurement") = cboNDCUnitType.SelectedIndex
            ' A non-numeric warning code is stored as -1.
            If IsNumeric(lupWarningCode.EditValue) Then
                rowCurr.Item("Warning_Code") = lupWarningCode.EditValue
            Else
                rowCurr.Item("Warning_Code") = -1
            End If

            ' The row must be in tblTransCodes before daTransCode.Update, which sends the table's
            ' pending changes to the database.
            tblTransCodes.Rows.Add(rowCurr)
            daTransCode.Update(tblTransCodes)
            ' UID is read from the row after Update, so it must be filled in by then;
            ' Convert.ToInt32 throws on DBNull. Setting iCodeUID puts the form in edit mode, so a
            ' later save takes the update path, and SaveCustomFields and the billing refresh below
            ' receive the new UID.
            iCodeUID = Convert.ToInt32(rowCurr.Item("UID"))
            ' iCurrentRow records where the new row sits in tblTransCodes.
            iCurrentRow = tblTransCodes.Rows.IndexOf(rowCurr)
            ' The audit action A marks an addition keyed by the new UID.
            AuditTrail("Transaction_Code", "A", "Transaction Code", iCodeUID, "ADDED Transaction Code " & txtDescription.Text, "", "", "")

        Else
            'Edit existing record
            UpdateTransactionCodeField("QCODE", lupQCODE.Text)
            ' Edit path: each column is passed by name with its value, and the single Update
            ' further down sends the changes.
            UpdateTransactionCodeField("Description", txtDescription.Text)
            UpdateTransactionCodeField("Send_Description", ckSendDescription.Checked)

            ' This uses the same index-to-letter table as the new-record path; an index outside 0
            ' to 16 makes no CODE_TYPE call, so the stored type stays as it was.
            Select Case cboCodeType.SelectedIndex

                Case 0 : UpdateTransactionCodeField("CODE_TYPE", "C")
                Case 1 : UpdateTransactionCodeField("CODE_TYPE", "1")
                Case 2 : UpdateTransactionCodeField("CODE_TYPE", "P")
                Case 3 : UpdateTransactionCodeField("CODE_TYPE", "H")
                Case 4 : UpdateTransactionCodeField("CODE_TYPE", "A")
                Case 5 : UpdateTransactionCodeField("CODE_TYPE", "2")
                Case 6 : UpdateTransactionCodeField("CODE_TYPE", "I")
                Case 7 : UpdateTransactionCodeField("CODE_TYPE", "3")
                Case 8 : UpdateTransactionCodeField("CODE_TYPE", "4")
                Case 9 : UpdateTransactionCodeField("CODE_TYPE", "5")
                Case 10 : UpdateTransactionCodeField("CODE_TYPE", "6")
                Case 11 : UpdateTransactionCodeField("CODE_TYPE", "B")
                Case 12 : UpdateTransactionCodeField("CODE_TYPE", "V")
                Case 13 : UpdateTransactionCodeField("CODE_TYPE", "R")
                Case 14 : UpdateTransactionCodeField("CODE_TYPE", "T")
                Case 15 : UpdateTransactionCodeField("CODE_TYPE", "X")
                Case 16 : UpdateTransactionCodeField("CODE_TYPE", "N")
            End Select

            UpdateTransactionCodeField("Payment_Type", cboPaymentType.SelectedIndex)

            ' As with a new record, a missing category is written as -1.
            If IsNumeric(lupCodeCat1.EditValue) Then
                UpdateTransactionCodeField("Category1", lupCodeCat1.EditValue)
            Else
                UpdateTransactionCodeField("Category1", -1)
            End If

            If IsNumeric(lupCodeCat2.EditValue) Then
                UpdateTransactionCodeField("Category2", lupCodeCat2.EditValue)
            Else
                UpdateTransactionCodeField("Category2", -1)
            End If

            If IsNumeric(lupCodeCat3.EditValue) Then
                UpdateTransactionCodeField("Category3", lupCodeCat3.EditValue)
            Else
                UpdateTransactionCodeField("Category3", -1)
            End If

            UpdateTransactionCodeField("POS", lupPOS.EditValue)

            UpdateTransactionCodeField("Appt_Back_Color", cpeApptBack.Color.ToArgb)

            ' The same minutes calculation as the new-record path, for example 1 hour and 30
            ' minutes give 90.
            If spinApptHours.EditValue > 0 Then
                UpdateTransactionCodeField("Appt_Duration", (spinApptHours.EditValue * 60) + spinApptMinutes.EditValue)
            Else
                UpdateTransactionCodeField("Appt_Duration", spinApptMinutes.EditValue)
            End If

            UpdateTransactionCodeField("CLIA", ckSendClia.Checked)
            UpdateTransactionCodeField("Taxable", ckTaxable.Checked)
            ' Here the Include flags are passed as Booleans rather than 0 or 1.
            UpdateTransactionCodeField("Include_On_CMS", ckIncludeOnCMS.Checked)
            UpdateTransactionCodeField("Include_On_UB04", ckIncludeOnUB04.Checked)
            UpdateTransactionCodeField("Charge_Patient_Only", ckChargePatientOnly.Checked)

            ' Non-numeric prices, stock and reorder values are written as 0, as on the new-record
            ' path.
            If IsNumeric(txtRetailPrice.EditValue) Then
                UpdateTransactionCodeField("Retail", txtRetailPrice.EditValue)
            Else
                UpdateTransactionCodeField("Retail", 0)
            End If

            If IsNumeric(txtWholesalePrice.EditValue) Then
                UpdateTransactionCodeField("Wholesale", txtWholesalePrice.EditValue)
            Else
                UpdateTransactionCodeField("Wholesale", 0)
            End If

            If IsNumeric(txtQOH.EditValue) Then
                UpdateTransactionCodeField("On_Hand", txtQOH.EditValue)
            Else
                UpdateTransactionCodeField("On_Hand", 0)
            End If

            If IsNumeric(txtReorderPoint.EditValue) Then
                UpdateTransactionCodeField("Re_Order", txtReorderPoint.EditValue)
            Else
                UpdateTransactionCodeField("Re_Order", 0)
            End If

            UpdateTransactionCodeField("Inventory_Remind", ckWarnReorder.Checked)
            UpdateTransactionCodeField("CPT", txtDefaultCPT.Text)
            UpdateTransactionCodeField("M1", txtM1.Text)
            UpdateTransactionCodeField("M2", txtM2.Text)
            UpdateTransactionCodeField("M3", txtM3.Text)
            UpdateTransactionCodeField("M4", txtM4.Text)
            UpdateTransactionCodeField("Revenue_Code", txtRevenueCode.Text)

            ' The test uses the editor's Text, but the value written is its EditValue.
            If IsNumeric(txtDefaultCharge.Text) Then
                UpdateTransactionCodeField("CHARGE", txtDefaultCharge.EditValue)
            Else
                UpdateTransactionCodeField("CHARGE", 0)
            End If

            If IsNumeric(txtExpected.Text) Then
                UpdateTransactionCodeField("EXPECTED", txtExpected.EditValue)
            Else
                UpdateTransactionCodeField("EXPECTED", 0)
            End If

            UpdateTransactionCodeField("Inactive", chkInactive.Checked)
            UpdateTransactionCodeField("Recall", ckAutoRecall.Checked)
            UpdateTransactionCodeField("Recall_Amount", spinAutoRecallCount.Value)
            UpdateTransactionCodeField("Recall_Interval", cboAutoRecallUnits.SelectedIndex)
            UpdateTransactionCodeField("NDCCode", txtNDC.Text)
            ' The NDC unit count is passed as text when numeric, otherwise as 0.
            If IsNumeric(txtNDCUnits.Text) Then
                UpdateTransactionCodeField("NDCUnitCount", txtNDCUnits.Text)
            Else
                UpdateTransactionCodeField("NDCUnitCount", 0)
            End If
            UpdateTransactionCodeField("NDCUnitMeasurement", cboNDCUnitType.SelectedIndex)
            ' Here EditValue is passed as is, with no numeric check and no -1 default.
            UpdateTransactionCodeField("Warning_Code", lupWarningCode.EditValue)
            ' One adapter update after all the field calls sends the edited values together.
            daTransCode.Update(tblTransCodes)
            ' The audit action E marks an edit, and sAuditDetails is passed as the detail text.
            AuditTrail("Transaction_Code", "E", "Transaction Code", iCodeUID, "EDITED Transaction Code " & txtDescription.Text, sAuditDetails, "", "")
        End If

        ' Custom fields are saved after either path, once iCodeUID holds the record's UID.
        SaveCustomFields()

        ' When the form was opened for a given code (iPassedInUID of 0 or more), it closes as soon
        ' as the save completes.
        If iPassedInUID > -1 Then
            Me.Close()
        ElseIf IsGridQuickAdd() Then
            'Find and update any billing windows already open
            For Each frmApp As Form In Application.OpenForms
                ' TryCast returns Nothing for any open form that is not a billing form, and those
                ' are skipped.
                Dim ufrmTmp As frmBilling = TryCast(frmApp, frmBilling)
                If ufrmTmp IsNot Nothing Then
                    ' The billing form that started the quick add reloads with the new UID and its
                    ' row handle; every other billing form reloads with -1, -1.
                    If frmApp Is frmPassedIn Then
                        ufrmTmp.LoadTransactionCodes(iCodeUID, iRowHandlePassedIn)
                    Else
                        ufrmTmp.LoadTransactionCodes(-1, -1)
                    End If
                End If
            Next
            Me.Close()

        Else
            ' When the form stays open, Save is disabled until something re-enables it.
            cmdSave.Enabled = False
        End If
    End Sub

End Class
