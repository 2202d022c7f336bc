''' <summary>
''' Records controller readings to a CSV file every five seconds while logging runs. Start asks for
''' a file through a save dialog, overwrites it with a header row, then enables two timers: one
''' writes a data row on five-second clock boundaries, the other blinks an indicator. Each row is
''' read from controls on the ECM_Configuration and Diagnostics forms, so those forms must hold
''' current values. Rows pass through the backup field, which holds text not yet appended to the
''' file. Stop disables both timers and drops pending text, and closing while logging asks for
''' confirmation first.
''' </summary>
Public Class Service_Logger_Window
    Dim serviceLogger As String
    Dim backup As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnStartLogger_Click(sender As System.Object, e As System.EventArgs) Handles btnStartLogger.Click
        Dim servicelog As String

        ' The header has 24 columns, in the same order as the fields each tick builds.
        servicelog = "Time,Actual Airflow,Fresh Air Delivered,Fresh Air Desired,Fan flow,Lo Cool flow,Hi Cool flow,Lo Heat flow,Hi Heat flow,Emergency flow,Fan speed,Lo Cool speed,Hi Cool Speed,Lo Heat speed,Hi Heat speed,Emergency speed,Fan check,Lo Cool check,Lo Heat check,Hi Heat check,Emergency check,Fresh Air Desired,Fresh Air Percentage,Fixed/Auto" & vbLf

        Try
            ' Cancelling the dialog returns before any timer starts, so the logger stays stopped.
            Dim logger As DialogResult = dlgServiceLogger.ShowDialog
            If logger = DialogResult.OK Then
                serviceLogger = dlgServiceLogger.FileName
                backup = servicelog
                ' Passing False replaces any existing content of the chosen file, so each session
                ' starts with just the header.
                My.Computer.FileSystem.WriteAllText(serviceLogger, backup, False)
                backup = ""
            Else
                Exit Sub
            End If
        Catch ex As Exception
            ' A file that cannot be written leaves the logger stopped.
            MsgBox("The Service Logger file could not be written." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Service Logger")
            Exit Sub
        End Try

        ' The first tick lands on the next five-second boundary of the clock. For example, at
        ' 12:00:07.300, Second Mod 5 is 2, so 2000 + 300 = 2300 and the interval is 2700 ms,
        ' giving a tick at 12:00:10.000. Exactly on a boundary, the interval is a full 5000 ms.
        ServiceLoggerTimer.Interval = 5000 - (((System.DateTime.Now.Second Mod 5) * 1000) + System.DateTime.Now.Millisecond)
        ServiceLoggerTimer.Enabled = True
        LoggingTimer.Enabled = True

        btnStartLogger.Enabled = False
        btnStopLogger.Enabled = True
        lblLogging.Text = "Logging"
    End Sub

    Private Sub btnStopLogger_Click(sender As System.Object, e As System.EventArgs) Handles btnStopLogger.Click
        ' Both timers stop together, so the indicator stops blinking and is reset to the form
        ' colour below.
        ServiceLoggerTimer.Enabled = False
        LoggingTimer.Enabled = False
        btnStartLogger.Enabled = True
        btnStopLogger.Enabled = False
        lblLogging.Text = "Stopped"
        picLogging.BackColor = Me.BackColor
        ' Rows that failed to write are dropped here rather than kept for the next session.
        backup = ""
    End Sub

    Private Sub ServiceLoggerTimer_Tick(sender As System.Object, e As System.EventArgs) Handles ServiceLoggerTimer.Tick
        Dim arr(2) As String
        Dim log As String

        Try
            ' After the aligned first tick, later ticks run every full five seconds.
            ServiceLoggerTimer.Interval = 5000
            log = System.DateTime.Now & "," & ECM_Configuration.txtActualCFM.Text & ","
            ' The Diagnostics total label holds delivered and desired fresh air on separate lines.
            ' The text is split on LF, and Trim(vbCr) handles CRLF line ends. If either line is
            ' missing or empty, both fields are written as 0,0.
            arr = Diagnostics.lblTotal.Text.Split(New Char() {vbLf})
            If arr.Length > 1 Then
                If Not arr(0).Trim(vbCr).Length = 0 And Not arr(1).Trim(vbCr).Length = 0 Then
                    log &= arr(0).Trim(vbCr) & "," & arr(1).Trim(vbCr)
                Else
                    log &= "0,0"
                End If
            Else
                log &= "0,0"
            End If

            If (ECM_Configuration.IPEnglishToolStripMenuItem.Checked = True) Then
                log &= "," & ECM_Configuration.nudRequestedG.Text & "," & ECM_Configuration.nudRequestedY1.Text & "," & ECM_Configuration.nudRequestedY2.Text & "," & ECM_Configuration.nudRequestedW1.Text & "," & ECM_Configuration.nudRequestedW2.Text & "," & ECM_Configuration.nudRequestedE.Text
            ElseIf (ECM_Configuration.SIMetricToolStripMenuItem.Checked = True) Then
                ' In SI mode each value is divided by 0.47195 and rounded to a whole number with
                ' no digit grouping, so no thousands separator can add a comma to the CSV. For
                ' example, 100 becomes 211.89, which is written as 212.
                log &= "," & FormatNumber(Convert.ToDouble(ECM_Configuration.nudRequestedG.Value) / 0.47195, 0, GroupDigits:=TriState.False) & "," & FormatNumber(Convert.ToDouble(ECM_Configuration.nudRequestedY1.Value) / 0.47195, 0, GroupDigits:=TriState.False) & "," & FormatNumber(Convert.ToDouble(ECM_Configuration.nudRequestedY2.Value) / 0.47195, 0, GroupDigits:=TriState.False) & "," & FormatNumber(Convert.ToDouble(ECM_Configuration.nudRequestedW1.Value) / 0.47195, 0, GroupDigits:=TriState.False) & "," & FormatNumber(Convert.ToDouble(ECM_Configuration.nudRequestedW2.Value) / 0.47195, 0, GroupDigits:=TriState.False) & "," & FormatNumber(Convert.ToDouble(ECM_Configuration.nudRequestedE.Value) / 0.47195, 0, GroupDigits:=TriState.False)
            End If

            log &= "," & ECM_Configuration.nudRequestedLimitG.Text & "," & ECM_Configuration.nudRequestedLimitY1.Text & "," & ECM_Configuration.nudRequestedLimitY2.Text & "," & ECM_Configuration.nudRequestedLimitW1.Text & "," & ECM_Configuration.nudRequestedLimitW2.Text & "," & ECM_Configuration.nudRequestedLimitE.Text

            ' Five lock states are written as the numeric CheckState: 0 unchecked, 1 checked, 2
            ' indeterminate. This fills the five check columns.
            log &= "," & CStr(ECM_Configuration.chkLockG.CheckState) & "," & CStr(ECM_Configuration.chkLockY1.CheckState) & "," & CStr(ECM_Configuration.chkLockW1.CheckState) & "," & CStr(ECM_Configuration.chkLockW2.CheckState) & "," & CStr(ECM_Configuration.chkLockE.CheckState)

            ' Unlike the flow fields above, this field falls back to 0 when neither unit item is
            ' checked.
            If (ECM_Configuration.IPEnglishToolStripMenuItem.Checked = True) Then
                log &= "," & ECM_Configuration.nudActualFreshAir.Text
            ElseIf (ECM_Configuration.SIMetricToolStripMenuItem.Checked = True) Then
                ' Convert.ToUInt16 rounds to the nearest integer and throws for results outside 0
                ' to 65535. The catch below then drops this row.
                log &= "," & Convert.ToUInt16(Convert.ToDouble(ECM_Configuration.nudActualFreshAir.Value) / 0.47195)
            Else
                log &= "," & "0"
            End If

            log &= "," & ECM_Configuration.nudFreshAir.Text
            ' Mode code: 0 for Fixed only, 1 for ASHRAE only, 2 for any other combination. The
            ' trailing comma leaves an empty field after the 24 columns.
            If ((ECM_Configuration.rdoFixedMode.Checked = True) And (ECM_Configuration.rdoASHRAE.Checked = False)) Then
                log &= "," & "0" & "," & vbLf
            ElseIf ((ECM_Configuration.rdoFixedMode.Checked = False) And (ECM_Configuration.rdoASHRAE.Checked = True)) Then
                log &= "," & "1" & "," & vbLf
            Else
                log &= "," & "2" & "," & vbLf
            End If

            ' The row is appended to backup before the write. If the write fails, the rows stay in
            ' backup and are retried with the next tick's row.
            backup &= log
            My.Computer.FileSystem.WriteAllText(serviceLogger, backup, True)
            backup = ""
        Catch ex As Exception
            backup = backup
        End Try
    End Sub

    Private Sub ServiceLogger_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub ServiceLogger_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing while logging asks first. Answering No sets e.Cancel, so the form stays open and
        ' logging continues.
        If ServiceLoggerTimer.Enabled = True Then
            Dim result As DialogResult = MsgBox("The Service Logger will stop when you close this window." & vbCrLf & "Are you sure you want to stop?", MsgBoxStyle.YesNo, "Service Logger")
            If result = System.Windows.Forms.DialogResult.Yes Then
                Exit Sub
            Else
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    Private Sub ServiceLogger_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Each load starts with no pending rows.
        backup = ""
    End Sub

    Private Sub LoggingTimer_Tick(sender As System.Object, e As System.EventArgs) Handles LoggingTimer.Tick
        ' While LoggingTimer runs, the indicator alternates between lime and the form colour on
        ' each tick.
        If (picLogging.BackColor = Color.Lime) Then
            picLogging.BackColor = Me.BackColor
        Else
            picLogging.BackColor = Color.Lime
        End If
    End Sub
End Class
