<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSchedule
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
        Me.components = New System.ComponentModel.Container()
        Dim DailyPrintStyle1 As DevExpress.XtraScheduler.Printing.DailyPrintStyle = New DevExpress.XtraScheduler.Printing.DailyPrintStyle()
        Dim WeeklyPrintStyle1 As DevExpress.XtraScheduler.Printing.WeeklyPrintStyle = New DevExpress.XtraScheduler.Printing.WeeklyPrintStyle()
        Dim MonthlyPrintStyle1 As DevExpress.XtraScheduler.Printing.MonthlyPrintStyle = New DevExpress.XtraScheduler.Printing.MonthlyPrintStyle()
        Dim TriFoldPrintStyle1 As DevExpress.XtraScheduler.Printing.TriFoldPrintStyle = New DevExpress.XtraScheduler.Printing.TriFoldPrintStyle()
        Dim CalendarDetailsPrintStyle1 As DevExpress.XtraScheduler.Printing.CalendarDetailsPrintStyle = New DevExpress.XtraScheduler.Printing.CalendarDetailsPrintStyle()
        Dim MemoPrintStyle1 As DevExpress.XtraScheduler.Printing.MemoPrintStyle = New DevExpress.XtraScheduler.Printing.MemoPrintStyle()
        Dim TimeRuler1 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler()
        Dim TimeRuler2 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler()
        Me.toolBarViews = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmdRefresh = New System.Windows.Forms.ToolStripButton()
        Me.cboGroupBy = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cboViewBy = New System.Windows.Forms.ToolStripComboBox()
        Me.cboViewResources = New System.Windows.Forms.ToolStripLabel()
        Me.cboShowResources = New System.Windows.Forms.ToolStripComboBox()
        Me.SplitCalendarAndDate = New System.Windows.Forms.SplitContainer()
        Me.scheduleMain = New DevExpress.XtraScheduler.SchedulerControl()
        Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.DateNavigator1 = New DevExpress.XtraScheduler.DateNavigator()
        Me.gridApptsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOpenPatient = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditAppt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCompleteAppt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCheckEligibility = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.tmrGo = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tbrBottom = New System.Windows.Forms.ToolStrip()
        Me.cmdPrint = New System.Windows.Forms.ToolStripSplitButton()
        Me.mnuPrintSuperbills = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintSchedule = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolBarViews.SuspendLayout()
        CType(Me.SplitCalendarAndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCalendarAndDate.Panel1.SuspendLayout()
        Me.SplitCalendarAndDate.Panel2.SuspendLayout()
        Me.SplitCalendarAndDate.SuspendLayout()
        CType(Me.scheduleMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateNavigator1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gridApptsContextMenu.SuspendLayout()
        Me.tbrBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolBarViews
        '
        Me.toolBarViews.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.cmdRefresh, Me.cboGroupBy, Me.ToolStripLabel2, Me.cboViewBy, Me.cboViewResources, Me.cboShowResources})
        Me.toolBarViews.Location = New System.Drawing.Point(0, 0)
        Me.toolBarViews.Name = "toolBarViews"
        Me.toolBarViews.Size = New System.Drawing.Size(960, 25)
        Me.toolBarViews.TabIndex = 4
        Me.toolBarViews.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(35, 22)
        Me.ToolStripLabel1.Text = "View:"
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdRefresh.Image = My.Resources.Resources.refresh16
        Me.cmdRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(23, 22)
        Me.cmdRefresh.Text = "ToolStripButton1"
        Me.cmdRefresh.ToolTipText = "Refresh Schedule"
        '
        'cboGroupBy
        '
        Me.cboGroupBy.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cboGroupBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGroupBy.Items.AddRange(New Object() {"None", "Date", "Resource"})
        Me.cboGroupBy.Name = "cboGroupBy"
        Me.cboGroupBy.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(56, 22)
        Me.ToolStripLabel2.Text = "Group By"
        '
        'cboViewBy
        '
        Me.cboViewBy.Items.AddRange(New Object() {"Day View", "Week View", "Work Week", "Month", "Work Month"})
        Me.cboViewBy.Name = "cboViewBy"
        Me.cboViewBy.Size = New System.Drawing.Size(121, 25)
        '
        'cboViewResources
        '
        Me.cboViewResources.Name = "cboViewResources"
        Me.cboViewResources.Size = New System.Drawing.Size(88, 22)
        Me.cboViewResources.Text = "View Resources"
        '
        'cboShowResources
        '
        Me.cboShowResources.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShowResources.Items.AddRange(New Object() {"All Resources"})
        Me.cboShowResources.Name = "cboShowResources"
        Me.cboShowResources.Size = New System.Drawing.Size(200, 25)
        '
        'SplitCalendarAndDate
        '
        Me.SplitCalendarAndDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCalendarAndDate.Location = New System.Drawing.Point(0, 25)
        Me.SplitCalendarAndDate.Name = "SplitCalendarAndDate"
        '
        'SplitCalendarAndDate.Panel1
        '
        Me.SplitCalendarAndDate.Panel1.Controls.Add(Me.scheduleMain)
        '
        'SplitCalendarAndDate.Panel2
        '
        Me.SplitCalendarAndDate.Panel2.Controls.Add(Me.DateNavigator1)
        Me.SplitCalendarAndDate.Size = New System.Drawing.Size(960, 582)
        Me.SplitCalendarAndDate.SplitterDistance = 753
        Me.SplitCalendarAndDate.TabIndex = 5
        '
        'scheduleMain
        '
        Me.scheduleMain.ContextMenuStrip = Me.gridApptsContextMenu
        Me.scheduleMain.DataStorage = Me.SchedulerStorage1
        Me.scheduleMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scheduleMain.Location = New System.Drawing.Point(0, 0)
        Me.scheduleMain.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.scheduleMain.Name = "scheduleMain"
        Me.scheduleMain.OptionsBehavior.ShowRemindersForm = False
        Me.scheduleMain.OptionsCustomization.AllowAppointmentCreate = DevExpress.XtraScheduler.UsedAppointmentType.Custom
        Me.scheduleMain.OptionsPrint.PrintPreviewFormKind = DevExpress.XtraScheduler.Printing.PrintPreviewFormKind.Standard
        DailyPrintStyle1.CalendarHeaderVisible = False
        Me.scheduleMain.PrintStyles.Add(DailyPrintStyle1)
        Me.scheduleMain.PrintStyles.Add(WeeklyPrintStyle1)
        Me.scheduleMain.PrintStyles.Add(MonthlyPrintStyle1)
        Me.scheduleMain.PrintStyles.Add(TriFoldPrintStyle1)
        Me.scheduleMain.PrintStyles.Add(CalendarDetailsPrintStyle1)
        Me.scheduleMain.PrintStyles.Add(MemoPrintStyle1)
        Me.scheduleMain.Size = New System.Drawing.Size(753, 582)
        Me.scheduleMain.Start = New Date(2012, 4, 22, 0, 0, 0, 0)
        Me.scheduleMain.TabIndex = 0
        Me.scheduleMain.Text = "Appointment Schedule"
        Me.scheduleMain.Views.AgendaView.Enabled = False
        Me.scheduleMain.Views.DayView.TimeRulers.Add(TimeRuler1)
        Me.scheduleMain.Views.DayView.TimeScale = System.TimeSpan.Parse("00:15:00")
        Me.scheduleMain.Views.DayView.TimeSlots.Add(New DevExpress.XtraScheduler.TimeSlot(System.TimeSpan.Parse("01:00:00"), "60 Minutes", "6&0 Minutes"))
        Me.scheduleMain.Views.DayView.TimeSlots.Add(New DevExpress.XtraScheduler.TimeSlot(System.TimeSpan.Parse("00:45:00"), "45 Minutes"))
        Me.scheduleMain.Views.DayView.TimeSlots.Add(New DevExpress.XtraScheduler.TimeSlot(System.TimeSpan.Parse("00:30:00"), "30 Minutes", "&30 Minutes"))
        Me.scheduleMain.Views.DayView.TimeSlots.Add(New DevExpress.XtraScheduler.TimeSlot(System.TimeSpan.Parse("00:20:00"), "20 Minutes", "&20 Minutes"))
        Me.scheduleMain.Views.DayView.TimeSlots.Add(New DevExpress.XtraScheduler.TimeSlot(System.TimeSpan.Parse("00:15:00"), "15 Minutes", "&15 Minutes"))
        Me.scheduleMain.Views.DayView.TimeSlots.Add(New DevExpress.XtraScheduler.TimeSlot(System.TimeSpan.Parse("00:10:00"), "10 Minutes", "10 &Minutes"))
        Me.scheduleMain.Views.DayView.TimeSlots.Add(New DevExpress.XtraScheduler.TimeSlot(System.TimeSpan.Parse("00:05:00"), "5 Minutes", "&5 Minutes"))
        Me.scheduleMain.Views.DayView.VisibleTime = New DevExpress.XtraScheduler.TimeOfDayInterval(System.TimeSpan.Parse("07:00:00"), System.TimeSpan.Parse("20:00:00"))
        Me.scheduleMain.Views.DayView.WorkTime = New DevExpress.XtraScheduler.WorkTimeInterval(System.TimeSpan.Parse("06:00:00"), System.TimeSpan.Parse("18:00:00"))
        Me.scheduleMain.Views.FullWeekView.Enabled = True
        Me.scheduleMain.Views.GanttView.Enabled = False
        Me.scheduleMain.Views.TimelineView.Enabled = False
        Me.scheduleMain.Views.WorkWeekView.TimeRulers.Add(TimeRuler2)
        Me.scheduleMain.Views.WorkWeekView.VisibleTime = New DevExpress.XtraScheduler.TimeOfDayInterval(System.TimeSpan.Parse("06:00:00"), System.TimeSpan.Parse("20:00:00"))
        Me.scheduleMain.Views.WorkWeekView.WorkTime = New DevExpress.XtraScheduler.WorkTimeInterval(System.TimeSpan.Parse("06:00:00"), System.TimeSpan.Parse("18:00:00"))
        Me.scheduleMain.Views.YearView.UseOptimizedScrolling = False
        '
        'SchedulerStorage1
        '
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Repeating_ID", "Repeating_ID", DevExpress.XtraScheduler.FieldValueType.Integer))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Resources", "Resources", DevExpress.XtraScheduler.FieldValueType.String))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Appt_Duration", "Appt_Duration", DevExpress.XtraScheduler.FieldValueType.String))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Reminder_Info", "Reminder_Info", DevExpress.XtraScheduler.FieldValueType.String))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Appt_Contact", "Appt_Contact", DevExpress.XtraScheduler.FieldValueType.String))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Mobile_Phone", "Mobile_Phone", DevExpress.XtraScheduler.FieldValueType.String))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Work_Phone", "Work_Phone", DevExpress.XtraScheduler.FieldValueType.String))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Work_Extension", "Work_Extension", DevExpress.XtraScheduler.FieldValueType.String))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Alarm", "Alarm", DevExpress.XtraScheduler.FieldValueType.Integer))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Note", "Note", DevExpress.XtraScheduler.FieldValueType.String))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Attachment", "Attachment", DevExpress.XtraScheduler.FieldValueType.String))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Created_By", "Created_By", DevExpress.XtraScheduler.FieldValueType.String))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Modified_By", "Modified_By", DevExpress.XtraScheduler.FieldValueType.String))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Modified_On", "Modified_On", DevExpress.XtraScheduler.FieldValueType.DateTime))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Created_On", "Created_On", DevExpress.XtraScheduler.FieldValueType.DateTime))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Private", "Private", DevExpress.XtraScheduler.FieldValueType.Integer))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("APPT_COLOR", "APPT_COLOR", DevExpress.XtraScheduler.FieldValueType.String))
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("ELIGIBILITY_FLAG", "ELIGIBILITY_FLAG", DevExpress.XtraScheduler.FieldValueType.Integer))
        Me.SchedulerStorage1.Appointments.Labels.Add(System.Drawing.SystemColors.Window, "None", "&None")
        Me.SchedulerStorage1.Appointments.Labels.Add(System.Drawing.Color.AliceBlue, "Support Call", "Support &Call")
        Me.SchedulerStorage1.Appointments.Labels.Add(System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(255, Byte), Integer)), "Installation", "&Installation")
        Me.SchedulerStorage1.Appointments.Labels.Add(System.Drawing.Color.MistyRose, "Training", "Training")
        Me.SchedulerStorage1.Appointments.Labels.Add(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(190, Byte), Integer)), "Important Client", "&Important Client")
        Me.SchedulerStorage1.Appointments.Labels.Add(System.Drawing.Color.Silver, "Meeting", "&Meeting")
        Me.SchedulerStorage1.Appointments.Labels.Add(System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(255, Byte), Integer)), "Travel", "&Travel")
        Me.SchedulerStorage1.Appointments.Labels.Add(System.Drawing.Color.Violet, "Sales Related", "&Sales Related")
        Me.SchedulerStorage1.Appointments.Labels.Add(System.Drawing.Color.MidnightBlue, "Development Time", "Development Time")
        Me.SchedulerStorage1.Appointments.Labels.Add(System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(233, Byte), Integer)), "Birthday", "&Birthday")
        Me.SchedulerStorage1.Appointments.Labels.Add(System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(156, Byte), Integer)), "Personal Time", "&Personal")
        Me.SchedulerStorage1.Appointments.Labels.Add(System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(199, Byte), Integer)), "Vacation Time", "&Vacation")
        Me.SchedulerStorage1.Appointments.Mappings.AllDay = "Waitlist"
        Me.SchedulerStorage1.Appointments.Mappings.AppointmentId = "UID"
        Me.SchedulerStorage1.Appointments.Mappings.Description = "NOTE"
        Me.SchedulerStorage1.Appointments.Mappings.End = "APPT_END"
        Me.SchedulerStorage1.Appointments.Mappings.Label = "APPT_TYPE"
        Me.SchedulerStorage1.Appointments.Mappings.RecurrenceInfo = "Recurrance_Info"
        Me.SchedulerStorage1.Appointments.Mappings.ReminderInfo = "Reminder_XML"
        Me.SchedulerStorage1.Appointments.Mappings.ResourceId = "Resources_XML"
        Me.SchedulerStorage1.Appointments.Mappings.Start = "APPT_START"
        Me.SchedulerStorage1.Appointments.Mappings.Status = "Status"
        Me.SchedulerStorage1.Appointments.Mappings.Subject = "APPT_FOR"
        Me.SchedulerStorage1.Appointments.ResourceSharing = True
        Me.SchedulerStorage1.Appointments.Statuses.Add(DevExpress.XtraScheduler.AppointmentStatusType.Free, "Free", "&Free", System.Drawing.Color.White)
        Me.SchedulerStorage1.Appointments.Statuses.Add(DevExpress.XtraScheduler.AppointmentStatusType.Tentative, "Tentative", "&Tentative", System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(226, Byte), Integer)))
        Me.SchedulerStorage1.Appointments.Statuses.Add(DevExpress.XtraScheduler.AppointmentStatusType.Busy, "Busy", "&Busy", System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(226, Byte), Integer)))
        Me.SchedulerStorage1.Appointments.Statuses.Add(DevExpress.XtraScheduler.AppointmentStatusType.OutOfOffice, "Out Of Office", "&Out Of Office", System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(83, Byte), Integer)))
        Me.SchedulerStorage1.Appointments.Statuses.Add(DevExpress.XtraScheduler.AppointmentStatusType.Custom, "Complete", "&Complete", System.Drawing.Color.Yellow)
        Me.SchedulerStorage1.EnableReminders = False
        Me.SchedulerStorage1.EnableTimeZones = False
        Me.SchedulerStorage1.Resources.DataSource = Me.DateNavigator1.CalendarTimeProperties.ContextButtons
        Me.SchedulerStorage1.Resources.Mappings.Caption = "Resource_Name"
        Me.SchedulerStorage1.Resources.Mappings.Color = "Color"
        Me.SchedulerStorage1.Resources.Mappings.Id = "UID"
        Me.SchedulerStorage1.Resources.Mappings.Image = "Image"
        Me.SchedulerStorage1.Resources.Mappings.ParentId = "ParentID"
        Me.SchedulerStorage1.TimeZoneId = "Pacific Standard Time"
        '
        'DateNavigator1
        '
        Me.DateNavigator1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateNavigator1.DateTime = New Date(2012, 4, 22, 0, 0, 0, 0)
        Me.DateNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateNavigator1.EditValue = New Date(2012, 4, 22, 0, 0, 0, 0)
        Me.DateNavigator1.FirstDayOfWeek = System.DayOfWeek.Sunday
        Me.DateNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.DateNavigator1.Name = "DateNavigator1"
        Me.DateNavigator1.SchedulerControl = Me.scheduleMain
        Me.DateNavigator1.Size = New System.Drawing.Size(203, 582)
        Me.DateNavigator1.TabIndex = 1
        '
        'gridApptsContextMenu
        '
        Me.gridApptsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenPatient, Me.mnuEditAppt, Me.mnuCompleteAppt, Me.mnuCheckEligibility})
        Me.gridApptsContextMenu.Name = "gridApptsContextMenu"
        Me.gridApptsContextMenu.Size = New System.Drawing.Size(201, 92)
        '
        'mnuOpenPatient
        '
        Me.mnuOpenPatient.Name = "mnuOpenPatient"
        Me.mnuOpenPatient.Size = New System.Drawing.Size(200, 22)
        Me.mnuOpenPatient.Text = "Open Patient"
        '
        'mnuEditAppt
        '
        Me.mnuEditAppt.Name = "mnuEditAppt"
        Me.mnuEditAppt.Size = New System.Drawing.Size(200, 22)
        Me.mnuEditAppt.Text = "Edit Appointment"
        '
        'mnuCompleteAppt
        '
        Me.mnuCompleteAppt.Name = "mnuCompleteAppt"
        Me.mnuCompleteAppt.Size = New System.Drawing.Size(200, 22)
        Me.mnuCompleteAppt.Text = "Complete Appointment"
        '
        'mnuCheckEligibility
        '
        Me.mnuCheckEligibility.Name = "mnuCheckEligibility"
        Me.mnuCheckEligibility.Size = New System.Drawing.Size(200, 22)
        Me.mnuCheckEligibility.Text = "Check Eligibility"
        '
        'tmrRefresh
        '
        Me.tmrRefresh.Interval = 300000
        '
        'tmrGo
        '
        Me.tmrGo.Interval = 5
        '
        'tbrBottom
        '
        Me.tbrBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbrBottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPrint})
        Me.tbrBottom.Location = New System.Drawing.Point(0, 607)
        Me.tbrBottom.Name = "tbrBottom"
        Me.tbrBottom.Size = New System.Drawing.Size(960, 25)
        Me.tbrBottom.TabIndex = 6
        Me.tbrBottom.Text = "ToolStrip1"
        '
        'cmdPrint
        '
        Me.cmdPrint.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintSuperbills, Me.mnuPrintSchedule})
        Me.cmdPrint.Image = My.Resources.Resources.printer
        Me.cmdPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(64, 22)
        Me.cmdPrint.Text = "Print"
        '
        'mnuPrintSuperbills
        '
        Me.mnuPrintSuperbills.Name = "mnuPrintSuperbills"
        Me.mnuPrintSuperbills.Size = New System.Drawing.Size(180, 22)
        Me.mnuPrintSuperbills.Text = "Superbills"
        '
        'mnuPrintSchedule
        '
        Me.mnuPrintSchedule.Name = "mnuPrintSchedule"
        Me.mnuPrintSchedule.Size = New System.Drawing.Size(180, 22)
        Me.mnuPrintSchedule.Text = "Schedule"
        '
        'frmSchedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 632)
        Me.Controls.Add(Me.SplitCalendarAndDate)
        Me.Controls.Add(Me.tbrBottom)
        Me.Controls.Add(Me.toolBarViews)
        Me.KeyPreview = True
        Me.Name = "frmSchedule"
        Me.Text = "Schedule"
        Me.toolBarViews.ResumeLayout(False)
        Me.toolBarViews.PerformLayout()
        Me.SplitCalendarAndDate.Panel1.ResumeLayout(False)
        Me.SplitCalendarAndDate.Panel2.ResumeLayout(False)
        CType(Me.SplitCalendarAndDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCalendarAndDate.ResumeLayout(False)
        CType(Me.scheduleMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateNavigator1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gridApptsContextMenu.ResumeLayout(False)
        Me.tbrBottom.ResumeLayout(False)
        Me.tbrBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolBarViews As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmdRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents cboGroupBy As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents SplitCalendarAndDate As System.Windows.Forms.SplitContainer
    Friend WithEvents scheduleMain As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents DateNavigator1 As DevExpress.XtraScheduler.DateNavigator
    Friend WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage
    Friend WithEvents gridApptsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuOpenPatient As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditAppt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCompleteAppt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrRefresh As System.Windows.Forms.Timer
    Friend WithEvents tmrGo As System.Windows.Forms.Timer
    Friend WithEvents cboViewBy As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cboViewResources As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboShowResources As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents mnuCheckEligibility As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrBottom As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents mnuPrintSuperbills As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintSchedule As System.Windows.Forms.ToolStripMenuItem
End Class
