''' <summary>
''' Shows and saves one user's billing display preferences, stored as rows in USER_SETTINGS under
''' area BILLING and keyed by the user name in frmMain2.lblCurrentUser. Load only starts tmrGo,
''' whose first tick reads the saved rows into the auto-columns combo box and four color editors. OK
''' deletes this form's seven selections and then re-inserts them in a single batch. Only
''' CHANGE_COLUMNS is always written; each color is written only when it differs from its default.
''' Cancel closes without touching the database.
''' </summary>
Public Class frmBillingDetailUserOptions

    Private lstCustomChargeGridUIDs As List(Of Integer)
    Private lstCustomPaymentGridUIDs As List(Of Integer)
    Private iLastPaymentGridUID As Integer = -1
    Private iLastChargeGridUID As Integer = -1
    Private blnLoading As Boolean = False

    Private Sub frmBillingDetailUserOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CenterToParent()
        ' The settings read happens in tmrGo's first tick, after Load has returned, rather than
        ' here.
        tmrGo.Enabled = True

    End Sub

    Private Sub tmrGo_Tick(sender As Object, e As EventArgs) Handles tmrGo.Tick
        ' These defaults stand when no matching row exists. "N" maps to combo index 0 below, and
        ' -1 means no grid UID was found.
        Dim strAutoChangeColumns As String = "N"
        Dim iCustomPaymentGridUID As Integer = -1
        Dim iCustomChargeGridUID As Integer = -1


        ' The timer is switched off first, so the read runs only once.
        tmrGo.Enabled = False



        ' cnLocal is not opened here, so it must already be open. If it is not, ExecuteReader
        ' throws, the message box shows, and the combo box falls back to index 0.
        ' DETAIL_GRID_WIDTHS rows share this area but are excluded.
        Using cmdRead As New SqlClient.SqlCommand("SELECT * FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA = 'BILLING' AND SELECTION <> 'DETAIL_GRID_WIDTHS'", cnLocal)
            cmdRead.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)

            Try
                Using drRead As SqlClient.SqlDataReader = cmdRead.ExecuteReader()
                    While drRead.Read()
                        ' Selections not listed here are ignored. If a selection appears twice,
                        ' the last row read wins.
                        Select Case drRead("SELECTION").ToString()
                            Case "CHANGE_COLUMNS"
                                strAutoChangeColumns = Convert.ToString(drRead("STR_VALUE"))
                            Case "CUSTOM_PAYMENT_GRID"
                                ' A DBNull or non-numeric INT_VALUE leaves the UID at -1.
                                If IsNumeric(drRead("INT_VALUE")) Then
                                    iCustomPaymentGridUID = CInt(drRead("INT_VALUE"))
                                End If
                            Case "CUSTOM_CHARGE_GRID"
                                If IsNumeric(drRead("INT_VALUE")) Then
                                    iCustomChargeGridUID = CInt(drRead("INT_VALUE"))
                                End If
                            Case "PATIENT_PAYMENT_COLOR"
                                ' The stored format matches cmdOK_Click. A numeric string is an
                                ' ARGB integer; for example, "-16776961" is 0xFF0000FF, an opaque
                                ' blue. Any other text is treated as a color name such as
                                ' "Lavender". An empty value leaves the editor at whatever it
                                ' already held.
                                If drRead("STR_VALUE").ToString() <> "" Then
                                    If IsNumeric(drRead("STR_VALUE").ToString()) Then
                                        Me.colorPatient.EditValue = Color.FromArgb(CInt(drRead("STR_VALUE").ToString()))
                                    Else
                                        Me.colorPatient.EditValue = Color.FromName(drRead("STR_VALUE").ToString())
                                    End If
                                End If
                            Case "INSURANCE_PAYMENT_COLOR"
                                ' Uses the same name-or-ARGB format as the patient color.
                                If drRead("STR_VALUE").ToString() <> "" Then
                                    If IsNumeric(drRead("STR_VALUE").ToString()) Then
                                        Me.colorInsurance.EditValue = Color.FromArgb(CInt(drRead("STR_VALUE").ToString()))
                                    Else
                                        Me.colorInsurance.EditValue = Color.FromName(drRead("STR_VALUE").ToString())
                                    End If
                                End If
                            Case "CHARGE_COLOR"
                                ' Uses the same name-or-ARGB format; its default on save is White
                                ' rather than Lavender.
                                If drRead("STR_VALUE").ToString() <> "" Then
                                    If IsNumeric(drRead("STR_VALUE").ToString()) Then
                                        Me.colorCharge.EditValue = Color.FromArgb(CInt(drRead("STR_VALUE").ToString()))
                                    Else
                                        Me.colorCharge.EditValue = Color.FromName(drRead("STR_VALUE").ToString())
                                    End If
                                End If
                            Case "ADJUSTMENT_COLOR"
                                ' Uses the same name-or-ARGB format as the patient color.
                                If drRead("STR_VALUE").ToString() <> "" Then
                                    If IsNumeric(drRead("STR_VALUE").ToString()) Then
                                        Me.colorAdj.EditValue = Color.FromArgb(CInt(drRead("STR_VALUE").ToString()))
                                    Else
                                        Me.colorAdj.EditValue = Color.FromName(drRead("STR_VALUE").ToString())
                                    End If
                                End If
                        End Select
                    End While
                End Using
            Catch ex As Exception
                ' Rows applied before the failure stay in place, and the combo mapping below still
                ' runs.
                MsgBox(ex.Message)
            End Try
        End Using

        ' The combo box order N, A, P, C must match the index mapping in cmdOK_Click. An
        ' unrecognised code shows as index 0.
        Select Case strAutoChangeColumns
            Case "N"
                cboAutoColumns.SelectedIndex = 0
            Case "A"
                cboAutoColumns.SelectedIndex = 1
            Case "P"
                cboAutoColumns.SelectedIndex = 2
            Case "C"
                cboAutoColumns.SelectedIndex = 3
            Case Else
                cboAutoColumns.SelectedIndex = 0
        End Select

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Nothing is written on cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim strInsert As String
        Dim clrSave As Color

        ' The delete and inserts form one command text. A color at its default therefore ends up
        ' with no row at all, and reloading keeps the editor's existing value.
        strInsert = "DELETE FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA='BILLING' AND SELECTION IN "
        strInsert &= "('CHANGE_COLUMNS', 'CUSTOM_PAYMENT_GRID', 'CUSTOM_CHARGE_GRID','PATIENT_PAYMENT_COLOR', 'INSURANCE_PAYMENT_COLOR', 'CHARGE_COLOR', 'ADJUSTMENT_COLOR');" & vbCrLf
        strInsert &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES "
        ' CHANGE_COLUMNS is always written, with INT_VALUE fixed at -1 and the letter passed as a
        ' parameter.
        strInsert &= "(@USER,'BILLING','CHANGE_COLUMNS',-1,@CHANGECOLUMNS);" & vbCrLf

        ' -- PATIENT BACKGROUND COLOR --
        If CType(Me.colorPatient.EditValue, Color) <> System.Drawing.Color.Lavender Then
            ' A known color is saved by name, for example Color.Blue as "Blue". Any other color is
            ' saved as its signed ToArgb value. This gives the two forms that tmrGo_Tick reads
            ' back. The value is placed inside quotes in the SQL text rather than passed as a
            ' parameter.
            clrSave = CType(Me.colorPatient.EditValue, Color)
            If clrSave.IsKnownColor Then
                strInsert &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES "
                strInsert &= "(@USER,'BILLING','PATIENT_PAYMENT_COLOR', -1, '" & CType(Me.colorPatient.EditValue, Color).Name & "');" & vbCrLf
            Else
                strInsert &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES "
                strInsert &= "(@USER,'BILLING','PATIENT_PAYMENT_COLOR', -1, '" & CType(Me.colorPatient.EditValue, Color).ToArgb.ToString & "');" & vbCrLf
            End If
        End If

        ' -- INSURANCE BACKGROUND COLOR --
        If CType(Me.colorInsurance.EditValue, Color) <> System.Drawing.Color.Lavender Then
            ' The insurance color is skipped when it is Lavender and otherwise saved in the same
            ' name-or-ARGB form.
            clrSave = CType(Me.colorInsurance.EditValue, Color)
            If clrSave.IsKnownColor Then
                strInsert &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES "
                strInsert &= "(@USER,'BILLING','INSURANCE_PAYMENT_COLOR', -1, '" & CType(Me.colorInsurance.EditValue, Color).Name & "');" & vbCrLf
            Else
                strInsert &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES "
                strInsert &= "(@USER,'BILLING','INSURANCE_PAYMENT_COLOR', -1, '" & CType(Me.colorInsurance.EditValue, Color).ToArgb.ToString & "');" & vbCrLf
            End If
        End If

        ' -- CHARGE BACKGROUND COLOR --
        If CType(Me.colorCharge.EditValue, Color) <> System.Drawing.Color.White Then
            ' The charge color's default is White, so only non-white charge colors produce a row.
            clrSave = CType(Me.colorCharge.EditValue, Color)
            If clrSave.IsKnownColor Then
                strInsert &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES "
                strInsert &= "(@USER,'BILLING','CHARGE_COLOR', -1, '" & CType(Me.colorCharge.EditValue, Color).Name & "');" & vbCrLf
            Else
                strInsert &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES "
                strInsert &= "(@USER,'BILLING','CHARGE_COLOR', -1, '" & CType(Me.colorCharge.EditValue, Color).ToArgb.ToString & "');" & vbCrLf
            End If
        End If

        ' -- ADJUSTMENT BACKGROUND COLOR --
        If CType(Me.colorAdj.EditValue, Color) <> System.Drawing.Color.Lavender Then
            ' The adjustment color is skipped when it is Lavender and otherwise saved in the same
            ' name-or-ARGB form.
            clrSave = CType(Me.colorAdj.EditValue, Color)
            If clrSave.IsKnownColor Then
                strInsert &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES "
                strInsert &= "(@USER,'BILLING','ADJUSTMENT_COLOR', -1, '" & CType(Me.colorAdj.EditValue, Color).Name & "');" & vbCrLf
            Else
                strInsert &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES "
                strInsert &= "(@USER,'BILLING','ADJUSTMENT_COLOR', -1, '" & CType(Me.colorAdj.EditValue, Color).ToArgb.ToString & "');" & vbCrLf
            End If
        End If


        Using cmdInsert As New SqlClient.SqlCommand(strInsert, cnLocal)
            ' The same @USER value drives the delete and every insert in the batch.
            cmdInsert.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)

            ' The index order mirrors tmrGo_Tick. A SelectedIndex of -1 (nothing selected) falls
            ' through to "N".
            Select Case cboAutoColumns.SelectedIndex
                Case 0 ' N 
                    cmdInsert.Parameters.AddWithValue("@CHANGECOLUMNS", "N")
                Case 1 ' A
                    cmdInsert.Parameters.AddWithValue("@CHANGECOLUMNS", "A")
                Case 2 ' P
                    cmdInsert.Parameters.AddWithValue("@CHANGECOLUMNS", "P")
                Case 3 ' C
                    cmdInsert.Parameters.AddWithValue("@CHANGECOLUMNS", "C")
                Case Else
                    cmdInsert.Parameters.AddWithValue("@CHANGECOLUMNS", "N")
            End Select

            Try
                ' If the batch throws, only the message box reports it.
                cmdInsert.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' The dialog returns OK even when the save failed above.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub


End Class
