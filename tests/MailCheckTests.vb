Public Class MailCheckTests
    Inherits Inbox

    Private ReadOnly Main As New frmMain

    <Fact>
    Public Sub StartAnnouncesTheNewestUnreadMail()
        AddMail("Ann", "Older", #1/2/2026 9:00:00 AM#)
        AddMail("Bob", "Newer", #1/2/2026 10:30:00 AM#)
        Main.Show()
        Assert.Same(Main, f1)
        Assert.True(f2.Visible)
        Assert.Contains("2 new", f2.lblNumofMess.Text)
        Assert.Equal("Bob", f2.lblFrom.Text)
        Assert.Equal("Newer", f2.lblSubject.Text)
        Assert.Equal(CStr(#1/2/2026 10:30:00 AM#), f2.lblTime.Text)
    End Sub

    <Fact>
    Public Sub AfterOKNoAlertUntilMoreMailArrives()
        AddMail("Ann", "First", #1/2/2026 9:00:00 AM#)
        Main.Show()
        Raise(f2.lblOK, "OnClick")
        Assert.Equal(1, OKClickMailCount)
        Main.CheckMail(False)
        Assert.Null(f2)
        AddMail("Bob", "Second", #1/2/2026 10:00:00 AM#)
        Main.CheckMail(False)
        Assert.Contains("1 new", f2.lblNumofMess.Text)
        Assert.Equal("Second", f2.lblSubject.Text)
        ' Dismissing the alert acknowledges the mail as OK does.
        Raise(f2.Image1, "OnClick")
        Assert.Equal(2, OKClickMailCount)
    End Sub

    <Fact>
    Public Sub MailReadElsewhereLetsTheNextMailBeAnnounced()
        AddMail("Ann", "First", #1/2/2026 9:00:00 AM#)
        AddMail("Bob", "Second", #1/2/2026 10:00:00 AM#)
        Main.Show()
        Raise(f2.lblOK, "OnClick")
        OutlookApplication_definst.GetNamespace("MAPI").GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox).Items(0).Display()
        Main.CheckMail(False)
        Assert.Null(f2)
        Assert.Equal(1, OKClickMailCount)
        AddMail("Cy", "Third", #1/2/2026 11:00:00 AM#)
        Main.CheckMail(False)
        Assert.Contains("1 new", f2.lblNumofMess.Text)
        Assert.Equal("Cy", f2.lblFrom.Text)
    End Sub

    <Fact>
    Public Sub TimerChecksWhenTheMinutesReachTheFrequency()
        Main.Show()
        Raise(f2.lblOK, "OnClick")
        AddMail("Ann", "First", #1/2/2026 9:00:00 AM#)
        CheckFrequency = "2"
        Raise(Main.Timer1, "OnTick")
        Assert.Null(f2)
        Raise(Main.Timer1, "OnTick")
        Assert.Equal("First", f2.lblSubject.Text)
        Assert.Equal(0, xMinutes)
    End Sub

    <Fact>
    Public Sub AboutShowsVersionAndCopyrightAndOpensAgainAfterOK()
        Main.Show()
        Raise(Main.butAbout, "OnClick")
        Dim about As frmAboutDKMC = colForms.Item("frmAboutDKMC")
        Assert.True(about.Visible)
        Assert.Equal("Version: 1.0.0", about.lblVersion.Text)
        Assert.Equal("Copyright © DK 2026", about.lblCopyright.Text)
        Raise(about.butOK, "OnClick")
        Assert.True(about.IsDisposed)
        Raise(Main.butAbout, "OnClick")
        Assert.True(colForms.Item("frmAboutDKMC").Visible)
    End Sub
End Class
