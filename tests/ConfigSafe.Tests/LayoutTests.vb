''' <summary>
''' Every screen's layout comes from its .resx: each dialog constructs with its controls placed,
''' sized and its list items in the order the code relies on.
''' </summary>
Public Class LayoutTests

    ''' <summary>
    ''' Walks the control tree depth first, yielding each child before its own descendants, so
    ''' controls nested in panels or group boxes are checked too.
    ''' </summary>
    Private Shared Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each child As Control In parent.Controls
            Yield child
            For Each grandChild As Control In AllControls(child)
                Yield grandChild
            Next
        Next
    End Function

    <Fact>
    Public Sub EveryDialogIsLaidOutFromItsResources()
        Dim dialogs As Form() = {New DialogCreateSnapshot, New DialogDeleteSchedule, New DialogDeleteSnapshot,
                                 New DialogFileFilterEditor, New DialogFolderPolicy, New DialogManageProfiles,
                                 New DialogRestoreSnapshot, New DialogSchedule, New DialogSnapshotProperties}
        For Each dialog As Form In dialogs
            Assert.NotEqual("", dialog.Text)
            For Each child As Control In AllControls(dialog)
                ' Both sizes must be positive. The message names the failing control as
                ' dialog.child so the assert points at it.
                Assert.True(child.Width > 0 AndAlso child.Height > 0, dialog.Name & "." & child.Name)
                ' Only panels may sit at the origin. Any other control at 0,0 suggests its
                ' placement from the resources was never applied.
                Assert.False(child.Location.IsEmpty AndAlso Not TypeOf child Is Panel, dialog.Name & "." & child.Name & " sits at 0,0")
            Next
        Next

        ' Index 7 of the array above is the DialogSchedule, so reordering that array breaks this
        ' cast.
        Dim schedule As DialogSchedule = dialogs(7)
        ' The day list must start on Sunday, with one entry for each hour, twelve for minutes and
        ' one for each day of a month.
        Assert.Equal("Sunday", schedule.CmbDayOfTheWeek.Items(0))
        Assert.Equal(24, schedule.CmbHours.Items.Count)
        Assert.Equal(12, schedule.CmbMinutes.Items.Count)
        Assert.Equal(31, schedule.CmbDayOfTheMonth.Items.Count)
    End Sub

End Class
