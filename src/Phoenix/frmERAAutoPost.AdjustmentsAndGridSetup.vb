Imports System.IO
Imports DevExpress.Export
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmERAAutoPost
   Inherits System.Windows.Forms.Form

   ' This form will automatically process ERA data and post payments and adjustments
   ' to the appropriate patients.

   ''' <summary>
   ''' Writes one buffer row, or none, for an action code. -1, 0, 1 and 8 give an adjustment (A). 2
   ''' through 7 give a note (N), unless 4 to 7 merge into an earlier row. Any other code writes
   ''' nothing.
   ''' </summary>
   Private Sub WriteAdjustmentOrNoteRow(iAdjustmentAction As Integer, sReasonCode As String, dAmount As Decimal, dHiddenBalanceSource As Decimal, sNote As String, sTransactionCode As String, sBC1 As String, sBillingCategory As String)
      Dim drNew As DataRow = tblClaimBuffer.NewRow
      FillCommonFields(drNew)
      drNew("REASON") = sReasonCode
      drNew("AMOUNT") = dAmount
      ' The balance is stored with its sign flipped. A source of 25.00 becomes -25.00.
      drNew.Item("HIDDEN_BALANCE") = dHiddenBalanceSource * -1
      drNew.Item("DOS") = dtpPaymentDate.EditValue
      drNew("NOTE") = sNote
      drNew.Item("AR") = sBC1
      drNew.Item("BCC") = sBillingCategory

      Select Case iAdjustmentAction
         Case -1, 0, 1, 8
            ' Adjustments
            drNew("ROW_TYPE") = "A"
            drNew("ADJ") = dAmount
            ' Action 8 still writes the adjustment but leaves it unselected. Every other
            ' adjustment is selected.
            drNew("SELECTED") = iif(iAdjustmentAction = 8, 0, 1)

            ' A supplied code is kept only if cboWO1 lists it, even for action 1. Otherwise action
            ' 1 takes cboWO2's text and the rest take cboWO1's text.
            If sTransactionCode <> "" AndAlso cboWO1.Properties.Items.Contains(sTransactionCode) Then
               drNew("TRANSACTION_CODE") = sTransactionCode
            Else
               drNew("TRANSACTION_CODE") = iif(iAdjustmentAction = 1, cboWO2.Text, cboWO1.Text)
            End If
         Case 2, 3
            ' 2 Claim level note, payment blank or payment amount.
            ' 3 Line level note. Write Line prior to a note line.
            drNew("ROW_TYPE") = "N"
            drNew("SELECTED") = 1

            If sTransactionCode <> "" AndAlso cboNote1.Properties.Items.Contains(sTransactionCode) Then
               drNew("TRANSACTION_CODE") = sTransactionCode
            Else
               drNew("TRANSACTION_CODE") = cboNote1.Text
            End If
         Case 4, 5
            ' 4 Should not happen, since we will not create a line for a patient responsibility amount without
            ' the T row
            ' 5 Subsequent line level note
            Dim bNotePerformed As Boolean = False

            ' Find the last C,T or B row relative to this
            For i As Integer = tblClaimBuffer.Rows.Count - 1 To 0 Step -1
               Select Case Convert.ToString(tblClaimBuffer.Rows(i)("ROW_TYPE"))
                  Case "B", "T", "C" ' C was added to track when a no qualifier has a payment attached, and the C represents the
                         ' patient amount row since it comes after the B and PR rows obviously.
                  Case "P" ' This ensures that if we are combining NOTE lines (sNote is filled in) we do not write the NOTE row
                           ' to the grid each time we parse.
                     If tblClaimBuffer.Rows(i)("NOTE").ToString = txtNote.Text OrElse tblClaimBuffer.Rows(i)("NOTE").ToString = "" Then
                        ' If the note in the cboNote dropdown is the same as the note coming from the file
                        ' suppress the note so that it does not write to the grid in several rows.
                        ' Combine Notes.  Write it to the previously created line
                        tblClaimBuffer.Rows(i)("NOTE") = sNote
                        bNotePerformed = True

                        Exit For
                     End If
                     Continue For
                  Case Else
                     Continue For
               End Select
               Exit For
            Next
            If bNotePerformed Then
               Return
            End If

            drNew("ROW_TYPE") = "N"
            drNew("SELECTED") = 1
            If sTransactionCode <> "" AndAlso cboNote1.Properties.Items.Contains(sTransactionCode) Then
               drNew("TRANSACTION_CODE") = sTransactionCode
            Else
               ' The fallback for action 4 is cboNote1; for action 5 it is cboNote2.
               drNew("TRANSACTION_CODE") = IIf(iAdjustmentAction = 4, cboNote1.Text, cboNote2.Text)
            End If
         Case 6, 7
            ' 6 Claim level note, with amounts for payment
            ' 7 Claim level note, with amounts for adjustments
            Dim bNotePerformed As Boolean = False
            ' Find the last C or B row relative to this
            For i As Integer = tblClaimBuffer.Rows.Count - 1 To 0 Step -1
               ' Here only B and T end the search, and C rows are the ones that can take the
               ' merged note. P rows are skipped, which is the reverse of the 4/5 branch.
               Select Case Convert.ToString(tblClaimBuffer.Rows(i)("ROW_TYPE"))
                  Case "B", "T" ' No qualifier and no SVC amount = payment at ENR with a special reason code attached
                  Case "C" ' The C represents the patient amount row since it comes after the B and PR rows obviously.
                  ' This was necessary to track as it was the only indicator at the time of the date, without looking ahead in the ERA
                  ' as the first C15 in a sequential block indicates where we transitioned to Patient Amounts.
                     If tblClaimBuffer.Rows(i)("NOTE").ToString = txtNote.Text OrElse tblClaimBuffer.Rows(i)("NOTE").ToString = "" Then
                        ' If the note in the cboNote dropdown is the same as the note coming from the file
                        ' suppress the note so that it does not write to the grid in several rows.
                        ' Combine Notes.
                        ' Write it to the previously created line
                        tblClaimBuffer.Rows(i)("NOTE") = sNote
                        bNotePerformed = True

                        Exit For
                     End If
                     Continue For
                  Case Else
                     Continue For
               End Select
               Exit For
            Next
            If bNotePerformed Then
               Return
            End If

            drNew("ROW_TYPE") = "N"
            drNew("SELECTED") = 1

            ' Check if the transaction code is valid and exists in the note dropdown
            ' If it is valid, use it as the new TRANSACTION_CODE value in tblClaimBuffer
            If sTransactionCode <> "" AndAlso cboNote1.Properties.Items.Contains(sTransactionCode) Then
               ' Valid transaction code - use it as the new TRANSACTION_CODE value
               drNew("TRANSACTION_CODE") = sTransactionCode
            Else
               ' Invalid transaction code - use the default values from cboNote1 or cboNote2
               drNew("TRANSACTION_CODE") = IIf(iAdjustmentAction = 6, cboNote1.Text, cboNote2.Text)
            End If
         Case Else
            ' Do not write a row.
            Return
      End Select
      ' The row is added only after the backward scans above, so those scans never see the row
      ' being built.
      tblClaimBuffer.Rows.Add(drNew)
   End Sub

   ''' <summary>
   ''' Turns one CAS entry into an adjustment or note row through LookupReasonCode. It may raise the
   ''' claim-wide action. lstCAS must hold at least three items.
   ''' </summary>
   Private Sub ProcessCASEntry(lstCAS As List(Of String), sCheckNumber As String, sCLP01 As String, sCLP02 As String, sClaimStatus As String,
                               dClmCharges As Decimal, dClmPayments As Decimal, sClaimControlNumber As String,
                               sPtFirstName As String, sPtLastName As String, sPtMiddleName As String,
                               sSubscriberLastName As String, sSubscriberFirstName As String, sSubscriberMiddleName As String,
                               sSubscriberID As String,
                               billingMatch As BillingMatchResult,
                               ByRef iClaimPaymentAction As Integer, sOriginalElements() As String)
      ' In 5010, a patient amount read at a claim level is a CAS segment (Old plus new = CP). During the read
      ' this line will create an equivalent amount with a note of the reason code assigned to it.

      ' We will prefix any description from the DB on the left of current screen notes, if they are not already
      ' present in the code. We will add ## characters to any description characters that need to be currency
      ' populated from the data (like coinsurance, deductible). Whether that ends up being patient responsibility
      ' or adjustment is a matter of the Adj number assigned by Payer.

      Dim iReturn As Integer = 0
      Dim iClaimAction As Integer = 0
      ' The lookup key joins the second and third items with a dash. "A" and "1" give "A-1".
      Dim sCmbFieldNumber As String = lstCAS(1) & "-" & lstCAS(2)
      Dim sCode As String = sCmbFieldNumber
      Dim sTranscode As String = ""
      Dim sReason As String = ""
      Dim sBC1 As String = ""
      Dim sBillingCategory As String = ""
      Dim iDefaultNote As Integer = 1
      ' The amount falls back to 0 when there is no fourth item or it is not numeric.
      Dim dPaymentAmount As Decimal = If(lstCAS.Count > 3 AndAlso IsNumeric(lstCAS(3)), CDec(lstCAS(3)), 0D)

      Dim iFromClaimStatus As Integer

      ' 1 and 19 map to 1, 2 and 20 to 2, and 3 and 21 to 3. Any other value, including empty,
      ' maps to 1.
      Select Case sCLP02
         Case "1", "19"
            iFromClaimStatus = 1
         Case "2", "20"
            iFromClaimStatus = 2
         Case "3", "21"
            iFromClaimStatus = 3
         Case Else
            iFromClaimStatus = 1

      End Select

      Call LookupReasonCode(sCmbFieldNumber, billingMatch, iReturn, iClaimAction, sTranscode, sReason, sBC1, sBillingCategory, iDefaultNote, sCode, iFromClaimStatus)

      ' If there is currency required from the claim, we will apply current claim information to the code into the ## characters 
      ' to populate the currency

      ' Would like to denote claim level adjustments with a T (create total) row, removing the B from the row writing,
      ' and the P from the note writing
      ' This will allow inline reason code adjustments to occur, as well as status subtraction to be set up
      ' for claim level reason code adjustments.
      ' When the time comes, this may also be a way to determine which adjustments are those that do not act like
      ' Medicare adjustments (which are handled by first writing the lines paid, then the negative adjustments).


      If sReason.Contains("##.##") Then
         ' The placeholder stays in the text when the amount is not numeric. With -1 digits,
         ' FormatCurrency uses the regional default, so 12.5 shows as $12.50 under en-US settings.
         If lstCAS.Count > 3 AndAlso IsNumeric(lstCAS(3)) Then
            sReason = sReason.Replace("##.##", FormatCurrency(CDec(lstCAS(3)), -1))
         End If
      End If

      ' The claim action only ever rises, since a lower or equal value leaves it alone. Because it
      ' is ByRef, the raised value carries into later entries of the same claim, and earlier rows
      ' are backfilled to match.
      If iClaimAction > iClaimPaymentAction Then
         ' This CAS entry is more severe than the prior one.  Change the ERA level reason, and automatically change all the previous entries
         iClaimPaymentAction = iClaimAction
         Call BackfillPaymentAction(iClaimPaymentAction)
      End If

      ' HiddenBalanceSource should be gathered here from existing fields.
      Dim HiddenBalanceSource As Decimal = If(sOriginalElements.Count > 3 AndAlso IsNumeric(sOriginalElements(3)), CDec(sOriginalElements(3)), 0D)

      ' sCode is written as the REASON column, and the formatted sReason as the NOTE.
      Call WriteAdjustmentOrNoteRow(iReturn, sCode, dPaymentAmount, HiddenBalanceSource, sReason, sTranscode, sBC1, sBillingCategory)

   End Sub

   ''' <summary>
   ''' Same flow as ProcessCASEntry, but the key is the third element on its own, with no group
   ''' prefix.
   ''' </summary>
   Private Sub ProcessLQEntry(sElements As String(), sCheckNumber As String, sCLP01 As String, sCLP02 As String, sClaimStatus As String,
                               dClmCharges As Decimal, dClmPayments As Decimal, sClaimControlNumber As String,
                               sPtFirstName As String, sPtLastName As String, sPtMiddleName As String,
                               sSubscriberLastName As String, sSubscriberFirstName As String, sSubscriberMiddleName As String,
                               sSubscriberID As String,
                               billingMatch As BillingMatchResult,
                               ByRef iClaimPaymentAction As Integer)

      Dim iReturn As Integer = 0
      Dim iClaimAction As Integer = 0
      Dim sCmbFieldNumber As String = sElements(2)
      Dim sCode As String = sCmbFieldNumber
      Dim sTranscode As String = ""
      Dim sReason As String = ""
      Dim sBC1 As String = ""
      Dim sBillingCategory As String = ""
      Dim iDefaultNote As Integer = 1
      Dim iFromClaimStatus As Integer

      Select Case sCLP02
         Case "1", "19"
            iFromClaimStatus = 1
         Case "2", "20"
            iFromClaimStatus = 2
         Case "3", "21"
            iFromClaimStatus = 3
         Case Else
            iFromClaimStatus = 1
      End Select

      Call LookupReasonCode(sCmbFieldNumber, billingMatch, iReturn, iClaimAction, sTranscode, sReason, sBC1, sBillingCategory, iDefaultNote, sCode, iFromClaimStatus)

      If iClaimAction > iClaimPaymentAction Then
         ' This CAS entry is more severe than the prior one.  Change the ERA level reason, and automatically change all the previous entries
         iClaimPaymentAction = iClaimAction
         Call BackfillPaymentAction(iClaimPaymentAction)
      End If
      ' The payment line comes first, the LQ reason line second.
      Call WriteAdjustmentOrNoteRow(iReturn, sCode, 0, 0.0D, sReason, sTranscode, sBC1, sBillingCategory)
   End Sub


   ''' <summary>
   ''' Every name must match a column already in viewPaymentDetails, or the lookup fails here.
   ''' </summary>
   Private Sub ConfigureGridColumns()
      Dim aHiddenFields() As String = {"SELECTED", "ROW_TYPE", "CHART", "BILLING", "CLP01", "CLP02", "AMOUNT", "PTID", "CLAIM_STATUS",
            "CLAIM_CHARGES", "CLAIM_PAYMENTS", "CLAIM_CONTROL_NUMBER", "PATIENT_LAST", "PATIENT_FIRST", "PATIENT_MIDDLE", "PAYERID",
            "PAYER_NAME", "PAYER_ADDRESS", "PAYER_ZIP", "SUBSCRIBER_LAST", "SUBSCRIBER_FIRST", "SUBSCRIBER_MIDDLE", "SUBSCRIBER_ID",
            "ITEM_ORDER", "REF_6R", "MODIFIERS", "UNITS", "PAYER_PRIORITY", "PRINT_NOTE", "UID", "ERA_UID", "RESULT",
            "ERROR", "PRIMARY_CODE", "SECONDARY_CODE", "CHECK_NUMBER", "HIDDEN_BALANCE", "AR", "BCC", "CLAIM_XOVER", "PAY_TYPE"}

      For Each sField As String In aHiddenFields
         viewPaymentDetails.Columns(sField).Visible = False
      Next

      ' Grouping on GROUP_BY creates group rows that viewPaymentDetails_RowStyle paints lavender.
      viewPaymentDetails.Columns("GROUP_BY").Group()
   End Sub
   Private Sub ConfigureGridFormatting()
      ' HIDDEN_BALANCE is formatted even though it is hidden, so it reads as currency if shown
      ' again.
      Dim aCurrencyFields() As String = {"CHARGE", "PT_PAID", "PRI_PAID", "SEC_PAID", "TER_PAID", "ADJ", "BALANCE", "HIDDEN_BALANCE"}

      For Each sField As String In aCurrencyFields
         With viewPaymentDetails.Columns(sField).DisplayFormat
            .FormatType = DevExpress.Utils.FormatType.Numeric
            .FormatString = "c2"
         End With
      Next
   End Sub

   Private Sub ConfigureRepositoryItems()
      rilupTransactionCode.DataSource = tblTransactionCodes
      rilupTransactionCode.ValueMember = "QCODE"
      ' Value and display are both QCODE, so the stored value is the code the user sees.
      rilupTransactionCode.DisplayMember = "QCODE"
      ' With the editor disabled, a code can only be picked from tblTransactionCodes, not typed
      ' freely.
      rilupTransactionCode.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
      rilupTransactionCode.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete 'Type start, not just anywhere
      rilupTransactionCode.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.True
      rilupTransactionCode.NullText = ""
      rilupTransactionCode.PopupWidth = 500
      gridPaymentDetails.RepositoryItems.Add(rilupTransactionCode)
      viewPaymentDetails.Columns("TRANSACTION_CODE").ColumnEdit = rilupTransactionCode

      ' This item is registered with the grid but not assigned to any column here.
      repoReadOnlyText.ReadOnly = True
      repoReadOnlyText.Appearance.BackColor = Color.Gray
      gridPaymentDetails.RepositoryItems.Add(repoReadOnlyText)

   End Sub
   ''' <summary>
   ''' Returns an element, or a one-based sub element, of a segment. It returns "" when the element
   ''' or sub element does not exist. The delimiters default to *, : and ~ when unset.
   ''' </summary>
   Function GetFieldValue(strSegmentData As String, iEl As Integer, iSubEl As Integer) As String
      ' Sub element is a repeatable loop of elements ie HPMS is loop that has cde, ptr, vlu inside

      If gloElement Is Nothing Then
         gloElement = "*"
      End If
      If gloSubElement Is Nothing Then
         gloSubElement = ":"
      End If
      If gloSegment Is Nothing Then
         gloSegment = "~"
      End If


      ' Function to supply the value held in an EDI elementm, using only EDI
      ' values for segment, element, and sub element.
      Dim strElements() As String = Split(strSegmentData, gloElement)
      Dim strReturn As String
      Dim strElementComponents() As String
      If iEl > UBound(strElements) Then
         strReturn = "" ' Not enough elements, so return a null value.
      Else
         ' Some time ago, the nth iteration of the sub element was added.
         ' We did not account for the sub element 0 which was a single reference.
         ' This caused an Index Out of Bounds to occur.
         ' Fixing it by adding if statements as follows.
         If iSubEl = 0 Then
            Dim tempString As String = strElements(iEl)
            If tempString.Contains(gloSubElement) Then
               strElementComponents = Split(tempString, gloSubElement)
               strReturn = strElementComponents(0)
            Else
               strReturn = tempString
            End If
         Else
            ' iSubEl counts from 1. For "A:B:C", 2 gives "B" and 4 gives "".
            If UBound(Split(strElements(iEl), gloSubElement)) < (iSubEl - 1) Then
               strReturn = ""
            Else
               strElementComponents = Split(strElements(iEl), gloSubElement)
               strReturn = strElementComponents(iSubEl - 1)
            End If
         End If

         ' The last element of a segment can still carry the terminator. "X~" becomes "X".
         If strReturn.Contains(gloSegment) Then
            strReturn = strReturn.Replace(gloSegment, "")
         End If
      End If
      GetFieldValue = strReturn
   End Function
   ''' <summary>
   ''' Every selection and edit on these combos rechecks whether the Next button may be enabled.
   ''' </summary>
   Private Sub cboPIP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPIP.SelectedIndexChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub cboPIP_EditValueChanged(sender As Object, e As EventArgs) Handles cboPIP.EditValueChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub cboPPIP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPPIP.SelectedIndexChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub cboPPIP_EditValueChanged(sender As Object, e As EventArgs) Handles cboPPIP.EditValueChanged
      CheckToEnableNextButton()
   End Sub

   Private Sub cboSIP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSIP.SelectedIndexChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub cboSIP_EditValueChanged(sender As Object, e As EventArgs) Handles cboSIP.EditValueChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub cboPSIP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPSIP.SelectedIndexChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub cboPSIP_EditValueChanged(sender As Object, e As EventArgs) Handles cboPSIP.EditValueChanged
      CheckToEnableNextButton()
   End Sub

   Private Sub cboTIP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTIP.SelectedIndexChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub cboTIP_EditValueChanged(sender As Object, e As EventArgs) Handles cboTIP.EditValueChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub cboPTIP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPTIP.SelectedIndexChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub cboPTIP_EditValueChanged(sender As Object, e As EventArgs) Handles cboPTIP.EditValueChanged
      CheckToEnableNextButton()
   End Sub

   Private Sub cboWO1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboWO1.SelectedIndexChanged
      CheckToEnableNextButton()
   End Sub

   Private Sub cboWO_EditValueChanged(sender As Object, e As EventArgs) Handles cboWO1.EditValueChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub cboWO2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboWO2.SelectedIndexChanged
      CheckToEnableNextButton()
   End Sub

   Private Sub cboWO2_EditValueChanged(sender As Object, e As EventArgs) Handles cboWO2.EditValueChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub cboNote1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNote1.SelectedIndexChanged
      CheckToEnableNextButton()
   End Sub

   Private Sub cboNote1_EditValueChanged(sender As Object, e As EventArgs) Handles cboNote1.EditValueChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub cboNote2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNote2.SelectedIndexChanged
      CheckToEnableNextButton()
   End Sub

   Private Sub cboNote2_EditValueChanged(sender As Object, e As EventArgs) Handles cboNote2.EditValueChanged
      CheckToEnableNextButton()
   End Sub

   Private Sub cboICB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboICB.SelectedIndexChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub cboICB_EditValueChanged(sender As Object, e As EventArgs) Handles cboICB.EditValueChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub cboACB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboACB.SelectedIndexChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub cboACB_EditValueChanged(sender As Object, e As EventArgs) Handles cboACB.EditValueChanged
      CheckToEnableNextButton()
   End Sub
   Private Sub viewERAFiles_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles viewERAFiles.FocusedRowChanged
      'Changes the preview for the user.
      If e.FocusedRowHandle > -1 Then ShowERAPreview()
      CheckToEnableNextButton()
   End Sub
   Private Sub viewERAFiles_Click(sender As Object, e As EventArgs) Handles viewERAFiles.Click
      CheckToEnableNextButton()
   End Sub

   Private Sub cmdBack_Click(sender As Object, e As EventArgs) Handles cmdBack.Click
      TabbedControlGroupAutoPost.SelectedTabPage = lcgTabCheckDetails
   End Sub
   Private Sub cmdExcel_Click(sender As Object, e As EventArgs) Handles cmdExcel.Click
      ' The stream is disposed when this block ends, just after Show returns. Anything
      ' frmSpreadsheet needs from it must be read by then.
      Using Stream As New MemoryStream()
         Dim stExportOptionsEx As New XlsxExportOptionsEx
         ' WYSIWYG keeps the grid's grouping and display formats in the workbook.
         stExportOptionsEx.ExportType = DevExpress.Export.ExportType.WYSIWYG
         Me.viewPaymentDetails.ExportToXlsx(Stream, stExportOptionsEx)
         ' The export leaves the position at the end, so it is rewound before the stream is handed
         ' on.
         Stream.Seek(0, SeekOrigin.Begin)
         Dim frmspreadsheet As New frmSpreadsheet(Stream, Me)
         frmspreadsheet.MdiParent = My.Forms.frmMain2
         frmspreadsheet.Show()
      End Using
   End Sub


   Private Sub viewPaymentDetails_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles viewPaymentDetails.RowStyle
      ' Negative handles are group rows, such as those from the GROUP_BY grouping. They are
      ' checked first so a row type never restyles them.
      If e.RowHandle < 0 Then
         e.Appearance.BackColor = Color.Lavender
         e.Appearance.ForeColor = Color.Black
         e.Appearance.FontStyleDelta = FontStyle.Bold
         e.HighPriority = True
      ElseIf Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE")) = "T" Then
         e.Appearance.BackColor = Color.LightSteelBlue
         e.Appearance.ForeColor = Color.Black
         e.Appearance.FontStyleDelta = FontStyle.Bold
         e.HighPriority = True
      ElseIf Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE")) = "B" Then
         e.Appearance.BackColor = Color.Lavender
         e.Appearance.ForeColor = Color.Black
         e.Appearance.FontStyleDelta = FontStyle.Bold
         e.HighPriority = True
      ElseIf Convert.ToString(viewPaymentDetails.GetRowCellValue(e.RowHandle, "ROW_TYPE")) = "C" Then
         e.Appearance.BackColor = Color.LightGray
         e.Appearance.ForeColor = Color.Black
         e.HighPriority = True
      ElseIf viewPaymentDetails.IsRowSelected(e.RowHandle) Then
         e.Appearance.BackColor = Color.Transparent
         e.Appearance.BackColor2 = Color.Transparent
         e.Appearance.ForeColor = Color.Black
         e.HighPriority = True
      Else
         e.Appearance.ForeColor = Color.Red
         e.Appearance.FontStyleDelta = FontStyle.Strikeout
         e.HighPriority = True
      End If
   End Sub

End Class
