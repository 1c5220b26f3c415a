<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAboutDKMC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblName = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.butOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.SetBounds(12, 12, 48, 48)
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblName.SetBounds(72, 12, 260, 22)
        Me.lblName.Text = "DKMailChecker"
        '
        'Label1
        '
        Me.Label1.SetBounds(72, 36, 260, 18)
        Me.Label1.Text = "Tells you of new mail in your Outlook inbox."
        '
        'lblVersion
        '
        Me.lblVersion.SetBounds(72, 60, 260, 18)
        '
        'lblCopyright
        '
        Me.lblCopyright.SetBounds(72, 80, 260, 18)
        '
        'Label2
        '
        Me.Label2.SetBounds(72, 104, 70, 18)
        Me.Label2.Text = "Web site:"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.SetBounds(142, 104, 190, 18)
        Me.LinkLabel1.Text = "www.mailchecker.example"
        '
        'Label3
        '
        Me.Label3.SetBounds(72, 128, 260, 18)
        Me.Label3.Text = "Set how often it checks in the alert."
        '
        'Label4
        '
        Me.Label4.SetBounds(72, 148, 260, 18)
        Me.Label4.Text = "Works with Outlook."
        '
        'butOK
        '
        Me.butOK.SetBounds(257, 176, 75, 25)
        Me.butOK.Text = "OK"
        '
        'frmAboutDKMC
        '
        Me.ClientSize = New System.Drawing.Size(344, 213)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.PictureBox1, Me.lblName, Me.Label1, Me.lblVersion, Me.lblCopyright, Me.Label2, Me.LinkLabel1, Me.Label3, Me.Label4, Me.butOK})
        Me.Text = "About DKMailChecker"
        Me.ResumeLayout(False)

    End Sub

End Class
