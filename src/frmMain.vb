Public Class frmMain

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        f1 = Me
        colForms.Add(New frmAboutDKMC, "frmAboutDKMC")
        ' The alert opens at start whatever the count, so that the settings it loads are in force.
        CheckMail(True)
    End Sub

    Private Sub butAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAbout.Click
        ' A closed form is disposed, so a fresh About box takes its place.
        If colForms.Item("frmAboutDKMC").IsDisposed Then
            colForms.Remove("frmAboutDKMC")
            colForms.Add(New frmAboutDKMC, "frmAboutDKMC")
        End If
        loadForm("frmAboutDKMC")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        xMinutes = xMinutes + 1
        If xMinutes >= Val(CheckFrequency) Then
            xMinutes = 0
            CheckMail(False)
        End If
    End Sub

    ''' <summary>
    ''' Counts the inbox's unread mail and opens the alert when more arrived than the user last
    ''' acknowledged with OK, or always when iAlways is set. Mail read elsewhere lowers that mark.
    ''' </summary>
    Public Sub CheckMail(ByVal iAlways As Boolean)
        MailCounter = OutlookApplication_definst.GetNamespace("MAPI").GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox).UnReadItemCount
        If MailCounter < OKClickMailCount Then
            OKClickMailCount = MailCounter
        End If
        If MailCounter > OKClickMailCount Or iAlways Then
            NewMailItemCount = MailCounter - OKClickMailCount
            f2 = frmAlert.DefInstance
            f2.lblNumofMess.Text = "You have " & NewMailItemCount & " new message(s)"
            Dim mail As Outlook.MailItem = NewestUnreadMail()
            If mail IsNot Nothing Then
                f2.lblFrom.Text = mail.SenderName
                f2.lblSubject.Text = mail.Subject
                f2.lblTime.Text = CStr(mail.ReceivedTime)
            End If
            f2.Show()
        End If
    End Sub

End Class
