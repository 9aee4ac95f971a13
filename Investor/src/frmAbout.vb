''' <summary>
''' Shows the About box with the version number of the running assembly, read when the form loads,
''' and closes when OK is clicked.
''' </summary>
Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "Version " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
