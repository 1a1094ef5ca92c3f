Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid.Views.Base
Imports Ionic.Zip
Imports Rebex.Mime.Headers
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports DevExpress.XtraGrid

Partial Public Class frmTransmit
    Inherits System.Windows.Forms.Form

#Region "Claim File Creation"

    ''' <summary>
    ''' Builds one claim file for the given bills, names, writes and optionally zips it according to
    ''' the EDI connection, stores it in ANSI_FILES and logs it in billing history. Returns the new
    ''' ANSI_FILES UID, or -1 if the insert failed.
    ''' </summary>
    Private Function GenerateClaimFile(sBills As String, iReportUID As Integer, iEDIUID As Integer) As Integer

        ''Get proper batchid, pass to ProcessFileMakerReport and also rename the file
        Dim BatchID As String = "1000"

        Using cm2 As New SqlClient.SqlCommand("SELECT ISNULL(MAX(BATCHID), 1000) FROM ANSI_FILES", cnLocal)

            Try
                Using dr As SqlClient.SqlDataReader = cm2.ExecuteReader()
                    While dr.Read()
                        ' The next batch is one past the highest stored BATCHID, and 1000 when the
                        ' table is empty, so the first batch is 1001; if this query fails, BatchID
                        ' stays "1000".
                        BatchID = dr(0) + 1
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        Dim CXName As String = ""
        AddListBoxMessage("Generating Claim File with Batch ID: " & BatchID)
        ' BatchID is chosen before the report runs and before the ANSI_FILES insert, so the file
        ' content, the file name and the stored row all carry the same ID.
        Dim strText As String = ProcessFileMakerReport(sBills, iReportUID, BatchID)

        AddListBoxMessage("Formatting Claim File")
        strText = AnsiPostFormats(strText)

        Dim strFileName As String = "CLAIMS_" & Now.ToString("yyMMdd") & "_" & Now.ToString("HHmmss") & "_Batch_" & BatchID & ".txt"

        Dim dt As New DataTable

        ' When both an '837P' row and a row for the report's own FILE_TYPE exist, ORDER BY
        ' FILE_TYPE DESC with TOP (1) keeps the one whose type sorts last as text, and only that
        ' row's settings apply.
        Using cm As New SqlClient.SqlCommand("SELECT TOP (1) EDI_HEADER.CX_NAME, EDI_DETAIL.* FROM EDI_DETAIL INNER JOIN EDI_HEADER ON EDI_DETAIL.EDI_UID = EDI_HEADER.UID WHERE EDI_UID=@EDI_UID AND (FILE_TYPE = '837P' OR FILE_TYPE = (SELECT FILE_TYPE FROM REPORT_HEADER WHERE UID=@REPORTUID)) ORDER BY FILE_TYPE DESC", cnLocal)

            cm.Parameters.AddWithValue("@EDI_UID", iEDIUID)
            cm.Parameters.AddWithValue("@REPORTUID", iReportUID)
            Try
                Using dr As SqlClient.SqlDataReader = cm.ExecuteReader()
                    dt.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Using
        ' With no matching connection row, the default CLAIMS_ name is kept, no file is written,
        ' and the batch is still stored and logged.
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                ''Add code to rename file here and possible create output file
                Dim sRename As String = .Item("RENAME").ToString
                Dim sCompress As String = .Item("COMPRESS").ToString
                Dim sPassword As String = .Item("ENCRYPTION_PASSWORD").ToString
                Dim filePath As String = .Item("FILE_PATH").ToString
                CXName = .Item("CX_NAME")

                If sRename <> "" Then
                    ''Renaming file manually
                    AddListBoxMessage("Renaming Claim File")

                    If sRename.Contains("{YYYYMMDD}") Then
                        sRename = sRename.Replace("{YYYYMMDD}", Now.ToString("yyyyMMdd"))
                    End If

                    If sRename.Contains("{YYMMDD}") Then
                        sRename = sRename.Replace("{YYMMDD}", Now.ToString("yyMMdd"))
                    End If

                    If sRename.Contains("{YYMMDDHH}") Then
                        ' This token and the two longer ones expand with a four-digit year, e.g.
                        ' yyyyMMddHH, unlike {YYMMDD}. The closing brace keeps {YYMMDD} from
                        ' matching inside them, so the order of these replacements does not
                        ' matter.
                        sRename = sRename.Replace("{YYMMDDHH}", Now.ToString("yyyyMMddHH"))
                    End If

                    If sRename.Contains("{YYMMDDHHMM}") Then
                        sRename = sRename.Replace("{YYMMDDHHMM}", Now.ToString("yyyyMMddHHmm"))
                    End If

                    If sRename.Contains("{YYMMDDHHMMSS}") Then
                        sRename = sRename.Replace("{YYMMDDHHMMSS}", Now.ToString("yyyyMMddHHmmss"))
                    End If

                    ''Batch ID files
                    If InStr(1, sRename, "#") > 0 Then
                        ''Check for tokens with #'s
                        If InStr(1, sRename, "######") > 0 Then
                            ''We are going to assume that the batchid will be at least 6 characters and the same for the others having the amount of # to make the batchid length to determine the truncation
                            If BatchID.Length > 6 Then
                                ' Only the longest run of # found is replaced, and each # takes
                                ' one of the last digits of BatchID; e.g. BatchID 1234567 fills
                                ' ###### as 234567. An ID no longer than the run goes in whole and
                                ' unpadded, so #### with 1001 gives 1001.
                                sRename = Replace(sRename, "######", BatchID.Substring(BatchID.Length - 6))
                            Else
                                'If not enough characters then just put in prent for all of the #, no cutting
                                sRename = Replace(sRename, "######", BatchID)
                            End If

                        ElseIf InStr(1, sRename, "#####") > 0 Then
                            If BatchID.Length > 5 Then
                                sRename = Replace(sRename, "#####", BatchID.Substring(BatchID.Length - 5))
                            Else
                                'If not enough characters then just put in prent for all of the #, no cutting
                                sRename = Replace(sRename, "#####", BatchID)
                            End If

                        ElseIf InStr(1, sRename, "####") > 0 Then
                            If BatchID.Length > 4 Then
                                sRename = Replace(sRename, "####", BatchID.Substring(BatchID.Length - 4))
                            Else
                                'If not enough characters then just put in prent for all of the #, no cutting
                                sRename = Replace(sRename, "####", BatchID)
                            End If

                        ElseIf InStr(1, sRename, "###") > 0 Then
                            If BatchID.Length > 3 Then
                                sRename = Replace(sRename, "###", BatchID.Substring(BatchID.Length - 3))
                            Else
                                'If not enough characters then just put in prent for all of the #, no cutting
                                sRename = Replace(sRename, "###", BatchID)
                            End If

                        ElseIf InStr(1, sRename, "##") > 0 Then
                            If BatchID.Length > 2 Then
                                sRename = Replace(sRename, "##", BatchID.Substring(BatchID.Length - 2))
                            Else
                                'If not enough characters then just put in prent for all of the #, no cutting
                                sRename = Replace(sRename, "##", BatchID)
                            End If

                        Else
                            If BatchID.Length > 1 Then
                                ' With no run of two or more, every single # becomes the last
                                ' digit of BatchID.
                                sRename = Replace(sRename, "#", BatchID.Substring(BatchID.Length - 1))
                            Else
                                'If not enough characters then just put in prent for all of the #, no cutting
                                sRename = Replace(sRename, "#", BatchID)
                            End If

                        End If
                    End If
                    strFileName = sRename
                    AddListBoxMessage("Claim File Name: " & sRename)

                End If
                ''Now we have the filename, so let's see if it need to put out a phyical file
                If IsNumeric(.Item("FILE_OPTIONS")) Then
                    ' A FILE_OPTIONS value above 0 writes the file, and 2 also opens it; a missing
                    ' or non-numeric value writes nothing.
                    If .Item("FILE_OPTIONS") > 0 Then
                        'We have an output file
                        AddListBoxMessage("Outputting Physical File from Claim Data")

                        'Check to see if the filepath is accessible, make a generic one if not to put rather than crash or use file location that already exists
                        If (Not System.IO.Directory.Exists(filePath)) Then
                            ' If the configured folder is missing, the file goes to this fixed
                            ' folder, which is created one level at a time.
                            filePath = "C:\ProgramData\SELRABEX\PHX\ANSIFILES"
                            If (Not System.IO.Directory.Exists("C:\ProgramData\SELRABEX\")) Then
                                System.IO.Directory.CreateDirectory("C:\ProgramData\SELRABEX\")
                            End If
                            If (Not System.IO.Directory.Exists("C:\ProgramData\SELRABEX\PHX")) Then
                                System.IO.Directory.CreateDirectory("C:\ProgramData\SELRABEX\PHX")
                            End If

                            If (Not System.IO.Directory.Exists("C:\ProgramData\SELRABEX\PHX\ANSIFILES")) Then
                                System.IO.Directory.CreateDirectory("C:\ProgramData\SELRABEX\PHX\ANSIFILES")
                            End If

                        End If
                        Dim FullFilePath As String = EndingSlash(filePath) & strFileName
                        ' Existing line breaks are removed and one is added after each ~ segment
                        ' terminator, so the written file has one segment per line.
                        strText = strText.Replace(vbCrLf, "")
                        strText = strText.Replace("~", "~" & vbCrLf)
                        If System.IO.File.Exists(FullFilePath) Then
                            ' A file left under the same name by an earlier run is replaced.
                            System.IO.File.Delete(FullFilePath)
                        End If
                        System.IO.File.WriteAllText(FullFilePath, strText)

                        If .Item("FILE_OPTIONS") = 2 Then
                            'Display file in viewport popup
                            AddListBoxMessage("Displaying File Data as Per Settings in EDI Connections")
                            Process.Start(FullFilePath)

                        End If

                        If sCompress <> "" Then
                            If System.IO.File.Exists(FullFilePath) Then

                                ''Check to see if we have any Batch ID filename affects, return as ############ would invalidate properly replacing with BatchID
                                If sCompress.Contains("####") Then
                                    If BatchID.Length > 4 Then
                                        sCompress = sCompress.Replace("####", BatchID.Substring(BatchID.Length - 4))
                                    Else
                                        'If not enough characters then just put in prent for all of the #, no cutting
                                        sCompress = sCompress.Replace("####", BatchID)
                                    End If

                                ElseIf sCompress.Contains("###") Then
                                    If BatchID.Length > 3 Then
                                        sCompress = sCompress.Replace("###", BatchID.Substring(BatchID.Length - 3))
                                    Else
                                        'If not enough characters then just put in prent for all of the #, no cutting
                                        sCompress = sCompress.Replace("###", BatchID)
                                    End If

                                ElseIf sCompress.Contains("##") Then
                                    If BatchID.Length > 2 Then
                                        sCompress = sCompress.Replace("##", BatchID.Substring(BatchID.Length - 2))
                                    Else
                                        'If not enough characters then just put in prent for all of the #, no cutting
                                        sCompress = sCompress.Replace("##", BatchID)
                                    End If

                                Else
                                    If BatchID.Length > 1 Then
                                        sCompress = sCompress.Replace("#", BatchID.Substring(BatchID.Length - 1))
                                    Else
                                        'If not enough characters then just put in prent for all of the #, no cutting
                                        sCompress = sCompress.Replace("#", BatchID)
                                    End If

                                End If

                                ''assume not directory if no backslash is present, so instead add the file location again if not there
                                If Not sCompress.Contains("\") Then
                                    ' A bare zip name is joined to filePath, so the zip sits next
                                    ' to the claim file.
                                    sCompress = EndingSlash(filePath) & sCompress
                                End If
                                If System.IO.File.Exists(sCompress) Then
                                    System.IO.File.Delete(sCompress)
                                End If
                                'Compress file
                                AddListBoxMessage("Compressing File!")


                                Using zip As New Ionic.Zip.ZipFile()
                                    ' The empty directory argument places the file at the root of
                                    ' the zip, without its folder path.
                                    zip.AddFile(FullFilePath, "")
                                    ' With no password set, the zip is written unencrypted.
                                    If sPassword <> "" Then
                                        zip.Password = sPassword
                                    End If
                                    zip.Save(sCompress)
                                End Using


                                AddListBoxMessage(sCompress & " created")
                            End If
                        End If
                    End If
                End If

            End With
        End If

        ' -1 is returned when the insert fails.
        Dim iAnsiFilesUID As Integer = -1
        Using cmA As New SqlClient.SqlCommand("INSERT INTO [ANSI_FILES] ([BATCHID],[EDI_UID],[FILE_TYPE],[FILE_DIRECTION],[FILE_TEXT], [FILE_DATE], [FILE_NAME]) " _
                    & "VALUES (@BATCHID,@EDI_UID,@FILE_TYPE,@FILE_DIRECTION,@FILE_TEXT,@FILE_DATE, @FILE_NAME); SELECT @@IDENTITY", cnLocal)

            cmA.Parameters.AddWithValue("@BATCHID", BatchID)
            cmA.Parameters.AddWithValue("@EDI_UID", iEDIUID)
            ' FILE_TYPE is always stored as "837", whatever type the connection row carried.
            cmA.Parameters.AddWithValue("@FILE_TYPE", "837")
            cmA.Parameters.AddWithValue("@FILE_DIRECTION", 1)
            ' The stored text never has line breaks, whether or not they were added for the
            ' physical file.
            cmA.Parameters.AddWithValue("@FILE_TEXT", strText.Replace(vbCrLf, ""))
            cmA.Parameters.AddWithValue("@FILE_DATE", Now)

            ' This is the claim file name, not the zip name.
            cmA.Parameters.AddWithValue("@FILE_NAME", strFileName)

            Try

                iAnsiFilesUID = cmA.ExecuteScalar()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        AddListBoxMessage("Claim File " & strFileName & " added to ANSI Files table with UID " & iAnsiFilesUID)
        ' The history entry is written even if the insert failed and the UID is -1.
        WriteBillingHxMultiBill(sBills, -2, "CLM_TRANSMITTED", "Claim Transmitted to " & CXName & "(UID:" & iEDIUID & ")", "Report ID:" & iReportUID, "", "Batch ID:" & BatchID)

        Return iAnsiFilesUID

    End Function

#End Region


End Class
