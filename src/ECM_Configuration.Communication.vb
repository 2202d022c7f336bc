' Partial code of the ECM configuration form: menu handlers, UI-state helpers and the serial
' exchange with the board through Comm1. makeOutput builds a frame that starts with the bytes 0x01
' 0x83, lets the window object add the current check-box settings and getTxCRC's bytes, drains
' Comm1's input and writes the frame. setCommunication turns window.getError codes into status
' labels, pictures and error text. AcceptNewData counts calls in acceptAsIs and blanks the display
' once 26 are reached. The help menu items reuse the shared Generic form and size it to fit its
' label.
#Region "Imports"
Imports System.IO
Imports System.Timers
Imports System.IO.Ports
#End Region   ' Imports

Partial Public Class ECM_Configuration
    Inherits System.Windows.Forms.Form

#Region "Menu Items"
#Region "Speed Limit"
    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached with AddHandler; it reuses the default
    ''' Generic form instance as a sized help box.
    ''' </summary>
    Private Sub SpeedLimitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Generic.Text = "Speed Limit"
        Generic.lblMessage.Visible = True
        ' vbCrLf followed by vbLf makes the blank line between paragraphs.
        Generic.lblMessage.Text = "The numbers underneath the ""Requested Speed Limit""" + vbCrLf + _
                                  "are the highest speed allowed. They are used to reduce" + vbCrLf + _
                                  "noise or to limit static pressure." + vbCrLf + vbLf + _
                                  "These numbers are unaffected by the ""Lock to HiCool""" + vbCrLf + _
                                  "check boxes." + vbCrLf + vbLf + _
                                  "The permissable speed range is from 150 RPM to 1800 RPM."

        ' Sizes the form to the label's right edge plus a 12-pixel margin; for a label at X=12
        ' that is 300 wide, Width becomes 324.
        Generic.Width = Generic.lblMessage.Location.X + Generic.lblMessage.Width + 12
        ' Height gets 32 pixels more than the width formula's margin, because the form's outer
        ' height also contains its title bar and borders.
        Generic.Height = 32 + Generic.lblMessage.Location.Y + Generic.lblMessage.Height + 12
        ' The OK button is hidden, so no room is kept for it below the label.
        Generic.OKButton.Visible = False
        ' Show followed by Focus brings the window forward even when it is already open.
        Generic.Show()
        Generic.Focus()
    End Sub   ' SpeedLimitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
#End Region   ' Speed Limit

#Region "Configuration Save/Load"
    ''' <summary>
    ''' Has no Handles clause, like the Speed Limit item; it fills and sizes Generic in the same way
    ''' with different text.
    ''' </summary>
    Private Sub SaveLoadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Generic.Text = "Save/Load"
        Generic.lblMessage.Visible = True
        Generic.lblMessage.Text = "The settings in the ""ECM Configuration"" can be saved to a" + vbCrLf + _
                                  "file in the laptop, or flash drive. The whole list of settings can" + vbCrLf + _
                                  "be loaded from a file (laptop hard disk or a flash drive)." + vbCrLf + vbLf + _
                                  "Pressing ""Save configuration to laptop"" brings up a window" + vbCrLf + _
                                  "that allows the user to browse to a location on the laptop, or" + vbCrLf + _
                                  "flash drive and save the configuration. The settings that can" + vbCrLf + _
                                  "be saved are the Comm Port, the airflow levels, and the" + vbCrLf + _
                                  "Speed Limits." + vbCrLf + vbLf + _
                                  "Pressing ""Load configuration from laptop"" brings up a window" + vbCrLf + _
                                  "that allows the user to browse to a location on the laptop, or" + vbCrLf + _
                                  "flash drive containing a previously saved configuration."
        Generic.Width = Generic.lblMessage.Location.X + Generic.lblMessage.Width + 12
        Generic.Height = 32 + Generic.lblMessage.Location.Y + Generic.lblMessage.Height + 12
        Generic.OKButton.Visible = False
        Generic.Show()
        Generic.Focus()
    End Sub   ' SaveLoadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
#End Region   ' Configuration Save/Load

#Region "Electric Heat/Air Flow Requirements"
    Private Sub ElectricHeaterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElectricHeaterAirflowRequirementsToolStripMenuItem.Click
        Requirements.Show()
        Requirements.Focus()
    End Sub
#End Region  ' Electric Heat/Air Flow Requirements

#Region "Thermostat Override"
    Private Sub ThermostatOverrideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThermostatOverrideToolStripMenuItem.Click
        Thermostat_Override.Show()
        Thermostat_Override.Focus()
    End Sub
#End Region  ' Thermostat Override

#Region "Diagnostics"
    Private Sub DiagnosticsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LEDErrorCodesToolStripMenuItem.Click
        LED_Error_Codes.Show()
        LED_Error_Codes.Focus()
    End Sub
#End Region  ' Diagnostics

#Region "Communicaion"
    Private Sub CommunicationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommunicationToolStripMenuItem.Click
        Communication.Show()
        Communication.Focus()
    End Sub   ' CommunicationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommunicationToolStripMenuItem.Click
#End Region   ' Communicaion
#End Region   ' Menu Items

#Region "Functions"
    ''' <summary>
    ''' Declared with no return type, so it returns Object holding a Double. It reads nudRequestedY2
    ''' only when its text is not empty, has no minus sign and is not just ".". Example: Value 0.25
    ''' with units 3 gives temp 250, then 250 / 1000 = 0.25. When the text is rejected, test takes
    ''' temp's initial 0. Any exception falls through and returns test as it stood.
    ''' </summary>
    Private Function getRounded()
        Dim test, temp As Double
        Try
            ' And evaluates every operand, but each is a plain text check, so none can throw.
            If nudRequestedY2.Text <> "" And Not nudRequestedY2.Text.Contains("-") And Not (nudRequestedY2.Text.Contains(".") And nudRequestedY2.Text.Length = 1) Then
                temp = Convert.ToDouble(nudRequestedY2.Value)

                If units = 3 Or units = 4 Then  ' kg/sec or kg/min
                    temp = 1000 * temp
                End If

                test = temp
            Else
                test = temp
            End If
            ' For kg units the scaling by 1000 is undone here, so the number returned matches the
            ' control's value.
            If units = 3 Or units = 4 Then  ' kg/sec or kg/min
                Return (test / 1000)
            End If
        Catch ex As Exception
            test = test
        End Try
        Return test

    End Function   ' getRounded()

    ''' <summary>
    ''' Only event code 1008 does anything: it empties the input buffer by setting InBufferCount to
    ''' 0. Every other code, listed or not, is ignored.
    ''' </summary>
    Private Sub getCommEvent()
        Select Case Comm1.CommEvent
            Case 1001
            Case 1004
            Case 1006
            Case 1008
                Comm1.InBufferCount = 0
            Case 1009
            Case 1010
            Case 1011
            Case Else
        End Select
    End Sub  ' getCommEvent()

    ''' <summary>
    ''' Restores cursors on the form and the same controls that everythingWait and everythingNo
    ''' change; a control added to one of these three lists must be added to all three.
    ''' </summary>
    Private Sub everythingDefault()
        Me.Cursor = Cursors.Default
        nudRequestedG.Cursor = Cursors.Default
        nudRequestedY1.Cursor = Cursors.Default
        nudRequestedY2.Cursor = Cursors.Default
        nudRequestedW1.Cursor = Cursors.Default
        nudRequestedW2.Cursor = Cursors.Default
        nudRequestedE.Cursor = Cursors.Default
        nudRequestedLimitG.Cursor = Cursors.Default
        nudRequestedLimitY1.Cursor = Cursors.Default
        nudRequestedLimitY2.Cursor = Cursors.Default
        nudRequestedLimitW1.Cursor = Cursors.Default
        nudRequestedLimitW2.Cursor = Cursors.Default
        nudRequestedLimitE.Cursor = Cursors.Default
        txtActualCFM.Cursor = Cursors.Default
        txtFanCFM.Cursor = Cursors.Default
        txtActualSpeed.Cursor = Cursors.Default
        nudBedroom.Cursor = Cursors.Default
        nudOccupants.Cursor = Cursors.Default
        nudSquareFeet.Cursor = Cursors.Default
        ' txtMinimumCFM gets the Arrow cursor here rather than Default, unlike the other controls.
        txtMinimumCFM.Cursor = Cursors.Arrow
        nudActualFreshAir.Cursor = Cursors.Default
        nudFreshAir.Cursor = Cursors.Default
        nudPeriod.Cursor = Cursors.Default
        nudDuration.Cursor = Cursors.Default

    End Sub   ' everythingDefault()

    ''' <summary>
    ''' Shows the wait cursor over the form and every input and readout control.
    ''' </summary>
    Private Sub everythingWait()
        Me.Cursor = Cursors.WaitCursor
        nudRequestedG.Cursor = Cursors.WaitCursor
        nudRequestedY1.Cursor = Cursors.WaitCursor
        nudRequestedY2.Cursor = Cursors.WaitCursor
        nudRequestedW1.Cursor = Cursors.WaitCursor
        nudRequestedW2.Cursor = Cursors.WaitCursor
        nudRequestedE.Cursor = Cursors.WaitCursor
        nudRequestedLimitG.Cursor = Cursors.WaitCursor
        nudRequestedLimitY1.Cursor = Cursors.WaitCursor
        nudRequestedLimitY2.Cursor = Cursors.WaitCursor
        nudRequestedLimitW1.Cursor = Cursors.WaitCursor
        nudRequestedLimitW2.Cursor = Cursors.WaitCursor
        nudRequestedLimitE.Cursor = Cursors.WaitCursor
        txtActualCFM.Cursor = Cursors.WaitCursor
        txtFanCFM.Cursor = Cursors.WaitCursor
        txtActualSpeed.Cursor = Cursors.WaitCursor
        nudBedroom.Cursor = Cursors.WaitCursor
        nudOccupants.Cursor = Cursors.WaitCursor
        nudSquareFeet.Cursor = Cursors.WaitCursor
        txtMinimumCFM.Cursor = Cursors.WaitCursor
        nudActualFreshAir.Cursor = Cursors.WaitCursor
        nudFreshAir.Cursor = Cursors.WaitCursor
        nudPeriod.Cursor = Cursors.WaitCursor
        nudDuration.Cursor = Cursors.WaitCursor

    End Sub   ' everythingWait()

    ''' <summary>
    ''' Shows the "not allowed" cursor over the same control list.
    ''' </summary>
    Private Sub everythingNo()
        Me.Cursor = Cursors.No
        nudRequestedG.Cursor = Cursors.No
        nudRequestedY1.Cursor = Cursors.No
        nudRequestedY2.Cursor = Cursors.No
        nudRequestedW1.Cursor = Cursors.No
        nudRequestedW2.Cursor = Cursors.No
        nudRequestedE.Cursor = Cursors.No
        nudRequestedLimitG.Cursor = Cursors.No
        nudRequestedLimitY1.Cursor = Cursors.No
        nudRequestedLimitY2.Cursor = Cursors.No
        nudRequestedLimitW1.Cursor = Cursors.No
        nudRequestedLimitW2.Cursor = Cursors.No
        nudRequestedLimitE.Cursor = Cursors.No
        txtActualCFM.Cursor = Cursors.No
        txtFanCFM.Cursor = Cursors.No
        txtActualSpeed.Cursor = Cursors.No
        nudBedroom.Cursor = Cursors.No
        nudOccupants.Cursor = Cursors.No
        nudSquareFeet.Cursor = Cursors.No
        txtMinimumCFM.Cursor = Cursors.No
        nudActualFreshAir.Cursor = Cursors.No
        nudFreshAir.Cursor = Cursors.No
        nudPeriod.Cursor = Cursors.No
        nudDuration.Cursor = Cursors.No

    End Sub  ' everythingNo
    ''' <summary>
    ''' Moves Comm1 to the port typed or picked in CmbCommPort. Text that starts with a digit is
    ''' taken as a port number. A two-character entry must have a digit in both places. When the
    ''' port changes, it is closed first and left closed, and lastWorking records the new choice.
    ''' Text that does not start with a digit reopens lastWorking if prevlastWorking lags behind it.
    ''' Empty text does nothing.
    ''' </summary>
    Private Sub readCommPort()

        If CmbCommPort.Text.Length > 0 Then
            If CmbCommPort.Text.Chars(0) >= "0" And CmbCommPort.Text.Chars(0) <= "9" Then
                If CmbCommPort.Text.Length = 2 Then
                    If CmbCommPort.Text.Chars(1) >= "0" And CmbCommPort.Text.Chars(1) <= "9" Then
                        ' A value equal to the current port is skipped, so choosing the same port
                        ' again does not close a working connection.
                        If Comm1.CommPort <> CmbCommPort.Text Then
                            Try
                                If Comm1.PortOpen = True Then
                                    Comm1.PortOpen = False
                                End If

                                Comm1.CommPort = CmbCommPort.Text
                                lastWorking = CmbCommPort.Text
                            Catch comX As System.Runtime.InteropServices.COMException
                                Exit Sub
                            End Try
                        End If

                    End If
                Else
                    ' One-character entries and entries of three or more characters come here.
                    ' Example: "3" with Comm1 already on port 3 only syncs prevlastWorking and
                    ' exits.
                    If Comm1.CommPort <> CmbCommPort.Text Then
                        Try
                            If Comm1.PortOpen = True Then
                                Comm1.PortOpen = False
                            End If
                            Comm1.CommPort = CmbCommPort.Text
                            lastWorking = CmbCommPort.Text
                        Catch comx As System.Runtime.InteropServices.COMException
                            Exit Sub
                        End Try
                    Else
                        prevlastWorking = lastWorking
                        Exit Sub
                    End If


                End If
            Else
                ' Only runs once a port change has been recorded in lastWorking and not yet synced
                ' to prevlastWorking; it closes, retargets and reopens the port, then syncs the
                ' two values.
                If prevlastWorking <> lastWorking Then
                    Comm1.PortOpen = False
                    Comm1.CommPort = lastWorking
                    Comm1.PortOpen = True
                    prevlastWorking = lastWorking
                End If
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' acceptAsIs stops counting at 255 so its byte value cannot overflow. Starting from 0, calls
    ''' one to 25 only count. The 26th call clears the window data, the main panel, the version, the
    ''' switches and the diagnostics screen. It then resets the counter to 0 and sets timeOut to 5.
    ''' </summary>
    Private Sub AcceptNewData()
        If acceptAsIs < 255 Then
            acceptAsIs += 1
        End If

        If acceptAsIs >= 26 Then
            window.clear()
            hideAirCycle()
            resetMain()
            lblVersionNumber.Text = ""
            SwitchesUnknown()
            Diagnostics.ClearScreen()
            ' An open Motor Status window is changed to "Unknown" instead of being closed, and its
            ' Internal DC Voltage line is kept only if it was shown before.
            If Generic.Text = "Motor Status" Then

                Dim st As String
                If (Generic.lblMessage.Text.Contains("Internal")) Then
                    st = "Internal DC Voltage: Unknown" + vbCrLf
                Else

                    st = ""

                End If
                Generic.lblMessage.Text = st + "Motor Status: Unknown"
                Generic.Width = Generic.lblMessage.Location.X + Generic.lblMessage.Width + 12
                ' Uses the same sizing as the help windows, with the height reduced by 10 more
                ' pixels.
                Generic.Height = 32 + Generic.lblMessage.Location.Y + Generic.lblMessage.Height + 12 - 10
            End If
            ' With 255 every mask in highlight gives 0, so each row gets the same cleared
            ' argument.
            highlight(255)
            hideModels()
            pnlAirCycleASHRAE.BackColor = Color.Transparent
            lblAirCycleASHRAE.BackColor = Color.Transparent
            acceptAsIs = 0

            timeOut = 5
        End If
    End Sub  ' AcceptNewData()

#Region "Makes output, and gets commands from the USB."
    ''' <summary>
    ''' Builds and sends the main command frame. window.getLength returns the buffer size, len1, and
    ''' len is passed to it as well. The array has len1 + 31 bytes because VB array bounds are
    ''' inclusive: len1 = 5 gives indices 0 to 35.
    ''' </summary>
    Sub makeOutput()

        Dim len As Byte
        Dim len1 As Byte = window.getLength(len)
        Dim output(len1 + 30) As Byte
        output(0) = &H1
        output(1) = &H83

        ' When len is 0x21 or less, including when it is still 0, the switches and modes are reset
        ' to defaults before sending. EAC is set to the indeterminate state and Max Comfort is
        ' selected.
        If len <= &H21 Then
            SwitchesUnknown()
            resetMain()
            hideAirCycle()
            rdoASHRAE.Checked = False
            chkEAC.CheckState = CheckState.Indeterminate
            rdoMaxComfort.Checked = True
            rdoEnergySaver.Checked = False

        ElseIf True Then
            ' Reading Checked from an indeterminate box gives True, and writing it back sets the
            ' state to Checked. This turns the third state into a definite one before setManual
            ' reads it.
            chkEAC.Checked = chkEAC.Checked
        End If
        ' The current manual check boxes and mode choices go into window, which builds the frame
        ' through getTxCRC on the next line.
        window.setManual(chkManualG.Checked, chkManualY1.Checked, chkManualY2.Checked, chkManualW1.Checked, chkManualW2.Checked, chkManualE.Checked, rdoASHRAE.Checked, rdoFixedMode.Checked, chkEAC.Checked, rdoMaxComfort.Checked, rdoEnergySaver.Checked)

        window.getTxCRC(output)

        Dim counter As Byte = 0
        ' Setting InBufferCount to 0 discards pending input. The loop repeats every 10 ms until no
        ' data remains, so stale replies are not read as answers to this frame. counter is a Byte,
        ' so more than 255 passes raise an OverflowException under VB's default checked
        ' arithmetic.
        While Comm1.InBufferCount > 0
            Comm1.InBufferCount = 0
            Threading.Thread.Sleep(10)
            counter += 1
        End While
        If counter > 0 Then
            counter = counter
        End If

        Comm1.writeBytes(output)
    End Sub  ' makeOutput()

    ''' <summary>
    ''' Sends a fixed 37-byte frame, indices 0 to 36, with the same 0x01 0x83 header. byte 2 stays 0
    ''' and byte 3 holds length. Storing the UInt16 in a Byte throws an OverflowException for values
    ''' above 255.
    ''' </summary>
    Sub makeOutput1(ByVal length As UInt16)

        Dim output(36) As Byte
        output(0) = &H1
        output(1) = &H83
        output(3) = length
        window.getTxCRC1(output)
        Comm1.writeBytes(output)

    End Sub  ' makeOutput1()
#End Region  ' Makes output, and gets commands from the USB.

#Region "Gets a 131, and makes a setCommunication."
    ''' <summary>
    ''' Reads two status codes from window and uses only their value Mod 4. For getError(1), the
    ''' motor link, 1 means good, 2 and 3 are different failures and 0 clears the display. For
    ''' getError(2), the USB/SCB link, 0 means good, 2 and 3 are failures and 1 clears. RightGood
    ''' runs first on every call, whatever the codes are.
    ''' </summary>
    Private Sub setCommunication()
        Dim test As Byte = window.getError(1)
        RightGood()
        showNo(0) = 0
        showNo(1) = 0
        If test Mod 4 = 1 Then
            lblECMotor.ForeColor = Color.Green
            lblECMotor.Text = "Yes"
            ' The images are compared by their HorizontalResolution to tell whether picDown
            ' already shows the good picture, so it is reassigned only when it differs.
            If picDown.Image.HorizontalResolution <> picHorizontal_Left.Image.HorizontalResolution Then
                picDown.Image = picHorizontal_Left.Image
            End If

            lblErrorMessage.Visible = False

        ElseIf test Mod 4 = 2 Then
            DownBad()
            If debug Then
                lblECMotor.Text = lblECMotor.Text & ", timed out telling it to run"
            End If

            lblErrorMessage.Text = "SCB can not communicate with the motor"
            ErrorBad(True)

        ElseIf test Mod 4 = 3 Then
            DownBad()
            If debug Then
                lblECMotor.Text = lblECMotor.Text & ", timed out before told to run"
            End If
            ' This exact text, with its leading blank lines, is compared again further down, so
            ' both strings must be changed together.
            lblErrorMessage.Text = "" + vbCrLf + vbLf + vbLf + "No communication with motor"
            lblErrorMessage.Visible = True
            If acceptAsIs > 0 And timeOut > 0 Then
                timeOut = timeOut
            End If
        ElseIf test Mod 4 = 4 Then
            DownBad()
            If debug Then
                lblECMotor.Text = lblECMotor.Text & ", unrecognized response"
            End If
            lblErrorMessage.Text = "SCB can not communicate with the motor"
        Else
            lblECMotor.Text = ""
            picDown.Image = picX_horizontal.Image
        End If

        ' test is reused, so the ASHRAE colouring at the end of the method depends on getError(2),
        ' not getError(1).
        test = window.getError(2)
        If test Mod 4 = 0 Then
            LeftGood()

            ' A motor-failure message set above stays visible even when the USB side is good. Any
            ' other message is hidden.
            If lblErrorMessage.Text <> "" + vbCrLf + vbLf + vbLf + "No communication with motor" Then
                lblErrorMessage.Visible = False
            Else
                test = test
            End If

        ElseIf test Mod 4 = 2 Then
            LeftBad()
            If debug Then
                lblVB.Text = lblVB.Text & ", timed out waiting" & vbLf & vbCr & "for vb"
            End If
            ' The USB-side failure texts replace whatever motor message was set above, because
            ' this block runs later.
            lblErrorMessage.Text = "" & vbCrLf & vbLf & vbLf & "No message"
            lblErrorMessage.Visible = True
            If acceptAsIs > 0 And timeOut > 0 Then
                timeOut = timeOut
            End If
        ElseIf test Mod 4 = 3 Then
            LeftBad()
            If debug Then
                lblVB.Text = lblVB.Text & ", didn't get 131"
            End If
            lblErrorMessage.Text = "" & vbCrLf & "USB board is faulty" & vbCrLf & "SCB not powered or is faulty" & vbCrLf & "USB or SCB cable is not connected or is faulty"
            lblErrorMessage.Visible = True

        Else
            lblVB.Text = ""
            picLeft.Image = picX_horizontal.Image
        End If

        ' Uses the full code, not Mod 4: 0 to 3 and 248 to 255 leave the ASHRAE panel transparent,
        ' and 4 to 247 turn it orange. Example: 6 gives LeftBad (6 Mod 4 = 2) and orange, while
        ' 250 gives LeftBad and stays transparent.
        If test >= 248 Then
            pnlAirCycleASHRAE.BackColor = Color.Transparent
            lblAirCycleASHRAE.BackColor = Color.Transparent
        ElseIf test > 3 Then
            pnlAirCycleASHRAE.BackColor = Color.Orange
            lblAirCycleASHRAE.BackColor = Color.Orange
        Else
            pnlAirCycleASHRAE.BackColor = Color.Transparent
            lblAirCycleASHRAE.BackColor = Color.Transparent
        End If

    End Sub  ' setCommunication()
#End Region  ' Gets a 131, and makes a setCommunication.

    ''' <summary>
    ''' Highlights in yellow the panel for the model reported by the board and hides lbl4000 for the
    ''' known models. modelNumber is compared with string literals, so it goes through VB's implicit
    ''' conversion. Any value other than 0 to 3 calls hideModels. The switch-changed warning is
    ''' shown when an earlier panel state, or the Aux or Capacity indicators, disagree with the
    ''' reported values.
    ''' </summary>
    Private Sub drawBox(ByVal modelNumber As Integer, ByVal auxLevel As Byte, ByVal capacity As Byte)
        If auxLevel = 255 Then
            auxLevel = auxLevel
        End If
        ' Model 0 warns if pnl24304860 is coloured and model 1 warns if pnl12183642 is coloured;
        ' each lights its own panel and clears the other size panels.
        If modelNumber = "0" Then
            If pnl24304860.BackColor <> Color.Transparent Then
                lblErrorMessage.Visible = True
                lblErrorMessage.Text = "Model, Aux, or Capacity" + vbLf + vbCr + _
                                      "switch has changed." + vbLf + vbCr + _
                                      "ALL data will be reset to new model default value" + vbLf + vbCr + _
                                      "when board power is cycled off, and then on again."
            Else

            End If
            If auxLevel = 255 Then
                auxLevel = auxLevel
            End If
            pnl1218.BackColor = Color.Yellow
            pnl2430.BackColor = Color.Transparent
            pnl3642.BackColor = Color.Transparent
            pnl4860.BackColor = Color.Transparent
            pnl3036.BackColor = Color.Transparent
            lbl4000.Visible = False

        ElseIf modelNumber = "1" Then
            pnl1218.BackColor = Color.Transparent
            If pnl12183642.BackColor <> Color.Transparent Then
                lblErrorMessage.Visible = True
                lblErrorMessage.Text = "Model, Aux, or Capacity" + vbLf + vbCr + _
                                      "switch has changed." + vbLf + vbCr + _
                                      "ALL data will be reset to new model default value" + vbLf + vbCr + _
                                      "when board power is cycled off, and then on again."
            Else

            End If
            If auxLevel = 255 Then
                auxLevel = auxLevel
            End If
            pnl2430.BackColor = Color.Yellow
            pnl3642.BackColor = Color.Transparent
            pnl4860.BackColor = Color.Transparent
            pnl3036.BackColor = Color.Transparent
            lbl4000.Visible = False
        ElseIf modelNumber = "2" Then
            pnl1218.BackColor = Color.Transparent
            pnl2430.BackColor = Color.Transparent
            ' For versions other than 2.0 and 3.1, auxLevel 1 selects pnl3036 instead of pnl3642.
            ' Those two versions always get pnl3642.
            If lblVersionNumber.Text <> "2.0" And lblVersionNumber.Text <> "3.1" Then
                If pnl24304860.BackColor <> Color.Transparent Then
                    lblErrorMessage.Visible = True
                    lblErrorMessage.Text = "Model, Aux, or Capacity" + vbLf + vbCr + _
                                          "switch has changed." + vbLf + vbCr + _
                                          "ALL data will be reset to new model default value" + vbLf + vbCr + _
                                          "when board power is cycled off, and then on again."
                Else

                End If
                If auxLevel = 255 Then
                    auxLevel = auxLevel
                End If
                If auxLevel = 1 Then
                    pnl3642.BackColor = Color.Transparent
                    pnl3036.BackColor = Color.Yellow
                Else
                    pnl3642.BackColor = Color.Yellow
                    pnl3036.BackColor = Color.Transparent
                End If
            Else
                pnl3642.BackColor = Color.Yellow
                pnl3036.BackColor = Color.Transparent
            End If
            pnl4860.BackColor = Color.Transparent
            lbl4000.Visible = False
        ElseIf modelNumber = "3" Then

            pnl1218.BackColor = Color.Transparent
            pnl2430.BackColor = Color.Transparent
            pnl3642.BackColor = Color.Transparent

            ' Model 3 follows the same version rule: auxLevel 1 selects pnl3036, otherwise
            ' pnl4860. Versions 2.0 and 3.1 always get pnl4860.
            If lblVersionNumber.Text <> "2.0" And lblVersionNumber.Text <> "3.1" Then
                If pnl12183642.BackColor <> Color.Transparent Then
                    lblErrorMessage.Visible = True
                    lblErrorMessage.Text = "Model, Aux, or Capacity" + vbLf + vbCr + _
                                          "switch has changed." + vbLf + vbCr + _
                                          "ALL data will be reset to new model default value" + vbLf + vbCr + _
                                          "when board power is cycled off, and then on again."
                Else

                End If

                If auxLevel = 255 Then
                    auxLevel = auxLevel
                End If
                If auxLevel = 1 Then
                    pnl3036.BackColor = Color.Yellow
                    pnl4860.BackColor = Color.Transparent
                Else
                    pnl3036.BackColor = Color.Transparent
                    pnl4860.BackColor = Color.Yellow
                End If
            Else
                pnl4860.BackColor = Color.Yellow
                lbl4000.Visible = False
            End If

        Else
            hideModels()
        End If
        ' An auxLevel or capacity of 255 skips the final check. Otherwise VB's And binds tighter
        ' than Or, so the version test guards only the Aux mismatch, and a Capacity mismatch warns
        ' on every version. A mismatch means the indicator is red while the value is 0, or the
        ' (254,254,0) yellow while the value is 1.
        If auxLevel = 255 Then
            auxLevel = auxLevel
        ElseIf capacity = 255 Then
            capacity = capacity
        ElseIf lblVersionNumber.Text <> "2.0" And lblVersionNumber.Text <> "3.1" And ((pnlAux_On.BackColor = Color.Red And auxLevel = 0) Or (pnlAux_On.BackColor = Color.FromArgb(254, 254, 0) And auxLevel = 1)) Or ((pnlCapacity_Hi.BackColor = Color.Red And capacity = 0) Or (pnlCapacity_Hi.BackColor = Color.FromArgb(254, 254, 0) And capacity = 1)) Then
            lblErrorMessage.Visible = True
            lblErrorMessage.Text = "Model, Aux, or Capacity" + vbLf + vbCr + _
                                  "switch has changed." + vbLf + vbCr + _
                                  "ALL data will be reset to new model default value" + vbLf + vbCr + _
                                  "when board power is cycled off, and then on again."
        Else

        End If
    End Sub  ' drawBox()

    ''' <summary>
    ''' Passes each row's mask bit to highlightRow only when that bit is clear in modelNumber: Not
    ''' on a Byte complements all eight bits. Example: &amp;HC0 gives 0 for G and Y1 and &amp;H20
    ''' for Y2. Bits 1 and 0 are unused. An exception in any row skips the rows after it.
    ''' </summary>
    Private Sub highlight(ByVal modelNumber As Byte)
        Try
            highlightRow(Not modelNumber And &H80, nudRequestedG, nudRequestedLimitG, pnlG, LblG)
            highlightRow(Not modelNumber And &H40, nudRequestedY1, nudRequestedLimitY1, pnlY1, LblY1)
            highlightRow(Not modelNumber And &H20, nudRequestedY2, nudRequestedLimitY2, pnlY2, LblY2)
            highlightRow(Not modelNumber And &H10, nudRequestedW1, nudRequestedLimitW1, pnlW1, LblW1)
            highlightRow(Not modelNumber And &H8, nudRequestedW2, nudRequestedLimitW2, pnlW2, LblW2)
            highlightRow(Not modelNumber And &H4, nudRequestedE, nudRequestedLimitE, pnlE, LblE)
        Catch Y As Exception
            modelNumber = modelNumber

        End Try

    End Sub   ' highlight()

#End Region  ' Functions

End Class   ' ECM_Configuration
