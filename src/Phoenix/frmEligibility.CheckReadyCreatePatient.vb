' Enables the three "check now" buttons only once the provider, payer and patient fields they need
' are filled, and turns an X12 271 eligibility response into database records. CheckReady,
' CheckReadyNewInsurance and CheckReadyExistingPatient each reset their button to disabled and
' re-enable it only after every required field passes. CreatePatientFrom271 splits the response
' into segments and collects payer, subscriber, address, birth date, issue date and plan values.
' It then adds an insurer in "NI" mode, a plan if found, a patient, and a case, links the
' form-level eligibility row to the new patient and case, and opens the patient form. It relies on
' the form-level connection cnLocal, the mode sSelectedMode, iEligibilityUID and iCaseUID.
Imports DevExpress.XtraEditors.Controls
Imports EDI_PT
Imports System.IO
Imports System.Data.SqlClient
Imports EdiExtenders
Imports Newtonsoft.Json
Imports System.Security.Cryptography.X509Certificates
Partial Public Class frmEligibility
    Inherits System.Windows.Forms.Form

    'Variables

    Private Sub CheckReady()

        ' Disabling first means any early exit below leaves the button off; only input that passes
        ' every check reaches the line that enables it.
        cmdNewPatientCheckNow.Enabled = False
        ' A provider counts as given when one is picked in the combo, or when last name, NPI and
        ' tax ID are all typed; for example, no selection with a blank NPI exits here.
        If cboProvider.SelectedIndex = -1 And (txtProviderLast.Text = "" Or txtProviderNPI.Text = "" Or txtProviderTaxID.Text = "") Then
            Exit Sub
        End If

        ' Insurance counts as given when the lookup shows text, or when both the typed name and
        ' payer ID are filled.
        If (lupInsurance.Text = "" And (txtNewPatientInsName.Text = "" Or txtNewPatientInsPayerID.Text = "")) Then
            Exit Sub
        End If

        If txtNewPatientFirst.Text = "" Then
            Exit Sub
        End If
        If txtNewPatientLast.Text = "" Then
            Exit Sub
        End If
        ' An empty or unparseable birth date keeps the button disabled.
        If Not IsDate(dtpNewPatientDOB.EditValue) Then
            Exit Sub
        End If
        ' Index -1 means no gender has been chosen.
        If cboNewPatientGender.SelectedIndex < 0 Then
            Exit Sub
        End If
        If txtNewPatientSubscriberID.Text = "" Then
            Exit Sub
        End If

        cmdNewPatientCheckNow.Enabled = True

    End Sub

    ''' <summary>
    ''' Gates the new-insurance button with the same provider rule as CheckReady, but the payer name
    ''' and payer ID must both be typed; there is no lookup alternative.
    ''' </summary>
    Private Sub CheckReadyNewInsurance()

        cmdNewInsCheckNow.Enabled = False
        If cboProvider.SelectedIndex = -1 And (txtProviderLast.Text = "" Or txtProviderNPI.Text = "" Or txtProviderTaxID.Text = "") Then
            Exit Sub
        End If

        If txtNewInsuranceName.Text = "" Then
            Exit Sub
        End If
        If txtNewInsurancePayerID.Text = "" Then
            Exit Sub
        End If

        If txtNewInsuranceFirstName.Text = "" Then
            Exit Sub
        End If
        If txtNewInsuranceLastName.Text = "" Then
            Exit Sub
        End If
        If Not IsDate(dtpNewInsuranceDOB.EditValue) Then
            Exit Sub
        End If
        If cboNewInsuranceGender.SelectedIndex < 0 Then
            Exit Sub
        End If
        If txtNewInsuranceSubscriberID.Text = "" Then
            Exit Sub
        End If

        cmdNewInsCheckNow.Enabled = True

    End Sub


    ''' <summary>
    ''' Gates the existing-patient button the same way, reading payer and patient values from the
    ''' existing-patient fields.
    ''' </summary>
    Private Sub CheckReadyExistingPatient()

        cmdExistingPatientCheckNow.Enabled = False
        If cboProvider.SelectedIndex = -1 And (txtProviderLast.Text = "" Or txtProviderNPI.Text = "" Or txtProviderTaxID.Text = "") Then
            Exit Sub
        End If

        If txtExistingPatientPayerName.Text = "" Then
            Exit Sub
        End If
        If txtExistingPatientPayerID.Text = "" Then
            Exit Sub
        End If

        If txtExistingPatientFirstName.Text = "" Then
            Exit Sub
        End If
        If txtExistingPatientLastName.Text = "" Then
            Exit Sub
        End If
        If Not IsDate(dtpExistingPatientDOB.EditValue) Then
            Exit Sub
        End If
        If cboExistingPatientGender.SelectedIndex < 0 Then
            Exit Sub
        End If
        If txtExistingPatientSubscriberID.Text = "" Then
            Exit Sub
        End If

        cmdExistingPatientCheckNow.Enabled = True

    End Sub

    ''' <summary>
    ''' Reads the 271 text in one pass, then writes rows in a fixed order: insurer (only in "NI"
    ''' mode), plan, patient, case, eligibility link. Each step feeds the next the UID it got back.
    ''' </summary>
    Private Sub CreatePatientFrom271(ByVal sData As String)

        Dim arr() As String
        Dim i As Integer

        Dim sFirst As String = ""
        Dim sLast As String = ""
        Dim sMiddle As String = ""
        Dim sID As String = ""
        Dim sGrpNumber As String = ""
        Dim sPlanRef As String = ""
        Dim sAddress1 As String = ""
        Dim sAddress2 As String = ""
        Dim sCity As String = ""
        Dim sState As String = ""
        Dim sZip As String = ""
        Dim sTemp As String = ""
        ' Default birth date when no DMG segment with a usable date is present.
        Dim dDOB As Date = "01/01/1900"
        ' Default issue date is January 1 of the current year, kept when no DTP*102 or DTP*346
        ' date has 8 characters.
        Dim dIssueDate As Date = ("01/01/" + Today.Year.ToString)
        Dim sGender As String = ""
        Dim sQCode As String = ""
        Dim iPatientID As Integer = -1
        Dim sName As String = ""
        Dim sPayerID As String = ""
        Dim sQCodeTrimmed As String = ""
        Dim lQCodes As List(Of String)
        Dim iID As Integer = -1
        Dim sBenefitCode As String
        Dim sArrTemp() As String
        Dim sNewPlan As String = ""
        ' Repetition delimiter used to split EB code lists; ":" applies until an ISA segment
        ' supplies another.
        Dim gsPTDelimiter As String = ":"

        ' Strips existing line breaks and puts CRLF after each "~". For example,
        ' "ISA*..~NM1*PR*..~" splits into "ISA*..~", LF+"NM1*PR*..~" and a final LF. The leading
        ' LF on each piece is removed inside the loop.
        sData = sData.Replace(vbCr, "")
        sData = sData.Replace(vbLf, "")
        sData = sData.Replace("~", "~" & vbCrLf)
        arr = sData.Split(vbCr)

        ' Each piece but the last is visited; when the data ends in "~", the last piece holds only
        ' the leftover line feed.
        For i = 0 To UBound(arr) - 1

            arr(i) = arr(i).Replace(vbLf, "")

            ' Segment prefixes are matched with "*" as the element separator.
            If arr(i).StartsWith("ISA*") Then
                ' The delimiter is taken from field 11 of the ISA header.
                gsPTDelimiter = GetFieldValue(11, 0, arr(i))
            ElseIf arr(i).StartsWith("NM1*PR*") Then
                sName = GetFieldValue(3, 0, arr(i))
                sPayerID = GetFieldValue(9, 0, arr(i))
            ElseIf arr(i).StartsWith("NM1*IL*") Then
                sFirst = GetFieldValue(4, 0, arr(i))
                sLast = GetFieldValue(3, 0, arr(i))
                sMiddle = GetFieldValue(5, 0, arr(i))
                sID = GetFieldValue(9, 0, arr(i))
            ElseIf arr(i).StartsWith("REF*18") Then
                sPlanRef = GetFieldValue(2, 0, arr(i))
            ElseIf arr(i).StartsWith("REF*1L") Then
                sGrpNumber = GetFieldValue(2, 0, arr(i))
            ElseIf arr(i).StartsWith("N3*") And sLast <> "" And sAddress1 = "" Then
                'The patient address follows the name
                sAddress1 = GetFieldValue(1, 0, arr(i))
                ' Only the first N3 seen after the subscriber name is used; N3 segments before
                ' NM1*IL or after the address is set are ignored.
                sAddress2 = GetFieldValue(2, 0, arr(i))
                ' Steps onto the following segment and checks it for N4. Because the index was
                ' advanced, the loop does not visit that segment again.
                i = i + 1
                arr(i) = arr(i).Replace(vbLf, "")
                If arr(i).StartsWith("N4*") Then
                    sCity = GetFieldValue(1, 0, arr(i))
                    sState = GetFieldValue(2, 0, arr(i))
                    sZip = GetFieldValue(3, 0, arr(i))
                End If
            ElseIf arr(i).StartsWith("DMG*D8") Then
                'We found the DOB
                sTemp = GetFieldValue(2, 0, arr(i))
                sGender = GetFieldValue(3, 0, arr(i))
                ' A date of any other length leaves the default birth date in place.
                If sTemp.Length = 8 Then
                    ' CCYYMMDD is parsed in that exact form, whatever the current culture.
                    dDOB = Date.ParseExact(sTemp, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
                End If
            ElseIf arr(i).StartsWith("DTP*102") Or arr(i).StartsWith("DTP*346") Then
                'We found the contract date
                sTemp = GetFieldValue(3, 0, arr(i))
                ' When several matching DTP segments appear, the last one with an 8-character date
                ' wins.
                If sTemp.Length = 8 Then
                    dIssueDate = Date.ParseExact(sTemp, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
                End If
            ElseIf arr(i).StartsWith("EB*") Then
                'We found the plan name
                sBenefitCode = GetFieldValue(3, 0, arr(i))
                ' For example, a code list "1^30" with "^" as delimiter gives {"1","30"}; a single
                ' code like "30" gives one element.
                sArrTemp = sBenefitCode.Split(gsPTDelimiter)
                ' Only the first EB segment whose list contains "1" or "30" supplies the plan
                ' name; later ones are skipped once sNewPlan is set.
                If (sArrTemp.Contains("1") Or sArrTemp.Contains("30")) And sNewPlan = "" Then
                    sNewPlan = GetFieldValue(5, 0, arr(i))
                End If
            End If

        Next

        ' In "NI" mode a new insurer row is created from the payer segment; otherwise the insurer
        ' chosen in lupInsurance is used.
        If sSelectedMode = "NI" Then 'patient
            'Get a unique qcode from the insurance name
            If sName.Length > 5 Then sQCodeTrimmed = sName.Substring(0, 5) Else sQCodeTrimmed = sName
            lQCodes = New List(Of String)
            ' Loads every existing code starting with the prefix, so the loop below can choose an
            ' unused suffix.
            Using cmd As New SqlCommand("SELECT QCODE FROM INSURANCE WHERE QCODE LIKE @QCODE + '%'", cnLocal)
                cmd.Parameters.AddWithValue("@QCODE", sQCodeTrimmed)
                Try
                    Using reader As SqlDataReader = cmd.ExecuteReader()
                        While reader.Read()
                            lQCodes.Add(reader(0))
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            ' Suffixes are padded with spaces, not zeros. With prefix "AETNA" and "AETNA   0"
            ' already taken, the code becomes "AETNA   1".
            For i = 0 To 9999
                If lQCodes.Contains(sQCodeTrimmed & i.ToString.PadLeft(4)) = False Then
                    sQCodeTrimmed = sQCodeTrimmed & i.ToString.PadLeft(4)
                    Exit For
                End If
            Next


            'Now add the insurance
            Using cmd As New SqlCommand("INSERT INTO [INSURANCE] ([QCODE],[NAME],[RT_EDI],[CLAIM_PAYER_ID], [ELIGIBILITY_PAYER_ID], [REALTIME_PAYER_ID], [INACTIVE]) " &
                                        "VALUES (@QCODE,@NAME, @RT_EDI, @CLAIM_PAYER_ID, @ELIGIBILITY_PAYER_ID, @REALTIME_PAYER_ID,@INACTIVE); SELECT @@IDENTITY", cnLocal)
                cmd.Parameters.AddWithValue("@QCODE", sQCodeTrimmed)
                cmd.Parameters.AddWithValue("@NAME", sName)
                cmd.Parameters.AddWithValue("@CLAIM_PAYER_ID", sPayerID)
                cmd.Parameters.AddWithValue("@ELIGIBILITY_PAYER_ID", sPayerID)
                cmd.Parameters.AddWithValue("@REALTIME_PAYER_ID", sPayerID)
                cmd.Parameters.AddWithValue("@RT_EDI", sQCodeTrimmed)
                cmd.Parameters.AddWithValue("@INACTIVE", 0)
                Try
                    ' @@IDENTITY returns the new insurer UID. On failure the method exits before
                    ' any plan, patient or case is written.
                    iID = cmd.ExecuteScalar()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub 'something didn't work
                End Try
            End Using
            'now create the new plan
            If sNewPlan <> "" Then
                ' IF NOT EXISTS keeps one plan per insurer and name, so running this twice for the
                ' same plan adds no duplicate row.
                Using cmd As New SqlCommand("IF NOT EXISTS (SELECT 1 FROM INSURANCE_PLANS WHERE INSURANCE_UID = @INSURANCE_UID And Name = @NAME) " &
                                        "INSERT INTO [INSURANCE_PLANS] ([INSURANCE_UID],[NAME],[PARTICIPATING]) " &
                                        "VALUES (@INSURANCE_UID,@NAME,'')",
               cnLocal)
                    cmd.Parameters.AddWithValue("@INSURANCE_UID", iID)
                    cmd.Parameters.AddWithValue("@NAME", sNewPlan)

                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try

                End Using
            End If
        Else
            ' The selected lookup value is taken as the insurer UID.
            iID = lupInsurance.EditValue

            If sNewPlan <> "" Then
                Using cmd As New SqlCommand("IF NOT EXISTS (SELECT 1 FROM INSURANCE_PLANS WHERE INSURANCE_UID = @INSURANCE_UID And Name = @NAME) " &
                                        "INSERT INTO [INSURANCE_PLANS] ([INSURANCE_UID],[NAME],[PARTICIPATING]) " &
                                        "VALUES (@INSURANCE_UID,@NAME,'')",
               cnLocal)
                    ' An empty lookup passes DBNull, because AddWithValue cannot take Nothing as a
                    ' value.
                    cmd.Parameters.AddWithValue("@INSURANCE_UID", If(lupInsurance.EditValue, DBNull.Value))
                    cmd.Parameters.AddWithValue("@NAME", sNewPlan)

                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try

                End Using
            End If

        End If

        'create the patient
        sQCode = AutoChart(sFirst, sLast, dDOB.ToString("yyyyMMdd"), sAddress1)
        Dim sSQL As String
        sSQL = "INSERT INTO [PATIENT] ([QCODE],[LNAME],[FNAME],[MIDDLE],[ADDRESS],[ADDRESS2],[CITY],[STATE],[ZIP],[DOB],[SEX],[Inactive],[NEW_PATIENT_DATE])"
        sSQL = sSQL & " VALUES (@QCODE,@LNAME,@FNAME,@MIDDLE,@ADDRESS,@ADDRESS2,@CITY,@STATE,@ZIP,@DOB,@SEX,@Inactive,@NEW_PATIENT_DATE); SELECT @@IDENTITY"
        Using cmd As New SqlCommand(sSQL, cnLocal)
            cmd.Parameters.AddWithValue("@QCODE", sQCode)
            cmd.Parameters.AddWithValue("@LNAME", sLast)
            cmd.Parameters.AddWithValue("@FNAME", sFirst)
            cmd.Parameters.AddWithValue("@MIDDLE", sMiddle)
            cmd.Parameters.AddWithValue("@ADDRESS", sAddress1)
            cmd.Parameters.AddWithValue("@ADDRESS2", sAddress2)
            cmd.Parameters.AddWithValue("@CITY", sCity)
            cmd.Parameters.AddWithValue("@STATE", sState)
            cmd.Parameters.AddWithValue("@ZIP", sZip)
            cmd.Parameters.AddWithValue("@DOB", dDOB)
            ' Only "M" maps to 1; "F", any other code, or a missing DMG segment all map to 0.
            If sGender = "M" Then
                cmd.Parameters.AddWithValue("@SEX", 1)
            Else
                cmd.Parameters.AddWithValue("@SEX", 0)
            End If
            cmd.Parameters.AddWithValue("@Inactive", 0)
            cmd.Parameters.AddWithValue("@NEW_PATIENT_DATE", Today)

            Try
                ' The new patient UID is needed for the case and eligibility rows. On failure the
                ' method exits, and any insurer or plan rows added above stay in place.
                iPatientID = cmd.ExecuteScalar()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub 'something didn't work
            End Try

        End Using

        'create the patient case
        sSQL = "INSERT INTO [Patient_Case] ([PTID],[ACTIVE],[QCODE],[CASE_DATE],[PRI_INS],[PRI_TYPE],[PRIPLAN],[PRIGRP],[PRIINSID],[PRI_ISSUE_DATE])"
        ' PRI_TYPE is filled from the insurer's INSURANCE_TYPE, looked up by the same UID passed
        ' as PRI_INS.
        sSQL = sSQL & " VALUES (@PTID,@ACTIVE,@QCODE,@CASE_DATE,@PRI_INS,(SELECT INSURANCE_TYPE FROM INSURANCE WHERE UID=@INSUID), @PRIPLAN, @PRIGRP,@PRIINSID,@PRI_ISSUE_DATE); SELECT @@IDENTITY"
        Using cmd As New SqlCommand(sSQL, cnLocal)
            cmd.Parameters.AddWithValue("@PTID", iPatientID)
            cmd.Parameters.AddWithValue("@ACTIVE", 1)
            ' Uses the insurer code and UID from above when a new insurer was added; otherwise it
            ' uses the lookup's text and value.
            If sSelectedMode = "NI" Then
                ' Mirrors the insurer step: the generated code and new UID in "NI" mode, the
                ' lookup's text and value otherwise.
                cmd.Parameters.AddWithValue("@QCODE", sQCodeTrimmed)
                cmd.Parameters.AddWithValue("@PRI_INS", iID)
                cmd.Parameters.AddWithValue("@INSUID", iID)
                cmd.Parameters.AddWithValue("@PRIPLAN", sNewPlan)
            Else
                cmd.Parameters.AddWithValue("@QCODE", lupInsurance.Text)
                cmd.Parameters.AddWithValue("@PRI_INS", lupInsurance.EditValue)
                cmd.Parameters.AddWithValue("@INSUID", lupInsurance.EditValue)
                cmd.Parameters.AddWithValue("@PRIPLAN", sNewPlan)
            End If

            cmd.Parameters.AddWithValue("@CASE_DATE", Today)
            cmd.Parameters.AddWithValue("@PRIGRP", sGrpNumber)
            cmd.Parameters.AddWithValue("@PRIINSID", sID)
            cmd.Parameters.AddWithValue("@PRI_ISSUE_DATE", dIssueDate)
            Try
                ' The case UID goes into the form-level iCaseUID, which the eligibility update
                ' below reads.
                iCaseUID = cmd.ExecuteScalar()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub 'something didn't work
            End Try
        End Using

        'Update the eligibility
        Using cmd As New SqlCommand("UPDATE [ELIGIBILITY] SET [PTID] = @PTID, [CASEID] = @CASEID WHERE UID=@UID",
                                    cnLocal)
            ' Links the eligibility row named by iEligibilityUID to the new patient and case. A
            ' failure here only shows a message, and the patient form still opens.
            cmd.Parameters.AddWithValue("@PTID", iPatientID)
            cmd.Parameters.AddWithValue("@CASEID", iCaseUID)
            cmd.Parameters.AddWithValue("@UID", iEligibilityUID)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        'Open the patient file
        Dim child As frmPatient
        ' Opens the new patient as an MDI child of frmMain2 before this form closes itself.
        child = New frmPatient(iPatientID, Me, Nothing, Nothing)
        child.MdiParent = frmMain2
        child.Show()

        Me.Close()
    End Sub


End Class
