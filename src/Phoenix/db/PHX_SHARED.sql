-- PHX_SHARED: the shared database (users, practices, serials); seed backup PHX_SHARED_SEED.bak.
/****** Object:  Table [dbo].[AGENT_LOG]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[AGENT_LOG](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[LOG_TIME] [datetime] NOT NULL DEFAULT (GETDATE()),
	[LOG_LEVEL] [nvarchar](20) NULL,
	[MACHINE_NAME] [nvarchar](255) NULL,
	[MESSAGE] [nvarchar](max) NULL,
	[SOURCE] [nvarchar](255) NULL,
 CONSTRAINT [PK_AGENT_LOG_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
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

/****** Object:  Table [dbo].[FILE_TYPES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[FILE_TYPES](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[DESCRIPTION] [nvarchar](max) NULL,
	[QCODE] [nvarchar](255) NULL,
 CONSTRAINT [PK_FILE_TYPES_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[LOGGED_IN_USERS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[LOGGED_IN_USERS](
	[LOGIN_UID] [int] IDENTITY(1,1) NOT NULL,
	[UID] [int] NULL,
	[PRACTICE_UID] [int] NULL,
	[SESSION_ID] [int] NULL,
	[LOGIN_TIME] [datetime] NULL,
	[HOST_NAME] [nvarchar](255) NULL,
	[PROGRAM_NAME] [nvarchar](255) NULL,
	[LAST_ACTIVITY] [datetime] NULL,
	[PRACTICE_ENTERED_TIME] [datetime] NULL,
 CONSTRAINT [PK_LOGGED_IN_USERS_20250101] PRIMARY KEY CLUSTERED ([LOGIN_UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[PRACTICES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[PRACTICES](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[PRACTICE_NAME] [nvarchar](255) NULL,
	[DATABASE_NAME] [nvarchar](255) NULL,
	[INACTIVE] [int] NULL,
	[LAST_OPENED] [datetime] NULL,
	[OPENED_BY] [int] NULL,
 CONSTRAINT [PK_PRACTICES_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[QUOTES]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[QUOTES](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[Quote] [nvarchar](255) NULL,
	[Author] [nvarchar](255) NULL,
	[Last_Shown] [datetime] NULL,
	[Added_By] [nvarchar](255) NULL,
	[Modified_BY] [nvarchar](255) NULL,
	[Votes] [int] NULL,
	[Score] [int] NULL,
	[Average_Score] [decimal](18, 2) NULL,
 CONSTRAINT [PK_QUOTES_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[REG_CONTACT]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[REG_CONTACT](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[CONTACT_ADDRESS1] [nvarchar](255) NULL,
	[CONTACT_ADDRESS2] [nvarchar](255) NULL,
	[CONTACT_CITY] [nvarchar](255) NULL,
	[CONTACT_EMAIL] [nvarchar](255) NULL,
	[CONTACT_FAX] [nvarchar](255) NULL,
	[CONTACT_NAME] [nvarchar](255) NULL,
	[CONTACT_PHONE] [nvarchar](255) NULL,
	[CONTACT_STATE] [nvarchar](255) NULL,
	[CONTACT_ZIP] [nvarchar](255) NULL,
	[REGISTERED_NAME] [nvarchar](255) NULL,
	[RESELLER_ID] [nvarchar](255) NULL,
	[RESELLER_NAME] [nvarchar](255) NULL,
	[SPECIALTY] [nvarchar](255) NULL,
 CONSTRAINT [PK_REG_CONTACT_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[SERIALS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[SERIALS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[SERIAL] [nvarchar](255) NULL,
	[STATUS] [nvarchar](50) NULL,
	[LICENSE] [nvarchar](255) NULL,
	[ASSURANCE_EXPIRES] [datetime2](7) NULL,
	[REGISTERED_DATE] [datetime2](7) NULL,
	[ACTIVATION_KEY] [nvarchar](255) NULL,
	[LAST_PERF_BASELINE] [datetime2](7) NULL,
	[PERF_BASELINE_CRC] [nvarchar](255) NULL,
	[LAST_STATS_UPDATE] [datetime2](7) NULL,
	[STATS_UPDATE_CRC] [nvarchar](255) NULL,
	[LAST_PROV_CHECK] [datetime2](7) NULL,
	[PROV_CHECK_CRC] [nvarchar](255) NULL,
 CONSTRAINT [PK_SERIALS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[SITE_SECURITY_POLICY]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[SITE_SECURITY_POLICY](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[DISABLE_COUNT] [int] NULL,
	[DISABLE_TIME] [int] NULL,
	[INVITE_EXPIRES] [int] NULL,
	[PASS_EXP] [int] NULL,
	[PASS_EXP_DAYS] [int] NULL,
	[PW_CASE_SENSITIVE] [int] NULL,
	[PW_CHARACTERS] [int] NULL,
	[PW_HX] [int] NULL,
	[PW_HX_COUNT] [int] NULL,
	[PW_HX_DAYS] [int] NULL,
	[PW_HX_TIME] [int] NULL,
	[PW_LEN] [int] NULL,
	[PW_NUMBERS] [int] NULL,
	[WARN_ACCT_EXP] [int] NULL,
	[WARN_ACCT_EXP_DAYS] [int] NULL,
	[WARN_PASS_EXP] [int] NULL,
	[WARN_PASS_EXP_DAYS] [int] NULL,
 CONSTRAINT [PK_SITE_SECURITY_POLICY_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[USERS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[USERS](
	[UID] [int] IDENTITY(1,1) NOT NULL,
	[QCODE] [nvarchar](255) NULL,
	[FULL_NAME] [nvarchar](255) NULL,
	[FIRST_NAME] [nvarchar](255) NULL,
	[MIDDLE_INITIAL] [nvarchar](255) NULL,
	[LAST_NAME] [nvarchar](255) NULL,
	[INITIALS] [nvarchar](255) NULL,
	[EMAIL] [nvarchar](255) NULL,
	[MOBILE] [nvarchar](255) NULL,
	[PASSWORD_HASH] [nvarchar](255) NULL,
	[SECURITY_PIN] [nvarchar](255) NULL,
	[SECURITY_HASH] [nvarchar](255) NULL,
	[PROVIDER_PIN] [nvarchar](255) NULL,
	[USE_WINDOWS_LOGIN] [bit] NULL,
	[WINDOWS_USERNAME] [nvarchar](255) NULL,
	[ACCOUNT_STATUS] [int] NULL,
	[INVALID_LOGIN_COUNT] [int] NULL,
	[LOCKOUT_UNTIL] [datetime] NULL,
	[CHANGE_PW] [int] NULL,
	[PW_CHANGED] [datetime] NULL,
	[USER_EXPIRES] [datetime] NULL,
	[INACTIVE] [int] NULL,
	[SA] [bit] NULL,
	[DB] [int] NULL,
	[LAST_PRACTICE] [int] NULL,
	[DEFAULT_IMPORT_PATH] [nvarchar](255) NULL,
	[TAMPER_HASH] [nvarchar](255) NULL,
	[USER_PIC] [varbinary](max) NULL,
	[USER_TYPE] [int] NULL,
 CONSTRAINT [PK_USERS_20250101] PRIMARY KEY CLUSTERED ([UID] ASC)
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[USER_PRACTICE]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[USER_PRACTICE](
	[PRACTICE_UID] [int] NULL,
	[DATABASE_NAME] [nvarchar](255) NULL,
	[STATUS] [int] NULL,
	[USER_UID] [int] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[USER_PW_HISTORY]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[USER_PW_HISTORY](
	[UID] [int] NULL,
	[PASSWORD_HASH] [nvarchar](255) NULL,
	[PW_CHANGED] [datetime] NULL
) ON [PRIMARY]
GO

/****** Object:  Table [dbo].[ZIPS]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE TABLE [dbo].[ZIPS](
	[CITY] [nvarchar](255) NULL,
	[STATE] [nvarchar](255) NULL,
	[ZIPCODE] [nvarchar](255) NULL
) ON [PRIMARY]
GO

/****** Object:  StoredProcedure [dbo].[usp_FindUserByUID]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE PROCEDURE [dbo].[usp_FindUserByUID] @UID int
AS
BEGIN
	SET NOCOUNT ON
	DECLARE @SQL nvarchar(max)
	SET @SQL = N''
	SELECT @SQL = @SQL + CASE WHEN @SQL = N'' THEN N'' ELSE N' UNION ALL ' END
		+ N'SELECT ' + CAST(UID AS nvarchar(10)) + N' AS PRACTICE_UID, N''' + REPLACE(PRACTICE_NAME, N'''', N'''''') + N''' AS PRACTICE_NAME, N'''
		+ REPLACE(DATABASE_NAME, N'''', N'''''') + N''' AS DATABASE_NAME, STATUS, DBA FROM ' + QUOTENAME(DATABASE_NAME) + N'.dbo.USER_SECURITY WHERE USER_UID = @UID'
	FROM PRACTICES WHERE DB_ID(DATABASE_NAME) IS NOT NULL
	IF @SQL = N''
		SELECT CAST(NULL AS int) AS PRACTICE_UID, CAST(NULL AS nvarchar(255)) AS PRACTICE_NAME, CAST(NULL AS nvarchar(255)) AS DATABASE_NAME, CAST(NULL AS int) AS STATUS, CAST(NULL AS int) AS DBA WHERE 1 = 0
	ELSE
		EXEC sp_executesql @SQL, N'@UID int', @UID = @UID
END
GO

/****** Object:  StoredProcedure [dbo].[usp_ProcessSecurityMaintenance]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE PROCEDURE [dbo].[usp_ProcessSecurityMaintenance]
AS
BEGIN
	SET NOCOUNT ON
	UPDATE USERS SET ACCOUNT_STATUS = 1, INVALID_LOGIN_COUNT = 0
	WHERE ISNULL(SA, 0) = 0 AND ISNULL(ACCOUNT_STATUS, 0) <> 1
		AND INVALID_LOGIN_COUNT >= (SELECT MAX(DISABLE_COUNT) FROM SITE_SECURITY_POLICY WHERE DISABLE_COUNT > 0)
	UPDATE USERS SET LOCKOUT_UNTIL = DATEADD(minute, (SELECT MAX(DISABLE_TIME) FROM SITE_SECURITY_POLICY), GETDATE()), INVALID_LOGIN_COUNT = 0
	WHERE SA = 1 AND INVALID_LOGIN_COUNT >= (SELECT MAX(DISABLE_COUNT) FROM SITE_SECURITY_POLICY WHERE DISABLE_COUNT > 0)
	UPDATE USERS SET ACCOUNT_STATUS = 2
	WHERE USER_EXPIRES < GETDATE() AND ISNULL(ACCOUNT_STATUS, 0) <> 2
END
GO

/****** Object:  StoredProcedure [dbo].[usp_FindPracticesWithNDCLytecVersion]    Script Date: 1/1/2025 12:00:00 AM ******/
CREATE PROCEDURE [dbo].[usp_FindPracticesWithNDCLytecVersion]
AS
BEGIN
	SET NOCOUNT ON
	SELECT name AS PracticeName, name AS DatabaseName FROM sys.databases
	WHERE OBJECT_ID(QUOTENAME(name) + N'.dbo.[NDCLytec User]') IS NOT NULL
	ORDER BY name
END
GO

SET IDENTITY_INSERT [dbo].[USERS] ON
GO
INSERT [dbo].[USERS] ([UID], [QCODE], [FULL_NAME], [FIRST_NAME], [LAST_NAME], [PASSWORD_HASH], [USE_WINDOWS_LOGIN], [ACCOUNT_STATUS], [INVALID_LOGIN_COUNT], [CHANGE_PW], [INACTIVE], [SA], [DB]) VALUES (1, N'ADMIN', N'Administrator', N'System', N'Administrator', N'0:wrTOf6QGs5iNQISA2HVQ6w==:100000:Bwdm6cS/qUrMekU2nomkNSloLR0C8yzdRMNV00eAKNQ=', 0, 0, 0, 0, 0, 1, 1)
GO
SET IDENTITY_INSERT [dbo].[USERS] OFF
GO
INSERT [dbo].[SITE_SECURITY_POLICY] ([PASS_EXP], [PASS_EXP_DAYS], [WARN_PASS_EXP], [WARN_PASS_EXP_DAYS], [WARN_ACCT_EXP], [WARN_ACCT_EXP_DAYS], [PW_HX], [PW_HX_COUNT], [PW_HX_TIME], [PW_HX_DAYS], [PW_NUMBERS], [PW_CHARACTERS], [PW_LEN], [DISABLE_COUNT], [DISABLE_TIME], [INVITE_EXPIRES], [PW_CASE_SENSITIVE]) VALUES (0, 30, 0, 5, 0, 5, 0, 5, 0, 90, 0, 0, 7, 10, 10, 14, 0)
GO
INSERT [dbo].[FILE_TYPES] ([QCODE], [DESCRIPTION]) VALUES (N'837P', N'Professional Claims (837P)')
INSERT [dbo].[FILE_TYPES] ([QCODE], [DESCRIPTION]) VALUES (N'837I', N'Institutional Claims (837I)')
INSERT [dbo].[FILE_TYPES] ([QCODE], [DESCRIPTION]) VALUES (N'270', N'Eligibility Inquiry (270)')
INSERT [dbo].[FILE_TYPES] ([QCODE], [DESCRIPTION]) VALUES (N'276', N'Claim Status Inquiry (276)')
INSERT [dbo].[FILE_TYPES] ([QCODE], [DESCRIPTION]) VALUES (N'835', N'Remittance Advice (835)')
GO
