' Checks the form's inputs and creates the new Phoenix database, then converts the legacy Lytec
' data one checked area at a time. Each area runs on a background thread. The next area starts
' only after the previous one finishes, so the areas always run in the order written here.
' Balances are recalculated last. Unless errors are flagged in the link labels, the new database
' is then registered in the shared PRACTICES table and the get-started button is enabled.
Imports System.Data.SqlClient
Imports DevExpress.Charts.Native
Imports DevExpress.CodeParser
Imports DevExpress.CodeParser.Diagnostics
Imports DevExpress.XtraReports.Design.Commands
Imports System.Threading.Tasks

Partial Public Class frmUpgradeLytec
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Being Async Sub, this returns to its caller at the first Await, and the form stays
    ''' responsive during the conversion. Every exception is caught inside the method, because none
    ''' can reach the caller.
    ''' </summary>
    Private Async Sub PerformDataConversion()

        ' Only an empty name is rejected here; a name made only of spaces passes this check.
        If Me.txtPhxDBName.Text = "" Then
            MsgBox("Please indicate the name of the new Phoenix database you would like to create")
            Exit Sub
        End If

        If Me.txtLytecDBName.Text = "" Then
            MsgBox("Please indicate the name of the legacy Lytec database you would like to upgrade")
            Exit Sub
        End If

        ' The name is checked before anything is created, so this rejection leaves nothing behind
        ' on the server.
        If Me.DatabaseNameExists(Me.txtPhxDBName.Text) Then
            MsgBox("The database name " + Me.txtPhxDBName.Text + " already exists on this SQL Instance and cannot be created. Please choose a unique name!")
            Exit Sub
        End If

        ' While the Awaits below give control back to the form, this stops a second click from
        ' starting a parallel run. It is re-enabled only when database creation fails.
        Me.cmdUpgrade.Enabled = False


        With Me.prgBar
            .Properties.MarqueeAnimationSpeed = 30
            .Visible = True
        End With

        ' Creation has its own Try so that a failure restores the controls and exits before the
        ' outer Finally, which would otherwise register a practice for a database that does not
        ' exist.
        Try
            frmNewPractice.CreatePracticeDatabase(Me.txtPhxDBName.Text)
        Catch ex As Exception
            MsgBox("Failed to create the destination database: " + ex.Message)
            Me.prgBar.Visible = False
            Me.cmdUpgrade.Enabled = True
            Exit Sub
        End Try

        Try


            If Me.ckPractice.Checked = True Then
                ' Task.Run moves the work off the UI thread. The Await resumes on the UI thread,
                ' so the next checkbox is read there.
                Await Task.Run(Sub() Me.UpgradePractice())
            End If


            If Me.ckTransactionCodes.Checked = True Then
                Await Task.Run(Sub() Me.UpgradeTransactionCodes())
            End If


            If Me.ckUsers.Checked = True Then
                Await Task.Run(Sub() Me.UpgradeUsers())
            End If

            If Me.ckProviders.Checked = True Then
                Await Task.Run(Sub() Me.UpgradeProviders())
            End If

            If Me.ckInsurance.Checked = True Then
                Await Task.Run(Sub() Me.UpgradeInsurance())
            End If

            If Me.ckLocations.Checked = True Then
                Await Task.Run(Sub() Me.UpgradeLocations())
            End If

            If Me.ckAddresses.Checked = True Then
                Await Task.Run(Sub() Me.UpgradeAddresses())
            End If

            If Me.ckGuarantors.Checked = True Then
                Await Task.Run(Sub() Me.UpgradeGuarantors())
            End If

            If Me.ckDiagnosis.Checked = True Then
                Await Task.Run(Sub() Me.UpgradeDiagnosis())
            End If

            If Me.ckWarnings.Checked = True Then
                Await Task.Run(Sub() Me.UpgradeWarnings())
            End If

            If Me.ckPatientCode.Checked = True Then
                Await Task.Run(Sub() Me.UpgradePatientCode())
            End If

            If Me.ckPatientType.Checked = True Then
                Await Task.Run(Sub() Me.UpgradePatientType())
            End If

            If Me.ckPatients.Checked = True Then
                Await Task.Run(Sub() Me.UpgradePatients())
            End If

            If Me.ckPatientImages.Checked = True Then
                Await Task.Run(Sub() Me.UpgradePatientImages())
            End If

            If Me.ckPatientNotes.Checked = True Then
                Await Task.Run(Sub() Me.UpgradePatientNotes())
            End If

            If Me.ckAppts.Checked = True Then
                Await Task.Run(Sub() Me.UpgradeAppointments())
            End If

            If Me.ckBilling.Checked Then
                ' Headers (claims) are moved before detail lines (transactions).
                Await Task.Run(Sub() Me.UpgradeBillingDetails())
            End If


            'If the Provider, Practice or Address data is chosen to be imported, then we need to see if any exceptions to the default code exist
            If Me.ckProviders.Checked Or Me.ckPractice.Checked Or Me.ckAddresses.Checked Then
                ' Example: with only Users and ID Exceptions checked, this step is skipped,
                ' because none of Providers, Practice or Addresses is checked.
                If Me.ckIDExceptions.Checked Then
                    Await Task.Run(Sub() Me.UpgradeEDIExceptions())
                End If
            End If

            ' This runs whatever boxes are checked, but only if no earlier step threw.
            Await Task.Run(Sub() Me.UpgradeRecalculateBalances())

        Catch ex As Exception
            ' The first step that fails ends the sequence; later steps and the balance
            ' recalculation do not run.
            MsgBox("The upgrade stopped: " + ex.Message)
        Finally
            ' Also reached when a step throws; the remaining steps are skipped and the exception
            ' has been shown above.
            If Not Me.ErrorsExistInLinkLabels Then
                Dim sql = "INSERT INTO [PHX_SHARED].[dbo].[PRACTICES] ([PRACTICE_NAME],[DATABASE_NAME],[INACTIVE]) VALUES (@PRACTICE_NAME,@DATABASE_NAME,0)"
                Using cmd As New SqlCommand(sql, modMain.cnLocal)
                    cmd.Parameters.AddWithValue("@PRACTICE_NAME", Me.txtPhxPracticeName.Text)
                    cmd.Parameters.AddWithValue("@DATABASE_NAME", Me.txtPhxDBName.Text)

                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        ' An insert failure is only shown, so the get-started button is still
                        ' enabled below.
                        MsgBox(ex.Message)
                    End Try


                End Using
                Me.cmdGetStarted.Enabled = True
            End If
            ' Once the database exists, the bar is hidden in every outcome: success, a failed step
            ' or a failed insert.
            Me.prgBar.Visible = False
        End Try

    End Sub

End Class
