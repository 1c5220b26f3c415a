Imports System.Reflection
Imports System.Reflection.Assembly

Public Class frmAboutDKMC

    Public Sub New()
        InitializeComponent()
        ' Wired by hand after InitializeComponent, since the handler below has no Handles clause
        ' and the control must exist first.
        AddHandler LinkLabel1.LinkClicked, AddressOf LinkLabel1_LinkClicked
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Set the informative Labels from the assembly attributes
        Dim myCopyright As AssemblyCopyrightAttribute = Attribute.GetCustomAttribute(GetExecutingAssembly, GetType(AssemblyCopyrightAttribute))
        Dim myDescription As AssemblyDescriptionAttribute = Attribute.GetCustomAttribute(GetExecutingAssembly, GetType(AssemblyDescriptionAttribute))
        ' Application.ProductVersion comes from the assembly's product version metadata.
        lblVersion.Text = "Version: " & Application.ProductVersion

        lblCopyright.Text = myCopyright.Copyright

    End Sub

    ' If the user clicks 'OK', close the About box
    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("http://www.mailchecker.example")
    End Sub

End Class
