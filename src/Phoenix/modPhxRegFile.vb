' Reads and writes registration files made of key=value lines. ParseRegFile splits raw text into
' lines, skips blanks and # comments, and stores each pair in a clsRegFile, noting any repeated
' key. BuildRegInFile fills a clsRegFile from activation screen values plus the application
' version. clsRegFile keeps its fields in a case-insensitive dictionary with upper-cased keys. Its
' status properties come from the STATUS and ACTIVATION_KEY fields. Serialize writes the fields
' back as text, putting those named in KnownFieldOrder first and any others after them.
Imports System.Text

Module modPhxRegFile

   ' ============================================================================
   '   RegFile Field Constants
   ' ============================================================================
   Public Const sREG_SERIAL As String = "SERIAL"
   Public Const sREG_STATUS As String = "STATUS"
   Public Const sREG_ISSUED_DATE As String = "ISSUED_DATE"
   Public Const sREG_ASSURANCE_EXP As String = "ASSURANCE_EXPIRES"
   Public Const sREG_LICENSE As String = "LICENSE"

   Public Const sREG_REGISTERED_NAME As String = "REGISTERED_NAME"
   Public Const sREG_REGISTERED_DATE As String = "REGISTERED_DATE"
   Public Const sREG_ACTIVATION_KEY As String = "ACTIVATION_KEY"

   Public Const sREG_CONTACT_NAME As String = "CONTACT_NAME"
   Public Const sREG_ADDRESS1 As String = "CONTACT_ADDRESS1"
   Public Const sREG_ADDRESS2 As String = "CONTACT_ADDRESS2"
   Public Const sREG_CITY As String = "CONTACT_CITY"
   Public Const sREG_STATE As String = "CONTACT_STATE"
   Public Const sREG_ZIP As String = "CONTACT_ZIP"
   Public Const sREG_PHONE As String = "CONTACT_PHONE"
   Public Const sREG_FAX As String = "CONTACT_FAX"
   Public Const sREG_EMAIL As String = "CONTACT_EMAIL"
   Public Const sREG_SPECIALTY As String = "SPECIALTY"

   Public Const sREG_RESELLER_NAME As String = "RESELLER_NAME"
   Public Const sREG_RESELLER_ID As String = "RESELLER_ID"

   Public Const sREG_SIN As String = "SIN"
   Public Const sREG_SCX1 As String = "SCX1"
   Public Const sREG_SCX2 As String = "SCX2"
   Public Const sREG_WAN_IP As String = "WAN_IP"
   Public Const sREG_WORKSTATION As String = "WORKSTATION_NAME"
   Public Const sREG_USERNAME As String = "USERNAME"

   ' ============================================================================
   '   Status Constants
   ' ============================================================================
   Public Const sSTATUS_UNREGISTERED As String = "UNREGISTERED"
   Public Const sSTATUS_REGISTERED As String = "REGISTERED"
   Public Const sSTATUS_RETIRED As String = "RETIRED"
   Public Const sSTATUS_FILE_ERROR As String = "Error With Registration File"

   ' ============================================================================
   '   ParseRegFile
   '
   '   Entry point for parsing a reg file. Accepts raw file content.
   '   Calls clsRegFile's parse routine. Caller checks sStatus on return.
   ' ============================================================================
   Public Function ParseRegFile(ByVal sContent As String) As clsRegFile
      Dim oFile As New clsRegFile
      ' The input is kept as given, with Nothing turned into "", so callers can still see the
      ' original text when no fields are parsed.
      oFile.sRawContent = If(sContent, "")

      ' Empty or whitespace-only content returns an object with no fields, so sStatus is "" and
      ' none of the three status checks is true.
      If sContent Is Nothing OrElse sContent.Trim = "" Then
         Return oFile
      End If

      ' Splitting on all three line-break forms accepts Windows, Unix and old Mac endings; vbCrLf
      ' comes first so a CRLF pair splits once instead of producing an extra empty line, and any
      ' empty lines are skipped below anyway.
      Dim aLines() As String = sContent.Split(New String() {vbCrLf, vbLf, vbCr}, StringSplitOptions.None)
      For Each sLine As String In aLines
         Dim sTrimmed As String = sLine.Trim
         If sTrimmed = "" Then Continue For
         ' Lines starting with # are comments, including the header Serialize writes, so
         ' re-parsing a serialized file drops that header.
         If sTrimmed.StartsWith("#") Then Continue For

         '    Split on first "=" only — values may contain "="
         Dim iEquals As Integer = sTrimmed.IndexOf("="c)
         ' A result of -1 (no "=") or 0 (line starts with "=", so the key would be empty) skips
         ' the line.
         If iEquals < 1 Then Continue For

         ' For example, "  serial = AB=CD " gives key "SERIAL" and value "AB=CD", because only the
         ' first "=" separates them.
         Dim sKey As String = sTrimmed.Substring(0, iEquals).Trim.ToUpper
         Dim sValue As String = sTrimmed.Substring(iEquals + 1).Trim

         If sKey = "" Then Continue For

         '    Check for duplicate key before setting
         If oFile.HasField(sKey) Then
            oFile.blnHasDuplicateKey = True
         End If

         oFile.SetField(sKey, sValue)
      Next

      Return oFile
   End Function


   ' ============================================================================
   '   BuildRegInFile
   '
   '   Builds a REG.IN file from activation screen field values.
   '
   '   Parameters:
   '     Serial, registration identity, contact info, specialty,
   '     system fingerprint fields (from GetSystemInfo()).
   ' ============================================================================
   Public Function BuildRegInFile(
         ByVal sSerial As String,
         ByVal sRegName As String,
         ByVal sContactName As String,
         ByVal sAddress1 As String,
         ByVal sAddress2 As String,
         ByVal sCity As String,
         ByVal sState As String,
         ByVal sZip As String,
         ByVal sPhone As String,
         ByVal sFax As String,
         ByVal sEmail As String,
         ByVal sSpecialty As String,
         ByVal sSIN As String,
         ByVal sSCX1 As String,
         ByVal sSCX2 As String,
         ByVal sWANIP As String,
         ByVal sWorkstation As String,
         ByVal sUsername As String
   ) As clsRegFile

      ' Every field is set even when its value is empty or Nothing (stored as ""), so each of
      ' these keys is present and Serialize writes it as "KEY=".
      Dim oFile As New clsRegFile

      oFile.SetField(sREG_SERIAL, sSerial)
      oFile.SetField(sREG_REGISTERED_NAME, sRegName)

      oFile.SetField(sREG_CONTACT_NAME, sContactName)
      oFile.SetField(sREG_ADDRESS1, sAddress1)
      oFile.SetField(sREG_ADDRESS2, sAddress2)
      oFile.SetField(sREG_CITY, sCity)
      oFile.SetField(sREG_STATE, sState)
      oFile.SetField(sREG_ZIP, sZip)
      oFile.SetField(sREG_PHONE, sPhone)
      oFile.SetField(sREG_FAX, sFax)
      oFile.SetField(sREG_EMAIL, sEmail)
      oFile.SetField(sREG_SPECIALTY, sSpecialty)

      oFile.SetField(sREG_SIN, sSIN)
      oFile.SetField(sREG_SCX1, sSCX1)
      oFile.SetField(sREG_SCX2, sSCX2)
      oFile.SetField(sREG_WAN_IP, sWANIP)
      oFile.SetField(sREG_WORKSTATION, sWorkstation)
      oFile.SetField(sREG_USERNAME, sUsername)

      ' Version from assembly
      oFile.SetField("APP_VERSION", Application.ProductVersion)

      Return oFile
   End Function


   ' ============================================================================
   '   KnownFieldOrder
   '
   '   Enforced field write order for round-trip consistency. Known fields are
   '   written first in this order, then fields not in this list.
   ' ============================================================================
   Private Function KnownFieldOrder() As List(Of String)

      ' A new list is built on each call; Serialize calls this once for the write order and once
      ' to build its lookup set of known names.
      Return New List(Of String) From {
         sREG_SERIAL, sREG_STATUS, sREG_ISSUED_DATE, sREG_ASSURANCE_EXP, sREG_LICENSE,
         sREG_REGISTERED_NAME, sREG_REGISTERED_DATE, sREG_ACTIVATION_KEY,
         sREG_CONTACT_NAME, sREG_ADDRESS1, sREG_ADDRESS2, sREG_CITY, sREG_STATE,
         sREG_ZIP, sREG_PHONE, sREG_FAX, sREG_EMAIL, sREG_SPECIALTY,
         sREG_RESELLER_NAME, sREG_RESELLER_ID,
         sREG_SIN, sREG_SCX1, sREG_SCX2,
         sREG_WAN_IP, sREG_WORKSTATION, sREG_USERNAME
      }
   End Function


   ' ============================================================================
   '   clsRegFile
   '
   '   Parses and stores a PHX reg file (key=value format).
   '
   '   Case-insensitive key lookup via Dictionary(Of String, String)
   '   with StringComparer.OrdinalIgnoreCase.
   ' ============================================================================
   Public Class clsRegFile

      ''' <summary>
      ''' The case-insensitive comparer lets GetField and HasField find a key in any case, while
      ''' SetField upper-cases keys so they are written back upper-case.
      ''' </summary>
      Private oFields As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

      Public blnHasDuplicateKey As Boolean = False
      Public sRawContent As String = ""

      ' ------------------------------------------------------------------
      '   GetField — returns "" if key not present
      ' ------------------------------------------------------------------
      Public Function GetField(ByVal sFieldName As String) As String
         Dim sValue As String = ""
         ' Only trimming is needed here because the comparer ignores case; TryGetValue leaves
         ' sValue as Nothing when the key is missing, which the next line turns into "".
         oFields.TryGetValue(sFieldName.Trim, sValue)
         Return If(sValue, "")
      End Function


      ' ------------------------------------------------------------------
      '   SetField
      ' ------------------------------------------------------------------
      Public Sub SetField(ByVal sFieldName As String, ByVal sValue As String)
         ' For example, SetField("  contact_city ", Nothing) stores "CONTACT_CITY" with the value
         ' "".
         oFields(sFieldName.Trim.ToUpper) = If(sValue, "")
      End Sub


      ' ------------------------------------------------------------------
      '   HasField — returns True if key exists (even with empty value)
      ' ------------------------------------------------------------------
      Public Function HasField(ByVal sFieldName As String) As Boolean
         Return oFields.ContainsKey(sFieldName.Trim)
      End Function


      ' ------------------------------------------------------------------
      '   Convenience status checks
      ' ------------------------------------------------------------------
      Public ReadOnly Property sStatus As String
         Get
            ' A duplicate key overrides the STATUS field, so the status checks below all compare
            ' against the error text and return False.
            If blnHasDuplicateKey Then Return sSTATUS_FILE_ERROR
            Return GetField(sREG_STATUS)
         End Get
      End Property

      Public ReadOnly Property blnIsRegistered As Boolean
         Get
            ' Both conditions are needed: a file whose STATUS is REGISTERED but whose
            ' ACTIVATION_KEY is missing or empty makes all three status properties False.
            Return (sStatus = sSTATUS_REGISTERED AndAlso GetField(sREG_ACTIVATION_KEY) <> "")
         End Get
      End Property

      Public ReadOnly Property blnIsUnregistered As Boolean
         Get
            Return (sStatus = sSTATUS_UNREGISTERED)
         End Get
      End Property

      Public ReadOnly Property blnIsRetired As Boolean
         Get
            Return (sStatus = sSTATUS_RETIRED)
         End Get
      End Property


      ' ------------------------------------------------------------------
      '   Serialize — builds the reg file text.
      '   Enforces field order for round-trip consistency.
      ' ------------------------------------------------------------------
      Public Function Serialize() As String
         Dim oSB As New StringBuilder

         oSB.AppendLine("# Phoenix Registration File")
         ' The header carries the current UTC time, so two serializations of the same fields
         ' differ only in this line; ParseRegFile skips it as a comment.
         oSB.AppendLine("# Generated " & DateTime.UtcNow.ToString("yyyy-MM-dd HH:mm:ss") & " UTC")

         ' Known fields first, in enforced order
         For Each sKey As String In KnownFieldOrder()
            ' Known fields that were never set are left out rather than written with an empty
            ' value.
            If oFields.ContainsKey(sKey) Then
               oSB.AppendLine(sKey & "=" & oFields(sKey))
            End If
         Next

         ' Then any unknown fields (preserved from original)
         Dim oKnown As New HashSet(Of String)(KnownFieldOrder, StringComparer.OrdinalIgnoreCase)
         For Each oEntry In oFields
            If Not oKnown.Contains(oEntry.Key) Then
               oSB.AppendLine(oEntry.Key & "=" & oEntry.Value)
            End If
         Next

         ' AppendLine ends each line with Environment.NewLine, which ParseRegFile splits on like
         ' any other line ending.
         Return oSB.ToString
      End Function

   End Class

End Module
