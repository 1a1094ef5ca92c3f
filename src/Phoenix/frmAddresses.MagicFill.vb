' Looks up healthcare providers by NPI, name and location and copies a chosen match into this
' address form's fields. Perform_MagicFill passes the current field values to SearchNPI. One
' result fills the fields directly. Several results are bound to a grid in splitNPISearch, where
' cmdUseSelectedNPI_Click copies the picked row using the same field mapping. Both paths end by
' deriving a QCode from the filled names through GenerateQCode, which checks candidates against
' tblAddress. SeeIfWeShouldEnableMagicFill controls when cmdMagicFill is available, and the
' splitter handler keeps the results panel shut until code opens it.
Partial Public Class frmAddresses
    Inherits System.Windows.Forms.Form

    Private Sub txtID2_EditValueChanged(sender As Object, e As EventArgs) Handles txtID2.EditValueChanged
        ' Each edit re-applies blnCanSave, so the save button follows that flag rather than the
        ' edit itself.
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cmdCancelNPI_Click(sender As Object, e As EventArgs) Handles cmdCancelNPI.Click
        splitNPISearch.Collapsed = True
    End Sub

    Private Sub cmdMagicFill_Click(sender As Object, e As EventArgs) Handles cmdMagicFill.Click
        Perform_MagicFill()
    End Sub

    Private Sub Perform_MagicFill()
        Dim tblResults As New DataTable("RESULTS")
        tblResults = SearchNPI(txtNPI.Text, txtFirstName.Text, txtLastName.Text, txtFullName.Text, txtCity.Text, txtState.Text, txtZip.Text)
        ' The search is always sent with every field, whatever the user has typed so far. The
        ' result count picks the branch: one row fills the form, several open the picker grid, and
        ' none shows a message.
        If tblResults.Rows.Count = 1 Then
            txtFirstName.EditValue = Convert.ToString(tblResults.Rows(0)("FirstName"))
            txtLastName.EditValue = Convert.ToString(tblResults.Rows(0)("LastName"))
            If Convert.ToString(tblResults.Rows(0)("OrganizationName")) = "" Then
                ' Individuals have no OrganizationName, so the full name is built as "First Last,
                ' Credential", for example "Jane Doe, MD". An empty credential still leaves the
                ' trailing ", ".
                txtFullName.EditValue = Convert.ToString(tblResults.Rows(0)("FirstName")) & " " & Convert.ToString(tblResults.Rows(0)("LastName")) & ", " & Convert.ToString(tblResults.Rows(0)("Credential"))
            Else
                txtFullName.EditValue = Convert.ToString(tblResults.Rows(0)("OrganizationName"))
            End If
            txtAddress1.EditValue = Convert.ToString(tblResults.Rows(0)("Address1"))
            txtAddress2.EditValue = Convert.ToString(tblResults.Rows(0)("Address2"))
            txtCity.EditValue = Convert.ToString(tblResults.Rows(0)("City"))
            txtState.EditValue = Convert.ToString(tblResults.Rows(0)("State"))
            txtZip.EditValue = Convert.ToString(tblResults.Rows(0)("PostalCode"))
            txtNPI.EditValue = Convert.ToString(tblResults.Rows(0)("NPI"))
            txtTaxonomy.EditValue = Convert.ToString(tblResults.Rows(0)("PrimaryTaxonomy"))
            txtPhone.Text = RemoveNonNumeric(Convert.ToString(tblResults.Rows(0)("Phone")))
            txtFax.Text = RemoveNonNumeric(Convert.ToString(tblResults.Rows(0)("Fax")))
            ' This must run after the name fields are set above, because it reads them back.
            txtQCode.Text = GenerateQCode(txtLastName.EditValue, txtFirstName.EditValue)
            splitNPISearch.Collapsed = True
        ElseIf tblResults.Rows.Count > 1 Then
            GridNPISearch.DataSource = tblResults
            viewNPISearch.BestFitColumns()
            splitNPISearch.Collapsed = False
        ElseIf tblResults.Rows.Count = 0 Then
            MsgBox("No Providers were found in the NPI database that matched that search.")
        End If
    End Sub

    Private Function GenerateQCode(sLastName As String, sFirstName As String) As String
        Dim sNumber As String
        Dim sLetter2 As String
        Dim sLetter1 As String
        Dim iLoop As Integer
        Dim iNumber As Integer
        ' Stays "" if every candidate in both loops is already taken.
        GenerateQCode = ""
        iLoop = 1
        sNumber = ""
        'check 2 letters
        For iLoop = 1 To 10
            If iLoop > sFirstName.Length Then
                sLetter1 = sFirstName
            Else
                sLetter1 = sFirstName.Substring(0, iLoop)
            End If
            If iLoop > sLastName.Length Then
                sLetter2 = sLastName
            Else
                sLetter2 = sLastName.Substring(0, iLoop)
            End If
            sNumber = sLetter1 & sLetter2
            ' Single quotes are doubled so that names like O'Brien do not break the
            ' DataTable.Select filter literal.
            Dim rows() As DataRow = tblAddress.Select("QCODE='" & sNumber.Replace("'", "''") & "'")
            If rows.Length = 0 Then
                Return sNumber
            End If
        Next

        'check 2 letter with a number
        For iLoop = 1 To 8
            If iLoop > sFirstName.Length Then
                sLetter1 = sFirstName
            Else
                sLetter1 = sFirstName.Substring(0, iLoop)
            End If
            If iLoop > sLastName.Length Then
                sLetter2 = sLastName
            Else
                sLetter2 = sLastName.Substring(0, iLoop)
            End If
            For iNumber = 1 To 999
                sNumber = CStr(iNumber)
                sNumber = sLetter1 & sLetter2 & sNumber
                Dim rows() As DataRow = tblAddress.Select("QCODE='" & sNumber.Replace("'", "''") & "'")
                If rows.Length = 0 Then
                    Return sNumber
                End If
            Next
        Next
    End Function

    Private Sub cmdUseSelectedNPI_Click(sender As Object, e As EventArgs) Handles cmdUseSelectedNPI.Click
        Dim iView As Integer

        If viewNPISearch.SelectedRowsCount > 0 Then
            ' Every selected row is copied in turn into the same fields, so with several rows
            ' selected the last one wins, including its QCode.
            For Each iRowToLook As Integer In viewNPISearch.GetSelectedRows
                ' Negative row handles do not refer to data rows and are skipped.
                If iRowToLook >= 0 Then
                    iView = iRowToLook
                    viewNPISearch.GetRowCellValue(iView, "")
                    txtFirstName.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(iView, "FirstName"))
                    txtLastName.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(iView, "LastName"))
                    If Convert.ToString(viewNPISearch.GetRowCellValue(iView, "OrganizationName")) = "" Then
                        txtFullName.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(iView, "FirstName")) & " " & Convert.ToString(viewNPISearch.GetRowCellValue(iView, "LastName")) & ", " & Convert.ToString(viewNPISearch.GetRowCellValue(iView, "Credential"))
                    Else
                        txtFullName.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(iView, "OrganizationName"))
                    End If

                    txtAddress1.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(iView, "Address1"))
                    txtAddress2.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(iView, "Address2"))
                    txtCity.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(iView, "City"))
                    txtState.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(iView, "State"))
                    txtZip.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(iView, "PostalCode"))
                    txtNPI.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(iView, "NPI"))
                    txtTaxonomy.EditValue = Convert.ToString(viewNPISearch.GetRowCellValue(iView, "PrimaryTaxonomy"))
                    txtPhone.Text = RemoveNonNumeric(Convert.ToString(viewNPISearch.GetRowCellValue(iView, "Phone")))
                    txtFax.Text = RemoveNonNumeric(Convert.ToString(viewNPISearch.GetRowCellValue(iView, "Fax")))
                    txtQCode.Text = GenerateQCode(txtLastName.EditValue, txtFirstName.EditValue)
                End If
            Next
            ' The panel closes only when something was selected. With no selection, the click does
            ' nothing.
            splitNPISearch.Collapsed = True
        End If

    End Sub

    Private Sub SeeIfWeShouldEnableMagicFill()
        Dim iEmptyCount As New Integer
        ' This runs only for a record whose iAddressUID is -1. For any other record, the button's
        ' state is left as it was.
        If iAddressUID = -1 Then
            iEmptyCount = 0

            ' Despite its name, iEmptyCount counts fields that are not blank. Phone, fax and
            ' taxonomy are not counted.
            If String.IsNullOrWhiteSpace(txtAddress1.Text) = False Then
                iEmptyCount = iEmptyCount + 1
            End If
            If String.IsNullOrWhiteSpace(txtAddress2.Text) = False Then
                iEmptyCount = iEmptyCount + 1
            End If
            If String.IsNullOrWhiteSpace(txtCity.Text) = False Then
                iEmptyCount = iEmptyCount + 1
            End If
            If String.IsNullOrWhiteSpace(txtFirstName.Text) = False Then
                iEmptyCount = iEmptyCount + 1
            End If
            If String.IsNullOrWhiteSpace(txtFullName.Text) = False Then
                iEmptyCount = iEmptyCount + 1
            End If
            If String.IsNullOrWhiteSpace(txtLastName.Text) = False Then
                iEmptyCount = iEmptyCount + 1
            End If
            If String.IsNullOrWhiteSpace(txtNPI.Text) = False Then
                iEmptyCount = iEmptyCount + 1
            End If

            If String.IsNullOrWhiteSpace(txtState.Text) = False Then
                iEmptyCount = iEmptyCount + 1
            End If

            If String.IsNullOrWhiteSpace(txtZip.Text) = False Then
                iEmptyCount = iEmptyCount + 1
            End If

            ' At least two filled fields are needed. For example, NPI plus zip gives 2 and enables
            ' the button, while a lone NPI gives 1 and disables it.
            If iEmptyCount > 1 Then
                cmdMagicFill.Enabled = True
            Else
                cmdMagicFill.Enabled = False
            End If
        End If

    End Sub

    Private Sub splitNPISearch_SplitterMoving(sender As Object, e As DevExpress.XtraEditors.SplitMovingEventArgs) Handles splitNPISearch.SplitterMoving
        ' Cancelling the drag stops the user from dragging the collapsed results panel open. It
        ' opens only when Perform_MagicFill finds several matches.
        If splitNPISearch.Collapsed Then
            e.Cancel = True
        End If
    End Sub
End Class
