' Runs an insurance eligibility form. On load it fills the provider combo, the insurance lookup
' and the patient-case lookup from the local database, restores the user's saved provider choice,
' and then either shows a stored eligibility record or preloads a passed-in patient case. There
' are three check modes: new patient ("NP"), new insurance ("NI") and existing patient ("EP").
' Each one records its code in sSelectedMode and then calls GetValues, Make270File and
' CheckEligibility in that fixed order. Field edits re-run the matching ready check and retitle
' the form. Helper functions cut HTML and 271 text out of responses, pick X12 elements by
' position, and read quoted values out of JSON text.
Imports System.IO

Partial Public Class frmEligibility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting the lookup to -1 raises lupInsurance_EditValueChanged, which may fill the name and
    ''' payer ID. Those two fields are blanked on the next lines so that they end up empty whatever
    ''' that handler loaded.
    ''' </summary>
    Private Sub cmdNewPatientClearFields_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNewPatientClearFields.Click

        lupInsurance.EditValue = -1
        txtNewPatientInsName.Text = ""
        txtNewPatientInsPayerID.Text = ""
        txtNewPatientFirst.Text = ""
        txtNewPatientLast.Text = ""
        txtNewPatientMiddle.Text = ""
        dtpNewPatientDOB.EditValue = ""
        cboNewPatientGender.SelectedIndex = -1
        txtNewPatientSubscriberID.Text = ""

    End Sub

    Private Sub frmEligibility_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' While blnLoading is True, cboProvider_SelectedIndexChanged exits at once, so filling the
        ' combo does not overwrite the saved preferred provider.
        blnLoading = True
        Dim iPreferredProvider As Integer = -1
        Dim iPTCaseUID As Integer = -1

        ' lstProviderUIDs runs parallel to cboProvider's items: index i holds the UID of combo
        ' item i, and the practice row holds -1.
        lstProviderUIDs = New List(Of Integer)

        ' The practice row is given UID -1 so the provider change handler can tell it apart and
        ' load practice NPI and tax ID instead of a provider's.
        Using CmdPro As New SqlClient.SqlCommand("SELECT TOP 1 -1 as UID, CONCAT([NAME], ' (Practice)') AS NAME FROM PRACTICE UNION Select UID, CONCAT([FULL_NAME],' (',[QCODE],')')  as NAME from PROVIDER ", cnLocal)
            Try
                Using drPro As SqlClient.SqlDataReader = CmdPro.ExecuteReader
                    Do While drPro.Read
                        ' UID and display text are added in the same pass so list and combo
                        ' indexes stay aligned.
                        lstProviderUIDs.Add(CInt(drPro(0)))
                        cboProvider.Properties.Items.Add(drPro(1).ToString)
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        tblIns = New DataTable
        Using CmdIns As New SqlClient.SqlCommand("SELECT QCODE, NAME, GROUP_NAME, UID FROM INSURANCE ORDER BY QCODE", cnLocal)
            Try
                Using drIns As SqlClient.SqlDataReader = CmdIns.ExecuteReader
                    tblIns.Load(drIns)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' DisplayMember shows the insurance QCODE while ValueMember makes EditValue the insurance
        ' UID, which lupInsurance_EditValueChanged queries by.
        lupInsurance.Properties.DataSource = tblIns
        lupInsurance.Properties.DisplayMember = "QCODE"
        lupInsurance.Properties.ValueMember = "UID"

        tblPatients = New DataTable
        ' The right outer joins keep every patient, including those with no case (CASE_UID null)
        ' or no primary insurance (name becomes ''). A patient with several cases appears once per
        ' case. SEX 1 maps to Male and any other value to Female.
        Using cmdPatients As New SqlClient.SqlCommand("SELECT PATIENT.QCODE, PATIENT.LNAME, PATIENT.FNAME, PATIENT.MIDDLE, PATIENT.DOB, CASE PATIENT.SEX WHEN 1 THEN 'Male' ELSE 'Female' END as GENDER, Isnull(INSURANCE.NAME, '') AS Primary_Insurance_Name, PATIENT.UID, Patient_Case.UID AS CASE_UID FROM INSURANCE RIGHT OUTER JOIN Patient_Case ON INSURANCE.UID = Patient_Case.PRI_INS RIGHT OUTER JOIN PATIENT ON Patient_Case.PTID = PATIENT.UID ORDER BY PATIENT.QCODE", cnLocal)
            Try
                Using drPatients As SqlClient.SqlDataReader = cmdPatients.ExecuteReader
                    tblPatients.Load(drPatients)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        sluExistingPatientQCode.Properties.DataSource = tblPatients
        sluExistingPatientQCode.Properties.DisplayMember = "QCODE"
        ' The value member is CASE_UID, so selecting a row picks a patient case rather than a
        ' patient.
        sluExistingPatientQCode.Properties.ValueMember = "CASE_UID"

        '****************************************************
        'check if there is a preferred provider specified
        '****************************************************
        Using CmdTherapist As New SqlClient.SqlCommand("SELECT INT_VALUE FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA = 'ELIGIBILITY' AND SELECTION='PREFERRED_PROVIDER'", cnLocal)

            CmdTherapist.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
            Try
                Using drTherapist As SqlClient.SqlDataReader = CmdTherapist.ExecuteReader
                    Do While drTherapist.Read
                        ' The stored value is a combo index (saved by
                        ' cboProvider_SelectedIndexChanged), so it is accepted only when it is
                        ' below the item count. An index left over from a longer provider list is
                        ' ignored, and if several rows match, the last valid one wins.
                        If IsNumeric(drTherapist(0)) Then
                            If cboProvider.Properties.Items.Count > drTherapist(0) Then
                                iPreferredProvider = CInt(drTherapist(0))
                            End If
                        End If
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        tcgPatientEligibility.SelectedTabPageIndex = 0

        If iPreferredProvider = -1 Then cboProvider.Focus() Else lupInsurance.Focus()

        blnLoading = False

        ' A stored eligibility record takes precedence over a passed-in case; the form shows
        ' results instead of a fresh check.
        If iPassedInEligibilityUID > -1 Then
            lcgProviderDetails.Expanded = False
            lcgCheck.Expanded = False
            lcgResults.Expanded = True
            Dim sResponseHTML As String = ""
            Dim sHTML As String = ""
            Dim sResponseFullFileName As String, sFullFileName As String

            ' The stored HTML is written to fixed files under the common application data folder
            ' because the rich edit controls load from a file path. Any older file is deleted
            ' first.
            sResponseFullFileName = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\Phoenix\EligResponse.html"
            sFullFileName = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\Phoenix\EligHTML.html"

            Using CmdHTML As New SqlClient.SqlCommand("SELECT FILE_270, FILE_271, CASEID, RESPONSE_HTML, HTML FROM [ELIGIBILITY] WHERE UID=@UID", cnLocal)
                CmdHTML.Parameters.AddWithValue("@UID", iPassedInEligibilityUID)
                Try
                    Using drHTML As SqlClient.SqlDataReader = CmdHTML.ExecuteReader
                        Do While drHTML.Read
                            txt270.Text = drHTML("FILE_270").ToString
                            txt271.Text = drHTML("FILE_271").ToString
                            ' CASEID may be null; iPTCaseUID then stays -1 and no case is selected
                            ' below.
                            If Not IsDBNull(drHTML("CASEID")) Then iPTCaseUID = drHTML("CASEID")
                            sResponseHTML = drHTML("RESPONSE_HTML").ToString
                            sHTML = drHTML("HTML").ToString
                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using

            ' An empty stored response leaves the returned-HTML view untouched rather than loading
            ' an empty file.
            If Not sResponseHTML = "" Then
                If File.Exists(sResponseFullFileName) Then File.Delete(sResponseFullFileName)
                File.WriteAllText(sResponseFullFileName, sResponseHTML)
                rtfReturnedHTML.LoadDocument(sResponseFullFileName)
            End If

            If Not sHTML = "" Then
                If File.Exists(sFullFileName) Then File.Delete(sFullFileName)
                File.WriteAllText(sFullFileName, sHTML)
                rtfResults.LoadDocument(sFullFileName)

                ' The HTML report tab is brought forward only when a report exists.
                tabbedControlGroupResults.SelectedTabPage = lcgHTMLReport
            End If

            ' Setting the case value raises sluExistingPatientQCode_EditValueChanged, which fills
            ' the existing-patient fields from that case.
            If iPTCaseUID > -1 Then sluExistingPatientQCode.EditValue = iPTCaseUID

            ' Creating a patient is disabled when a stored record is shown.
            cmdCreatePatient.Enabled = False

        ElseIf iPassedInPTCaseUID > -1 Then
            ' For a passed-in case, the check group is opened on tab page 2 and the case is
            ' preselected, which fills its fields through the lookup's change handler.
            lcgProviderDetails.Expanded = False
            lcgCheck.Expanded = True
            lcgResults.Expanded = False
            tcgPatientEligibility.SelectedTabPageIndex = 2
            sluExistingPatientQCode.EditValue = iPassedInPTCaseUID
        End If

        ' This runs after blnLoading is reset, so the selection goes through
        ' cboProvider_SelectedIndexChanged. That handler re-saves the same index and fills the
        ' provider detail fields.
        If iPreferredProvider > -1 Then cboProvider.SelectedIndex = iPreferredProvider

    End Sub

    ''' <summary>
    ''' Shared by all new-patient inputs: each edit retitles the form with the entered name and
    ''' re-runs CheckReady.
    ''' </summary>
    Private Sub SeeIfWeAreReady(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNewPatientFirst.TextChanged, txtNewPatientLast.TextChanged, dtpNewPatientDOB.EditValueChanged, cboNewPatientGender.SelectedIndexChanged, txtNewPatientSubscriberID.TextChanged

        Me.Text = "Eligibility for " & txtNewPatientFirst.Text & " " & txtNewPatientLast.Text

        CheckReady()

    End Sub

    ''' <summary>
    ''' Loads the chosen insurance's name and payer ID. The payer ID is the real-time ID when
    ''' present, else the eligibility ID, else the claim ID. For example, with no real-time ID and
    ''' an eligibility ID set, the eligibility ID is used.
    ''' </summary>
    Private Sub lupInsurance_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lupInsurance.EditValueChanged

        If IsNumeric(lupInsurance.EditValue) Then

            Using CmdINS As New SqlClient.SqlCommand("SELECT NAME, ELIGIBILITY_PAYER_ID, CLAIM_PAYER_ID, REALTIME_PAYER_ID FROM INSURANCE WHERE UID=@UID", cnLocal)
                CmdINS.Parameters.AddWithValue("@UID", lupInsurance.EditValue)
                Try
                    Using drIns As SqlClient.SqlDataReader = CmdINS.ExecuteReader
                        Do While drIns.Read
                            txtNewPatientInsName.Text = drIns.Item("NAME").ToString
                            ' Convert.ToString turns DBNull into an empty string, so a null column
                            ' counts as absent and falls through to the next choice.
                            If Not Convert.ToString(drIns.Item("REALTIME_PAYER_ID")) = "" Then
                                txtNewPatientInsPayerID.Text = drIns.Item("REALTIME_PAYER_ID").ToString
                            ElseIf Not Convert.ToString(drIns.Item("ELIGIBILITY_PAYER_ID")) = "" Then
                                txtNewPatientInsPayerID.Text = drIns.Item("ELIGIBILITY_PAYER_ID").ToString
                            Else
                                txtNewPatientInsPayerID.Text = drIns.Item("CLAIM_PAYER_ID").ToString
                            End If

                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' On a query failure the handler leaves before CheckReady, so readiness is not
                    ' re-evaluated.
                    Exit Sub
                End Try
            End Using
        End If

        CheckReady()

    End Sub

    ''' <summary>
    ''' Order matters: GetValues gathers the inputs for the mode before Make270File builds the
    ''' request that CheckEligibility sends.
    ''' </summary>
    Private Sub cmdCheckNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewPatientCheckNow.Click
        sSelectedMode = "NP"
        GetValues("NP")
        Make270File()
        CheckEligibility("NP")
    End Sub

    ''' <summary>
    ''' Saves the chosen combo index as the user's preferred provider, then copies that entry's
    ''' name, NPI and tax ID into the provider fields. The index, not the UID, is stored, so the
    ''' saved choice depends on the item order produced by the load query.
    ''' </summary>
    Private Sub cboProvider_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProvider.SelectedIndexChanged

        If blnLoading Then Exit Sub
        ' The delete and insert run as one batch, which leaves at most one preference row for the
        ' user from this handler. The same user text is bound twice, as @USER and @USER_CODE.
        Dim sSQL As String = "DELETE FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA = 'ELIGIBILITY' AND SELECTION='PREFERRED_PROVIDER';" & vbNewLine
        sSQL = sSQL & "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE]) VALUES (@USER_CODE,'ELIGIBILITY','PREFERRED_PROVIDER', @INT_VALUE)"

        Using cmdPP As New SqlClient.SqlCommand(sSQL, cnLocal)
            cmdPP.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
            cmdPP.Parameters.AddWithValue("@USER_CODE", frmMain2.lblCurrentUser.Text)
            cmdPP.Parameters.AddWithValue("@INT_VALUE", cboProvider.SelectedIndex)
            Try
                cmdPP.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                ' A failed save stops the handler before the provider details are loaded.
                Exit Sub
            End Try
        End Using

        ' A cleared selection (-1) is still saved, but no details are loaded.
        If cboProvider.SelectedIndex > -1 Then
            ' The practice entry puts the practice name into the last-name field and blanks first
            ' and middle, since a practice has no personal name.
            If lstProviderUIDs.Item(cboProvider.SelectedIndex) = -1 Then
                Using CmdTherapist As New SqlClient.SqlCommand("SELECT NAME, NPI, TAXID FROM PRACTICE", cnLocal)
                    Try
                        Using drTherapist As SqlClient.SqlDataReader = CmdTherapist.ExecuteReader
                            Do While drTherapist.Read
                                txtProviderLast.Text = drTherapist(0).ToString
                                txtProviderFirst.Text = ""
                                txtProviderMiddle.Text = ""
                                txtProviderNPI.Text = drTherapist(1).ToString
                                txtProviderTaxID.Text = drTherapist(2).ToString
                            Loop
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using
            Else
                Using CmdTherapist As New SqlClient.SqlCommand("SELECT LAST_NAME, FIRST_NAME, MIDDLE, NPI, TAXID FROM PROVIDER WHERE UID = @UID", cnLocal)
                    CmdTherapist.Parameters.AddWithValue("@UID", lstProviderUIDs.Item(cboProvider.SelectedIndex))
                    Try
                        Using drTherapist As SqlClient.SqlDataReader = CmdTherapist.ExecuteReader
                            Do While drTherapist.Read
                                txtProviderLast.Text = drTherapist(0).ToString
                                txtProviderFirst.Text = drTherapist(1).ToString
                                txtProviderMiddle.Text = drTherapist(2).ToString
                                txtProviderNPI.Text = drTherapist(3).ToString
                                txtProviderTaxID.Text = drTherapist(4).ToString
                            Loop
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdCreatePatient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreatePatient.Click
        ' Builds a patient from whatever 271 text is currently shown in txt271.
        CreatePatientFrom271(txt271.Text)
    End Sub

    Private Sub lcgResults_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgResults.CustomButtonClick
        ' Header button 0 prints and button 1 saves the results document; both do nothing while
        ' the results view is empty.
        If e.Button Is lcgResults.CustomHeaderButtons(0) Then
            If Me.rtfResults.Text.Length > 0 Then
                rtfResults.ShowPrintDialog()
            End If
        ElseIf e.Button Is lcgResults.CustomHeaderButtons(1) Then
            If Me.rtfResults.Text.Length > 0 Then
                rtfResults.SaveDocumentAs()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets only the new-insurance inputs; each cleared field raises its change handler, which
    ''' re-runs CheckReadyNewInsurance.
    ''' </summary>
    Private Sub cmdNewInsuranceClearFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewInsuranceClearFields.Click

        txtNewInsuranceMiddle.Text = ""
        txtNewInsuranceName.Text = ""
        txtNewInsurancePayerID.Text = ""

        txtNewInsuranceFirstName.Text = ""
        txtNewInsuranceLastName.Text = ""
        dtpNewInsuranceDOB.EditValue = ""
        cboNewInsuranceGender.SelectedIndex = -1
        txtNewInsuranceSubscriberID.Text = ""

    End Sub

    Private Sub cmdExistingPatientClearFields_Click(sender As Object, e As EventArgs) Handles cmdExistingPatientClearFields.Click

        ' Setting -1 raises the lookup's change handler; the fields are blanked afterwards so they
        ' end empty whatever it loaded.
        sluExistingPatientQCode.EditValue = -1
        txtExistingPatientFirstName.Text = ""
        txtExistingPatientLastName.Text = ""
        dtpExistingPatientDOB.EditValue = ""
        cboExistingPatientGender.SelectedIndex = -1
        txtExistingPatientSubscriberID.Text = ""
        txtExistingPatientPayerName.Text = ""
        txtExistingPatientPayerID.Text = ""
        txtExistingPatientMiddle.Text = ""

    End Sub

    ''' <summary>
    ''' Fills the existing-patient fields from the selected case, choosing the payer ID as
    ''' real-time, then eligibility, then claim. It also records the case UID in iCaseUID.
    ''' Non-numeric values, such as a cleared lookup, skip the query and the ready check.
    ''' </summary>
    Private Sub sluExistingPatientQCode_EditValueChanged(sender As Object, e As EventArgs) Handles sluExistingPatientQCode.EditValueChanged

        If IsNumeric(sluExistingPatientQCode.EditValue) Then

            Using CmdPT As New SqlClient.SqlCommand("SELECT PATIENT.UID, PATIENT.QCODE, PATIENT.LNAME, PATIENT.FNAME, PATIENT.MIDDLE, PATIENT.DOB, PATIENT.SEX, Isnull(INSURANCE.NAME, '') AS Primary_Insurance_Name, INSURANCE.UID AS PRIMARY_UID, INSURANCE.REALTIME_PAYER_ID, Insurance.CLAIM_PAYER_ID, INSURANCE.ELIGIBILITY_PAYER_ID, PATIENT_CASE.PRIINSID, Patient_Case.UID AS CASE_UID FROM INSURANCE RIGHT OUTER JOIN Patient_Case ON INSURANCE.UID = Patient_Case.PRI_INS RIGHT OUTER JOIN PATIENT ON Patient_Case.PTID = PATIENT.UID WHERE PATIENT_CASE.UID=@UID", cnLocal)
                CmdPT.Parameters.AddWithValue("@UID", sluExistingPatientQCode.EditValue)
                Try
                    Using drPT As SqlClient.SqlDataReader = CmdPT.ExecuteReader
                        Do While drPT.Read

                            txtExistingPatientFirstName.Text = drPT.Item("FNAME").ToString
                            txtExistingPatientLastName.Text = drPT.Item("LNAME").ToString
                            ' Only the first character of a longer middle name is kept, so the
                            ' field holds an initial.
                            If drPT.Item("MIDDLE").ToString.Length > 1 Then
                                txtExistingPatientMiddle.Text = drPT.Item("MIDDLE").ToString.Substring(0, 1)
                            Else
                                txtExistingPatientMiddle.Text = drPT.Item("MIDDLE").ToString
                            End If
                            dtpExistingPatientDOB.EditValue = drPT.Item("DOB")
                            If IsNumeric(drPT.Item("SEX")) Then
                                ' The stored SEX code is used directly as the combo index, so the
                                ' gender combo's item order must match those codes.
                                cboExistingPatientGender.SelectedIndex = CInt(drPT.Item("SEX"))
                            End If
                            txtExistingPatientSubscriberID.Text = drPT.Item("PRIINSID").ToString
                            txtExistingPatientPayerName.Text = drPT.Item("PRIMARY_INSURANCE_NAME").ToString
                            ' The Tag keeps the primary insurance UID, which is DBNull when the
                            ' case has no primary insurance.
                            txtExistingPatientPayerName.Tag = drPT.Item("PRIMARY_UID")
                            If Not drPT.Item("REALTIME_PAYER_ID").ToString = "" Then
                                txtExistingPatientPayerID.Text = drPT.Item("REALTIME_PAYER_ID").ToString
                            ElseIf Not drPT.Item("ELIGIBILITY_PAYER_ID").ToString = "" Then
                                txtExistingPatientPayerID.Text = drPT.Item("ELIGIBILITY_PAYER_ID").ToString
                            Else
                                txtExistingPatientPayerID.Text = drPT.Item("CLAIM_PAYER_ID").ToString
                            End If
                            ' If more than one row came back, the last row's case UID is the one
                            ' kept.
                            iCaseUID = drPT.Item("CASE_UID")

                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using

            CheckReadyExistingPatient()
        End If

    End Sub

    ''' <summary>
    ''' Each new-insurance input re-runs CheckReadyNewInsurance on every change.
    ''' </summary>
    Private Sub txtNewInsuranceName_EditValueChanged(sender As Object, e As EventArgs) Handles txtNewInsuranceName.EditValueChanged
        CheckReadyNewInsurance()
    End Sub

    Private Sub txtNewInsurancePayerID_EditValueChanged(sender As Object, e As EventArgs) Handles txtNewInsurancePayerID.EditValueChanged
        CheckReadyNewInsurance()
    End Sub

    Private Sub txtNewInsuranceFirstName_EditValueChanged(sender As Object, e As EventArgs) Handles txtNewInsuranceFirstName.EditValueChanged
        CheckReadyNewInsurance()
    End Sub

    Private Sub txtNewInsuranceLastName_EditValueChanged(sender As Object, e As EventArgs) Handles txtNewInsuranceLastName.EditValueChanged
        CheckReadyNewInsurance()
    End Sub

    Private Sub dtpNewInsuranceDOB_EditValueChanged(sender As Object, e As EventArgs) Handles dtpNewInsuranceDOB.EditValueChanged
        CheckReadyNewInsurance()
    End Sub

    Private Sub cboNewInsuranceGender_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNewInsuranceGender.SelectedIndexChanged
        CheckReadyNewInsurance()
    End Sub

    Private Sub txtNewInsuranceSubscriberID_EditValueChanged(sender As Object, e As EventArgs) Handles txtNewInsuranceSubscriberID.EditValueChanged
        CheckReadyNewInsurance()
    End Sub

    Private Sub txtExistingPatientLastName_EditValueChanged(sender As Object, e As EventArgs) Handles txtExistingPatientLastName.EditValueChanged

        ' The title also shows the selected case's QCODE text in parentheses.
        Me.Text = "Eligibility for " & txtExistingPatientFirstName.Text & " " & txtExistingPatientLastName.Text &
            " (" & sluExistingPatientQCode.Text & ")"

        CheckReadyExistingPatient()
    End Sub

    Private Sub txtExistingPatientFirstName_EditValueChanged(sender As Object, e As EventArgs) Handles txtExistingPatientFirstName.EditValueChanged

        Me.Text = "Eligibility for " & txtExistingPatientFirstName.Text & " " & txtExistingPatientLastName.Text &
           " (" & sluExistingPatientQCode.Text & ")"

        CheckReadyExistingPatient()

    End Sub

    Private Sub cboExistingPatientGender_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboExistingPatientGender.SelectedIndexChanged
        CheckReadyExistingPatient()
    End Sub

    Private Sub dtpExistingPatientDOB_EditValueChanged(sender As Object, e As EventArgs) Handles dtpExistingPatientDOB.EditValueChanged
        CheckReadyExistingPatient()
    End Sub

    Private Sub txtExistingPatientSubscriberID_EditValueChanged(sender As Object, e As EventArgs) Handles txtExistingPatientSubscriberID.EditValueChanged
        CheckReadyExistingPatient()
    End Sub

    Private Sub txtExistingPatientPayerName_EditValueChanged(sender As Object, e As EventArgs) Handles txtExistingPatientPayerName.EditValueChanged
        CheckReadyExistingPatient()
    End Sub

    Private Sub txtExistingPatientPayerID_EditValueChanged(sender As Object, e As EventArgs) Handles txtExistingPatientPayerID.EditValueChanged
        CheckReadyExistingPatient()
    End Sub


    ''' <summary>
    ''' Same three-step sequence as the new-patient check, run in new-insurance mode.
    ''' </summary>
    Private Sub cmdNewInsCheckNow_Click(sender As Object, e As EventArgs) Handles cmdNewInsCheckNow.Click
        sSelectedMode = "NI"
        GetValues("NI")
        Make270File()
        CheckEligibility("NI")
    End Sub

    ''' <summary>
    ''' Same three-step sequence, run in existing-patient mode.
    ''' </summary>
    Private Sub cmdExistingPatientCheckNow_Click(sender As Object, e As EventArgs) Handles cmdExistingPatientCheckNow.Click
        sSelectedMode = "EP"
        GetValues("EP")
        Make270File()
        CheckEligibility("EP")
    End Sub

    ''' <summary>
    ''' These TextChanged handlers retitle the form on top of the EditValueChanged handlers for the
    ''' same boxes.
    ''' </summary>
    Private Sub txtNewInsuranceFirstName_TextChanged(sender As Object, e As EventArgs) Handles txtNewInsuranceFirstName.TextChanged
        Me.Text = "Eligibility for " & txtNewInsuranceFirstName.Text & " " & txtNewInsuranceLastName.Text
    End Sub

    Private Sub txtNewInsuranceLastName_TextChanged(sender As Object, e As EventArgs) Handles txtNewInsuranceLastName.TextChanged
        Me.Text = "Eligibility for " & txtNewInsuranceFirstName.Text & " " & txtNewInsuranceLastName.Text
    End Sub

    ''' <summary>
    ''' Returns the text from the first doctype tag through the end of the first closing html tag,
    ''' both matched case-sensitively. The +7 is the length of the closing tag. With the doctype at
    ''' 10 and the closing tag at 50, Substring(10, 47) ends at 56, the tag's last character. If
    ''' either tag is missing, the result is "".
    ''' </summary>
    Private Function GetHTMLPart(sInput As String) As String

        Dim iStartHTML As Integer = sInput.IndexOf("<!DOCTYPE HTML>")
        Dim iEndHTML As Integer = sInput.IndexOf("</html>")
        If iStartHTML > -1 And iEndHTML > -1 Then
            Return sInput.Substring(iStartHTML, iEndHTML - iStartHTML + 7)
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Returns one element of an X12 segment. iEl is a zero-based position, so element 0 is the
    ''' segment ID. When iSubEl is 0, the element is returned up to its first sub-element separator;
    ''' when iSubEl is n ≥ 1, the nth component (one-based) is returned. For "NM1*IL*1*DOE", iEl 3
    ''' gives "DOE"; for an element "A:B", iSubEl 2 gives "B".
    ''' </summary>
    Public Function GetFieldValue(iEl As Integer, iSubEl As Integer, strSegmentData As String) As String

        ' Defaults are applied only when a delimiter is still Nothing, so any values already set
        ' are kept.
        If gloElement Is Nothing Then gloElement = "*"
        If gloSubElement Is Nothing Then gloSubElement = ":"
        If gloSegment Is Nothing Then gloSegment = "~"

        Dim strRet As String, strElms() As String, strElement As String

        strElms = Split(strSegmentData, gloElement)

        ' Asking for an element past the end returns "" rather than throwing.
        If iEl > UBound(strElms) Then Return ""

        If iSubEl = 0 Then
            strElement = strElms(iEl)
            If strElement.Contains(gloSubElement) Then
                Dim strSubElms() As String
                strSubElms = Split(strElement, gloSubElement)
                strRet = strSubElms(0)
            Else
                strRet = strElement
            End If
        Else
            strElement = strElms(iEl)
            Dim strSubElms() As String
            strSubElms = Split(strElement, gloSubElement)
            If UBound(strSubElms) < (iSubEl - 1) Then
                Return ""
            Else
                strRet = strSubElms(iSubEl - 1)
            End If
        End If

        ' Strips the segment terminator, which clings to the last element of a segment.
        If strRet.Contains(gloSegment) Then
            strRet = strRet.Replace(gloSegment, "")
        End If


        Return strRet

    End Function

    ''' <summary>
    ''' Finds the first occurrence of sFieldName, skips one more character (the colon), and returns
    ''' the next double-quoted text without its quotes. With the name "last" in quotes and the input
    ''' {"last":"DOE"}, the skip lands on the value's opening quote and the result is DOE. A missing
    ''' name yields "".
    ''' </summary>
    Private Function GetJsonField(sJsonInput As String, sFieldName As String) As String

        'I have to parse the JSON file for results
        Dim findstring = sFieldName 'example "last":"
        Dim findstring_start, findstring_end As Integer, sRet As String = ""
        findstring_start = sJsonInput.IndexOf(findstring)
        If findstring_start > -1 Then
            If sJsonInput.Length > findstring_start + findstring.Length + 1 Then
                sJsonInput = sJsonInput.Substring(findstring_start + findstring.Length + 1)
                findstring_start = sJsonInput.IndexOf(ControlChars.Quote)
                If findstring_start > -1 And findstring_start < sJsonInput.Length + 1 Then
                    findstring_end = sJsonInput.IndexOf(ControlChars.Quote, findstring_start + 1)
                    ' The substring keeps the opening quote, which the Replace on return removes.
                    ' A value with no closing quote makes the length negative, and Substring
                    ' throws.
                    sRet = sJsonInput.Substring(findstring_start, findstring_end - findstring_start)
                End If
            End If
        End If

        Return sRet.Replace(ControlChars.Quote, "")

    End Function

    ''' <summary>
    ''' Cuts the input from the first "ISA*" to just before the last "~", so the final segment loses
    ''' its terminator. It then removes CR and LF and puts a line break after each remaining "~" so
    ''' that each segment sits on its own line. Input without "ISA*" comes back unchanged, with no
    ''' reformatting.
    ''' </summary>
    Private Function Get271Part(sInput As String) As String

        Dim iStartHTML As Integer = sInput.IndexOf("ISA*")
        Dim sRet As String = ""
        If iStartHTML > -1 Then
            sRet = sInput.Substring(iStartHTML)
            Dim iLastMark = sRet.LastIndexOf("~")
            If iLastMark > -1 Then sRet = sRet.Substring(0, iLastMark)
        Else
            Return sInput
        End If
        sRet = sRet.Replace(ControlChars.Cr, "")
        sRet = sRet.Replace(ControlChars.Lf, "")
        sRet = sRet.Replace("~", "~" & ControlChars.NewLine)
        Return sRet

    End Function

End Class
