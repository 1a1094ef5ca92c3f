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
        ' Forms that read their data while being made read the test practice.
        TestDatabase.OpenPractice()
        For Each sName As String In aFormNames
            Try
                Dim tForm As Type = asmPhoenix.GetType("Phoenix." & sName, True)
                Using frm As IDisposable = CreateAsCallersDo(sName, tForm)
                End Using
            Catch ex As Exception
                lstFailed.Add(sName & ": " & ex.GetBaseException().GetType().Name & ": " & ex.GetBaseException().Message)
            End Try
        Next
        Assert.True(lstFailed.Count = 0, String.Join(Environment.NewLine, lstFailed))
    End Sub

    ''' <summary>
    ''' Each form is made as its callers make it: those needing an argument with the fewest the code
    ''' passes, the others through their constructor with its optional parameters left at their defaults.
    ''' </summary>
    Private Shared Function CreateAsCallersDo(sName As String, tForm As Type) As IDisposable
        Select Case sName
            Case "frmAddresses" : Return New Global.Phoenix.frmAddresses("R", -1, Nothing, Nothing)
            Case "frmCase" : Return New Global.Phoenix.frmCase(-1, -1)
            Case "frmPrintEOB" : Return New Global.Phoenix.frmPrintEOB("", -1)
            Case "frmPrintSuperbills" : Return New Global.Phoenix.frmPrintSuperbills(Today, -1, "", "", Nothing)
            Case "frmPrintClaims" : Return New Global.Phoenix.frmPrintClaims(-1, "", 1, True, -1, -1, -1, Global.Phoenix.My.MyProject.Forms.frmMain2)
            Case "frmReportDesigner" : Return New Global.Phoenix.frmReportDesigner(-1, Global.Phoenix.My.MyProject.Forms.frmMain2)
        End Select
        Dim oCtor As Reflection.ConstructorInfo = tForm.GetConstructors(Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)(0)
        Dim aArgs As New List(Of Object)
        For Each oParam As Reflection.ParameterInfo In oCtor.GetParameters()
            aArgs.Add(oParam.DefaultValue)
        Next
        Return CType(oCtor.Invoke(aArgs.ToArray()), IDisposable)
    End Function

End Class
