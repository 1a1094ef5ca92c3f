Imports System.Drawing.Drawing2D

Public Class frmOpenPractice

    Private tblPractices As DataTable
    Public ReadOnly Property SelectedPractice As DataRow

    Private Sub frmOpenPractice_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not modUserSession.gloCurrentUser.IsAuthenticated Then
            MsgBox("You must be logged in before selecting a practice.", MsgBoxStyle.OkOnly, "Not Logged In")
            ' Cancel is set before closing so the caller never sees an OK result here.
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Else
            LoadPracticesGrid()
        End If
    End Sub

    ' Load the grid from data
    Private Sub LoadPracticesGrid()

        ' And now we can conditionally load the practices in this function
        tblPractices = modUserSession.GetAccessiblePractices(modUserSession.gloCurrentUser.UID)

        ' Display a Message Box if no practices are available and escape
        If tblPractices.Rows.Count = 0 Then
            MsgBox("You do not currently have access to any practices. Contact your administrator.", MsgBoxStyle.OkOnly, "No Practices Available")
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If

        ' Otherwise finish up by populating the grid and hiding irrelevant, internal columns
        gridPractices.DataSource = tblPractices
        ' Columns are rebuilt from the current table so the hides below also apply after an
        ' upgrade reload; Columns("UID") and Columns("INACTIVE") must exist in the table or these
        ' lines fail.
        viewPractices.PopulateColumns()
        With viewPractices
            .Columns("UID").Visible = False
            .Columns("INACTIVE").Visible = False
            .BestFitColumns()
        End With
    End Sub

    ' Open a practice when a row is double-clicked
    Private Sub viewPractices_DoubleClick(sender As Object, e As EventArgs) Handles viewPractices.DoubleClick
        TryOpenSelectedPractice()
    End Sub

    ' Closes the form when the cmdCancel button is clicked
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ' Paints the form with rounded corners
    Private Sub frmOpenPractice_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        ' Inset by one pixel so the 2-pixel pen, centred on the path, stays inside the form; an
        ' 845-wide form spans x = 1 to 844.
        Dim rect As Rectangle = New Rectangle(1, 1, Me.Width - 2, Me.Height - 2)
        Using path As GraphicsPath = RoundedRectangle(rect, 48)
            ' Draw the border.
            Using pen As New Pen(Color.Black, 2)
                e.Graphics.DrawPath(pen, path)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Each arc is a quarter of a diam-sized circle, so a diam of 48 gives corners with a 24-pixel
    ''' radius.
    ''' </summary>
    Private Function RoundedRectangle(rect As RectangleF, diam As Single) As GraphicsPath
        Dim path As GraphicsPath = New GraphicsPath()
        path.AddArc(rect.Left, rect.Top, diam, diam, 180, 90)
        path.AddArc(rect.Right - diam, rect.Top, diam, diam, 270, 90)
        path.AddArc(rect.Right - diam, rect.Bottom - diam, diam, diam, 0, 90)
        path.AddArc(rect.Left, rect.Bottom - diam, diam, diam, 90, 90)
        path.CloseFigure()
        Return path
    End Function

    Private Sub cmdOpen_Click(sender As Object, e As EventArgs) Handles cmdOpen.Click
        TryOpenSelectedPractice()
    End Sub

    ' Attempts to select a practice and close the dialog with a success/OK return
    Private Sub TryOpenSelectedPractice()
        ' With no data row focused this is Nothing, and the dialog stays open.
        Dim selected As DataRow = viewPractices.GetFocusedDataRow()

        If selected Is Nothing Then
            MsgBox("Please select a practice first.", MsgBoxStyle.OkOnly, "No Practice Selected")
            Exit Sub
        End If

        ' Setting the property's backing field before closing lets the caller read
        ' SelectedPractice once ShowDialog returns OK.
        _SelectedPractice = selected
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ' Launches the DB upgrade dialog
    Private Sub cmdUpgrade_Click(sender As Object, e As EventArgs) Handles cmdUpgrade.Click
        If frmUpgradeLytec.ShowDialog() = DialogResult.OK Then

            ' Only Reload if the user clicks OK meaning they actually upgraded some databases
            LoadPracticesGrid()

        End If
    End Sub

End Class
