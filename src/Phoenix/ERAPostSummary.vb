''' <summary>
''' Holds check and payer details for one posting together with counts and totals of payments,
''' adjustments, notes and errors, each starting at an empty string, zero or False.
''' </summary>
Public Class ERAPostSummary

    Public Sub New()
    End Sub

    Public Property PayerName As String = ""
    Public Property CheckNumber As String = ""
    ''' <summary>
    ''' Assigning Nothing to a Date gives Date.MinValue, so an unset check date reads as 1/1/0001
    ''' rather than null.
    ''' </summary>
    Public Property CheckDate As Date = Nothing
    Public Property PayType As String = ""
    Public Property CheckAmount As Decimal = 0D

    Public Property PaymentCount As Integer = 0
    Public Property PaymentAmount As Decimal = 0D

    Public Property AdjustmentCount As Integer = 0
    Public Property AdjustmentAmount As Decimal = 0D

    Public Property NoteCount As Integer = 0
    Public Property NoteCharacters As Integer = 0

    Public Property ErrorCount As Integer = 0

    Public Property MarkSecondary As Boolean = False

End Class
