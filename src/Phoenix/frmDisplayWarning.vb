' Shows a patient's active warnings in a rich text box and decides how the user must acknowledge
' them before the form closes. The constructor stores the patient, case and calling-screen code.
' The Load handler builds and runs the query, colors and appends each qualifying message, and
' keeps the highest acknowledgement level found. That level sets up the response box, whose
' PasswordChar later tells the OK handler whether to check a password hash, require any text, or
' just close. ResizeBox then sizes the form from the loaded line count.
Imports System.Data.SqlClient
Public Class frmDisplayWarning
    'Displays Warnings for either a Patient or the Appointment.
    Private sCS As String
    Private iPTID As Integer
    Private iCaseID As Integer

    ''' <summary>
    ''' sCallingScreen is a one-letter code that picks which DISPLAY_ON_ flag filters the warnings.
    ''' </summary>
    Public Sub New(ByVal iPTUID As Integer, ByVal sCallingScreen As String, Optional ByVal iCaseUID As Integer = -1)

        ' This call is required by the designer.
        InitializeComponent()
        sCS = sCallingScreen
        iPTID = iPTUID
        iCaseID = iCaseUID
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmDisplayWarning_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim isShowable As Boolean = False

        ' Only unexpired warnings are returned, where EXPIRES is null or not yet past. Rows with
        ' CASE_UID 0 or -1 are always included alongside any rows for the given case.
        Dim sSQL As String = "SELECT PKWARNINGS.MESSAGE, PKWARNINGS.ACK, PKWARNINGS.TEXT_COLOR, " &
            "PKWARNINGS.BACK_COLOR, PKWARNINGS.WARNING_TYPE, WARNING_COUNTS.DOC_COUNT, WARNING_COUNTS.NOTE_COUNT FROM " &
            "PATIENT_WARNINGS INNER JOIN PKWARNINGS ON PATIENT_WARNINGS.WARNING_UID = PKWARNINGS.UID " &
            " INNER JOIN WARNING_COUNTS ON PATIENT_WARNINGS.PTID = WARNING_COUNTS.UID" &
            " WHERE (EXPIRES IS NULL OR EXPIRES >= GETDATE()) AND PATIENT_WARNINGS.PTID = @PTID AND " &
            "PATIENT_WARNINGS.CASE_UID IN (0,-1,@CASEID)"

        ' Any other code, including an empty one, falls back to the patient-screen flag.
        Select Case sCS
            Case "A" 'Scheduler
                sSQL = sSQL & " AND (DISPLAY_ON_APPT=1)"
            Case "B" 'Billing
                sSQL = sSQL & " AND (DISPLAY_ON_BILL=1)"
            Case "N" 'Notes (PM)
                sSQL = sSQL & " AND (DISPLAY_ON_NOTE=1)"
            Case Else
                sSQL = sSQL & " AND (DISPLAY_ON_PATIENT=1)"
        End Select

        rtbMessages.Clear()
        ' Starts at 0, so if there are no rows or no numeric ACK values, no response is required.
        Dim maxACK As Integer = 0

        Using cmdWarn As New SqlCommand(sSQL, cnLocal)
            cmdWarn.Parameters.AddWithValue("@PTID", iPTID)
            cmdWarn.Parameters.AddWithValue("@CASEID", iCaseID)
            Try
                Using oWarn As SqlDataReader = cmdWarn.ExecuteReader
                    If oWarn.HasRows Then
                        While oWarn.Read

                            isShowable = False

                            ' Type 2 is shown only when the patient has documents, and type 1 only
                            ' when the patient has notes. Every other type is always shown. The
                            ' counts come from WARNING_COUNTS for the patient, so they are the
                            ' same on every row.
                            Select Case oWarn("WARNING_TYPE")
                                Case 2
                                    If oWarn("DOC_COUNT") > 0 Then
                                        isShowable = True
                                    End If
                                Case 1
                                    If oWarn("NOTE_COUNT") > 0 Then
                                        isShowable = True
                                    End If
                                Case Else
                                    isShowable = True
                            End Select

                            If isShowable Then
                                ' The selection colors are set before AppendText so that the new
                                ' text takes them. The stored colors are ARGB integers. A null
                                ' text color gives black, and a null back color gives the control
                                ' color.
                                If Not IsDBNull(oWarn("TEXT_COLOR")) Then
                                    rtbMessages.SelectionColor = Color.FromArgb(oWarn("TEXT_COLOR"))
                                Else
                                    rtbMessages.SelectionColor = Color.Black
                                End If
                                If Not IsDBNull(oWarn("BACK_COLOR")) Then
                                    rtbMessages.SelectionBackColor = Color.FromArgb(oWarn("BACK_COLOR"))
                                Else
                                    rtbMessages.SelectionBackColor = SystemColors.Control
                                End If
                                rtbMessages.SelectionAlignment = HorizontalAlignment.Center
                                rtbMessages.AppendText(oWarn("MESSAGE").ToString())
                                rtbMessages.AppendText(vbNewLine + vbNewLine)

                                ' Only warnings that are shown count toward the level. For
                                ' example, shown rows with ACK values 1 and 2 give maxACK = 2,
                                ' which requires a password.
                                If IsNumeric(oWarn("ACK")) Then

                                    If maxACK < oWarn("ACK") Then

                                        maxACK = oWarn("ACK")

                                    End If
                                End If

                            End If
                        End While

                    End If
                End Using
            Catch ex As Exception
                ' If the query fails, the form still opens with whatever text was already appended
                ' and the ACK level reached so far.
                MsgBox(ex.Message)
            End Try
        End Using

        ' The "*" PasswordChar is the marker cmdOK_Click checks. OK stays disabled until the
        ' response text changes.
        Select Case maxACK
            Case 2
                txtResponse.PasswordChar = "*"
                lblResponse.Text = "Please Enter Your Password to Acknowledge this Warning"
                txtResponse.Visible = True
                lblResponse.Visible = True
                cmdOK.Enabled = False
                txtResponse.Select()
            Case 1
                txtResponse.PasswordChar = Nothing
                lblResponse.Text = "Please Enter Your Initials to Acknowledge this Warning"
                txtResponse.Visible = True
                lblResponse.Visible = True
                cmdOK.Enabled = False
                txtResponse.Select()
            Case Else
                txtResponse.Visible = False
                lblResponse.Visible = False
                cmdOK.Enabled = True
                cmdOK.Select()
        End Select

        lblBottom.BackColor = Color.LightSteelBlue
        lblResponse.BackColor = Color.LightSteelBlue
        lblInvalidPassword.Visible = False
        Me.CenterToParent()
        ResizeBox()

    End Sub

    Private Sub ResizeBox()

        ' Each message adds two blank lines, so the line count grows faster than the number of
        ' warnings. For example, 20 lines gives a 360-pixel box and a 460-pixel form.
        If rtbMessages.Lines.Count < 8 Then 'see below
            rtbMessages.Height = 130
            Me.Height = 230
        ElseIf rtbMessages.Lines.Count > 37 Then 'min 37 lines at font 11.25, breaches bottom of screen if more lines than 37
            rtbMessages.Height = 668
            Me.Height = 768
        Else
            rtbMessages.Height = 18 * rtbMessages.Lines.Count
            Me.Height = rtbMessages.Height + 100
        End If

    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' The hash is looked up for the user name shown on the main form. If several rows match,
        ' the last one read is used.
        If txtResponse.PasswordChar = "*" Then 'checks for highest ACK needs password (Max (ACK)=2)
            Dim sSecValue As String = ""
            Using cmdSec As New SqlCommand("SELECT PASSWORD_HASH FROM PHX_SHARED.DBO.USERS WHERE QCODE=@QCODE", cnLocal)
                cmdSec.Parameters.AddWithValue("@QCODE", frmMain2.lblUserName.Text)
                Try
                    Using oSec As SqlDataReader = cmdSec.ExecuteReader
                        While oSec.Read
                            sSecValue = oSec(0).ToString
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
            ' A failed check keeps the form open and brings the invalid-password label to the
            ' front so no other control hides it.
            If Not VerifyPassword(txtResponse.Text, sSecValue) Then
                lblInvalidPassword.BackColor = Color.LightSteelBlue
                lblInvalidPassword.Visible = True
                lblInvalidPassword.BringToFront()
            Else
                Me.Close()
            End If
        ElseIf txtResponse.Visible Then 'if displayed but not requiring input
            ' Any non-empty text counts as initials.
            If txtResponse.Text <> "" Then 'checks for highest ACK doesn't need password (1 or 0)
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub txtResponse_TextChanged(sender As Object, e As EventArgs) Handles txtResponse.TextChanged
        ' Any change, including clearing the box, re-enables OK. cmdOK_Click still decides whether
        ' the form closes.
        cmdOK.Enabled = True
    End Sub

    Private Sub txtResponse_KeyDown(sender As Object, e As KeyEventArgs) Handles txtResponse.KeyDown
        ' Enter runs the same logic as clicking OK, even while cmdOK is disabled.
        If e.KeyValue = Keys.Enter Then
            cmdOK_Click(sender, e)
        End If
    End Sub

End Class
