Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Xml
Imports System.Xml.XPath
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmAlert
    Inherits System.Windows.Forms.Form

    Public f1 As frmMain

    Private Shared m_vb6FormDefInstance As frmAlert
    Private Shared m_InitializingDefInstance As Boolean

    'cColSettings contains the settings for our application which is complied as object
    'from our class modul. cIntCurSetting holds the index value of the current displayed
    'setting within that collection

    Dim cColSettings As New Collection
    Dim cIntCurSetting As Integer

    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, _
      ByVal hWndInsertAfter As Integer, ByVal x As Integer, _
      ByVal y As Integer, ByVal cx As Integer, _
      ByVal cy As Integer, ByVal wFlags As Integer) As Integer
    ''' <summary>
    ''' Combining NOMOVE and NOSIZE changes only the z-order, keeping position and size.
    ''' </summary>
    Private Const SWP_NOMOVE As Short = 2
    Private Const SWP_NOSIZE As Short = 1
    Private Const HWND_TOPMOST As Short = -1
    Private Const HWND_NOTOPMOST As Short = -2

    ''' <summary>
    ''' The first instance becomes the default only while DefInstance is building it, or when this
    ''' class declares the entry point. An exception during that check leaves no default.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'The first instance of the start-up form is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' These must follow InitializeComponent so that chkStayontop exists.
        AddHandler MyBase.Load, AddressOf frmAlert_Load
        AddHandler chkStayontop.CheckStateChanged, AddressOf chkStayontop_CheckStateChanged
    End Sub

    Public Shared Property DefInstance() As frmAlert
        Get
            ' A closed form is disposed, so a fresh one is built instead of returning the dead
            ' instance.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmAlert()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmAlert)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the literal "&lt;NULL&gt;" on cancel, and callers compare against that string.
    ''' </summary>
    Private Function getFile() As String
        Dim OpenFileDialog As New OpenFileDialog

        With OpenFileDialog
            .CheckFileExists = True
            .CheckPathExists = True
            .Filter = "XML files (*.xml)|*.xml"
            .Multiselect = False
            .Title = "Locate Settings"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Return .FileName
            End If
        End With
        Return "<NULL>"
    End Function

    ''' <summary>
    ''' Resets the collection and the defaults before parsing, so a missing or unreadable file
    ''' leaves minutes at "5" and stay-on-top checked, and returns False.
    ''' </summary>
    Private Function loadSettings(ByVal iFileName As String) As Boolean
        Dim mBuffer As String
        Dim xmlDom As New XmlDocument
        Dim nodeIterator As XPathNodeIterator
        Dim nodeNavigator As XPathNavigator
        Dim iCheckMinutes As String, iStayOnTop As String
        cColSettings = New Microsoft.VisualBasic.Collection
        cboMin.Text = "5"                           'default
        chkStayontop.Checked = True
        Try
            xmlDom.Load(iFileName)
            nodeNavigator = xmlDom.CreateNavigator()
            'Store every settings entry within the collection using the settings
            'class modul as data type...
            nodeIterator = nodeNavigator.Select("CheckMail/settings")
            Do While nodeIterator.MoveNext()
                nodeIterator.Current.MoveToFirstAttribute()
                Do
                    nodeIterator.Current.MoveToFirstChild()
                    Do
                        mBuffer = nodeIterator.Current.Name
                        Select Case mBuffer
                            Case "CheckMinutes"
                                iCheckMinutes = nodeIterator.Current.Value
                            Case "Stayontop"
                                iStayOnTop = nodeIterator.Current.Value
                        End Select
                    Loop While nodeIterator.Current.MoveToNext()
                    ' One clsSettings per pass. A child that is absent keeps the value read for
                    ' the previous entry.
                    cColSettings.Add(New clsSettings(iCheckMinutes, iStayOnTop))
                Loop While nodeIterator.Current.MoveToNextAttribute()
            Loop
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Always shows the first entry, because Collection is 1-based, whatever cIntCurSetting holds.
    ''' An empty collection blanks the minutes and checks stay-on-top.
    ''' </summary>
    Private Sub displayCurrentSettings(ByVal iReset As Boolean)

        If iReset Then
            cIntCurSetting = 1
        End If

        If cColSettings.Count > 0 Then
            With cColSettings(1)
                cboMin.Text = CStr(.CheckMinutes)
                chkStayontop.CheckState = CInt(.Stayontop)
            End With
        Else
            cboMin.Text = ""
            chkStayontop.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Loads settings.xml from beside the program, where cmdSet_Click saves it, puts its minutes
    ''' into force and places the form at the lower right of the screen.
    ''' </summary>
    Private Sub frmAlert_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If loadSettings(System.Windows.Forms.Application.StartupPath & "\settings.xml") Then
            displayCurrentSettings(True)
        End If
        ' Mono's CheckBox raises no CheckStateChanged when Checked is set, so the loaded choice is
        ' put in force here.
        chkStayontop_CheckStateChanged(chkStayontop, EventArgs.Empty)
        CheckFrequency = cboMin.Text
        Me.Left = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Right - Me.Width
        Me.Top = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Bottom - Me.Height
    End Sub

    Private Function putFile() As String
        Dim SaveFileDialog As New SaveFileDialog

        With SaveFileDialog
            .AddExtension = True
            .CheckFileExists = False
            .CheckPathExists = True
            .Filter = "XML files (*.xml)|*.xml"
            .Title = "Save Settings"

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Return .FileName
            End If
        End With
        Return "<NULL>"
    End Function

    ''' <summary>
    ''' Writes one settings element with CheckMinutes and Stayontop children under CheckMail, the
    ''' shape loadSettings selects. Returns False on any exception, and the writer is closed either
    ''' way.
    ''' </summary>
    Private Function saveCheckMail(ByVal iFileName As String) As Boolean
        Dim xmlWriter As System.Xml.XmlTextWriter = Nothing
        Dim I As Integer
        Try
            xmlWriter = New System.Xml.XmlTextWriter(iFileName, System.Text.Encoding.Default)
            With xmlWriter
                .Formatting = System.Xml.Formatting.Indented
                .Indentation = 4
                ' Written raw, so the declaration names no encoding even though Encoding.Default
                ' is used.
                .WriteRaw("<?xml version=" & Chr(34) & "1.0" & Chr(34) & "?>")
                .WriteComment("DKMailChecker - for Outlook")
                .WriteComment("www.mailchecker.example")
                .WriteStartElement("CheckMail")
                For I = 1 To 1
                    .WriteStartElement("settings")
                    .WriteStartElement("CheckMinutes")
                    .WriteString(cboMin.Text)
                    .WriteEndElement()
                    .WriteStartElement("Stayontop")
                    ' Stored as the CheckState number, for example "1" for Checked, which
                    ' displayCurrentSettings turns back with CInt.
                    .WriteString(CStr(chkStayontop.CheckState))
                    .WriteEndElement()
                Next I
                ' This ends settings. CheckMail is left to Close, which ends any elements still
                ' open.
                .WriteEndElement()

            End With
            Return True
        Catch

            Return False
        Finally
            If xmlWriter IsNot Nothing Then
                xmlWriter.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Dir returns "" when nothing matches. It also accepts wildcards, so a pattern matching any
    ''' file gives True.
    ''' </summary>
    Public Function fileExists(ByRef URL As String) As Boolean
        If Dir(URL) = "" Then
            Return False
        Else
            Return True
        End If
    End Function


    Private Sub cmdOK_Click()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the newest unread mail of the inbox in Outlook; with none unread it does nothing.
    ''' </summary>
    Private Sub OpenNewMail()
        Dim mail As Outlook.MailItem = NewestUnreadMail()
        If mail IsNot Nothing Then
            mail.Display()
        End If
    End Sub

    Private Sub cmdRead_Click()
        OpenNewMail()
        Me.Close()
    End Sub

    Private Sub Check1_Click()

    End Sub

    Private Sub cboMinutes_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboMin.SelectedIndexChanged
        xMinutes = 0
    End Sub

    ''' <summary>
    ''' Changes f2, not this form, and saves to settings.xml without asking for a file.
    ''' </summary>
    Private Sub cmdSet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSet.Click
        f2.imgSettings.Visible = True
        f2.Height = VB6.TwipsToPixelsY(2896)
        Me.Top = f2.Top + 113
        CheckFrequency = cboMin.Text
        ' The path is fixed beside the executable, so the "<NULL>" check always passes here.
        Dim mFileName As String = System.Windows.Forms.Application.StartupPath & "\settings.xml"
        If mFileName <> "<NULL>" Then
            If saveCheckMail(mFileName) = False Then
                MessageBox.Show("There was an error while trying to save the file.")
            End If
        End If
    End Sub

    Private Sub cmdSettings_Click()

    End Sub

    Private Sub frmAlert_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        lblOK.BackColor = System.Drawing.ColorTranslator.FromOle(16348719)
        lblRead.BackColor = System.Drawing.ColorTranslator.FromOle(16348719)
    End Sub

    Private Sub Frame1_MouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef y As Single)
        lblOK.BackColor = System.Drawing.ColorTranslator.FromOle(16348719)
        lblRead.BackColor = System.Drawing.ColorTranslator.FromOle(16348719)
    End Sub

    ''' <summary>
    ''' Dismissal records MailCounter and sets NotificationDialog before dropping f2 and closing.
    ''' lblOK_Click repeats these steps, so keep the two in step.
    ''' </summary>
    Private Sub Image1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image1.Click
        OKClickMailCount = MailCounter
        NotificationDialog = True
        f2 = Nothing
        Me.Close()
    End Sub

    Private Sub Label6_Click()

    End Sub


    Private Sub Image3_Click()

    End Sub

    ''' <summary>
    ''' Undoes cmdSet_Click: it shows the larger height and hides f2's settings image.
    ''' </summary>
    Private Sub imgSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSettings.Click
        f2.imgSettings.Visible = False
        f2.Height = VB6.TwipsToPixelsY(4680)
        Me.Top = f2.Top - 116
    End Sub

    Private Sub lblOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblOK.Click
        OKClickMailCount = MailCounter
        NotificationDialog = True
        f2 = Nothing
        Me.Close()
    End Sub

    Private Sub lblOK_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblOK.MouseMove
        lblOK.BackColor = System.Drawing.ColorTranslator.FromOle(15898159)
    End Sub

    Private Sub lblRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblRead.Click
        OpenNewMail()
        Me.Close()
    End Sub

    Private Sub lblRead_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblRead.MouseMove
        lblRead.BackColor = System.Drawing.ColorTranslator.FromOle(15898159)
    End Sub


    ''' <summary>
    ''' Slides the form up one twip per step, pumping DoEvents so each step repaints, until its top
    ''' sits 500 twips above the screen bottom minus its height. At 15 twips per pixel, a 768-pixel
    ''' screen is 11520 twips, so with a height of 4680 the target top is 11520 - 4680 - 500 = 6340.
    ''' </summary>
    Private Sub lblSettings_Click()
        DefInstance.Height = VB6.TwipsToPixelsY(4680)
        Do Until VB6.PixelsToTwipsY(DefInstance.Top) = VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(DefInstance.Height) - 500
            DefInstance.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(DefInstance.Top) - 1)
            System.Windows.Forms.Application.DoEvents()
        Loop
        Do Until VB6.PixelsToTwipsY(DefInstance.Top) = VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(DefInstance.Height) - 500
            DefInstance.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(DefInstance.Top) - 1)
            System.Windows.Forms.Application.DoEvents()
        Loop
    End Sub


    Private Sub lblSettings_MouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef y As Single)
        Dim settingsLabel As Object
        settingsLabel.BackColor = 15898159
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Keeps the form above other windows while the box is checked.
    ''' </summary>
    Private Sub chkStayontop_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Me.TopMost = chkStayontop.Checked
    End Sub

    Private Sub chkStayontop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStayontop.CheckedChanged

    End Sub

    ''' <summary>
    ''' Reads f2's checkbox rather than this form's. Indeterminate counts as on top.
    ''' </summary>
    Private Sub chkStayontop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStayontop.Click
        If f2.chkStayontop.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            mTop = False
        Else
            mTop = True
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.mailchecker.example/html/downloads.html")
    End Sub

End Class
