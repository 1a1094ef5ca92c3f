' Provides record navigation and maintenance for stored backup definitions on this form. The
' handlers move a shared row index, iCurrentRow, through the in-memory table tblData, and
' FillFields shows the row at that index. The Enabled state of the Save button acts as the
' unsaved-changes flag. Each navigation handler checks it first, offers to save through
' SaveFields, and goes on only if saving cleared the flag or the user answered No. Delete writes
' the removal through the adapter DA, and Lookup passes the table name to a lookup dialog through
' globals, then jumps to the row whose key it returns.
Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblBackupFileName As System.Windows.Forms.Label
    Friend WithEvents ckBackuptoMultipleFiles As System.Windows.Forms.CheckBox
    Friend WithEvents ckAppend As System.Windows.Forms.CheckBox
    Friend WithEvents ckCompressAppend As System.Windows.Forms.CheckBox
    Friend WithEvents ckSchedule As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Holds the description that the delete confirmation prompt quotes back to the user.
    ''' </summary>
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdDelete As System.Windows.Forms.Button
    ''' <summary>
    ''' Beyond saving, the Enabled state of this button is read throughout as the unsaved-changes
    ''' flag, so anything that enables it puts the form into edit mode.
    ''' </summary>
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdNew As System.Windows.Forms.Button
    Public WithEvents cmdLast As System.Windows.Forms.Button
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Public WithEvents cmdPrev As System.Windows.Forms.Button
    Public WithEvents cmdFirst As System.Windows.Forms.Button
    Public WithEvents _lblInfo_0 As System.Windows.Forms.Label
    Public WithEvents cmdLookup As System.Windows.Forms.Button
    ''' <summary>
    ''' An empty ID label is treated as having no stored row to delete.
    ''' </summary>
    Friend WithEvents lblID As System.Windows.Forms.Label
    Public WithEvents cmdExport As System.Windows.Forms.Button
    Public WithEvents cmdImport As System.Windows.Forms.Button
    Public WithEvents cmdRunNow As System.Windows.Forms.Button
    Friend WithEvents tmStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdLookupMonthlyMonths As System.Windows.Forms.Button
    Friend WithEvents cmdLookupMonthlyDays As System.Windows.Forms.Button
    Friend WithEvents cmdLookupMonthlyWeekdays As System.Windows.Forms.Button
    Friend WithEvents cmdLookupMonthlyWeeknumber As System.Windows.Forms.Button
    Friend WithEvents txtMonthlyWeekdays As System.Windows.Forms.TextBox
    Friend WithEvents txtMonthlyWeeks As System.Windows.Forms.TextBox
    Friend WithEvents txtMonthlyDays As System.Windows.Forms.TextBox
    Friend WithEvents txtMonthlyMonths As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskCPUName As System.Windows.Forms.TextBox
    Friend WithEvents pnlSettings As System.Windows.Forms.Panel
    Friend WithEvents pnlRunLog As System.Windows.Forms.Panel
    Friend WithEvents lstCurrentActivity As System.Windows.Forms.ListBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdBrowseRemoteDir As System.Windows.Forms.Button
    Friend WithEvents txtRemoteDir As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNotifyEmailsOnError As System.Windows.Forms.TextBox
    Friend WithEvents tmrRunBackup As System.Windows.Forms.Timer
    Friend WithEvents pnlCalendar As System.Windows.Forms.Panel
    Friend WithEvents cal As System.Windows.Forms.MonthCalendar

    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click

        If Not lblID.Text = "" Then
            ' Only Yes deletes; No and Cancel both leave the record untouched.
            Dim response As Microsoft.VisualBasic.MsgBoxResult = MsgBox("Are you sure you wish to delete this item: " & txtDescription.Text & "?", Microsoft.VisualBasic.MsgBoxStyle.YesNoCancel, "Confirm Delete")
            If response = Microsoft.VisualBasic.MsgBoxResult.Yes Then
                ' Delete only marks the row; the adapter's Update sends the DELETE and, by
                ' default, accepts changes so the row leaves tblData and later rows shift down one
                ' index.
                tblData.Rows(iCurrentRow).Delete()
                DA.Update(tblData)
                ' Clearing the dirty flag before stepping back stops the previous-record handler
                ' from prompting to save the row that was just deleted.
                cmdSave.Enabled = False
                If iCurrentRow > 0 Then
                    cmdPrev_Click(eventSender, eventArgs)
                ElseIf tblData.Rows.Count > 0 Then
                    FillFields()
                Else
                    ' With no rows left, the form is emptied rather than pointing iCurrentRow at a
                    ' missing row.
                    ClearFields()
                    cmdSave.Enabled = False
                End If
            End If
        End If

    End Sub

    Private Sub cmdFirst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFirst.Click

        'If we are in edit mode ask user if they want to save
        If cmdSave.Enabled Then
            Dim result As Microsoft.VisualBasic.MsgBoxResult = MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
            Select Case result
                Case Microsoft.VisualBasic.MsgBoxResult.Yes
                    ' SaveFields is expected to turn the Save button off on success; if it is
                    ' still enabled the save is taken as failed and navigation stops so the edits
                    ' stay on screen.
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case Microsoft.VisualBasic.MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' Already on the first row, or below it, so nothing is reloaded; an answer of No also
        ' reaches here and the unsaved edits are dropped when FillFields runs.
        If iCurrentRow <= 0 Then Exit Sub
        iCurrentRow = 0
        FillFields()

    End Sub

    Private Sub cmdLast_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLast.Click

        'If we are in edit mode ask user if they want to save
        If cmdSave.Enabled Then
            Dim result As Microsoft.VisualBasic.MsgBoxResult = MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
            Select Case result
                Case Microsoft.VisualBasic.MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case Microsoft.VisualBasic.MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' With 5 rows the last index is 4; when the table is empty the last index is -1, so any
        ' iCurrentRow of 0 or more exits here.
        If iCurrentRow > tblData.Rows.Count - 1 Then Exit Sub
        iCurrentRow = tblData.Rows.Count - 1
        FillFields()


    End Sub

    Private Sub cmdLookup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLookup.Click

        'If we are in edit mode ask user if they want to save
        If cmdSave.Enabled Then
            Dim result As Microsoft.VisualBasic.MsgBoxResult = MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
            Select Case result
                Case Microsoft.VisualBasic.MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case Microsoft.VisualBasic.MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' The lookup dialog reads the table name from this global and reports the chosen key back
        ' through gloLookupResult, so the name must be set before ShowDialog.
        gloLookupFile = conTableName
        frmLookup.ShowDialog()
        ' An empty result means the dialog was closed without a choice.
        If gloLookupResult = "" Then Exit Sub

        ' Rows.Find searches by tblData's primary key and returns Nothing when no row matches, for
        ' example if the key is gone from the loaded table.
        Dim foundRow As DataRow = tblData.Rows.Find(gloLookupResult)
        If foundRow Is Nothing Then
            Exit Sub
        End If
        ' The position of the found row becomes the shared index that FillFields displays.
        iCurrentRow = tblData.Rows.IndexOf(foundRow)
        FillFields()


    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click

        'If we are in edit mode ask user if they want to save
        If cmdSave.Enabled Then
            Dim result As Microsoft.VisualBasic.MsgBoxResult = MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
            Select Case result
                Case Microsoft.VisualBasic.MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case Microsoft.VisualBasic.MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' Only the fields are cleared here; no row is added to tblData at this point.
        ClearFields()

    End Sub

    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click

        'If we are in edit mode ask user if they want to save
        If cmdSave.Enabled Then
            Dim result As Microsoft.VisualBasic.MsgBoxResult = MsgBox("You have made changes to this record. Would you like to save first?", MsgBoxStyle.YesNoCancel, "Save changes?")
            Select Case result
                Case Microsoft.VisualBasic.MsgBoxResult.Yes
                    SaveFields()
                    If cmdSave.Enabled Then Exit Sub
                Case Microsoft.VisualBasic.MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        ' Stops at the last row, e.g. with 5 rows and iCurrentRow at 4 the test 4 >= 4 exits, so
        ' the index never passes Rows.Count - 1.
        If iCurrentRow >= tblData.Rows.Count - 1 Then Exit Sub
        iCurrentRow = iCurrentRow + 1
        FillFields()

    End Sub

End Class
