' Talks to a registration web service through HTTPS form posts that answer with a JSON envelope.
' Outgoing payloads are AES-encrypted with one shared key/IV pair, and returned data is decrypted
' with another pair. Each public method builds a form dictionary holding the token, an action name
' and the serial, then hands it to PostAsync, which turns the HTTP status and the envelope's
' status, data and code fields into a clsPhxAPIResult. Registration requests and blacklist checks
' then decrypt the returned data, while submissions and check-ins return the envelope result as it
' is. Failures are reported through blnSuccess and sErrorCode instead of being thrown to callers.
Imports System.Net.Http
Imports System.Text
Imports System.Security.Cryptography
Imports Newtonsoft.Json.Linq

Public Class clsPhxRegistrationAPI
    Private Const sPHX_ENDPOINT As String = "https://registration.example/phx_registration.php"
    Private Const sPHX_TOKEN As String = "YOUR-API-TOKEN"

    ''' <summary>
    ''' The RegOut key/IV pair decrypts data the service returns, and the RegIn pair encrypts what
    ''' this client sends, so each pair must match the service's pair for that direction.
    ''' </summary>
    Private Shared ReadOnly abyRegOutKey As Byte() = Encoding.UTF8.GetBytes("REGOUT-KEY-PLACEHOLDER-32-BYTES!")
    Private Shared ReadOnly abyRegOutIV As Byte() = Encoding.UTF8.GetBytes("RO-IV-PLACEHOLDR")
    Private Shared ReadOnly abyRegInKey As Byte() = Encoding.UTF8.GetBytes("REGIN-KEY-PLACEHOLDER-32-BYTES!!")
    Private Shared ReadOnly abyRegInIV As Byte() = Encoding.UTF8.GetBytes("RI-IV-PLACEHOLDR")

    ''' <summary>
    ''' One shared client is reused for every post and for the WAN IP lookup, so the headers set in
    ''' the shared constructor go on all of those requests.
    ''' </summary>
    Private Shared ReadOnly oHttpClient As New HttpClient()

    ''' <summary>
    ''' Runs once before the class is first used and adds the Accept and User-Agent default headers
    ''' to the client.
    ''' </summary>
    Shared Sub New()
        oHttpClient = New HttpClient()
        oHttpClient.DefaultRequestHeaders.Add("Accept", "application/json, text/html, */*")
        oHttpClient.DefaultRequestHeaders.Add("User-Agent", "Phoenix/1.0")
    End Sub

#Region "Result Class"

    ''' <summary>
    ''' Outcome of a call: blnSuccess says whether sData holds usable text. On failure sErrorCode
    ''' holds a code such as HTTP_404, NETWORK_ERROR, PARSE_ERROR, DECRYPT_FAILED or the service's
    ''' own code, and sException holds the caught exception's message when there was one.
    ''' </summary>
    Public Class clsPhxAPIResult
        Public blnSuccess As Boolean
        Public sData As String
        Public sErrorCode As String
        Public sException As String
    End Class

#End Region

#Region "Private - Decryption"

    ''' <summary>
    ''' Builds a new result from the raw result's base64 data and carries over only the decrypted
    ''' text. A success therefore has no error fields, and any failure (bad base64, wrong key, bad
    ''' padding) becomes DECRYPT_FAILED with sData left Nothing.
    ''' </summary>
    Private Function DecryptResult(ByVal oRawResult As clsPhxAPIResult, ByVal abyKey As Byte(), ByVal abyIV As Byte()) As clsPhxAPIResult

        Dim oResult As New clsPhxAPIResult

        Try
            oResult.sData = DecryptFromBase64(oRawResult.sData, abyKey, abyIV)
            oResult.blnSuccess = True
        Catch ex As Exception
            oResult.blnSuccess = False
            oResult.sErrorCode = "DECRYPT_FAILED"
            oResult.sException = ex.Message
        End Try

        Return oResult

    End Function

    ''' <summary>
    ''' Encrypts the text's UTF-8 bytes with AES-CBC and PKCS7 padding and returns base64. Padding
    ''' always adds 1 to 16 bytes, so 20 bytes of text becomes 32 bytes of ciphertext, which is 44
    ''' base64 characters.
    ''' </summary>
    Private Function EncryptToBase64(ByVal sPlainText As String, ByVal abyKey As Byte(), ByVal abyIV As Byte()) As String

        Using oAes As Aes = Aes.Create()

            oAes.Key = abyKey
            oAes.IV = abyIV
            oAes.Mode = CipherMode.CBC
            oAes.Padding = PaddingMode.PKCS7

            Using oEncryptor As ICryptoTransform = oAes.CreateEncryptor()

                Dim abyPlainBytes As Byte() = Encoding.UTF8.GetBytes(sPlainText)
                Dim abyEncrypted As Byte() = oEncryptor.TransformFinalBlock(abyPlainBytes, 0, abyPlainBytes.Length)

                Return Convert.ToBase64String(abyEncrypted)

            End Using

        End Using

    End Function

    ''' <summary>
    ''' Reverses EncryptToBase64 with the same mode and padding. Invalid base64 throws a
    ''' FormatException, and a wrong key or IV normally shows up as a padding
    ''' CryptographicException; DecryptResult catches both.
    ''' </summary>
    Private Function DecryptFromBase64(ByVal sBase64 As String, ByVal abyKey As Byte(), ByVal abyIV As Byte()) As String

        Using oAes As Aes = Aes.Create()

            oAes.Key = abyKey
            oAes.IV = abyIV
            oAes.Mode = CipherMode.CBC
            oAes.Padding = PaddingMode.PKCS7

            Using oDecryptor As ICryptoTransform = oAes.CreateDecryptor()

                Dim abyCipherBytes As Byte() = Convert.FromBase64String(sBase64)
                Dim abyDecrypted As Byte() = oDecryptor.TransformFinalBlock(abyCipherBytes, 0, abyCipherBytes.Length)

                Return Encoding.UTF8.GetString(abyDecrypted)

            End Using

        End Using

    End Function

#End Region

#Region "Public - Registration"

    ''' <summary>
    ''' A transport or service failure is returned untouched. Otherwise the data field is decrypted
    ''' with the RegOut pair.
    ''' </summary>
    Public Async Function RequestRegistrationFileAsync(ByVal sSerial As String) As Task(Of clsPhxAPIResult)

        Dim oParams As New Dictionary(Of String, String)
        oParams.Add("token", sPHX_TOKEN)
        oParams.Add("action", "reg_request")
        oParams.Add("serial", sSerial)

        Dim oResult As clsPhxAPIResult = Await PostAsync(oParams)

        If oResult.blnSuccess = False Then
            Return oResult
        End If

        Return DecryptResult(oResult, clsPhxRegistrationAPI.abyRegOutKey, clsPhxRegistrationAPI.abyRegOutIV)

    End Function

    ''' <summary>
    ''' Encrypts the caller's payload with the RegIn pair and sends it as the filedata field next to
    ''' the serial.
    ''' </summary>
    Public Async Function SubmitRegistrationAsync(ByVal sSerial As String, ByVal sPayload As String) As Task(Of clsPhxAPIResult)

        Dim sEncryptedPayload As String = EncryptToBase64(sPayload, clsPhxRegistrationAPI.abyRegInKey, clsPhxRegistrationAPI.abyRegInIV)

        Dim oParams As New Dictionary(Of String, String)
        oParams.Add("token", sPHX_TOKEN)
        oParams.Add("action", "reg_submit")
        oParams.Add("serial", sSerial)
        oParams.Add("filedata", sEncryptedPayload)

        Dim oResult As clsPhxAPIResult = Await PostAsync(oParams)

        ' Return raw result, no decryption is needed for submission response
        Return oResult

    End Function

    ''' <summary>
    ''' Assembles the check-in text as KEY=value pairs, one per line, encrypts it with the RegIn
    ''' pair and posts it under the checkin_submit action.
    ''' </summary>
    Public Async Function SubmitCheckInAsync(ByVal sSerial As String, ByVal sSQLInstance As String) As Task(Of clsPhxAPIResult)

        ' A failed lookup yields UNKNOWN rather than an exception, so the check-in is still sent.
        Dim sWANIP As String = Await GetWANIPAsync()

        Dim oFields As modPhxStartup.clsRegContactFields = modPhxStartup.GetRegContactFields()

        Dim oPayload As New Text.StringBuilder
        oPayload.AppendLine("SERIAL=" & sSerial)
        oPayload.AppendLine("SQLINSTANCE=" & sSQLInstance)
        oPayload.AppendLine("WANIP=" & sWANIP)
        ' Check-in time in UTC, year first, on a 24-hour clock.
        oPayload.AppendLine("CHECKIN_UTC=" & DateTime.UtcNow.ToString("yyyy-MM-dd HH:mm:ss"))
        oPayload.AppendLine("APP_VERSION=" & Application.ProductVersion)
        oPayload.AppendLine("CONTACT_NAME=" & oFields.sContactName)
        oPayload.AppendLine("CONTACT_ADDRESS1=" & oFields.sAddress1)
        oPayload.AppendLine("CONTACT_ADDRESS2=" & oFields.sAddress2)
        oPayload.AppendLine("CONTACT_CITY=" & oFields.sCity)
        oPayload.AppendLine("CONTACT_STATE=" & oFields.sState)
        oPayload.AppendLine("CONTACT_ZIP=" & oFields.sZip)
        oPayload.AppendLine("CONTACT_PHONE=" & oFields.sPhone)
        oPayload.AppendLine("CONTACT_FAX=" & oFields.sFax)
        oPayload.AppendLine("CONTACT_EMAIL=" & oFields.sEmail)
        oPayload.AppendLine("SPECIALTY=" & oFields.sSpecialty)

        Dim sEncryptedPayload As String = EncryptToBase64(oPayload.ToString, clsPhxRegistrationAPI.abyRegInKey, clsPhxRegistrationAPI.abyRegInIV)

        Dim oParams As New Dictionary(Of String, String)
        oParams.Add("token", sPHX_TOKEN)
        oParams.Add("action", "checkin_submit")
        oParams.Add("serial", sSerial)
        oParams.Add("filedata", sEncryptedPayload)

        Dim oResult As clsPhxAPIResult = Await PostAsync(oParams)

        Return oResult

    End Function

#End Region

#Region "Public - Blacklist"

    ''' <summary>
    ''' An empty data field comes back as a success without decryption, since empty ciphertext
    ''' cannot be unpadded. Any other data is decrypted with the RegOut pair.
    ''' </summary>
    Public Async Function CheckBlacklistAsync(ByVal sSerial As String) As Task(Of clsPhxAPIResult)

        Dim oParams As New Dictionary(Of String, String)
        oParams.Add("token", sPHX_TOKEN)
        oParams.Add("action", "blacklist_check")
        oParams.Add("serial", sSerial)

        Dim oResult As clsPhxAPIResult = Await PostAsync(oParams)

        If oResult.blnSuccess = False Then
            Return oResult
        End If

        If String.IsNullOrEmpty(oResult.sData) Then
            Return oResult
        End If

        Return DecryptResult(oResult, clsPhxRegistrationAPI.abyRegOutKey, clsPhxRegistrationAPI.abyRegOutIV)

    End Function

#End Region

#Region "Private - Post"

    ''' <summary>
    ''' Posts the fields form-URL-encoded and expects a JSON object back. Only status "ok" counts as
    ''' success, with data copied to sData; otherwise code goes to sErrorCode, or UNKNOWN_ERROR when
    ''' code is absent.
    ''' </summary>
    Private Async Function PostAsync(ByVal oParams As Dictionary(Of String, String)) As Task(Of clsPhxAPIResult)

        Dim oResult As New clsPhxAPIResult

        Try

            Using oContent As New FormUrlEncodedContent(oParams), oResponse As HttpResponseMessage = Await oHttpClient.PostAsync(sPHX_ENDPOINT, oContent)

            If oResponse.IsSuccessStatusCode = False Then

                oResult.blnSuccess = False
                ' HttpStatusCode concatenates as its number, so a 404 reply gives HTTP_404, and
                ' the body is not read.
                oResult.sErrorCode = "HTTP_" & oResponse.StatusCode
                Return oResult

            End If

            Dim sResponseJson As String = Await oResponse.Content.ReadAsStringAsync()

            Dim oJson As JObject = JObject.Parse(sResponseJson)
            ' A missing field reads as empty, so a reply without a status is treated as a failure.
            Dim sStatus As String = If(oJson("status") IsNot Nothing, oJson("status").ToString, "")

            If sStatus = "ok" Then

                oResult.blnSuccess = True
                ' A string token yields its text without quotes, and an object or array yields its
                ' JSON text.
                oResult.sData = If(oJson("data") IsNot Nothing, oJson("data").ToString, "")

            Else

                oResult.blnSuccess = False
                oResult.sErrorCode = If(oJson("code") IsNot Nothing, oJson("code").ToString, "UNKNOWN_ERROR")

            End If

            End Using

        Catch ex As HttpRequestException

            ' Raised when the request cannot be sent or the response cannot be read.
            oResult.blnSuccess = False
            oResult.sErrorCode = "NETWORK_ERROR"
            oResult.sException = ex.Message

        Catch ex As Exception

            ' Anything else, such as a body that is not JSON, is reported as PARSE_ERROR.
            oResult.blnSuccess = False
            oResult.sErrorCode = "PARSE_ERROR"
            oResult.sException = ex.Message

        End Try

        Return oResult

    End Function

    ''' <summary>
    ''' Returns the machine's public IP as reported by the ipify service, trimmed, or UNKNOWN on any
    ''' failure.
    ''' </summary>
    Private Async Function GetWANIPAsync() As Task(Of String)

        Dim sIP As String

        Try
            Dim sResponse As String = Await oHttpClient.GetStringAsync("https://api.ipify.org")
            sIP = sResponse.Trim
        Catch
            sIP = "UNKNOWN"
        End Try

        Return sIP

    End Function

#End Region

End Class
