' Checks the typed PIN against the current user's stored PROVIDER_PIN and reports the result
' through gloLookupResult. Load sets "{CANCEL}", so closing any other way leaves that value; only
' a match sets "OK" before closing.
Imports System.Data.SqlClient

Public Class frmGetSignaturePin

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        Dim sPIN As String = ""
        Dim bPinFound As Boolean = False

        Using cmd As New SqlCommand(
                 "SELECT PROVIDER_PIN FROM PHX_SHARED.DBO.USERS WHERE QCODE=@USER_QCODE",
                 cnLocal)
            cmd.Parameters.AddWithValue("@USER_QCODE", frmMain2.lblCurrentUser.Text)

            Try
                Using R As SqlDataReader = cmd.ExecuteReader()
                    While R.Read
                        sPIN = R(0).ToString
                        ' If several rows match, the last one read decides. A null or empty stored
                        ' PIN counts as not found, so a blank entry never matches.
                        bPinFound = Not String.IsNullOrEmpty(sPIN)
                    End While
                End Using
            Catch ex As Exception
                bPinFound = False
                MsgBox(ex.Message)
            End Try
        End Using

        ' The comparison is exact and case-sensitive. On a mismatch the form stays open for
        ' another try.
        If bPinFound AndAlso txtPin.Text = sPIN Then
            gloLookupResult = "OK"
            Me.Close()
        Else
            MsgBox("The Provider PIN you have entered is incorrect. Please try again.")
        End If

    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub frmGetSignaturePin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        gloLookupResult = "{CANCEL}"
    End Sub
End Class
