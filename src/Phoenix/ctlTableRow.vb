''' <summary>
''' A user-control row that shows one table's name, a selection checkbox and a status area. Callers
''' move the row through pending, processing, success and error states. Each state shows either a
''' plain label or a link, never both. Only the error state shows the link, and clicking it raises
''' LogRequested with the row's table name.
''' </summary>
Public Class ctlTableRow

    Public Event LogRequested As EventHandler(Of TableRowEventArgs)

    Public Class TableRowEventArgs : Inherits EventArgs
        Public ReadOnly Property TableName As String
        Public Sub New(strTableName As String)
            Me.TableName = strTableName
        End Sub
    End Class

    Public ReadOnly Property TableName As String
        Get
            Return Me.lblTableName.Text
        End Get
    End Property

    Public Property IsSelected As Boolean
        Get
            Return Me.chkSelected.Checked
        End Get
        Set(value As Boolean)
            Me.chkSelected.Checked = value
        End Set
    End Property

    Public Sub New()
        Me.InitializeComponent()
        If Me.DesignMode Then
            Me.lblTableName.Text = "SAMPLE_TABLE"
        End If

    End Sub

    Public Sub New(strTableName As String)
        ' Chains to the parameterless constructor so the controls exist before the name is
        ' assigned.
        Me.New()
        Me.lblTableName.Text = strTableName
        SetPending()
    End Sub


    Public Sub SetPending()
        Me.lnkStatus.Visible = False
        Me.lblStatus.Visible = True
        ' Clears the text but leaves the label's previous colour unchanged.
        Me.lblStatus.Text = ""
    End Sub
    Public Sub SetProcessing()
        Me.lnkStatus.Visible = False
        Me.lblStatus.Visible = True
        Me.lblStatus.ForeColor = Color.Gray
        Me.lblStatus.Text = "Processing..."
    End Sub
    Public Sub SetSuccess(strMessage As String)
        Me.lnkStatus.Visible = False
        Me.lblStatus.Visible = True
        Me.lblStatus.ForeColor = Color.Green
        Me.lblStatus.Text = "✓ " & strMessage
    End Sub

    Public Sub SetError(strMessage As String)
        ' The error message goes on the link rather than the label, which makes it the only
        ' clickable state.
        Me.lblStatus.Visible = False
        Me.lnkStatus.Visible = True
        Me.lnkStatus.Text = "✗ " & strMessage
    End Sub

    Private Sub lnkStatus_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkStatus.LinkClicked
        ' The table name is read from the label at click time.
        RaiseEvent LogRequested(Me, New TableRowEventArgs(Me.lblTableName.Text))
    End Sub

End Class
