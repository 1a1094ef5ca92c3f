' Shows an available update's version and release notes, taken from a manifest, and records the
' user's choice in PromptResult. The constructor stores the manifest and then builds every control
' in code. Each button handler sets PromptResult, then DialogResult, then closes the form. A
' mandatory manifest disables the two deferring buttons, leaving Install Now as the only enabled
' button.
Imports DevExpress.XtraEditors

Public Class frmUpdateAvailable
    Inherits XtraForm

    ''' <summary>
    ''' Closing the window without pressing a button leaves this at Snooze.
    ''' </summary>
    Property PromptResult As enmUpdatePromptResult = enmUpdatePromptResult.Snooze

    ''' <summary>
    ''' Read only by BuildLayout, for the version, release notes and mandatory flag.
    ''' </summary>
    Private objManifest As clsUpdateManifestInfo

    Private memoReleaseNotes As MemoEdit
    Private btnInstallNow As SimpleButton
    Private btnSnooze As SimpleButton
    Private btnSkip As SimpleButton
    Private lblHeading As LabelControl

    ''' <summary>
    ''' The manifest must not be Nothing; BuildLayout reads its fields straight away.
    ''' </summary>
    Public Sub New(objManifestIn As clsUpdateManifestInfo)

        ' This must be assigned before BuildLayout runs, because every manifest read there goes
        ' through this field.
        objManifest = objManifestIn
        BuildLayout()

    End Sub

    Private Sub BuildLayout()

        Text = "Phoenix Update Available"
        ' Width 440 with controls at x=16 and 408 wide leaves 16 px margins (16 + 408 = 424, 440 -
        ' 424 = 16).
        ClientSize = New System.Drawing.Size(440, 260)
        StartPosition = FormStartPosition.CenterScreen
        ' A fixed border with no maximise or minimise box keeps the hand-placed controls at the
        ' client size set above.
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False

        'Heading
        lblHeading = New LabelControl
        lblHeading.Text = "Version " & objManifest.strVersion & " is available."
        lblHeading.Font = New Drawing.Font(lblHeading.Font, System.Drawing.FontStyle.Bold)
        lblHeading.Location = New System.Drawing.Point(16, 16)
        ' Horizontal auto-size lets the label widen for a long version string or for the appended
        ' required-update text.
        lblHeading.AutoSizeMode = LabelAutoSizeMode.Horizontal
        lblHeading.Size = New System.Drawing.Size(408, 20)
        Controls.Add(lblHeading)

        'Memo
        memoReleaseNotes = New MemoEdit()
        memoReleaseNotes.Location = New System.Drawing.Point(16, 44)
        memoReleaseNotes.Size = New System.Drawing.Size(408, 140)
        ' The notes can be scrolled but not edited.
        memoReleaseNotes.Properties.ReadOnly = True
        memoReleaseNotes.Text = objManifest.strReleaseNotes
        Controls.Add(memoReleaseNotes)

        'Install now button
        btnInstallNow = New SimpleButton()
        btnInstallNow.Text = "Install Now"
        ' The button row starts at y=196, 12 px below the memo's bottom edge (44 + 140 = 184). The
        ' buttons end at x=136, 292 and 424, which leaves 16 px and 12 px gaps and the same 16 px
        ' right margin.
        btnInstallNow.Location = New System.Drawing.Point(16, 196)
        btnInstallNow.Size = New System.Drawing.Size(120, 32)
        AddHandler btnInstallNow.Click, AddressOf btnInstallNow_Click
        Controls.Add(btnInstallNow)

        'Snooze button
        btnSnooze = New SimpleButton()
        btnSnooze.Text = "Remind Me Later"
        btnSnooze.Location = New System.Drawing.Point(152, 196)
        btnSnooze.Size = New System.Drawing.Size(140, 32)
        AddHandler btnSnooze.Click, AddressOf btnSnooze_Click
        Controls.Add(btnSnooze)

        'Skip button
        btnSkip = New SimpleButton()
        btnSkip.Text = "Skip This Version"
        btnSkip.Location = New System.Drawing.Point(304, 196)
        btnSkip.Size = New System.Drawing.Size(120, 32)
        AddHandler btnSkip.Click, AddressOf btnSkip_Click
        Controls.Add(btnSkip)

        'Manage required update scenario
        If objManifest.blnMandatory = True Then

            ' The buttons are disabled rather than removed, so the row keeps its layout.
            btnSnooze.Enabled = False
            btnSkip.Enabled = False

            lblHeading.Text &= " (Required update)"

        End If

    End Sub

    Private Sub btnInstallNow_Click(sender As Object, e As EventArgs)
        PromptResult = enmUpdatePromptResult.InstallNow
        ' Only Install Now returns OK, so a caller can test for OK alone to decide whether to
        ' install.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnSnooze_Click(sender As Object, e As EventArgs)
        PromptResult = enmUpdatePromptResult.Snooze
        ' Snooze and Skip both return Cancel, so callers must read PromptResult to tell them
        ' apart.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSkip_Click(sender As Object, e As EventArgs)
        PromptResult = enmUpdatePromptResult.SkipThisVersion
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
