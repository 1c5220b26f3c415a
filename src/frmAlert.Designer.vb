Partial Class frmAlert
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cboMin As System.Windows.Forms.ComboBox
    Public WithEvents lblNumofMess As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents lblOK As System.Windows.Forms.Label
    Public WithEvents imgSettings As System.Windows.Forms.PictureBox
    Public WithEvents cmdSet As System.Windows.Forms.Button
    Public WithEvents chkStayontop As System.Windows.Forms.CheckBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents Shape1 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents lblFrom As System.Windows.Forms.Label
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents lblRead As System.Windows.Forms.Label
    Public WithEvents lblTime As System.Windows.Forms.Label
    Public WithEvents lblSubject As System.Windows.Forms.Label
    Public WithEvents Shape2 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Shape1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Image2 = New System.Windows.Forms.PictureBox
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.lblNumofMess = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblSubject = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblOK = New System.Windows.Forms.Label
        Me.lblRead = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.imgSettings = New System.Windows.Forms.PictureBox
        Me.Shape2 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboMin = New System.Windows.Forms.ComboBox
        Me.chkStayontop = New System.Windows.Forms.CheckBox
        Me.cmdSet = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.ColorTranslator.FromOle(16348719)
        Me.Shape1.SetBounds(0, 0, 300, 24)
        '
        'Image2
        '
        Me.Image2.BackColor = Me.Shape1.BackColor
        Me.Image2.SetBounds(4, 4, 16, 16)
        '
        'Label5
        '
        Me.Label5.BackColor = Me.Shape1.BackColor
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.SetBounds(24, 5, 200, 16)
        Me.Label5.Text = "DKMailChecker - New mail"
        '
        'Image1
        '
        Me.Image1.BackColor = System.Drawing.Color.Silver
        Me.Image1.SetBounds(278, 4, 16, 16)
        Me.ToolTip1.SetToolTip(Me.Image1, "Dismiss")
        '
        'Frame2
        '
        Me.Frame2.SetBounds(6, 28, 288, 112)
        Me.Frame2.Text = "Newest message"
        Me.lblNumofMess.SetBounds(8, 18, 272, 18)
        Me.lblNumofMess.Text = "New messages"
        Me.Label1.SetBounds(8, 40, 64, 18)
        Me.Label1.Text = "From:"
        Me.lblFrom.SetBounds(72, 40, 208, 18)
        Me.Label2.SetBounds(8, 62, 64, 18)
        Me.Label2.Text = "Subject:"
        Me.lblSubject.SetBounds(72, 62, 208, 18)
        Me.Label3.SetBounds(8, 84, 64, 18)
        Me.Label3.Text = "Received:"
        Me.lblTime.SetBounds(72, 84, 208, 18)
        Me.Frame2.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNumofMess, Me.Label1, Me.lblFrom, Me.Label2, Me.lblSubject, Me.Label3, Me.lblTime})
        '
        'lblOK
        '
        Me.lblOK.BackColor = System.Drawing.ColorTranslator.FromOle(16348719)
        Me.lblOK.ForeColor = System.Drawing.Color.White
        Me.lblOK.SetBounds(6, 148, 60, 20)
        Me.lblOK.Text = "OK"
        Me.lblOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRead
        '
        Me.lblRead.BackColor = System.Drawing.ColorTranslator.FromOle(16348719)
        Me.lblRead.ForeColor = System.Drawing.Color.White
        Me.lblRead.SetBounds(72, 148, 60, 20)
        Me.lblRead.Text = "Read"
        Me.lblRead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel1
        '
        Me.LinkLabel1.SetBounds(140, 151, 120, 18)
        Me.LinkLabel1.Text = "Downloads"
        '
        'imgSettings
        '
        Me.imgSettings.BackColor = System.Drawing.Color.Silver
        Me.imgSettings.SetBounds(278, 150, 16, 16)
        Me.ToolTip1.SetToolTip(Me.imgSettings, "Settings")
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.Gray
        Me.Shape2.SetBounds(0, 192, 300, 1)
        '
        'Frame1
        '
        Me.Frame1.SetBounds(6, 198, 288, 80)
        Me.Frame1.Text = "Settings"
        Me.Label4.SetBounds(8, 22, 130, 18)
        Me.Label4.Text = "Check every (minutes):"
        Me.cboMin.Items.AddRange(New Object() {"1", "2", "5", "10", "15", "30", "60"})
        Me.cboMin.SetBounds(140, 19, 50, 21)
        Me.chkStayontop.SetBounds(8, 48, 120, 20)
        Me.chkStayontop.Text = "Stay on top"
        Me.cmdSet.SetBounds(205, 45, 75, 25)
        Me.cmdSet.Text = "Set"
        Me.Frame1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label4, Me.cboMin, Me.chkStayontop, Me.cmdSet})
        '
        'frmAlert
        '
        Me.ClientSize = New System.Drawing.Size(300, 193)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Image2, Me.Label5, Me.Image1, Me.Shape1, Me.Frame2, Me.lblOK, Me.lblRead, Me.LinkLabel1, Me.imgSettings, Me.Shape2, Me.Frame1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)

    End Sub
End Class
