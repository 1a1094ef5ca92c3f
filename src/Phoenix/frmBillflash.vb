Public Class frmBillflash

    Private Sub frmBillflash_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Populate a DataSet from the XML file
        Dim ds As New DataSet

        ' ReadXml throws if the file is missing.
        ds.ReadXml("C:\Temp\BFXML.xml")

        flx1.DataSource = ds.Tables(0)
        ' The file must hold at least two tables, or Tables(1) throws.
        flx2.DataSource = ds.Tables(1)
    End Sub
End Class
