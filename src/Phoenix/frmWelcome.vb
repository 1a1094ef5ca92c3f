' Runs the first-run registration wizard that ties a serial number to this installation. Entering
' the serial page triggers a local format check. Entering the contacting page fetches the server's
' registration file into oRegFile and then jumps either to the details page or straight to
' completion. On the details page, Next builds oRegInFile from the form, which the confirm page
' displays and the submitting page sends. Navigation past the contacting and submitting pages is
' done only in code by setting SelectedPage, so sValidatedSerial must be set before oRegFile, and
' oRegFile before oRegInFile.
Imports System.Net.Http
Imports Newtonsoft.Json.Linq

Public Class frmWelcome

#Region " Properties "

    ''' <summary>
    ''' Registration file returned by the server. It is set in RunServerCheckAsync and read by
    ''' PrePopulateDetails and WriteRegistrationToDatabase.
    ''' </summary>
    Private oRegFile As modPhxRegFile.clsRegFile = Nothing
    ''' <summary>
    ''' Outgoing registration built from the details page when Next is pressed. PopulateConfirmation
    ''' and RunSubmitAsync read it.
    ''' </summary>
    Private oRegInFile As modPhxRegFile.clsRegFile = Nothing
    ''' <summary>
    ''' Holds the serial as returned by ValidateSerial, assigned only when that check passes. Every
    ''' later server call and database write uses this value, not the text box.
    ''' </summary>
    Private sValidatedSerial As String = ""
    ''' <summary>
    ''' One API client serves both the registration-file request and the submission.
    ''' </summary>
    Private ReadOnly oAPI As New clsPhxRegistrationAPI()
    ''' <summary>
    ''' Shared by every instance of the form and reused for both the ZIP lookup and the WAN IP
    ''' lookup.
    ''' </summary>
    Private Shared ReadOnly oHttpClient As New HttpClient()

#End Region

#Region " FormLoad "

    Private Sub frmWelcome_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lblSerialInstructions.Text = "Welcome to Phoenix. Before you can open a practice database, this copy of Phoenix must be registered." & vbCrLf & vbCrLf &
                                     "Please enter your serial number below. Your serial number was provided at the time of purchase and looks like:" & vbCrLf & vbCrLf &
                                     "PHX-PSS-SU-20260613-0042-A3F2B9C1"
        lblContactingStatus.Text = "Checking your serial number. Please wait..."
        lblSubmittingStatus.Text = "Submitting your registration. Please wait..."
        lblSerialError.Visible = False
        ' The details error is a layout item, so it is hidden through layout visibility rather
        ' than the Visible property used for lblSerialError.
        lblDetailsError.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        pbContacting.Properties.Stopped = True
        pbSubmitting.Properties.Stopped = True
        ' Always starts on the serial page, whatever page the designer left selected.
        WizardWelcome.SelectedPage = wpSerial

    End Sub

#End Region

#Region " Finish/Cancel events "

    ''' <summary>
    ''' Sets DialogResult before closing so the code showing this form can tell finishing apart from
    ''' cancelling.
    ''' </summary>
    Private Sub WizardWelcome_FinishClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles WizardWelcome.FinishClick

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub


    Private Sub WizardWelcome_CancelClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles WizardWelcome.CancelClick

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

#End Region

#Region " Helper Functions "

    ''' <summary>
    ''' Maps a server error code to user text; an unknown code is embedded, so "XYZ" gives
    ''' "...serial number (XYZ). Please contact support."
    ''' </summary>
    Private Function GetServerErrorMessage(ByVal sErrorCode As String) As String

        Select Case sErrorCode
            Case "FILE_NOT_FOUND"
                Return "This serial number was not found in our system. Please check the number and try again, or contact support."
            Case "NETWORK_ERROR"
                Return "Could not reach the registration server. Please check your internet connection and try again."
            Case "INVALID_TOKEN"
                Return "There was a security error communicating with the server. Please contact support."
            Case Else
                Return "An error occurred checking your serial number (" & sErrorCode & "). Please contact support."
        End Select

    End Function

    ''' <summary>
    ''' Shared failure path for the server check: it stops the progress bar, shows the message and
    ''' re-enables Back.
    ''' </summary>
    Private Sub ShowContactingError(ByVal sMessage As String)
        pbContacting.Properties.Stopped = True
        lblContactingStatus.Text = sMessage
        ' Back is disabled while the request runs, so without this the user could not return to
        ' fix the serial.
        wpContacting.AllowBack = True
    End Sub

    ''' <summary>
    ''' Fills the details page from the server file each time that page is shown.
    ''' </summary>
    Private Sub PrePopulateDetails()

        ' Nothing to copy until the server check has produced a file.
        If oRegFile Is Nothing Then Exit Sub

        txtRegisteredName.Text = oRegFile.GetField("REGISTERED_NAME")
        txtContactName.Text = oRegFile.GetField("CONTACT_NAME")
        txtAddress1.Text = oRegFile.GetField("CONTACT_ADDRESS1")
        txtAddress2.Text = oRegFile.GetField("CONTACT_ADDRESS2")
        txtZip.Text = oRegFile.GetField("CONTACT_ZIP")
        txtCity.Text = oRegFile.GetField("CONTACT_CITY")
        txtState.Text = oRegFile.GetField("CONTACT_STATE")
        txtPhone.Text = oRegFile.GetField("CONTACT_PHONE")
        txtFax.Text = oRegFile.GetField("CONTACT_FAX")
        txtEmail.Text = oRegFile.GetField("CONTACT_EMAIL")
        txtSpecialty.Text = oRegFile.GetField("SPECIALTY")

    End Sub

    ''' <summary>
    ''' Checks required fields in on-screen order and stops at the first failure, so only one
    ''' message shows at a time. Address 2, fax and specialty are optional.
    ''' </summary>
    Private Function ValidateDetailsPage() As Boolean

        ' Clears any earlier message first, so a page that passes is left with no error showing.
        lblDetailsError.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

        If txtRegisteredName.Text.Trim = "" Then Return ShowDetailsError("Registered Name is required.")
        If txtContactName.Text.Trim = "" Then Return ShowDetailsError("Contact Name is required.")
        If txtAddress1.Text.Trim = "" Then Return ShowDetailsError("Address is required.")
        If txtCity.Text.Trim = "" Then Return ShowDetailsError("City is required.")
        If txtState.Text.Trim = "" Then Return ShowDetailsError("State is required.")
        If txtZip.Text.Trim = "" Then Return ShowDetailsError("Zip Code is required.")
        If txtPhone.Text.Trim = "" Then Return ShowDetailsError("Phone number is required.")
        If txtEmail.Text.Trim = "" Then Return ShowDetailsError("Email address is required.")
        If Not IsValidEmail(txtEmail.Text.Trim) Then Return ShowDetailsError("Please enter a valid email address.")

        Return True

    End Function

    ''' <summary>
    ''' Returns False so that validation checks can write Return ShowDetailsError(...) in one line.
    ''' </summary>
    Private Function ShowDetailsError(ByVal sMessage As String) As Boolean
        lblDetailsError.Text = sMessage
        lblDetailsError.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        Return False
    End Function

    ''' <summary>
    ''' Gives early feedback on the email format when the field loses focus; the full check still
    ''' runs on Next.
    ''' </summary>
    Private Sub txtEmail_Leave(sender As Object, e As EventArgs) Handles txtEmail.Leave

        Dim sEmail As String = txtEmail.Text.Trim

        ' allow empty — required field check handles that
        If sEmail = "" Then Exit Sub

        If Not IsValidEmail(sEmail) Then
            lblDetailsError.Text = "Please enter a valid email address."
            lblDetailsError.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        Else
            ' Hides the error only when it is about email, so a message such as "City is
            ' required." stays visible after a valid email is entered.
            If lblDetailsError.Text.ToLower.Contains("email") Then
                lblDetailsError.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            End If
        End If

    End Sub

    ''' <summary>
    ''' Requires one @, no whitespace, and a dot with characters on both sides somewhere after the
    ''' @.
    ''' </summary>
    Private Function IsValidEmail(ByVal sEmail As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(sEmail.Trim, "^[^@\s]+@[^@\s]+\.[^@\s]+$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
    End Function

    ''' <summary>
    ''' Builds the review text from oRegInFile rather than the text boxes, so the user sees exactly
    ''' what will be submitted.
    ''' </summary>
    Private Sub PopulateConfirmation()

        If oRegInFile Is Nothing Then Exit Sub

        Dim sb As New System.Text.StringBuilder
        sb.AppendLine("Please review your registration information:")
        sb.AppendLine()
        sb.AppendLine("Serial Number:    " & sValidatedSerial)
        sb.AppendLine("Registered Name:  " & oRegInFile.GetField("REGISTERED_NAME"))
        sb.AppendLine("Contact Name:     " & oRegInFile.GetField("CONTACT_NAME"))
        sb.AppendLine("Address:          " & oRegInFile.GetField("CONTACT_ADDRESS1"))

        Dim sAddress2 As String = oRegInFile.GetField("CONTACT_ADDRESS2")
        ' Optional lines such as this one are left out when empty, so no blank labelled rows
        ' appear.
        If sAddress2 <> "" Then sb.AppendLine("                  " & sAddress2)

        ' Gives one line such as "Springfield, IL  62704".
        sb.AppendLine("                  " & oRegInFile.GetField("CONTACT_CITY") & ", " & oRegInFile.GetField("CONTACT_STATE") & "  " & oRegInFile.GetField("CONTACT_ZIP"))
        sb.AppendLine("Phone:            " & oRegInFile.GetField("CONTACT_PHONE"))

        Dim sFax As String = oRegInFile.GetField("CONTACT_FAX")
        If sFax <> "" Then sb.AppendLine("Fax:              " & sFax)

        sb.AppendLine("Email:            " & oRegInFile.GetField("CONTACT_EMAIL"))

        Dim sSpecialty As String = oRegInFile.GetField("SPECIALTY")
        If sSpecialty <> "" Then sb.AppendLine("Specialty:        " & sSpecialty)

        memoConfirm.Text = sb.ToString

    End Sub

    ''' <summary>
    ''' Only NETWORK_ERROR has its own text. ALREADY_SUBMITTED is handled in RunSubmitAsync before
    ''' this is called.
    ''' </summary>
    Private Function GetSubmitErrorMessage(ByVal sErrorCode As String) As String

        Select Case sErrorCode

            Case "NETWORK_ERROR"
                Return "Could not reach the registration server. Please check your internet connection and try again."

            Case Else
                Return "Registration could not be submitted (" & sErrorCode & "). Please contact support."

        End Select

    End Function

    ''' <summary>
    ''' Used when the server reports the serial as already registered. It records the serial as
    ''' REGISTERED and stores the server file's contact details. Any exception is caught here, so
    ''' the wizard still moves to the complete page.
    ''' </summary>
    Private Sub WriteRegistrationToDatabase()

        Try
            ' May be Nothing, in which case an empty license value is passed below.
            Dim oComponents As modPhxSerialValidation.clsSerialComponents = modPhxSerialValidation.GetSerialComponents(sValidatedSerial)

            ' assurance expires — from RegFile if present, otherwise 1 year
            Dim dtAssuranceExpires As Date = Date.Today.AddYears(1)
            ' Default expiry is one year from today. When the server file carries
            ' ASSURANCE_EXPIRES, its parsed value is used instead.
            Dim sAssuranceExpires As String = oRegFile.GetField("ASSURANCE_EXPIRES")
            If sAssuranceExpires <> "" Then
                Date.TryParse(sAssuranceExpires, dtAssuranceExpires)
            End If

            ' SERIALS
            modPhxStartup.WriteProvisionalSerial(sValidatedSerial, "REGISTERED", If(oComponents IsNot Nothing, oComponents.sLicense, ""), dtAssuranceExpires)

            ' REGISTRATION_CONTACT
            modPhxStartup.WriteRegContact(oRegFile)

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Connection details are added to the outgoing registration. Each helper returns "" if reading
    ''' the property throws, so building oRegInFile does not fail on them.
    ''' </summary>
    Private Function GetSQLInstanceName() As String
        Try
            Return modMain.cnLocal.DataSource
        Catch
            Return ""
        End Try
    End Function

    Private Function GetSCX1() As String
        Try
            ' Returns the local connection's ServerVersion, or "" when reading it throws.
            Return modMain.cnLocal.ServerVersion
        Catch
            Return ""
        End Try
    End Function

    Private Function GetSCX2() As String
        Try
            ' Returns the local connection's Database name, or "" when reading it throws.
            Return modMain.cnLocal.Database
        Catch
            Return ""
        End Try
    End Function

#End Region

#Region " NextClick Event "

    ''' <summary>
    ''' Setting e.Handled keeps the wizard on the current page. Every page-specific check therefore
    ''' blocks moving forward by setting it.
    ''' </summary>
    Private Async Sub WizardWelcome_NextClick(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardCommandButtonClickEventArgs) Handles WizardWelcome.NextClick

        ' Serial page validation
        If e.Page Is wpSerial Then

            ' The serial is trimmed first, so leading or trailing spaces from pasting do not fail
            ' the check.
            Dim oResult As modPhxSerialValidation.clsSerialValidationResult = modPhxSerialValidation.ValidateSerial(txtSerial.Text.Trim)

            If Not oResult.blnValid Then
                lblSerialError.Text = oResult.sErrorMessage
                lblSerialError.Visible = True
                e.Handled = True
            Else
                lblSerialError.Visible = False
                sValidatedSerial = oResult.sSerial
            End If

            ' contacting page — suppress next button click, auto-advance handled in SelectedPageChanged
        ElseIf e.Page Is wpContacting Then

            ' Manual Next is always blocked here; RunServerCheckAsync moves on by setting
            ' SelectedPage itself.
            e.Handled = True

            ' Details page validation
        ElseIf e.Page Is wpDetails Then

            ' oRegInFile is rebuilt on every successful Next, so edits made after going back from
            ' the confirm page are picked up.
            If Not ValidateDetailsPage() Then
                e.Handled = True
            Else
                ' build oRegInFile here so it's ready before we reach the confirm page
                oRegInFile = modPhxRegFile.BuildRegInFile(sValidatedSerial,
                                                          txtRegisteredName.Text.Trim,
                                                          txtContactName.Text.Trim,
                                                          txtAddress1.Text.Trim,
                                                          txtAddress2.Text.Trim,
                                                          txtCity.Text.Trim,
                                                          txtState.Text.Trim,
                                                          txtZip.Text.Trim,
                                                          txtPhone.Text.Trim,
                                                          txtFax.Text.Trim,
                                                          txtEmail.Text.Trim,
                                                          txtSpecialty.Text.Trim,
                                                          GetSQLInstanceName(),
                                                          GetSCX1(),
                                                          GetSCX2(),
                                                          "",
                                                          System.Environment.MachineName,
                                                          System.Environment.UserName)
                ' Must run after oRegInFile is assigned, since it reads from it.
                PopulateConfirmation()
            End If

            ' confirm page — no validation needed

            ' submitting page — suppress next button click, auto-advance handled in SelectedPageChanged
        ElseIf e.Page Is wpConfirm Then
            ' nothing to validate
        ElseIf e.Page Is wpSubmitting Then

            ' Manual Next is blocked; RunSubmitAsync moves to the complete page itself.
            e.Handled = True

        End If

    End Sub

#End Region

#Region " SelectedPageChanged Event "

    ''' <summary>
    ''' Entering a page, not pressing Next, starts the server work, so the request and the
    ''' submission run as soon as their pages appear.
    ''' </summary>
    Private Async Sub WizardWelcome_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageChangedEventArgs) Handles WizardWelcome.SelectedPageChanged

        If e.Page Is wpContacting Then

            Await RunServerCheckAsync()

        ElseIf e.Page Is wpDetails Then

            PrePopulateDetails()

        ElseIf e.Page Is wpSubmitting Then

            Await RunSubmitAsync()

        End If

    End Sub

#End Region

#Region " RunServerCheckAsync Sub "

    ''' <summary>
    ''' Asks the server for this serial's registration file and picks the next page from the file's
    ''' state: already registered goes to complete, retired shows an error, and anything else
    ''' continues to details.
    ''' </summary>
    Private Async Function RunServerCheckAsync() As Task

        ' show progress, suppress next button click, auto-advance handled in SelectedPageChanged
        wpContacting.AllowNext = False
        ' Back is locked while the request is outstanding and is restored by ShowContactingError
        ' on any failure.
        wpContacting.AllowBack = False
        pbContacting.Properties.Stopped = False

        Try

            ' On success, sData carries the file text that ParseRegFile reads.
            Dim oResult As clsPhxRegistrationAPI.clsPhxAPIResult = Await oAPI.RequestRegistrationFileAsync(sValidatedSerial)

            If Not oResult.blnSuccess Then
                ShowContactingError(GetServerErrorMessage(oResult.sErrorCode))
                Exit Function
            End If

            ' parse RegFile and store in oRegFile
            oRegFile = modPhxRegFile.ParseRegFile(oResult.sData)

            ' check for duplicate keys in case file was compromised
            If oRegFile.blnHasDuplicateKey Then
                ' A file with a repeated key is rejected and nothing is written to the database.
                ShowContactingError("There was a problem with your registration file. Please contact support.")
                Exit Function
            End If

            ' check file status
            If oRegFile.blnIsRegistered Then

                ' already registered — write to DB, do not unlock, show complete
                WriteRegistrationToDatabase()
                ' On this path no submission is made; the database is updated from the server file
                ' and the wizard ends.
                lblCompleteMessage.Text = "Phoenix is already registered to:" & vbCrLf & vbCrLf &
                                          oRegFile.GetField("REGISTERED_NAME") & vbCrLf & vbCrLf &
                                          "No further action is required."
                wpComplete.Text = "Already Registered"
                ' Jumps past details, confirm and submitting directly to the last page.
                WizardWelcome.SelectedPage = wpComplete
                Exit Function

            ElseIf oRegFile.blnIsRetired Then

                ShowContactingError("This serial number has been retired. Please contact support.")
                Exit Function

            Else

                ' SU — continue
                pbContacting.Properties.Stopped = True
                lblContactingStatus.Text = "Serial number confirmed."
                ' Next is re-enabled before moving on, since it was disabled at the start of the
                ' check.
                wpContacting.AllowNext = True
                WizardWelcome.SelectedPage = wpDetails

            End If

        Catch ex As Exception
            ' Any exception, including a failure in ParseRegFile, ends on the same retryable error
            ' state.
            ShowContactingError("An unexpected error occurred: " & ex.Message)
        End Try

    End Function

#End Region

#Region " txtZip_Leave Event "

    ''' <summary>
    ''' Fills an empty city or state from a 5-digit ZIP using a public ZIP lookup service.
    ''' </summary>
    Private Async Sub txtZip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZip.Leave
        Dim sZip As String = txtZip.Text.Trim
        ' "12345" is looked up, while "12345-6789" or "1234" is skipped.
        If Not System.Text.RegularExpressions.Regex.IsMatch(sZip, "^\d{5}$") Then Exit Sub
        ' Skips the lookup when both fields already have values, so user input is never replaced.
        If txtCity.Text.Trim <> "" AndAlso txtState.Text.Trim <> "" Then Exit Sub

        Try
            Dim sJson As String = Await frmWelcome.oHttpClient.GetStringAsync("https://api.zippopotam.us/us/" & sZip)
            Dim oResponse As Newtonsoft.Json.Linq.JObject = Newtonsoft.Json.Linq.JObject.Parse(sJson)
            Dim oPlaces As Newtonsoft.Json.Linq.JArray = TryCast(oResponse("places"), Newtonsoft.Json.Linq.JArray)
            ' Only the first returned place is used.
            If oPlaces Is Nothing OrElse oPlaces.Count = 0 Then Exit Sub

            Dim oPlace As Newtonsoft.Json.Linq.JObject = TryCast(oPlaces(0), Newtonsoft.Json.Linq.JObject)
            If oPlace Is Nothing Then Exit Sub

            ' Each field is filled only if still empty; a missing key in the response gives "".
            If txtCity.Text.Trim = "" Then txtCity.Text = If(oPlace("place name") IsNot Nothing, oPlace("place name").ToString(), "")
            If txtState.Text.Trim = "" Then txtState.Text = If(oPlace("state abbreviation") IsNot Nothing, oPlace("state abbreviation").ToString(), "")

        Catch
            ' zip lookup is best-effort — never block registration
        End Try
    End Sub

#End Region

#Region " RunSubmitAsync Sub "

    ''' <summary>
    ''' Sends oRegInFile to the server. On success it records the serial locally as UNREGISTERED
    ''' with an expiry of today plus one year, then saves the contact details and shows the complete
    ''' page.
    ''' </summary>
    Private Async Function RunSubmitAsync() As Task

        ' show progress, suppress next button click, auto-advance handled in SelectedPageChanged
        wpSubmitting.AllowNext = False
        ' Back is locked during the submission and re-enabled on every failure path below.
        wpSubmitting.AllowBack = False
        pbSubmitting.Properties.Stopped = False

        Try

            ' get WAN IP and patch before serializing
            Dim sWANIP As String = Await GetWANIPAsync()
            ' WAN_IP is set before Serialize so that the value is included in the posted text.
            oRegInFile.SetField("WAN_IP", sWANIP)

            ' serialize RegInFile
            Dim sRegInFile As String = oRegInFile.Serialize()

            ' POST to API
            Dim oResult As clsPhxRegistrationAPI.clsPhxAPIResult = Await oAPI.SubmitRegistrationAsync(sValidatedSerial, sRegInFile)

            ' Stopped before the result is examined, so success and failure paths both leave the
            ' bar idle.
            pbSubmitting.Properties.Stopped = True

            If Not oResult.blnSuccess Then

                ' An existing pending submission counts as completion and shows the pending
                ' message instead of an error.
                If oResult.sErrorCode = "ALREADY_SUBMITTED" Then
                    lblCompleteMessage.Text = "A registration for this serial number is already pending. " & vbCrLf & vbCrLf &
                                              "Please allow 1-2 business days for processing. You have 30 days of full access in the meantime."
                    WizardWelcome.SelectedPage = wpComplete
                    Exit Function
                End If

                ' The user stays on this page with Back enabled, so the details can be revisited
                ' and submitted again.
                lblSubmittingStatus.Text = GetSubmitErrorMessage(oResult.sErrorCode)
                wpSubmitting.AllowBack = True
                Exit Function

            End If

            ' write provisional serial to SERIALS with today + 1 year
            Dim oComponents As modPhxSerialValidation.clsSerialComponents = modPhxSerialValidation.GetSerialComponents(sValidatedSerial)
            ' WriteProvisionalSerial returns an error string; "" means the write succeeded.
            Dim sError As String = modPhxStartup.WriteProvisionalSerial(sValidatedSerial, "UNREGISTERED", If(oComponents IsNot Nothing, oComponents.sLicense, ""), Date.Today.AddYears(1))

            ' At this point the server already has the registration, so the message says only
            ' local saving failed.
            If sError <> "" Then
                lblSubmittingStatus.Text = "Registration was submitted but could not be saved locally. Please contact support. " & sError
                wpSubmitting.AllowBack = True
                Exit Function
            End If

            ' write RegIn contact info to REGISTRATION_CONTACT
            modPhxStartup.WriteRegContact(oRegInFile)

            ' show completion with provisional access
            lblCompleteMessage.Text = "Thank you! Your registration has been submitted successfully." & vbCrLf & vbCrLf &
                                      "Phoenix will be fully activated once your registration is processed, " &
                                      "which typically takes 1-2 business days." & vbCrLf & vbCrLf &
                                      "In the meantime, you have 30 days of full access. Your activation key " &
                                      "will be delivered automatically the next time Phoenix checks in."

            ' Reached only after the server accepted the registration and the serial was saved
            ' locally.
            WizardWelcome.SelectedPage = wpComplete

        Catch ex As Exception
            ' Covers failures in any step, such as a missing oRegInFile, Serialize, or the POST.
            pbSubmitting.Properties.Stopped = True
            lblSubmittingStatus.Text = "An unexpected error occurred: " & ex.Message
            wpSubmitting.AllowBack = True
        End Try

    End Function

#End Region

#Region " GetWANIPAsync Function "

    ''' <summary>
    ''' Fetches this machine's public IP address from a public lookup service, trimming whitespace
    ''' from the reply.
    ''' </summary>
    Private Async Function GetWANIPAsync() As Task(Of String)

        Try
            Return (Await frmWelcome.oHttpClient.GetStringAsync("https://api.ipify.org")).Trim()
        Catch
            ' Any failure yields "UNKNOWN", so the submission goes ahead without the address.
            Return "UNKNOWN"
        End Try

    End Function

#End Region

End Class
