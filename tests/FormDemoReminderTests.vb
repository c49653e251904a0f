<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FormDemoReminderTests

    <Fact>
    Public Sub OpensWithLogoAndIconAndOkCloses()
        Dim reminder As New FormDemoReminder()
        reminder.Show()
        ' Find with True searches nested containers too; taking item (0) throws when no control
        ' has that name.
        Dim logo As PictureBox = CType(reminder.Controls.Find("PictureBoxSunsetLogo", True)(0), PictureBox)
        Assert.NotNull(logo.Image)
        Assert.NotNull(reminder.Icon)
        ' Controls("ButtonOK") looks only at direct children; a form shown modelessly is disposed
        ' when it closes, which the next assertion checks.
        CType(reminder.Controls("ButtonOK"), Button).PerformClick()
        Assert.True(reminder.IsDisposed)
    End Sub

    <Fact>
    Public Sub BuyOnlineLinkIsVisitedAndReachesTheShell()
        Using reminder As New FormDemoReminder()
            Dim link As LinkLabel = CType(reminder.Controls.Find("LinkLabelBuyOnline", True)(0), LinkLabel)
            Try
                ImageButtonTests.Raise(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
            Catch ex As TargetInvocationException When TypeOf ex.InnerException Is Win32Exception
                ' The host's shell could not open the address: Process.Start was reached.
            End Try
            ' This passes even when the shell fails, so the link must be marked visited before the
            ' process is started.
            Assert.True(link.Links(0).Visited)
        End Using
    End Sub
End Class
