' Declares, in one part of a partial Windows Forms class, the designer-held layout groups, layout
' items and editors for ERA entry options, secondary-insurance handling and a place-of-service
' lookup, along with form-level data tables and a search string. The WithEvents editors and layout
' items are the controls the rest of the form works through.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports Phoenix.Shared.Variables
Imports DevExpress.XtraEditors.Repository
Imports Phoenix.Shared.DataSets
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraRichEdit.History
Imports DevExpress.XtraEditors
Imports DevExpress.Xpo.DB.Helpers
Imports System.Data
Imports Phoenix.Shared
Imports DevExpress.DXperience.Demos
Imports System.Diagnostics.Eventing.Reader
Imports System.Security.Cryptography
Imports DevExpress.XtraPdfViewer.Native
Imports DevExpress.Office.History
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraRichEdit.API.Native
Imports Ionic.Zip
Imports System.Deployment.Internal.CodeSigning
Imports System
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPreferences
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets methods in any part of this partial class attach to their
    ''' events through Handles clauses.
    ''' </summary>
    Friend WithEvents lcgERAOptions As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciERAEntryDate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciERASecondaryPrimaryIns As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciERASecondarySecondaryIns As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciERASecondaryNotForwarded As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciERASecondaryBalanceDue As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgERASecondary As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents SimpleLabelItem1 As DevExpress.XtraLayout.SimpleLabelItem
    ''' <summary>
    ''' Billing category uses a lookup editor, which shows rows from a bound data source, while the
    ''' secondary category code uses a plain combo box of item values.
    ''' </summary>
    Friend WithEvents lupBillingCategoryCode As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cboERASecondaryCatCode As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lciERASecondaryCategoryCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciERACategoryCode As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' These three check boxes hold the ERA processing switches for math checking, negative
    ''' payments and applying payments to charge lines.
    ''' </summary>
    Friend WithEvents ckERAIgnoreMathCheck As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckERAUseNegativePayments As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckERAApplyToChargeLines As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lcgAdvancedERAOptions As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' The place-of-service lookup is placed on the form by the layout item declared on the next
    ''' line.
    ''' </summary>
    Friend WithEvents lupPOS As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents licPOS As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' Dim at class scope makes these tables Private to the form, and each one is Nothing until
    ''' some code assigns it.
    ''' </summary>
    Dim tblEDIConnections As DataTable
    Dim tblProvider As DataTable
    Dim tblPOS As DataTable
    Dim tblForms As DataTable
    Dim tblXMitForms As DataTable
    Dim tblSuperbills As DataTable
    Dim tblXmitStatements As DataTable
    Dim tblStatementForms As DataTable

    ''' <summary>
    ''' As a String field, this starts as Nothing rather than an empty string.
    ''' </summary>
    Dim _currentSearchText As String

End Class
