' Lets the user pick one of a patient's appointments from the past year and hands back its date.
' On load, the form reads the patient's name from the PATIENT table to set the caption. It then
' fills the flxAppts grid from one of three sources, chosen by sgloPMType and sgloPMDBName. The OK
' button or a click on a grid row copies the selected row's date into gloLookupResult and closes
' the form, while Cancel closes it without setting a result.
Imports System.Data.SqlClient
Imports System.IO
Imports Advantage.Data.Provider

Public Class frmLookupAppointmentsByPatient

    ''' <summary>
    ''' Runs only when gloLookupFile holds a chart code. It sets the caption first, then loads
    ''' appointments. If no row ends up in the grid, including when gloLookupFile is empty, the form
    ''' cancels and closes itself.
    ''' </summary>
    Private Sub frmLookupAppointmentsByPatient_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If gloLookupFile <> "" Then

            'Get Patient's name & set form caption
            '=====================================
            Dim strSQL As String = ""

            ' The chart code is passed as a parameter rather than spliced into the SQL text, so
            ' quotes in it cannot change the query.
            Using cmd As New SqlCommand("SELECT [QCODE],[LNAME],[FNAME] FROM [PATIENT] WHERE QCODE=@CHART", cnLocal)
                cmd.Parameters.AddWithValue("@CHART", gloLookupFile)
                Try
                    Using Rdr As SqlDataReader = cmd.ExecuteReader
                        ' If several PATIENT rows share the code, each one overwrites the caption
                        ' and the last wins. With no match the caption keeps its designer text.
                        While Rdr.Read
                            Me.Text = "Showing Appointments for " & Rdr("FNAME").ToString & " " & Rdr("LNAME").ToString
                        End While
                    End Using
                Catch ex As Exception
                    ' A failed name lookup only shows the message, and appointment loading still
                    ' goes ahead.
                    MsgBox(ex.Message)
                End Try
            End Using

            'Get patients appointments from past year (Medisoft site)
            '========================================================
            Dim cnMedisoft As AdsConnection = Nothing
            ' All three settings are tested together, because `And` evaluates every operand rather
            ' than stopping early.
            If sgloPMDBName <> "" And sgloPMType = "MEDISOFT" And sgloPMPath <> "" Then
                ' The connection is built and opened only when the configured folder exists.
                ' Otherwise cnMedisoft stays Nothing when the command below is created.
                If Directory.Exists(sgloPMPath) Then
                    'Create connection string to medisoft database
                    Dim cnstring As String = "Data Source=" & EndingSlash(sgloPMPath) & "mwddf.add;User ID=user;Password=password;" & "ServerType=" & sgloServerType & ""

                    'Create connection 
                    cnMedisoft = New AdsConnection(cnstring)

                    'Open connection
                    Try
                        ' An open failure is reported but not rethrown, so the query still runs
                        ' and any error it raises goes to its own handler.
                        cnMedisoft.Open()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If

                'Select all appointments from past year for lookup chart
                Dim strTSQL As String = "SELECT ohapp.id, ohapp.date, ohapp.name, ohapp.provider, ohapp.phone, ohapp.[start time], " & _
                                                 "ohapp.resource, ohapp.[procedure code], " & _
                                                 "ohapp.[case number], ohapp.status, ohapp.[reason code], ohapp.note " & _
                                             "FROM ohapp " & _
                                             "WHERE ([Date]>='" & Today.AddYears(-1).ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture) & "' AND [chart number]=:CHART) " & _
                                             "ORDER BY [Date] DESC"
                'Create an ADS data command
                Using cmd As New AdsCommand(strTSQL, cnMedisoft)
                    ' The Advantage command binds the `:CHART` placeholder by the name "CHART",
                    ' without the colon.
                    cmd.Parameters.Add(New AdsParameter("CHART", gloLookupFile))
                    'Create an ADS data reader
                    Try
                        ' Rows come back newest first because of ORDER BY [Date] DESC, and the
                        ' grid keeps that order.
                        Using rdr As AdsDataReader = cmd.ExecuteReader
                            While rdr.Read
                                Dim r As New DataGridViewRow
                                With flxAppts
                                    ' CreateCells sizes the row to flxAppts' columns, so the cells
                                    ' can be addressed by each column's Index.
                                    r.CreateCells(flxAppts)
                                    ' The date is shown in the current culture's short date
                                    ' format. That text is what cmdOK_Click and flxAppts_CellClick
                                    ' later return in gloLookupResult.
                                    r.Cells(colAppointmentDate.Index).Value = FormatDateTime(CDate(rdr("Date")), DateFormat.ShortDate)
                                    ' Start time is shown exactly as stored, with no time
                                    ' formatting applied.
                                    r.Cells(colTime.Index).Value = rdr("Start Time").ToString
                                    r.Cells(colReasonCode.Index).Value = rdr("Reason Code").ToString
                                    r.Cells(colAppointmentDate.Index).Value = FormatDateTime(CDate(rdr("Date")), DateFormat.ShortDate)
                                    r.Cells(colProvider.Index).Value = rdr("Provider").ToString
                                    .Rows.AddRange(r)
                                End With
                            End While
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
                ' The connection is disposed only after the reader and command have finished using
                ' it.
                If cnMedisoft IsNot Nothing Then cnMedisoft.Dispose()
                'Get Patients appointments from past year (Lytec site)
                '=====================================================
            ElseIf sgloPMDBName <> "" And sgloPMType = "LYTEC" Then
                ' The database name is spliced into three-part names, so cnLocal queries tables in
                ' that database on the same server. The one-year cutoff is written as eight digits
                ' in year-month-day order.
                strSQL = "SELECT Appointment.[Appt Date] as Date, " & _
                                "Appointment.[Appt Time], " & _
                                "Appointment.[Reason], " & _
                                "Resource.Name as Provider " &
                            "FROM [" & sgloPMDBName & "].[dbo].Appointment " & _
                                "INNER JOIN [" & sgloPMDBName & "].[dbo].Resource ON [" & sgloPMDBName & "].[dbo].Appointment.Resource = [" & sgloPMDBName & "].[dbo].Resource.[Resource Key] " & _
                            "WHERE ([Appt Date]>='" & Today.AddYears(-1).ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "' AND Appointment.Chart = @CHART) " & _
                            "ORDER BY [Appt Date] DESC"
                ' Runs on cnLocal, the same connection that was used for the patient name lookup.
                Using cmd As New SqlCommand(strSQL, cnLocal)
                    cmd.Parameters.AddWithValue("@CHART", gloLookupFile)
                    Try
                        Using Rdr As SqlDataReader = cmd.ExecuteReader
                            While Rdr.Read
                                Dim r As New DataGridViewRow
                                With Rdr
                                    r.CreateCells(flxAppts)
                                    r.Cells(colAppointmentDate.Index).Value = FormatDateTime(CDate(Rdr("Date")), DateFormat.ShortDate)
                                    ' Appt Time is converted with CDate and shown as a short time.
                                    ' A value CDate cannot parse throws, and the catch stops any
                                    ' further rows from loading.
                                    r.Cells(colTime.Index).Value = FormatDateTime(CDate(Rdr("Appt Time")), DateFormat.ShortTime)
                                    r.Cells(colProvider.Index).Value = Rdr("Provider").ToString
                                    r.Cells(colReasonCode.Index).Value = Rdr("Reason").ToString
                                    flxAppts.Rows.AddRange(r)
                                End With
                            End While
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            Else
                'Get patients appointments from past year (PCMSQL, Purkinje or NueMD sites)
                '=========================================================================
                strSQL = "SELECT * FROM [APPTS] " & _
                         "WHERE APPT_CHART = @CHART " & _
                              "AND APPT_DATE >= '" & Today.AddYears(-1).ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "' " & _
                         "ORDER BY APPT_DATE DESC"

                Using cmd As New SqlCommand(strSQL, cnLocal)
                    cmd.Parameters.AddWithValue("@CHART", gloLookupFile)
                    Try
                        Using Rdr As SqlDataReader = cmd.ExecuteReader
                            While Rdr.Read
                                Dim r As New DataGridViewRow
                                With Rdr
                                    r.CreateCells(flxAppts)
                                    r.Cells(colAppointmentDate.Index).Value = FormatDateTime(CDate(Rdr("APPT_DATE")), DateFormat.ShortDate)
                                    ' APPT_TIME is shown as stored, with no time formatting
                                    ' applied.
                                    r.Cells(colTime.Index).Value = Rdr("APPT_TIME").ToString
                                    r.Cells(colProvider.Index).Value = Rdr("APPT_PROVIDER").ToString
                                    r.Cells(colReasonCode.Index).Value = Rdr("APPT_REASON").ToString
                                    flxAppts.Rows.AddRange(r)
                                End With
                            End While
                        End Using
                    Catch ex As Exception
                        ' An error here leaves the grid with whatever rows were added before it.
                        ' The empty-grid check below still runs.
                        MsgBox(ex.Message)
                    End Try
                End Using
            End If
        End If

        ' Closing from inside Load with DialogResult set to Cancel tells the caller that no
        ' appointment was chosen.
        If flxAppts.Rows.Count = 0 Then
            MsgBox("No Appointments found for this patient")
            DialogResult = Windows.Forms.DialogResult.Cancel
            Close()
        End If

    End Sub

    ''' <summary>
    ''' Leaves gloLookupResult untouched and reports Cancel to the caller.
    ''' </summary>
    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        ' With no selected row, the click does nothing and the form stays open.
        If flxAppts.SelectedRows.Count > 0 Then
            ' Only the formatted date text from the first selected row is returned, not the time
            ' or provider.
            gloLookupResult = CStr(flxAppts.SelectedRows(0).Cells(colAppointmentDate.Index).Value)
            Close()
        End If
    End Sub

    Private Sub flxAppts_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles flxAppts.CellClick
        ' RowIndex is -1 for header clicks, so those are ignored. A single click on a data row
        ' selects it and closes the form.
        If e.RowIndex >= 0 AndAlso flxAppts.SelectedRows.Count > 0 Then
            gloLookupResult = CStr(flxAppts.SelectedRows(0).Cells(colAppointmentDate.Index).Value)
            Close()
        End If
    End Sub
End Class
