' A nested certificate verifier accepts a TLS certificate only when its chain validates for the
' requested common name, and otherwise marks it bad. The calendar handlers share one pop-up panel
' between two date fields. Whichever pick button is highlighted decides which text box receives
' the chosen date. Setting the panel's Left to -1333 moves it off-screen, and losing focus does
' this while resetting both buttons' colors.
Imports Ionic.Zip
Imports Rebex.Net
Imports Rebex.Security.Certificates

Imports System.Data.SqlClient
Imports System.Data.Sql
Imports Advantage.Data.Provider

Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

    Public Class CustomVerifier
        Implements ICertificateVerifier

        Public Function Verify(ByVal socket As TlsSocket, ByVal commonName As String, ByVal certChain As CertificateChain) As TlsCertificateAcceptance Implements ICertificateVerifier.Verify

            ' ValidationOptions.None relaxes no checks, so any chain failure leads to Bad.
            Dim validationResult As ValidationResult = certChain.Validate(commonName, ValidationOptions.None)
            If validationResult.Valid Then
                Return TlsCertificateAcceptance.Accept
            Else
                Return TlsCertificateAcceptance.Bad
            End If

        End Function

    End Class
#Region "Calendar"

    ' CALENDER CONTROL
    Private Sub cal_DateSelected(sender As Object, e As System.Windows.Forms.DateRangeEventArgs) Handles cal.DateSelected
        ' Button color serves as the mode flag, and if neither button is highlighted the selected
        ' date is ignored.
        If cmdPickDate1.BackColor = SystemColors.Highlight Then
            Me.txtTaskStartDate.Text = Format(Me.cal.SelectionStart, "MM/dd/yyyy").ToString
            Me.txtTaskStartDate.SelectAll()
            Me.txtTaskStartDate.Focus()
        ElseIf cmdPickDate2.BackColor = SystemColors.Highlight Then
            Me.txtTaskEndsOn.Text = Format(Me.cal.SelectionStart, "MM/dd/yyyy").ToString
            Me.txtTaskEndsOn.SelectAll()
            Me.txtTaskEndsOn.Focus()
        End If
    End Sub

    Private Sub cal_LostFocus(sender As Object, e As System.EventArgs) Handles cal.LostFocus
        cmdPickDate1.BackColor = SystemColors.Control
        cmdPickDate2.BackColor = SystemColors.Control
        pnlCalendar.Left = -1333
    End Sub

    Private Sub cmdPickDate2_Click(sender As System.Object, e As System.EventArgs) Handles cmdPickDate2.Click

        ' Resetting the first button keeps it from also claiming the date picked next.
        cmdPickDate1.BackColor = SystemColors.Control

        If cmdPickDate2.BackColor = SystemColors.Control Then
            ' Unparsable text leaves the calendar on its previous selection.
            If IsDate(txtTaskEndsOn.Text) Then
                cal.SelectionStart = CDate(txtTaskEndsOn.Text)
            End If
            cmdPickDate2.BackColor = SystemColors.Highlight
            ' Left 272 brings the panel on-screen, and focusing the calendar lets its LostFocus
            ' handler hide the panel later.
            pnlCalendar.Left = 272
            cal.Focus()
        Else
            cmdPickDate2.BackColor = SystemColors.Control
            pnlCalendar.Left = -1333
        End If
    End Sub

#End Region

End Class
