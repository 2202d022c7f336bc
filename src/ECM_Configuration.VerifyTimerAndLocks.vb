' Partial form code for the air handler configuration screen that connects its input spinners,
' lock boxes and status indicators to a serial port and to the object held in window. A timer tick
' first makes sure a port is open, scanning for one whose name contains "USB". It then checks the
' field chosen by verifyIndex, but only while that field's text still equals verifyValue. The lock
' handlers derive G, Y1, W1, W2 and E from the Y2 spinner, disable the locked spinner and send the
' result through window.setRequestedSpeed, converting it according to units. The indicator and
' reset routines return labels, pictures and panels to fixed display states, and exceptions from
' calls to window are caught and dropped.
Imports Comm64
Partial Public Class ECM_Configuration
    Inherits System.Windows.Forms.Form

#Region " Switch Verification procedure (fault detection)"
    '*******************************************************************
    'User requested and input air handler configuration is verified
    '*******************************************************************
    'Verify the entered information on a time interval
    Private Sub VerifyTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerifyTimer.Tick
        ' The port search runs only while Comm1 is closed, so once a port opens, later ticks go
        ' straight to the field check below.
        If Comm1.PortOpen = False Then
            ' The spinner and message stay visible while the scan runs; nothing in this routine
            ' hides them again.
            Me.picSpinning.Visible = True
            Me.lblErrorMessage.Visible = True
            Me.lblErrorMessage.Text = "Scanning for ports"
            ' Tries port numbers 0 through 127 and stops at the first existing port whose name
            ' contains "USB".
            For search As Byte = 0 To 127
                Try
                    ' Repaints the form on each pass so the spinner and message stay drawn while
                    ' this handler holds the UI thread.
                    Me.Refresh()
                    Comm1.CommPort = search
                    If (Comm1.PortExists(search) = True) Then
                        If Comm1.getPortName(search).Contains("USB") Then
                            ' Only slot 0 of portList is filled, and commIndex is set to 0 below,
                            ' so later code that reads portList(commIndex) sees this port. If no
                            ' port matches, portList(0) keeps whatever it held before.
                            portList(0) = search
                            foundComm = True
                            Exit For
                        End If
                    End If
                Catch ex As comPortOperationFailed
                    search = search
                Catch ex As comPortInvalidValues
                    search = search
                End Try
            Next search
            ' Stopping the timer before the open attempt keeps another tick from starting a second
            ' scan.
            Me.VerifyTimer.Enabled = False
            Dim port As Byte = 0
            commIndex = port
            ' Any failure to open is ignored here. Comm1 stays closed, and the next enabled tick
            ' scans again.
            Try
                Comm1.CommPort = portList(port)
                Comm1.PortOpen = True
            Catch ex As Exception
            End Try
        End If
        ' Each branch acts only when the field's current text still equals verifyValue, so an
        ' entry that changed since verifyValue was set is skipped. Requested CFM fields G, Y1 and
        ' Y2 pass 4 to notOutsideCFMref, and W1, W2 and E pass 3. The limit fields for the same
        ' six modes go to notOutsideRPM.
        If (verifyIndex = 0 And nudRequestedG.Text = verifyValue) Then
            Me.notOutsideCFMref(Me.nudRequestedG.Text, 4)
        ElseIf (verifyIndex = 1 And nudRequestedY1.Text = verifyValue) Then
            Me.notOutsideCFMref(Me.nudRequestedY1.Text, 4)
        ElseIf (verifyIndex = 2 And nudRequestedY2.Text = verifyValue) Then
            Me.notOutsideCFMref(Me.nudRequestedY2.Text, 4)
        ElseIf (verifyIndex = 3 And nudRequestedW1.Text = verifyValue) Then
            Me.notOutsideCFMref(Me.nudRequestedW1.Text, 3)
        ElseIf (verifyIndex = 4 And nudRequestedW2.Text = verifyValue) Then
            Me.notOutsideCFMref(Me.nudRequestedW2.Text, 3)
        ElseIf (verifyIndex = 5 And nudRequestedE.Text = verifyValue) Then
            Me.notOutsideCFMref(Me.nudRequestedE.Text, 3)
        ElseIf (verifyIndex = 6 And nudRequestedLimitG.Text = verifyValue) Then
            Me.notOutsideRPM(Me.nudRequestedLimitG.Text, True)
        ElseIf (verifyIndex = 7 And nudRequestedLimitY1.Text = verifyValue) Then
            Me.notOutsideRPM(Me.nudRequestedLimitY1.Text, True)
        ElseIf (verifyIndex = 8 And nudRequestedLimitY2.Text = verifyValue) Then
            Me.notOutsideRPM(Me.nudRequestedLimitY2.Text, True)
        ElseIf (verifyIndex = 9 And nudRequestedLimitW1.Text = verifyValue) Then
            Me.notOutsideRPM(Me.nudRequestedLimitW1.Text, True)
        ElseIf (verifyIndex = 10 And nudRequestedLimitW2.Text = verifyValue) Then
            Me.notOutsideRPM(Me.nudRequestedLimitW2.Text, True)
        ElseIf (verifyIndex = 11 And nudRequestedLimitE.Text = verifyValue) Then
            Me.notOutsideRPM(Me.nudRequestedLimitE.Text, True)
        ElseIf (verifyIndex = 12 And nudBedroom.Text = verifyValue) Then
            ' Indices 12, 13, 15, 16, 17, 18 and 19 are matched so that no later branch runs, but
            ' they trigger no check.
            verifyIndex = verifyIndex
        ElseIf (verifyIndex = 13 And Me.nudSquareFeet.Text = verifyValue) Then
            verifyIndex = verifyIndex
        ElseIf (verifyIndex = 14 And Me.nudActualFreshAir.Text = verifyValue) Then
            ' Fresh air is range-checked first. Its text, the last focused control, the constant
            ' 26 and the current lblMax text are then passed to window.getRequestedNeededAirflow.
            Me.notOutsideVentilation(Me.nudActualFreshAir.Text, 3)
            window.getRequestedNeededAirflow(Me.nudActualFreshAir.Text, Me.lastfocus, 26, Me.lblMax.Text)
        ElseIf (verifyIndex = 15 And Me.nudFreshAir.Text = verifyValue) Then
            verifyIndex = verifyIndex
        ElseIf (verifyIndex = 16 And Me.nudOccupants.Text = verifyValue) Then
            verifyIndex = verifyIndex
        ElseIf (verifyIndex = 17) Then
            verifyIndex = verifyIndex
        ElseIf (verifyIndex = 18 And Me.nudPeriod.Text = verifyValue) Then
            verifyIndex = verifyIndex
        ElseIf (verifyIndex = 19 And Me.nudDuration.Text = verifyValue) Then
            verifyIndex = verifyIndex
        End If
        ' The timer is turned off after every tick, so each enable leads to at most one scan and
        ' one field check.
        Me.VerifyTimer.Enabled = False
    End Sub
#End Region

#Region " Right Side Of Main Page Initialization"
    '************************************************************************
    'Initial values for SCB error handling, switches and indictors, and speeds
    '************************************************************************
    Private Sub LeftBad()
        ' The Bad, NotGood and Good routines each set one link indicator. Bad shows a red "No"
        ' with an X image, NotGood a black "None" with a stop image, and Good a green "Yes" with a
        ' direction image.
        Me.lblVB.ForeColor = Color.Red
        Me.lblVB.Text = "No"
        Me.picLeft.Image = picX_horizontal.Image
    End Sub
    Private Sub LeftNotGood()
        Me.lblVB.ForeColor = Color.Black
        Me.lblVB.Text = "None"
        Me.picLeft.Image = picHorizontal_Stop.Image
    End Sub
    Private Sub LeftGood()
        Me.lblVB.ForeColor = Color.Green
        Me.lblVB.Text = "Yes"
        ' The image is swapped only when another image is shown.
        If Me.picLeft.Image IsNot Me.picHorizontal_Right.Image Then
            Me.picLeft.Image = picHorizontal_Right.Image
        End If
    End Sub
    Private Sub RightBad()
        Me.lblSCB.ForeColor = Color.Red
        Me.lblSCB.Text = "No"
        Me.picRight.Image = Me.picX_vertical.Image
    End Sub
    Private Sub RightGood()
        Me.lblSCB.ForeColor = Color.Green
        Me.lblSCB.Text = "Yes"
        ' Same rule as LeftGood: picRight is replaced only when another image is shown.
        If Me.picRight.Image IsNot Me.picVertical_Down.Image Then
            Me.picRight.Image = picVertical_Down.Image
        End If
    End Sub
    Private Sub DownBad()
        Me.lblECMotor.ForeColor = Color.Red
        Me.lblECMotor.Text = "No"
        Me.picDown.Image = picX_horizontal.Image
    End Sub
    Private Sub DownNotGood()
        Me.lblECMotor.ForeColor = Color.Black
        Me.lblECMotor.Text = "None"
        Me.picDown.Image = picHorizontal_Stop.Image
    End Sub
    ''' <summary>
    ''' When communication was never established, the hardware checklist is shown only if the
    ''' current portList entry is 0. Otherwise the label keeps its previous text and is just made
    ''' visible. When communication was established, the lost-link message is shown instead.
    ''' </summary>
    Private Sub ErrorBad(ByVal establishedComm As Boolean)
        If establishedComm = False Then
            If portList(commIndex) = 0 Then
                Me.lblErrorMessage.Text = vbCrLf & "USB board is faulty" & vbCrLf & "SCB not powered or is faulty" & vbCrLf & "SCB cable is not connected or is faulty"
            End If
        Else
            Me.lblErrorMessage.Text = vbCrLf & vbLf & "No communication with SCB Board" & vbCrLf & "values will be displayed when communication resumes"
        End If
        Me.lblErrorMessage.Visible = True
    End Sub
    ''' <summary>
    ''' Puts every switch display into an unknown state by removing each switch picture and making
    ''' both panels of every paired setting transparent, so no option looks selected.
    ''' </summary>
    Private Sub SwitchesUnknown()
        Me.picBoiler.Image = Nothing
        Me.picChiller.Image = Nothing
        Me.picPotWater.Image = Nothing
        Me.picCapacity.Image = Nothing
        Me.picModel.Image = Nothing
        Me.picAirCycle.Image = Nothing
        Me.picHumSpd.Image = Nothing
        Me.picAux.Image = Nothing
        Me.picRevValve.Image = Nothing
        Me.pnlBoiler_E.BackColor = Color.Transparent
        Me.pnlBoiler_Primary.BackColor = Color.Transparent
        Me.pnlLeader.BackColor = Color.Transparent
        Me.pnlFollower.BackColor = Color.Transparent
        Me.pnlPotableWater_On.BackColor = Color.Transparent
        Me.pnlPotableWater_Off.BackColor = Color.Transparent
        Me.pnlCapacity_Hi.BackColor = Color.Transparent
        Me.pnlCapacity_Lo.BackColor = Color.Transparent
        Me.pnl12183642.BackColor = Color.Transparent
        Me.pnl24304860.BackColor = Color.Transparent
        Me.pnlAirCycle_On.BackColor = Color.Transparent
        Me.pnlAirCycle_Off.BackColor = Color.Transparent
        Me.pnlHumSpd_Hi.BackColor = Color.Transparent
        Me.pnlHumSpd_Lo.BackColor = Color.Transparent
        Me.pnlAux_On.BackColor = Color.Transparent
        Me.pnlAux_Off.BackColor = Color.Transparent
        Me.pnlRevValve_O.BackColor = Color.Transparent
        Me.pnlRevValve_B.BackColor = Color.Transparent
        Me.lblHiStatic.Visible = False
    End Sub
    ''' <summary>
    ''' Blanks the measured and computed airflow, speed and ventilation readouts, including lblMax,
    ''' which VerifyTimer_Tick passes on to getRequestedNeededAirflow.
    ''' </summary>
    Private Sub clearCFM_RPM()
        Me.txtActualCFM.Text = ""
        Me.txtFanCFM.Text = ""
        Me.txtActualSpeed.Text = ""
        Me.lblDefrost.Text = ""
        Me.txtMinimumOccupants.Text = ""
        Me.txtMinimumCFM.Text = ""
        Me.txtAutoModeFlowRate.Text = ""
        Me.txtAirCycleASHRAE.Text = ""
        Me.lblMax.Text = ""
    End Sub
    ''' <summary>
    ''' Returns the main page to its startup state. It empties every requested and limit field and
    ''' the ventilation inputs, selects Max Comfort, sets the EAC box to indeterminate and clears
    ''' the version text on this form and on About. It then calls hideModels and clearCFM_RPM.
    ''' </summary>
    Private Sub resetMain()
        Me.nudRequestedG.Text = ""
        Me.nudRequestedY1.Text = ""
        Me.nudRequestedY2.Text = ""
        Me.nudRequestedW1.Text = ""
        Me.nudRequestedW2.Text = ""
        Me.nudRequestedE.Text = ""
        Me.nudRequestedLimitG.Text = ""
        Me.nudRequestedLimitY1.Text = ""
        Me.nudRequestedLimitY2.Text = ""
        Me.nudRequestedLimitW1.Text = ""
        Me.nudRequestedLimitW2.Text = ""
        Me.nudRequestedLimitE.Text = ""
        Me.rdoMaxComfort.Checked = True
        Me.rdoEnergySaver.Checked = False
        Me.nudSquareFeet.Text = ""
        Me.nudBedroom.Text = ""
        Me.nudOccupants.Text = ""
        Me.nudFreshAir.Text = ""
        Me.chkEAC.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.nudActualFreshAir.Text = ""
        Me.nudPeriod.Text = ""
        Me.nudDuration.Text = ""
        Me.lblVersionNumber.Text = ""
        About.lblFirmware.Text = ""
        Me.hideModels()
        Me.clearCFM_RPM()
    End Sub
    ''' <summary>
    ''' Hides the air cycle status labels and clears the highlight on the ASHRAE panel and its
    ''' label.
    ''' </summary>
    Private Sub hideAirCycle()
        Me.lblDisabled.Visible = False
        Me.lblApproval.Visible = False
        Me.pnlAirCycleASHRAE.BackColor = Color.Transparent
        Me.lblAirCycleASHRAE.BackColor = Color.Transparent
    End Sub
    ''' <summary>
    ''' Clears the highlight on every model size panel and hides lbl4000.
    ''' </summary>
    Private Sub hideModels()
        Me.pnl1218.BackColor = Color.Transparent
        Me.pnl2430.BackColor = Color.Transparent
        Me.pnl3642.BackColor = Color.Transparent
        Me.pnl4860.BackColor = Color.Transparent
        Me.pnl3036.BackColor = Color.Transparent
        Me.lbl4000.Visible = False
    End Sub
#End Region

#Region "Lock and unlock actions when clicking the lock or unlock button"

    ''' <summary>
    ''' Locking G fixes it at half of Y2. For example, Y2 = 1000 gives G = 500, but only if 500 is
    ''' at least the spinner minimum and notOutsideCFMref returns 1. The speed sent uses
    ''' getRounded() rather than the spinner, so getRounded() = 1000 sends 500 when units is 0 or 2,
    ''' and 500 / 0.47195 ≈ 1059.43 otherwise.
    ''' </summary>
    Private Sub chkLockG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLockG.CheckedChanged
        If chkLockG.Checked Then
            Dim value As Double = getRounded()
            ' The spinner stays disabled as long as the box is checked. Unchecking re-enables it
            ' but leaves the value unchanged.
            nudRequestedG.Enabled = False
            If (Me.nudRequestedY2.Value / 2 >= nudRequestedG.Minimum) Then
                If Not window Is Nothing Then
                    If notOutsideCFMref(Me.nudRequestedY2.Value / 2, 0) = 1 Then
                        ' Assigning Value here can also raise nudRequestedG_ValueChanged, which
                        ' sends its own request with its own units rule (0, 1 and 2 unconverted).
                        Me.nudRequestedG.Value = Me.nudRequestedY2.Value / 2
                        Try
                            If units = 0 Or units = 2 Then
                                ' The first argument is 0 in every call in this file. The second
                                ' is the mode slot: G 0, Y1 1, W1 3, W2 4, E 5, matching the order
                                ' of the verifyIndex checks in VerifyTimer_Tick.
                                Call window.setRequestedSpeed(0, 0, value / 2)
                            Else
                                Call window.setRequestedSpeed(0, 0, (value / 2) / 0.47195)
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                Else
                    value = value
                End If
            Else
                ' When half of Y2 is below the spinner minimum, G is pinned to that minimum. As
                ' above, units 0 and 2 send the raw value and the others are divided.
                Me.nudRequestedG.Value = nudRequestedG.Minimum
                ' This branch calls window without first checking it for Nothing, so a failing
                ' call ends in the Catch.
                Try
                    If units = 0 Or units = 2 Then
                        Call window.setRequestedSpeed(0, 0, Convert.ToDouble(Me.nudRequestedG.Value))
                    Else
                        Call window.setRequestedSpeed(0, 0, Convert.ToDouble(Me.nudRequestedG.Value) / 0.47195)
                    End If
                Catch ex As Exception
                    Me.lblErrorMessage.Visible = Me.lblErrorMessage.Visible
                End Try
            End If
        Else
            nudRequestedG.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Locking Y1 fixes it at three quarters of Y2. For example, Y2 = 800 gives Y1 = 600 when 600
    ''' is at least the spinner minimum and notOutsideCFMref accepts it. The request sent is 3 *
    ''' getRounded() / 4, divided by 0.47195 unless units is 0 or 2.
    ''' </summary>
    Private Sub chkLockY1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLockY1.CheckedChanged
        If chkLockY1.Checked Then
            Dim value As Double = getRounded()
            nudRequestedY1.Enabled = False
            If ((3 * Me.nudRequestedY2.Value / 4) >= nudRequestedY1.Minimum) Then
                ' With window Nothing, the spinner is only disabled and its value is left as it
                ' was.
                If Not window Is Nothing Then
                    If notOutsideCFMref(3 * Me.nudRequestedY2.Value / 4, 0) = 1 Then
                        Me.nudRequestedY1.Value = 3 * Me.nudRequestedY2.Value / 4
                        Try
                            If units = 0 Or units = 2 Then
                                Call window.setRequestedSpeed(0, 1, 3 * value / 4)
                            Else
                                Call window.setRequestedSpeed(0, 1, (3 * value / 4) / 0.47195)
                            End If
                        Catch ex As Exception
                            Me.lblErrorMessage.Visible = Me.lblErrorMessage.Visible
                        End Try
                    Else
                        value = value
                    End If
                End If
            Else
                ' When three quarters of Y2 is below the minimum, Y1 is pinned to that minimum and
                ' the minimum itself is sent, converted by the same units rule.
                Me.nudRequestedY1.Value = nudRequestedY1.Minimum
                Try
                    If units = 0 Or units = 2 Then
                        Call window.setRequestedSpeed(0, 1, Convert.ToDouble(Me.nudRequestedY1.Value))
                    Else
                        Call window.setRequestedSpeed(0, 1, Convert.ToDouble(Me.nudRequestedY1.Value) / 0.47195)
                    End If
                Catch ex As Exception
                    Me.lblErrorMessage.Visible = Me.lblErrorMessage.Visible
                End Try
            End If
        Else
            nudRequestedY1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' W1 uses the same three-quarters rule as Y1 but writes mode slot 3. For example, Y2 = 1200
    ''' gives W1 = 900.
    ''' </summary>
    Private Sub chkLockW1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLockW1.CheckedChanged
        If chkLockW1.Checked Then
            Dim value As Double = getRounded()
            nudRequestedW1.Enabled = False
            If (3 * Me.nudRequestedY2.Value / 4 >= nudRequestedW1.Minimum) Then
                If Not window Is Nothing Then
                    If notOutsideCFMref(3 * Me.nudRequestedY2.Value / 4, 0) = 1 Then
                        Me.nudRequestedW1.Value = 3 * Me.nudRequestedY2.Value / 4
                        Try
                            If units = 0 Or units = 2 Then
                                Call window.setRequestedSpeed(0, 3, (3 * value / 4))
                            Else
                                Call window.setRequestedSpeed(0, 3, (3 * value / 4) / 0.47195)
                            End If
                        Catch ex As Exception
                            Me.lblErrorMessage.Visible = Me.lblErrorMessage.Visible
                        End Try
                    End If
                Else
                    value = value
                End If
            Else
                ' Pinned to the spinner minimum when three quarters of Y2 falls below it,
                ' mirroring the Y1 handler.
                Me.nudRequestedW1.Value = nudRequestedW1.Minimum
                Try
                    If units = 0 Or units = 2 Then
                        Call window.setRequestedSpeed(0, 3, Convert.ToDouble(Me.nudRequestedW1.Value))
                    Else
                        Call window.setRequestedSpeed(0, 3, Convert.ToDouble(Me.nudRequestedW1.Value) / 0.47195)
                    End If
                Catch ex As Exception
                    Me.lblErrorMessage.Visible = Me.lblErrorMessage.Visible
                End Try
            End If
        Else
            nudRequestedW1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Locking W2 copies Y2 unchanged, with no minimum or notOutsideCFMref check, and sends
    ''' getRounded() to slot 4.
    ''' </summary>
    Private Sub chkLockW2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLockW2.CheckedChanged
        If chkLockW2.Checked Then
            Dim value As Double = getRounded()
            nudRequestedW2.Enabled = False
            ' The copy happens before the window check, so W2 follows Y2 even when there is no
            ' window to send to.
            Me.nudRequestedW2.Value = Me.nudRequestedY2.Value
            If Not window Is Nothing Then
                Try
                    If units = 0 Or units = 2 Then
                        Call window.setRequestedSpeed(0, 4, value)
                    Else
                        Call window.setRequestedSpeed(0, 4, value / 0.47195)
                    End If
                Catch ex As Exception
                    Me.lblErrorMessage.Visible = Me.lblErrorMessage.Visible
                End Try
            End If
        Else
            nudRequestedW2.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Locking E also copies Y2 unchanged and sends getRounded() to slot 5, using the same units
    ''' rule as W2.
    ''' </summary>
    Private Sub chkLockE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLockE.CheckedChanged
        If chkLockE.Checked Then
            Dim value As Double = getRounded()
            nudRequestedE.Enabled = False
            Me.nudRequestedE.Value = Me.nudRequestedY2.Value
            If Not window Is Nothing Then
                Try
                    If units = 0 Or units = 2 Then
                        Call window.setRequestedSpeed(0, 5, value)
                    Else
                        Call window.setRequestedSpeed(0, 5, value / 0.47195)
                    End If
                Catch ex As Exception
                    Me.lblErrorMessage.Visible = Me.lblErrorMessage.Visible
                End Try
            End If
        Else
            nudRequestedE.Enabled = True
        End If
    End Sub
#End Region

    '***********************************************************************************
    ''' <summary>
    ''' When a change to the speed is made to the requested G speed then change the
    ''' air handler config speed to the new value.
    ''' </summary>
    '***********************************************************************************
    Private Sub nudRequestedG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudRequestedG.KeyPress
        ' Pressing Enter runs the range check with mode 3. Its return value is not used, and no
        ' speed is sent from here.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            Me.notOutsideCFMref(Me.nudRequestedG.Value, 3)
        End If
    End Sub
    ''' <summary>
    ''' Sends G to slot 0 only when notOutsideCFMref(value, 0) returns 1. Units 0, 1 and 2 send the
    ''' value unconverted, and any other units value divides it. For example, 100 becomes 100 /
    ''' 0.47195 ≈ 211.89. This runs for typed changes and for changes made by
    ''' chkLockG_CheckedChanged.
    ''' </summary>
    Private Sub nudRequestedG_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudRequestedG.ValueChanged
        Try
            If window Is Nothing Then Exit Sub
            If units = 0 Or units = 1 Or units = 2 Then
                If notOutsideCFMref(Me.nudRequestedG.Value, 0) = 1 Then
                    Call window.setRequestedSpeed(0, 0, Me.nudRequestedG.Value)
                End If
            Else
                If notOutsideCFMref(Me.nudRequestedG.Value, 0) = 1 Then
                    Call window.setRequestedSpeed(0, 0, Me.nudRequestedG.Value / 0.47195)
                End If
            End If
        Catch ex As Exception
            Me.lblErrorMessage.Visible = Me.lblErrorMessage.Visible
        End Try
    End Sub
    Private Sub nudRequestedY1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudRequestedY1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            Me.notOutsideCFMref(Me.nudRequestedY1.Value, 3)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as nudRequestedG_ValueChanged but for slot 1. Units 0 to 2 send the value
    ''' unconverted, and any other units value divides it by 0.47195.
    ''' </summary>
    Private Sub nudRequestedY1_ValueChanged(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) Handles nudRequestedY1.ValueChanged
        Try
            If window Is Nothing Then Exit Sub
            If units = 0 Or units = 1 Or units = 2 Then
                If notOutsideCFMref(Me.nudRequestedY1.Value, 0) = 1 Then
                    Call window.setRequestedSpeed(0, 1, Me.nudRequestedY1.Value)
                End If
            Else
                If notOutsideCFMref(Me.nudRequestedY1.Value, 0) = 1 Then
                    Call window.setRequestedSpeed(0, 1, Me.nudRequestedY1.Value / 0.47195)
                End If
            End If
        Catch ex As Exception
            Me.lblErrorMessage.Visible = Me.lblErrorMessage.Visible
        End Try
    End Sub
    ''' <summary>
    ''' Enter on Y2 runs only the mode 3 range check. This handler sends no speed, and the lock
    ''' handlers read Y2 only when a lock box changes.
    ''' </summary>
    Private Sub nudRequestedY2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudRequestedY2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            Me.notOutsideCFMref(Me.nudRequestedY2.Value, 3)
        End If
    End Sub
End Class
