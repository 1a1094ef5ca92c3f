' Declares a form's toolstrip, its toolstrip buttons, two context menus with their menu items, and
' two Point fields, all shared across this partial class.
Imports DevExpress.Utils.CommonDialogs.Internal
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraSpreadsheet.Commands
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTableLayouts
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets other parts of this partial class bind handlers to these controls through
    ''' Handles clauses, and each field stays Nothing until something assigns it.
    ''' </summary>
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents ToolStripButton6 As ToolStripButton
    Friend WithEvents ToolStripButton7 As ToolStripButton
    Friend WithEvents ToolStripButton8 As ToolStripButton
    Friend WithEvents tbrHome As ToolStrip
    Friend WithEvents cmdAddHome As ToolStripButton
    Friend WithEvents ToolStripButton9 As ToolStripButton
    Friend WithEvents cmdRemoveHome As ToolStripButton
    Friend WithEvents ToolStripButton10 As ToolStripButton
    Friend WithEvents ToolStripButton11 As ToolStripButton
    Friend WithEvents ToolStripButton12 As ToolStripButton
    Friend WithEvents ToolStripButton13 As ToolStripButton
    Friend WithEvents ToolStripButton14 As ToolStripButton
    Friend WithEvents ctxMnuTodaysTreatment As ContextMenuStrip
    Friend WithEvents mnuTreatments As ToolStripMenuItem
    Friend WithEvents mnuGymProgram As ToolStripMenuItem
    Friend WithEvents mnuHomeProgram As ToolStripMenuItem
    Friend WithEvents mnuTherex As ToolStripMenuItem
    Friend WithEvents ctxColumnDetails As ContextMenuStrip
    Friend WithEvents ColumnDetailsToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes these private fields, and since Point is a structure each starts at
    ''' (0,0) and is never Nothing.
    ''' </summary>
    Dim pntVisitDragStartPosition As Point
    Dim pntTreatmentDragStartPosition As Point

End Class
