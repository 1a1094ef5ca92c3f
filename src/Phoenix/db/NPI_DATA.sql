-- NPI_DATA: the NPI registry database that NPI Database (frmNPILoader) loads; made at install
-- beside PHX_SHARED (on the SQL Server stand-in: start.sh, at each start, when absent).
IF DB_ID('NPI_DATA') IS NULL CREATE DATABASE [NPI_DATA]
GO

/****** Object:  Table [dbo].[NPI_DATA]    Script Date: 1/1/2025 12:00:00 AM ******/
IF OBJECT_ID('NPI_DATA.dbo.NPI_DATA') IS NULL
CREATE TABLE [NPI_DATA].[dbo].[NPI_DATA](
	[NPI] [nvarchar](10) NULL,
	[ENTITY_TYPE] [nvarchar](1) NULL,
	[Company] [nvarchar](255) NULL,
	[Provider_Last] [nvarchar](255) NULL,
	[Provider_First] [nvarchar](255) NULL,
	[Provider_Middle] [nvarchar](255) NULL,
	[Provider_Prefix] [nvarchar](255) NULL,
	[Provider_Suffix] [nvarchar](255) NULL,
	[Provider_Credential] [nvarchar](255) NULL,
	[Provider_Address1] [nvarchar](255) NULL,
	[Provider_Address2] [nvarchar](255) NULL,
	[Provider_City] [nvarchar](255) NULL,
	[Provider_State] [nvarchar](255) NULL,
	[Provider_Zip] [nvarchar](255) NULL,
	[Provider_Country] [nvarchar](255) NULL,
	[Provider_Telephone] [nvarchar](255) NULL,
	[Provider_Fax] [nvarchar](255) NULL,
	[Provider_Taxonomy] [nvarchar](255) NULL
) ON [PRIMARY]
GO
