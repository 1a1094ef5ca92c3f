' Works out how an ERA remark code should be handled, and runs the editing, drawing and selection
' of the payment-detail grid for this form. Reason-code lookups query the shared cnLocal
' connection, which must already be open when they run. They check each candidate transaction code
' against the code lists held in the form's combo boxes. The grid handlers use the same combo
' lists to decide which amount column a transaction code feeds. They call BalanceBillings after
' edits and selection changes, and the blnLoading flag can suppress that call.
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports System.ComponentModel

Partial Public Class frmERAAutoPost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exception rows are checked first and general reason-code rows second, and each later source
    ''' fills only the actions still at -1. When the full code has no description and contains a
    ''' hyphen, a last lookup uses only the part after the final hyphen.
    ''' </summary>
    Private Function GetReasonCodeResponses(sRemarkCode As String, iParticipating As Integer, iAcceptAssignment As Integer, iPayType As Integer, sInsCat1 As String, sInsCat2 As String, sInsCat3 As String, sCLP02 As String, sSecondaryCode As String, sPrimaryCode As String) As List(Of String)
        ' A value of -1 means "not yet decided", and the later lookups test for it before filling
        ' anything in.
        Dim iAdjustmentAction As Integer = -1
        Dim iPaymentAction As Integer = -1
        Dim iPrintOnStatement As Integer = -1
        Dim sTransactionCode As String = ""
        Dim sAR As String = ""
        Dim sBCC As String = ""
        Dim sShortDesc As String = ""

        Dim sSQL As String = "Select * from ERA_REASON_EXCEPTIONS WHERE Remark_Code=@Remark_Code"
        ' In each exception row, -1 for the yes/no flags, 0 for payment type and '' for the
        ' category and insurance columns act as wildcards, so one row can match many claims.
        sSQL += " AND ([PARTICIPATING]=@PARTICIPATING OR [PARTICIPATING]=-1) AND ([ACCEPT_ASSIGNMENT]=@ACCEPT OR [ACCEPT_ASSIGNMENT]=-1)"
        sSQL += " AND ([PAYMENT_TYPE]=@PAYMENTTYPE OR [PAYMENT_TYPE]=0)"
        sSQL += " AND ([INSURANCE_CATEGORY1]=@INSCAT1 OR [INSURANCE_CATEGORY1]='') AND ([INSURANCE_CATEGORY2]=@INSCAT2 OR [INSURANCE_CATEGORY2]='')"
        sSQL += " AND ([INSURANCE_CATEGORY3]=@INSCAT3 OR [INSURANCE_CATEGORY3]='') AND ([INSURANCE_CODE]=@INSCOMPANY OR [INSURANCE_CODE]='')"
        Using command As New SqlClient.SqlCommand(sSQL, cnLocal)
            command.Parameters.AddWithValue("@Remark_Code", sRemarkCode)
            command.Parameters.AddWithValue("@PARTICIPATING", iParticipating)
            command.Parameters.AddWithValue("@ACCEPT", iAcceptAssignment)
            command.Parameters.AddWithValue("@PAYMENTTYPE", iPayType)
            command.Parameters.AddWithValue("@INSCAT1", sInsCat1)
            command.Parameters.AddWithValue("@INSCAT2", sInsCat2)
            command.Parameters.AddWithValue("@INSCAT3", sInsCat3)
            ' A claim status of "2" or "20" matches exceptions against the secondary insurance
            ' code; any other value, including an empty one, uses the primary code.
            If sCLP02 = "2" Or sCLP02 = "20" Then
                command.Parameters.AddWithValue("@INSCOMPANY", sSecondaryCode)
            Else
                command.Parameters.AddWithValue("@INSCOMPANY", sPrimaryCode)
            End If
            Try
                Using reader As SqlClient.SqlDataReader = command.ExecuteReader
                    ' Every matching row overwrites the actions and the transaction code, so the
                    ' last row returned wins. No ORDER BY is given, so which row that is depends
                    ' on the server. AR and BCC instead keep the first non-empty value.
                    Do While reader.Read
                        iAdjustmentAction = reader("ADJUSTMENT_ACTION")
                        iPaymentAction = reader("PAYMENT_ACTION")
                        ' A NULL or non-numeric PRINT_ON_STATEMENT counts as 1.
                        If IsNumeric(reader("PRINT_ON_STATEMENT")) Then iPrintOnStatement = reader("PRINT_ON_STATEMENT") Else iPrintOnStatement = 1
                        '0=Do nothing
                        '1=Write off
                        '2=Write off
                        '3=To Note 1
                        '4=To Note 1
                        If (iAdjustmentAction = 1 Or iAdjustmentAction = 2) And reader("TRANSACTION_CODE").ToString <> "" And cboWO1.Properties.Items.Contains(reader("TRANSACTION_CODE").ToString) Then
                            sTransactionCode = reader("Transaction_Code").ToString
                        ElseIf (iAdjustmentAction = 3 Or iAdjustmentAction = 4) And reader("TRANSACTION_CODE").ToString <> "" And cboNote1.Properties.Items.Contains(reader("TRANSACTION_CODE").ToString) Then
                            sTransactionCode = reader("Transaction_Code").ToString
                        Else
                            sTransactionCode = ""
                        End If
                        If sAR = "" Then sAR = reader("AR").ToString
                        If sBCC = "" Then sBCC = reader("BCC").ToString
                    Loop
                    reader.Close()
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        Using command As New SqlClient.SqlCommand("Select * from ERA_Reason_Codes WHERE Remark_Code=@Remark_Code", cnLocal)
            Try
                command.Parameters.AddWithValue("@Remark_Code", sRemarkCode)
                Using reader As SqlClient.SqlDataReader = command.ExecuteReader
                    ' Only the first row for the remark code is used.
                    If reader.HasRows Then
                        reader.Read()

                        ' These fill an action only when no exception row set it and the column is
                        ' not NULL.
                        If iAdjustmentAction = -1 Then If Not IsDBNull(reader("ADJUSTMENT_ACTION")) Then iAdjustmentAction = reader("ADJUSTMENT_ACTION")
                        If iPaymentAction = -1 Then If Not IsDBNull(reader("PAYMENT_ACTION")) Then iPaymentAction = reader("PAYMENT_ACTION")
                        ' The Else here belongs to the inner If, so a still-undecided flag with a
                        ' non-numeric value becomes 1.
                        If iPrintOnStatement = -1 Then If IsNumeric(reader("PRINT_ON_STATEMENT")) Then iPrintOnStatement = reader("PRINT_ON_STATEMENT") Else iPrintOnStatement = 1
                        '0=Do nothing
                        '1=Write off
                        '2=Write off
                        '3=To Note 1
                        '4=To Note 1
                        If (iAdjustmentAction = 1 Or iAdjustmentAction = 2) And reader("Transaction_Code").ToString <> "" And cboWO1.Properties.Items.Contains(reader("Transaction_Code").ToString) Then
                            sTransactionCode = reader("Transaction_Code").ToString
                        ElseIf (iAdjustmentAction = 3 Or iAdjustmentAction = 4) And reader("Transaction_Code").ToString <> "" And cboNote1.Properties.Items.Contains(reader("Transaction_Code").ToString) Then
                            sTransactionCode = reader("Transaction_Code").ToString
                        Else
                            sTransactionCode = ""
                        End If
                        sShortDesc = reader("Short_Description").ToString
                        If sAR = "" Then sAR = reader("AR").ToString
                        If sBCC = "" Then sBCC = reader("BSC").ToString
                    End If
                    reader.Close()
                End Using
            Catch ex As SqlClient.SqlException
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Error on line " & Err.Erl)
            End Try
        End Using
        ' An empty description means no general row was found, or its Short_Description was blank.
        If sShortDesc = "" And InStr(sRemarkCode, "-") > 0 Then
            'Try the original code without the category code
            Using command As New SqlClient.SqlCommand("Select * from ERA_Reason_Codes WHERE Reason_Code=@Reason_Code", cnLocal)
                Try
                    ' InStrRev is 1-based while Substring is 0-based, so the result is the text
                    ' after the last hyphen. For example, "CO-45" gives position 3, and
                    ' Substring(3) is "45".
                    command.Parameters.AddWithValue("@Reason_Code", sRemarkCode.Substring(InStrRev(sRemarkCode, "-")))
                    Using reader As SqlClient.SqlDataReader = command.ExecuteReader
                        If reader.HasRows Then
                            reader.Read()
                            If iAdjustmentAction = -1 Then If Not IsDBNull(reader("ADJUSTMENT_ACTION")) Then iAdjustmentAction = reader("ADJUSTMENT_ACTION")
                            If iPaymentAction = -1 Then If Not IsDBNull(reader("PAYMENT_ACTION")) Then iPaymentAction = reader("PAYMENT_ACTION")
                        End If
                        ' The star mark and the missing-codes notice are applied whenever this
                        ' fallback query succeeds, even if it also finds no row.
                        sRemarkCode = "* " + sRemarkCode
                        lciSomeReasonCodesMissing.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                        reader.Close()
                    End Using
                Catch ex As SqlClient.SqlException
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Error on line " & Err.Erl)
                End Try
            End Using
        End If
    End Function


    ''' <summary>
    ''' Keeps HIDDEN_BALANCE equal to the negative of the row's amount, then rebalances the billings
    ''' unless loading is flagged or the row is a total or billing row.
    ''' </summary>
    Private Sub viewPaymentDetails_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles viewPaymentDetails.CellValueChanged
        Dim decValue As Decimal = -99999999
        Select Case e.Column.FieldName
            Case "TRANSACTION_CODE"
                ' Setting the flag stops the final BalanceBillings call in this handler, including
                ' for the cell changes made below.
                blnLoading = True
                With viewPaymentDetails
                    .BeginDataUpdate()
                    ' Each numeric amount is read and then cleared, in the order PRI, SEC, TER,
                    ' ADJ, so decValue ends up holding the last numeric one. For example, with
                    ' PRI_PAID 25 and a new code listed in cboWO1, PRI_PAID is cleared, ADJ
                    ' becomes 25 and HIDDEN_BALANCE becomes -25.
                    If IsNumeric(.GetRowCellValue(e.RowHandle, "PRI_PAID")) Then decValue = CDec(.GetRowCellValue(e.RowHandle, "PRI_PAID")) : .SetRowCellValue(e.RowHandle, "PRI_PAID", "")
                    If IsNumeric(.GetRowCellValue(e.RowHandle, "SEC_PAID")) Then decValue = CDec(.GetRowCellValue(e.RowHandle, "SEC_PAID")) : .SetRowCellValue(e.RowHandle, "SEC_PAID", "")
                    If IsNumeric(.GetRowCellValue(e.RowHandle, "TER_PAID")) Then decValue = CDec(.GetRowCellValue(e.RowHandle, "TER_PAID")) : .SetRowCellValue(e.RowHandle, "TER_PAID", "")
                    If IsNumeric(.GetRowCellValue(e.RowHandle, "ADJ")) Then decValue = CDec(.GetRowCellValue(e.RowHandle, "ADJ")) : .SetRowCellValue(e.RowHandle, "ADJ", "")
                    ' The new code's list decides the target column: the primary, secondary and
                    ' tertiary lists (cboPIP/cboPPIP and so on) go to the paid columns, and cboWO1
                    ' goes to ADJ. A code in none of these lists leaves the amount cleared
                    ' everywhere.
                    If cboPIP.Properties.Items.Contains(Convert.ToString(.GetRowCellValue(e.RowHandle, e.Column))) Or cboPPIP.Properties.Items.Contains(Convert.ToString(.GetRowCellValue(e.RowHandle, e.Column))) Then
                        .SetRowCellValue(e.RowHandle, "PRI_PAID", decValue)
                    ElseIf cboSIP.Properties.Items.Contains(Convert.ToString(.GetRowCellValue(e.RowHandle, e.Column))) Or cboPSIP.Properties.Items.Contains(Convert.ToString(.GetRowCellValue(e.RowHandle, e.Column))) Then
                        .SetRowCellValue(e.RowHandle, "SEC_PAID", decValue)
                    ElseIf cboTIP.Properties.Items.Contains(Convert.ToString(.GetRowCellValue(e.RowHandle, e.Column))) Or cboPTIP.Properties.Items.Contains(Convert.ToString(.GetRowCellValue(e.RowHandle, e.Column))) Then
                        .SetRowCellValue(e.RowHandle, "TER_PAID", decValue)
                    ElseIf cboWO1.Properties.Items.Contains(Convert.ToString(.GetRowCellValue(e.RowHandle, e.Column))) Then
                        .SetRowCellValue(e.RowHandle, "ADJ", decValue)
                    End If
                    .SetRowCellValue(e.RowHandle, "HIDDEN_BALANCE", decValue * -1)
                    .EndDataUpdate()
                End With
            Case "PRI_PAID", "SEC_PAID", "TER_PAID", "ADJ"
                ' A cleared or non-numeric amount resets HIDDEN_BALANCE to 0.
                If IsNumeric(viewPaymentDetails.GetRowCellValue(e.RowHandle, e.Column)) Then
                    decValue = CDec(viewPaymentDetails.GetRowCellValue(e.RowHandle, e.Column))
                    viewPaymentDetails.SetRowCellValue(e.RowHandle, "HIDDEN_BALANCE", decValue * -1)
                Else
                    viewPaymentDetails.SetRowCellValue(e.RowHandle, "HIDDEN_BALANCE", 0)
                End If
                viewPaymentDetails.RefreshRowCell(e.RowHandle, e.Column)

        End Select
        ' String.Contains returns True for an empty string, so rows with an empty or missing
        ' ROW_TYPE skip the rebalance, just as T and B rows do.
        If blnLoading = False And "TB".Contains(Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE"))) = False Then BalanceBillings()
    End Sub

    ''' <summary>
    ''' Picks the editor for each cell by ROW_TYPE; any cell not handled here keeps the column's
    ''' default editor.
    ''' </summary>
    Private Sub viewPaymentDetails_CustomRowCellEdit(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles viewPaymentDetails.CustomRowCellEdit
        If e.Column.FieldName = "CATEGORY1" Or e.Column.FieldName = "CATEGORY2" Then
            Select Case Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE"))
                Case "B" 'Billing
                    e.RepositoryItem = repoReadOnlyText
                Case "T"
                    ' Only T rows get lookups for choosing categories; B rows and all other types
                    ' show the category read-only.
                    If e.Column.FieldName = "CATEGORY1" Then e.RepositoryItem = lupBillCat1 Else e.RepositoryItem = lupBillCat2
                Case Else
                    e.RepositoryItem = repoReadOnlyText
            End Select
        ElseIf e.Column.FieldName = "TRANSACTION_CODE" Then
            ' B, C and T rows, and rows with an empty type, cannot change their transaction code.
            If "BCT".Contains(Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE"))) Then
                e.RepositoryItem = repoReadOnlyText
            Else
                e.RepositoryItem = rilupTransactionCode
            End If
        ElseIf e.Column.FieldName = "NOTE" Then
            Select Case Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE"))
                Case "B"
                    ' A B row that has no billing yet shows a link for matching a bill in the note
                    ' cell; once it has one, the default editor is used.
                    Dim sBilling As String = Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "BILLING"))
                    If String.IsNullOrWhiteSpace(sBilling) Then
                        e.RepositoryItem = repoMatchBillLink
                    End If
                Case "T"
                    e.RepositoryItem = cboNewStatus
            End Select
        End If
    End Sub

    Private Sub viewPaymentDetails_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles viewPaymentDetails.CustomDrawCell
        ' Columns with AbsoluteIndex -1 are not part of the view's column collection. Marking them
        ' handled for B, C and T rows means nothing is drawn there.
        If e.Column.AbsoluteIndex = -1 Then
            If "BCT".Contains(Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE"))) Then e.Handled = True
        End If
        If e.Column.FieldName = "CATEGORY1" Or e.Column.FieldName = "CATEGORY2" Then
            Select Case Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE"))
                Case "B", "T"
                ' Categories are displayed only on B and T rows and are blanked on every other row
                ' type.
                Case Else
                    e.DisplayText = ""
            End Select
        End If
    End Sub

    Private Sub viewPaymentDetails_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles viewPaymentDetails.SelectionChanged
        ' B, C and T rows are selected again as soon as they are deselected, so they stay in the
        ' selection that BalanceBillings sees.
        If e.Action = CollectionChangeAction.Remove Then
            If "BCT".Contains(Convert.ToString(viewPaymentDetails.GetRowCellValue(e.ControllerRow, "ROW_TYPE"))) Then viewPaymentDetails.SelectRow(e.ControllerRow)
        End If
        BalanceBillings()
    End Sub

    Private Sub ckAgree_CheckStateChanged(sender As Object, e As EventArgs) Handles ckAgree.CheckStateChanged
        ' Posting can only happen while the agreement box is checked.
        cmdPost.Enabled = ckAgree.Checked
    End Sub

End Class
