' Splits a large 835 remittance file into smaller .era files. cmdBrowse_Click puts the chosen path
' into txtERAFileName, and cmdRun_Click reads that path line by line. It drops the input's own
' envelope and header lines and gathers the other lines in sRecords. Each output file wraps the
' gathered lines in the fixed sHeader and sFooter. A file is written when the LX count reaches
' 1000 and again when the SE line arrives.
Imports System.IO

Public Class frmLargeERAParser

    Private Sub cmdBrowse_Click(sender As Object, e As EventArgs) Handles cmdBrowse.Click
        With cdlOpenFile
            .ShowDialog()
            ' cmdRun_Click reads the path from this text box and nothing else.
            txtERAFileName.Text = .FileName
        End With
    End Sub

    Private Sub cmdRun_Click(sender As Object, e As EventArgs) Handles cmdRun.Click

        Dim oWriter As StreamWriter
        ' iRecord counts LX lines since the last write, and iFile numbers the output files from 0.
        Dim iRecord As Integer = 0
        Dim iFile As Integer = 0
        Dim sHeader As String
        Dim sFooter As String

        ' These fixed segments go, unchanged, ahead of every output file. Each ends in ~ plus
        ' CRLF, so the output keeps one segment per line.
        sHeader = "ISA*00*          *00*          *ZZ*610442         *ZZ*C1J            *250225*1911*|*00501*000000652*0*P*>~" & vbCrLf
        sHeader &= "GS*HP*610442*C1J*20250225*1911*652*X*005010X221A1~" & vbCrLf
        sHeader &= "ST*835*0005~" & vbCrLf
        sHeader &= "BPR*I*582954.26*C*ACH*CCP*01*042000013*DA*153499278239*1680217053**01*122000247*DA*1194449680*20250303~" & vbCrLf
        sHeader &= "TRN*1*050508054*1680217053*1~" & vbCrLf
        sHeader &= "REF*EV*C1J~" & vbCrLf
        sHeader &= "DTM*405*20250215~" & vbCrLf
        sHeader &= "N1*PR*STATE OF CALIFORNIA - DEPARTMENT OF HEALTH CARE SERVICES~" & vbCrLf
        sHeader &= "N3*714 P STREET RM 950*P.O. BOX 942732~" & vbCrLf
        sHeader &= "N4*SACRAMENTO*CA*942347320~" & vbCrLf
        sHeader &= "PER*BL*Department of Health Care Services - Medi-Cal*TE*8005415555*UR*www.medi-cal.ca.gov~" & vbCrLf
        sHeader &= "N1*PE*NORTHWIND CLINIC ASSOCIATES*XX*1245623156~" & vbCrLf
        sHeader &= "REF*TJ*271882511~" & vbCrLf

        ' This trailer is the same for every output file. Its counts are not recomputed per file.
        sFooter = "SE*1004745*0005~" & vbCrLf
        sFooter &= "GE*13*652~" & vbCrLf
        sFooter &= "IEA*1*000000652~" & vbCrLf

        Dim sRecords As String = ""

        ' If the path does not exist, nothing is read or written.
        If File.Exists(txtERAFileName.Text) Then

            Dim oReader As New StreamReader(txtERAFileName.Text)
            Dim sLine As String

            Do
                sLine = oReader.ReadLine()
                If sLine Is Nothing Then Exit Do

                ' Matching is by line prefix, so the input must have one segment per line. These
                ' lines are discarded because sHeader and sFooter supply their own copies.
                If sLine.StartsWith("ISA*") Then
                ElseIf sLine.StartsWith("GS*") Then
                ElseIf sLine.StartsWith("ST*") Then
                ElseIf sLine.StartsWith("BPR*") Then
                ElseIf sLine.StartsWith("TRN*") Then
                ElseIf sLine.StartsWith("REF*EV*") Then
                ElseIf sLine.StartsWith("DTM*405*") Then
                ElseIf sLine.StartsWith("N1*PR*") Then
                ElseIf sLine.StartsWith("N3*714 P STREET RM 950*") Then
                ElseIf sLine.StartsWith("N4*SACRAMENTO*CA*942347320") Then
                ElseIf sLine.StartsWith("PER*BL*") Then
                ElseIf sLine.StartsWith("N1*PE*") Then
                ElseIf sLine.StartsWith("REF*TJ*") Then
                ElseIf sLine.StartsWith("GE*") Then
                ElseIf sLine.StartsWith("IEA*") Then
                ElseIf sLine.StartsWith("LX*") Then
                    iRecord += 1
                    ' Worked example: the first write happens at the 1000th LX, holding the 999 LX
                    ' groups before it. That LX then seeds the next file, so later files each hold
                    ' 1000.
                    If iRecord = 1000 Then
                        ' The name drops the last four characters of the input path, for example
                        ' "in.txt" becomes "in(0).era". Substring throws if the path is shorter
                        ' than four characters.
                        oWriter = New StreamWriter(txtERAFileName.Text.Substring(0, txtERAFileName.Text.Length - 4) & "(" & iFile & ").era")
                        oWriter.Write(sHeader & sRecords & sFooter)
                        oWriter.Close()
                        ' The LX that triggered the write begins the next file's records.
                        sRecords = sLine & vbCrLf
                        iFile += 1
                        iRecord = 0
                    Else
                        sRecords &= sLine & vbCrLf
                    End If
                ElseIf sLine.StartsWith("SE*") Then
                    iRecord += 1
                    ' SE writes the lines gathered since the last write as the final file, under
                    ' the current iFile number.
                    oWriter = New StreamWriter(txtERAFileName.Text.Substring(0, txtERAFileName.Text.Length - 4) & "(" & iFile & ").era")
                    oWriter.Write(sHeader & sRecords & sFooter)
                    oWriter.Close()
                Else
                    ' All other lines are kept in order inside the current file's records.
                    sRecords &= sLine & vbCrLf
                End If

            Loop While sLine IsNot Nothing

            oReader.Close()

        End If

    End Sub
End Class
