<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
#Region "Windows Form Designer generated code "

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblTitle = New System.Windows.Forms.Label
		Me.lblVersion = New System.Windows.Forms.Label
		Me.btnOK = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'lblTitle
		'
		Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.Location = New System.Drawing.Point(12, 12)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Size = New System.Drawing.Size(256, 24)
		Me.lblTitle.TabIndex = 0
		'
		'lblVersion
		'
		Me.lblVersion.Location = New System.Drawing.Point(12, 44)
		Me.lblVersion.Name = "lblVersion"
		Me.lblVersion.Size = New System.Drawing.Size(256, 20)
		Me.lblVersion.TabIndex = 1
		'
		'btnOK
		'
		Me.btnOK.Location = New System.Drawing.Point(193, 76)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(75, 24)
		Me.btnOK.TabIndex = 2
		Me.btnOK.Text = "OK"
		'
		'frmAbout
		'
		Me.AcceptButton = Me.btnOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(280, 112)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.lblVersion)
		Me.Controls.Add(Me.lblTitle)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAbout"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents lblTitle As System.Windows.Forms.Label
	Friend WithEvents lblVersion As System.Windows.Forms.Label
	Friend WithEvents btnOK As System.Windows.Forms.Button
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

#End Region
End Class
