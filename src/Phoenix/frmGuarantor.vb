' Declares the designer half of a Windows form that edits guarantor details: DevExpress layout
' items and editors for names, contact, employer, ethnicity, race and SSN, plus ADO.NET data
' fields and a disposal override. Its Friend WithEvents controls can be bound to handlers through
' Handles clauses in other parts of this partial class. The private tables, adapter and command
' builder hold the form's working data for those other members.
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout.Utils

Imports System.ComponentModel


Imports DevExpress.XtraPrinting

Imports DevExpress.XtraGrid.Columns

Imports System.Data.SqlClient


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGuarantor
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lciWorkExt As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciMobilePhone As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboEthnicity As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' A TokenEdit lets the user pick several values as separate tokens, unlike the single-choice
    ''' ComboBoxEdit declared above it for ethnicity.
    ''' </summary>
    Friend WithEvents tknRace As DevExpress.XtraEditors.TokenEdit
    Friend WithEvents lciEthnicity As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciRaceToken As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' A SearchLookUpEdit shows its drop-down list through a grid view with a search box.
    ''' </summary>
    Friend WithEvents sluCaseEmployer As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciCaseEmployer As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtEmployerName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmployerAddress1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmployerCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmployerAddress2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmployerState As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmployerZip As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcgUncommonEmployer As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciLastName1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCity1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtNickname As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSalutation As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciSalutation As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciNickname As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtSSN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciSSN As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' A SqlDataAdapter fills a DataTable, and a SqlCommandBuilder can derive insert, update and
    ''' delete commands from an adapter's select command so edited rows can be written back.
    ''' </summary>
    Private tblGuarantor As DataTable
    Private daGuarantor As SqlDataAdapter
    Private cmbIns As SqlCommandBuilder


    Private tblGuarantorTypes As DataTable
    Private tblGuarantorCat As DataTable
    Private tblEDIConnections As DataTable

    ''' <summary>
    ''' Holds zero until another member assigns it, as with any unassigned Integer field.
    ''' </summary>
    Private iCurrentRow As Integer


    Private tblCustomFields As DataTable

    Private tblEmployer As DataTable
    ' Used only when called from enc
    ''' <summary>
    ''' These passed-in values are held in fields so they outlive the call that supplied them and
    ''' can be read later by the form's other members.
    ''' </summary>
    Private frmPassedIn As Form
    Private ctrlCallingControlPassedIn As phxLookupEdit

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs if disposing the component
        ' container throws.
        Try
            ' The disposing argument is False on the finalizer path, so the container is released
            ' only on explicit disposal, and the null check covers a form with no designer
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
