' Declares the main window's ribbon form part: menu, ribbon, skin-palette and check items plus
' three timers, all as WithEvents fields so event handlers can attach with Handles clauses. It
' also holds private state: integer therapist IDs, an Advantage database connection, several
' string lists, an FTP connection-info table with a busy flag, and image-index constants for file,
' folder and link icons. Creating and wiring the controls is the Windows Form Designer's job.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain2
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a new instance to one of these fields moves every
    ''' Handles-bound event handler to that instance, and setting the field to Nothing detaches
    ''' them.
    ''' </summary>
    Friend WithEvents mnuQuicklists As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuClickText As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuAreas As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuExercises As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuExerciseProtocols As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuGrade As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuMovement As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuResponse As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuTime As DevExpress.XtraBars.BarSubItem
    ''' <summary>
    ''' WinForms timers raise Tick on the UI thread, so their handlers can touch these bar items
    ''' directly without marshalling.
    ''' </summary>
    Friend WithEvents tmrMoveReminder As System.Windows.Forms.Timer
    Friend WithEvents tmrRemoveReminder As System.Windows.Forms.Timer
    Friend WithEvents cmdSurgicalProcedures As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdWorkStatus As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Like the other timers, this one raises Tick only after it is enabled or started.
    ''' </summary>
    Friend WithEvents tmrOpenPMDB As System.Windows.Forms.Timer
    Friend WithEvents cmdPrintChart As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rpgClinicalPrint As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents cmdCheckEligibility As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuDesign As DevExpress.XtraBars.BarSubItem
    ''' <summary>
    ''' Skin palette items list the colour palettes of the active DevExpress skin, so their contents
    ''' change when the skin changes.
    ''' </summary>
    Friend WithEvents cmdSkinPalette As DevExpress.XtraBars.SkinPaletteDropDownButtonItem
    Friend WithEvents SkinPaletteRibbonGalleryBarItem1 As DevExpress.XtraBars.SkinPaletteRibbonGalleryBarItem
    Friend WithEvents mnuHdrSkin As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents mnuThemeColors As DevExpress.XtraBars.SkinPaletteDropDownButtonItem
    Friend WithEvents lblHdrMenuStyle As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents mnuInterfaceStyle As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuExample As DevExpress.XtraBars.BarSubItem
    Friend WithEvents lblHdrTabbedWindows As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents ckTabs As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ckWindows As DevExpress.XtraBars.BarCheckItem
    ''' <summary>
    ''' A BarEditItem shows an editor through a repository item, such as the combo-box repository
    ''' items declared next to these fields.
    ''' </summary>
    Friend WithEvents cboSkin As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents mnuWindows As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents cboInterface As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents cboTabs As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemComboBox3 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BarHeaderItem1 As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' These sixteen check items are separate fields, and each raises its own check-changed event.
    ''' </summary>
    Friend WithEvents BarCheckItem1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem2 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem3 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem4 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem5 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem6 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem7 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem8 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem9 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem10 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem11 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem12 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem13 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem14 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem15 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem16 As DevExpress.XtraBars.BarCheckItem
    ''' <summary>
    ''' edtCBOMenuStyle is the bar item, while cboMenuStyle is a repository combo box whose settings
    ''' a bar item can share.
    ''' </summary>
    Friend WithEvents edtCBOMenuStyle As DevExpress.XtraBars.BarEditItem
    Friend WithEvents cboMenuStyle As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents mnuTheme As DevExpress.XtraBars.SkinBarSubItem
    Friend WithEvents mnuUIDefault As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents mnuUIOffice2007 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents mnuUIOffice2010 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents cmdCascade As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdChangePassword As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdSecurityCenter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rpgSecurityCenter As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ribSiteAdmin As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents cmdLogOutUser As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarHeaderItem2 As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents cmdLogInUser As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarHeaderItem3 As DevExpress.XtraBars.BarHeaderItem

    ''' <summary>
    ''' Holds integer therapist IDs. It stays Nothing until code assigns an array, so indexing it
    ''' before then throws.
    ''' </summary>
    Private aiTherapistIDs() As Integer
    ''' <summary>
    ''' An Advantage ADO.NET connection field; the declaration alone neither creates nor opens a
    ''' connection.
    ''' </summary>
    Private cnMedisoft As Advantage.Data.Provider.AdsConnection
    Private lstTRPProviderIDs As List(Of String)
    Private lstPMProviders As List(Of String)
    Private lstTherapistNames As List(Of String)
    Private lstTherapistQCODES As List(Of String)
    Private tblFTPConnectionInfo As DataTable
    ''' <summary>
    ''' A Boolean that starts as False until code sets it.
    ''' </summary>
    Private blnFTPBusy As Boolean

    'Transfer


    'Icons
    Private Const UpFolderImageIndex As Integer = 0
    ''' <summary>
    ''' The UpFolderImageIndex, FolderLinkImageIndex and SymlinkImageIndex constants give symlinks
    ''' index 2. The con* constants below map symlinks to index 1 instead, so the constant a caller
    ''' picks decides the icon a symlink gets.
    ''' </summary>
    Private Const FolderLinkImageIndex As Integer = 1
    Private Const SymlinkImageIndex As Integer = 2

    ''' <summary>
    ''' File and folder entries use image-list indexes 0 and 1. The folder index matches
    ''' FolderLinkImageIndex, not UpFolderImageIndex.
    ''' </summary>
    Const conFileIcon = 0
    Const conFolderIcon = 1
    ''' <summary>
    ''' Because the value equals conFolderIcon, symlinks and folders show the same icon under this
    ''' constant set.
    ''' </summary>
    Const conSymlinkIcon = 1 ' Using the FolderLink icon should work in most cases.

End Class
