<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Diagnostics
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblFourHour12 = New System.Windows.Forms.Label()
        Me.lblFourHour0 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblFourHour24 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblFourHour36 = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.lblTotals = New System.Windows.Forms.Label()
        Me.lblUnits = New System.Windows.Forms.Label()
        Me.dlgDiagnostics = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblAirCycleMode = New System.Windows.Forms.Label()
        Me.lblAutoFixed = New System.Windows.Forms.Label()
        Me.lblCFMnow = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblEACrelay = New System.Windows.Forms.Label()
        Me.lblEAC = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(89, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 156)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "12 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "13 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "14 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "15 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "16 =" & Global.Microsoft.VisualBasic.ChrW(13) &
            Global.Microsoft.VisualBasic.ChrW(10) & "17 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "18 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "19 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "20 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "21 =" &
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "22 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "23 ="
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 139)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 156)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "0 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 =" & Global.Microsoft.VisualBasic.ChrW(13) &
            Global.Microsoft.VisualBasic.ChrW(10) & "5 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "7 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "8 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9 =" &
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "10 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "11 ="
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.Location = New System.Drawing.Point(170, 48)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(43, 39)
        Me.lblTotal.TabIndex = 8
        Me.lblTotal.Text = "000000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "000000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "000000"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFourHour12
        '
        Me.lblFourHour12.AutoSize = True
        Me.lblFourHour12.Location = New System.Drawing.Point(123, 139)
        Me.lblFourHour12.Name = "lblFourHour12"
        Me.lblFourHour12.Size = New System.Drawing.Size(10, 13)
        Me.lblFourHour12.TabIndex = 7
        Me.lblFourHour12.Text = "."
        Me.lblFourHour12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFourHour0
        '
        Me.lblFourHour0.AutoSize = True
        Me.lblFourHour0.Location = New System.Drawing.Point(46, 139)
        Me.lblFourHour0.Name = "lblFourHour0"
        Me.lblFourHour0.Size = New System.Drawing.Size(10, 13)
        Me.lblFourHour0.TabIndex = 6
        Me.lblFourHour0.Text = "."
        Me.lblFourHour0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(166, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 156)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "24 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "25 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "26 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "27 =" & Global.Microsoft.VisualBasic.ChrW(13) &
            Global.Microsoft.VisualBasic.ChrW(10) & "28 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "29 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "30 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "31 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "32 =" &
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "33 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "34 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "35 ="
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFourHour24
        '
        Me.lblFourHour24.AutoSize = True
        Me.lblFourHour24.Location = New System.Drawing.Point(200, 139)
        Me.lblFourHour24.Name = "lblFourHour24"
        Me.lblFourHour24.Size = New System.Drawing.Size(10, 13)
        Me.lblFourHour24.TabIndex = 11
        Me.lblFourHour24.Text = "."
        Me.lblFourHour24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(243, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 156)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "36 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "37 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "38 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "39 =" & Global.Microsoft.VisualBasic.ChrW(13) &
            Global.Microsoft.VisualBasic.ChrW(10) & "40 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "41 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "42 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "43 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "44 =" &
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "45 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "46 =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "47 ="
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFourHour36
        '
        Me.lblFourHour36.AutoSize = True
        Me.lblFourHour36.Location = New System.Drawing.Point(277, 139)
        Me.lblFourHour36.Name = "lblFourHour36"
        Me.lblFourHour36.Size = New System.Drawing.Size(10, 13)
        Me.lblFourHour36.TabIndex = 13
        Me.lblFourHour36.Text = "."
        Me.lblFourHour36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(226, 12)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(88, 23)
        Me.btnPrint.TabIndex = 15
        Me.btnPrint.Text = "Save Snapshot"
        Me.ToolTip2.SetToolTip(Me.btnPrint, "Saves current" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "airflow data to file.")
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'lblTotals
        '
        Me.lblTotals.AutoSize = True
        Me.lblTotals.Location = New System.Drawing.Point(12, 48)
        Me.lblTotals.Name = "lblTotals"
        Me.lblTotals.Size = New System.Drawing.Size(159, 39)
        Me.lblTotals.TabIndex = 18
        Me.lblTotals.Text = "Delivered Fresh Air 4hr Total :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Desired Fresh Air 4hr Total :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "De" &
            "livered Total / Desired Total :"
        '
        'lblUnits
        '
        Me.lblUnits.AutoSize = True
        Me.lblUnits.Location = New System.Drawing.Point(210, 48)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Size = New System.Drawing.Size(16, 39)
        Me.lblUnits.TabIndex = 19
        Me.lblUnits.Text = "ft³" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ft³" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "%"
        '
        'dlgDiagnostics
        '
        Me.dlgDiagnostics.FileName = "ServiceLogger"
        Me.dlgDiagnostics.Filter = "txt files|*.txt|csv files|*.csv"
        Me.dlgDiagnostics.SupportMultiDottedExtensions = True
        Me.dlgDiagnostics.Title = "Select the Service Logger file"
        '
        'ToolTip2
        '
        Me.ToolTip2.AutomaticDelay = 100
        Me.ToolTip2.AutoPopDelay = 2147483647
        Me.ToolTip2.InitialDelay = 100
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ReshowDelay = 20
        '
        'lblAirCycleMode
        '
        Me.lblAirCycleMode.AutoSize = True
        Me.lblAirCycleMode.Location = New System.Drawing.Point(12, 9)
        Me.lblAirCycleMode.Name = "lblAirCycleMode"
        Me.lblAirCycleMode.Size = New System.Drawing.Size(81, 13)
        Me.lblAirCycleMode.TabIndex = 20
        Me.lblAirCycleMode.Text = "Air Cycle Mode:"
        '
        'lblAutoFixed
        '
        Me.lblAutoFixed.AutoSize = True
        Me.lblAutoFixed.Location = New System.Drawing.Point(99, 9)
        Me.lblAutoFixed.Name = "lblAutoFixed"
        Me.lblAutoFixed.Size = New System.Drawing.Size(99, 13)
        Me.lblAutoFixed.TabIndex = 21
        Me.lblAutoFixed.Text = "Auto - EnergySaver"
        '
        'lblCFMnow
        '
        Me.lblCFMnow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCFMnow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCFMnow.Location = New System.Drawing.Point(170, 87)
        Me.lblCFMnow.Name = "lblCFMnow"
        Me.lblCFMnow.Size = New System.Drawing.Size(43, 13)
        Me.lblCFMnow.TabIndex = 22
        Me.lblCFMnow.Text = "000000"
        Me.lblCFMnow.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Current 5-minute Total:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 113)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(302, 13)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Cubic feet of Fresh Air, 5 min totals"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEACrelay
        '
        Me.lblEACrelay.AutoSize = True
        Me.lblEACrelay.Location = New System.Drawing.Point(99, 22)
        Me.lblEACrelay.Name = "lblEACrelay"
        Me.lblEACrelay.Size = New System.Drawing.Size(53, 13)
        Me.lblEACrelay.TabIndex = 25
        Me.lblEACrelay.Text = "Unknown"
        '
        'lblEAC
        '
        Me.lblEAC.AutoSize = True
        Me.lblEAC.Location = New System.Drawing.Point(12, 22)
        Me.lblEAC.Name = "lblEAC"
        Me.lblEAC.Size = New System.Drawing.Size(75, 13)
        Me.lblEAC.TabIndex = 26
        Me.lblEAC.Text = "Damper State:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(210, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "ft³"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 308)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(193, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Bucket 0 contains the most recent data"
        '
        'Diagnostics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(326, 330)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblEAC)
        Me.Controls.Add(Me.lblCFMnow)
        Me.Controls.Add(Me.lblEACrelay)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblTotals)
        Me.Controls.Add(Me.lblAutoFixed)
        Me.Controls.Add(Me.lblAirCycleMode)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lblUnits)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblFourHour36)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblFourHour24)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblFourHour12)
        Me.Controls.Add(Me.lblFourHour0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(359, 12)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Diagnostics"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblFourHour12 As System.Windows.Forms.Label
    Friend WithEvents lblFourHour0 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblFourHour24 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblFourHour36 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lblTotals As System.Windows.Forms.Label
    Friend WithEvents lblUnits As System.Windows.Forms.Label
    Friend WithEvents dlgDiagnostics As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents lblAirCycleMode As System.Windows.Forms.Label
    Friend WithEvents lblAutoFixed As System.Windows.Forms.Label
    Friend WithEvents lblCFMnow As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblEACrelay As System.Windows.Forms.Label
    Friend WithEvents lblEAC As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

End Class
