Imports Phoenix

''' <summary>
''' Magic Fill against the NPI registry stand-in (stubs/NpiRegistry), started here on 127.0.0.1 with
''' a data file in the NPI Database import format; the setting NpiRegistryUrl points SearchNPI at it.
''' </summary>
Public Class MagicFillTests

    ''' <summary>One row of the import format: NPI, entity type 1, names, location address (28-32), taxonomy (47).</summary>
    Private Shared Function NpiRow(sNPI As String, sFirst As String, sLast As String, sCity As String, sState As String, sZip As String) As String
        Dim arrFields(50) As String
        arrFields(0) = sNPI : arrFields(1) = "1" : arrFields(5) = sLast : arrFields(6) = sFirst : arrFields(10) = "MD"
        arrFields(28) = "12 REGISTRY WAY" : arrFields(30) = sCity : arrFields(31) = sState : arrFields(32) = sZip
        arrFields(47) = "207Q00000X" : arrFields(50) = "Y"
        Return String.Join(",", arrFields.Select(Function(s) """" & s & """"))
    End Function

    ''' <summary>
    ''' Providers, Add, an NPI typed and left with the full name empty: the one registry match fills
    ''' the names, address, taxonomy and a quick code made from the names, and Save stores them.
    ''' </summary>
    <Fact>
    Public Sub ProviderMagicFillFillsFromRegistry()
        TestDatabase.OpenPractice()
        Dim iPort As Integer
        Dim sData As String = IO.Path.GetTempFileName()
        Dim sNPI As String = "1" & New Random().Next(100000000, 999999999)
        Dim sOldUrl As String = Phoenix.My.MySettings.Default.NpiRegistryUrl
        Dim oServer As Process = Nothing
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Try
            Dim frm As frmProvider = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuProviders)
            Pump(300)
            frm.cmdAdd.PerformClick()
            ' Add puts the practice's city, state and zip on the form, and Magic Fill asks for them too:
            ' the registry's provider practises there
            IO.File.WriteAllLines(sData, {"""NPI"",""Entity Type Code""",
                                          NpiRow(sNPI, "QUINTA", "XYLANDER", frm.txtCity.Text, frm.txtState.Text, frm.txtZip.Text.Replace("-", "")),
                                          NpiRow("1" & (CLng(sNPI.Substring(1)) + 1), "QUINN", "XYLANDER", frm.txtCity.Text, frm.txtState.Text, frm.txtZip.Text.Replace("-", ""))})
            oServer = TestDatabase.StartStandIn(IO.Path.Combine("NpiRegistry", "npi_registry.py"), "--data " & sData, iPort)
            Phoenix.My.MySettings.Default("NpiRegistryUrl") = "http://127.0.0.1:" & iPort & "/api/?version=2.1"

            frm.txtNPI.Focus()
            frm.txtNPI.Text = sNPI
            frm.txtTaxonomy.Focus()
            Pump(300)
            Assert.Equal("QUINTA", frm.txtFirstName.Text)
            Assert.Equal("XYLANDER", frm.txtLastName.Text)
            Assert.Equal("QUINTA XYLANDER, MD", frm.txtFullName.Text)
            Assert.Equal("12 REGISTRY WAY", frm.txtAddress1.Text)
            Assert.Equal("207Q00000X", frm.txtTaxonomy.Text)
            Assert.StartsWith("QX", frm.lupQCODE.Text)
            frm.cmdSave.PerformClick()
            frm.Close()
            Assert.Empty(lstMsgs)
            Assert.Equal("QUINTA XYLANDER, MD|12 REGISTRY WAY|207Q00000X", Scalar("SELECT FULL_NAME + '|' + ADDRESS1 + '|' + TAXONOMY FROM PROVIDER WHERE NPI=@P0", sNPI))
        Finally
            Phoenix.My.MySettings.Default("NpiRegistryUrl") = sOldUrl
            tmr.Dispose()
            If oServer IsNot Nothing Then oServer.Kill() : oServer.Dispose()
            IO.File.Delete(sData)
        End Try
    End Sub

End Class
