''' <summary>
''' Gives each test an empty stand-in inbox, no settings.xml and the program's state as at start,
''' and closes the forms that the test opened.
''' </summary>
Public MustInherit Class Inbox
    Implements IDisposable

    Protected ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Protected ReadOnly SettingsFile As String = Application.StartupPath & "\settings.xml"

    Protected Sub New()
        IO.Directory.CreateDirectory(Folder)
        Environment.SetEnvironmentVariable("OUTLOOK_INBOX", Folder)
        If IO.File.Exists(SettingsFile) Then IO.File.Delete(SettingsFile)
        colForms = New Collection
        MailCounter = 0
        OKClickMailCount = 0
        xMinutes = 0
        f2 = Nothing
    End Sub

    ''' <summary>Puts one mail file into the inbox, received at the given time.</summary>
    Protected Function AddMail(ByVal sender As String, ByVal subject As String, ByVal received As Date) As String
        Dim file As String = IO.Path.Combine(Folder, IO.Path.GetRandomFileName())
        IO.File.WriteAllText(file, "From: " & sender & vbLf & "Subject: " & subject & vbLf & vbLf & "Body" & vbLf)
        IO.File.SetLastWriteTime(file, received)
        Return file
    End Function

    ''' <summary>Raises a protected event raiser, as a click or a tick of the user would.</summary>
    Protected Shared Sub Raise(ByVal target As Object, ByVal raiser As String)
        target.GetType().GetMethod(raiser, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {EventArgs.Empty})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToArray()
            form.Close()
        Next
        If IO.File.Exists(SettingsFile) Then IO.File.Delete(SettingsFile)
        IO.Directory.Delete(Folder, True)
    End Sub
End Class
