Option Strict Off
Option Explicit On

Module UpgradeSupport
	''' <summary>
	''' One shared Outlook instance, started when this module is first used.
	''' </summary>
	Friend OutlookApplication_definst As _
		 Outlook.Application = New Outlook.ApplicationClass

	''' <summary>
	''' The unread mail of the inbox that was received last, or Nothing when all is read.
	''' </summary>
	Friend Function NewestUnreadMail() As Outlook.MailItem
		Dim newest As Outlook.MailItem = Nothing
		For Each mail As Outlook.MailItem In OutlookApplication_definst.GetNamespace("MAPI").GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox).Items
			If mail.UnRead AndAlso (newest Is Nothing OrElse mail.ReceivedTime > newest.ReceivedTime) Then
				newest = mail
			End If
		Next
		Return newest
	End Function
End Module
