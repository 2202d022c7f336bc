Imports System.Threading.Thread
Imports System.IO.Ports
Imports System.text

Partial Public Class ECM_Configuration
    Inherits System.Windows.Forms.Form

#Region "Button Sub"


#End Region

#Region "Get Actuals"
    ''' <summary>
    ''' Polls the controller once and refreshes the main form, the Motor Status form (Generic) and
    ''' the Fresh Air Monitor (Diagnostics). Controls that have focus are sent only after their text
    ''' stays unchanged for one poll, so a value being typed is not written half-finished. Flags
    ''' from every step are Or-combined into result, which selects the final indication. Sections
    ''' are wrapped in separate Try blocks, so an exception skips only the rest of its own section.
    ''' </summary>
    Private Sub getActuals(ByVal noExtras As Boolean)
        Dim fourHour0, fourHour12, fourHour24, fourHour36 As String
        Dim total As String = ""
        Dim cfmNow As String = ""
        Dim _value As Byte
        Dim _index As Byte
        Dim tempText, tempText2 As String
        Dim Splitstring1(), Splitstring2(), Splitstring3(), Splitstring4() As String
        Dim Splitstring() As String

        '******************************************************************************
        'get values from all three screens
        '******************************************************************************
        If Generic.Text = "Motor Status" Then
            window.getControlStatus(Generic.lblMessage)
            ' Generic is sized to its message label, with a 12-pixel margin to the right and 34
            ' pixels below it. For example, a label at Y 20 with a height of 40 gives a form
            ' height of 94.
            Generic.Width = Generic.lblMessage.Location.X + Generic.lblMessage.Width + 12
            Generic.Height = 32 + Generic.lblMessage.Location.Y + Generic.lblMessage.Height + 12 - 10
        Else
            window.setRequestedMenusOpen(253)
        End If
        If Diagnostics.Text = "Fresh Air Monitor" Then
            window.setRequestedMenusOpen(1)  'if the diagnostics screen is open then maintain that screen
        Else
            window.setRequestedMenusOpen(254)  'else if the diagnostic page is closed then maintain closed
        End If

        fourHour0 = "" : fourHour12 = "" : fourHour24 = "" : fourHour36 = "" 'defines a temporary string to build the fourhourcfm

        window.getFourHour(Diagnostics.lblEACrelay.Text, cfmNow, fourHour0, fourHour12, fourHour24, fourHour36, total, Diagnostics.lblAutoFixed.Text)

        If SIMetricToolStripMenuItem.Checked = True Then
            ReDim Splitstring1(12) : ReDim Splitstring2(12) : ReDim Splitstring3(12) : ReDim Splitstring4(12)
            ' Imperial readings are shown in cubic metres per minute, using 0.0283168 m³ per ft³
            ' and two decimals: 1000 CFM shows as 28.32.
            cfmNow = FormatNumber(cfmNow * 0.0283168, 2)
            ' With two or more lines, the first two lines of the total are converted and a third
            ' is kept as it is. With a single line the total stays in CFM.
            Splitstring1 = total.Split(ControlChars.Lf)
            If Splitstring1.Length > 1 Then
                If Not Splitstring1(1).Trim(ControlChars.Cr) = 9120 Then
                    cfmNow = cfmNow
                End If
                ReDim Splitstring(4)
                Splitstring(0) = FormatNumber(Splitstring1(0).Trim(ControlChars.Cr) * 0.0283168, 2)
                Splitstring(1) = ControlChars.NewLine
                Splitstring(2) = FormatNumber(Splitstring1(1).Trim(ControlChars.Cr) * 0.0283168, 2)
                Splitstring(3) = ControlChars.NewLine
                If Splitstring1.Length > 2 Then Splitstring(4) = Splitstring1(2)
                total = String.Concat(Splitstring) 'rejoin string
            End If
            ' Each history column is split on Lf with Cr trimmed and must hold at least 12 numeric
            ' lines; lines past the twelfth are dropped. A shorter or non-numeric column throws.
            ' The catch then leaves that column and the ones after it in CFM, while earlier
            ' columns are already converted.
            Splitstring1 = fourHour0.Split(ControlChars.Lf)
            Splitstring2 = fourHour12.Split(ControlChars.Lf)
            Splitstring3 = fourHour24.Split(ControlChars.Lf)
            Splitstring4 = fourHour36.Split(ControlChars.Lf)
            Try

                tempText = ""
                For _index = 0 To 11
                    If Splitstring1(_index).Trim(ControlChars.Cr) > 190 Then
                        tempText = tempText
                    End If
                    tempText = tempText & FormatNumber(Splitstring1(_index).Trim(ControlChars.Cr) * 0.0283168, 2) & ControlChars.NewLine
                Next
                fourHour0 = tempText

                tempText = ""
                For _index = 0 To 11
                    tempText = tempText & FormatNumber(Splitstring2(_index).Trim(ControlChars.Cr) * 0.0283168, 2) & ControlChars.NewLine
                Next
                fourHour12 = tempText

                tempText = ""
                For _index = 0 To 11
                    tempText = tempText & FormatNumber(Splitstring3(_index).Trim(ControlChars.Cr) * 0.0283168, 2) & ControlChars.NewLine
                Next
                fourHour24 = tempText

                tempText = ""
                For _index = 0 To 11
                    tempText = tempText & FormatNumber(Splitstring4(_index).Trim(ControlChars.Cr) * 0.0283168, 2) & ControlChars.NewLine
                Next
                fourHour36 = tempText
            Catch ex As Exception
                _index = _index
            End Try
        End If

        ' These labels are written on every pass, whether or not the conversion above completed.
        Diagnostics.lblCFMnow.Text = cfmNow
        Diagnostics.lblFourHour0.Text = fourHour0
        Diagnostics.lblFourHour12.Text = fourHour12
        Diagnostics.lblFourHour24.Text = fourHour24
        Diagnostics.lblFourHour36.Text = fourHour36
        Diagnostics.lblTotal.Text = total


        Try
            ' result starts at 0 on every pass and collects flags 1, 2 and 4 from each step with
            ' Or. No step clears a bit within the pass.
            result = 0
            If rdoASHRAE.Focused = False And rdoFixedMode.Focused = False Then
                result = result Or window.getRequestedASHRAE(rdoFixedMode.Checked, rdoASHRAE.Checked, lastfocus, 20)
                ' Clearing the slot while unfocused means the first focused poll afterwards always
                ' stores rather than sends.
                lastValue(0)(10) = ""
            Else
                ' lastfocus records which setting is being edited. While a control has focus, its
                ' state is sent only when it matches what was stored on the previous poll, so it
                ' must stay unchanged for one full poll. Otherwise the state is stored as "0" or
                ' "1" and nothing is sent. Every focused control below follows the same rule, each
                ' with its own lastValue slot.
                lastfocus = 20
                If (lastValue(0)(10) = "0" And rdoASHRAE.Checked = False) Or (lastValue(0)(10) = "1" And rdoASHRAE.Checked = True) Then
                    result = result Or window.getRequestedASHRAE(rdoFixedMode.Checked, rdoASHRAE.Checked, lastfocus, 20)
                    lastValue(0)(10) = ""
                Else
                    If rdoASHRAE.Checked Then
                        lastValue(0)(10) = 1
                    Else
                        lastValue(0)(10) = 0
                    End If
                End If
            End If
            ' pnlAirCycle_On is coloured by getSwitches near the end of this method, so this label
            ' reflects the switch read on the previous pass. An off Air Cycle switch takes
            ' precedence over either mode label.
            If pnlAirCycle_On.BackColor = Color.Transparent Then
                lblASHRAE.Text = "(Air Cycle switch is off)"
            Else
                If rdoFixedMode.Checked Then
                    lblASHRAE.Text = "(Fixed Mode)"
                Else
                    If rdoASHRAE.Checked Then
                        lblASHRAE.Text = "(Auto Mode)"
                    Else
                        lblASHRAE.Text = ""
                    End If
                End If
            End If
            ' This test is repeated after each step and fires only on an exact 2 or 4. Because
            ' result is Or-combined, once bit 1 is set (giving 3, 5 or 7) no later step can record
            ' a cause. Once causeOfError leaves 255, the first recorded step is kept.
            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 0  'record the first point of failure
                End If
            End If
            fixedmoderadio()      'disable fixed mode radio button by setting indication
            automoderadio()

            'EAC
            If chkEAC.Focused = False Then
                result = result Or window.getRequestedEAC(chkEAC.CheckState, chkEAC.Checked, lastfocus, 21)
                lastValue(1)(10) = ""    'empty last focus
            Else
                lastfocus = 21
                If (lastValue(1)(10) = "0" And chkEAC.CheckState = CheckState.Unchecked) Or (lastValue(1)(10) = "1" And chkEAC.CheckState = CheckState.Checked) Or (lastValue(1)(10) = "2" And chkEAC.CheckState = CheckState.Indeterminate) Then
                    result = result Or window.getRequestedEAC(chkEAC.CheckState, chkEAC.Checked, lastfocus, 21)
                    lastValue(1)(10) = ""    'empty last focus
                Else
                    ' CheckState is stored as its integer (0, 1 or 2) and compared as a string on
                    ' the next poll, so the indeterminate state is tracked as well.
                    lastValue(1)(10) = chkEAC.CheckState
                End If
            End If

            'configuration
            window.getRequestedConfiguration(PowerCloseSpringOpenToolStripMenuItem.Checked, PowerOpenSpringCloseToolStripMenuItem.Checked, lastfocus, 23)

            'energy savings and performance
            If rdoMaxComfort.Focused = False And rdoEnergySaver.Focused = False Then
                ' This call is not Or-ed into result, so it never changes the status or
                ' causeOfError. Cause 1 can therefore only reflect the EAC request.
                window.getRequestedPerformance(rdoMaxComfort.Checked, rdoEnergySaver.Checked, lastfocus, 22)
                lastValue(0)(11) = ""    'empty last focus
            Else
                lastfocus = 22
                ' Same rule as for the ASHRAE radios, using slot (0)(11).
                If (lastValue(0)(11) = "0" And rdoEnergySaver.Checked = False) Or (lastValue(0)(11) = "1" And rdoEnergySaver.Checked = True) Then
                    window.getRequestedPerformance(rdoMaxComfort.Checked, rdoEnergySaver.Checked, lastfocus, 22)
                    lastValue(0)(11) = ""    'empty last focus
                Else
                    If rdoEnergySaver.Checked Then
                        lastValue(0)(11) = 1
                    Else
                        lastValue(0)(11) = 0
                    End If
                End If
            End If

            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 1  'record the first point of failure
                End If
            End If

            ' Cause codes follow the order of the steps: 2 G, 3 Y1, 4 W1, 5 W2. E has no check of
            ' its own, so its failure is recorded as 6 together with the Y2 speed block. Index 2
            ' is skipped here because Y2 is handled below as a speed.
            result = result Or SetCFMTextBox(nudRequestedG, chkLockG.Checked, 0, 0)
            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 2  'record the first point of failure
                End If
            ElseIf result = 0 Then
                result = result
            End If

            result = result Or SetCFMTextBox(nudRequestedY1, chkLockY1.Checked, 0, 1)
            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 3  'record the first point of failure
                End If
            End If

            result = result Or SetCFMTextBox(nudRequestedW1, chkLockW1.Checked, 0, 3)
            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 4  'record the first point of failure
                End If
            End If

            result = result Or SetCFMTextBox(nudRequestedW2, chkLockW2.Checked, 0, 4)
            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 5  'record the first point of failure
                End If
            End If

            result = result Or SetCFMTextBox(nudRequestedE, chkLockE.Checked, 0, 5)

            'rpm
            master = True
            ' The inner Try keeps an exception here from skipping master = False below. master is
            ' therefore True only while this block runs.
            Try
                If IPEnglishToolStripMenuItem.Checked = True Then
                    If nudRequestedY2.Focused = False Then
                        ' notOutsideCFMref returning 0 sets bit 1 but still reads the speed, so
                        ' the RPM box stays filled. Returning 1 merges the call's own result. Any
                        ' other value sets bit 2 and reads with code 26 instead.
                        _value = notOutsideCFMref(nudRequestedY2.Text, 3)
                        If _value = 0 Then
                            result = result Or 1
                            window.getRequestedSpeed(0, 2, nudRequestedY2.Text, lastfocus, 3)
                        ElseIf _value = 1 Then
                            result = result Or window.getRequestedSpeed(0, 2, nudRequestedY2.Text, lastfocus, 3) 'still allow RPM value to be shown in RPM textbox
                        Else
                            result = result Or 2
                            window.getRequestedSpeed(0, 2, nudRequestedY2.Text, lastfocus, 26)       'look at actuals (from word xx)
                        End If
                        lastValue(0)(2) = ""    'empty last focus
                    Else
                        lastfocus = 2
                        _value = notOutsideCFMref(nudRequestedY2.Text, 0)
                        If _value = 0 Then
                            result = result Or 1
                            ' Focused with a result of 0: nothing is sent this pass. VerifyTimer
                            ' is armed with slot 2 and the typed text instead.
                            VerifyTimer.Enabled = True
                            verifyIndex = 2
                            verifyValue = nudRequestedY2.Text
                        ElseIf _value = 1 Then
                            If lastValue(0)(2) = nudRequestedY2.Text Then
                                result = result Or window.getRequestedSpeed(0, 2, nudRequestedY2.Text, lastfocus, 3) 'still allow RPM value to be shown in RPM textbox
                                lastValue(0)(2) = ""    'empty last focus
                            Else
                                lastValue(0)(2) = nudRequestedY2.Text
                            End If
                        Else
                            result = result Or 2
                            If lastValue(0)(2) = nudRequestedY2.Text Then
                                ' When the stored text matches, it is swapped for the marker
                                ' "XXX". This pass sends nothing, and the next poll cannot match
                                ' the marker, so it takes the code 26 request.
                                lastValue(0)(2) = "XXX"
                            Else
                                Call window.getRequestedSpeed(0, 2, nudRequestedY2.Text, lastfocus, 26)      'look at actuals (from word xx)
                            End If
                        End If
                    End If
                ElseIf SIMetricToolStripMenuItem.Checked = True Then
                    If Not nudRequestedY2.Focused Then
                        ' Converting an empty string to a number throws InvalidCastException.
                        ' Every metric conversion therefore checks for "" first and passes it
                        ' through unchanged.
                        If Not nudRequestedY2.Text = "" Then
                            ' In metric the box holds litres per second. Dividing by 0.47195 gives
                            ' CFM for the controller, e.g. 100 L/s becomes 211.89 CFM.
                            tempText = nudRequestedY2.Text / 0.47195
                        Else
                            tempText = ""
                        End If

                        _value = notOutsideCFMref(nudRequestedY2.Text, 3)
                        If _value = 0 Then
                            result = result Or 1
                            window.getRequestedSpeed(0, 2, tempText, lastfocus, 2)
                        ElseIf _value = 1 Then
                            result = result Or window.getRequestedSpeed(0, 2, tempText, lastfocus, 2) 'still allow RPM value to be shown in RPM textbox
                        Else
                            result = result Or 2
                            window.getRequestedSpeed(0, 2, tempText, lastfocus, 26)       'look at actuals (from word xx)
                        End If
                        If Not tempText = "" Then
                            ' The text is rewritten from the converted value with three decimals.
                            ' Multiplying by 4.7195 × 0.1 equals multiplying by 0.47195, so
                            ' 211.888 CFM gives back 100.000.
                            nudRequestedY2.Text = tempText * 4.7195 * 0.1
                            nudRequestedY2.Text = FormatNumber(nudRequestedY2.Text, 3)
                        End If
                        lastValue(0)(2) = ""    'empty last focus
                    Else
                        lastfocus = 2
                        tempText = nudRequestedY2.Text
                        _value = notOutsideCFMref(tempText, 0)
                        If Not tempText = "" Then
                            tempText = tempText / 0.47195
                        Else
                            tempText = ""
                        End If

                        If _value = 0 Then
                            result = result Or 1
                            VerifyTimer.Enabled = True
                            verifyIndex = 2
                            verifyValue = nudRequestedY2.Text
                        ElseIf _value = 1 Then
                            If lastValue(0)(2) = nudRequestedY2.Text Then
                                result = result Or window.getRequestedSpeed(0, 2, tempText, lastfocus, 2) 'still allow RPM value to be shown in RPM textbox
                                lastValue(0)(2) = ""    'empty last focus
                            Else
                                lastValue(0)(2) = nudRequestedY2.Text
                            End If
                        Else
                            result = result Or 2
                            If lastValue(0)(2) = nudRequestedY2.Text Then
                                lastValue(0)(2) = "XXX"
                            Else
                                Call window.getRequestedSpeed(0, 2, tempText, lastfocus, 26)      'look at actuals (from word xx)
                            End If
                            If Not tempText = "" Then
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                master = master
            End Try

            master = False

            'limits
            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 6  'record the first point of failure
                End If
            End If
            result = result Or SetRPMTextBox(nudRequestedLimitG, 1, 0)

            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 7  'record the first point of failure
                End If
            End If
            result = result Or SetRPMTextBox(nudRequestedLimitY1, 1, 1)

            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 8  'record the first point of failure
                End If
            End If
            result = result Or SetRPMTextBox(nudRequestedLimitY2, 1, 2)

            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 9  'record the first point of failure
                End If
            End If
            result = result Or SetRPMTextBox(nudRequestedLimitW1, 1, 3)

            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 10  'record the first point of failure
                End If
            End If
            result = result Or SetRPMTextBox(nudRequestedLimitW2, 1, 4)

            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 11  'record the first point of failure
                End If
            End If
            result = result Or SetRPMTextBox(nudRequestedLimitE, 1, 5)

            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 12  'record the first point of failure
                End If
            End If
        Catch ex As Exception
            result = result
        End Try

        Try
            tempText = window.getMinSpeed(0)
            If units = 3 Or units = 4 Then
                tempText = tempText * 4.7195 * 0.1
            End If
        Catch ex As Exception
            result = result
        End Try

        Try
            tempText = window.getMaxSpeed(0)
            If units = 3 Or units = 4 Then
                tempText = tempText * 4.7195 * 0.1
            End If
        Catch ex As Exception
            result = result
        End Try
        Try
            txtActualCFM.Text = window.getActualAirflow()         'actual airflow
            If Not txtActualCFM.Text = "" Then
                If units = 3 Or units = 4 Then
                    ' Actual airflow is shown with one decimal in metric: 400 CFM shows as 188.8
                    ' L/s.
                    txtActualCFM.Text = FormatNumber(txtActualCFM.Text * 4.7195 * 0.1, 1)
                End If
            End If

            txtFanCFM.Text = nudRequestedG.Text   'requested fan cfm
            If Not txtFanCFM.Text = "" Then
                If units = 3 Or units = 4 Then
                    txtFanCFM.Text = FormatNumber(txtFanCFM.Text, 1)
                End If
            End If

            ' Actual speed is shown as read in both unit systems.
            txtActualSpeed.Text = window.getActualSpeed() 'actual speed

        Catch ex As Exception
            tempText = tempText
        End Try

        'FRESH AIR
        'bedroom
        Try
            If IPEnglishToolStripMenuItem.Checked = True Then      'ENGLISH-FRESH AIR
                If nudBedroom.Focused = False Then
                    _value = window.getRequestedBedroom(nudBedroom.Text, txtMinimumCFM.Text, lastfocus, 12, lblMax.Text)
                    If Not txtMinimumCFM.Text = "" Then
                        txtMinimumCFM.Text = FormatNumber(txtMinimumCFM.Text, 0)
                        ' Raising Minimum on a NumericUpDown also raises a Value that falls below
                        ' it. The needed fresh air therefore never stays under the computed
                        ' minimum.
                        nudActualFreshAir.Minimum = txtMinimumCFM.Text
                    End If
                    result = result Or _value
                    lastValue(0)(6) = ""    'empty last focus
                Else
                    lastfocus = 12
                    If lastValue(0)(6) = nudBedroom.Text Then
                        _value = window.getRequestedBedroom(nudBedroom.Text, txtMinimumCFM.Text, lastfocus, 12, lblMax.Text)
                        If Not txtMinimumCFM.Text = "" Then
                            txtMinimumCFM.Text = FormatNumber(txtMinimumCFM.Text, 0)
                            nudActualFreshAir.Minimum = txtMinimumCFM.Text
                        End If
                        result = result Or _value
                        lastValue(0)(6) = ""    'empty last focus
                    Else
                        lastValue(0)(6) = nudBedroom.Text
                    End If
                End If

            ElseIf SIMetricToolStripMenuItem.Checked = True Then       'METRIC FRESH AIR
                If Not txtMinimumCFM.Text = "" Then
                    tempText = txtMinimumCFM.Text / 0.47195
                Else
                    tempText = ""
                End If

                If nudBedroom.Focused = False Then
                    result = result Or window.getRequestedBedroom(nudBedroom.Text, tempText, lastfocus, 12, lblMax.Text)
                    If Not tempText = "" Then
                        ' The minimum is rounded to whole CFM before converting back, so the
                        ' metric box moves in steps of about 0.47 L/s. For example, 50.0 L/s
                        ' becomes 105.94 CFM, rounds to 106 CFM, and shows again as 50.0 L/s.
                        txtMinimumCFM.Text = FormatNumber(tempText, 0) * 4.7195 * 0.1
                        txtMinimumCFM.Text = FormatNumber(txtMinimumCFM.Text, 1)
                        nudActualFreshAir.Minimum = txtMinimumCFM.Text
                    End If
                    lastValue(0)(6) = ""    'empty last focus
                Else
                    lastfocus = 12
                    If lastValue(0)(6) = nudBedroom.Text Then
                        result = result Or window.getRequestedBedroom(nudBedroom.Text, tempText, lastfocus, 12, lblMax.Text)
                        lastValue(0)(6) = ""    'empty last focus
                        If Not tempText = "" Then
                            txtMinimumCFM.Text = FormatNumber(tempText, 0) * 4.7195 * 0.1
                            txtMinimumCFM.Text = FormatNumber(txtMinimumCFM.Text, 1)
                            nudActualFreshAir.Minimum = txtMinimumCFM.Text
                        End If
                    Else
                        lastValue(0)(6) = nudBedroom.Text
                    End If
                End If
            End If
            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 13  'record the first point of failure
                End If
            End If

            'occupants
            If IPEnglishToolStripMenuItem.Checked = True Then      'ENGLISH-FRESH AIR
                If nudOccupants.Focused = False Then
                    _value = window.getRequestedOccupants(nudOccupants.Text, txtMinimumCFM.Text, lastfocus, 16, lblMax.Text)
                    If Not txtMinimumCFM.Text = "" Then
                        txtMinimumCFM.Text = FormatNumber(txtMinimumCFM.Text, 0)
                        nudActualFreshAir.Minimum = txtMinimumCFM.Text
                    End If
                    result = result Or _value
                    lastValue(0)(8) = ""    'empty last focus
                Else
                    lastfocus = 16
                    If lastValue(0)(8) = nudOccupants.Text Then
                        _value = window.getRequestedOccupants(nudOccupants.Text, txtMinimumCFM.Text, lastfocus, 16, lblMax.Text)
                        If Not txtMinimumCFM.Text = "" Then
                            txtMinimumCFM.Text = FormatNumber(txtMinimumCFM.Text, 0)
                            nudActualFreshAir.Minimum = txtMinimumCFM.Text
                        End If
                        result = result Or _value
                        lastValue(0)(8) = ""    'empty last focus
                    Else
                        lastValue(0)(8) = nudOccupants.Text
                    End If
                End If

            ElseIf SIMetricToolStripMenuItem.Checked = True Then       'METRIC-FRESH AIR
                If Not txtMinimumCFM.Text = "" Then
                    tempText = txtMinimumCFM.Text / 0.47195
                Else
                    tempText = ""
                End If
                If nudOccupants.Focused = False Then
                    _value = window.getRequestedOccupants(nudOccupants.Text, tempText, lastfocus, 16, lblMax.Text)
                    If Not tempText = "" Then
                        txtMinimumCFM.Text = FormatNumber(tempText, 0) * 4.7195 * 0.1
                        txtMinimumCFM.Text = FormatNumber(txtMinimumCFM.Text, 1)
                        nudActualFreshAir.Minimum = txtMinimumCFM.Text
                    End If
                    result = result Or _value
                    lastValue(0)(8) = ""    'empty last focus
                Else
                    lastfocus = 16
                    If lastValue(0)(8) = nudOccupants.Text Then
                        _value = window.getRequestedOccupants(nudOccupants.Text, tempText, lastfocus, 16, lblMax.Text)
                        If Not tempText = "" Then
                            txtMinimumCFM.Text = FormatNumber(tempText, 0) * 4.7195 * 0.1
                            txtMinimumCFM.Text = FormatNumber(txtMinimumCFM.Text, 1)
                            nudActualFreshAir.Minimum = txtMinimumCFM.Text
                        End If
                        result = result Or _value
                        lastValue(0)(8) = ""    'empty last focus
                    Else
                        lastValue(0)(8) = nudOccupants.Text
                    End If
                End If
            End If
            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 14  'record the first point of failure
                End If
            End If
        Catch ex As Exception
            tempText = tempText
        End Try
        Try

            'needed airflow
            If IPEnglishToolStripMenuItem.Checked = True Then
                If nudActualFreshAir.Focused = False Then
                    _value = notOutsideVentilation(nudActualFreshAir.Text, 0)
                    If _value = 0 Then
                        result = result Or 1
                        window.getRequestedNeededAirflow(nudActualFreshAir.Text, lastfocus, 14, lblMax.Text)
                    ElseIf _value = 1 Then
                        result = result Or window.getRequestedNeededAirflow(nudActualFreshAir.Text, lastfocus, 14, lblMax.Text)
                    Else
                        result = result Or window.getRequestedNeededAirflow(nudActualFreshAir.Text, lastfocus, 26, lblMax.Text)
                        ' This tests the accumulated result, so an error flag from any earlier
                        ' step also arms VerifyTimer here.
                        If Not result = 0 Then
                            VerifyTimer.Enabled = True
                            verifyIndex = 14
                            verifyValue = nudActualFreshAir.Text
                        End If
                    End If
                    lastValue(1)(6) = ""    'empty last focus
                Else
                    lastfocus = 14
                    _value = notOutsideVentilation(nudActualFreshAir.Text, 0)
                    ' Focused with a result of 0: nothing is sent; VerifyTimer is armed with slot
                    ' 14 and the typed text.
                    If _value = 0 Then
                        VerifyTimer.Enabled = True
                        verifyIndex = 14
                        verifyValue = nudActualFreshAir.Text
                    ElseIf _value = 1 Then
                        If lastValue(1)(6) = nudActualFreshAir.Text Then
                            result = result Or window.getRequestedNeededAirflow(nudActualFreshAir.Text, lastfocus, 14, lblMax.Text) 'still allow value to be shown in Actualfresh air  textbox
                            lastValue(1)(6) = ""    'empty last focus
                        Else
                            lastValue(1)(6) = nudActualFreshAir.Text
                        End If
                    Else
                        If lastValue(1)(6) = nudActualFreshAir.Text Then
                            lastValue(1)(6) = "XXX"
                        Else
                            result = result Or window.getRequestedNeededAirflow(nudActualFreshAir.Text, lastfocus, 26, lblMax.Text)      'look at actuals (from word xx)
                        End If
                    End If
                End If

            ElseIf SIMetricToolStripMenuItem.Checked Then       'CMF numeric up down
                If nudActualFreshAir.Focused = False Then
                    _value = notOutsideVentilation(nudActualFreshAir.Text, 0)
                    If Not nudActualFreshAir.Text = "" Then
                        tempText = nudActualFreshAir.Text / 0.47195
                    Else
                        tempText = ""
                    End If
                    If _value = 0 Then
                        result = result Or 1
                        window.getRequestedNeededAirflow(tempText, lastfocus, 14, lblMax.Text)
                    ElseIf _value = 1 Then
                        result = result Or window.getRequestedNeededAirflow(tempText, lastfocus, 14, lblMax.Text) 'still allow value to be shown in textbox
                    Else
                        result = result Or window.getRequestedNeededAirflow(tempText, lastfocus, 26, lblMax.Text)      'look at actuals (from word xx)
                        ' Out of range and unfocused: the box is rewritten from the converted
                        ' value, so it shows the same figure in L/s again.
                        If Not tempText = "" Then
                            nudActualFreshAir.Text = tempText * 4.7195 * 0.1
                        End If
                    End If
                    lastValue(1)(6) = ""    'empty last focus
                Else
                    lastfocus = 14
                    _value = notOutsideVentilation(nudActualFreshAir.Text, 0)
                    If Not nudActualFreshAir.Text = "" Then
                        tempText = nudActualFreshAir.Text / 0.47195
                    Else
                        tempText = ""
                    End If

                    If _value = 0 Then
                        result = result Or 1
                        VerifyTimer.Enabled = True
                        verifyIndex = 14
                        verifyValue = nudActualFreshAir.Text
                    ElseIf _value = 1 Then
                        If lastValue(1)(6) = nudActualFreshAir.Text Then
                            result = result Or window.getRequestedNeededAirflow(tempText, lastfocus, 14, lblMax.Text)  'still allow value to be shown in textbox
                            lastValue(1)(6) = ""    'empty last focus
                        Else
                            lastValue(1)(6) = nudActualFreshAir.Text
                        End If
                    Else
                        If lastValue(1)(6) = nudActualFreshAir.Text Then
                            lastValue(1)(6) = "XXX"
                        Else
                            result = result Or window.getRequestedNeededAirflow(tempText, lastfocus, 26, lblMax.Text)      'look at actuals (from word xx)
                        End If
                    End If
                End If
            End If
            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 15  'record the first point of failure
                End If
            End If
            'square feet
            If IPEnglishToolStripMenuItem.Checked = True Then      'ENGLISH
                If nudSquareFeet.Focused = False Then
                    tempText = nudSquareFeet.Text
                    _value = window.getRequestedSquareFeet(nudSquareFeet.Text, txtMinimumCFM.Text, lastfocus, 13, lblMax.Text)
                    If Not txtMinimumCFM.Text = "" Then
                        txtMinimumCFM.Text = FormatNumber(txtMinimumCFM.Text, 0)  'numbers treat differently than just straight number
                        nudActualFreshAir.Minimum = txtMinimumCFM.Text
                    End If
                    result = result Or _value
                    lastValue(0)(7) = ""    'empty last focus
                Else
                    lastfocus = 13
                    If lastValue(0)(7) = nudSquareFeet.Text Then
                        _value = window.getRequestedSquareFeet(nudSquareFeet.Text, txtMinimumCFM.Text, lastfocus, 13, lblMax.Text)
                        If Not txtMinimumCFM.Text = "" Then
                            txtMinimumCFM.Text = FormatNumber(txtMinimumCFM.Text, 0)  'numbers treat differently than just straight number
                            nudActualFreshAir.Minimum = txtMinimumCFM.Text
                        End If
                        result = result Or _value
                        lastValue(0)(7) = ""    'empty last focus
                    Else
                        lastValue(0)(7) = nudSquareFeet.Text
                    End If
                End If

            ElseIf SIMetricToolStripMenuItem.Checked = True Then       'METRIC
                If Not txtMinimumCFM.Text = "" Then
                    tempText = txtMinimumCFM.Text / 0.47195
                Else
                    tempText = ""
                End If
                If Not nudSquareFeet.Text = "" Then
                    ' Square metres are converted to square feet using 0.092903 m² per ft², so 10
                    ' m² gives 107.64 ft². After the call the box is rewritten in m² with two
                    ' decimals.
                    tempText2 = nudSquareFeet.Text / 0.092903
                Else
                    tempText2 = ""
                End If
                If nudSquareFeet.Focused = False Then
                    result = result Or window.getRequestedSquareFeet(tempText2, tempText, lastfocus, 13, lblMax.Text)
                    If Not tempText = "" Then
                        txtMinimumCFM.Text = FormatNumber(tempText, 0) * 4.7195 * 0.1
                        txtMinimumCFM.Text = FormatNumber(txtMinimumCFM.Text, 1)
                        nudActualFreshAir.Minimum = txtMinimumCFM.Text
                    End If
                    If Not tempText2 = "" Then
                        nudSquareFeet.Text = FormatNumber(tempText2 * 0.092903, 2)
                    End If
                    lastValue(0)(7) = ""    'empty last focus
                Else
                    lastfocus = 13
                    If lastValue(0)(7) = nudSquareFeet.Text Then
                        result = result Or window.getRequestedSquareFeet(tempText2, tempText, lastfocus, 13, lblMax.Text)
                        lastValue(0)(7) = ""    'empty last focus
                        If Not tempText = "" Then
                            nudActualFreshAir.Minimum = txtMinimumCFM.Text
                        End If
                    Else
                        lastValue(0)(7) = nudSquareFeet.Text
                    End If
                End If
            End If
            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 16  'record the first point of failure
                End If
            End If

            'fresh air
            If IPEnglishToolStripMenuItem.Checked = True Then
                If nudFreshAir.Focused = False Then
                    _value = window.getRequestedPercent(nudFreshAir.Text, nudActualFreshAir.Text, lastfocus, 15)
                    result = result Or _value
                    lastValue(1)(7) = ""    'empty last focus
                Else
                    lastfocus = 15
                    If lastValue(1)(7) = nudFreshAir.Text Then
                        _value = window.getRequestedPercent(nudFreshAir.Text, nudActualFreshAir.Text, lastfocus, 15)
                        result = result Or _value
                        lastValue(1)(7) = ""    'empty last focus
                    Else
                        lastValue(1)(7) = nudFreshAir.Text
                    End If
                End If

            ElseIf SIMetricToolStripMenuItem.Checked = True Then       'METRIC FRESH AIR
                If Not nudActualFreshAir.Text = "" Then
                    tempText = nudActualFreshAir.Text / 0.47195
                Else
                    tempText = ""
                End If

                If nudFreshAir.Focused = False Then
                    result = result Or window.getRequestedPercent(nudFreshAir.Text, tempText, lastfocus, 15)
                    If Not tempText = "" Then
                        ' The value is rewritten only when the round trip differs by more than 0.1
                        ' L/s, so conversion rounding does not keep changing the text. For
                        ' example, 50.0 becomes 105.944 CFM and then 50.000, and the typed text
                        ' stays.
                        If tempText * 4.7195 * 0.1 < nudActualFreshAir.Text - 0.1 Or nudActualFreshAir.Text + 0.1 < tempText * 4.7195 * 0.1 Then
                            nudActualFreshAir.Text = tempText * 4.7195 * 0.1  'if the value is within one bit then just keep the same value
                        End If
                    End If
                    lastValue(1)(7) = ""    'empty last focus
                Else
                    lastfocus = 15
                    If lastValue(1)(7) = nudFreshAir.Text Then
                        result = result Or window.getRequestedPercent(nudFreshAir.Text, tempText, lastfocus, 15)
                        lastValue(1)(7) = ""    'empty last focus
                        If Not tempText = "" Then
                            nudActualFreshAir.Text = tempText * 4.7195 * 0.1
                        End If
                    Else
                        lastValue(1)(7) = nudFreshAir.Text
                    End If
                End If
            End If
            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 17  'record the first point of failure
                End If
            End If

            tempText = window.getBlowerFlowRate()
            If SIMetricToolStripMenuItem.Checked = True And Not tempText = "" Then
                ' Blower flow rate is shown in whole litres per second in metric: 500 CFM shows as
                ' 236.
                tempText = FormatNumber(tempText * 4.7195 * 0.1, 0)
            End If
            txtAutoModeFlowRate.Text = tempText 'use the tempText value to set the current autoflowrate

            If rdoASHRAE.Checked Then
                txtAirCycleASHRAE.Text = txtAutoModeFlowRate.Text
            ElseIf rdoFixedMode.Checked Then
                ' In fixed mode the box shows txtFanCFM, which was already converted to the
                ' selected units earlier in this pass.
                txtAirCycleASHRAE.Text = txtFanCFM.Text
            Else
                txtAirCycleASHRAE.Text = ""
            End If
            ' lblDisabled is also set by the switch read later in this pass, so enabling the box
            ' here follows the previous pass's Air Cycle state.
            txtAirCycleASHRAE.Enabled = Not lblDisabled.Visible
        Catch ex As Exception
            tempText = tempText
        End Try

        'VENTILATION
        Try
            If noExtras = False Then
                If IPEnglishToolStripMenuItem.Checked = True Then      'ENGLISH-FRESH AIR
                Else

                    If SIMetricToolStripMenuItem.Checked = True Then       'METRIC VENTILATION
                        If Not txtMinimumCFM.Text = "" Then
                            tempText = txtMinimumCFM.Text / 0.47195
                        Else
                            tempText = ""
                        End If
                    End If
                End If
                If result = 2 Or result = 4 Then
                    If causeOfError = 255 Then
                        causeOfError = 18  'record the first point of failure
                    End If
                End If
            End If


            ' Period and duration are sent as typed in both unit systems, with no conversion.
            If nudPeriod.Focused = False Then
                _value = window.getRequestedPeriod(nudPeriod.Text, lastfocus, 18)
                result = result Or _value
                lastValue(0)(9) = ""    'empty last focus
            Else
                lastfocus = 18
                ' A focused period is sent only if its text matches slot (0)(9) from the previous
                ' poll.
                If lastValue(0)(9) = nudPeriod.Text Then
                    _value = window.getRequestedPeriod(nudPeriod.Text, lastfocus, 18)
                    result = result Or _value
                    lastValue(0)(9) = ""    'empty last focus
                Else
                    lastValue(0)(9) = nudPeriod.Text
                End If
            End If
            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 19  'record the first point of failure
                End If
            End If

            If nudDuration.Focused = False Then
                _value = window.getRequestedDuration(nudDuration.Text, lastfocus, 19)
                result = result Or _value
                lastValue(1)(9) = ""    'empty last focus
            Else
                lastfocus = 19
                ' A focused duration is sent only if its text matches slot (1)(9) from the
                ' previous poll.
                If lastValue(1)(9) = nudDuration.Text Then
                    _value = window.getRequestedDuration(nudDuration.Text, lastfocus, 19)
                    result = result Or _value
                    lastValue(1)(9) = ""    'empty last focus
                Else
                    lastValue(1)(9) = nudDuration.Text
                End If
            End If
            If result = 2 Or result = 4 Then
                If causeOfError = 255 Then
                    causeOfError = 20  'record the first point of failure
                End If
            End If
        Catch ex As Exception
            tempText = tempText
        End Try

        'switches (all three screens) 'main status and diagnostic screens
        Try
            tempText = window.getSwitches(lblHiStatic, lblDefrost, pnlLeader, pnlCapacity_Hi, pnlAux_On, pnlBoiler_E, pnlAirCycle_On, pnlPotableWater_On, pnlHumSpd_Hi, pnlRevValve_O, pnl12183642)

            ' A False result marks every switch unknown, clears the Fresh Air Monitor, disables
            ' the switch labels and hides the air cycle controls. A result that is neither False
            ' nor True leaves the display as it was.
            If tempText = False Then
                SwitchesUnknown()  'turn all pictures yellow
                Call Diagnostics.ClearScreen()

                lblBoilerPriority.Enabled = False
                lblChiller.Enabled = False
                lblPotableWater.Enabled = False
                lblCapacity.Enabled = False
                lblModel.Enabled = False
                lblAirCycle.Enabled = False
                lblHumSpd.Enabled = False
                lblAux.Enabled = False
                lblRevValve.Enabled = False
                hideAirCycle()
            ElseIf tempText = True Then
                ' Each switch has a pair of panels. getSwitches colours the first panel, and this
                ' code mirrors it on the second and picks the lever image. If the first is Yellow,
                ' the second becomes Transparent with the left image; otherwise the second becomes
                ' Yellow with the right image.
                If pnlBoiler_E.BackColor = Color.Yellow Then  'this indicate the unit is connected then thus we will be able to go thru here
                    pnlBoiler_Primary.BackColor = Color.Transparent
                    picBoiler.Image = picSwitchLeft.Image
                Else
                    pnlBoiler_Primary.BackColor = Color.Yellow
                    picBoiler.Image = picSwitchRight.Image
                End If
                'chiller priority
                If pnlLeader.BackColor = Color.Yellow Then  'this indicate the unit is connected then thus we will be able to go thru here
                    pnlFollower.BackColor = Color.Transparent
                    picChiller.Image = picSwitchLeft.Image
                Else
                    pnlFollower.BackColor = Color.Yellow
                    picChiller.Image = picSwitchRight.Image
                End If
                'potable
                If pnlPotableWater_On.BackColor = Color.Yellow Then  'this indicate the unit is connected then thus we will be able to go thru here
                    pnlPotableWater_Off.BackColor = Color.Transparent
                    picPotWater.Image = picSwitchLeft.Image
                Else
                    pnlPotableWater_Off.BackColor = Color.Yellow
                    picPotWater.Image = picSwitchRight.Image
                End If
                'capacity
                If pnlCapacity_Hi.BackColor = Color.Yellow Then  'this indicate the unit is connected then thus we will be able to go thru here
                    pnlCapacity_Lo.BackColor = Color.Transparent
                    picCapacity.Image = picSwitchLeft.Image
                ElseIf pnlCapacity_Hi.BackColor = Color.Transparent Then
                    pnlCapacity_Lo.BackColor = Color.Yellow
                    picCapacity.Image = picSwitchRight.Image
                ElseIf pnlCapacity_Hi.BackColor = Color.Red Then
                    pnlCapacity_Lo.BackColor = Color.Yellow
                    picCapacity.Image = picSwitchLeft.Image
                Else
                    pnlCapacity_Lo.BackColor = Color.Red
                    picCapacity.Image = picSwitchRight.Image
                End If
                'model
                If pnl12183642.BackColor = Color.Yellow Then  'this indicate the unit is connected then thus we will be able to go thru here
                    pnl24304860.BackColor = Color.Transparent
                    picModel.Image = picSwitchLeft.Image
                ElseIf pnl12183642.BackColor = Color.Transparent Then
                    pnl24304860.BackColor = Color.Yellow
                    picModel.Image = picSwitchRight.Image
                ElseIf pnl12183642.BackColor = Color.Red Then
                    pnl24304860.BackColor = Color.Yellow
                    picModel.Image = picSwitchLeft.Image
                Else
                    pnl24304860.BackColor = Color.Red
                    picModel.Image = picSwitchRight.Image
                End If
                'airCycle
                If pnlAirCycle_On.BackColor = Color.Yellow Then  'this indicate the unit is connected then thus we will be able to go thru here
                    pnlAirCycle_Off.BackColor = Color.Transparent
                    picAirCycle.Image = picSwitchLeft.Image
                    ' lblDisabled follows the Air Cycle switch and is read on the next pass to
                    ' enable txtAirCycleASHRAE.
                    lblDisabled.Visible = False
                Else
                    pnlAirCycle_Off.BackColor = Color.Yellow
                    picAirCycle.Image = picSwitchRight.Image
                    lblDisabled.Visible = True
                End If
                'humidifier
                If pnlHumSpd_Hi.BackColor = Color.Yellow Then  'this indicate the unit is connected then thus we will be able to go thru here
                    pnlHumSpd_Lo.BackColor = Color.Transparent
                    picHumSpd.Image = picSwitchLeft.Image
                Else
                    pnlHumSpd_Lo.BackColor = Color.Yellow
                    picHumSpd.Image = picSwitchRight.Image
                End If
                'auxilary
                If pnlAux_On.BackColor = Color.Yellow Then  'this indicate the unit is connected then thus we will be able to go thru here
                    pnlAux_Off.BackColor = Color.Transparent
                    picAux.Image = picSwitchLeft.Image
                ElseIf pnlAux_On.BackColor = Color.Transparent Then
                    pnlAux_Off.BackColor = Color.Yellow
                    picAux.Image = picSwitchRight.Image
                ElseIf pnlAux_On.BackColor = Color.Red Then
                    pnlAux_Off.BackColor = Color.Yellow
                    picAux.Image = picSwitchLeft.Image
                Else
                    pnlAux_Off.BackColor = Color.Red
                    picAux.Image = picSwitchRight.Image
                End If
                'revValve
                If pnlRevValve_O.BackColor = Color.Yellow Then  'this indicate the unit is connected then thus we will be able to go thru here
                    pnlRevValve_B.BackColor = Color.Transparent
                    picRevValve.Image = picSwitchLeft.Image
                Else
                    pnlRevValve_B.BackColor = Color.Yellow
                    picRevValve.Image = picSwitchRight.Image
                End If

                lblBoilerPriority.Enabled = True
                lblChiller.Enabled = True
                lblPotableWater.Enabled = True
                lblCapacity.Enabled = True
                lblModel.Enabled = True
                lblAirCycle.Enabled = True
                lblHumSpd.Enabled = True
                lblAux.Enabled = True
                lblRevValve.Enabled = True
            Else
                tempText = tempText
            End If

            'version 
            lblVersionNumber.Text = window.getVersionNumber()  'get main board version number
            ' The About box shows the same version text as the main form.
            About.lblFirmware.Text = lblVersionNumber.Text    'setting the version number in the about box
        Catch ex As Exception
            tempText = tempText
        End Try

        Try
            ' causeOfError survives only when the whole pass ends with result exactly 2. A pass
            ' ending in 4, 3, 6 or any other value resets it to 255, even if a cause was recorded
            ' earlier in the pass.
            If Not result = 2 Then
                causeOfError = 255  'no communication error
            End If

            ' Bit 1 outranks bit 2, so a pass ending in 3 calls everythingNo rather than
            ' everythingWait. Only a pass with no flag at all calls everythingDefault.
            If result = 0 Then
                everythingDefault()
                timeOut = 255
            ElseIf (result And 1) = 1 Then  'if there were no change in focus then place the error into the object and do not do anything 
                everythingNo()
            ElseIf (result And 2) = 2 Then
                everythingWait()
                ' timeOut is set to 0 only from the idle value 255. Consecutive bit-2 passes
                ' therefore keep the value already reached instead of restarting it on every poll.
                ' A pass with only bit 4 puts it back to 255.
                If timeOut = 255 Then
                    timeOut = 0
                End If
            Else
                everythingWait()
                timeOut = 255   'it broke on something that it should do this before
            End If

            If (result And 4) = 4 Then
                result = result
            End If

            tempText = nudSquareFeet.Text
        Catch ex As Exception
            master = master
        End Try

    End Sub

#End Region

End Class
