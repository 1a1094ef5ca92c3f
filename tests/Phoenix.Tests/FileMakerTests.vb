Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' File Maker (frmFileMaker) on a test practice (TestDatabase): its one-time loader and its
''' add, save and delete, through the form's own buttons.
''' </summary>
Public Class FileMakerTests

    ''' <summary>Shows the form and lets tmrGo's one-time load run.</summary>
    Private Function OpenFileMaker() As frmFileMaker
        Dim frm As New frmFileMaker
        frm.Show()
        Dim dteUntil As Date = Now.AddSeconds(30)
        Do While frm.tmrGo.Enabled AndAlso Now < dteUntil
            Application.DoEvents()
        Loop
        Assert.False(frm.tmrGo.Enabled)
        Return frm
    End Function

    ''' <summary>Answers the next message box with the button named sButton.</summary>
    Private Sub AnswerMessageBox(sButton As String)
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms
                                     For Each ctl As Control In frm.Controls
                                         If TypeOf ctl Is Button AndAlso ctl.Text.Replace("&", "") = sButton Then
                                             tmr.Dispose()
                                             CType(ctl, Button).PerformClick()
                                             Return
                                         End If
                                     Next
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    Private Function Scalar(sSQL As String, sName As String) As Object
        Using cmd As New SqlCommand(sSQL, cnLocal)
            cmd.Parameters.AddWithValue("@NAME", sName)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' tmrGo fills the report table with the FILE reports in name order and shows the first with
    ''' its sections and the fields of its query; the navigator reaches the last.
    ''' </summary>
    <Fact>
    Public Sub LoadShowsFirstReportAndFillsTable()
        TestDatabase.OpenPractice()
        Using cmd As New SqlCommand("INSERT INTO REPORT_HEADER (NAME, REPORT_TYPE, AVAILABILITY, SQL) VALUES ('FM Load B', 'FILE', 'Transmit Claims', 'SELECT QCODE FROM EDI_HEADER'); " &
                                    "INSERT INTO REPORT_HEADER (NAME, REPORT_TYPE, AVAILABILITY, SQL) VALUES ('FM Load A', 'FILE', 'Transmit Claims', 'SELECT UID, CX_NAME FROM EDI_HEADER'); " &
                                    "INSERT INTO REPORT_DETAILS (REPORT_UID, SECTION_NAME, SECTION_ORDER, SECTION_TEXT) VALUES ((SELECT UID FROM REPORT_HEADER WHERE NAME = 'FM Load A'), 'Header', 0, '[CX_NAME]'); " &
                                    "INSERT INTO REPORT_HEADER (NAME, REPORT_TYPE, AVAILABILITY, SQL) VALUES ('FM Load Other Type', 'XML', '', '')", cnLocal)
            cmd.ExecuteNonQuery()
        End Using
        ' The report added by the other test (named ZZ...) sorts last, and is gone when it passes.
        Dim sFirst As String = Scalar("SELECT TOP 1 NAME FROM REPORT_HEADER WHERE REPORT_TYPE='FILE' ORDER BY NAME", "")
        Dim sLast As String = Scalar("SELECT TOP 1 NAME FROM REPORT_HEADER WHERE REPORT_TYPE='FILE' ORDER BY NAME DESC", "")

        Using frm As frmFileMaker = OpenFileMaker()
            Assert.Equal(sFirst, frm.txtReportName.Text)
            Assert.Equal(1, frm.flxSections.Rows.Count)
            Assert.Contains("[CX_NAME]", frm.lstFields.Items.Cast(Of Object).Select(Function(o) o.ToString))
            Assert.False(frm.cmdSave.Enabled)
            frm.cmdLast.PerformClick()
            Assert.Equal(sLast, frm.txtReportName.Text)
            frm.cmdFirst.PerformClick()
            Assert.Equal(sFirst, frm.txtReportName.Text)
        End Using
    End Sub

    ''' <summary>
    ''' A report added with a name, an Applies To, SQL and one section is saved as a FILE report with
    ''' its section, reopens with them, and Delete removes the header and the section.
    ''' </summary>
    <Fact>
    Public Sub AddSaveReopenDelete()
        TestDatabase.OpenPractice()
        ' File Maker lists its reports by name: this one sorts after the reports other tests leave, so Last shows it
        Const sName As String = "ZZZ File Maker Add"
        Using frm As frmFileMaker = OpenFileMaker()
            frm.cmdAdd.PerformClick()
            frm.txtReportName.Text = sName
            frm.cboReportAppliesTo.EditValue = "Transmit Claims"
            frm.txtSQL.Text = "SELECT UID, NAME FROM REPORT_HEADER"
            Assert.Contains("[NAME]", frm.lstFields.Items.Cast(Of Object).Select(Function(o) o.ToString))
            frm.cmdAddSection.PerformClick()
            Application.DoEvents()
            Dim memo As Control = frm.LayoutControlSections.Controls.Find("txtSectionText_" & frm.flxSections.Rows(0).Cells(frm.colSectionKey.Index).Value, True)(0)
            memo.Text = "[NAME]"
            frm.cmdSave.PerformClick()
            Assert.False(frm.cmdSave.Enabled)
        End Using

        Dim iUID As Integer = CInt(Scalar("SELECT UID FROM REPORT_HEADER WHERE NAME=@NAME AND REPORT_TYPE='FILE'", sName))
        Assert.Equal("[NAME]", Scalar("SELECT SECTION_TEXT FROM REPORT_DETAILS WHERE REPORT_UID=(SELECT UID FROM REPORT_HEADER WHERE NAME=@NAME)", sName))

        Using frm As frmFileMaker = OpenFileMaker()
            frm.cmdLast.PerformClick()
            Assert.Equal(sName, frm.txtReportName.Text)
            Assert.Equal(1, frm.flxSections.Rows.Count)
            AnswerMessageBox("Yes")
            frm.cmdDelete.PerformClick()
            Assert.NotEqual(sName, frm.txtReportName.Text)
        End Using
        Assert.Null(Scalar("SELECT UID FROM REPORT_HEADER WHERE NAME=@NAME", sName))
        Assert.Null(Scalar("SELECT UID FROM REPORT_DETAILS WHERE REPORT_UID=" & iUID, sName))
    End Sub

End Class
