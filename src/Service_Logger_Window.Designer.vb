<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Service_Logger_Window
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
        Me.lblLogging = New System.Windows.Forms.Label()
        Me.btnStopLogger = New System.Windows.Forms.Button()
        Me.btnStartLogger = New System.Windows.Forms.Button()
        Me.ServiceLoggerTimer = New System.Windows.Forms.Timer(Me.components)
        Me.dlgServiceLogger = New System.Windows.Forms.SaveFileDialog()
        Me.lblLoggerStatus = New System.Windows.Forms.Label()
        Me.picLogging = New System.Windows.Forms.PictureBox()
        Me.LoggingTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picLogging, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLogging
        '
        Me.lblLogging.AutoSize = True
        Me.lblLogging.Location = New System.Drawing.Point(94, 51)
        Me.lblLogging.Name = "lblLogging"
        Me.lblLogging.Size = New System.Drawing.Size(47, 13)
        Me.lblLogging.TabIndex = 286
        Me.lblLogging.Text = "Stopped"
        '
        'btnStopLogger
        '
        Me.btnStopLogger.Enabled = False
        Me.btnStopLogger.Location = New System.Drawing.Point(91, 12)
        Me.btnStopLogger.Name = "btnStopLogger"
        Me.btnStopLogger.Size = New System.Drawing.Size(73, 23)
        Me.btnStopLogger.TabIndex = 285
        Me.btnStopLogger.Text = "Stop Logger"
        Me.btnStopLogger.UseVisualStyleBackColor = True
        '
        'btnStartLogger
        '
        Me.btnStartLogger.Location = New System.Drawing.Point(12, 12)
        Me.btnStartLogger.Name = "btnStartLogger"
        Me.btnStartLogger.Size = New System.Drawing.Size(73, 23)
        Me.btnStartLogger.TabIndex = 284
        Me.btnStartLogger.Text = "Start Logger"
        Me.btnStartLogger.UseVisualStyleBackColor = True
        '
        'ServiceLoggerTimer
        '
        Me.ServiceLoggerTimer.Interval = 5000
        '
        'dlgServiceLogger
        '
        Me.dlgServiceLogger.FileName = "ServiceLogger"
        Me.dlgServiceLogger.Filter = "txt files|*.txt|csv files|*.csv"
        Me.dlgServiceLogger.SupportMultiDottedExtensions = True
        Me.dlgServiceLogger.Title = "Select the Service Logger file"
        '
        'lblLoggerStatus
        '
        Me.lblLoggerStatus.AutoSize = True
        Me.lblLoggerStatus.Location = New System.Drawing.Point(12, 51)
        Me.lblLoggerStatus.Name = "lblLoggerStatus"
        Me.lblLoggerStatus.Size = New System.Drawing.Size(76, 13)
        Me.lblLoggerStatus.TabIndex = 287
        Me.lblLoggerStatus.Text = "Logger Status:"
        '
        'picLogging
        '
        Me.picLogging.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picLogging.Location = New System.Drawing.Point(154, 54)
        Me.picLogging.Name = "picLogging"
        Me.picLogging.Size = New System.Drawing.Size(10, 10)
        Me.picLogging.TabIndex = 288
        Me.picLogging.TabStop = False
        '
        'LoggingTimer
        '
        Me.LoggingTimer.Interval = 1000
        '
        'Service_Logger_Window
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(176, 73)
        Me.Controls.Add(Me.picLogging)
        Me.Controls.Add(Me.lblLoggerStatus)
        Me.Controls.Add(Me.lblLogging)
        Me.Controls.Add(Me.btnStopLogger)
        Me.Controls.Add(Me.btnStartLogger)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(359, 12)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ServiceLogger"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Service Logger"
        CType(Me.picLogging, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLogging As System.Windows.Forms.Label
    Friend WithEvents btnStopLogger As System.Windows.Forms.Button
    Friend WithEvents btnStartLogger As System.Windows.Forms.Button
    Friend WithEvents ServiceLoggerTimer As System.Windows.Forms.Timer
    Friend WithEvents dlgServiceLogger As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblLoggerStatus As System.Windows.Forms.Label
    Friend WithEvents picLogging As System.Windows.Forms.PictureBox
    Friend WithEvents LoggingTimer As System.Windows.Forms.Timer

End Class
