' Holds the state of an eligibility form: the constructor stores the patient case, calling form
' and eligibility record it was given, with -1 or Nothing meaning none, and the Friend string
' fields start empty for other code to fill.
Partial Public Class frmEligibility
    Inherits System.Windows.Forms.Form

    Private iEligibilityUID As Integer = -1

    Friend blnLoading As Boolean = False

    Sub New(Optional ByVal iPatientUID As Integer = -1, Optional ByVal frmCalling As Windows.Forms.Form = Nothing, Optional ByVal iEligibilityUID As Integer = -1)


        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iPassedInPTCaseUID = iPatientUID
        frmPassedInForm = frmCalling
        ' The parameter shadows the private field of the same name, so only
        ' iPassedInEligibilityUID gets the value here.
        iPassedInEligibilityUID = iEligibilityUID

    End Sub

    Friend sBatchID As String = ""
    Friend sSpecialty As String = ""
    Friend sInsuranceName As String = ""
    Friend sInsurancePayerID As String = ""
    Friend sProviderFirst As String = ""
    Friend sProviderLast As String = ""
    Friend sProviderMiddle As String = ""
    Friend sProviderTaxID As String = ""
    Friend sProviderNPI As String = ""
    Friend sPatientLast As String = ""
    Friend sPatientFirst As String = ""
    Friend sPatientMiddle As String = ""
    Friend sSubscriberID As String = ""
    Friend sPatientGenderCode As String = ""
    Friend iCaseUID As Integer = -1

    Friend iPassedInPTCaseUID As Integer = -1
    Friend iPassedInEligibilityUID As Integer = -1

End Class
