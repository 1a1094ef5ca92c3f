' Declares the form's per-instance state fields with their starting values, builds the designer
' controls in the constructor, and releases the designer component container on disposal before
' handing off to the base form.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraGrid.Views.BandedGrid

Imports DevExpress.XtraRichEdit.Import.Rtf
Imports DevExpress.CodeParser
Imports Phoenix.Messages.FileMakerMessages


Partial Public Class frmFileMaker
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim iSectionNumber As Int32 = 1000
    Dim blnLoading As Boolean = False
    Dim iUID As Int32 = -1

    Dim iComeBackToThisRecord As Int32 = -1

    Private blnCanSave As Boolean = True

    Private blnFlyoutVisible As Boolean = False
    Private blnFlyoutForFormulasVisible As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, not on the finalizer path
            ' where disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
