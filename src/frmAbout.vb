''' <summary>
''' Shows the about box: on load it puts the assembly title in the caption and title label and the
''' assembly version in the version label; OK closes it.
''' </summary>
Public Class frmAbout
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

#End Region

	Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim ver As New AssemblyInfo
		Me.Text = "About " & ver.Title
		lblTitle.Text = ver.Title
		lblVersion.Text = "Version " & GetType(frmAbout).Assembly.GetName().Version.ToString()
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		Me.Close()
	End Sub
End Class
