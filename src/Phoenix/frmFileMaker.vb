' Declares the controls, working state and query constants of the file maker form's
' designer-generated partial class. Controls are held WithEvents so handlers can attach through
' Handles clauses. Grid columns, autocomplete lists, the current memo editor and row, and the
' adapter, command builder and tables are fields any method of the class can share.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraScheduler
Imports DevExpress.Utils
Imports System.ComponentModel
Imports DevExpress.XtraReports.UI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFileMaker
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lupEDIConnections As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lciEDIConnections As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboGroupOption As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lciSectionGroupOptions As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' All fifteen section columns are text box columns, so order and flag values display as text.
    ''' The conditional columns form two field, option and value sets, with one AndOr column
    ''' declared between them.
    ''' </summary>
    Friend WithEvents colSectionUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSectionKey As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSectionOrder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSectionName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSectionGroupBy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSectionGroupOption As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSectionOptional As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSectionText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSectionConditionalField As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSectionConditionalOption As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSectionConditionalValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSectionConditionAndOr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSectionConditionalField2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSectionConditionalOption2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSectionConditionalValue2 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Three separate lists let fields, formulas and functions be offered as autocomplete sets
    ''' independently.
    ''' </summary>
    Private acsFields As AutoCompleteStringCollection
    Private acsFormulas As AutoCompleteStringCollection
    Private acsFunctions As AutoCompleteStringCollection

    Private memoEditCurrent As DevExpress.XtraEditors.MemoEdit
    Private iCurrentRow As Long


    '	DA Stuff 
    Dim da As SqlDataAdapter
    ''' <summary>
    ''' A SqlCommandBuilder derives insert, update and delete commands from an adapter's select
    ''' command, and the selected table must return a primary key or unique column for it to work.
    ''' </summary>
    Dim cmdBuilder As SqlCommandBuilder
    Dim tblData As DataTable

    Const conTableName = "REPORTS"
    Const conFreindlyName = "Reports"
    ''' <summary>
    ''' A Const without As takes its type from its value, which here is String.
    ''' </summary>
    Const conSQL = "SELECT * FROM REPORT_HEADER WHERE REPORT_TYPE='FILE'"
    ''' <summary>
    ''' The leading space lets this be appended straight to conSQL, giving "SELECT * FROM
    ''' REPORT_HEADER WHERE REPORT_TYPE='FILE' ORDER BY NAME".
    ''' </summary>
    Const conSQLOrderBy = " ORDER BY NAME"

    Private tblFileTypes As DataTable
    Private tblEDIConnections As DataTable

End Class
