<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckForUpdates
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCheckForUpdates))
        Me.cmdCheckNow = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lblItHasBeen = New System.Windows.Forms.Label()
        Me.pbProgress = New System.Windows.Forms.ProgressBar()
        Me.statusbar = New System.Windows.Forms.StatusStrip()
        Me.sbLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCurrentStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdCancelDownload = New System.Windows.Forms.Button()
        Me.pnl1 = New System.Windows.Forms.Panel()
        Me.dtpWarnAgain = New System.Windows.Forms.DateTimePicker()
        Me.ckDontAsk = New System.Windows.Forms.CheckBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ckUpdateProgram = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblCurrentCheck = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCurrentProgramVersion = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblProgVersion = New System.Windows.Forms.Label()
        Me.lblProgStatus = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblLastCheckStatus = New System.Windows.Forms.Label()
        Me.lblLastCheck = New System.Windows.Forms.Label()
        Me.lblLastUpdated = New System.Windows.Forms.Label()
        Me.pnl2 = New System.Windows.Forms.Panel()
        Me.lsvFilesToDownload = New System.Windows.Forms.ListView()
        Me.colFileTitle = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colFileName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colFileDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colFileSize = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblDownloadSize = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdDownloadUpdate = New System.Windows.Forms.Button()
        Me.lblDownloading = New System.Windows.Forms.Label()
        Me.pnl3 = New System.Windows.Forms.Panel()
        Me.gbProgUpdates = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmdRunProgramUpdateNow = New System.Windows.Forms.Button()
        Me.gbDataUpdates = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdRunDataUpdates = New System.Windows.Forms.Button()
        Me.lblDataUpdates = New System.Windows.Forms.Label()
        Me.pnlReleaseNotes = New System.Windows.Forms.Panel()
        Me.txtReleaseNotes = New System.Windows.Forms.TextBox()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.lblReleaseNotes = New System.Windows.Forms.Label()
        Me.pnlUpdateDB = New System.Windows.Forms.Panel()
        Me.prgBar = New System.Windows.Forms.ProgressBar()
        Me.lstStatus = New System.Windows.Forms.ListBox()
        Me.statusbar.SuspendLayout()
        Me.pnl1.SuspendLayout()
        Me.pnl2.SuspendLayout()
        Me.pnl3.SuspendLayout()
        Me.gbProgUpdates.SuspendLayout()
        Me.gbDataUpdates.SuspendLayout()
        Me.pnlReleaseNotes.SuspendLayout()
        Me.pnlUpdateDB.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCheckNow
        '
        Me.cmdCheckNow.Location = New System.Drawing.Point(310, 182)
        Me.cmdCheckNow.Name = "cmdCheckNow"
        Me.cmdCheckNow.Size = New System.Drawing.Size(133, 26)
        Me.cmdCheckNow.TabIndex = 0
        Me.cmdCheckNow.Text = "Check for Updates"
        Me.cmdCheckNow.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(8, 187)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(406, 24)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "&Close this window and run update(s) later"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lblItHasBeen
        '
        Me.lblItHasBeen.Location = New System.Drawing.Point(7, 5)
        Me.lblItHasBeen.Name = "lblItHasBeen"
        Me.lblItHasBeen.Size = New System.Drawing.Size(423, 28)
        Me.lblItHasBeen.TabIndex = 3
        Me.lblItHasBeen.Text = "It has been x days since you last checked for updates. Press the Check Now Button " & _
    "to Continue"
        '
        'pbProgress
        '
        Me.pbProgress.Location = New System.Drawing.Point(12, 158)
        Me.pbProgress.Name = "pbProgress"
        Me.pbProgress.Size = New System.Drawing.Size(420, 21)
        Me.pbProgress.TabIndex = 4
        '
        'statusbar
        '
        Me.statusbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbLabel, Me.lblCurrentStatus})
        Me.statusbar.Location = New System.Drawing.Point(0, 234)
        Me.statusbar.Name = "statusbar"
        Me.statusbar.Size = New System.Drawing.Size(464, 22)
        Me.statusbar.TabIndex = 5
        Me.statusbar.Text = "StatusStrip1"
        '
        'sbLabel
        '
        Me.sbLabel.Name = "sbLabel"
        Me.sbLabel.Size = New System.Drawing.Size(42, 17)
        Me.sbLabel.Text = "Status:"
        '
        'lblCurrentStatus
        '
        Me.lblCurrentStatus.Name = "lblCurrentStatus"
        Me.lblCurrentStatus.Size = New System.Drawing.Size(0, 17)
        '
        'cmdCancelDownload
        '
        Me.cmdCancelDownload.Location = New System.Drawing.Point(12, 185)
        Me.cmdCancelDownload.Name = "cmdCancelDownload"
        Me.cmdCancelDownload.Size = New System.Drawing.Size(112, 26)
        Me.cmdCancelDownload.TabIndex = 6
        Me.cmdCancelDownload.Text = "&Cancel"
        Me.cmdCancelDownload.UseVisualStyleBackColor = True
        '
        'pnl1
        '
        Me.pnl1.Controls.Add(Me.dtpWarnAgain)
        Me.pnl1.Controls.Add(Me.ckDontAsk)
        Me.pnl1.Controls.Add(Me.cmdCancel)
        Me.pnl1.Controls.Add(Me.ckUpdateProgram)
        Me.pnl1.Controls.Add(Me.Label28)
        Me.pnl1.Controls.Add(Me.cmdCheckNow)
        Me.pnl1.Controls.Add(Me.lblCurrentCheck)
        Me.pnl1.Controls.Add(Me.lblItHasBeen)
        Me.pnl1.Controls.Add(Me.Label9)
        Me.pnl1.Controls.Add(Me.Label3)
        Me.pnl1.Controls.Add(Me.lblCurrentProgramVersion)
        Me.pnl1.Controls.Add(Me.Label7)
        Me.pnl1.Controls.Add(Me.Label8)
        Me.pnl1.Controls.Add(Me.Label10)
        Me.pnl1.Controls.Add(Me.Label27)
        Me.pnl1.Controls.Add(Me.lblProgVersion)
        Me.pnl1.Controls.Add(Me.lblProgStatus)
        Me.pnl1.Controls.Add(Me.Label12)
        Me.pnl1.Controls.Add(Me.lblLastCheckStatus)
        Me.pnl1.Controls.Add(Me.lblLastCheck)
        Me.pnl1.Controls.Add(Me.lblLastUpdated)
        Me.pnl1.Location = New System.Drawing.Point(2, 12)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(458, 216)
        Me.pnl1.TabIndex = 7
        '
        'dtpWarnAgain
        '
        Me.dtpWarnAgain.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpWarnAgain.Location = New System.Drawing.Point(237, 147)
        Me.dtpWarnAgain.Name = "dtpWarnAgain"
        Me.dtpWarnAgain.Size = New System.Drawing.Size(76, 20)
        Me.dtpWarnAgain.TabIndex = 52
        '
        'ckDontAsk
        '
        Me.ckDontAsk.AutoSize = True
        Me.ckDontAsk.Location = New System.Drawing.Point(85, 150)
        Me.ckDontAsk.Name = "ckDontAsk"
        Me.ckDontAsk.Size = New System.Drawing.Size(150, 17)
        Me.ckDontAsk.TabIndex = 51
        Me.ckDontAsk.Text = "Don't Ask Me Again Until: "
        Me.ckDontAsk.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(7, 182)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(133, 26)
        Me.cmdCancel.TabIndex = 50
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'ckUpdateProgram
        '
        Me.ckUpdateProgram.AutoSize = True
        Me.ckUpdateProgram.Location = New System.Drawing.Point(399, 57)
        Me.ckUpdateProgram.Name = "ckUpdateProgram"
        Me.ckUpdateProgram.Size = New System.Drawing.Size(15, 14)
        Me.ckUpdateProgram.TabIndex = 37
        Me.ckUpdateProgram.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.White
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Location = New System.Drawing.Point(385, 54)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 19)
        Me.Label28.TabIndex = 38
        '
        'lblCurrentCheck
        '
        Me.lblCurrentCheck.BackColor = System.Drawing.Color.White
        Me.lblCurrentCheck.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCurrentCheck.Location = New System.Drawing.Point(237, 74)
        Me.lblCurrentCheck.Name = "lblCurrentCheck"
        Me.lblCurrentCheck.Size = New System.Drawing.Size(87, 19)
        Me.lblCurrentCheck.TabIndex = 48
        Me.lblCurrentCheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(151, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 15)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Your Version"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(7, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 20)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Program Version:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCurrentProgramVersion
        '
        Me.lblCurrentProgramVersion.BackColor = System.Drawing.Color.White
        Me.lblCurrentProgramVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCurrentProgramVersion.Location = New System.Drawing.Point(237, 54)
        Me.lblCurrentProgramVersion.Name = "lblCurrentProgramVersion"
        Me.lblCurrentProgramVersion.Size = New System.Drawing.Size(87, 19)
        Me.lblCurrentProgramVersion.TabIndex = 45
        Me.lblCurrentProgramVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(7, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 21)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Last Check:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(7, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(140, 19)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Last Update:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(235, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 15)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Current Version"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(386, 39)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(57, 15)
        Me.Label27.TabIndex = 36
        Me.Label27.Text = "Update"
        '
        'lblProgVersion
        '
        Me.lblProgVersion.BackColor = System.Drawing.Color.AliceBlue
        Me.lblProgVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProgVersion.Location = New System.Drawing.Point(149, 54)
        Me.lblProgVersion.Name = "lblProgVersion"
        Me.lblProgVersion.Size = New System.Drawing.Size(87, 19)
        Me.lblProgVersion.TabIndex = 19
        Me.lblProgVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProgStatus
        '
        Me.lblProgStatus.BackColor = System.Drawing.Color.White
        Me.lblProgStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProgStatus.Image = My.Resources.Resources.question
        Me.lblProgStatus.Location = New System.Drawing.Point(325, 54)
        Me.lblProgStatus.Name = "lblProgStatus"
        Me.lblProgStatus.Size = New System.Drawing.Size(58, 19)
        Me.lblProgStatus.TabIndex = 35
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(327, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 15)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Status"
        '
        'lblLastCheckStatus
        '
        Me.lblLastCheckStatus.BackColor = System.Drawing.Color.White
        Me.lblLastCheckStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLastCheckStatus.Image = CType(resources.GetObject("lblLastCheckStatus.Image"), System.Drawing.Image)
        Me.lblLastCheckStatus.Location = New System.Drawing.Point(325, 74)
        Me.lblLastCheckStatus.Name = "lblLastCheckStatus"
        Me.lblLastCheckStatus.Size = New System.Drawing.Size(58, 19)
        Me.lblLastCheckStatus.TabIndex = 33
        '
        'lblLastCheck
        '
        Me.lblLastCheck.BackColor = System.Drawing.Color.AliceBlue
        Me.lblLastCheck.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLastCheck.Location = New System.Drawing.Point(149, 74)
        Me.lblLastCheck.Name = "lblLastCheck"
        Me.lblLastCheck.Size = New System.Drawing.Size(87, 19)
        Me.lblLastCheck.TabIndex = 23
        Me.lblLastCheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLastUpdated
        '
        Me.lblLastUpdated.BackColor = System.Drawing.Color.AliceBlue
        Me.lblLastUpdated.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLastUpdated.Location = New System.Drawing.Point(149, 94)
        Me.lblLastUpdated.Name = "lblLastUpdated"
        Me.lblLastUpdated.Size = New System.Drawing.Size(87, 19)
        Me.lblLastUpdated.TabIndex = 24
        Me.lblLastUpdated.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl2
        '
        Me.pnl2.Controls.Add(Me.lsvFilesToDownload)
        Me.pnl2.Controls.Add(Me.lblDownloadSize)
        Me.pnl2.Controls.Add(Me.Label2)
        Me.pnl2.Controls.Add(Me.cmdDownloadUpdate)
        Me.pnl2.Controls.Add(Me.lblDownloading)
        Me.pnl2.Controls.Add(Me.pbProgress)
        Me.pnl2.Controls.Add(Me.cmdCancelDownload)
        Me.pnl2.Location = New System.Drawing.Point(-1333, 12)
        Me.pnl2.Name = "pnl2"
        Me.pnl2.Size = New System.Drawing.Size(458, 216)
        Me.pnl2.TabIndex = 8
        '
        'lsvFilesToDownload
        '
        Me.lsvFilesToDownload.CheckBoxes = True
        Me.lsvFilesToDownload.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFileTitle, Me.colFileName, Me.colType, Me.colFileDate, Me.colFileSize})
        Me.lsvFilesToDownload.Location = New System.Drawing.Point(18, 26)
        Me.lsvFilesToDownload.Name = "lsvFilesToDownload"
        Me.lsvFilesToDownload.Size = New System.Drawing.Size(414, 106)
        Me.lsvFilesToDownload.TabIndex = 12
        Me.lsvFilesToDownload.UseCompatibleStateImageBehavior = False
        Me.lsvFilesToDownload.View = System.Windows.Forms.View.Details
        '
        'colFileTitle
        '
        Me.colFileTitle.Text = "Update Name"
        Me.colFileTitle.Width = 208
        '
        'colFileName
        '
        Me.colFileName.Text = "FileName"
        Me.colFileName.Width = 0
        '
        'colType
        '
        Me.colType.Width = 0
        '
        'colFileDate
        '
        Me.colFileDate.Text = "Date Released"
        Me.colFileDate.Width = 110
        '
        'colFileSize
        '
        Me.colFileSize.Text = "File Size"
        Me.colFileSize.Width = 88
        '
        'lblDownloadSize
        '
        Me.lblDownloadSize.BackColor = System.Drawing.Color.Azure
        Me.lblDownloadSize.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDownloadSize.Location = New System.Drawing.Point(341, 138)
        Me.lblDownloadSize.Name = "lblDownloadSize"
        Me.lblDownloadSize.Size = New System.Drawing.Size(91, 17)
        Me.lblDownloadSize.TabIndex = 11
        Me.lblDownloadSize.Text = "Download Size:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(254, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Download Size:"
        '
        'cmdDownloadUpdate
        '
        Me.cmdDownloadUpdate.Location = New System.Drawing.Point(319, 185)
        Me.cmdDownloadUpdate.Name = "cmdDownloadUpdate"
        Me.cmdDownloadUpdate.Size = New System.Drawing.Size(113, 26)
        Me.cmdDownloadUpdate.TabIndex = 8
        Me.cmdDownloadUpdate.Text = "Download Update(s)"
        Me.cmdDownloadUpdate.UseVisualStyleBackColor = True
        '
        'lblDownloading
        '
        Me.lblDownloading.Location = New System.Drawing.Point(13, 8)
        Me.lblDownloading.Name = "lblDownloading"
        Me.lblDownloading.Size = New System.Drawing.Size(430, 17)
        Me.lblDownloading.TabIndex = 7
        Me.lblDownloading.Text = "Based on your selections, we will download the following update files for you"
        '
        'pnl3
        '
        Me.pnl3.Controls.Add(Me.gbProgUpdates)
        Me.pnl3.Controls.Add(Me.gbDataUpdates)
        Me.pnl3.Controls.Add(Me.lblDataUpdates)
        Me.pnl3.Controls.Add(Me.cmdClose)
        Me.pnl3.Location = New System.Drawing.Point(-1333, 12)
        Me.pnl3.Name = "pnl3"
        Me.pnl3.Size = New System.Drawing.Size(458, 216)
        Me.pnl3.TabIndex = 9
        '
        'gbProgUpdates
        '
        Me.gbProgUpdates.Controls.Add(Me.Label11)
        Me.gbProgUpdates.Controls.Add(Me.cmdRunProgramUpdateNow)
        Me.gbProgUpdates.Location = New System.Drawing.Point(8, 101)
        Me.gbProgUpdates.Name = "gbProgUpdates"
        Me.gbProgUpdates.Size = New System.Drawing.Size(426, 76)
        Me.gbProgUpdates.TabIndex = 9
        Me.gbProgUpdates.TabStop = False
        Me.gbProgUpdates.Text = "Program Updates"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(392, 29)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Program Updates are updates to the program, and require you to exit the program to" & _
    " run them, though you can stay in Lytec. "
        '
        'cmdRunProgramUpdateNow
        '
        Me.cmdRunProgramUpdateNow.Location = New System.Drawing.Point(218, 46)
        Me.cmdRunProgramUpdateNow.Name = "cmdRunProgramUpdateNow"
        Me.cmdRunProgramUpdateNow.Size = New System.Drawing.Size(180, 24)
        Me.cmdRunProgramUpdateNow.TabIndex = 0
        Me.cmdRunProgramUpdateNow.Text = "Run the Program Update"
        Me.cmdRunProgramUpdateNow.UseVisualStyleBackColor = True
        '
        'gbDataUpdates
        '
        Me.gbDataUpdates.Controls.Add(Me.Label5)
        Me.gbDataUpdates.Controls.Add(Me.cmdRunDataUpdates)
        Me.gbDataUpdates.Location = New System.Drawing.Point(8, 26)
        Me.gbDataUpdates.Name = "gbDataUpdates"
        Me.gbDataUpdates.Size = New System.Drawing.Size(426, 73)
        Me.gbDataUpdates.TabIndex = 8
        Me.gbDataUpdates.TabStop = False
        Me.gbDataUpdates.Text = "Data Updates"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(392, 29)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Data updates are minor changes to the CONTENT of your program's database. They can" & _
    " be run at any time, and do not require you to exit the program."
        '
        'cmdRunDataUpdates
        '
        Me.cmdRunDataUpdates.Location = New System.Drawing.Point(218, 46)
        Me.cmdRunDataUpdates.Name = "cmdRunDataUpdates"
        Me.cmdRunDataUpdates.Size = New System.Drawing.Size(188, 24)
        Me.cmdRunDataUpdates.TabIndex = 6
        Me.cmdRunDataUpdates.Text = "Run the Data Update"
        Me.cmdRunDataUpdates.UseVisualStyleBackColor = True
        '
        'lblDataUpdates
        '
        Me.lblDataUpdates.AutoSize = True
        Me.lblDataUpdates.Location = New System.Drawing.Point(143, 5)
        Me.lblDataUpdates.Name = "lblDataUpdates"
        Me.lblDataUpdates.Size = New System.Drawing.Size(146, 13)
        Me.lblDataUpdates.TabIndex = 4
        Me.lblDataUpdates.Text = "Your program needs updating"
        '
        'pnlReleaseNotes
        '
        Me.pnlReleaseNotes.Controls.Add(Me.txtReleaseNotes)
        Me.pnlReleaseNotes.Controls.Add(Me.cmdBack)
        Me.pnlReleaseNotes.Controls.Add(Me.lblReleaseNotes)
        Me.pnlReleaseNotes.Location = New System.Drawing.Point(-1333, 12)
        Me.pnlReleaseNotes.Name = "pnlReleaseNotes"
        Me.pnlReleaseNotes.Size = New System.Drawing.Size(458, 216)
        Me.pnlReleaseNotes.TabIndex = 10
        '
        'txtReleaseNotes
        '
        Me.txtReleaseNotes.Location = New System.Drawing.Point(13, 28)
        Me.txtReleaseNotes.Multiline = True
        Me.txtReleaseNotes.Name = "txtReleaseNotes"
        Me.txtReleaseNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtReleaseNotes.Size = New System.Drawing.Size(429, 147)
        Me.txtReleaseNotes.TabIndex = 9
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(329, 181)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(113, 26)
        Me.cmdBack.TabIndex = 8
        Me.cmdBack.Text = "&Back"
        Me.cmdBack.UseVisualStyleBackColor = True
        '
        'lblReleaseNotes
        '
        Me.lblReleaseNotes.Location = New System.Drawing.Point(13, 8)
        Me.lblReleaseNotes.Name = "lblReleaseNotes"
        Me.lblReleaseNotes.Size = New System.Drawing.Size(430, 17)
        Me.lblReleaseNotes.TabIndex = 7
        Me.lblReleaseNotes.Text = "Release Notes"
        '
        'pnlUpdateDB
        '
        Me.pnlUpdateDB.Controls.Add(Me.prgBar)
        Me.pnlUpdateDB.Controls.Add(Me.lstStatus)
        Me.pnlUpdateDB.Location = New System.Drawing.Point(-1333, 4)
        Me.pnlUpdateDB.Name = "pnlUpdateDB"
        Me.pnlUpdateDB.Size = New System.Drawing.Size(460, 230)
        Me.pnlUpdateDB.TabIndex = 11
        '
        'prgBar
        '
        Me.prgBar.Location = New System.Drawing.Point(26, 184)
        Me.prgBar.Name = "prgBar"
        Me.prgBar.Size = New System.Drawing.Size(406, 21)
        Me.prgBar.TabIndex = 1
        '
        'lstStatus
        '
        Me.lstStatus.FormattingEnabled = True
        Me.lstStatus.Location = New System.Drawing.Point(61, 25)
        Me.lstStatus.Name = "lstStatus"
        Me.lstStatus.Size = New System.Drawing.Size(336, 134)
        Me.lstStatus.TabIndex = 0
        '
        'frmCheckForUpdates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 256)
        Me.Controls.Add(Me.pnlUpdateDB)
        Me.Controls.Add(Me.pnlReleaseNotes)
        Me.Controls.Add(Me.pnl3)
        Me.Controls.Add(Me.pnl2)
        Me.Controls.Add(Me.pnl1)
        Me.Controls.Add(Me.statusbar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCheckForUpdates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Check for Updates"
        Me.statusbar.ResumeLayout(False)
        Me.statusbar.PerformLayout()
        Me.pnl1.ResumeLayout(False)
        Me.pnl1.PerformLayout()
        Me.pnl2.ResumeLayout(False)
        Me.pnl2.PerformLayout()
        Me.pnl3.ResumeLayout(False)
        Me.pnl3.PerformLayout()
        Me.gbProgUpdates.ResumeLayout(False)
        Me.gbDataUpdates.ResumeLayout(False)
        Me.pnlReleaseNotes.ResumeLayout(False)
        Me.pnlReleaseNotes.PerformLayout()
        Me.pnlUpdateDB.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCheckNow As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblItHasBeen As System.Windows.Forms.Label
    Friend WithEvents pbProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents statusbar As System.Windows.Forms.StatusStrip
    Friend WithEvents sbLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdCancelDownload As System.Windows.Forms.Button
    Friend WithEvents pnl1 As System.Windows.Forms.Panel
    Friend WithEvents pnl2 As System.Windows.Forms.Panel
    Friend WithEvents lblDownloading As System.Windows.Forms.Label
    Friend WithEvents lblDownloadSize As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdDownloadUpdate As System.Windows.Forms.Button
    Friend WithEvents pnl3 As System.Windows.Forms.Panel
    Friend WithEvents cmdRunProgramUpdateNow As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblLastUpdated As System.Windows.Forms.Label
    Friend WithEvents lblLastCheck As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblProgVersion As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblLastCheckStatus As System.Windows.Forms.Label
    Friend WithEvents lblProgStatus As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ckUpdateProgram As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentProgramVersion As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCurrentCheck As System.Windows.Forms.Label
    Friend WithEvents dtpWarnAgain As System.Windows.Forms.DateTimePicker
    Friend WithEvents ckDontAsk As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblCurrentStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pnlReleaseNotes As System.Windows.Forms.Panel
    Friend WithEvents txtReleaseNotes As System.Windows.Forms.TextBox
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents lblReleaseNotes As System.Windows.Forms.Label
    Friend WithEvents lsvFilesToDownload As System.Windows.Forms.ListView
    Friend WithEvents colFileTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFileSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFileDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblDataUpdates As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdRunDataUpdates As System.Windows.Forms.Button
    Friend WithEvents gbProgUpdates As System.Windows.Forms.GroupBox
    Friend WithEvents gbDataUpdates As System.Windows.Forms.GroupBox
    Friend WithEvents pnlUpdateDB As System.Windows.Forms.Panel
    Friend WithEvents prgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lstStatus As System.Windows.Forms.ListBox
End Class
