-- PHX_TEMPLATE: the practice database every new practice is restored from; seed backup PHX_TEMPLATE.bak.
/****** Object:  Table [dbo].[ACCTTYPE]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[ACCTTYPE](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[QCODE] [nvarchar](255) NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
 CONSTRAINT [PK_ACCTTYPE_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[ADDRESS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[ADDRESS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[QCODE] [nvarchar](255) NULL,
	[ADDRESS1] [nvarchar](255) NULL,
	[ADDRESS2] [nvarchar](255) NULL,
	[ADDRESS_TYPE] [nvarchar](255) NULL,
	[CITY] [nvarchar](255) NULL,
	[EXT] [nvarchar](255) NULL,
	[FAX] [nvarchar](255) NULL,
	[FIRST_NAME] [nvarchar](255) NULL,
	[FULL_NAME] [nvarchar](255) NULL,
	[HOME_EMAIL] [nvarchar](255) NULL,
	[ID1] [nvarchar](255) NULL,
	[ID2] [nvarchar](255) NULL,
	[INACTIVE] [int] NULL,
	[LAST_NAME] [nvarchar](255) NULL,
	[MIDDLE] [nvarchar](255) NULL,
	[MOBILE] [nvarchar](255) NULL,
	[NPI] [nvarchar](255) NULL,
	[PHONE] [nvarchar](255) NULL,
	[QUALIFIER1] [nvarchar](255) NULL,
	[QUALIFIER2] [nvarchar](255) NULL,
	[STATE] [nvarchar](255) NULL,
	[TAXONOMY] [nvarchar](255) NULL,
	[WORK_EMAIL] [nvarchar](255) NULL,
	[ZIP] [nvarchar](255) NULL,
 CONSTRAINT [PK_ADDRESS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[ANSI_CODES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[ANSI_CODES](
	[DEFINITION] [nvarchar](max) NULL,
	[DISPLAY_ORDER] [int] NULL,
	[ELEMENT] [nvarchar](255) NULL,
	[EXTENDED_VALUES] [nvarchar](max) NULL,
	[FILE_TYPE] [nvarchar](255) NULL,
	[SEGMENT] [nvarchar](255) NULL,
	[VALUE] [nvarchar](255) NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[ANSI_FILES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[ANSI_FILES](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[BATCHID] [int] NULL,
	[EDI_UID] [int] NULL,
	[FILE_DATE] [datetime] NULL,
	[FILE_DIRECTION] [int] NULL,
	[FILE_NAME] [nvarchar](255) NULL,
	[FILE_TEXT] [nvarchar](max) NULL,
	[FILE_TYPE] [nvarchar](255) NULL,
	[SENT_DATE] [datetime] NULL,
 CONSTRAINT [PK_ANSI_FILES_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[APPOINTMENTS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[APPOINTMENTS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[Alarm_Time] [datetime] NULL,
	[Reminder_Info] [nvarchar](255) NULL,
	[APPT_COLOR] [nvarchar](255) NULL,
	[APPT_END] [datetime] NULL,
	[APPT_FOR] [nvarchar](255) NULL,
	[APPT_START] [datetime] NULL,
	[APPT_TYPE] [nvarchar](255) NULL,
	[AUTHID] [nvarchar](255) NULL,
	[CASEID] [int] NULL,
	[CREATED_BY] [nvarchar](255) NULL,
	[CREATED_ON] [datetime] NULL,
	[DURATION] [int] NULL,
	[ELIGIBILITY_FLAG] [int] NULL,
	[EMAIL] [nvarchar](255) NULL,
	[HOME_PHONE] [nvarchar](255) NULL,
	[MOBILE] [nvarchar](255) NULL,
	[MODIFIED_BY] [nvarchar](255) NULL,
	[MODIFIED_ON] [datetime] NULL,
	[NOTE] [nvarchar](max) NULL,
	[PROCEDURE_CODE] [nvarchar](255) NULL,
	[PROVIDER] [int] NULL,
	[PTID] [int] NULL,
	[REPEATING_ID] [int] NULL,
	[RESOURCES] [nvarchar](255) NULL,
	[Resources_XML] [nvarchar](max) NULL,
	[STATUS] [int] NULL,
	[WAITLIST] [int] NULL,
	[WORK_EXT] [nvarchar](255) NULL,
	[WORK_PHONE] [nvarchar](255) NULL,
 CONSTRAINT [PK_APPOINTMENTS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[Appointment_Status]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[Appointment_Status](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
	[DisplayName] [nvarchar](255) NULL,
	[StatusColor] [nvarchar](50) NULL,
 CONSTRAINT [PK_Appointment_Status_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[APPOINTMENT_TYPES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[APPOINTMENT_TYPES](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[ApptColor] [nvarchar](255) NULL,
	[DISPLAYNAME] [nvarchar](255) NULL,
	[Duration] [int] NULL,
	[MenuCaption] [nvarchar](255) NULL,
 CONSTRAINT [PK_APPOINTMENT_TYPES_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[APPTS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[APPTS](
	[APPT_CHART] [nvarchar](255) NULL,
	[APPT_DATE] [datetime] NULL,
	[APPT_PROVIDER] [int] NULL,
	[APPT_REASON] [nvarchar](255) NULL,
	[APPT_TIME] [nvarchar](255) NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[AUDIT_TRAIL]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[AUDIT_TRAIL](
	[ACTION] [nvarchar](255) NULL,
	[CPU_NAME] [nvarchar](255) NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
	[LOCATION] [nvarchar](255) NULL,
	[NOTE] [nvarchar](max) NULL,
	[RECORD_ID] [nvarchar](255) NULL,
	[TABLE_NAME] [nvarchar](255) NULL,
	[TIMESTAMP] [datetime] NULL,
	[USER_CODE] [nvarchar](255) NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[AUTH]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[AUTH](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[ALLOWED] [int] NULL,
	[Allowed_Amount] [money] NULL,
	[AUTHNUM] [nvarchar](255) NULL,
	[INSTYPE] [nvarchar](255) NULL,
	[NOTE] [nvarchar](max) NULL,
	[USED] [int] NULL,
	[USED_AMOUNT] [money] NULL,
	[USED_APPT] [int] NULL,
	[USED_BILLS] [int] NULL,
 CONSTRAINT [PK_AUTH_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[AUTHS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[AUTHS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[ALLOWED] [int] NULL,
	[ALLOWED_AMOUNT] [money] NULL,
	[AUTHNUM] [nvarchar](255) NULL,
	[CASEID] [int] NULL,
	[EXPIRES] [datetime] NULL,
	[INSTYPE] [nvarchar](255) NULL,
	[NOTE] [nvarchar](max) NULL,
	[PATID] [int] NULL,
	[PTID] [int] NULL,
	[USED] [int] NULL,
	[USED_AMOUNT] [money] NULL,
	[USED_APPT] [int] NULL,
	[USED_BILLS] [int] NULL,
 CONSTRAINT [PK_AUTHS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[AUTOCOMPLETE]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[AUTOCOMPLETE](
	[EXPANDED_TEXT] [nvarchar](max) NULL,
	[SHORT_TEXT] [nvarchar](max) NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[Backup_Files]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[Backup_Files](
	[Backup_File_Name] [nvarchar](255) NULL,
	[Backup_Run] [int] NULL,
	[Backup_RunID] [int] NULL,
	[Backup_UID] [int] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[BACKUP_JOBS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[BACKUP_JOBS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[BackupFolder] [nvarchar](255) NULL,
	[BackupType] [nvarchar](255) NULL,
	[Description] [nvarchar](max) NULL,
	[Append] [int] NULL,
	[BackupFile1] [nvarchar](255) NULL,
	[BackupFile2] [nvarchar](255) NULL,
	[BackupFile3] [nvarchar](255) NULL,
	[BackupFile4] [nvarchar](255) NULL,
	[BackupFile5] [nvarchar](255) NULL,
	[BackupFile6] [nvarchar](255) NULL,
	[COMPRESS] [int] NULL,
	[CopyLocalFolder] [nvarchar](255) NULL,
	[CopyToAlternate] [int] NULL,
	[Databases] [nvarchar](255) NULL,
	[FTP] [int] NULL,
	[FTPAddress] [nvarchar](255) NULL,
	[FTPAlgorythm] [nvarchar](255) NULL,
	[FTPPassword] [nvarchar](255) NULL,
	[FTPPort] [nvarchar](255) NULL,
	[FTPType] [nvarchar](255) NULL,
	[FTPUploadPath] [nvarchar](255) NULL,
	[FTPUser] [nvarchar](255) NULL,
	[MultipleBackupFiles] [int] NULL,
	[Notify] [int] NULL,
	[NotifyEmails] [nvarchar](255) NULL,
	[NotifyEmailsOnError] [nvarchar](255) NULL,
	[NotifyOutboundPassword] [nvarchar](255) NULL,
	[NotifyOutboundServer] [nvarchar](255) NULL,
	[NotifyOutboundUser] [nvarchar](255) NULL,
	[NotifyPort] [nvarchar](255) NULL,
	[NotifySender] [nvarchar](255) NULL,
	[RemoteFolder] [nvarchar](255) NULL,
	[RemoveBackup] [int] NULL,
	[RemoveBackupCopyCount] [nvarchar](255) NULL,
	[RemoveBackupDayCount] [nvarchar](255) NULL,
	[RemoveBackupOpt] [nvarchar](255) NULL,
	[RenameZip] [int] NULL,
	[ZipEncrypt] [int] NULL,
	[ZipName1] [nvarchar](255) NULL,
	[ZipName2] [nvarchar](255) NULL,
	[ZipName3] [nvarchar](255) NULL,
	[ZipName4] [nvarchar](255) NULL,
	[ZipName5] [nvarchar](255) NULL,
	[ZipName6] [nvarchar](255) NULL,
	[ZipPassword] [nvarchar](255) NULL,
	[ZipRemove] [int] NULL,
	[Schedule] [int] NULL,
	[TaskCPU] [nvarchar](255) NULL,
	[Login] [int] NULL,
	[UserName] [nvarchar](255) NULL,
	[Password] [nvarchar](255) NULL,
	[TaskStart] [nvarchar](255) NULL,
	[TaskStartTime] [nvarchar](255) NULL,
	[TaskEnd] [nvarchar](255) NULL,
	[Occurance] [int] NULL,
	[DailyOpt] [int] NULL,
	[DailyDays] [int] NULL,
	[WeeklyWeeks] [int] NULL,
	[WeeklyWeekdays] [nvarchar](255) NULL,
	[MonthlyOpt] [int] NULL,
	[MonthlyMonths] [nvarchar](255) NULL,
	[MonthlyDays] [nvarchar](255) NULL,
	[MonthlyWeekNumbers] [nvarchar](255) NULL,
	[MonthlyWeekDays] [nvarchar](255) NULL,
	[CompressMulti] [int] NULL,
	[ZipAppend] [int] NULL,
	[NotifySubject] [nvarchar](255) NULL,
	[RemoveAlternate] [int] NULL,
	[RemoveAlternateOpt] [int] NULL,
	[RemoveAlternateCopyCount] [int] NULL,
	[RemoveAlternateDayCount] [int] NULL,
 CONSTRAINT [PK_BACKUP_JOBS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[Backup_Logs]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[Backup_Logs](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[Backup_UID] [int] NULL,
	[Backup_Run_Date] [datetime] NULL,
	[Backup_Run_CPU] [nvarchar](255) NULL,
	[Backup_Run_Method] [nvarchar](255) NULL,
	[Backup_Log] [nvarchar](max) NULL,
	[Error_Log] [nvarchar](max) NULL,
 CONSTRAINT [PK_Backup_Logs_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[BILLING_DETAIL]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[BILLING_DETAIL](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[BILLING] [int] NULL,
	[ITEM_ORDER] [int] NULL,
	[ERA_UID] [int] NULL,
	[CLOSED_ON] [datetime] NULL,
	[Adjustments] [money] NULL,
	[Amount] [money] NULL,
	[Anesthesia_Minutes] [decimal](18, 4) NULL,
	[Balance] [money] NULL,
	[Billing_Created_Date] [datetime] NULL,
	[Charge_Patient_Only] [int] NULL,
	[Chart] [nvarchar](255) NULL,
	[Check_Number] [nvarchar](255) NULL,
	[CLOSED_BY] [nvarchar](255) NULL,
	[CPT] [nvarchar](255) NULL,
	[CPT_Description] [nvarchar](255) NULL,
	[CPT_UB04] [nvarchar](255) NULL,
	[DOS_From] [datetime] NULL,
	[DOS_To] [datetime] NULL,
	[DXPointers] [nvarchar](255) NULL,
	[Entered_By] [nvarchar](255) NULL,
	[Entered_On] [datetime] NULL,
	[Expected] [money] NULL,
	[Extended] [money] NULL,
	[Include_On_CMS] [int] NULL,
	[Include_On_UB04] [int] NULL,
	[Insurance_Payments] [money] NULL,
	[M1] [nvarchar](255) NULL,
	[M2] [nvarchar](255) NULL,
	[M3] [nvarchar](255) NULL,
	[M4] [nvarchar](255) NULL,
	[NDC_Batch_Number] [nvarchar](255) NULL,
	[NDC_Code] [nvarchar](255) NULL,
	[NDC_Prescription_Type] [nvarchar](255) NULL,
	[NDC_Rx_Date] [datetime] NULL,
	[NDC_Rx_Number] [nvarchar](255) NULL,
	[NDC_Units] [decimal](18, 4) NULL,
	[NDC_Unit_Price] [money] NULL,
	[NDC_Unit_Type] [nvarchar](255) NULL,
	[NOTE] [nvarchar](max) NULL,
	[Patient_Payments] [money] NULL,
	[Patient_Portion] [money] NULL,
	[Payment_Method] [nvarchar](255) NULL,
	[PAY_TYPE] [nvarchar](255) NULL,
	[POS] [nvarchar](255) NULL,
	[Print_Note_Claim] [int] NULL,
	[Print_Note_Statement] [int] NULL,
	[PROVIDER] [int] NULL,
	[PTID] [int] NULL,
	[Reason_Code] [nvarchar](255) NULL,
	[Revenue_Code] [nvarchar](255) NULL,
	[RVU] [money] NULL,
	[System_Date] [datetime] NULL,
	[Taxable] [int] NULL,
	[TRANSACTION_CODE] [nvarchar](255) NULL,
	[Units] [decimal](18, 4) NULL,
 CONSTRAINT [PK_BILLING_DETAIL_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[BILLING_HEADER]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[BILLING_HEADER](
	[BILLING] [int] IDENTITY(1,1) NOT NULL,
	[ACCIDENT_STATE] [nvarchar](255) NULL,
	[ACCIDENT_TYPE] [nvarchar](255) NULL,
	[ADJUSTMENTS] [money] NULL,
	[AGING1] [money] NULL,
	[AGING2] [money] NULL,
	[AGING3] [money] NULL,
	[AGING4] [money] NULL,
	[AGING5] [money] NULL,
	[ASSIGN_BENEFITS] [nvarchar](1) NULL,
	[ATTORNEY] [int] NULL,
	[BALANCE] [money] NULL,
	[BILL_PATIENT] [int] NULL,
	[BIRTH_WEIGHT] [nvarchar](255) NULL,
	[BIRTH_WEIGHT_UNITS] [nvarchar](255) NULL,
	[CASEID] [int] NULL,
	[CATEGORY1] [nvarchar](50) NULL,
	[CATEGORY2] [nvarchar](50) NULL,
	[CHARGES] [money] NULL,
	[CLAIM_TYPE] [nvarchar](255) NULL,
	[COPAY] [money] NULL,
	[CREATED] [datetime] NULL,
	[DATE_OF_SERVICE] [datetime] NULL,
	[DX1] [nvarchar](255) NULL,
	[DX10] [nvarchar](255) NULL,
	[DX11] [nvarchar](255) NULL,
	[DX12] [nvarchar](255) NULL,
	[DX2] [nvarchar](255) NULL,
	[DX3] [nvarchar](255) NULL,
	[DX4] [nvarchar](255) NULL,
	[DX5] [nvarchar](255) NULL,
	[DX6] [nvarchar](255) NULL,
	[DX7] [nvarchar](255) NULL,
	[DX8] [nvarchar](255) NULL,
	[DX9] [nvarchar](255) NULL,
	[EMPLOYER] [int] NULL,
	[EMPLOYMENT_STATUS] [nvarchar](255) NULL,
	[EPSDT] [nvarchar](255) NULL,
	[FACILITY] [int] NULL,
	[FAMILY_PLANNING] [int] NULL,
	[LOCATION] [int] NULL,
	[MONTHS_TREATED] [int] NULL,
	[OPERATING_PROVIDER] [int] NULL,
	[ORDERING_PROVIDER] [int] NULL,
	[PATIENT_BALANCE] [money] NULL,
	[PATIENT_PAYMENTS] [money] NULL,
	[POS] [nvarchar](255) NULL,
	[PRIAUTH] [nvarchar](255) NULL,
	[PRIGROUPNAME] [nvarchar](255) NULL,
	[PRIGRP] [nvarchar](255) NULL,
	[PRIINSCLAIM] [nvarchar](255) NULL,
	[PRIINSID] [nvarchar](255) NULL,
	[PRIMARY_BALANCE] [money] NULL,
	[PRIMARY_CARE_PROVIDER] [int] NULL,
	[PRIMARY_CCN] [nvarchar](255) NULL,
	[PRIMARY_PAYMENTS] [money] NULL,
	[PRIMARY_STATUS] [nvarchar](255) NULL,
	[PRI_ACCEPT_ASSIGNMENT] [int] NULL,
	[PRI_AUTO_BILL] [int] NULL,
	[PRI_EXP_DATE] [datetime] NULL,
	[PRI_FREQUENCY] [nvarchar](255) NULL,
	[PRI_INS] [int] NULL,
	[PRI_ISSUE_DATE] [datetime] NULL,
	[PRI_SUBSCRIBER_GUARANTOR] [int] NULL,
	[PRI_SUBSCRIBER_IS] [int] NULL,
	[PRI_SUBSCRIBER_PATIENT] [int] NULL,
	[PRI_SUBSCRIBER_RELATIONSHIP] [int] NULL,
	[PRI_TYPE] [nvarchar](255) NULL,
	[PROVIDER] [int] NULL,
	[PTID] [int] NULL,
	[PURCHASED_SVC_PROVIDER] [int] NULL,
	[REFERRING_PROVIDER] [int] NULL,
	[RELEASE_INFORMATION] [nvarchar](1) NULL,
	[RETURN_TO_WORK_TYPE] [nvarchar](255) NULL,
	[SECAUTH] [nvarchar](255) NULL,
	[SECGROUPNAME] [nvarchar](255) NULL,
	[SECGRP] [nvarchar](255) NULL,
	[SECINSCLAIM] [nvarchar](255) NULL,
	[SECINSID] [nvarchar](255) NULL,
	[SECONDARY_BALANCE] [money] NULL,
	[SECONDARY_CCN] [nvarchar](255) NULL,
	[SECONDARY_PAYMENTS] [money] NULL,
	[SECONDARY_STATUS] [nvarchar](255) NULL,
	[SEC_ACCEPT_ASSIGNMENT] [int] NULL,
	[SEC_AUTO_BILL] [int] NULL,
	[SEC_EXP_DATE] [datetime] NULL,
	[SEC_FREQUENCY] [nvarchar](255) NULL,
	[SEC_INS] [int] NULL,
	[SEC_ISSUE_DATE] [datetime] NULL,
	[SEC_MEDICARE_REASON] [nvarchar](255) NULL,
	[SEC_SUBSCRIBER_GUARANTOR] [int] NULL,
	[SEC_SUBSCRIBER_IS] [int] NULL,
	[SEC_SUBSCRIBER_PATIENT] [int] NULL,
	[SEC_SUBSCRIBER_RELATIONSHIP] [int] NULL,
	[SEC_TYPE] [nvarchar](255) NULL,
	[SPECIAL_PROGRAM_CODE] [nvarchar](255) NULL,
	[SPINAL_CONDITION_CODES] [nvarchar](255) NULL,
	[STUDENT_STATUS] [nvarchar](255) NULL,
	[SUPERVISING_PROVIDER] [int] NULL,
	[TERAUTH] [nvarchar](255) NULL,
	[TERGROUPNAME] [nvarchar](255) NULL,
	[TERGRP] [nvarchar](255) NULL,
	[TERINSCLAIM] [nvarchar](255) NULL,
	[TERINSID] [nvarchar](255) NULL,
	[TERTIARY_BALANCE] [money] NULL,
	[TERTIARY_CCN] [nvarchar](255) NULL,
	[TERTIARY_PAYMENTS] [money] NULL,
	[TERTIARY_STATUS] [nvarchar](255) NULL,
	[TER_ACCEPT_ASSIGNMENT] [int] NULL,
	[TER_AUTO_BILL] [int] NULL,
	[TER_EXP_DATE] [datetime] NULL,
	[TER_FREQUENCY] [nvarchar](255) NULL,
	[TER_INS] [int] NULL,
	[TER_ISSUE_DATE] [datetime] NULL,
	[TER_SUBSCRIBER_GUARANTOR] [int] NULL,
	[TER_SUBSCRIBER_IS] [int] NULL,
	[TER_SUBSCRIBER_PATIENT] [int] NULL,
	[TER_SUBSCRIBER_RELATIONSHIP] [int] NULL,
	[TER_TYPE] [nvarchar](255) NULL,
	[VISIT_ID] [nvarchar](255) NULL,
 CONSTRAINT [PK_BILLING_HEADER_20250101] PRIMARY KEY CLUSTERED ([BILLING] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[BILLING_HISTORY]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[BILLING_HISTORY](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[ACTIVITY] [nvarchar](255) NULL,
	[ANSI_UID] [int] NULL,
	[Batch_ID] [nvarchar](255) NULL,
	[BILLING] [int] NULL,
	[CLAIM_REFERENCE] [nvarchar](255) NULL,
	[DATE_TIME] [datetime] NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
	[DESTINATION] [nvarchar](255) NULL,
	[ERROR_CODE] [nvarchar](255) NULL,
	[FILE_REFERENCE] [nvarchar](255) NULL,
	[PATIENT_CASE] [int] NULL,
	[PAYER_POSITION] [nvarchar](255) NULL,
	[PAYER_UID] [int] NULL,
	[PTID] [int] NULL,
	[REPORT_REFERENCE] [nvarchar](255) NULL,
	[REPORT_UID] [int] NULL,
	[STATUS_CODE] [nvarchar](255) NULL,
	[TRACKING_NUMBER] [nvarchar](255) NULL,
	[USERNAME] [nvarchar](255) NULL,
	[WINDOWS_USER] [nvarchar](255) NULL,
	[WORKSTATION] [nvarchar](255) NULL,
 CONSTRAINT [PK_BILLING_HISTORY_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[BILLING_HISTORY_ACTIVITY]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[BILLING_HISTORY_ACTIVITY](
	[DESCRIPTION] [nvarchar](max) NULL,
	[QCODE] [nvarchar](255) NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[CASE_DX]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[CASE_DX](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[CASEID] [int] NULL,
	[CODE] [nvarchar](255) NULL,
	[EXPIRATION] [datetime] NULL,
	[ONSET] [datetime] NULL,
	[PTID] [int] NULL,
	[SORT_ORDER] [int] NULL,
 CONSTRAINT [PK_CASE_DX_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[CLAIM_DATES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[CLAIM_DATES](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[CASEUID] [int] NULL,
	[DATE_FROM] [datetime] NULL,
	[DATE_TO] [datetime] NULL,
	[DATE_TYPE] [nvarchar](255) NULL,
	[PTID] [int] NULL,
 CONSTRAINT [PK_CLAIM_DATES_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[CLAIM_DATES_XREF]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[CLAIM_DATES_XREF](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[BILLING] [int] NULL,
	[DATE_UID] [int] NULL,
 CONSTRAINT [PK_CLAIM_DATES_XREF_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[CLICKTEXT]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[CLICKTEXT](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[DISPLAY_TEXT] [nvarchar](max) NULL,
	[EXPANDED_TEXT] [nvarchar](max) NULL,
 CONSTRAINT [PK_CLICKTEXT_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[CMS_1500]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[CMS_1500](
	[UID] [int] IDENTITY(1,1) NOT NULL,
 CONSTRAINT [PK_CMS_1500_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[CUSTOM_FIELDS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[CUSTOM_FIELDS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[CAPTION] [nvarchar](255) NULL,
	[CONTROL_NAME] [nvarchar](255) NULL,
	[CONTROL_TYPE] [nvarchar](255) NULL,
	[DATATYPE] [nvarchar](255) NULL,
	[FIELD] [nvarchar](255) NULL,
	[FORM] [nvarchar](255) NULL,
	[ITEMS] [nvarchar](max) NULL,
	[LAYOUT_CONTROL_NAME] [nvarchar](255) NULL,
	[MAXLENGTH] [int] NULL,
	[TABLENAME] [nvarchar](255) NULL,
 CONSTRAINT [PK_CUSTOM_FIELDS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[CUSTOM_GRIDS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[CUSTOM_GRIDS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[AREA] [nvarchar](255) NULL,
	[LAYOUT] [varbinary](max) NULL,
	[SELECTION] [nvarchar](255) NULL,
 CONSTRAINT [PK_CUSTOM_GRIDS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[CUSTOM_UI]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[CUSTOM_UI](
	[DISPLAYORDER] [int] NULL,
	[LCGNAME] [nvarchar](255) NULL,
	[RECURSION_LEVEL] [int] NULL,
	[SCREEN] [nvarchar](255) NULL,
	[UINAME] [nvarchar](255) NULL,
	[Control_Height] [int] NULL,
	[Control_Name] [nvarchar](255) NULL,
	[Control_Type] [nvarchar](255) NULL,
	[Control_Width] [int] NULL,
	[HEIGHT] [int] NULL,
	[WIDTH] [int] NULL,
	[X] [int] NULL,
	[Y] [int] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[DIAGNOSIS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[DIAGNOSIS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[QCODE] [nvarchar](255) NULL,
	[CREATED_BY] [nvarchar](255) NULL,
	[CREATED_ON] [datetime] NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
	[EXPIRATION_DATE] [datetime] NULL,
	[EXPIRED] [int] NULL,
	[FIFTH_DIGIT_REQUIRED] [int] NULL,
	[ICD_CODE] [nvarchar](255) NULL,
	[MODIFIED_BY] [nvarchar](255) NULL,
	[MODIFIED_ON] [datetime] NULL,
	[MOD_REQUIRED] [int] NULL,
	[OFFICIAL_DESCRIPTION] [nvarchar](255) NULL,
	[START_DATE] [datetime] NULL,
 CONSTRAINT [PK_DIAGNOSIS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[EDI_DETAIL]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[EDI_DETAIL](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[ADDRESS] [nvarchar](255) NULL,
	[COMM_METHOD] [int] NULL,
	[COMPRESS] [nvarchar](255) NULL,
	[CONTACT_EMAIL] [nvarchar](255) NULL,
	[CONTACT_NAME] [nvarchar](255) NULL,
	[CONTACT_PHONE] [nvarchar](255) NULL,
	[EDI_UID] [int] NULL,
	[ENCRYPTION_PASSWORD] [nvarchar](255) NULL,
	[FILE_OPTIONS] [nvarchar](255) NULL,
	[FILE_PATH] [nvarchar](255) NULL,
	[FILE_TYPE] [nvarchar](255) NULL,
	[KEY_ALGORITHM] [nvarchar](255) NULL,
	[KEY_FILE] [nvarchar](255) NULL,
	[PASSWORD] [nvarchar](255) NULL,
	[PORT] [int] NULL,
	[RECEIVER_ID] [nvarchar](255) NULL,
	[RECEIVER_NAME] [nvarchar](255) NULL,
	[RENAME] [nvarchar](255) NULL,
	[SERVICE_ID] [nvarchar](255) NULL,
	[SUBMITTER_FIRST] [nvarchar](255) NULL,
	[SUBMITTER_ID] [nvarchar](255) NULL,
	[SUBMITTER_LAST] [nvarchar](255) NULL,
	[SUBMITTER_TYPE] [nvarchar](255) NULL,
	[TESTPROD] [nvarchar](255) NULL,
	[TOKEN] [nvarchar](255) NULL,
	[UPLOAD_PATH] [nvarchar](255) NULL,
	[USER_NAME] [nvarchar](255) NULL,
 CONSTRAINT [PK_EDI_DETAIL_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[EDI_DOWNLOAD_PATHS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[EDI_DOWNLOAD_PATHS](
	[DELETE_FILE] [int] NULL,
	[EDI_UID] [int] NULL,
	[FILE_TYPE] [nvarchar](255) NULL,
	[REMOTE_PATH] [nvarchar](255) NULL,
	[REMOTE_PATTERN] [nvarchar](255) NULL,
	[SEQUENCE] [int] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[EDI_HEADER]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[EDI_HEADER](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[QCODE] [nvarchar](255) NULL,
	[CX_NAME] [nvarchar](255) NULL,
	[PAYER_ID_SOURCE] [nvarchar](255) NULL,
 CONSTRAINT [PK_EDI_HEADER_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[ELIGIBILITY]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[ELIGIBILITY](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[BATCHID] [int] NULL,
	[CASEID] [int] NULL,
	[CHECKED_BY] [nvarchar](255) NULL,
	[CHECKED_ON] [datetime] NULL,
	[COINSURANCE] [nvarchar](255) NULL,
	[COINSURANCE_NW] [nvarchar](255) NULL,
	[COPAY] [money] NULL,
	[COPAY_NW] [nvarchar](255) NULL,
	[CO_INSURANCE] [nvarchar](255) NULL,
	[CO_PAY] [nvarchar](255) NULL,
	[DEDUCTIBLE] [nvarchar](255) NULL,
	[DEDUCTIBLE_LEFT] [nvarchar](255) NULL,
	[DEDUCTIBLE_LEFT_NW] [nvarchar](255) NULL,
	[DEDUCTIBLE_NW] [nvarchar](255) NULL,
	[DEPENDANT_ADDRESS1] [nvarchar](255) NULL,
	[DEPENDANT_ADDRESS2] [nvarchar](255) NULL,
	[DEPENDANT_CITY] [nvarchar](255) NULL,
	[DEPENDANT_DOB] [nvarchar](50) NULL,
	[DEPENDANT_FIRST] [nvarchar](255) NULL,
	[DEPENDANT_GENDER] [nvarchar](255) NULL,
	[DEPENDANT_LAST] [nvarchar](255) NULL,
	[DEPENDANT_MIDDLE] [nvarchar](255) NULL,
	[DEPENDANT_PLAN] [nvarchar](255) NULL,
	[DEPENDANT_RELATIONSHIP] [nvarchar](255) NULL,
	[DEPENDANT_STATE] [nvarchar](255) NULL,
	[DEPENDANT_ZIP] [nvarchar](255) NULL,
	[EFFECTIVE_DATE] [nvarchar](50) NULL,
	[ELIGIBLE] [nvarchar](255) NULL,
	[EXPIRATION_DATE] [nvarchar](50) NULL,
	[FILE_270] [nvarchar](max) NULL,
	[FILE_271] [nvarchar](max) NULL,
	[FILE_DATE] [nvarchar](50) NULL,
	[GROUP_ID] [nvarchar](255) NULL,
	[HMO] [nvarchar](255) NULL,
	[HOME_PLAN] [nvarchar](255) NULL,
	[HTML] [nvarchar](max) NULL,
	[INSURANCE_NAME] [nvarchar](255) NULL,
	[OUTSIDE_DEDUCTIBLE] [nvarchar](255) NULL,
	[PATIENT_DOB] [nvarchar](50) NULL,
	[PATIENT_FIRST] [nvarchar](255) NULL,
	[PATIENT_ID] [nvarchar](255) NULL,
	[PATIENT_LAST] [nvarchar](255) NULL,
	[PATIENT_MIDDLE] [nvarchar](255) NULL,
	[PAYER] [nvarchar](255) NULL,
	[PAYER_ADDRESS1] [nvarchar](255) NULL,
	[PAYER_ADDRESS2] [nvarchar](255) NULL,
	[PAYER_CITY] [nvarchar](255) NULL,
	[PAYER_ID] [nvarchar](255) NULL,
	[PAYER_PHONE] [nvarchar](255) NULL,
	[PAYER_STATE] [nvarchar](255) NULL,
	[PAYER_URL] [nvarchar](255) NULL,
	[PAYER_ZIP] [nvarchar](255) NULL,
	[PCP_ADDRESS1] [nvarchar](255) NULL,
	[PCP_ADDRESS2] [nvarchar](255) NULL,
	[PCP_CITY] [nvarchar](255) NULL,
	[PCP_FAX] [nvarchar](255) NULL,
	[PCP_FIRST] [nvarchar](255) NULL,
	[PCP_LAST] [nvarchar](255) NULL,
	[PCP_NPI] [nvarchar](255) NULL,
	[PCP_PHONE] [nvarchar](255) NULL,
	[PCP_STATE] [nvarchar](255) NULL,
	[PCP_ZIP] [nvarchar](255) NULL,
	[PLAN_NAME] [nvarchar](255) NULL,
	[PROVIDER_FIRST] [nvarchar](255) NULL,
	[PROVIDER_LAST] [nvarchar](255) NULL,
	[PROVIDER_NPI] [nvarchar](255) NULL,
	[PROVIDER_TYPE] [nvarchar](255) NULL,
	[PTID] [int] NULL,
	[REJECT_CODE] [nvarchar](255) NULL,
	[REJECT_FOLLOWUP] [nvarchar](255) NULL,
	[REJECT_REASON] [nvarchar](255) NULL,
	[RESPONSE_HTML] [nvarchar](max) NULL,
	[SUBSCRIBER_ADDRESS1] [nvarchar](255) NULL,
	[SUBSCRIBER_ADDRESS2] [nvarchar](255) NULL,
	[SUBSCRIBER_CITY] [nvarchar](255) NULL,
	[SUBSCRIBER_DOB] [nvarchar](50) NULL,
	[SUBSCRIBER_FIRST] [nvarchar](255) NULL,
	[SUBSCRIBER_GENDER] [nvarchar](255) NULL,
	[SUBSCRIBER_ID] [nvarchar](255) NULL,
	[SUBSCRIBER_LAST] [nvarchar](255) NULL,
	[SUBSCRIBER_MIDDLE] [nvarchar](255) NULL,
	[SUBSCRIBER_STATE] [nvarchar](255) NULL,
	[SUBSCRIBER_ZIP] [nvarchar](255) NULL,
	[TRN1] [nvarchar](255) NULL,
	[TRN2] [nvarchar](255) NULL,
	[TRN3] [nvarchar](255) NULL,
 CONSTRAINT [PK_ELIGIBILITY_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[ELIGIBILITY_DETAILS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[ELIGIBILITY_DETAILS](
	[AMOUNT] [money] NULL,
	[AUTH_REQUIRED] [nvarchar](1) NULL,
	[BENEFIT_CODE] [nvarchar](255) NULL,
	[BENEFIT_NAME] [nvarchar](255) NULL,
	[COVERAGE_CODE] [nvarchar](255) NULL,
	[COVERAGE_NAME] [nvarchar](255) NULL,
	[CPT] [nvarchar](255) NULL,
	[DX] [nvarchar](255) NULL,
	[HEADER_UID] [int] NULL,
	[INSURANCE_TYPE_CODE] [nvarchar](255) NULL,
	[INSURANCE_TYPE_NAME] [nvarchar](255) NULL,
	[IN_NETWORK] [nvarchar](1) NULL,
	[MODIFIER1] [nvarchar](255) NULL,
	[MODIFIER2] [nvarchar](255) NULL,
	[MODIFIER3] [nvarchar](255) NULL,
	[MODIFIER4] [nvarchar](255) NULL,
	[NOTES] [nvarchar](max) NULL,
	[PERCENTAGE] [decimal](18, 4) NULL,
	[PLAN_NAME] [nvarchar](255) NULL,
	[QUANTITY] [decimal](18, 4) NULL,
	[QUANTITY_NAME] [nvarchar](255) NULL,
	[QUANTITY_QUALIFIER] [nvarchar](255) NULL,
	[SECTION_ORDER] [int] NULL,
	[SERVICE_TYPE_CODE] [nvarchar](255) NULL,
	[SERVICE_TYPE_NAME] [nvarchar](255) NULL,
	[TIME_NAME] [nvarchar](255) NULL,
	[TIME_QUALIFIER] [nvarchar](255) NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[EOB_DATA]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[EOB_DATA](
	[PLB] [nvarchar](max) NULL,
	[CAS_CODE] [nvarchar](255) NULL,
	[CHECKNUM] [nvarchar](255) NULL,
	[CLM_REM] [nvarchar](255) NULL,
	[Allowed] [money] NULL,
	[Billed] [money] NULL,
	[CAS_AMT] [money] NULL,
	[CAS_DEF] [nvarchar](255) NULL,
	[CHK_AMT] [money] NULL,
	[CLMADJCD] [nvarchar](255) NULL,
	[CLM_ADJ] [money] NULL,
	[CLM_ALLOW] [money] NULL,
	[CLM_BILLED] [money] NULL,
	[CLM_COIN] [money] NULL,
	[CLM_DED] [money] NULL,
	[CLM_INT] [money] NULL,
	[CLM_PAID] [money] NULL,
	[CLM_PTPD] [money] NULL,
	[CLM_PTRESP] [money] NULL,
	[CLM_WO] [money] NULL,
	[Coins] [money] NULL,
	[CPT] [nvarchar](255) NULL,
	[DATE_EOB] [datetime] NULL,
	[DATE_PROC] [datetime] NULL,
	[Deduct] [money] NULL,
	[DetailAdj] [nvarchar](255) NULL,
	[DOS] [datetime] NULL,
	[INS_TYPE] [nvarchar](255) NULL,
	[PAT_CHART] [nvarchar](255) NULL,
	[PAT_HIC] [nvarchar](255) NULL,
	[PAT_ICN] [nvarchar](255) NULL,
	[PAT_NAME] [nvarchar](255) NULL,
	[PAYER] [nvarchar](255) NULL,
	[POS] [nvarchar](255) NULL,
	[PRACIDTYPE] [nvarchar](255) NULL,
	[PRAC_ADD] [nvarchar](255) NULL,
	[PRAC_CITY] [nvarchar](255) NULL,
	[PRAC_ID] [nvarchar](255) NULL,
	[PRAC_NAME] [nvarchar](255) NULL,
	[PRAC_STATE] [nvarchar](255) NULL,
	[PRAC_ZIP] [nvarchar](255) NULL,
	[PRVINSID] [nvarchar](255) NULL,
	[PRV_PAID] [money] NULL,
	[PtPaid] [money] NULL,
	[PYR_ADD] [nvarchar](255) NULL,
	[PYR_CITY] [nvarchar](255) NULL,
	[PYR_CONT] [nvarchar](255) NULL,
	[PYR_PHONE] [nvarchar](255) NULL,
	[PYR_STATE] [nvarchar](255) NULL,
	[PYR_ZIP] [nvarchar](255) NULL,
	[RENDPRVID] [nvarchar](255) NULL,
	[SBR_ID] [nvarchar](255) NULL,
	[SBR_NAME] [nvarchar](255) NULL,
	[UNITS] [decimal](18, 4) NULL,
	[Writeoff] [money] NULL,
	[XOVER] [nvarchar](255) NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[ERAS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[ERAS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[AMOUNT] [money] NULL,
	[CHECK_DATE] [datetime] NULL,
	[CHECK_NUMBER] [nvarchar](255) NULL,
	[ERA_TEXT] [nvarchar](max) NULL,
	[FILE_NAME] [nvarchar](255) NULL,
	[PAYEE] [nvarchar](255) NULL,
	[PAYEE_NPI] [nvarchar](255) NULL,
	[PAYER] [nvarchar](255) NULL,
	[PAYER_ID] [nvarchar](255) NULL,
	[PAY_TYPE] [nvarchar](255) NULL,
	[POSTED_BY] [nvarchar](255) NULL,
	[POSTED_ON] [datetime] NULL,
 CONSTRAINT [PK_ERAS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[ERA_DEFAULTS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[ERA_DEFAULTS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[PAYER_ID] [nvarchar](255) NULL,
	[ACB] [nvarchar](255) NULL,
	[ICB] [nvarchar](255) NULL,
	[Ignore_Chargebacks] [bit] NULL,
	[Mark_Secondary] [bit] NULL,
	[Note1] [nvarchar](255) NULL,
	[Note2] [nvarchar](255) NULL,
	[PIP] [nvarchar](255) NULL,
	[PPIP] [nvarchar](255) NULL,
	[PSIP] [nvarchar](255) NULL,
	[PTIP] [nvarchar](255) NULL,
	[SIP] [nvarchar](255) NULL,
	[TIP] [nvarchar](255) NULL,
	[WO1] [nvarchar](255) NULL,
	[WO2] [nvarchar](255) NULL,
 CONSTRAINT [PK_ERA_DEFAULTS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[ERA_DETAILS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[ERA_DETAILS](
	[ERA_UID] [int] NULL,
	[ROW_TYPE] [nvarchar](5) NULL,
	[SELECTED] [int] NULL,
	[BILLING] [int] NULL,
	[PTID] [int] NULL,
	[CHART] [nvarchar](255) NULL,
	[PRIMARY_CODE] [nvarchar](255) NULL,
	[SECONDARY_CODE] [nvarchar](255) NULL,
	[DOS] [datetime] NULL,
	[CPT] [nvarchar](255) NULL,
	[MODIFIERS] [nvarchar](255) NULL,
	[UNITS] [decimal](18, 4) NULL,
	[TRANSACTION_CODE] [nvarchar](255) NULL,
	[CHARGE] [money] NULL,
	[EXTENDED] [money] NULL,
	[AMOUNT] [money] NULL,
	[ADJ] [money] NULL,
	[BALANCE] [money] NULL,
	[HIDDEN_BALANCE] [money] NULL,
	[PRI_PAID] [money] NULL,
	[SEC_PAID] [money] NULL,
	[TER_PAID] [money] NULL,
	[PT_PAID] [money] NULL,
	[NOTE] [nvarchar](max) NULL,
	[PRINT_NOTE] [bit] NULL,
	[REASON] [nvarchar](255) NULL,
	[AR] [nvarchar](50) NULL,
	[BCC] [nvarchar](50) NULL,
	[CATEGORY1] [nvarchar](50) NULL,
	[CATEGORY2] [nvarchar](50) NULL,
	[PAYER_PRIORITY] [nvarchar](255) NULL,
	[CLAIM_XOVER] [nvarchar](255) NULL,
	[GROUP_BY] [nvarchar](max) NULL,
	[ITEM_ORDER] [int] NULL,
	[DETAIL_ID] [nvarchar](255) NULL,
	[REF_6R] [nvarchar](255) NULL,
	[RESULT] [nvarchar](255) NULL,
	[ERROR] [nvarchar](max) NULL,
	[CHECK_NUMBER] [nvarchar](255) NULL,
	[CHECK_DATE] [datetime] NULL,
	[PAY_TYPE] [nvarchar](50) NULL,
	[PAYER] [nvarchar](255) NULL,
	[PAYER_ID] [nvarchar](255) NULL,
	[PAYERID] [nvarchar](255) NULL,
	[PAYER_NAME] [nvarchar](255) NULL,
	[PAYER_ADDRESS] [nvarchar](255) NULL,
	[PAYER_ZIP] [nvarchar](255) NULL,
	[CLAIM_CHARGES] [money] NULL,
	[CLAIM_PAYMENTS] [money] NULL,
	[CLAIM_STATUS] [nvarchar](255) NULL,
	[CLAIM_CONTROL_NUMBER] [nvarchar](255) NULL,
	[CLP01] [nvarchar](255) NULL,
	[CLP02] [nvarchar](255) NULL,
	[PATIENT_FIRST] [nvarchar](255) NULL,
	[PATIENT_MIDDLE] [nvarchar](255) NULL,
	[PATIENT_LAST] [nvarchar](255) NULL,
	[SUBSCRIBER_ID] [nvarchar](255) NULL,
	[SUBSCRIBER_FIRST] [nvarchar](255) NULL,
	[SUBSCRIBER_MIDDLE] [nvarchar](255) NULL,
	[SUBSCRIBER_LAST] [nvarchar](255) NULL,
	[UID] [int] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[ERA_POST_HISTORY]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[ERA_POST_HISTORY](
	[Adjustment_Amount] [money] NULL,
	[Adjustment_Count] [int] NULL,
	[Check_Amount] [money] NULL,
	[Check_Date] [datetime] NULL,
	[Check_Number] [nvarchar](255) NULL,
	[ERA_UID] [int] NULL,
	[Error_Count] [int] NULL,
	[Note_Characters] [nvarchar](255) NULL,
	[Note_Count] [int] NULL,
	[Payer_Name] [nvarchar](255) NULL,
	[Payment_Amount] [money] NULL,
	[Payment_Count] [int] NULL,
	[PAY_TYPE] [nvarchar](255) NULL,
	[Posted_By] [nvarchar](255) NULL,
	[Posted_On] [datetime] NULL,
	[UNPOSTED_BY] [nvarchar](255) NULL,
	[UNPOSTED_ON] [datetime] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[ERA_REASON_CODES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[ERA_REASON_CODES](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[Adjustment_Action] [int] NULL,
	[AR] [nvarchar](255) NULL,
	[BC1] [nvarchar](255) NULL,
	[BC2] [nvarchar](255) NULL,
	[BCC] [nvarchar](255) NULL,
	[Long_Description] [nvarchar](max) NULL,
	[Payment_Action] [int] NULL,
	[Print_On_Statement] [tinyint] NULL,
	[QCODE] [nvarchar](255) NULL,
	[Reason_Code] [nvarchar](255) NULL,
	[Remark_Code] [nvarchar](255) NULL,
	[Short_Description] [nvarchar](255) NULL,
	[Transaction_Code] [nvarchar](255) NULL,
	[BSC] [nvarchar](255) NULL,
 CONSTRAINT [PK_ERA_REASON_CODES_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[ERA_REASON_EXCEPTIONS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[ERA_REASON_EXCEPTIONS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[REASON_CODE_UID] [int] NULL,
	[Remark_Code] [nvarchar](255) NULL,
	[INSURANCE_CODE] [nvarchar](255) NULL,
	[BC1] [nvarchar](255) NULL,
	[BC2] [nvarchar](255) NULL,
	[BSC] [nvarchar](255) NULL,
	[ACCEPT_ASSIGNMENT] [int] NULL,
	[ADJUSTMENT_ACTION] [int] NULL,
	[AR] [nvarchar](255) NULL,
	[BCC] [nvarchar](255) NULL,
	[INSURANCE] [int] NULL,
	[INSURANCE_CATEGORY1] [int] NULL,
	[INSURANCE_CATEGORY2] [int] NULL,
	[INSURANCE_CATEGORY3] [int] NULL,
	[PARTICIPATING] [int] NULL,
	[PAYMENT_ACTION] [int] NULL,
	[PAYMENT_TYPE] [int] NULL,
	[PRINT_ON_STATEMENT] [tinyint] NULL,
	[TRANSACTION_CODE] [nvarchar](255) NULL,
 CONSTRAINT [PK_ERA_REASON_EXCEPTIONS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[FEE_DATES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[FEE_DATES](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[END_DATE] [datetime] NULL,
	[FEE_UID] [int] NULL,
	[START_DATE] [datetime] NULL,
 CONSTRAINT [PK_FEE_DATES_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[FEE_DETAIL]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[FEE_DETAIL](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[CHARGE] [money] NULL,
	[COPAY] [money] NULL,
	[CPT] [nvarchar](255) NULL,
	[DATE_UID] [int] NULL,
	[EXPECTED] [money] NULL,
	[FEE_UID] [int] NULL,
	[M1] [nvarchar](255) NULL,
	[M2] [nvarchar](255) NULL,
	[M3] [nvarchar](255) NULL,
	[M4] [nvarchar](255) NULL,
	[POS] [nvarchar](255) NULL,
	[REVENUE_CODE] [nvarchar](255) NULL,
	[TC_UID] [int] NULL,
	[TRANSACTION_CODE] [nvarchar](255) NULL,
 CONSTRAINT [PK_FEE_DETAIL_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[FEE_HEADER]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[FEE_HEADER](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[QCODE] [nvarchar](255) NULL,
	[NAME] [nvarchar](255) NULL,
 CONSTRAINT [PK_FEE_HEADER_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[FILES_RECEIVED]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[FILES_RECEIVED](
	[DATE_RECEIVED] [datetime] NULL,
	[EDI_UID] [int] NULL,
	[FILE_BYTES] [varbinary](max) NULL,
	[FILE_TEXT] [nvarchar](max) NULL,
	[Name] [nvarchar](255) NULL,
	[Report_Date] [datetime] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[FORM_LAYOUTS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[FORM_LAYOUTS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[CREATED_BY] [nvarchar](255) NULL,
	[CREATED_ON] [datetime] NULL,
	[EDITED_BY] [nvarchar](255) NULL,
	[EDITED_ON] [datetime] NULL,
	[LAYOUT_FORM] [nvarchar](255) NULL,
	[LAYOUT_NAME] [nvarchar](255) NULL,
	[USERS_ASSIGNED] [nvarchar](max) NULL,
	[XML] [nvarchar](max) NULL,
 CONSTRAINT [PK_FORM_LAYOUTS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[GUARANTOR]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[GUARANTOR](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[QCODE] [nvarchar](255) NULL,
	[ADDRESS1] [nvarchar](255) NULL,
	[ADDRESS2] [nvarchar](255) NULL,
	[CITY] [nvarchar](255) NULL,
	[DOB] [datetime] NULL,
	[EMAIL] [nvarchar](255) NULL,
	[EMPLOYER] [int] NULL,
	[EMPLOYER_ADDRESS1] [nvarchar](255) NULL,
	[EMPLOYER_ADDRESS2] [nvarchar](255) NULL,
	[EMPLOYER_CITY] [nvarchar](255) NULL,
	[EMPLOYER_NAME] [nvarchar](255) NULL,
	[EMPLOYER_STATE] [nvarchar](255) NULL,
	[EMPLOYER_ZIP] [nvarchar](255) NULL,
	[ETHNICITY] [nvarchar](255) NULL,
	[FAX] [nvarchar](255) NULL,
	[FNAME] [nvarchar](255) NULL,
	[GENDER] [nvarchar](255) NULL,
	[HOME_PHONE] [nvarchar](255) NULL,
	[Inactive] [int] NULL,
	[LNAME] [nvarchar](255) NULL,
	[MIDDLE] [nvarchar](255) NULL,
	[MOBILE_PHONE] [nvarchar](255) NULL,
	[NICKNAME] [nvarchar](255) NULL,
	[RACE] [nvarchar](255) NULL,
	[SALUTATION] [nvarchar](255) NULL,
	[SSN] [nvarchar](255) NULL,
	[STATE] [nvarchar](255) NULL,
	[SUFFIX] [nvarchar](255) NULL,
	[WORK_EXT] [nvarchar](255) NULL,
	[WORK_PHONE] [nvarchar](255) NULL,
	[ZIP] [nvarchar](255) NULL,
 CONSTRAINT [PK_GUARANTOR_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[ID_EXCEPTIONS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[ID_EXCEPTIONS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[ADDRESS_UID] [int] NULL,
	[ENTITY_TYPE] [int] NULL,
	[ID1] [nvarchar](255) NULL,
	[ID2] [nvarchar](255) NULL,
	[ID_TYPE] [nvarchar](255) NULL,
	[INSURANCE] [int] NULL,
	[INSURANCE_CATEGORY] [int] NULL,
	[NPI] [nvarchar](255) NULL,
	[PRACTICE_UID] [int] NULL,
	[PROVIDER_UID] [int] NULL,
	[QUALIFIER1] [nvarchar](255) NULL,
	[QUALIFIER2] [nvarchar](255) NULL,
	[SSN] [nvarchar](255) NULL,
	[TAXID] [nvarchar](255) NULL,
	[TAXONOMY] [nvarchar](255) NULL,
	[USE_TAX_ID] [int] NULL,
 CONSTRAINT [PK_ID_EXCEPTIONS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[INSURANCE]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[INSURANCE](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[QCODE] [nvarchar](255) NULL,
	[ADDRESS] [nvarchar](255) NULL,
	[ADDRESS2] [nvarchar](255) NULL,
	[APPEAL_DAYS] [int] NULL,
	[BE_EDI] [int] NULL,
	[CATEGORY1] [int] NULL,
	[CATEGORY2] [int] NULL,
	[CATEGORY3] [int] NULL,
	[CITY] [nvarchar](255) NULL,
	[CLAIM_EDI] [int] NULL,
	[CLAIM_FORM1] [int] NULL,
	[CLAIM_FORM2] [int] NULL,
	[CLAIM_FORM3] [int] NULL,
	[CLAIM_PAYER_ID] [nvarchar](255) NULL,
	[ELIGIBILITY_PAYER_ID] [nvarchar](255) NULL,
	[EMAIL] [nvarchar](255) NULL,
	[FAX] [nvarchar](255) NULL,
	[FEE_SCHEDULE] [int] NULL,
	[GROUP_NAME] [nvarchar](255) NULL,
	[INACTIVE] [int] NULL,
	[INSURANCE_TYPE] [nvarchar](255) NULL,
	[NAME] [nvarchar](255) NULL,
	[PHONE] [nvarchar](255) NULL,
	[PRIMARY_CASES] [int] NULL,
	[REALTIME_PAYER_ID] [nvarchar](255) NULL,
	[RT_EDI] [int] NULL,
	[SECONDARY_CASES] [int] NULL,
	[STATE] [nvarchar](255) NULL,
	[TERINS] [int] NULL,
	[TERTIARY_CASES] [int] NULL,
	[TIMELY_DAYS] [int] NULL,
	[TYPE] [nvarchar](255) NULL,
	[XMIT_FORM1] [int] NULL,
	[XMIT_FORM2] [int] NULL,
	[XMIT_FORM3] [int] NULL,
	[ZIP] [nvarchar](255) NULL,
 CONSTRAINT [PK_INSURANCE_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[INSURANCE_PLANS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[INSURANCE_PLANS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[INSURANCE_UID] [int] NULL,
	[NAME] [nvarchar](255) NULL,
	[PARTICIPATING] [nvarchar](max) NULL,
 CONSTRAINT [PK_INSURANCE_PLANS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[MATRIX_270]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[MATRIX_270](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[EDI_UID] [int] NULL,
	[SEGINDEX] [int] NULL,
	[ELEMENT] [int] NULL,
	[SUBELEMENT] [int] NULL,
	[ELEMENT_ID] [nvarchar](255) NULL,
	[NAME] [nvarchar](255) NULL,
	[MIN] [int] NULL,
	[SIZE] [int] NULL,
	[REQ] [nvarchar](255) NULL,
	[TYPE] [nvarchar](255) NULL,
	[FORMAT] [nvarchar](255) NULL,
	[LOOP] [nvarchar](255) NULL,
	[ICxUID] AS ([EDI_UID]),
 CONSTRAINT [PK_MATRIX_270_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[MATRIX_5010I]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[MATRIX_5010I](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[EDI_UID] [int] NULL,
	[SEGINDEX] [int] NULL,
	[ELEMENT] [int] NULL,
	[SUBELEMENT] [int] NULL,
	[ELEMENT_ID] [nvarchar](255) NULL,
	[NAME] [nvarchar](255) NULL,
	[MIN] [int] NULL,
	[SIZE] [int] NULL,
	[REQ] [nvarchar](255) NULL,
	[TYPE] [nvarchar](255) NULL,
	[FORMAT] [nvarchar](255) NULL,
	[LOOP] [nvarchar](255) NULL,
	[ICxUID] AS ([EDI_UID]),
 CONSTRAINT [PK_MATRIX_5010I_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[MATRIX_5010P]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[MATRIX_5010P](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[EDI_UID] [int] NULL,
	[SEGINDEX] [int] NULL,
	[ELEMENT] [int] NULL,
	[SUBELEMENT] [int] NULL,
	[ELEMENT_ID] [nvarchar](255) NULL,
	[NAME] [nvarchar](255) NULL,
	[MIN] [int] NULL,
	[SIZE] [int] NULL,
	[REQ] [nvarchar](255) NULL,
	[TYPE] [nvarchar](255) NULL,
	[FORMAT] [nvarchar](255) NULL,
	[LOOP] [nvarchar](255) NULL,
	[ICxUID] AS ([EDI_UID]),
 CONSTRAINT [PK_MATRIX_5010P_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[NARRATIVE_FIELDS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[NARRATIVE_FIELDS](
	[DESCRIPTION] [nvarchar](max) NULL,
	[QCODE] [nvarchar](255) NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PATIENT]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PATIENT](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[QCODE] [nvarchar](255) NULL,
	[ADDRESS] [nvarchar](255) NULL,
	[ADDRESS2] [nvarchar](255) NULL,
	[ALTERNATE_PHONE1] [nvarchar](255) NULL,
	[ALTERNATE_PHONE2] [nvarchar](255) NULL,
	[CATEGORY1] [nvarchar](255) NULL,
	[CATEGORY2] [nvarchar](255) NULL,
	[CITY] [nvarchar](255) NULL,
	[COPAY] [money] NULL,
	[CREATED] [datetime] NULL,
	[DEATH_DATE] [datetime] NULL,
	[DEFAULT_CASE_UID] [int] NULL,
	[DOB] [datetime] NULL,
	[EMAIL] [nvarchar](255) NULL,
	[EMERGENCY_CONTACT] [nvarchar](255) NULL,
	[EMERGENCY_CONTACT_NOTE] [nvarchar](255) NULL,
	[EMERGENCY_CONTACT_PHONE] [nvarchar](255) NULL,
	[ETHNICITY] [nvarchar](255) NULL,
	[FAX] [nvarchar](255) NULL,
	[FNAME] [nvarchar](255) NULL,
	[GUARDIAN] [nvarchar](255) NULL,
	[HOME_PHONE] [nvarchar](255) NULL,
	[IDENTITY_GENDER] [nvarchar](255) NULL,
	[INACTIVE] [int] NULL,
	[LANGUAGE] [nvarchar](255) NULL,
	[LAST_SALUTATION] [nvarchar](255) NULL,
	[LAST_VISIT] [datetime] NULL,
	[LNAME] [nvarchar](255) NULL,
	[MARITAL_STATUS] [nvarchar](255) NULL,
	[MIDDLE] [nvarchar](255) NULL,
	[MOBILE_PHONE] [nvarchar](255) NULL,
	[NEW_PATIENT_DATE] [datetime] NULL,
	[NICKNAME] [nvarchar](255) NULL,
	[PATIENT_BALANCE] [money] NULL,
	[PRIMARY_BALANCE] [money] NULL,
	[RACE] [nvarchar](255) NULL,
	[SALUTATION] [nvarchar](255) NULL,
	[SECONDARY_BALANCE] [money] NULL,
	[SEX] [nvarchar](255) NULL,
	[SSN] [nvarchar](255) NULL,
	[STATE] [nvarchar](255) NULL,
	[TERTIARY_BALANCE] [money] NULL,
	[UPDATED] [datetime] NULL,
	[W1] [nvarchar](255) NULL,
	[W2] [nvarchar](255) NULL,
	[W3] [nvarchar](255) NULL,
	[W4] [nvarchar](255) NULL,
	[W5] [nvarchar](255) NULL,
	[WARNING1] [nvarchar](255) NULL,
	[WARNING2] [nvarchar](255) NULL,
	[WARNING3] [nvarchar](255) NULL,
	[WARNING4] [nvarchar](255) NULL,
	[WARNING5] [nvarchar](255) NULL,
	[WORK_EMAIL] [nvarchar](255) NULL,
	[WORK_EXT] [nvarchar](255) NULL,
	[WORK_PHONE] [nvarchar](255) NULL,
	[ZIP] [nvarchar](255) NULL,
	[PT_IMAGE] [varbinary](max) NULL,
 CONSTRAINT [PK_PATIENT_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PATIENT_CASE]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PATIENT_CASE](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[ACCIDENT_STATE] [nvarchar](255) NULL,
	[ACCIDENT_TYPE] [nvarchar](255) NULL,
	[ACTIVE] [int] NULL,
	[ASSIGN_BENEFITS] [nvarchar](1) NULL,
	[ATTORNEY] [int] NULL,
	[AUTO_BILL] [int] NULL,
	[BILLING_CATEGORY] [nvarchar](255) NULL,
	[BIRTH_WEIGHT] [nvarchar](255) NULL,
	[BIRTH_WEIGHT_UNITS] [nvarchar](255) NULL,
	[CASE_CAUSE] [nvarchar](255) NULL,
	[CASE_CHIEF] [nvarchar](255) NULL,
	[CASE_DATE] [datetime] NULL,
	[CASE_DESCRIPTION] [nvarchar](255) NULL,
	[CASE_EXT_ID] [nvarchar](255) NULL,
	[CASE_INDEX] [int] NULL,
	[CERTEND] [datetime] NULL,
	[CERTSTART] [datetime] NULL,
	[COPAY] [money] NULL,
	[EMPLOYER] [int] NULL,
	[EMPLOYMENT_STATUS] [nvarchar](255) NULL,
	[EPSDT] [nvarchar](255) NULL,
	[EVALDATE] [datetime] NULL,
	[EXPIRATION] [datetime] NULL,
	[FACILITY] [int] NULL,
	[FAMILY_PLANNING] [int] NULL,
	[FIRST_NOTE_DATE] [datetime] NULL,
	[FIRST_VISIT_DATE] [datetime] NULL,
	[INJDATE] [datetime] NULL,
	[LAST_NOTE_DATE] [datetime] NULL,
	[LAST_VISIT_DATE] [datetime] NULL,
	[MONTHS_TREATED] [int] NULL,
	[NOTE_COUNT] [int] NULL,
	[OPERATING_PROVIDER] [int] NULL,
	[ORDERING_PROVIDER] [int] NULL,
	[PCP] [int] NULL,
	[PCPDLS] [nvarchar](255) NULL,
	[PCPDNV] [nvarchar](255) NULL,
	[PCP_REFERRAL] [nvarchar](255) NULL,
	[PRIALLOWED] [money] NULL,
	[PRIAUTH] [nvarchar](255) NULL,
	[PRIGROUPNAME] [nvarchar](255) NULL,
	[PRIGRP] [nvarchar](255) NULL,
	[PRIINS] [int] NULL,
	[PRIINSCLAIM] [nvarchar](255) NULL,
	[PRIINSID] [nvarchar](255) NULL,
	[PRIMARY_CARE_PROVIDER] [int] NULL,
	[PRIPLAN] [nvarchar](255) NULL,
	[PRIREMAIN] [money] NULL,
	[PRITYPE] [nvarchar](255) NULL,
	[PRIUSED] [money] NULL,
	[PRI_ACCEPT_ASSIGNMENT] [int] NULL,
	[PRI_AUTO_BILL] [int] NULL,
	[PRI_EXP_DATE] [datetime] NULL,
	[PRI_INS] [int] NULL,
	[PRI_ISSUE_DATE] [datetime] NULL,
	[PRI_SUBSCRIBER_GUARANTOR] [int] NULL,
	[PRI_SUBSCRIBER_IS] [int] NULL,
	[PRI_SUBSCRIBER_PATIENT] [int] NULL,
	[PRI_SUBSCRIBER_RELATIONSHIP] [int] NULL,
	[PRI_TYPE] [nvarchar](255) NULL,
	[PROVIDER] [int] NULL,
	[PTID] [int] NULL,
	[PURCHASED_SVC_PROVIDER] [int] NULL,
	[QCODE] [nvarchar](255) NULL,
	[REFDLS] [nvarchar](255) NULL,
	[REFDNV] [nvarchar](255) NULL,
	[REFERRING_PATIENT] [int] NULL,
	[REFERRING_PROVIDER] [int] NULL,
	[REFPROV] [int] NULL,
	[REF_REFERRAL] [nvarchar](255) NULL,
	[RELEASE_INFORMATION] [nvarchar](1) NULL,
	[RESPONSIBLE_ATTORNEY] [int] NULL,
	[RESPONSIBLE_EMPLOYER] [int] NULL,
	[RESPONSIBLE_GUARANTOR] [int] NULL,
	[RESPONSIBLE_PARTY_IS] [int] NULL,
	[RESPONSIBLE_PATIENT] [int] NULL,
	[RETURN_TO_WORK_TYPE] [nvarchar](255) NULL,
	[RXEND] [datetime] NULL,
	[RXSTART] [datetime] NULL,
	[SECALLOWED] [money] NULL,
	[SECAUTH] [nvarchar](255) NULL,
	[SECGROUPNAME] [nvarchar](255) NULL,
	[SECGRP] [nvarchar](255) NULL,
	[SECINS] [int] NULL,
	[SECINSCLAIM] [nvarchar](255) NULL,
	[SECINSID] [nvarchar](255) NULL,
	[SECPLAN] [nvarchar](255) NULL,
	[SECREMAIN] [money] NULL,
	[SECTYPE] [nvarchar](255) NULL,
	[SECUSED] [money] NULL,
	[SEC_ACCEPT_ASSIGNMENT] [int] NULL,
	[SEC_AUTO_BILL] [int] NULL,
	[SEC_EXP_DATE] [datetime] NULL,
	[SEC_INS] [int] NULL,
	[SEC_ISSUE_DATE] [datetime] NULL,
	[SEC_MEDICARE_REASON] [nvarchar](255) NULL,
	[SEC_SUBSCRIBER_GUARANTOR] [int] NULL,
	[SEC_SUBSCRIBER_IS] [int] NULL,
	[SEC_SUBSCRIBER_PATIENT] [int] NULL,
	[SEC_SUBSCRIBER_RELATIONSHIP] [int] NULL,
	[SEC_TYPE] [nvarchar](255) NULL,
	[SPECIAL_PROGRAM_CODE] [nvarchar](255) NULL,
	[SPINAL_CONDITION_CODES] [nvarchar](255) NULL,
	[STATEMENT_AGING_0] [money] NULL,
	[STATEMENT_AGING_1] [money] NULL,
	[STATEMENT_AGING_2] [money] NULL,
	[STATEMENT_AGING_3] [money] NULL,
	[STATEMENT_AGING_4] [money] NULL,
	[STATEMENT_CHARGES] [money] NULL,
	[STATEMENT_INS_BAL] [money] NULL,
	[STATEMENT_PAT_BAL] [money] NULL,
	[STATEMENT_PAYMENTS] [money] NULL,
	[STUDENT_STATUS] [nvarchar](255) NULL,
	[SUPERVISING_PROVIDER] [int] NULL,
	[SURGDATE] [datetime] NULL,
	[SURGPROC] [nvarchar](255) NULL,
	[TERAUTH] [nvarchar](255) NULL,
	[TERGROUPNAME] [nvarchar](255) NULL,
	[TERGRP] [nvarchar](255) NULL,
	[TERINS] [int] NULL,
	[TERINSCLAIM] [nvarchar](255) NULL,
	[TERINSID] [nvarchar](255) NULL,
	[TERPLAN] [nvarchar](255) NULL,
	[TER_ACCEPT_ASSIGNMENT] [int] NULL,
	[TER_AUTO_BILL] [int] NULL,
	[TER_EXP_DATE] [datetime] NULL,
	[TER_INS] [int] NULL,
	[TER_ISSUE_DATE] [datetime] NULL,
	[TER_SUBSCRIBER_GUARANTOR] [int] NULL,
	[TER_SUBSCRIBER_IS] [int] NULL,
	[TER_SUBSCRIBER_PATIENT] [int] NULL,
	[TER_SUBSCRIBER_RELATIONSHIP] [int] NULL,
	[TER_TYPE] [nvarchar](255) NULL,
	[VISIT_COUNT] [int] NULL,
	[WORKSTAT] [nvarchar](255) NULL,
 CONSTRAINT [PK_PATIENT_CASE_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PATIENT_DOCUMENTS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PATIENT_DOCUMENTS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[ADDED_BY] [nvarchar](255) NULL,
	[ADDED_ON] [datetime] NULL,
	[CASEID] [int] NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
	[FILENAME] [nvarchar](255) NULL,
	[FILE_DATA] [varbinary](max) NULL,
	[MODIFIED_BY] [nvarchar](255) NULL,
	[MODIFIED_ON] [datetime] NULL,
	[NAME] [nvarchar](255) NULL,
	[PATIENT_UID] [int] NULL,
	[ROW] [int] NULL,
	[TYPE] [nvarchar](255) NULL,
 CONSTRAINT [PK_PATIENT_DOCUMENTS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PATIENT_MEDS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PATIENT_MEDS](
	[DOSAGE] [nvarchar](255) NULL,
	[MEDICATION] [nvarchar](255) NULL,
	[NOTE] [nvarchar](max) NULL,
	[PTID] [int] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PATIENT_NOTES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PATIENT_NOTES](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[APPT_ID] [int] NULL,
	[BILLING] [int] NULL,
	[CREATED_BY] [nvarchar](255) NULL,
	[CREATED_ON] [datetime] NULL,
	[EXPIRATION_DATE] [datetime] NULL,
	[MODIFIED_BY] [nvarchar](255) NULL,
	[MODIFIED_ON] [datetime] NULL,
	[NOTE] [varbinary](max) NULL,
	[NOTE_TYPE] [nvarchar](255) NULL,
	[PTID] [int] NULL,
	[TITLE] [nvarchar](255) NULL,
 CONSTRAINT [PK_PATIENT_NOTES_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PATIENT_PMHX]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PATIENT_PMHX](
	[CONDITION] [nvarchar](255) NULL,
	[NOTE] [nvarchar](max) NULL,
	[ONSET] [datetime] NULL,
	[PTID] [int] NULL,
	[ROW] [int] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PATIENT_WARNINGS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PATIENT_WARNINGS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[CASE_UID] [int] NULL,
	[EXPIRES] [datetime] NULL,
	[PTID] [int] NULL,
	[WARNING_UID] [int] NULL,
 CONSTRAINT [PK_PATIENT_WARNINGS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PAYER_IDS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PAYER_IDS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[CLAIM_FORMAT] [nvarchar](255) NULL,
	[CLAIM_TYPE] [nvarchar](255) NULL,
	[ID_SOURCE] [nvarchar](255) NULL,
	[PAYER_ID] [nvarchar](255) NULL,
	[PAYER_NAME] [nvarchar](255) NULL,
	[PAYER_TYPE] [nvarchar](255) NULL,
	[STATE] [nvarchar](255) NULL,
 CONSTRAINT [PK_PAYER_IDS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PAYMENT_APPLICATION]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PAYMENT_APPLICATION](
	[AMOUNT] [money] NULL,
	[BILLING] [int] NULL,
	[CHG_UID] [int] NULL,
	[PMT_UID] [int] NULL,
	[PTID] [int] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PICKLISTS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PICKLISTS](
	[DESCRIPTION] [nvarchar](max) NULL,
	[PICKLIST] [nvarchar](255) NULL,
	[QCODE] [nvarchar](255) NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PICKLIST_HEADERS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PICKLIST_HEADERS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
	[QCODE] [nvarchar](255) NULL,
 CONSTRAINT [PK_PICKLIST_HEADERS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PICKLIST_ITEMS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PICKLIST_ITEMS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
	[PICKLIST_UID] [int] NULL,
	[QCODE] [nvarchar](255) NULL,
 CONSTRAINT [PK_PICKLIST_ITEMS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PKDOSAGE]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PKDOSAGE](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[QCODE] [nvarchar](255) NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
 CONSTRAINT [PK_PKDOSAGE_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PKMEDS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PKMEDS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[QCODE] [nvarchar](255) NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
 CONSTRAINT [PK_PKMEDS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PKPMHX]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PKPMHX](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
	[QCODE] [nvarchar](255) NULL,
 CONSTRAINT [PK_PKPMHX_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PKWARNINGS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PKWARNINGS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[QCODE] [nvarchar](255) NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
	[ACK] [int] NULL,
	[BACK_COLOR] [int] NULL,
	[DISPLAY_ON_APPT] [int] NULL,
	[DISPLAY_ON_BILL] [int] NULL,
	[DISPLAY_ON_NOTE] [int] NULL,
	[DISPLAY_ON_PATIENT] [int] NULL,
	[EXPIRE] [int] NULL,
	[EXPIRE_DURATION] [int] NULL,
	[MESSAGE] [nvarchar](max) NULL,
	[TEXT_COLOR] [int] NULL,
	[WARNING_TYPE] [int] NULL,
 CONSTRAINT [PK_PKWARNINGS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PK_OTHER]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PK_OTHER](
	[ITEM] [nvarchar](255) NULL,
	[SORT] [int] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PK_UNITS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PK_UNITS](
	[ITEM] [nvarchar](255) NULL,
	[SORT] [int] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PRACTICE]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PRACTICE](
	[ADDRESS] [nvarchar](255) NULL,
	[ADDRESS2] [nvarchar](255) NULL,
	[CITY] [nvarchar](255) NULL,
	[EXT] [nvarchar](255) NULL,
	[EXTRA1] [nvarchar](255) NULL,
	[EXTRA2] [nvarchar](255) NULL,
	[EXTRA3] [nvarchar](255) NULL,
	[FAX] [nvarchar](255) NULL,
	[HOME_EMAIL] [nvarchar](255) NULL,
	[ID1] [nvarchar](255) NULL,
	[ID2] [nvarchar](255) NULL,
	[MOBILE] [nvarchar](255) NULL,
	[NAME] [nvarchar](255) NULL,
	[NPI] [nvarchar](255) NULL,
	[PAY_TO_ADDRESS1] [nvarchar](255) NULL,
	[PAY_TO_ADDRESS2] [nvarchar](255) NULL,
	[PAY_TO_CITY] [nvarchar](255) NULL,
	[PAY_TO_FAX] [nvarchar](255) NULL,
	[PAY_TO_NAME] [nvarchar](255) NULL,
	[PAY_TO_PHONE] [nvarchar](255) NULL,
	[PAY_TO_STATE] [nvarchar](255) NULL,
	[PAY_TO_ZIP] [nvarchar](255) NULL,
	[PHONE] [nvarchar](255) NULL,
	[QUALIFIER1] [nvarchar](255) NULL,
	[QUALIFIER2] [nvarchar](255) NULL,
	[SSN] [nvarchar](255) NULL,
	[STATE] [nvarchar](255) NULL,
	[TAXID] [nvarchar](255) NULL,
	[TAXONOMY] [nvarchar](255) NULL,
	[USE_TAX_ID] [int] NULL,
	[WORK_EMAIL] [nvarchar](255) NULL,
	[ZIP] [nvarchar](255) NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PREFERENCES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PREFERENCES](
	[AUTO_CHART] [nvarchar](max) NULL,
	[BATCH_EDI] [int] NULL,
	[CLAIM_EDI] [int] NULL,
	[CLAIM_FORM1] [int] NULL,
	[CLAIM_FORM2] [int] NULL,
	[CLAIM_FORM3] [int] NULL,
	[COPY_GOALS] [int] NULL,
	[DEFAULT_ANNUAL_FORMAT] [nvarchar](255) NULL,
	[DEFAULT_DAILY_FORMAT] [nvarchar](255) NULL,
	[DEFAULT_DISCHARGE_FORMAT] [nvarchar](255) NULL,
	[DEFAULT_INITIAL_FORMAT] [nvarchar](255) NULL,
	[DEFAULT_POS] [nvarchar](255) NULL,
	[DEFAULT_PROGRESS_FORMAT] [nvarchar](255) NULL,
	[DEFAULT_PROVIDER] [int] NULL,
	[EXERCISE_DOCUMENT] [nvarchar](255) NULL,
	[HIGHEST_CHART] [int] NULL,
	[NO_HIGHLIGHT] [int] NULL,
	[REMOVE_EMPTY] [int] NULL,
	[RT_EDI] [int] NULL,
	[SHOW_MEDS] [int] NULL,
	[SHOW_PMHX] [int] NULL,
	[STATEMENT_AGE_BY] [int] NULL,
	[STATEMENT_AGING_MESSAGE1] [nvarchar](255) NULL,
	[STATEMENT_AGING_MESSAGE_2] [nvarchar](255) NULL,
	[STATEMENT_AGING_MESSAGE_3] [nvarchar](255) NULL,
	[STATEMENT_AGING_MESSAGE_4] [nvarchar](255) NULL,
	[STATEMENT_AGING_MESSAGE_5] [nvarchar](255) NULL,
	[STATEMENT_AGING_MESSAGE_OPTION] [nvarchar](255) NULL,
	[STATEMENT_BOTTOM_MESSAGE_1] [nvarchar](255) NULL,
	[STATEMENT_BOTTOM_MESSAGE_2] [nvarchar](255) NULL,
	[STATEMENT_BOTTOM_MESSAGE_3] [nvarchar](255) NULL,
	[STATEMENT_BOTTOM_MESSAGE_4] [nvarchar](255) NULL,
	[STATEMENT_BOTTOM_MESSAGE_5] [nvarchar](255) NULL,
	[STATEMENT_BRACKET_1] [int] NULL,
	[STATEMENT_BRACKET_2] [int] NULL,
	[STATEMENT_BRACKET_3] [int] NULL,
	[STATEMENT_BRACKET_4] [int] NULL,
	[STATEMENT_CC] [int] NULL,
	[STATEMENT_COLOR] [nvarchar](255) NULL,
	[STATEMENT_EDI] [int] NULL,
	[STATEMENT_FORM] [int] NULL,
	[STATEMENT_PRINT_AGING] [nvarchar](1) NULL,
	[STATEMENT_PRINT_SUMMARY] [nvarchar](1) NULL,
	[STATEMENT_SEC_MESSAGE] [nvarchar](255) NULL,
	[STATEMENT_TOP_MESSAGE_1] [nvarchar](255) NULL,
	[STATEMENT_TOP_MESSAGE_2] [nvarchar](255) NULL,
	[STATEMENT_TOP_MESSAGE_3] [nvarchar](255) NULL,
	[SUPERBILL] [int] NULL,
	[XMIT_FORM1] [int] NULL,
	[XMIT_FORM2] [int] NULL,
	[XMIT_FORM3] [int] NULL,
	[XMIT_STATEMENT] [int] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PROVIDER]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PROVIDER](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[ADDRESS1] [nvarchar](255) NULL,
	[ADDRESS2] [nvarchar](255) NULL,
	[CITY] [nvarchar](255) NULL,
	[ENTITY_TYPE] [int] NULL,
	[EXT] [nvarchar](255) NULL,
	[FACILITY] [int] NULL,
	[FAX] [nvarchar](255) NULL,
	[FIRST_NAME] [nvarchar](255) NULL,
	[FULL_NAME] [nvarchar](255) NULL,
	[HOME_EMAIL] [nvarchar](255) NULL,
	[ID1] [nvarchar](255) NULL,
	[ID2] [nvarchar](255) NULL,
	[INACTIVE] [int] NULL,
	[LAST_NAME] [nvarchar](255) NULL,
	[LOCATION] [int] NULL,
	[MIDDLE] [nvarchar](255) NULL,
	[MOBILE] [nvarchar](255) NULL,
	[NPI] [nvarchar](255) NULL,
	[PHONE] [nvarchar](255) NULL,
	[QCODE] [nvarchar](255) NULL,
	[QUALIFIER1] [nvarchar](255) NULL,
	[QUALIFIER2] [nvarchar](255) NULL,
	[SIGNATURE_ON_FILE] [nvarchar](1) NULL,
	[SSN] [nvarchar](255) NULL,
	[STATE] [nvarchar](255) NULL,
	[SUPERVISING_PROVIDER] [int] NULL,
	[TAXID] [nvarchar](255) NULL,
	[TAXONOMY] [nvarchar](255) NULL,
	[WORK_EMAIL] [nvarchar](255) NULL,
	[ZIP] [nvarchar](255) NULL,
	[USE_TAX_ID] [int] NULL,
 CONSTRAINT [PK_PROVIDER_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PROVIDERS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PROVIDERS](
	[QCODE] [nvarchar](255) NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[QUICKLIST]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[QUICKLIST](
	[DISPLAY_TEXT] [nvarchar](max) NULL,
	[ITEM_ORDER] [int] NULL,
	[PICKLIST_ITEM] [int] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[QUOTES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[QUOTES](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[Quote] [nvarchar](255) NULL,
	[Author] [nvarchar](255) NULL,
	[Last_Shown] [datetime] NULL,
 CONSTRAINT [PK_QUOTES_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[REFPRVS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[REFPRVS](
	[ADDRESS] [nvarchar](255) NULL,
	[CITY] [nvarchar](255) NULL,
	[FAX] [nvarchar](255) NULL,
	[FNAME] [nvarchar](255) NULL,
	[LNAME] [nvarchar](255) NULL,
	[MIDDLE] [nvarchar](255) NULL,
	[NPI] [nvarchar](255) NULL,
	[PHONE] [nvarchar](255) NULL,
	[QCODE] [nvarchar](255) NULL,
	[STATE] [nvarchar](255) NULL,
	[TITLE] [nvarchar](255) NULL,
	[ZIP] [nvarchar](255) NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[REPORT_DETAILS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[REPORT_DETAILS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[CONDITIONAL_ANDOR] [nvarchar](255) NULL,
	[CONDITIONAL_FIELD] [nvarchar](255) NULL,
	[CONDITIONAL_FIELD2] [nvarchar](255) NULL,
	[CONDITIONAL_OPTION] [nvarchar](255) NULL,
	[CONDITIONAL_OPTION2] [nvarchar](255) NULL,
	[CONDITIONAL_VALUE] [nvarchar](max) NULL,
	[CONDITIONAL_VALUE2] [nvarchar](max) NULL,
	[GROUP_BY] [nvarchar](max) NULL,
	[GROUP_OPTION] [nvarchar](255) NULL,
	[REPORT_UID] [int] NULL,
	[SECTION_NAME] [nvarchar](255) NULL,
	[SECTION_ORDER] [int] NULL,
	[SECTION_TEXT] [nvarchar](max) NULL,
 CONSTRAINT [PK_REPORT_DETAILS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[REPORT_DOCUMENTS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[REPORT_DOCUMENTS](
	[FILENAME] [nvarchar](255) NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[REPORT_FORMULAS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[REPORT_FORMULAS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[FORMULA_NAME] [nvarchar](255) NULL,
	[FORMULA_TEXT] [nvarchar](max) NULL,
	[REPORT_UID] [int] NULL,
 CONSTRAINT [PK_REPORT_FORMULAS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[REPORT_HEADER]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[REPORT_HEADER](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[ALLOW_LAYOUT_EDIT] [int] NULL,
	[ALLOW_SQL_EDIT] [int] NULL,
	[AVAILABILITY] [nvarchar](255) NULL,
	[CORE] [int] NULL,
	[CREATED_BY] [nvarchar](255) NULL,
	[CREATED_ON] [datetime] NULL,
	[EDI_CONNECTION] [int] NULL,
	[FAVORITE] [int] NULL,
	[FILE_TYPE] [nvarchar](255) NULL,
	[IS_SYSTEM_REPORT] [int] NULL,
	[LAYOUT_XML] [nvarchar](max) NULL,
	[Modified_By] [nvarchar](255) NULL,
	[MODIFIED_ON] [datetime] NULL,
	[Name] [nvarchar](255) NULL,
	[REPORT_TYPE] [nvarchar](255) NULL,
	[SQL] [nvarchar](max) NULL,
 CONSTRAINT [PK_REPORT_HEADER_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[REPORT_OPTIONS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[REPORT_OPTIONS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[DEFAULT_VALUE] [nvarchar](255) NULL,
	[IS_REQUIRED] [int] NULL,
	[OPTION_ITEMS] [nvarchar](max) NULL,
	[OPTION_LABEL] [nvarchar](255) NULL,
	[OPTION_ORDER] [int] NULL,
	[OPTION_TYPE] [int] NULL,
	[PARAMETER_NAME] [nvarchar](255) NULL,
	[REPORT_UID] [int] NULL,
	[SHOW_IN_HEADER] [int] NULL,
	[VARIABLE_NAME] [nvarchar](255) NULL,
 CONSTRAINT [PK_REPORT_OPTIONS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[REPORT_RANGES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[REPORT_RANGES](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[ALLOW_EXCLUDE] [int] NULL,
	[DEFAULT_HIGH] [nvarchar](255) NULL,
	[DEFAULT_LOW] [nvarchar](255) NULL,
	[IS_REQUIRED] [int] NULL,
	[LEFT_PARAMETER] [nvarchar](255) NULL,
	[LEFT_VARIABLE] [nvarchar](255) NULL,
	[LOOKUP_SQL] [nvarchar](max) NULL,
	[MULTI_SELECT] [int] NULL,
	[RANGE_FIELD] [nvarchar](255) NULL,
	[RANGE_FORMULA] [nvarchar](max) NULL,
	[RANGE_LABEL] [nvarchar](255) NULL,
	[RANGE_ORDER] [int] NULL,
	[RANGE_TYPE] [int] NULL,
	[REPORT_UID] [int] NULL,
	[RIGHT_PARAMETER] [nvarchar](255) NULL,
	[RIGHT_VARIABLE] [nvarchar](255) NULL,
	[SHOW_IN_HEADER] [int] NULL,
 CONSTRAINT [PK_REPORT_RANGES_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[REPORT_VIEWS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[REPORT_VIEWS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[REPORT_UID] [int] NULL,
	[VIEW_INSTRUCTIONS] [nvarchar](max) NULL,
	[VIEW_NAME] [nvarchar](255) NULL,
	[VIEW_ORDER] [int] NULL,
 CONSTRAINT [PK_REPORT_VIEWS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[RESOURCES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[RESOURCES](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[Color] [int] NULL,
	[INACTIVE] [int] NULL,
	[Max_Appts] [int] NULL,
	[ParentID] [int] NULL,
	[Provider] [int] NULL,
	[RESOURCE_NAME] [nvarchar](255) NULL,
	[Slot_Length] [int] NULL,
	[View_Resource] [int] NULL,
 CONSTRAINT [PK_RESOURCES_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[RESOURCE_HOURS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[RESOURCE_HOURS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[DAY] [int] NULL,
	[END_TIME] [datetime] NULL,
	[RESOURCEID] [int] NULL,
	[START_TIME] [datetime] NULL,
 CONSTRAINT [PK_RESOURCE_HOURS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[RESOURCE_LAYOUTS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[RESOURCE_LAYOUTS](
	[LAYOUT_NAME] [nvarchar](255) NULL,
	[RESOURCEID] [int] NULL,
	[Resource_Order] [int] NULL,
	[View_Resource] [int] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[Smartfills]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[Smartfills](
	[IDX] [nvarchar](255) NULL,
	[AUTO] [nvarchar](255) NULL,
	[SmartFill] [nvarchar](max) NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[SURGICAL_PROCEDURES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[SURGICAL_PROCEDURES](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[QCODE] [nvarchar](255) NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
 CONSTRAINT [PK_SURGICAL_PROCEDURES_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[TASKS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[TASKS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[AGE_BY] [nvarchar](255) NULL,
	[AGE_FROM] [nvarchar](255) NULL,
	[AGE_TO] [nvarchar](255) NULL,
	[ASSIGNED_TO] [int] NULL,
	[BALANCE_FROM] [money] NULL,
	[BALANCE_TO] [money] NULL,
	[BCAT1_FROM] [nvarchar](255) NULL,
	[BCAT1_TO] [nvarchar](255) NULL,
	[BCAT2_FROM] [nvarchar](255) NULL,
	[BCAT2_TO] [nvarchar](255) NULL,
	[CHECK_AGE_BY] [int] NULL,
	[CHECK_AGE_FROM] [nvarchar](255) NULL,
	[CHECK_AGE_TO] [nvarchar](255) NULL,
	[CHECK_AMOUNT_FROM] [money] NULL,
	[CHECK_AMOUNT_TO] [money] NULL,
	[CHECK_DATE_FROM] [datetime] NULL,
	[CHECK_DATE_TO] [datetime] NULL,
	[CHECK_NUMBER_FROM] [nvarchar](255) NULL,
	[CHECK_NUMBER_TO] [nvarchar](255) NULL,
	[CHECK_PAYER_ID_FROM] [nvarchar](255) NULL,
	[CHECK_PAYER_ID_TO] [nvarchar](255) NULL,
	[CHECK_PAYMENT_METHOD] [nvarchar](255) NULL,
	[CHECK_POSTED] [int] NULL,
	[CREATED_BY] [nvarchar](255) NULL,
	[CREATED_FROM] [datetime] NULL,
	[CREATED_ON] [datetime] NULL,
	[CREATED_TO] [datetime] NULL,
	[CUSTOM_SQL] [nvarchar](max) NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
	[DOS_FROM] [datetime] NULL,
	[DOS_TO] [datetime] NULL,
	[EDITED_BY] [nvarchar](255) NULL,
	[EDITED_ON] [datetime] NULL,
	[EXCLUDE_PAID_DAYS] [int] NULL,
	[EXCLUDE_RCVD_DAYS] [int] NULL,
	[EXCLUDE_STATEMENTS] [int] NULL,
	[EXCLUDE_VISIT] [int] NULL,
	[FIRST_BILLED_FROM] [datetime] NULL,
	[FIRST_BILLED_TO] [datetime] NULL,
	[INCLUDE_AFTER_INS] [int] NULL,
	[INCLUDE_PAID_BILLS] [int] NULL,
	[INS1_FROM] [nvarchar](255) NULL,
	[INS1_TO] [nvarchar](255) NULL,
	[INS1_TYPE] [nvarchar](255) NULL,
	[INS2_FROM] [nvarchar](255) NULL,
	[INS2_TO] [nvarchar](255) NULL,
	[INS2_TYPE] [nvarchar](255) NULL,
	[INS3_FROM] [nvarchar](255) NULL,
	[INS3_TO] [nvarchar](255) NULL,
	[INS3_TYPE] [nvarchar](255) NULL,
	[INSCAT1_TYPE] [nvarchar](255) NULL,
	[INSCAT2_TYPE] [nvarchar](255) NULL,
	[INSCAT3_TYPE] [nvarchar](255) NULL,
	[INS_CAT1_FROM] [nvarchar](255) NULL,
	[INS_CAT1_TO] [nvarchar](255) NULL,
	[INS_CAT2_FROM] [nvarchar](255) NULL,
	[INS_CAT2_TO] [nvarchar](255) NULL,
	[INS_CAT3_FROM] [nvarchar](255) NULL,
	[INS_CAT3_TO] [nvarchar](255) NULL,
	[LAST_BILLED_FROM] [datetime] NULL,
	[LAST_BILLED_TO] [datetime] NULL,
	[LAST_OPENED] [datetime] NULL,
	[NOTE] [nvarchar](max) NULL,
	[OPENED_BY] [int] NULL,
	[PATCAT1_FROM] [nvarchar](255) NULL,
	[PATCAT1_TO] [nvarchar](255) NULL,
	[PATCAT2_FROM] [nvarchar](255) NULL,
	[PATCAT2_TO] [nvarchar](255) NULL,
	[PATIENT_BALANCE_FROM] [money] NULL,
	[PATIENT_BALANCE_TO] [money] NULL,
	[PAT_FROM] [nvarchar](255) NULL,
	[PAT_TO] [nvarchar](255) NULL,
	[PRIMARY_CLAIM_STATUS] [nvarchar](255) NULL,
	[RESULTS_SQL] [nvarchar](max) NULL,
	[SECONDARY_CLAIM_STATUS] [nvarchar](255) NULL,
	[TASK_GROUP] [nvarchar](255) NULL,
	[TASK_TYPE] [nvarchar](255) NULL,
	[TERTIARY_CLAIM_STATUS] [nvarchar](255) NULL,
	[USE_CUSTOM_SQL] [int] NULL,
 CONSTRAINT [PK_TASKS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[TASK_FIELDS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[TASK_FIELDS](
	[DATA_TYPE] [nvarchar](255) NULL,
	[FIELD_NAME] [nvarchar](255) NULL,
	[MAXVALUE] [nvarchar](255) NULL,
	[MINVALUE] [nvarchar](255) NULL,
	[OPERATOR] [nvarchar](255) NULL,
	[TABLE_NAME] [nvarchar](255) NULL,
	[TASKUID] [int] NULL
) ON [PRIMARY]
GO

/****** Object:  View [dbo].[tblAppointments]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE VIEW [dbo].[tblAppointments]
AS
SELECT [UID], [Alarm_Time], [APPT_START], [Reminder_Info], [RESOURCES], [Resources_XML]
FROM [dbo].[APPOINTMENTS]
GO

/****** Object:  Table [dbo].[TEXT_FILES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[TEXT_FILES](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[BATCHID] [nvarchar](255) NULL,
	[FILE_DATE] [datetime] NULL,
	[FILE_DIRECTION] [int] NULL,
	[FILE_NAME] [nvarchar](255) NULL,
	[FILE_TEXT] [nvarchar](max) NULL,
	[FILE_TYPE] [nvarchar](255) NULL,
 CONSTRAINT [PK_TEXT_FILES_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[TRANSACTION_CODE]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[TRANSACTION_CODE](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[Appt_Back_Color] [int] NULL,
	[Appt_Duration] [int] NULL,
	[Average_Reimbursement] [money] NULL,
	[Category1] [int] NULL,
	[Category2] [int] NULL,
	[Category3] [int] NULL,
	[CHARGE] [money] NULL,
	[Charge_Patient_Only] [int] NULL,
	[CLIA] [int] NULL,
	[CODE_PURPOSE] [nvarchar](255) NULL,
	[CODE_TYPE] [nvarchar](255) NULL,
	[CPT] [nvarchar](255) NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
	[Expected] [money] NULL,
	[Inactive] [int] NULL,
	[Include_On_CMS] [int] NULL,
	[Include_On_UB04] [int] NULL,
	[Inventory_Remind] [int] NULL,
	[M1] [nvarchar](255) NULL,
	[M2] [nvarchar](255) NULL,
	[M3] [nvarchar](255) NULL,
	[M4] [nvarchar](255) NULL,
	[NDCCode] [nvarchar](255) NULL,
	[NDCUnitCount] [decimal](18, 4) NULL,
	[NDCUnitMeasurement] [nvarchar](255) NULL,
	[On_Hand] [int] NULL,
	[Payment_Type] [int] NULL,
	[POS] [nvarchar](255) NULL,
	[QCODE] [nvarchar](255) NULL,
	[Recall] [int] NULL,
	[Recall_Amount] [money] NULL,
	[Recall_Interval] [int] NULL,
	[Retail] [money] NULL,
	[Revenue_Code] [nvarchar](255) NULL,
	[Re_Order] [int] NULL,
	[Send_Description] [int] NULL,
	[Taxable] [int] NULL,
	[Type] [nvarchar](255) NULL,
	[Warning_Code] [nvarchar](255) NULL,
	[Wholesale] [money] NULL,
 CONSTRAINT [PK_TRANSACTION_CODE_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[USER_SECURITY]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[USER_SECURITY](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[USER_UID] [int] NULL,
	[USER_QCODE] [nvarchar](255) NULL,
	[DBA] [int] NULL,
	[STATUS] [int] NULL,
	[SECURITY_TEMPLATE] [int] NULL,
	[SECURITY_TOKEN] [nvarchar](max) NULL,
	[TOKEN_SIGNATURE] [nvarchar](255) NULL,
	[INITIAL_QCODE] [nvarchar](255) NULL,
	[INVITED_ON] [datetime] NULL,
	[INVITED_BY] [int] NULL,
	[INVITED_BY_QCODE] [nvarchar](255) NULL,
	[INVITATION_EXPIRES] [datetime] NULL,
	[DISABLE_ON] [datetime] NULL,
	[FIRST_LOGIN] [datetime] NULL,
	[LAST_LOGIN] [datetime] NULL,
 CONSTRAINT [PK_USER_SECURITY_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[USER_SECURITY_TEMPLATES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[USER_SECURITY_TEMPLATES](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[QCODE] [nvarchar](255) NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
	[SECURITY_TOKEN] [nvarchar](max) NULL,
	[TOKEN_SIGNATURE] [nvarchar](255) NULL,
 CONSTRAINT [PK_USER_SECURITY_TEMPLATES_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[USER_SETTINGS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[USER_SETTINGS](
	[AREA] [nvarchar](255) NULL,
	[DATE_VALUE] [datetime] NULL,
	[INT_VALUE] [int] NULL,
	[SELECTION] [nvarchar](255) NULL,
	[STR_VALUE] [nvarchar](255) NULL,
	[USER_CODE] [nvarchar](255) NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[WORK_STATUS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[WORK_STATUS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[QCODE] [nvarchar](255) NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
 CONSTRAINT [PK_WORK_STATUS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  View [dbo].[WARNING_COUNTS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE VIEW [dbo].[WARNING_COUNTS]
AS
SELECT P.UID,
	(SELECT COUNT(*) FROM PATIENT_DOCUMENTS D WHERE D.PATIENT_UID = P.UID) AS DOC_COUNT,
	(SELECT COUNT(*) FROM PATIENT_NOTES N WHERE N.PTID = P.UID) AS NOTE_COUNT
FROM PATIENT P
GO

/****** Object:  View [dbo].[USERS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE VIEW [dbo].[USERS]
AS
SELECT US.USER_UID AS UID, US.USER_QCODE AS QCODE,
	(SELECT U.FULL_NAME FROM PHX_SHARED.dbo.USERS U WHERE U.UID = US.USER_UID) AS FULL_NAME,
	(SELECT T.QCODE FROM USER_SECURITY_TEMPLATES T WHERE T.UID = US.SECURITY_TEMPLATE) AS SECURITY_TEMPLATE,
	US.SECURITY_TOKEN, US.TOKEN_SIGNATURE
FROM USER_SECURITY US
GO

/****** Object:  View [dbo].[vwTransmitBill]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE VIEW [dbo].[vwTransmitBill]
AS
SELECT BH.BILLING, I.CLAIM_EDI AS EDI_CONN, I.XMIT_FORM1 AS EDI_FORM
FROM BILLING_HEADER BH LEFT OUTER JOIN INSURANCE I ON I.UID = BH.PRI_INS
GO

/****** Object:  View [dbo].[vwStatementAgingByDOS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE VIEW [dbo].[vwStatementAgingByDOS]
AS
SELECT A.BILLING,
	CASE WHEN A.DAYS < 30 THEN A.BAL ELSE 0 END AS CURRENT_BALANCE,
	CASE WHEN A.DAYS >= 30 AND A.DAYS < 60 THEN A.BAL ELSE 0 END AS AGING1,
	CASE WHEN A.DAYS >= 60 AND A.DAYS < 90 THEN A.BAL ELSE 0 END AS AGING2,
	CASE WHEN A.DAYS >= 90 AND A.DAYS < 120 THEN A.BAL ELSE 0 END AS AGING3,
	CASE WHEN A.DAYS >= 120 THEN A.BAL ELSE 0 END AS AGING4
FROM (SELECT BH.BILLING, ISNULL(BH.PATIENT_BALANCE, 0) AS BAL, ISNULL(DATEDIFF(day, BH.DATE_OF_SERVICE, GETDATE()), 0) AS DAYS FROM BILLING_HEADER BH) A
GO

/****** Object:  View [dbo].[vwStatementAgingByCreatedDate]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE VIEW [dbo].[vwStatementAgingByCreatedDate]
AS
SELECT A.BILLING,
	CASE WHEN A.DAYS < 30 THEN A.BAL ELSE 0 END AS CURRENT_BALANCE,
	CASE WHEN A.DAYS >= 30 AND A.DAYS < 60 THEN A.BAL ELSE 0 END AS AGING1,
	CASE WHEN A.DAYS >= 60 AND A.DAYS < 90 THEN A.BAL ELSE 0 END AS AGING2,
	CASE WHEN A.DAYS >= 90 AND A.DAYS < 120 THEN A.BAL ELSE 0 END AS AGING3,
	CASE WHEN A.DAYS >= 120 THEN A.BAL ELSE 0 END AS AGING4
FROM (SELECT BH.BILLING, ISNULL(BH.PATIENT_BALANCE, 0) AS BAL, ISNULL(DATEDIFF(day, BH.CREATED, GETDATE()), 0) AS DAYS FROM BILLING_HEADER BH) A
GO

/****** Object:  View [dbo].[vwStatementAgingByDateInsPaid]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE VIEW [dbo].[vwStatementAgingByDateInsPaid]
AS
SELECT A.BILLING,
	CASE WHEN A.DAYS < 30 THEN A.BAL ELSE 0 END AS CURRENT_BALANCE,
	CASE WHEN A.DAYS >= 30 AND A.DAYS < 60 THEN A.BAL ELSE 0 END AS AGING1,
	CASE WHEN A.DAYS >= 60 AND A.DAYS < 90 THEN A.BAL ELSE 0 END AS AGING2,
	CASE WHEN A.DAYS >= 90 AND A.DAYS < 120 THEN A.BAL ELSE 0 END AS AGING3,
	CASE WHEN A.DAYS >= 120 THEN A.BAL ELSE 0 END AS AGING4
FROM (SELECT BH.BILLING, ISNULL(BH.PATIENT_BALANCE, 0) AS BAL, ISNULL(DATEDIFF(day, ISNULL((SELECT MAX(D.Entered_On) FROM BILLING_DETAIL D INNER JOIN TRANSACTION_CODE T ON T.UID = D.TRANSACTION_CODE WHERE D.BILLING = BH.BILLING AND T.CODE_TYPE IN ('1', '2', '3', '4', '5', '6')), BH.DATE_OF_SERVICE), GETDATE()), 0) AS DAYS FROM BILLING_HEADER BH) A
GO

/****** Object:  View [dbo].[vwStatementAgingByDateFirstBilled]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE VIEW [dbo].[vwStatementAgingByDateFirstBilled]
AS
SELECT A.BILLING,
	CASE WHEN A.DAYS < 30 THEN A.BAL ELSE 0 END AS CURRENT_BALANCE,
	CASE WHEN A.DAYS >= 30 AND A.DAYS < 60 THEN A.BAL ELSE 0 END AS AGING1,
	CASE WHEN A.DAYS >= 60 AND A.DAYS < 90 THEN A.BAL ELSE 0 END AS AGING2,
	CASE WHEN A.DAYS >= 90 AND A.DAYS < 120 THEN A.BAL ELSE 0 END AS AGING3,
	CASE WHEN A.DAYS >= 120 THEN A.BAL ELSE 0 END AS AGING4
FROM (SELECT BH.BILLING, ISNULL(BH.PATIENT_BALANCE, 0) AS BAL, ISNULL(DATEDIFF(day, ISNULL((SELECT MIN(H.DATE_TIME) FROM BILLING_HISTORY H WHERE H.BILLING = BH.BILLING), BH.DATE_OF_SERVICE), GETDATE()), 0) AS DAYS FROM BILLING_HEADER BH) A
GO

/****** Object:  StoredProcedure [dbo].[usp_RecalculateBilling]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE PROCEDURE [dbo].[usp_RecalculateBilling] @BillingNumber int, @SkipPatientRollup bit = 0
AS
BEGIN
	SET NOCOUNT ON
	UPDATE BILLING_HEADER SET
		CHARGES = -(-ISNULL((SELECT SUM(D.Extended) FROM BILLING_DETAIL D INNER JOIN TRANSACTION_CODE T ON T.UID = D.TRANSACTION_CODE WHERE D.BILLING = @BillingNumber AND T.CODE_TYPE IN ('C', 'H', 'V', 'T')), 0)),
		PATIENT_PAYMENTS = -ISNULL((SELECT SUM(D.Extended) FROM BILLING_DETAIL D INNER JOIN TRANSACTION_CODE T ON T.UID = D.TRANSACTION_CODE WHERE D.BILLING = @BillingNumber AND T.CODE_TYPE IN ('P', 'X', 'R')), 0),
		PRIMARY_PAYMENTS = -ISNULL((SELECT SUM(D.Extended) FROM BILLING_DETAIL D INNER JOIN TRANSACTION_CODE T ON T.UID = D.TRANSACTION_CODE WHERE D.BILLING = @BillingNumber AND T.CODE_TYPE IN ('1', '4')), 0),
		SECONDARY_PAYMENTS = -ISNULL((SELECT SUM(D.Extended) FROM BILLING_DETAIL D INNER JOIN TRANSACTION_CODE T ON T.UID = D.TRANSACTION_CODE WHERE D.BILLING = @BillingNumber AND T.CODE_TYPE IN ('2', '5')), 0),
		TERTIARY_PAYMENTS = -ISNULL((SELECT SUM(D.Extended) FROM BILLING_DETAIL D INNER JOIN TRANSACTION_CODE T ON T.UID = D.TRANSACTION_CODE WHERE D.BILLING = @BillingNumber AND T.CODE_TYPE IN ('3', '6')), 0),
		ADJUSTMENTS = -ISNULL((SELECT SUM(D.Extended) FROM BILLING_DETAIL D INNER JOIN TRANSACTION_CODE T ON T.UID = D.TRANSACTION_CODE WHERE D.BILLING = @BillingNumber AND T.CODE_TYPE IN ('I', 'A')), 0)
	WHERE BILLING = @BillingNumber
	UPDATE BILLING_HEADER SET BALANCE = CHARGES - PATIENT_PAYMENTS - PRIMARY_PAYMENTS - SECONDARY_PAYMENTS - TERTIARY_PAYMENTS - ADJUSTMENTS
	WHERE BILLING = @BillingNumber
	IF @SkipPatientRollup = 0
		UPDATE PATIENT SET
			PATIENT_BALANCE = (SELECT SUM(ISNULL(PATIENT_BALANCE, 0)) FROM BILLING_HEADER WHERE PTID = PATIENT.UID),
			PRIMARY_BALANCE = (SELECT SUM(ISNULL(PRIMARY_BALANCE, 0)) FROM BILLING_HEADER WHERE PTID = PATIENT.UID),
			SECONDARY_BALANCE = (SELECT SUM(ISNULL(SECONDARY_BALANCE, 0)) FROM BILLING_HEADER WHERE PTID = PATIENT.UID),
			TERTIARY_BALANCE = (SELECT SUM(ISNULL(TERTIARY_BALANCE, 0)) FROM BILLING_HEADER WHERE PTID = PATIENT.UID)
		WHERE UID = (SELECT PTID FROM BILLING_HEADER WHERE BILLING = @BillingNumber)
END
GO

/****** Object:  StoredProcedure [dbo].[usp_RenumberItemOrder]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE PROCEDURE [dbo].[usp_RenumberItemOrder] @BillingNumber int
AS
BEGIN
	SET NOCOUNT ON
	UPDATE BILLING_DETAIL SET ITEM_ORDER = (SELECT COUNT(*) FROM BILLING_DETAIL B2 WHERE B2.BILLING = @BillingNumber
		AND (ISNULL(B2.ITEM_ORDER, 0) < ISNULL(BILLING_DETAIL.ITEM_ORDER, 0) OR (ISNULL(B2.ITEM_ORDER, 0) = ISNULL(BILLING_DETAIL.ITEM_ORDER, 0) AND B2.UID <= BILLING_DETAIL.UID)))
	WHERE BILLING = @BillingNumber
END
GO

/****** Object:  StoredProcedure [dbo].[usp_BDFillDown]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE PROCEDURE [dbo].[usp_BDFillDown] @Billing int
AS
BEGIN
	SET NOCOUNT ON
	UPDATE BILLING_DETAIL SET DOS_From = (SELECT TOP 1 B2.DOS_From FROM BILLING_DETAIL B2 WHERE B2.BILLING = @Billing AND B2.ITEM_ORDER < BILLING_DETAIL.ITEM_ORDER AND B2.DOS_From IS NOT NULL ORDER BY B2.ITEM_ORDER DESC)
	WHERE BILLING = @Billing AND DOS_From IS NULL
	UPDATE BILLING_DETAIL SET DOS_To = (SELECT TOP 1 B2.DOS_To FROM BILLING_DETAIL B2 WHERE B2.BILLING = @Billing AND B2.ITEM_ORDER < BILLING_DETAIL.ITEM_ORDER AND B2.DOS_To IS NOT NULL ORDER BY B2.ITEM_ORDER DESC)
	WHERE BILLING = @Billing AND DOS_To IS NULL
	UPDATE BILLING_DETAIL SET PROVIDER = (SELECT TOP 1 B2.PROVIDER FROM BILLING_DETAIL B2 WHERE B2.BILLING = @Billing AND B2.ITEM_ORDER < BILLING_DETAIL.ITEM_ORDER AND B2.PROVIDER IS NOT NULL ORDER BY B2.ITEM_ORDER DESC)
	WHERE BILLING = @Billing AND PROVIDER IS NULL
END
GO

/****** Object:  StoredProcedure [dbo].[usp_UnpostERAs]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE PROCEDURE [dbo].[usp_UnpostERAs] @ERA_UIDs nvarchar(max)
AS
BEGIN
	SET NOCOUNT ON
	DECLARE @Billing int
	UPDATE ERAS SET POSTED_ON = NULL, POSTED_BY = NULL WHERE N',' + REPLACE(@ERA_UIDs, N' ', N'') + N',' LIKE N'%,' + CAST(UID AS nvarchar(20)) + N',%'
	SELECT @Billing = MIN(BILLING) FROM BILLING_DETAIL WHERE N',' + REPLACE(@ERA_UIDs, N' ', N'') + N',' LIKE N'%,' + CAST(ERA_UID AS nvarchar(20)) + N',%'
	WHILE @Billing IS NOT NULL
	BEGIN
		DELETE FROM BILLING_DETAIL WHERE BILLING = @Billing AND N',' + REPLACE(@ERA_UIDs, N' ', N'') + N',' LIKE N'%,' + CAST(ERA_UID AS nvarchar(20)) + N',%'
		EXEC usp_RecalculateBilling @BillingNumber = @Billing
		SELECT @Billing = MIN(BILLING) FROM BILLING_DETAIL WHERE N',' + REPLACE(@ERA_UIDs, N' ', N'') + N',' LIKE N'%,' + CAST(ERA_UID AS nvarchar(20)) + N',%'
	END
END
GO

/****** Object:  UserDefinedFunction [dbo].[fnPhx_ERA_BILLING_LOOKUP]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE FUNCTION [dbo].[fnPhx_ERA_BILLING_LOOKUP] (@INSID nvarchar(255), @REF6R nvarchar(255), @CLP01 nvarchar(255), @CPT nvarchar(255), @DOS datetime, @CHARGE money,
	@FNAME nvarchar(255), @LNAME nvarchar(255), @MIDDLE nvarchar(255), @UNITS decimal(18, 4), @MOD1 nvarchar(255))
RETURNS TABLE
AS
RETURN
SELECT BH.BILLING, PT.QCODE AS CHART, BH.PTID, ISNULL(BH.CHARGES, 0) AS CHARGES, ISNULL(BH.PATIENT_PAYMENTS, 0) AS PATIENT_PAYMENTS,
	ISNULL(BH.PRIMARY_PAYMENTS, 0) AS PRIMARY_PAYMENTS, ISNULL(BH.SECONDARY_PAYMENTS, 0) AS SECONDARY_PAYMENTS, ISNULL(BH.TERTIARY_PAYMENTS, 0) AS TERTIARY_PAYMENTS,
	ISNULL(BH.ADJUSTMENTS, 0) AS ADJUSTMENTS, ISNULL(BH.BALANCE, 0) AS BALANCE, ISNULL(BH.PRI_ACCEPT_ASSIGNMENT, 0) AS PRI_ACCEPT_ASSIGNMENT,
	ISNULL(I1.UID, -1) AS INS1_UID, ISNULL(I1.QCODE, N'') AS INS1_CODE, ISNULL(I1.CATEGORY1, -1) AS INS1_CAT1, ISNULL(I1.CATEGORY2, -1) AS INS1_CAT2, ISNULL(I1.CATEGORY3, -1) AS INS1_CAT3,
	ISNULL(I2.QCODE, N'') AS INS2_CODE, ISNULL(BH.PRIINSID, N'') AS PRIINSID, ISNULL(BH.SECINSID, N'') AS SECINSID, ISNULL(BH.TERINSID, N'') AS TERINSID,
	ISNULL(BH.CATEGORY1, N'-1') AS CATEGORY1, ISNULL(BH.CATEGORY2, N'-1') AS CATEGORY2
FROM BILLING_HEADER BH
	INNER JOIN PATIENT PT ON PT.UID = BH.PTID
	LEFT OUTER JOIN INSURANCE I1 ON I1.UID = BH.PRI_INS
	LEFT OUTER JOIN INSURANCE I2 ON I2.UID = BH.SEC_INS
WHERE CAST(BH.BILLING AS nvarchar(20)) = @CLP01
	OR (NOT EXISTS (SELECT 1 FROM BILLING_HEADER B2 WHERE CAST(B2.BILLING AS nvarchar(20)) = @CLP01)
	AND (EXISTS (SELECT 1 FROM BILLING_DETAIL BD WHERE BD.BILLING = BH.BILLING AND CAST(BD.UID AS nvarchar(20)) = @REF6R)
	OR (BH.DATE_OF_SERVICE = @DOS AND PT.LNAME = @LNAME AND PT.FNAME = @FNAME AND @INSID IN (BH.PRIINSID, BH.SECINSID, BH.TERINSID))))
GO

EXEC sys.sp_addextendedproperty @name = N'DBVersion', @value = N'25'
GO

INSERT [dbo].[PREFERENCES] ([AUTO_CHART], [HIGHEST_CHART], [DEFAULT_PROVIDER], [DEFAULT_POS], [STATEMENT_AGE_BY], [STATEMENT_PRINT_AGING], [STATEMENT_PRINT_SUMMARY], [STATEMENT_BRACKET_1], [STATEMENT_BRACKET_2], [STATEMENT_BRACKET_3], [STATEMENT_BRACKET_4], [CLAIM_EDI], [BATCH_EDI], [RT_EDI]) VALUES (N'First|5|Last Name
4 digits in this Combo +|1|
', 0, -1, N'11', 0, N'Y', N'Y', 30, 60, 90, 120, -1, -1, -1)
GO

SET IDENTITY_INSERT [dbo].[PICKLIST_HEADERS] ON
GO
INSERT [dbo].[PICKLIST_HEADERS] ([UID], [QCODE], [DESCRIPTION]) VALUES (1, N'CATEGORY1', N'Patient Category 1')
INSERT [dbo].[PICKLIST_HEADERS] ([UID], [QCODE], [DESCRIPTION]) VALUES (2, N'DATETYPE', N'Claim Date Types')
INSERT [dbo].[PICKLIST_HEADERS] ([UID], [QCODE], [DESCRIPTION]) VALUES (3, N'IDQUAL', N'ID Qualifiers')
INSERT [dbo].[PICKLIST_HEADERS] ([UID], [QCODE], [DESCRIPTION]) VALUES (4, N'INSTYPE', N'Insurance Types')
INSERT [dbo].[PICKLIST_HEADERS] ([UID], [QCODE], [DESCRIPTION]) VALUES (5, N'MSPREASON', N'Medicare Secondary Reasons')
INSERT [dbo].[PICKLIST_HEADERS] ([UID], [QCODE], [DESCRIPTION]) VALUES (6, N'INSCAT', N'Insurance Categories')
INSERT [dbo].[PICKLIST_HEADERS] ([UID], [QCODE], [DESCRIPTION]) VALUES (7, N'CATEGORY2', N'Patient Category 2')
INSERT [dbo].[PICKLIST_HEADERS] ([UID], [QCODE], [DESCRIPTION]) VALUES (8, N'BILLCAT1', N'Billing Category 1')
INSERT [dbo].[PICKLIST_HEADERS] ([UID], [QCODE], [DESCRIPTION]) VALUES (9, N'BILLCAT2', N'Billing Category 2')
INSERT [dbo].[PICKLIST_HEADERS] ([UID], [QCODE], [DESCRIPTION]) VALUES (10, N'TCCAT1', N'Transaction Code Category 1')
INSERT [dbo].[PICKLIST_HEADERS] ([UID], [QCODE], [DESCRIPTION]) VALUES (11, N'TCCAT2', N'Transaction Code Category 2')
INSERT [dbo].[PICKLIST_HEADERS] ([UID], [QCODE], [DESCRIPTION]) VALUES (12, N'TCCAT3', N'Transaction Code Category 3')
INSERT [dbo].[PICKLIST_HEADERS] ([UID], [QCODE], [DESCRIPTION]) VALUES (13, N'POS', N'Place of Service')
INSERT [dbo].[PICKLIST_HEADERS] ([UID], [QCODE], [DESCRIPTION]) VALUES (14, N'UNITTYPE', N'Unit Types')
INSERT [dbo].[PICKLIST_HEADERS] ([UID], [QCODE], [DESCRIPTION]) VALUES (15, N'ARSTATUS', N'A/R Status')
GO
SET IDENTITY_INSERT [dbo].[PICKLIST_HEADERS] OFF
GO
INSERT [dbo].[PICKLIST_ITEMS] ([PICKLIST_UID], [QCODE], [DESCRIPTION]) VALUES (13, N'11', N'Office')
INSERT [dbo].[PICKLIST_ITEMS] ([PICKLIST_UID], [QCODE], [DESCRIPTION]) VALUES (13, N'12', N'Home')
INSERT [dbo].[PICKLIST_ITEMS] ([PICKLIST_UID], [QCODE], [DESCRIPTION]) VALUES (13, N'21', N'Inpatient Hospital')
INSERT [dbo].[PICKLIST_ITEMS] ([PICKLIST_UID], [QCODE], [DESCRIPTION]) VALUES (13, N'22', N'On Campus-Outpatient Hospital')
INSERT [dbo].[PICKLIST_ITEMS] ([PICKLIST_UID], [QCODE], [DESCRIPTION]) VALUES (13, N'23', N'Emergency Room - Hospital')
INSERT [dbo].[PICKLIST_ITEMS] ([PICKLIST_UID], [QCODE], [DESCRIPTION]) VALUES (13, N'31', N'Skilled Nursing Facility')
INSERT [dbo].[PICKLIST_ITEMS] ([PICKLIST_UID], [QCODE], [DESCRIPTION]) VALUES (13, N'81', N'Independent Laboratory')
GO
INSERT [dbo].[ANSI_CODES] ([FILE_TYPE], [SEGMENT], [ELEMENT], [VALUE], [DEFINITION], [DISPLAY_ORDER], [EXTENDED_VALUES]) VALUES (N'271', N'EB', N'1', N'1', N'Active Coverage', 1, NULL)
INSERT [dbo].[ANSI_CODES] ([FILE_TYPE], [SEGMENT], [ELEMENT], [VALUE], [DEFINITION], [DISPLAY_ORDER], [EXTENDED_VALUES]) VALUES (N'271', N'EB', N'1', N'6', N'Inactive', 6, NULL)
INSERT [dbo].[ANSI_CODES] ([FILE_TYPE], [SEGMENT], [ELEMENT], [VALUE], [DEFINITION], [DISPLAY_ORDER], [EXTENDED_VALUES]) VALUES (N'271', N'EB', N'1', N'A', N'Co-Insurance', 10, NULL)
INSERT [dbo].[ANSI_CODES] ([FILE_TYPE], [SEGMENT], [ELEMENT], [VALUE], [DEFINITION], [DISPLAY_ORDER], [EXTENDED_VALUES]) VALUES (N'271', N'EB', N'1', N'B', N'Co-Payment', 11, NULL)
INSERT [dbo].[ANSI_CODES] ([FILE_TYPE], [SEGMENT], [ELEMENT], [VALUE], [DEFINITION], [DISPLAY_ORDER], [EXTENDED_VALUES]) VALUES (N'271', N'EB', N'1', N'C', N'Deductible', 12, NULL)
INSERT [dbo].[ANSI_CODES] ([FILE_TYPE], [SEGMENT], [ELEMENT], [VALUE], [DEFINITION], [DISPLAY_ORDER], [EXTENDED_VALUES]) VALUES (N'271', N'EB', N'2', N'IND', N'Individual', 1, NULL)
INSERT [dbo].[ANSI_CODES] ([FILE_TYPE], [SEGMENT], [ELEMENT], [VALUE], [DEFINITION], [DISPLAY_ORDER], [EXTENDED_VALUES]) VALUES (N'271', N'EB', N'2', N'FAM', N'Family', 2, NULL)
INSERT [dbo].[ANSI_CODES] ([FILE_TYPE], [SEGMENT], [ELEMENT], [VALUE], [DEFINITION], [DISPLAY_ORDER], [EXTENDED_VALUES]) VALUES (N'271', N'EB', N'3', N'30', N'Health Benefit Plan Coverage', 1, N'|270|CPY|')
INSERT [dbo].[ANSI_CODES] ([FILE_TYPE], [SEGMENT], [ELEMENT], [VALUE], [DEFINITION], [DISPLAY_ORDER], [EXTENDED_VALUES]) VALUES (N'271', N'EB', N'6', N'23', N'Calendar Year', 1, NULL)
INSERT [dbo].[ANSI_CODES] ([FILE_TYPE], [SEGMENT], [ELEMENT], [VALUE], [DEFINITION], [DISPLAY_ORDER], [EXTENDED_VALUES]) VALUES (N'271', N'EB', N'6', N'27', N'Visit', 2, NULL)
INSERT [dbo].[ANSI_CODES] ([FILE_TYPE], [SEGMENT], [ELEMENT], [VALUE], [DEFINITION], [DISPLAY_ORDER], [EXTENDED_VALUES]) VALUES (N'271', N'EB', N'6', N'29', N'Remaining', 3, NULL)
GO
