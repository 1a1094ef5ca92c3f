' Shows the registration contact record and the serial list from the shared database, lets the
' user edit and save the contact fields, and lets them check one serial for activation. Load fills
' the text boxes with blnLoading raised, so the change handlers leave Save disabled. It then binds
' the serial grid only if a registered name came back. Any later edit enables Save, which sends
' one UPDATE. A successful activation check sets blnBecameRegistered, which the Closing handler
' turns into the dialog result. All queries use cnLocal, which nothing here opens.
Imports System.ComponentModel
Imports System.Data.SqlClient

Public Class frmRegistrationInfo

    ''' <summary>
    ''' Raised only while Load writes values into the editors, so that programmatic changes do not
    ''' count as user edits.
    ''' </summary>
    Dim blnLoading As Boolean = False
    ''' <summary>
    ''' Rebuilt on every LoadSerials call and bound to gridSerials, so the grid always shows the
    ''' latest read.
    ''' </summary>
    Dim tblSerials As DataTable


    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmRegistrationInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        blnLoading = True

        ' The batch selects only when the database and both tables exist. Otherwise it returns no
        ' rows, the boxes stay as designed, and the empty registered name below skips loading
        ' serials.
        Dim strCont As String = "IF DB_ID('PHX_SHARED') IS NOT NULL AND OBJECT_ID('PHX_SHARED.dbo.REG_CONTACT', 'U') IS NOT NULL AND OBJECT_ID('PHX_SHARED.dbo.SERIALS', 'U') IS NOT NULL "
        strCont &= "BEGIN SELECT * FROM PHX_SHARED.DBO.REG_CONTACT END"
        Using cmd As New SqlCommand(strCont, cnLocal)

            Try
                Using dr = cmd.ExecuteReader
                    ' If REG_CONTACT holds several rows, each one overwrites the boxes, so the
                    ' last row read is what the user sees and edits.
                    While dr.Read
                        txtContactAddress.EditValue = dr.Item("CONTACT_ADDRESS1")
                        txtContactAddress2.EditValue = dr.Item("CONTACT_ADDRESS2")
                        txtContactCity.EditValue = dr.Item("CONTACT_CITY")
                        txtContactEmail.EditValue = dr.Item("CONTACT_EMAIL")
                        txtContactFax.EditValue = dr.Item("CONTACT_FAX")
                        txtContactName.EditValue = dr.Item("CONTACT_NAME")
                        txtContactPhone.EditValue = dr.Item("CONTACT_PHONE")
                        txtContactSpecialty.EditValue = dr.Item("SPECIALTY")
                        txtContactState.EditValue = dr.Item("CONTACT_STATE")
                        txtContactZip.EditValue = dr.Item("CONTACT_ZIP")
                        txtRegName.EditValue = dr.Item("REGISTERED_NAME")
                        txtResellerID.EditValue = dr.Item("RESELLER_ID")
                        txtResellerName.EditValue = dr.Item("RESELLER_NAME")
                    End While

                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' Reset after the fill, so the form opens with nothing pending to save.
        cmdSaveChanges.Enabled = False


        blnLoading = False


        ' A non-empty registered name means a contact row was read. Only then is SERIALS queried
        ' and the grid bound.
        If txtRegName.EditValue <> "" Then
            LoadSerials()
        End If


    End Sub

    ''' <summary>
    ''' Reads every row of SERIALS into a fresh table and rebinds the grid to it. It is called from
    ''' Load and again after a serial becomes active, so the grid reflects new status values.
    ''' </summary>
    Private Sub LoadSerials()
        tblSerials = New DataTable("SERIALS")
        Dim strSQL As String

        ' ISNULL keeps REGISTERED_DATE and ACTIVATION_KEY from coming back NULL. The other columns
        ' are returned as stored.
        strSQL = "SELECT [UID],[SERIAL],[STATUS],[LICENSE],[ASSURANCE_EXPIRES],ISNULL([REGISTERED_DATE], '') AS REGISTERED_DATE, ISNULL([ACTIVATION_KEY], '') AS ACTIVATION_KEY FROM [PHX_SHARED].[dbo].[SERIALS]"

        Using cmd As New SqlCommand(strSQL, cnLocal)
            Try
                Using dr = cmd.ExecuteReader
                    ' On a read error the message is shown and the new, possibly empty, table is
                    ' still bound below.
                    tblSerials.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        gridSerials.DataSource = tblSerials
        ' PopulateColumns regenerates columns from the new table's schema, so hiding UID must be
        ' repeated after every rebind.
        viewSerials.PopulateColumns()

        viewSerials.Columns.Item("UID").Visible = False
    End Sub


#Region "EVENTS"

    ''' <summary>
    ''' Each handler in this region follows the same rule: a change made while blnLoading is False
    ''' is a user edit and enables Save. The handlers never disable it again.
    ''' </summary>
    Private Sub txtContactName_EditValueChanged(sender As Object, e As EventArgs) Handles txtContactName.EditValueChanged
        If blnLoading = False Then
            cmdSaveChanges.Enabled = True
        End If

    End Sub
    Private Sub txtContactAddress_EditValueChanged(sender As Object, e As EventArgs) Handles txtContactAddress.EditValueChanged
        If blnLoading = False Then
            cmdSaveChanges.Enabled = True
        End If

    End Sub

    Private Sub txtContactAddress2_EditValueChanged(sender As Object, e As EventArgs) Handles txtContactAddress2.EditValueChanged
        If blnLoading = False Then
            cmdSaveChanges.Enabled = True
        End If

    End Sub

    Private Sub txtContactCity_EditValueChanged(sender As Object, e As EventArgs) Handles txtContactCity.EditValueChanged
        If blnLoading = False Then
            cmdSaveChanges.Enabled = True
        End If

    End Sub

    Private Sub txtContactState_EditValueChanged(sender As Object, e As EventArgs) Handles txtContactState.EditValueChanged
        If blnLoading = False Then
            cmdSaveChanges.Enabled = True
        End If

    End Sub

    Private Sub txtContactZip_EditValueChanged(sender As Object, e As EventArgs) Handles txtContactZip.EditValueChanged
        If blnLoading = False Then
            cmdSaveChanges.Enabled = True
        End If

    End Sub

    Private Sub txtContactPhone_EditValueChanged(sender As Object, e As EventArgs) Handles txtContactPhone.EditValueChanged
        If blnLoading = False Then
            cmdSaveChanges.Enabled = True
        End If

    End Sub

    Private Sub txtContactFax_EditValueChanged(sender As Object, e As EventArgs) Handles txtContactFax.EditValueChanged
        If blnLoading = False Then
            cmdSaveChanges.Enabled = True
        End If

    End Sub

    Private Sub txtContactEmail_EditValueChanged(sender As Object, e As EventArgs) Handles txtContactEmail.EditValueChanged
        If blnLoading = False Then
            cmdSaveChanges.Enabled = True
        End If

    End Sub

    Private Sub txtContactSpecialty_EditValueChanged(sender As Object, e As EventArgs) Handles txtContactSpecialty.EditValueChanged
        If blnLoading = False Then
            cmdSaveChanges.Enabled = True
        End If

    End Sub

    Private Sub txtResellerName_EditValueChanged(sender As Object, e As EventArgs) Handles txtResellerName.EditValueChanged
        If blnLoading = False Then
            cmdSaveChanges.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' A new editor added to the form needs its own handler like these, or edits to it will not
    ''' enable Save.
    ''' </summary>
    Private Sub txtResellerID_EditValueChanged(sender As Object, e As EventArgs) Handles txtResellerID.EditValueChanged
        If blnLoading = False Then
            cmdSaveChanges.Enabled = True
        End If

    End Sub


#End Region


#Region "SAVE"

    Private Sub cmdSaveChanges_Click(sender As Object, e As EventArgs) Handles cmdSaveChanges.Click
        SaveChanges()


    End Sub


    ''' <summary>
    ''' Writes all twelve editable fields back in one statement. The registered name is not part of
    ''' the update.
    ''' </summary>
    Private Sub SaveChanges()
        Dim strSQL As String


        ' The statement has no WHERE clause, so every row in REG_CONTACT receives these values,
        ' matching Load, which treats the table as a single record.
        strSQL = "UPDATE PHX_SHARED.DBO.[REG_CONTACT] SET [CONTACT_NAME] = @CONTACT_NAME,[CONTACT_ADDRESS1] = @CONTACT_ADDRESS1,[CONTACT_ADDRESS2] = @CONTACT_ADDRESS2,[CONTACT_CITY] = @CONTACT_CITY "
        strSQL &= " ,[CONTACT_STATE] = @CONTACT_STATE,[CONTACT_ZIP] = @CONTACT_ZIP,[CONTACT_PHONE] = @CONTACT_PHONE,[CONTACT_FAX] = @CONTACT_FAX"
        strSQL &= " ,[CONTACT_EMAIL] = @CONTACT_EMAIL,[SPECIALTY] = @SPECIALTY,[RESELLER_NAME] = @RESELLER_NAME,[RESELLER_ID] = @RESELLER_ID"
        Using cmd As New SqlCommand(strSQL, cnLocal)
            ' AddWithValue takes its SQL type from each EditValue, so a DBNull loaded from the
            ' database goes back as NULL.
            cmd.Parameters.AddWithValue("@CONTACT_NAME", txtContactName.EditValue)
            cmd.Parameters.AddWithValue("@CONTACT_ADDRESS1", txtContactAddress.EditValue)
            cmd.Parameters.AddWithValue("@CONTACT_ADDRESS2", txtContactAddress2.EditValue)
            cmd.Parameters.AddWithValue("@CONTACT_CITY", txtContactCity.EditValue)
            cmd.Parameters.AddWithValue("@CONTACT_STATE", txtContactState.EditValue)
            cmd.Parameters.AddWithValue("@CONTACT_ZIP", txtContactZip.EditValue)
            cmd.Parameters.AddWithValue("@CONTACT_PHONE", txtContactPhone.EditValue)
            cmd.Parameters.AddWithValue("@CONTACT_FAX", txtContactFax.EditValue)
            cmd.Parameters.AddWithValue("@CONTACT_EMAIL", txtContactEmail.EditValue)
            cmd.Parameters.AddWithValue("@SPECIALTY", txtContactSpecialty.EditValue)
            cmd.Parameters.AddWithValue("@RESELLER_NAME", txtResellerName.EditValue)
            cmd.Parameters.AddWithValue("@RESELLER_ID", txtResellerID.EditValue)
            Try
                ' Save stays enabled after the call whether it succeeds or fails. A failure only
                ' shows the error text.
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try


        End Using

    End Sub

#End Region

    Private Sub frmRegistrationInfo_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If Me.Modal Then ' only set the DialogResult if the form is opened via ShowDialog(), otherwise it throws an InvalidOperation Exception (form is not modal)
            Me.DialogResult = If(blnBecameRegistered, DialogResult.OK, DialogResult.Cancel) ' prevent X-button not passing DialogResult.Cancel (result would be DialogResult.None for X-button)
        End If
    End Sub
    ''' <summary>
    ''' Set only when a serial check reports activation. The Closing handler reads it to return OK
    ''' instead of Cancel.
    ''' </summary>
    Private blnBecameRegistered As Boolean = False


    ''' <summary>
    ''' Async, so the form stays responsive while the provisional check runs.
    ''' </summary>
    Private Async Sub cmdCheckForUpdates_Click(sender As Object, e As EventArgs) Handles cmdCheckForUpdates.Click
        If viewSerials.SelectedRowsCount > 0 Then
            ' The serial comes from the focused row. A missing or empty SERIAL value ends the
            ' handler without a message.
            Dim strSerial As String = Convert.ToString(viewSerials.GetFocusedRowCellValue("SERIAL"))
            If strSerial = "" Then
                Return
            End If

            ' Disabled across the await so a second click cannot start an overlapping check.
            cmdCheckForUpdates.Enabled = False
            Dim result = Await SilentProvisionalCheckAsync(strSerial, True)
            ' The check's message is shown whatever the outcome. Only blnNowActive decides whether
            ' the registration state and grid change.
            MsgBox(result.sMessage)
            If result.blnNowActive Then
                blnBecameRegistered = True

                ' Reloaded so the grid shows the status returned by the activation rather than the
                ' stale row.
                LoadSerials()
            End If
            cmdCheckForUpdates.Enabled = True

        Else
            MsgBox("Please select a serial to check for updates!")
        End If
    End Sub

End Class
