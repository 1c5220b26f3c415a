Public Class AlertTests
    Inherits Inbox

    Private Function OpenAlert() As frmAlert
        f2 = frmAlert.DefInstance
        f2.Show()
        Return f2
    End Function

    <Fact>
    Public Sub SetSavesTheSettingsThatTheNextAlertLoads()
        Dim alert As frmAlert = OpenAlert()
        Dim small As Integer = alert.Height
        Raise(alert.imgSettings, "OnClick")
        Assert.False(alert.imgSettings.Visible)
        Assert.True(alert.Height > small)
        alert.cboMin.Text = "15"
        Raise(alert.chkStayontop, "OnClick")
        Assert.False(alert.TopMost)
        Raise(alert.cmdSet, "OnClick")
        Assert.Equal(small, alert.Height)
        Assert.Equal("15", CheckFrequency)
        alert.Close()

        alert = OpenAlert()
        Assert.Equal("15", alert.cboMin.Text)
        Assert.False(alert.chkStayontop.Checked)
        Assert.False(alert.TopMost)
        Assert.Equal("15", CheckFrequency)
    End Sub

    <Fact>
    Public Sub WithoutSettingsTheDefaultsStand()
        Dim alert As frmAlert = OpenAlert()
        Assert.Equal("5", alert.cboMin.Text)
        Assert.True(alert.chkStayontop.Checked)
        Assert.True(alert.TopMost)
        Assert.Equal("5", CheckFrequency)
    End Sub

    <Fact>
    Public Sub ReadDisplaysTheNewestUnreadMail()
        AddMail("Ann", "Older", #1/2/2026 9:00:00 AM#)
        AddMail("Bob", "Newer", #1/2/2026 10:00:00 AM#)
        Dim inbox = OutlookApplication_definst.GetNamespace("MAPI").GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox)
        Dim output As New IO.StringWriter
        Dim standard As IO.TextWriter = Console.Out
        Console.SetOut(output)
        Try
            Raise(OpenAlert().lblRead, "OnClick")
            Assert.Equal("Older", inbox.Items.Single(Function(mail) mail.UnRead).Subject)
            Assert.Contains("Newer", output.ToString())
            Raise(OpenAlert().lblRead, "OnClick")
            Assert.Equal(0, inbox.UnReadItemCount)
            ' With all read, Read opens nothing.
            Raise(OpenAlert().lblRead, "OnClick")
            Assert.Equal(2, Split(output.ToString(), "Subject:").Length - 1)
        Finally
            Console.SetOut(standard)
        End Try
    End Sub
End Class
