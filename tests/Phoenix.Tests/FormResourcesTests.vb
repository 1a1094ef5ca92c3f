''' <summary>
''' The forms (and the report) whose designer code reads its own .resx through
''' ComponentResourceManager: each is created once and disposed, so a missing or misnamed
''' resource, or a value that cannot be read back, shows as a failure naming the form.
''' </summary>
Public Class FormResourcesTests

    Private Shared ReadOnly aFormNames() As String = { _
            "CMS1500", "frmAddresses", "frmAutocomplete", "frmBackup", "frmBackupHistory", "frmBilling", _
            "frmBillingDetailUserOptions", "frmCalendar", "frmCase", "frmCheckedListBox", "frmCheckForUpdates", _
            "frmClickText", "frmCSVFieldMapper", "frmCustomizeResources", "frmDiagnosisCodes", "frmDxCodes", _
            "frmDxLookup", "frmEDIConnection", "frmERAReasonCodes", "frmFeeSchedules", "frmFileMaker", "frmGuarantor", _
            "frmImportTemplates", "frmInstructionViewer", "frmInsurance", "frmLayouts", "frmLogin", "frmLookup2", _
            "frmLookupAppointmentsByPatient", "frmMain2", "frmPatient", "frmPatientCategories", "frmPatientCategory", _
            "frmPractice", "frmPreferences", "frmPrintClaims", "frmPrintEOB", "frmPrintPostReport", "frmPrintReports", _
            "frmPrintStatements", "frmPrintSuperbills", "frmQuicklist", "frmQuickPickOther", "frmQuickPickUnits", _
            "frmQuotes", "frmReportDesigner", "frmRestrictedAppointment", "frmSelectUsers", "frmTableLayouts", _
            "frmTaskCenter", "frmTransmit", "frmUpgradeDatabaseVersion", "frmUpgradeLytec", "frmViewBackupLogs", _
            "frmVisitLayoutEditor", "frmWarnings"}

    <Fact>
    Public Sub EachFormWithResourcesOpens()
        Dim asmPhoenix As Reflection.Assembly = GetType(Global.Phoenix.frmMain2).Assembly
        Dim lstFailed As New List(Of String)
        For Each sName As String In aFormNames
            Try
                Dim tForm As Type = asmPhoenix.GetType("Phoenix." & sName, True)
                Using frm As IDisposable = CType(Activator.CreateInstance(tForm, True), IDisposable)
                End Using
            Catch ex As Exception
                lstFailed.Add(sName & ": " & ex.GetBaseException().GetType().Name & ": " & ex.GetBaseException().Message)
            End Try
        Next
        Assert.True(lstFailed.Count = 0, String.Join(Environment.NewLine, lstFailed))
    End Sub

End Class
