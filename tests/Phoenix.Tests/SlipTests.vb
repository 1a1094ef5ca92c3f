Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Controls

''' <summary>
''' The slips mended so that PHX.exe compiles and runs: each test fails on the first commit's code.
''' </summary>
Public Class SlipTests

    ''' <summary>Raises the lookup's key handling as a key press would.</summary>
    Private Class KeyLookup
        Inherits Global.Phoenix.phxLookupEdit
        Public Sub Press(ByVal eKey As Keys)
            OnKeyDown(New KeyEventArgs(eKey))
        End Sub
    End Class

    Private iRaised As Integer

    ' Typed as the forms' ~90 QuickAdd/QuickEdit handlers are (frmCase, frmPatient).
    Private Sub OnQuickAdd(sender As Object, e As AddNewValueEventArgs)
        iRaised += 1
    End Sub

    Private Sub OnQuickEdit(sender As Object, e As ButtonPressedEventArgs)
        iRaised += 1
    End Sub

    ''' <summary>
    ''' Insert and Ctrl+E reach handlers typed AddNewValueEventArgs / ButtonPressedEventArgs; a
    ''' plain EventArgs threw InvalidCastException in the relaxed delegate.
    ''' </summary>
    <Fact>
    Public Sub QuickAddAndQuickEditReachTypedHandlers()
        Using lup As New KeyLookup
            AddHandler lup.QuickAdd, AddressOf OnQuickAdd
            AddHandler lup.QuickEdit, AddressOf OnQuickEdit
            lup.Press(Keys.Insert)
            lup.Press(Keys.E Or Keys.Control)
        End Using
        Assert.Equal(2, iRaised)
    End Sub

    ''' <summary>
    ''' A double-click on a result row opens one billing window: ViewResults.DoubleClick has one
    ''' handler, not the two of frmTaskCenter.ControlEvents.vb and frmTaskCenter.RefreshTasks.vb.
    ''' </summary>
    <Fact>
    Public Sub TaskCenterResultsDoubleClickHasOneHandler()
        Using frm As New Global.Phoenix.frmTaskCenter
            Dim fiEvent = GetType(DevExpress.XtraGrid.Views.Grid.GridView).GetField("DoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            Dim dlgHandlers As [Delegate] = CType(fiEvent.GetValue(frm.ViewResults), [Delegate])
            Assert.Equal(1, dlgHandlers.GetInvocationList().Length)
        End Using
    End Sub

End Class
