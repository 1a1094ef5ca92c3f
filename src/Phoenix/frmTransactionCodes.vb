Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraDataLayout
Imports DevExpress.XtraTab
Imports Microsoft.VisualBasic.CompilerServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmTransactionCodes
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lupQCODE As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lciQCode As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' Dim at class level declares Private fields, the same access as the explicit Private on
    ''' iCurrentLayoutUID. None of these tables, the adapter or the builder is created here, so each
    ''' stays Nothing until assigned, and any use before then throws a NullReferenceException.
    ''' </summary>
    Dim tblTransCodes As DataTable
    Dim daTransCode As SqlDataAdapter
    ''' <summary>
    ''' A SqlCommandBuilder can only generate insert, update and delete commands when its adapter's
    ''' select reads a single table and returns a primary key or unique column. Otherwise Update
    ''' fails when it needs those commands.
    ''' </summary>
    Dim cmbTransCode As SqlCommandBuilder
    Dim tblPOS As DataTable
    Dim tblWarnings As DataTable

    Dim tblCategory1 As DataTable
    Dim tblCategory2 As DataTable
    Dim tblCategory3 As DataTable

    Dim tblCustomFields As DataTable


    Dim tblPayerIDs As DataTable
    Dim tblEligiblityPayerIDs As DataTable
    Dim tblRealtimePayerIDs As DataTable

    Dim tblFeeHeader As DataTable       'Contains one line for each fee schedule for this code
    Dim tblFeeDates As DataTable        'Contains one line for each fee schedule/effective date for this code

    Dim frmPassedIn As Form
    Dim iCurrentRow As Integer

    ''' <summary>
    ''' Declared without New, so the list is Nothing until it is assigned. Calling Add or Contains
    ''' before then throws.
    ''' </summary>
    Dim lstProviderUIDs As List(Of Integer)

End Class
