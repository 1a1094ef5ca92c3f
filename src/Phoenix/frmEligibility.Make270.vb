' Builds an X12 270 eligibility inquiry from the form's data and records the matching 271 response
' in one ELIGIBILITY row. GetValues reserves that row and gets its batch ID. It then gathers
' service type codes, provider details and the details from one patient panel into class-scope
' fields. Make270File turns those fields into 270 segment text in txt270.
' UpdatePatientEligibilityTableWithKeyFields parses txt271 and writes the extracted values, both
' files and an HTML rendering back to the row keyed by iEligibilityUID, so GetValues must run
' first.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraRichEdit

Partial Public Class frmEligibility
    Inherits System.Windows.Forms.Form

    'class scope variables

    Private Sub GetValues(ByVal sValueSource As String)

        ' Stays -1 (no patient record) unless the "EP" branch below assigns it, and -1 is what
        ' gets written to PTID.
        Dim iPatientUID As Integer

        ' Every output field is reset first, so an early Return leaves blanks rather than values
        ' left from a previous check.
        sBatchID = ""
        sSpecialty = ""
        sInsuranceName = ""
        sInsurancePayerID = ""
        sProviderFirst = ""
        sProviderLast = ""
        sProviderMiddle = ""
        sProviderTaxID = ""
        sProviderNPI = ""
        sPatientLast = ""
        sPatientFirst = ""
        sPatientMiddle = ""
        sSubscriberID = ""
        dtpDOB = "01/01/1900"
        sPatientGenderCode = ""

        iPatientUID = -1

        ' The server computes the next batch ID inside the insert, starting at 1001 on an empty
        ' table (ISNULL gives 1000, plus 1). If the current maximum is 1042, the new row gets
        ' 1043. SELECT @@IDENTITY returns the new row's UID, which every later statement in this
        ' code uses as its key.
        Using sqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand("INSERT INTO [ELIGIBILITY] ([BATCHID],[CHECKED_BY], [CHECKED_ON]) VALUES ((SELECT ISNULL(MAX(BATCHID), 1000) + 1 FROM ELIGIBILITY), @CHECKEDBY, @CHECKEDON); SELECT @@IDENTITY", cnLocal)
            sqlCommand.Parameters.AddWithValue("@CHECKEDBY", frmMain2.lblCurrentUser.Text)
            sqlCommand.Parameters.AddWithValue("@CHECKEDON", Now)
            Try
                iEligibilityUID = sqlCommand.ExecuteScalar
            Catch ex As Exception
                MsgBox(ex.Message)
                Return
            End Try
        End Using

        ' Stops before any UID-keyed work if the returned UID is negative.
        If iEligibilityUID < 0 Then
            MsgBox("There was an unexpected error reserving the batch ID for the Patient Eligibility table", , "Could not assign batch ID")
            Return
        End If

        ' The batch ID is read back because it was computed on the server, not here.
        Using sqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT BATCHID FROM ELIGIBILITY WHERE UID=@UID", cnLocal)
            sqlCommand.Parameters.AddWithValue("@UID", iEligibilityUID)
            Try
                Using sqlReader As SqlClient.SqlDataReader = sqlCommand.ExecuteReader
                    Do While sqlReader.Read
                        ' UID selects at most one row, so if nothing matches, sBatchID stays
                        ' empty.
                        sBatchID = sqlReader(0).ToString

                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Return
            End Try
        End Using


        ' Collects the EB03 service type codes flagged for 270 use, in display order, joined by
        ' carets. For example, rows 30, 33 and 35 give "30^33^35^". The caret matches the
        ' repetition separator declared in the ISA segment.
        Using sqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT VALUE FROM ANSI_CODES WHERE FILE_TYPE = '271' AND SEGMENT='EB' AND ELEMENT =3 and EXTENDED_VALUES LIKE '%|270|%' ORDER BY DISPLAY_ORDER", cnLocal)
            Try
                Using sqlReader As SqlClient.SqlDataReader = sqlCommand.ExecuteReader
                    Do While sqlReader.Read
                        sSpecialty &= sqlReader(0).ToString & "^"
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Return
            End Try
        End Using

        'if there are codes, trim the final caret.  Otherwise, set the specialty codes to "general" (30)
        If sSpecialty = "" Then
            sSpecialty = "30"
        Else
            ' Drops only the trailing separator, so "30^33^35^" becomes "30^33^35".
            sSpecialty = sSpecialty.Substring(0, sSpecialty.Length - 1)
        End If


        'provider
        If cboProvider.SelectedIndex > -1 Then

            ' lstProviderUIDs is indexed in step with cboProvider's items. The lookup fills the
            ' provider text boxes instead of the fields directly, so the fields below are read
            ' from the boxes whether or not a provider was selected.
            Using sqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT * FROM PROVIDER WHERE UID=@UID", cnLocal)
                sqlCommand.Parameters.AddWithValue("@UID", lstProviderUIDs.Item(cboProvider.SelectedIndex))
                Try
                    Using sqlReader As SqlClient.SqlDataReader = sqlCommand.ExecuteReader
                        Do While sqlReader.Read
                            txtProviderLast.Text = sqlReader("LAST_NAME").ToString
                            txtProviderFirst.Text = sqlReader("FIRST_NAME").ToString
                            txtProviderMiddle.Text = sqlReader("MIDDLE").ToString
                            txtProviderNPI.Text = sqlReader("NPI").ToString
                            txtProviderTaxID.Text = sqlReader("TAXID").ToString

                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Return
                End Try
            End Using
        End If

        sProviderFirst = txtProviderFirst.Text
        sProviderLast = txtProviderLast.Text
        sProviderMiddle = txtProviderMiddle.Text
        sProviderTaxID = txtProviderTaxID.Text
        sProviderNPI = txtProviderNPI.Text

        'insurance
        Select Case sValueSource
            ' "EP" reads the txtExistingPatient controls, "NI" the txtNewInsurance controls, and
            ' any other value the txtNewPatient controls.
            Case "EP"
                sInsuranceName = txtExistingPatientPayerName.Text
                sInsurancePayerID = txtExistingPatientPayerID.Text
                sPatientLast = txtExistingPatientLastName.Text
                sPatientFirst = txtExistingPatientFirstName.Text
                sPatientMiddle = txtExistingPatientMiddle.Text
                sSubscriberID = txtExistingPatientSubscriberID.Text
                dtpDOB = dtpExistingPatientDOB.EditValue
                ' Only index 1 maps to "M". Any other index, including -1 when nothing is
                ' selected, gives "F".
                If cboExistingPatientGender.SelectedIndex = 1 Then sPatientGenderCode = "M" Else sPatientGenderCode = "F"
                ' Only this branch sets a patient UID, so the "NI" and default paths store PTID
                ' -1.
                iPatientUID = sluExistingPatientQCode.EditValue
            Case "NI"
                sInsuranceName = txtNewInsuranceName.Text
                sInsurancePayerID = txtNewInsurancePayerID.Text
                sPatientLast = txtNewInsuranceLastName.Text
                sPatientFirst = txtNewInsuranceFirstName.Text
                sPatientMiddle = txtNewInsuranceMiddle.Text
                sSubscriberID = txtNewInsuranceSubscriberID.Text
                dtpDOB = dtpNewInsuranceDOB.EditValue
                If cboNewInsuranceGender.SelectedIndex = 1 Then sPatientGenderCode = "M" Else sPatientGenderCode = "F"
            Case Else
                sInsuranceName = txtNewPatientInsName.Text
                sInsurancePayerID = txtNewPatientInsPayerID.Text
                sPatientLast = txtNewPatientLast.Text
                sPatientFirst = txtNewPatientFirst.Text
                sPatientMiddle = txtNewPatientMiddle.Text
                sSubscriberID = txtNewPatientSubscriberID.Text
                dtpDOB = dtpNewPatientDOB.EditValue
                If cboNewPatientGender.SelectedIndex = 1 Then sPatientGenderCode = "M" Else sPatientGenderCode = "F"
        End Select

        ' if we have a PTID, update the 270 record with the patient info for reference

        Using sqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE [ELIGIBILITY] SET [PTID] = @PTID, [CASEID] = @CASEID, PATIENT_LAST=@PATIENT_LAST, PATIENT_FIRST=@PATIENT_FIRST, PATIENT_MIDDLE=@PATIENT_MIDDLE, PATIENT_ID=@PATIENT_ID, PATIENT_DOB=@PATIENT_DOB WHERE UID=@UID", cnLocal)
            sqlCommand.Parameters.AddWithValue("@PTID", iPatientUID)
            sqlCommand.Parameters.AddWithValue("@CASEID", iCaseUID)
            sqlCommand.Parameters.AddWithValue("@PATIENT_LAST", sPatientLast)
            sqlCommand.Parameters.AddWithValue("@PATIENT_FIRST", sPatientFirst)
            sqlCommand.Parameters.AddWithValue("@PATIENT_MIDDLE", sPatientMiddle)
            sqlCommand.Parameters.AddWithValue("@PATIENT_ID", sSubscriberID)
            ' The date of birth is stored as text in the current culture's short date format, not
            ' as a date value.
            sqlCommand.Parameters.AddWithValue("@PATIENT_DOB", dtpDOB.ToShortDateString)
            sqlCommand.Parameters.AddWithValue("@UID", iEligibilityUID)
            Try
                sqlCommand.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Depends on GetValues having filled the class-scope fields, and on sBatchID above all, which
    ''' feeds every control number.
    ''' </summary>
    Private Sub Make270File()
        Dim s270File As String

        'Begin Control Segment (p 29-31)
        s270File = "ISA*00*          *00*          *ZZ*SUBMITTERID    *ZZ*RECEIVERID     *" & Format(Date.Today, "yyMMdd") & "*" & Format(Now, "HHmm") & "*^*00501*" & RJZF(sBatchID, 9) & "*0*P*:~" & vbCrLf
        ' GS06 and BHT03 carry the unpadded batch ID. GS08 and ST03 name the 005010X279A1
        ' implementation guide.
        s270File &= "GS*HS*SUBMITTERID*GSRECEIVERID*" & Format(Date.Today, "yyyyMMdd") & "*" & Format(Now, "HHmm") & "*" & sBatchID & "*X*005010X279A1~" & vbCrLf
        s270File &= "ST*270*" & RJZF(sBatchID, 9) & "*005010X279A1~" & vbCrLf '9 is the max digits for SE01
        s270File &= "BHT*0022*13*" & sBatchID & "*" & Format(Date.Today, "yyyyMMdd") & "*" & Format(Now, "HHmm") & "~" & vbCrLf

        'Begin Subscriber Information (p43,52,116) add segment hierarchy counter
        s270File &= "HL*1**20*1~" & vbCrLf
        s270File &= "NM1*PR*2*" & sInsuranceName & "*****PI*" & sInsurancePayerID & "~" & vbCrLf

        '"2100A - NM1/PER
        '"2100B - LX01/NM1/PER/PRV
        s270File &= "HL*2*1*21*1~" & vbCrLf
        s270File &= "NM1*1P*1*" & sProviderLast & "*" & sProviderFirst & "*" & sProviderMiddle & "***XX*" & sProviderNPI & "~" & vbCrLf
        s270File &= "HL*3*2*22*0~" & vbCrLf
        ' The batch ID doubles as the trace number, and the provider tax ID fills TRN03.
        s270File &= "TRN*1*" & sBatchID & "*" & sProviderTaxID & "~" & vbCrLf
        s270File &= "NM1*IL*1*" & sPatientLast & "*" & sPatientFirst & "*" & sPatientMiddle & "***MI*" & sSubscriberID & "~" & vbCrLf '** represents both the prefix and suffix.  Infrequently used, but should probably be added
        ' D8 tells the receiver the date is in CCYYMMDD form, which the yyyyMMdd format produces.
        s270File &= "DMG*D8*" & Format(dtpDOB, "yyyyMMdd") & "*" & sPatientGenderCode & "~" & vbCrLf

        ' EQ01 carries the caret-joined code list. EQ is the last detail segment, so the trailer's
        ' SE01 of 12 counts ST, BHT, three HL, three NM1, TRN, DMG, EQ and SE itself. Adding a
        ' segment here means changing that count.
        s270File &= "EQ*" & sSpecialty & "~" & vbCrLf

        'Trailer Section for 270
        s270File &= "SE*12*" & RJZF(sBatchID, 9) & "~" & vbCrLf & "GE*1*" & sBatchID & "~" & vbCrLf & "IEA*1*" & RJZF(sBatchID, 9) & "~"
        ' Uppercases every field, including names and IDs typed by the user. SE02 and IEA02 reuse
        ' the same padded batch ID as ST02 and ISA13, as the envelopes require.
        s270File = s270File.ToUpper
        ' The text is kept only in txt270, and UpdatePatientEligibilityTableWithKeyFields later
        ' stores it from there.
        txt270.Text = s270File
    End Sub

    ''' <summary>
    ''' Left-pads with zeros to iLength, or keeps only the leftmost iLength characters when the
    ''' input is longer. For example, ("1043", 9) gives "000001043" and ("12345678901", 9) gives
    ''' "123456789". The return type is not declared, so the result comes back as Object.
    ''' </summary>
    Private Function RJZF(ByVal sInput As String, ByVal iLength As Integer)
        Dim iZeros As Integer
        If sInput.Length > iLength Then
            Return sInput.Substring(0, iLength)
        Else
            iZeros = iLength - sInput.Length
            Return (String.Join("", Enumerable.Repeat("0", iZeros))) & sInput
        End If
    End Function

    Private Sub UpdatePatientEligibilityTableWithKeyFields()
        'used to load Copay, Indv Deductible, Family Deductible, Co-Insurance etc fields fro the response txt
        Dim s271Text As String = txt271.Text
        Dim sRespLine, sInsuranceName, sHomeDeductible As String

        Dim i As Integer
        sInsuranceName = ""
        sHomeDeductible = ""
        sRespLine = ""

        Dim decCoPay, decCoInsurance, decDedOutsideNetwork, decIndvDeductible As Decimal
        decCoPay = 0.0
        decCoInsurance = 0.0
        decDedOutsideNetwork = 0.0
        decIndvDeductible = 0.0

        ' Line breaks are removed so that "~" alone separates segments and no segment starts with
        ' a stray CR or LF that would defeat the StartsWith tests.
        s271Text = s271Text.Replace(vbCr, "")
        s271Text = s271Text.Replace(vbLf, "")
        Dim asArray As String() = s271Text.Split("~")

        ' The last element, the text after the final "~", is not examined. Later matches overwrite
        ' earlier ones, so the last qualifying segment in the response decides each value.
        For i = 0 To UBound(asArray) - 1
            If asArray(i).StartsWith("NM1*PR*") Then _
                sInsuranceName = GetFieldValue(3, 0, asArray(i))

            ' Matches active coverage (EB01 = 1) with an empty coverage level and service type 30.
            If asArray(i).StartsWith("EB*1**30*") Then _
                sHomeDeductible = GetFieldValue(5, 0, asArray(i))

            ' For co-payment segments, field 7 sets the co-pay. When field 12 is "N" or "Y", the
            ' same amount also becomes the outside-network or the individual deductible.
            If asArray(i).StartsWith("EB*B*") Then
                If IsNumeric(GetFieldValue(7, 0, asArray(i))) Then
                    decCoPay = GetFieldValue(7, 0, asArray(i))
                End If

                If GetFieldValue(12, 0, asArray(i)) = "N" And IsNumeric(GetFieldValue(7, 0, asArray(i))) Then
                    decDedOutsideNetwork = GetFieldValue(7, 0, asArray(i))
                ElseIf GetFieldValue(12, 0, asArray(i)) = "Y" And IsNumeric(GetFieldValue(7, 0, asArray(i))) Then
                    decIndvDeductible = GetFieldValue(7, 0, asArray(i))
                End If

            End If

            ' For co-insurance segments, the numeric value comes from field 8, not field 7.
            If asArray(i).StartsWith("EB*A*") Then
                If IsNumeric(GetFieldValue(8, 0, asArray(i))) Then
                    decCoInsurance = GetFieldValue(8, 0, asArray(i))
                End If
            End If

            ' Sets the eligibility flag: "Y" for codes 1 to 5 on service type 30 or 1, "N" for
            ' codes 6 to 8 on those types, "U" for U, and "E" for any AAA reject segment. For
            ' example, EB*1**30 followed later by an AAA segment ends as "E".
            If asArray(i).StartsWith("EB*1*") Or _
                  asArray(i).StartsWith("EB*2*") Or _
                  asArray(i).StartsWith("EB*3*") Or _
                  asArray(i).StartsWith("EB*4*") Or _
                  asArray(i).StartsWith("EB*5*") Then

                If GetFieldValue(3, 0, asArray(i)) = "30" Or GetFieldValue(3, 0, asArray(i)) = "1" Then
                    sRespLine = "Y"
                End If

            ElseIf asArray(i).StartsWith("EB*6*") Or _
                asArray(i).StartsWith("EB*7*") Or _
                asArray(i).StartsWith("EB*8*") Then

                If GetFieldValue(3, 0, asArray(i)) = "30" Or GetFieldValue(3, 0, asArray(i)) = "1" Then
                    sRespLine = "N"
                End If

            ElseIf asArray(i).StartsWith("EB*U*") Or _
            asArray(i).StartsWith("EB*7*") Or _
            asArray(i).StartsWith("EB*8*") Then
                sRespLine = "U"
            ElseIf asArray(i).StartsWith("AAA*") Then
                sRespLine = "E"
            End If
        Next

        Using sqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE [ELIGIBILITY] SET [PTID] = @PTID,[FILE_270] = @FILE_TEXT,[FILE_271] = @RESPONSE_TEXT,[RESPONSE_HTML] = @RESPONSE_HTML,[INSURANCE_NAME] = @INSURANCE_NAME,[HOME_PLAN] = @HOME_PLAN,[ELIGIBLE] = @ELIGIBLE,[CO_PAY] = @CO_PAY,[CO_INSURANCE] = @CO_INSURANCE,[DEDUCTIBLE] = @DEDUCTIBLE,[OUTSIDE_DEDUCTIBLE] = @OUTSIDE_DEDUCTIBLE WHERE UID=@UID", cnLocal)
            ' PTID is written again, and a patient UID is kept only in "EP" mode with a
            ' non-negative lookup value.
            If sSelectedMode = "EP" And sluExistingPatientQCode.EditValue > -1 Then
                sqlCommand.Parameters.AddWithValue("@PTID", sluExistingPatientQCode.EditValue)
            Else
                sqlCommand.Parameters.AddWithValue("@PTID", -1)
            End If
            sqlCommand.Parameters.AddWithValue("@FILE_TEXT", txt270.Text)
            sqlCommand.Parameters.AddWithValue("@RESPONSE_TEXT", txt271.Text)

            ' The rendered results are saved as HTML and stored as raw bytes.
            Dim oBinaryFile As MemoryStream = New MemoryStream
            rtfResults.SaveDocument(oBinaryFile, DevExpress.XtraRichEdit.DocumentFormat.Html)
            sqlCommand.Parameters.AddWithValue("@RESPONSE_HTML", oBinaryFile.ToArray)

            sqlCommand.Parameters.AddWithValue("@INSURANCE_NAME", sInsuranceName)
            sqlCommand.Parameters.AddWithValue("@HOME_PLAN", sHomeDeductible)
            sqlCommand.Parameters.AddWithValue("@ELIGIBLE", sRespLine)
            sqlCommand.Parameters.AddWithValue("@CO_PAY", decCoPay)
            sqlCommand.Parameters.AddWithValue("@CO_INSURANCE", decCoInsurance)
            sqlCommand.Parameters.AddWithValue("@DEDUCTIBLE", decIndvDeductible)
            sqlCommand.Parameters.AddWithValue("@OUTSIDE_DEDUCTIBLE", decDedOutsideNetwork)
            ' Updates the row that GetValues reserved, so this method relies on iEligibilityUID
            ' still holding that UID.
            sqlCommand.Parameters.AddWithValue("@UID", iEligibilityUID)

            Try
                sqlCommand.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message, , "Error Inserting Eligibility Details")
            End Try
        End Using
    End Sub

End Class
