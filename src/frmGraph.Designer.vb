<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGraph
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGraph))
        Me.picGraph = New System.Windows.Forms.PictureBox
        Me.YMIN = New System.Windows.Forms.Label
        Me.YMED = New System.Windows.Forms.Label
        Me.YMAX = New System.Windows.Forms.Label
        Me.XMIN = New System.Windows.Forms.Label
        Me.XMAX = New System.Windows.Forms.Label
        Me.XMED = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnPRINT = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'picGraph
        '
        Me.picGraph.BackColor = System.Drawing.Color.White
        Me.picGraph.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picGraph.Location = New System.Drawing.Point(58, 9)
        Me.picGraph.Name = "picGraph"
        Me.picGraph.Size = New System.Drawing.Size(566, 397)
        Me.picGraph.TabIndex = 0
        Me.picGraph.TabStop = False
        '
        'YMIN
        '
        Me.YMIN.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YMIN.Location = New System.Drawing.Point(0, 397)
        Me.YMIN.Name = "YMIN"
        Me.YMIN.Size = New System.Drawing.Size(58, 18)
        Me.YMIN.TabIndex = 3
        Me.YMIN.Text = "00000"
        '
        'YMED
        '
        Me.YMED.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YMED.Location = New System.Drawing.Point(0, 203)
        Me.YMED.Name = "YMED"
        Me.YMED.Size = New System.Drawing.Size(58, 19)
        Me.YMED.TabIndex = 4
        Me.YMED.Text = "00000"
        '
        'YMAX
        '
        Me.YMAX.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YMAX.Location = New System.Drawing.Point(0, 0)
        Me.YMAX.Name = "YMAX"
        Me.YMAX.Size = New System.Drawing.Size(58, 18)
        Me.YMAX.TabIndex = 5
        Me.YMAX.Text = "00000"
        '
        'XMIN
        '
        Me.XMIN.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XMIN.Location = New System.Drawing.Point(19, 415)
        Me.XMIN.Name = "XMIN"
        Me.XMIN.Size = New System.Drawing.Size(87, 37)
        Me.XMIN.TabIndex = 6
        Me.XMIN.Text = "MM/DD/YY HH:MM:SS"
        '
        'XMAX
        '
        Me.XMAX.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XMAX.Location = New System.Drawing.Point(547, 415)
        Me.XMAX.Name = "XMAX"
        Me.XMAX.Size = New System.Drawing.Size(87, 37)
        Me.XMAX.TabIndex = 7
        Me.XMAX.Text = "MM/DD/YY HH:MM:SS"
        '
        'XMED
        '
        Me.XMED.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XMED.Location = New System.Drawing.Point(288, 415)
        Me.XMED.Name = "XMED"
        Me.XMED.Size = New System.Drawing.Size(86, 37)
        Me.XMED.TabIndex = 8
        Me.XMED.Text = "MM/DD/YY HH:MM:SS"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(422, 415)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 28)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "TIME"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.Location = New System.Drawing.Point(19, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 157)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "COUNTS"
        '
        'btnPRINT
        '
        Me.btnPRINT.BackColor = System.Drawing.SystemColors.Control
        Me.btnPRINT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPRINT.Location = New System.Drawing.Point(547, 452)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(77, 74)
        Me.btnPRINT.TabIndex = 12
        Me.btnPRINT.Text = "PRINT"
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(58, 480)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(480, 138)
        Me.TextBox1.TabIndex = 13
        Me.TextBox1.Text = "000 00000 MM/DD/YY HH:MM:SS"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(58, 452)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 19)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Mouse (X,Y) Location"
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Location = New System.Drawing.Point(202, 452)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(336, 22)
        Me.TextBox2.TabIndex = 15
        Me.TextBox2.Text = "TextBox2"
        '
        'frmGraph
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(633, 625)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnPRINT)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.XMED)
        Me.Controls.Add(Me.XMAX)
        Me.Controls.Add(Me.XMIN)
        Me.Controls.Add(Me.YMAX)
        Me.Controls.Add(Me.YMED)
        Me.Controls.Add(Me.YMIN)
        Me.Controls.Add(Me.picGraph)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmGraph"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Digital Geiger Counter Data Graph"
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents picGraph As System.Windows.Forms.PictureBox
	Friend WithEvents YMIN As System.Windows.Forms.Label
	Friend WithEvents YMED As System.Windows.Forms.Label
	Friend WithEvents YMAX As System.Windows.Forms.Label
	Friend WithEvents XMIN As System.Windows.Forms.Label
	Friend WithEvents XMAX As System.Windows.Forms.Label
	Friend WithEvents XMED As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents btnPRINT As System.Windows.Forms.Button
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#End Region
End Class
