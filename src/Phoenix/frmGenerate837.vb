''' <summary>
''' Defines the column layout of a "Claims" DataTable for GenerateClaimFile. Each level (receiver,
''' submitter, provider, subscriber, patient, claim) gets a pair of columns: an integer _HL column
''' and a string column, plus a final Claim_Detail string column. The shown method builds only this
''' schema: it adds no rows and reads nothing from sBillingNumbers.
''' </summary>
Public Class frmGenerate837

    Private Sub GenerateClaimFile(sBillingNumbers As String)

        Dim dtClaim As New DataTable("Claims")

        dtClaim.Columns.Add("Receiver_HL", GetType(Integer))
        dtClaim.Columns.Add("Receiver", GetType(String))
        dtClaim.Columns.Add("Submitter_HL", GetType(Integer))
        dtClaim.Columns.Add("Submitter", GetType(String))
        dtClaim.Columns.Add("Provider_HL", GetType(Integer))
        dtClaim.Columns.Add("Provider", GetType(String))
        dtClaim.Columns.Add("Subscriber_HL", GetType(Integer))
        dtClaim.Columns.Add("Subscriber", GetType(String))
        dtClaim.Columns.Add("Patient_HL", GetType(Integer))
        dtClaim.Columns.Add("Patient", GetType(String))
        dtClaim.Columns.Add("Claim_HL", GetType(Integer))
        dtClaim.Columns.Add("Claim", GetType(String))
        dtClaim.Columns.Add("Claim_Detail", GetType(String))

    End Sub

End Class
