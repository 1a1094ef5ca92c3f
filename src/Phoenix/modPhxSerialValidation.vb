' ============================================================================
'   modPhxSerialValidation
'
'   Client-side serial number format and checksum validation for Phoenix.
'   This module answers only "does this look like a real PHX serial number?"
'
'   It does NOT check reg files, registration status, or contact the server.
'
'   Serial format:  PHX-{RSLR}-{LIC}-{ISSUED}-{####}-{XXXXXXXX}
'   Segment rules:
'     [0] PRODUCT   — Always "PHX"
'     [1] RESELLER  — 2-6 uppercase alphanumerics
'     [2] LICENSE   — SU, MU, CS5, CS10, CS20
'     [3] ISSUED    — 8-digit date YYYYMMDD
'     [4] SEQUENCE  — 4-digit number, zero-padded, >= 0001
'     [5] CHECKSUM  — 8 hex chars, HMAC-SHA256 of first 5 segments
' ============================================================================
Module modPhxSerialValidation

   Private Const sPRODUCT_CODE As String = "PHX"
   Private Const iEXPECTED_SEGMENTS As Integer = 6

   Private Const sHMAC_KEY As String = "YOUR_SERIAL_HMAC_KEY"


   ' ============================================================================
   '   Valid License Types
   '
   '   PHX offers 5 license types:
   '     SU   — Single User (1 user)
   '     MU   — Multi User (3 users)
   '     CS5  — Concurrent 5
   '     CS10 — Concurrent 10
   '     CS20 — Concurrent 20
   '
   '   ALL/LEGACY are NOT valid for PHX.
   ' ============================================================================
   Private ReadOnly aValidLicenses() As String = {
      "SU",
      "MU",
      "CS5",
      "CS10",
      "CS20"
   }


   ' ============================================================================
   '   ValidateSerial — Full format + checksum validation
   '
   '   Checks in order:
   '     1. Format regex (uppercase alphanumerics + hyphens only)
   '     2. Segment count (exactly 6 after splitting on hyphen)
   '     3. PRODUCT — must be "PHX"
   '     4. RESELLER — 2-6 uppercase alphanumeric characters
   '     5. LICENSE — must match a known license type
   '     6. ISSUED — 8-digit date YYYYMMDD, valid calendar date, not future
   '     7. SEQUENCE — 4-digit number (0001-9999)
   '     8. CHECKSUM — 8 hex characters, HMAC-SHA256 integrity check
   '
   '   The checksum is verified LAST because it is an integrity check over
   '   the preceding fields, not a meaningful content error. A perfectly
   '   formatted serial with a bad checksum means the user made a transcription
   '   error — the overwhelmingly most common cause. We want to give the most
   '   helpful error message first.
   ' ============================================================================
   Public Function ValidateSerial(ByVal sRawSerial As String) As clsSerialValidationResult

      Dim oResult As New clsSerialValidationResult

      '    Normalize input
      Dim sSerial As String = If(sRawSerial, "").Trim.ToUpper
      oResult.sSerial = sSerial

      If sSerial = "" Then
         Return InvalidResult(oResult, "INVALID_FORMAT", "Please enter a serial number.")
      End If

      '    Format regex — uppercase alphanumerics and hyphens only
      If Not System.Text.RegularExpressions.Regex.IsMatch(sSerial, "^[A-Z0-9\-]+$") Then
         Return InvalidResult(oResult, "INVALID_FORMAT", "This does not appear to be a valid serial number.")
      End If

      Dim aSegments() As String = sSerial.Split("-"c)
      If aSegments.Length <> iEXPECTED_SEGMENTS Then
         Return InvalidResult(oResult, "INVALID_FORMAT", "This does not appear to be a valid serial number.")
      End If

      Dim sProduct As String = aSegments(0)
      Dim sReseller As String = aSegments(1)
      Dim sLicense As String = aSegments(2)
      Dim sIssued As String = aSegments(3)
      Dim sSequence As String = aSegments(4)
      Dim sChecksum As String = aSegments(5)

      '    Product
      If sProduct <> sPRODUCT_CODE Then
         Return InvalidResult(oResult, "INVALID_PRODUCT", "This serial number is not valid for this product.")
      End If

      '    Reseller — 2-6 uppercase alphanumerics
      If Not System.Text.RegularExpressions.Regex.IsMatch(sReseller, "^[A-Z0-9]{2,6}$") Then
         Return InvalidResult(oResult, "INVALID_FORMAT", "This does not appear to be a valid serial number.")
      End If

      '    License
      If Not IsValidLicense(sLicense) Then
         Return InvalidResult(oResult, "INVALID_FORMAT", "This does not appear to be a valid serial number.")
      End If

      '    Issued date — 8-digit, valid calendar date, not in the future
      If Not System.Text.RegularExpressions.Regex.IsMatch(sIssued, "^\d{8}$") Then
         Return InvalidResult(oResult, "INVALID_FORMAT", "This does not appear to be a valid serial number.")
      End If

      Dim dteIssued As Date
      If Not Date.TryParseExact(sIssued, "yyyyMMdd",
               System.Globalization.CultureInfo.InvariantCulture,
               System.Globalization.DateTimeStyles.None, dteIssued) Then
         Return InvalidResult(oResult, "INVALID_FORMAT", "This does not appear to be a valid serial number.")
      End If

      If dteIssued.Date > Date.Today Then
         Return InvalidResult(oResult, "INVALID_FORMAT", "This does not appear to be a valid serial number.")
      End If

      '    Sequence — 4-digit number, 0001-9999
      If Not System.Text.RegularExpressions.Regex.IsMatch(sSequence, "^\d{4}$") Then
         Return InvalidResult(oResult, "INVALID_FORMAT", "This does not appear to be a valid serial number.")
      End If

      Dim iSequence As Integer = CInt(sSequence)
      If iSequence < 1 OrElse iSequence > 9999 Then
         Return InvalidResult(oResult, "INVALID_FORMAT", "This does not appear to be a valid serial number.")
      End If

      '    Checksum shape
      If Not System.Text.RegularExpressions.Regex.IsMatch(sChecksum, "^[A-F0-9]{8}$") Then
         Return InvalidResult(oResult, "INVALID_FORMAT", "This does not appear to be a valid serial number.")
      End If

      '    Checksum integrity
      Dim sBaseSerial As String = $"{sProduct}-{sReseller}-{sLicense}-{sIssued}-{sSequence}"
      Dim sExpectedChecksum As String = ComputeChecksum(sBaseSerial)
      If sChecksum <> sExpectedChecksum Then
         Return InvalidResult(oResult, "INVALID_CHECKSUM",
                              "This serial number appears to have been entered incorrectly. " &
                              "Please check each character and try again.")
      End If

      '    Valid
      oResult.blnValid = True
      oResult.sErrorCode = "VALID"
      oResult.sErrorMessage = ""
      oResult.oComponents = New clsSerialComponents With {
         .sProduct = sProduct,
         .sReseller = sReseller,
         .sLicense = sLicense,
         .dteIssued = dteIssued,
         .iSequence = iSequence,
         .sChecksum = sChecksum
      }

      Return oResult

   End Function


   ' ============================================================================
   '   GetSerialComponents — Parse a serial into its component parts
   '
   '   Returns Nothing if the string cannot be split into exactly 6 segments.
   '   Does NOT validate checksum — call ValidateSerial first if you need that.
   ' ============================================================================
   Public Function GetSerialComponents(ByVal sSerial As String) As clsSerialComponents

      Try
         Dim sNorm As String = If(sSerial, "").Trim.ToUpper
         Dim aParts() As String = sNorm.Split("-"c)

         If aParts.Length <> 6 Then Return Nothing

         Dim dteIssued As Date
         If Not Date.TryParseExact(aParts(3), "yyyyMMdd",
                  Globalization.CultureInfo.InvariantCulture,
                  Globalization.DateTimeStyles.None, dteIssued) Then Return Nothing

         Dim iSeq As Integer
         If Not Integer.TryParse(aParts(4), iSeq) Then Return Nothing

         Return New clsSerialComponents With {
            .sProduct = aParts(0),
            .sReseller = aParts(1),
            .sLicense = aParts(2),
            .dteIssued = dteIssued,
            .iSequence = iSeq,
            .sChecksum = aParts(5)
         }

      Catch
         Return Nothing
      End Try

   End Function


   ' ============================================================================
   '   GetConcurrentUsers — Returns the number of concurrent users for a license
   '
   '     SU   = 1, MU  = 3
   '     CS5  = 5, CS10 = 10, CS20 = 20
   ' ============================================================================
   Public Function GetConcurrentUsers(ByVal sLicense As String) As Integer

      Select Case sLicense.ToUpper
         Case "SU" : Return 1
         Case "MU" : Return 3
         Case "CS5" : Return 5
         Case "CS10" : Return 10
         Case "CS20" : Return 20
         Case Else : Return 0
      End Select

   End Function


   ' ============================================================================
   '   IsValidLicense
   ' ============================================================================
   Private Function IsValidLicense(ByVal sLicense As String) As Boolean
      For Each sValid As String In aValidLicenses
         If sLicense = sValid Then Return True
      Next
      Return False
   End Function


   ' ============================================================================
   '   ComputeChecksum
   '
   '   HMAC-SHA256(base_serial, HMAC_KEY), first 4 bytes as uppercase hex.
   ' ============================================================================
   Friend Function ComputeChecksum(ByVal sBaseSerial As String) As String

      Dim bKey As Byte() = System.Text.Encoding.UTF8.GetBytes(sHMAC_KEY)
      Dim bMessage As Byte() = System.Text.Encoding.UTF8.GetBytes(sBaseSerial.ToUpper)

      Using oHMAC As New System.Security.Cryptography.HMACSHA256(bKey)
         Dim bHash As Byte() = oHMAC.ComputeHash(bMessage)
         Return BitConverter.ToString(bHash, 0, 4).Replace("-", "").ToUpper
      End Using

   End Function


   ' ============================================================================
   '   InvalidResult — Helper to reduce boilerplate
   ' ============================================================================
   Private Function InvalidResult(ByVal oResult As clsSerialValidationResult,
                                  ByVal sErrorCode As String,
                                  ByVal sErrorMessage As String) As clsSerialValidationResult
      oResult.blnValid = False
      oResult.sErrorCode = sErrorCode
      oResult.sErrorMessage = sErrorMessage
      Return oResult
   End Function


   ' ============================================================================
   '   clsSerialComponents
   ' ============================================================================
   Public Class clsSerialComponents
      Public sProduct As String
      Public sReseller As String
      Public sLicense As String
      Public dteIssued As Date
      Public iSequence As Integer
      Public sChecksum As String
   End Class


   ' ============================================================================
   '   clsSerialValidationResult
   ' ============================================================================
   Public Class clsSerialValidationResult
      Public blnValid As Boolean
      Public sSerial As String
      Public sErrorCode As String
      Public sErrorMessage As String
      Public oComponents As clsSerialComponents
   End Class

End Module
