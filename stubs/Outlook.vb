' Stand-in for Outlook, a host program that these machines can't have: only the object-model
' members that DKMailChecker calls. Its inbox is a folder of mail files, the one that the
' environment variable OUTLOOK_INBOX names, else Inbox beside the program. A file is one mail whose
' From: and Subject: header lines give its sender and subject; its last write time is when it was
' received. Every mail starts unread; Display marks it read while the program runs.
Imports System.Collections.Generic
Imports System.IO

Namespace Outlook
    Public Enum OlDefaultFolders
        olFolderInbox = 6
    End Enum

    Public Class Application
        Public Function GetNamespace(ByVal Type As String) As [NameSpace]
            Return New [NameSpace]()
        End Function
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class [NameSpace]
        Public Function GetDefaultFolder(ByVal FolderType As OlDefaultFolders) As MAPIFolder
            Return New MAPIFolder()
        End Function
    End Class

    Public Class MAPIFolder
        ''' <summary>The mail files in the inbox folder, read anew at each look.</summary>
        Public ReadOnly Property Items() As List(Of MailItem)
            Get
                Dim folder As String = Environment.GetEnvironmentVariable("OUTLOOK_INBOX")
                If String.IsNullOrEmpty(folder) Then folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Inbox")
                Dim mails As New List(Of MailItem)
                If Directory.Exists(folder) Then
                    For Each file As String In Directory.GetFiles(folder)
                        mails.Add(New MailItem(file))
                    Next
                End If
                Return mails
            End Get
        End Property

        Public ReadOnly Property UnReadItemCount() As Integer
            Get
                Return Items.FindAll(Function(mail) mail.UnRead).Count
            End Get
        End Property
    End Class

    Public Class MailItem
        Private Shared ReadFiles As New HashSet(Of String)
        Private ReadOnly File As String
        Public ReadOnly SenderName As String = ""
        Public ReadOnly Subject As String = ""
        Public ReadOnly ReceivedTime As Date

        Friend Sub New(ByVal iFile As String)
            File = Path.GetFullPath(iFile)
            ReceivedTime = IO.File.GetLastWriteTime(File)
            For Each line As String In IO.File.ReadAllLines(File)
                If line = "" Then Exit For
                If line.StartsWith("From:") Then SenderName = line.Substring(5).Trim()
                If line.StartsWith("Subject:") Then Subject = line.Substring(8).Trim()
            Next
        End Sub

        Public ReadOnly Property UnRead() As Boolean
            Get
                Return Not ReadFiles.Contains(File)
            End Get
        End Property

        ''' <summary>Opens the mail: marks it read and writes its sender and subject.</summary>
        Public Sub Display()
            ReadFiles.Add(File)
            Console.WriteLine("From: " & SenderName & Environment.NewLine & "Subject: " & Subject)
        End Sub
    End Class
End Namespace
