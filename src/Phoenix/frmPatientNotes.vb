Imports DevExpress.XtraRichEdit.API.Native
Imports System.Drawing.Text
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmPatientNotes
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Dim iPassedInPtUID As Integer = -1
    Dim iPassedInNoteUID As Integer = -1

    Dim sPassedInEditMode As String = ""
    Dim iUID As Integer = -1

    Dim blnCanSave As Boolean = True

    Dim sPatientName As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Sets the patient, the note (-1 for none), the mode ("N" new, "E" edit) and the form to
    ''' refresh after a save; Load acts on them.
    ''' </summary>
    Public Sub InitializeValues(ByVal iPtUID As Integer, ByVal iNoteUID As Integer, ByVal sEditMode As String, ByVal frmCalling As Form)
        iPassedInPtUID = iPtUID
        iPassedInNoteUID = iNoteUID
        sPassedInEditMode = sEditMode
        frmCallingForm = frmCalling
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not from a finalizer call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form's cleanup still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
