' Edits one appointment row. Load fills the patient and type lists, then either reads the stored
' row into the controls or takes the clicked slot's times and resource. Save then inserts or
' updates APPOINTMENTS from those controls. iUID decides between INSERT and UPDATE, and
' iEligibilityFlag is shared by Load, FillEligibility and Save. Check Eligibility opens
' frmEligibility with this form so the result can come back through FillEligibility. After a
' successful save the open schedule is refreshed and the form closes.
Imports System.Data.SqlClient

''' <summary>
''' One appointment of the schedule: the stored row gloApptUID, or a new one at the time of
''' gloAppt when gloApptUID is -1. Save writes APPOINTMENTS and refreshes the schedule.
''' </summary>
Public Class frmApptDetails
    Inherits System.Windows.Forms.Form

    Friend WithEvents tblLayout As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2}
    Friend WithEvents cboPatient As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 300}
    Friend WithEvents cboApptType As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 300}
    Friend WithEvents dtpStart As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "MM/dd/yyyy hh:mm tt", .Width = 300}
    Friend WithEvents dtpEnd As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "MM/dd/yyyy hh:mm tt", .Width = 300}
    Friend WithEvents txtNote As New TextBox With {.Multiline = True, .Width = 300, .Height = 60}
    Friend WithEvents lblEligibility As New Label With {.AutoSize = True, .Text = "Not checked"}
    Friend WithEvents cmdCheckEligibility As New Button With {.Text = "Check Eligibility", .AutoSize = True}
    Friend WithEvents cmdSave As New Button With {.Text = "Save"}
    Friend WithEvents cmdClose As New Button With {.Text = "Close"}
    ''' <summary>
    ''' -1 means the row is not in APPOINTMENTS yet. Load copies gloApptUID here, and cmdSave_Click
    ''' replaces it with the UID the INSERT returns.
    ''' </summary>
    Private iUID As Long = -1
    ' -1 no check, 0 not eligible, 1 unknown, 2 eligible: the icons frmSchedule draws.
    Private iEligibilityFlag As Integer = -1
    ' The clicked slot's resource, as the schedule's ResourceId mapping (Resources_XML) reads it.
    Private sResourcesXML As String = ""

    Public Sub New()
        Name = "frmApptDetails"
        Text = "Appointment"
        Owner = frmMain2
        Size = New Size(460, 330)
        ' Captions and controls fill the two columns row by row.
        For Each objItem As Object In New Object() {"Patient", cboPatient, "Type", cboApptType, "Start", dtpStart, "End", dtpEnd, "Note", txtNote, "Eligibility", lblEligibility, "", cmdCheckEligibility, cmdSave, cmdClose}
            ' Strings become auto-sized labels, and controls go in as they are. Sixteen items give
            ' eight rows. The empty string puts a blank caption beside cmdCheckEligibility, and
            ' cmdSave and cmdClose share the last row.
            tblLayout.Controls.Add(If(TypeOf objItem Is Control, objItem, New Label With {.Text = objItem, .AutoSize = True}))
        Next
        Controls.Add(tblLayout)
    End Sub

    Private Sub frmApptDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both lists are bound before the row is read, because selecting by SelectedValue below
        ' needs the data source and ValueMember already in place.
        cboPatient.DataSource = ReadTable("SELECT UID, QCODE + ' ' + LNAME + ', ' + FNAME AS NAME FROM PATIENT ORDER BY QCODE")
        cboPatient.DisplayMember = "NAME"
        cboPatient.ValueMember = "UID"
        cboApptType.DataSource = ReadTable("SELECT UID, DisplayName FROM APPOINTMENT_TYPES")
        cboApptType.DisplayMember = "DisplayName"
        cboApptType.ValueMember = "UID"
        iUID = gloApptUID
        If iUID > -1 Then
            Using cmd As New SqlCommand("SELECT PTID, APPT_TYPE, APPT_START, APPT_END, NOTE, ELIGIBILITY_FLAG FROM APPOINTMENTS WHERE UID=@UID", cnLocal)
                cmd.Parameters.AddWithValue("@UID", iUID)
                Try
                    Using reader As SqlDataReader = cmd.ExecuteReader()
                        If reader.Read Then
                            cboPatient.SelectedValue = reader("PTID")
                            ' APPT_TYPE is the type's position in the list, as the schedule reads it (its label).
                            If IsNumeric(reader("APPT_TYPE")) Then cboApptType.SelectedIndex = reader("APPT_TYPE")
                            dtpStart.Value = reader("APPT_START")
                            dtpEnd.Value = reader("APPT_END")
                            txtNote.Text = reader("NOTE").ToString
                            If IsNumeric(reader("ELIGIBILITY_FLAG")) Then iEligibilityFlag = reader("ELIGIBILITY_FLAG")
                        End If
                    End Using
                Catch ex As Exception
                    ' On a read error the message is shown and the controls keep their defaults.
                    ' iUID stays set, so a later save still updates this UID.
                    MsgBox(ex.Message)
                End Try
            End Using
        ElseIf gloAppt IsNot Nothing Then
            dtpStart.Value = gloAppt.Start
            dtpEnd.Value = gloAppt.End
            ' Records the slot's resource with its type's full name and its value. For example, an
            ' Int32 resource 3 gives Type="System.Int32" Value="3". Only new appointments build
            ' this, and the UPDATE leaves Resources_XML as stored.
            sResourcesXML = "<ResourceIds><ResourceId Type=""" & gloAppt.ResourceId.GetType.FullName & """ Value=""" & gloAppt.ResourceId.ToString & """ /></ResourceIds>"
        End If
        ShowEligibility()
    End Sub

    Private Function ReadTable(ByVal sSQL As String) As DataTable
        Dim tbl As New DataTable
        Using cmd As New SqlCommand(sSQL, cnLocal)
            Try
                Using reader As SqlDataReader = cmd.ExecuteReader()
                    tbl.Load(reader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' If the query fails, the message is shown and an empty table comes back, so the bound
        ' combo box has no items.
        Return tbl
    End Function

    ''' <summary>
    ''' Called by frmEligibility after a check: takes the patient's newest ELIGIBILITY result.
    ''' </summary>
    Public Sub FillEligibility()
        ' TOP 1 with CHECKED_ON DESC picks the latest check for the currently selected patient.
        Using cmd As New SqlCommand("SELECT TOP 1 ELIGIBLE FROM ELIGIBILITY WHERE PTID=@PTID ORDER BY CHECKED_ON DESC", cnLocal)
            cmd.Parameters.AddWithValue("@PTID", cboPatient.SelectedValue)
            Try
                ' "Y" eligible, "E"/"N" not eligible, anything else unknown, as frmPatient shows them.
                Select Case Convert.ToString(cmd.ExecuteScalar).Trim
                    ' Convert.ToString turns both no row (Nothing) and a NULL value into an empty
                    ' string, so either one means not checked. Trim lets a padded value such as "Y
                    ' " match.
                    Case "" : iEligibilityFlag = -1
                    Case "Y" : iEligibilityFlag = 2
                    Case "E", "N" : iEligibilityFlag = 0
                    Case Else : iEligibilityFlag = 1
                End Select
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ShowEligibility()
    End Sub

    Private Sub ShowEligibility()
        ' Choose is 1-based, so adding 2 maps -1 to 1 (Not checked) up through 2 to 4 (Eligible).
        ' Any other flag is out of range, so Choose returns Nothing and the label goes blank.
        lblEligibility.Text = Choose(iEligibilityFlag + 2, "Not checked", "Not eligible", "Unknown", "Eligible")
    End Sub

    Private Sub cmdCheckEligibility_Click(sender As Object, e As EventArgs) Handles cmdCheckEligibility.Click
        If cboPatient.SelectedValue Is Nothing Then Exit Sub
        ' The form passes itself so frmEligibility can call FillEligibility back after its check.
        ' The new form is shown modeless as an MDI child, so this form stays open meanwhile.
        Dim frmElig As New frmEligibility(CInt(cboPatient.SelectedValue), Me, -1)
        frmElig.MdiParent = frmMain2
        frmElig.Show()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If cboPatient.SelectedValue Is Nothing Then
            MsgBox("Please select a patient before saving", MsgBoxStyle.OkOnly, "Missing But Required Information")
            Exit Sub
        End If
        Dim sSQL As String
        ' The INSERT also selects SCOPE_IDENTITY, so the new UID comes back from the same batch.
        ' The UPDATE keeps CREATED_BY, CREATED_ON and Resources_XML as stored.
        If iUID = -1 Then
            sSQL = "INSERT INTO APPOINTMENTS (PTID, APPT_FOR, APPT_TYPE, APPT_START, APPT_END, DURATION, NOTE, ELIGIBILITY_FLAG, Resources_XML, CREATED_BY, CREATED_ON, MODIFIED_BY, MODIFIED_ON) " &
                   "VALUES (@PTID, @APPT_FOR, @APPT_TYPE, @APPT_START, @APPT_END, @DURATION, @NOTE, @ELIGIBILITY_FLAG, @RESOURCES_XML, @USER, GETDATE(), @USER, GETDATE()); SELECT SCOPE_IDENTITY()"
        Else
            sSQL = "UPDATE APPOINTMENTS SET PTID=@PTID, APPT_FOR=@APPT_FOR, APPT_TYPE=@APPT_TYPE, APPT_START=@APPT_START, APPT_END=@APPT_END, DURATION=@DURATION, NOTE=@NOTE, " &
                   "ELIGIBILITY_FLAG=@ELIGIBILITY_FLAG, MODIFIED_BY=@USER, MODIFIED_ON=GETDATE() WHERE UID=@UID"
        End If
        Using cmd As New SqlCommand(sSQL, cnLocal)
            cmd.Parameters.AddWithValue("@PTID", cboPatient.SelectedValue)
            cmd.Parameters.AddWithValue("@APPT_FOR", cboPatient.Text)
            ' Stores the list position, the same number Load puts back into SelectedIndex. The
            ' value is -1 when no type is selected.
            cmd.Parameters.AddWithValue("@APPT_TYPE", cboApptType.SelectedIndex)
            cmd.Parameters.AddWithValue("@APPT_START", dtpStart.Value)
            cmd.Parameters.AddWithValue("@APPT_END", dtpEnd.Value)
            ' Whole minutes between the two pickers; for example, 09:00 to 09:45 gives 45.
            cmd.Parameters.AddWithValue("@DURATION", CInt((dtpEnd.Value - dtpStart.Value).TotalMinutes))
            cmd.Parameters.AddWithValue("@NOTE", txtNote.Text)
            cmd.Parameters.AddWithValue("@ELIGIBILITY_FLAG", iEligibilityFlag)
            cmd.Parameters.AddWithValue("@RESOURCES_XML", sResourcesXML)
            cmd.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
            cmd.Parameters.AddWithValue("@UID", iUID)
            Try
                If iUID = -1 Then iUID = CLng(cmd.ExecuteScalar()) Else cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' On failure the form stays open with its entries, and the schedule is not
                ' refreshed.
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
        ' Refreshes only when frmSchedule is open, so that the saved appointment shows there.
        If FormIsLoaded(frmSchedule) Then frmSchedule.RefreshSchedule()
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
