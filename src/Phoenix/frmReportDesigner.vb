' Declares the controls of a WinForms form that embeds the DevExpress end-user report designer in
' a ribbon. The controls are a ribbon designer host, an MDI design controller, a ribbon controller
' that binds designer commands to ribbon items, and the ribbon's own command, preview, status and
' context-page items. Every control field is Friend WithEvents, so handlers in this class can
' attach with Handles clauses, and those handlers follow a field whenever it is reassigned to a
' new object. Beside the stock designer commands sit plain bar buttons for report and data-source
' work, an options group and a timer. The Declarations region holds the form's own state: another
' form's reference, a public report home form and a toolbox panel.
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.Expressions
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.UserDesigner
Imports LANVEMEX.APP
Imports LANVEMEX.COMMON
Imports LANVEMEX.COMMON.WinForms
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmReportDesigner
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Ribbon-based host for the designer surface, typed from the DevExpress Native namespace;
    ''' keeping it as a field lets this class reach it without walking the Controls collection.
    ''' </summary>
    Friend WithEvents RibbonReportDesigner1 As DevExpress.XtraReports.UserDesigner.Native.RibbonReportDesigner
    ''' <summary>
    ''' The MDI controller owns the open design panels and the reports loaded into them; designer
    ''' commands act on whichever panel it reports as active, so code that changes the current
    ''' report should go through this controller rather than a single panel.
    ''' </summary>
    Friend WithEvents rptDesigner As DevExpress.XtraReports.UserDesigner.XRDesignMdiController
    ''' <summary>
    ''' Links the ribbon to the design controller so that each CommandBarItem is enabled, disabled
    ''' and executed according to the designer's current state; an item that is not connected this
    ''' way does nothing when clicked.
    ''' </summary>
    Friend WithEvents ribbonController As DevExpress.XtraReports.UserDesigner.XRDesignRibbonController
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents appMenu As DevExpress.XtraBars.Ribbon.ApplicationMenu
    ''' <summary>
    ''' Each CommandBarItem carries a designer command in its Command property, and the number in
    ''' its name says nothing about which command that is, so read the Command value before reusing,
    ''' hiding or removing one of these items.
    ''' </summary>
    Friend WithEvents CommandBarItem6 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem9 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem7 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem8 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem127 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem128 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem1 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem2 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem3 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem4 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem5 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem10 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem11 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem12 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem13 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem14 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem15 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem16 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    ''' <summary>
    ''' A BarEditItem shows an in-place editor described by a repository item. The repository item
    ''' fields declared next to these bar items are of the kinds such editors use, so replacing one
    ''' editor type means changing both the bar item's editor and the repository item field.
    ''' </summary>
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RecentlyUsedItemsComboBox1 As DevExpress.XtraReports.UserDesigner.RecentlyUsedItemsComboBox
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents DesignRepositoryItemComboBox1 As DevExpress.XtraReports.UserDesigner.DesignRepositoryItemComboBox
    ''' <summary>
    ''' Lists the designer's dock panels on the ribbon so they can be shown again after being
    ''' closed.
    ''' </summary>
    Friend WithEvents BarDockPanelsListItem1 As DevExpress.XtraReports.UserDesigner.BarDockPanelsListItem
    Friend WithEvents CommandBarItem17 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem18 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem19 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    ''' <summary>
    ''' Colour-picker items that pair a chosen colour with a designer command, so the chosen colour
    ''' is applied through the designer rather than set directly on a control.
    ''' </summary>
    Friend WithEvents CommandColorBarItem1 As DevExpress.XtraReports.UserDesigner.CommandColorBarItem
    Friend WithEvents CommandColorBarItem2 As DevExpress.XtraReports.UserDesigner.CommandColorBarItem
    Friend WithEvents CommandBarItem20 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem21 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem22 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem23 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem24 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem25 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem26 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem27 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem28 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem29 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem30 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem31 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem32 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem33 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem34 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem35 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem36 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem37 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandColorBarItem3 As DevExpress.XtraReports.UserDesigner.CommandColorBarItem
    Friend WithEvents CommandBarItem38 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem39 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem40 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem41 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem42 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem43 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem44 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem45 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem46 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem47 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem48 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem49 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem50 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem51 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem52 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem53 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem54 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem55 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    ''' <summary>
    ''' These items carry printing-system commands for the preview view rather than report designer
    ''' commands, so they act on the generated document, not on the report layout being edited.
    ''' </summary>
    Friend WithEvents PrintPreviewBarItem24 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem25 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem26 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem27 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem28 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem29 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem30 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem31 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem32 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem33 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem34 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem35 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem36 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem37 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem38 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem39 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem40 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem41 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem42 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem43 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem44 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem45 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem46 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem47 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem48 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem49 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem50 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem51 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    ''' <summary>
    ''' Static text item for the status area; its caption is filled by the preview system rather
    ''' than set at design time.
    ''' </summary>
    Friend WithEvents PrintPreviewStaticItem1 As DevExpress.XtraPrinting.Preview.PrintPreviewStaticItem
    ''' <summary>
    ''' Shows progress while a document is being built, using the progress bar repository item
    ''' declared below as its editor.
    ''' </summary>
    Friend WithEvents ProgressBarEditItem1 As DevExpress.XtraPrinting.Preview.ProgressBarEditItem
    Friend WithEvents RepositoryItemProgressBar1 As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents PrintPreviewBarItem52 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents CommandBarItem129 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents PrintPreviewStaticItem2 As DevExpress.XtraPrinting.Preview.PrintPreviewStaticItem
    ''' <summary>
    ''' Zoom control for the preview, driven by the zoom track bar repository item declared below;
    ''' both fields must stay paired for the slider to render.
    ''' </summary>
    Friend WithEvents ZoomTrackBarEditItem1 As DevExpress.XtraPrinting.Preview.ZoomTrackBarEditItem
    Friend WithEvents RepositoryItemZoomTrackBar1 As DevExpress.XtraEditors.Repository.RepositoryItemZoomTrackBar
    ''' <summary>
    ''' Context ribbon categories appear only while a report control of the matching kind is
    ''' selected: character comb, table, chart, pivot grid, barcode and gauge. The gauge category
    ''' declares a page but no page groups of its own.
    ''' </summary>
    Friend WithEvents RibbonPageCategory1 As DevExpress.XtraReports.UserDesigner.XRCharacterCombRibbonPageCategory
    Friend WithEvents RibbonPage6 As DevExpress.XtraReports.UserDesigner.XRCharacterCombDesignContextRibbonPage
    Friend WithEvents XrDesignRibbonPageGroup20 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents RibbonPageCategory2 As DevExpress.XtraReports.UserDesigner.XRTableRibbonPageCategory
    Friend WithEvents RibbonPage7 As DevExpress.XtraReports.UserDesigner.XRTableDesignContextRibbonPage
    Friend WithEvents XrDesignRibbonPageGroup21 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents XrDesignRibbonPageGroup22 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents XrDesignRibbonPageGroup23 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents XrDesignRibbonPageGroup24 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents XrDesignRibbonPageGroup25 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents RibbonPageCategory3 As DevExpress.XtraReports.UserDesigner.XRChartRibbonPageCategory
    Friend WithEvents RibbonPage8 As DevExpress.XtraReports.UserDesigner.XRChartDesignContextRibbonPage
    Friend WithEvents XrDesignRibbonPageGroup26 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents XrDesignRibbonPageGroup27 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents XrDesignRibbonPageGroup28 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents XrDesignRibbonPageGroup29 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents XrDesignRibbonPageGroup30 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents RibbonPageCategory4 As DevExpress.XtraReports.UserDesigner.XRPivotGridRibbonPageCategory
    Friend WithEvents RibbonPage9 As DevExpress.XtraReports.UserDesigner.XRPivotGridDesignContextRibbonPage
    Friend WithEvents XrDesignRibbonPageGroup31 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents XrDesignRibbonPageGroup32 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents XrDesignRibbonPageGroup33 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents XrDesignRibbonPageGroup34 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents RibbonPageCategory5 As DevExpress.XtraReports.UserDesigner.XRBarCodeRibbonPageCategory
    Friend WithEvents RibbonPage10 As DevExpress.XtraReports.UserDesigner.XRBarcodeDesignContextRibbonPage
    Friend WithEvents XrDesignRibbonPageGroup35 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents XrDesignRibbonPageGroup36 As DevExpress.XtraReports.UserDesigner.XRDesignRibbonPageGroup
    Friend WithEvents RibbonPageCategory6 As DevExpress.XtraReports.UserDesigner.XRGaugeRibbonPageCategory
    Friend WithEvents RibbonPage11 As DevExpress.XtraReports.UserDesigner.XRGaugeDesignContextRibbonPage
    ''' <summary>
    ''' A plain BarButtonItem, not a CommandBarItem, so the ribbon controller never enables or
    ''' disables it; its availability and behaviour come entirely from code in this form.
    ''' </summary>
    Friend WithEvents cmdAddLanveMexDS As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Custom ribbon group that holds buttons added alongside the stock designer commands.
    ''' </summary>
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' Attaches DevExpress behaviours to controls on the form without subclassing those controls.
    ''' </summary>
    Friend WithEvents BehaviorManager1 As DevExpress.Utils.Behaviors.BehaviorManager
    ''' <summary>
    ''' Report buttons for new, load, save, import and export. Being ordinary bar buttons, they
    ''' bypass the designer's command routing, so any state the designer tracks, such as the active
    ''' panel or unsaved changes, must be checked in their own handlers.
    ''' </summary>
    Friend WithEvents cmdNewReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdLoadReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdSaveReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdImportReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdExportReport As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Popup container editors open a separate popup container control when dropped down, so the
    ''' popup's contents live outside the ribbon and must exist before the editor is opened.
    ''' </summary>
    Friend WithEvents BarEditItem3 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemPopupContainerEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents BarEditItem4 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemPopupContainerEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    ''' <summary>
    ''' Another ordinary button; like the others it is not tied to a designer command, so it stays
    ''' enabled even when no report is open unless code disables it.
    ''' </summary>
    Friend WithEvents cmdEditDataSource As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Bar item whose editor is the plain text edit repository item declared on the next line.
    ''' </summary>
    Friend WithEvents BarEditItem5 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    ''' <summary>
    ''' A WinForms timer raises Tick on the UI thread, so its handler may touch controls directly;
    ''' it fires repeatedly while Enabled is true, and one-shot use requires the handler to stop it.
    ''' </summary>
    Friend WithEvents tmrLoad As System.Windows.Forms.Timer
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Report-level buttons for save-as, loading options and delete, plus the options group that
    ''' holds options commands; all are handled in this form rather than by the designer.
    ''' </summary>
    Friend WithEvents cmdSaveAs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdLoadReportOptions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rpgOptionsForm As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents cmdReportOptions As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Deletes a report; because no designer command guards it, any confirmation or check of the
    ''' open report has to happen in its handler.
    ''' </summary>
    Friend WithEvents cmdDeleteReport As DevExpress.XtraBars.BarButtonItem

#Region "Declarations"

    ''' <summary>
    ''' Held as the base Form type, so members of a more specific form class need a cast, and the
    ''' field may be Nothing if no form was supplied.
    ''' </summary>
    Private frmPassedIn As Form

    'We now need a dictionary of 'New' reports so that on 'Load' - we look up the 'dicNewReports' - pulling out the report and assigning the report.. that 
    'NewReport' - for the tenant, will take place of it.

    'lists

    Public frmHomeTab As frmReportHome

    ''' <summary>
    ''' Typed as the base Control, so anything toolbox-specific has to be reached through a cast;
    ''' being private, it is set and read only inside this class.
    ''' </summary>
    Private _toolBoxPanel As Control

#End Region

End Class
