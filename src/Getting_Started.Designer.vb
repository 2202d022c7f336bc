<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Getting_Started
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Getting_Started))
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.Label16 = New System.Windows.Forms.Label()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.Label18 = New System.Windows.Forms.Label()
		Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(12, 9)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(420, 39)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "This Getting Started guide provides a quick overview the menus and screen navigat" & _
	"ion." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "There are four " & _
	"Menus and three Tabs."
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(12, 152)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(356, 65)
		Me.Label6.TabIndex = 5
		Me.Label6.Text = resources.GetString("Label6.Text")
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Location = New System.Drawing.Point(12, 48)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(471, 91)
		Me.Label7.TabIndex = 6
		Me.Label7.Text = resources.GetString("Label7.Text")
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.Location = New System.Drawing.Point(12, 126)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(68, 13)
		Me.Label8.TabIndex = 7
		Me.Label8.Text = "Switches tab"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.Location = New System.Drawing.Point(12, 113)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(66, 13)
		Me.Label9.TabIndex = 8
		Me.Label9.Text = "Air Cycle tab"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.Location = New System.Drawing.Point(12, 100)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(48, 13)
		Me.Label10.TabIndex = 9
		Me.Label10.Text = "Main tab"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.Location = New System.Drawing.Point(12, 48)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(52, 13)
		Me.Label11.TabIndex = 10
		Me.Label11.Text = "File menu"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.Location = New System.Drawing.Point(12, 61)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(72, 13)
		Me.Label12.TabIndex = 11
		Me.Label12.Text = "Options menu"
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.Location = New System.Drawing.Point(12, 74)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(91, 13)
		Me.Label13.TabIndex = 12
		Me.Label13.Text = "Diagnostics menu"
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.Location = New System.Drawing.Point(12, 87)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(58, 13)
		Me.Label14.TabIndex = 13
		Me.Label14.Text = "Help menu"
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.Location = New System.Drawing.Point(35, 9)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(78, 13)
		Me.Label16.TabIndex = 15
		Me.Label16.Text = "Getting Started"
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.Location = New System.Drawing.Point(165, 35)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(34, 13)
		Me.Label17.TabIndex = 17
		Me.Label17.Text = "Tabs."
		'
		'Label18
		'
		Me.Label18.AutoSize = True
		Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.Location = New System.Drawing.Point(82, 35)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(39, 13)
		Me.Label18.TabIndex = 18
		Me.Label18.Text = "Menus"
		'
		'RichTextBox1
		'
		Me.RichTextBox1.Location = New System.Drawing.Point(12, 233)
		Me.RichTextBox1.Name = "RichTextBox1"
		Me.RichTextBox1.ReadOnly = True
		Me.RichTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
		Me.RichTextBox1.Size = New System.Drawing.Size(478, 397)
		Me.RichTextBox1.TabIndex = 54
		Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
		'
		'Getting_Started
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(502, 642)
		Me.Controls.Add(Me.RichTextBox1)
		Me.Controls.Add(Me.Label18)
		Me.Controls.Add(Me.Label17)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.Label14)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label6)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Getting_Started"
		Me.Padding = New System.Windows.Forms.Padding(9)
		Me.ShowInTaskbar = False
		Me.Location = New System.Drawing.Point(359, 12)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Getting Started"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox

End Class
