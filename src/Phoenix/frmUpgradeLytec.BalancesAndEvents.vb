' Rebuilds billing and patient balances in the database named by txtPhxDBName, and handles the
' upgrade form's option check boxes, status link clicks and closing. UpgradeRecalculateBalances
' reads every billing number, runs usp_RecalculateBilling once per billing with the per-patient
' rollup turned off, then updates all patient totals in one set-based UPDATE. Every query shares
' the open connection cnLocal, which must be open before the method runs. Progress and the final
' result go through SetLinkStatus on llRecalcBalances. The check box handlers keep selections
' consistent: choosing billing pulls in the data it depends on, and dropping one of those data
' types drops billing.
Imports System.Data.SqlClient

Partial Public Class frmUpgradeLytec
    Inherits System.Windows.Forms.Form

#Region " Recalculate Balances "

    ''' <summary>
    ''' Per-billing failures and a rollup failure are collected rather than thrown, so one bad row
    ''' does not stop the rest; the collected messages are passed to SetLinkStatus at the end.
    ''' </summary>
    Private Sub UpgradeRecalculateBalances()
        SetLinkStatus(llRecalcBalances, "Recalculating Billing Balances...", Color.Blue, Nothing)

        ' Doubling any closing bracket keeps the typed name inside the square brackets used below
        ' as one identifier, so a name such as a]b becomes [a]]b].
        Dim dbName As String = txtPhxDBName.Text.Replace("]", "]]")

        ' Retrieve all billing numbers ordered ascending
        Dim billingNums As New List(Of Integer)
        ' The list is read fully and the reader is closed before the loop, because each later
        ' command runs on the same connection while no reader is open on it.
        Dim sqlGetBills As String = "SELECT [BILLING] FROM [" & dbName & "].[dbo].[BILLING_HEADER] ORDER BY [BILLING]"
        Using cmd As New SqlCommand(sqlGetBills, cnLocal)
            cmd.CommandTimeout = 120
            Using dr As SqlDataReader = cmd.ExecuteReader()
                While dr.Read()
                    ' GetInt32 requires BILLING to be an int column; a NULL value would throw
                    ' here, outside any Try, and end the method.
                    billingNums.Add(dr.GetInt32(0))
                End While
            End Using
        End Using

        Dim total As Integer = billingNums.Count
        Dim errors As New List(Of String)
        Dim counter As Integer = 0

        For Each billingNum As Integer In billingNums
            ' The procedure name is qualified with the chosen database, so it runs there whatever
            ' database the connection currently uses.
            Using cmd As New SqlCommand("[" & dbName & "].[dbo].[usp_RecalculateBilling]", cnLocal)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = 60
                cmd.Parameters.AddWithValue("@BillingNumber", billingNum)
                ' Passed as True because patient totals are rebuilt once for all patients after
                ' the loop, not once per billing.
                cmd.Parameters.AddWithValue("@SkipPatientRollup", True)
                ' An exception for one billing is recorded with its number, and the loop moves on
                ' to the next billing.
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    errors.Add("Billing " & billingNum.ToString & ": " & ex.Message)
                End Try
            End Using
            counter += 1
            ' The status updates every tenth billing and on the last one; with 25 billings it
            ' shows 10, 20 and 25 of 25.
            If counter Mod 10 = 0 OrElse counter = total Then
                SetLinkStatus(llRecalcBalances, "Recalculating... " & counter.ToString & " of " & total.ToString, Color.Blue, Nothing)
            End If
        Next

        ' Single bulk patient balance rollup at the end
        SetLinkStatus(llRecalcBalances, "Recalculating... Updating Patient Balances", Color.Blue, Nothing)
        ' Patient balances are set to the sum of that patient's billing header balances, which the
        ' loop above has just recalculated, so this must run after the loop.
        Dim rollupSql As String = ""
        rollupSql &= "UPDATE p " & vbCrLf
        rollupSql &= "SET p.[PATIENT_BALANCE] = agg.PatientBalance, " & vbCrLf
        rollupSql &= "    p.[PRIMARY_BALANCE] = agg.PrimaryBalance, " & vbCrLf
        rollupSql &= "    p.[SECONDARY_BALANCE] = agg.SecondaryBalance, " & vbCrLf
        rollupSql &= "    p.[TERTIARY_BALANCE] = agg.TertiaryBalance " & vbCrLf
        rollupSql &= "FROM [" & dbName & "].[dbo].[PATIENT] p " & vbCrLf
        rollupSql &= "JOIN ( " & vbCrLf
        rollupSql &= "    SELECT [PTID], " & vbCrLf
        rollupSql &= "        SUM([PATIENT_BALANCE]) AS PatientBalance, " & vbCrLf
        rollupSql &= "        SUM([PRIMARY_BALANCE]) AS PrimaryBalance, " & vbCrLf
        rollupSql &= "        SUM([SECONDARY_BALANCE]) AS SecondaryBalance, " & vbCrLf
        rollupSql &= "        SUM([TERTIARY_BALANCE]) AS TertiaryBalance " & vbCrLf
        rollupSql &= "    FROM [" & dbName & "].[dbo].[BILLING_HEADER] " & vbCrLf
        rollupSql &= "    GROUP BY [PTID] " & vbCrLf
        ' The inner join updates only patients that have at least one billing header; for example,
        ' billings of 30 and 20 for one PTID give that patient 50, while a patient with no
        ' billings keeps its old balances.
        rollupSql &= ") agg ON agg.[PTID] = p.[UID] "
        Using cmd As New SqlCommand(rollupSql, cnLocal)
            cmd.CommandTimeout = 120
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                errors.Add("Patient balance rollup: " & ex.Message)
            End Try
        End Using

        If errors.Count > 0 Then
            ' The count includes the rollup message if that step failed, while total is the number
            ' of billings, so the two numbers come from different sources.
            SetLinkStatus(llRecalcBalances, errors.Count.ToString & " of " & total.ToString & " Errors Encountered!", Color.Red, String.Join(vbCrLf, errors))
        Else
            SetLinkStatus(llRecalcBalances, "Complete!", Color.Green, Nothing)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Checking billing also checks the data types it depends on; each assignment raises that box's
    ''' own CheckedChanged handler, and none of those handlers acts on becoming checked in a way
    ''' that loops back here.
    ''' </summary>
    Private Sub ckBilling_CheckedChanged(sender As Object, e As EventArgs) Handles ckBilling.CheckedChanged
        If ckBilling.Checked = True Then
            ckPatients.Checked = True
            ckDiagnosis.Checked = True
            ckAddresses.Checked = True
            ckGuarantors.Checked = True
            ckInsurance.Checked = True
            ckLocations.Checked = True
            ckProviders.Checked = True
            ckTransactionCodes.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Images and notes depend on patients, so unchecking patients clears both; their handlers do
    ''' nothing when set to False.
    ''' </summary>
    Private Sub ckPatients_CheckedChanged(sender As Object, e As EventArgs) Handles ckPatients.CheckedChanged
        If ckPatients.Checked = False Then
            ckPatientImages.Checked = False
            ckPatientNotes.Checked = False
        End If
    End Sub

    Private Sub ckPatientImages_CheckedChanged(sender As Object, e As EventArgs) Handles ckPatientImages.CheckedChanged
        ' Selecting images forces patients on, which is the reverse of the rule in the patients
        ' handler.
        If ckPatientImages.Checked = True Then ckPatients.Checked = True
    End Sub

    Private Sub ckPatientNotes_CheckedChanged(sender As Object, e As EventArgs) Handles ckPatientNotes.CheckedChanged
        If ckPatientNotes.Checked = True Then ckPatients.Checked = True
    End Sub

    Private Sub ckProviders_CheckedChanged(sender As Object, e As EventArgs) Handles ckProviders.CheckedChanged
        ' Providers, transaction codes, diagnosis and insurance each clear billing when unchecked;
        ' the billing handler does nothing on False, so there is no cascade back.
        If ckProviders.Checked = False Then ckBilling.Checked = False
    End Sub

    Private Sub ckTransactionCodes_CheckedChanged(sender As Object, e As EventArgs) Handles ckTransactionCodes.CheckedChanged
        If ckTransactionCodes.Checked = False Then ckBilling.Checked = False
    End Sub

    Private Sub ckDiagnosis_CheckedChanged(sender As Object, e As EventArgs) Handles ckDiagnosis.CheckedChanged
        If ckDiagnosis.Checked = False Then ckBilling.Checked = False
    End Sub

    Private Sub ckInsurance_CheckedChanged(sender As Object, e As EventArgs) Handles ckInsurance.CheckedChanged
        If ckInsurance.Checked = False Then ckBilling.Checked = False
    End Sub

    Private Sub cmdGetStarted_Click(sender As Object, e As EventArgs) Handles cmdGetStarted.Click
        ' DialogResult is set to OK before closing so the caller of ShowDialog can tell the user
        ' pressed this button.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

#Region " Show Errors Clicked on Each Form's LinkLabel "

    ''' <summary>
    ''' Each handler shows the label's Tag text as an error list. Convert.ToString turns a Nothing
    ''' Tag into an empty string, so a label without stored text shows no message box.
    ''' </summary>
    Private Sub llPractice_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llPractice.LinkClicked
        With llPractice
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llProviders_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llProviders.LinkClicked
        With llProviders
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llTransactionCodes_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llTransactionCodes.LinkClicked
        With llTransactionCodes
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llUsers_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llUsers.LinkClicked
        With llUsers
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llWarnings_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llWarnings.LinkClicked
        With llWarnings
            ' The warnings label uses the same error caption as the others.
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llLocations_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llLocations.LinkClicked
        With llLocations
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llPatient_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llPatient.LinkClicked
        With llPatient
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llPatientCode_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llPatientCode.LinkClicked
        With llPatientCode
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llPatientType_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llPatientType.LinkClicked
        With llPatientType
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llPatientImages_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llPatientImages.LinkClicked
        With llPatientImages
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llPatientNotes_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llPatientNotes.LinkClicked
        With llPatientNotes
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llAddresses_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llAddresses.LinkClicked
        With llAddresses
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llAppointment_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llAppointment.LinkClicked
        With llAppointment
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llBillingDetails_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llBillingDetails.LinkClicked
        With llBillingDetails
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llDiagnosis_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llDiagnosis.LinkClicked
        With llDiagnosis
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llGuarantors_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llGuarantors.LinkClicked
        With llGuarantors
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

    Private Sub llInsurance_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llInsurance.LinkClicked
        With llInsurance
            If Convert.ToString(.Tag) <> "" Then MsgBox(Convert.ToString(.Tag), MsgBoxStyle.OkOnly, "Errors Encountered During Upgrade")
        End With
    End Sub

#End Region

    Private Sub frmUpgradeLytec_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing on close releases the form and its controls as soon as it closes, so it cannot
        ' be shown again afterward.
        Me.Dispose()
    End Sub

End Class
