''' <summary>
''' Watch owns one private Dashboard and forwards every call to it, adding text checks, message
''' layout and screen colours.
''' </summary>
Public Class Watch

    ''' <summary>
    ''' The single Dashboard behind every public method. Watch keeps no other live state, so all
    ''' requested and stored values, the receive data and the transmit frame are held here and
    ''' persist from call to call.
    ''' </summary>
    Private telemetry As New Dashboard
    Private gray As System.Drawing.Color

    ''' <summary>
    ''' Puts the Dashboard back into a start-up state: zero speeds for both banks, zeroed numeric
    ''' settings, and the fixed values below. Some of these are read specially elsewhere; for
    ''' example, getSwitches returns False while the switch word reads 65535. setFourHour runs last,
    ''' after every field is reset.
    ''' </summary>
    Public Sub clear()

        ' Two banks (index 0 and 1) of six motors each. This is the same 2-by-6 grid that getTxCRC
        ' packs into message bytes 5 to 28, and both the requested and stored speeds are zeroed.
        For motor As Byte = 0 To 5
            Call telemetry.setRequestedSpeed(0, motor, 0)
            Call telemetry.setRequestedSpeed(1, motor, 0)
            Call telemetry.setStoredSpeed(0, motor, 0)
            Call telemetry.setStoredSpeed(1, motor, 0)
        Next

        Call telemetry.setManual(65535)
        Call telemetry.setRequestedSquareFeet(0)
        Call telemetry.setStoredSquareFeet(0)
        Call telemetry.setStoredConfiguration(192)
        Call telemetry.setRequestedConfiguration(12)
        Call telemetry.setStoredPerformance(160)
        Call telemetry.setRequestedPerformance(10)
        Call telemetry.setStoredEAC(255)
        ' The requested EAC is seeded with CheckState.Indeterminate. getRequestedEAC uses this
        ' same CheckState value to decide that a control has not yet been filled from the machine.
        Call telemetry.setRequestedEAC(CheckState.Indeterminate)
        Call telemetry.setStoredASHRAE(255)
        Call telemetry.setRequestedASHRAE(2)
        Call telemetry.setStoredBedroom(0)
        Call telemetry.setRequestedBedroom(0)
        Call telemetry.setRequestedOccupants(0)
        Call telemetry.setEACrelay(255)
        Call telemetry.setStoredOccupants(0)
        Call telemetry.setRequestedMenusOpen(0)
        Call telemetry.setDCbus(0)
        Call telemetry.setMinimumAirflow(0)
        Call telemetry.setRequestedPercent(0)
        Call telemetry.setStoredPercent(0)
        Call telemetry.setBlowerFlowRate(0)
        Call telemetry.setRequestedNeededAirflow(0)
        Call telemetry.setStoredNeededAirflow(0)
        ' A switch word of 65535 makes getSwitches return False without touching any label or
        ' panel, as long as Dashboard reports back the value stored here.
        Call telemetry.setSwitches(65535)
        Call telemetry.setRequestedPeriod(0)
        Call telemetry.setStoredPeriod(0)
        Call telemetry.setStoredDuration(0)
        Call telemetry.setRequestedDuration(0)
        Call telemetry.setVersionNumber(0)
        Call telemetry.setRequestedTestFlow(0)
        Call telemetry.setRequestedTestPressure(0)
        Call telemetry.setControlStatus(65535)

        ' Called only after every field above is reset, so whatever setFourHour derives is built
        ' from the cleared values.
        Call telemetry.setFourHour()
    End Sub

    ''' <summary>
    ''' Fills the outgoing frame in place, then swaps in the array Dashboard returns. Byte 2 holds
    ''' error 0, byte 3 the constant 28, byte 4 the manual word, and bytes 5 to 28 the twelve
    ''' requested speeds. Bytes 0 and 1 keep the caller's contents. Arrays whose length is not 31
    ''' also get settings in bytes 29 to 40, so such arrays need at least 41 elements.
    ''' </summary>
    Public Sub getTxCRC(ByRef message() As Byte)

        ' Each store into message narrows a value to Byte, so it must lie in 0 to 255. With Visual
        ' Basic's default integer overflow checks, a larger value such as a 16-bit manual word
        ' raises OverflowException.
        message(2) = telemetry.getError(0)
        message(3) = 28
        message(4) = telemetry.getManual
        Dim tempUshort As UShort
        Dim tempBoolean As Boolean
        ' Each speed takes two bytes, high byte first, at index1*12 + index2*2 + 5. Example: bank
        ' 1, motor 3 gives 12 + 6 + 5 = 23, so a speed of 1500 is written as 5 (1500 \ 256) at
        ' byte 23 and 220 (1500 Mod 256) at byte 24. Bank 0 motor 0 starts at byte 5, and bank 1
        ' motor 5 ends at byte 28.
        For index1 As Byte = 0 To 1
            For index2 As Byte = 0 To 5
                tempBoolean = telemetry.getRequestedSpeed(index1, index2, tempUshort)
                ' When Dashboard reports no valid requested speed for a slot, both bytes are
                ' written as 0 instead of the value tempUshort still holds from the previous slot.
                Select Case tempBoolean
                    Case True
                        message(index1 * 12 + index2 * 2 + 5) = tempUshort \ 256
                        message(index1 * 12 + index2 * 2 + 6) = tempUshort Mod 256
                    Case Else
                        message(index1 * 12 + index2 * 2 + 5) = 0
                        message(index1 * 12 + index2 * 2 + 6) = 0
                End Select
            Next
        Next

        ' A 31-byte frame carries only the header and speed block. Its bytes 29 and 30 keep
        ' whatever the caller put there.
        If message.Length = 31 Then
            tempUshort = tempUshort
        Else
            ' From here on, single-byte fields (percent, menus open, occupants, period, duration,
            ' test flow and test pressure) must each fit 0 to 255.
            tempUshort = telemetry.getRequestedPercent
            message(29) = tempUshort
            ' Blower flow rate and square feet take two bytes each, high byte first; for example,
            ' 900 becomes 3 and 132.
            tempUshort = telemetry.getBlowerFlowRate
            If tempUshort > 160 Then
                tempUshort = tempUshort
            End If
            message(30) = tempUshort \ 256
            message(31) = tempUshort Mod 256
            tempUshort = telemetry.getRequestedMenusOpen
            message(32) = tempUshort
            tempUshort = telemetry.getRequestedSquarefeet
            message(33) = tempUshort \ 256
            message(34) = tempUshort Mod 256
            ' getRequestedOccupants hands its value back through the ByRef argument rather than as
            ' a function result.
            Call telemetry.getRequestedOccupants(tempUshort)
            message(35) = tempUshort
            tempUshort = telemetry.getRequestedPeriod
            message(36) = tempUshort
            tempUshort = telemetry.getRequestedDuration
            message(37) = tempUshort

            'set config
            message(38) = telemetry.getRequestedBedroom

            ' Byte 38 is a combined flag byte. It starts as the requested bedroom value, and the
            ' requested EAC and ASHRAE values are ORed into it, so all three must sit in distinct
            ' bits to stay readable. A requested EAC of 255 forces the whole byte to 0 instead,
            ' dropping the bedroom bits too.
            Call telemetry.getRequestedEAC(tempUshort)
            Select Case tempUshort
                Case 255
                    message(38) = 0
                Case Else
                    If tempUshort > 0 Then
                        tempUshort = tempUshort
                    End If
                    message(38) = tempUshort Or message(38)
                    Call telemetry.getRequestedASHRAE(tempUshort)
                    message(38) = tempUshort Or message(38)
            End Select

            tempUshort = telemetry.getRequestedTestFlow
            message(39) = tempUshort
            tempUshort = telemetry.getRequestedTestPressure
            message(40) = tempUshort
        End If

        ' Dashboard receives the filled frame first. The array written back through ByRef is
        ' whatever getTxCRC produces from it, so callers should read message after the call and
        ' not rely on a reference taken earlier.
        Call telemetry.NewTx(message)

        message = telemetry.getTxCRC

    End Sub

    ''' <summary>
    ''' Builds a second frame form: byte 2 set to 2, and the actual airflow in bytes 29 and 30, high
    ''' byte first (700 gives 2 and 188). Every other byte stays as the caller supplied it, so the
    ''' array needs at least 31 elements. The array then passes through the same NewTx and getTxCRC
    ''' step as in getTxCRC.
    ''' </summary>
    Public Sub getTxCRC1(ByRef message() As Byte)

        message(2) = 2
        Dim tempUshort As UShort
        tempUshort = telemetry.getActualAirflow()
        message(29) = tempUshort \ 256
        message(30) = tempUshort Mod 256

        Call telemetry.NewTx(message)

        message = telemetry.getTxCRC

    End Sub

    ''' <summary>
    ''' Hands received bytes to Dashboard starting at offset, then asks Dashboard for its
    ''' receive-check result. The two steps sit in separate Try blocks, so a failing NewRx still
    ''' lets getRxCRC run. A failing getRxCRC returns 0, the default of returnValue, while 255 and
    ''' every other result pass through unchanged.
    ''' </summary>
    Public Function getRxCRC(ByVal message() As Byte, ByRef offset As UShort)
        Dim returnValue As Byte
        Try
            ' offset is passed by reference, so Dashboard can move the caller's read position.
            Call telemetry.NewRx(message, offset)
        Catch ex As Exception
            returnValue = returnValue
        End Try

        Try

            returnValue = telemetry.getRxCRC()

            If returnValue = 255 Then
                returnValue = 255
                If message.Length > 10 Then
                    returnValue = returnValue
                End If
            End If

        Catch ex As Exception
            returnValue = returnValue
        End Try

        Return returnValue

    End Function

    ''' <summary>
    ''' Only forwards; firstTime is passed by reference so Dashboard can update the caller's flag.
    ''' </summary>
    Public Function rx1(ByVal result As Byte, ByRef firstTime As Boolean)

        Return telemetry.rx1(result, firstTime)

    End Function

    Public Sub rx2()

        Call telemetry.rx2()

    End Sub

    ''' <summary>
    ''' Packs eleven switches into the 16-bit manual word that getTxCRC later sends in byte 4. Bit 0
    ''' is eac, and bits 2 to 7 are e, w2, w1, y2, y1 and g. Bit 1 and the high byte depend on
    ''' aircycle and ASHRAE together.
    ''' </summary>
    Public Sub setManual(ByVal g As Boolean, ByVal y1 As Boolean, ByVal y2 As Boolean, ByVal w1 As Boolean, ByVal w2 As Boolean, ByVal e As Boolean, ByVal ASHRAE As Boolean, ByVal aircycle As Boolean, ByVal eac As Boolean, ByVal comfort As Boolean, ByVal saver As Boolean)

        Dim manual As UShort

        ' Convert.ToByte(True) is 1, so each flag adds either 0 or its bit weight.
        manual = Convert.ToByte(eac)

        ' Three cases. ASHRAE without aircycle sets bit 1; neither of them sets the whole high
        ' byte (&HFF00); with aircycle on, nothing is added whatever ASHRAE is. Example: eac, g
        ' and y1 on with ASHRAE and no aircycle gives 1 + 2 + 64 + 128 = 195, while g alone with
        ' neither gives &HFF80.
        If Not aircycle And ASHRAE Then
            manual += 2
        ElseIf Not aircycle And Not ASHRAE Then
            manual += &HFF00
        Else
            manual = manual
        End If

        manual += Convert.ToByte(e) * 4
        manual += Convert.ToByte(w2) * 8
        manual += Convert.ToByte(w1) * 16
        manual += Convert.ToByte(y2) * 32
        manual += Convert.ToByte(y1) * 64
        manual += Convert.ToByte(g) * 128

        If (manual And &HFC) <> 0 Then
            manual = manual
        ElseIf (manual And &H3) <> 0 Then

            If manual > 255 Then
                manual = manual
            Else
                manual = manual
            End If
        End If

        telemetry.setManual(manual)

    End Sub

    ''' <summary>
    ''' Forwards the index unchanged, so indexes above 2 reach Dashboard as given. The entry methods
    ''' below read index 0 and test its bit 0 to decide whether to reload from Dashboard.
    ''' </summary>
    Public Function getError(ByVal value As Byte)

        If value > 2 Then
            value = value
        End If

        Return telemetry.getError(value)

    End Function


    ''' <summary>
    ''' Dashboard fills all three ByRef outputs.
    ''' </summary>
    Public Sub getModel(ByRef tempModel As UShort, ByRef tempAux As Byte, ByRef tempCapacity As Byte)

        telemetry.getModel(tempModel, tempAux, tempCapacity)

    End Sub

    Public Function setModel(ByVal tempModel As Byte, ByVal tempAux As Byte)

        Return telemetry.setModel(tempModel, tempAux)

    End Function

    ''' <summary>
    ''' Asks Dashboard for the stored speed of all six motors in both banks and discards the
    ''' results; any effect happens inside Dashboard.
    ''' </summary>
    Public Sub getStoredSpeed()

        'E1 to Rx12

        For motor As Byte = 0 To 5
            Call telemetry.getStoredSpeed(0, motor)
            Call telemetry.getStoredSpeed(1, motor)
        Next

    End Sub


    '*******************************************************************************************************************************************************************************************************
    'returns a version of 255 if one of the following conditions is met:
    '1) the focus is not attached to the control and the value entered is not valid.  Text is returned to what it was before change
    'returns a version of 0 if one of the following conditions is met:
    '1) an outgoing message must be sent.  The message is formatted with the new value
    '2)the focus is lost and the value entered is valid.  Text is formatted as a valid speed
    '3) the focus is not attached to the control and the value entered with the carrigage return is valid.  Text is formated as a valid speed
    'returns a version of 1 if one of the following conditions is met:
    '1) rx1 is returning a value that was previously NOT reported.
    'returns a version of 2 if one of the following conditions is met:
    '1) the focus is attached to the current control and text has been entered that may not be a valid speed
    '*******************************************************************************************************************************************************************************************************
    Public Function getRequestedSpeed(ByVal index1 As Byte, ByVal index2 As Byte, ByRef value As String, ByRef focused As Byte, ByVal target As Byte)

        Dim tempByte As Byte
        Dim hasChanged(1) As Boolean

        ' The form passes the id of the control that just lost focus in focused, and this
        ' control's id in target. A match commits the text and resets focused to 0, so the commit
        ' runs once. Otherwise the text is reloaded from Dashboard (when error bit 0 is set, or
        ' when the text is empty, "-" or a lone "."), or it is committed if it is at least the
        ' bank minimum.
        Try
            If focused = target Then
                focused = 0
                If value <> "" Then
                    Try
                        tempByte = telemetry.setRequestedSpeed(index1, index2, value)
                    Catch ex As Exception
                        tempByte = tempByte
                    End Try
                Else
                    value = value
                End If
            Else 'request RX 1, get requestedSpeed, compare, return either 0,1,2

                ' Error 0 bit 0 set: the box is overwritten from Dashboard and 0 is returned,
                ' discarding whatever was typed.
                If (telemetry.getError(0) And 1) = 1 Then
                    hasChanged(1) = telemetry.getRequestedSpeed(index1, index2, value)
                    tempByte = 0
                Else

                    ' Partial input that cannot yet be a number returns 2 after reloading, with a
                    ' reloaded "0" shown as empty. Or evaluates every operand, so a Nothing value
                    ' throws at Contains and the outer Catch returns 0.
                    If value = "" Or value.Contains("-") Or (value.Contains(".") And value.Length = 1) Then
                        Try
                            hasChanged(1) = telemetry.getRequestedSpeed(index1, index2, value)
                            If value = "0" Then
                                value = ""
                            End If
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try
                        tempByte = 2
                    Else

                        Try
                            ' The text is compared with the bank minimum as a number. Below the
                            ' minimum the method returns 0 without storing anything, and text that
                            ' cannot be read as a number throws into the Catch, also leaving 0.
                            If value < telemetry.getMinSpeed(index1) Then
                                Return tempByte
                            End If
                            tempByte = telemetry.setRequestedSpeed(index1, index2, value)

                        Catch ex As Exception
                            tempByte = tempByte
                        End Try
                    End If
                End If
            End If
        Catch ex As Exception
            value = value
        End Try

        Return tempByte

    End Function

    ''' <summary>
    ''' Programmatic counterpart of getRequestedSpeed. Values below the bank minimum return False.
    ''' Others are rounded with Math.Round's default banker's rounding before storing, so 1500.5
    ''' becomes 1500 and 1501.5 becomes 1502. Any exception returns False.
    ''' </summary>
    Public Function setRequestedSpeed(ByVal index1 As Byte, ByVal index2 As Byte, ByVal value As Double)

        Dim success As Boolean

        Try
            If value < telemetry.getMinSpeed(index1) Then
                Return False
            Else
                success = telemetry.setRequestedSpeed(index1, index2, Math.Round(value))
            End If
        Catch ex As Exception
            success = success
        End Try

        Return success

    End Function


    ''' <summary>
    ''' Both speed-setting paths check against this per-bank minimum; the maximum is only forwarded
    ''' to the caller.
    ''' </summary>
    Public Function getMinSpeed(ByVal index As Byte)

        Return telemetry.getMinSpeed(index)

    End Function

    Public Function getMaxSpeed(ByVal index As Byte)

        Return telemetry.getMaxSpeed(index)

    End Function

    ''' <summary>
    ''' The same airflow value that getTxCRC1 writes into bytes 29 and 30.
    ''' </summary>
    Public Function getActualAirflow()

        Return telemetry.getActualAirflow()

    End Function

    Public Function getActualSpeed()

        Return telemetry.getActualSpeed()

    End Function

    ''' <summary>
    ''' Paints status controls from Dashboard's switch word and model data. A word of 65535 returns
    ''' False and leaves every control as it was; otherwise each bit is checked on its own and True
    ''' is returned. Colours are Yellow for a set bit and Transparent for a clear one, with Red,
    ''' Black and the near-yellow FromArgb(254, 254, 0) marking particular switch and model
    ''' combinations.
    ''' </summary>
    Public Function getSwitches(ByRef hiStatic As Label, ByRef defrost As Label, ByRef chiller As Panel, ByRef capacity As Panel, ByRef aux As Panel, ByRef boilerPriority As Panel, ByRef airCycle As Panel, ByRef potableWater As Panel, ByRef humSpd As Panel, ByRef revValve As Panel, ByRef model As Panel)

        Dim dipswitches As UShort = telemetry.getSwitches
        Dim tempModel As UShort
        Dim tempAux As Byte
        Dim tempCapacity As Byte
        Dim versionNumber As Byte = telemetry.getVersionNumber

        telemetry.getModel(tempModel, tempAux, tempCapacity)
        Dim tempColor As Color

        If tempModel = 65535 Then
            tempModel = tempModel
        End If

        If dipswitches = 65535 Then

            Return False

        End If

        ' High static (&H800) is tested first, so when both &H800 and &H8000 are set, only the
        ' high-static warning shows.
        If (dipswitches And &H800) <> 0 Then
            hiStatic.Text = "Warning: High Static Pressure" & vbNewLine & "Check for blocked or closed ducts"
            hiStatic.Visible = True
        ElseIf (dipswitches And &H8000) <> 0 Then
            hiStatic.Text = "Warning: Low Static Pressure" & vbNewLine & "Check for disconnected ducts, too many ducts"
            hiStatic.Visible = True
        Else
            hiStatic.Visible = False
        End If

        If (dipswitches And &H200) <> 0 Then
            defrost.Text = "Defrost"
        Else
            defrost.Text = ""
        End If

        'chiller control
        If (dipswitches And &H100) <> 0 Then
            chiller.BackColor = Color.Yellow
        Else
            chiller.BackColor = Color.Transparent
        End If

        'capacity control
        If (dipswitches And &H80) <> 0 Then
            If tempCapacity = 0 Then
                capacity.BackColor = Color.Red
            Else
                capacity.BackColor = Color.Yellow
            End If
        Else
            If tempCapacity = 1 Then
                ' FromArgb(254, 254, 0) looks yellow but is not equal to Color.Yellow (255, 255,
                ' 0), so it stays distinct from the plain set state when colours are compared.
                capacity.BackColor = Color.FromArgb(254, 254, 0)
            Else
                capacity.BackColor = Color.Transparent
            End If
        End If

        'Aux control
        If (dipswitches And &H40) <> 0 Then
            If tempAux = 0 Then
                If (tempModel And &H102) = &H2 Then
                    aux.BackColor = Color.Red
                ElseIf (tempModel And &H102) = &H0 Then
                    aux.BackColor = Color.Yellow
                Else
                    aux.BackColor = Color.Transparent
                End If
            Else
                aux.BackColor = Color.Yellow
            End If
        Else
            If tempAux = 1 Then
                If (tempModel And &H102) = &H2 Then
                    aux.BackColor = Color.FromArgb(254, 254, 0)
                ElseIf (tempModel And &H102) = &H0 Then
                    aux.BackColor = Color.Transparent
                Else
                    aux.BackColor = Color.Black
                End If
            Else
                aux.BackColor = Color.Transparent
            End If
        End If

        'boiler priority
        If (dipswitches And &H20) <> 0 Then
            boilerPriority.BackColor = Color.Yellow
        Else
            boilerPriority.BackColor = Color.Transparent
        End If

        'Aircyle
        If (dipswitches And &H10) <> 0 Then
            airCycle.BackColor = Color.Yellow
        Else
            airCycle.BackColor = Color.Transparent
        End If

        'Potable water
        If (dipswitches And &H8) <> 0 Then
            potableWater.BackColor = Color.Yellow
        Else
            potableWater.BackColor = Color.Transparent
        End If

        'Hum Spd
        If (dipswitches And &H4) <> 0 Then
            humSpd.BackColor = Color.Yellow
        Else
            humSpd.BackColor = Color.Transparent
        End If

        'rev valve
        If (dipswitches And &H2) <> 0 Then
            revValve.BackColor = Color.Yellow
        Else
            revValve.BackColor = Color.Transparent
        End If

        'model
        If (dipswitches And &H1) <> 0 Then
            If (tempModel And &H101) = 0 Then
                model.BackColor = Color.FromArgb(254, 254, 0)
            ElseIf (tempModel And &H101) = 1 Then
                model.BackColor = Color.Transparent
            Else
                model.BackColor = Color.Transparent
            End If
        Else
            If (tempModel And &H101) = 1 Then
                model.BackColor = Color.Red
            ElseIf (tempModel And &H101) = 0 Then
                model.BackColor = Color.Yellow
            Else
                model.BackColor = Color.Transparent
            End If
        End If

        Return True
    End Function
    ''' <summary>
    ''' Turns Dashboard's version number into display text. 0 reads as "2.0" and any other number n
    ''' as "3." followed by n, so 4 gives "3.4" and 12 gives "3.12". The comparison with 0 converts
    ''' the string back to a number.
    ''' </summary>
    Public Function getVersionNumber()

        Dim tempString As String = telemetry.getVersionNumber()
        If tempString = 0 Then
            tempString = "2.0"
        Else
            tempString = "3." + tempString
        End If
        Return tempString

    End Function

    Public Sub getStoredConfiguration()

        Call telemetry.getStoredConfiguration

    End Sub
    ''' <summary>
    ''' Drives a two-option control pair. value0 alone requests configuration 0, value1 alone
    ''' requests 4, and both or neither requests nothing. When Dashboard answers 1, the pair is
    ''' reset from the requested configuration it reports: 0 or &amp;HC0 selects value0, &amp;H40
    ''' selects value1, anything else clears both, and 2 is returned.
    ''' </summary>
    Public Function getRequestedConfiguration(ByRef value0 As Boolean, ByRef value1 As Boolean, ByRef focused As Byte, ByVal target As Byte)

        Dim tempByte As Byte
        Dim tempByte1 As Byte


        'check to see if control had focus taken away (lost focus)
        If focused = target Then
            focused = 0
        End If

        If value0 And Not value1 Then
            tempByte = 0
            tempByte1 = telemetry.setRequestedConfiguration(0)
        ElseIf Not value0 And value1 Then
            tempByte = 2
            'request idle
            tempByte1 = telemetry.setRequestedConfiguration(4)
        End If
        ' Any answer other than 1, including the 0 left when nothing was requested, skips the
        ' readback and is returned as it is.
        If tempByte1 = 1 Then

            telemetry.getRequestedConfiguration(tempByte)

            If tempByte = 0 Then
                'set text
                value0 = True
                value1 = False
                tempByte1 = 2
            ElseIf tempByte = &H40 Then
                'set text
                value0 = False
                value1 = True
                tempByte1 = 2
            ElseIf tempByte = &HC0 Then
                'set text
                value0 = True
                value1 = False
                tempByte1 = 2
            Else
                value0 = False
                value1 = False
                tempByte1 = 2
            End If

        End If

        ' This tail is shared by the settings methods. While getLengthNow is below 50, And &HF9
        ' clears bits 1 and 2 of the return code: 2 and 6 become 0, 3 becomes 1, and 1 and 8 pass
        ' through unchanged.
        If telemetry.getLengthNow < 50 Then
            tempByte1 = tempByte1 And &HF9
        Else
            tempByte1 = tempByte1
        End If

        Return tempByte1

    End Function


    Public Sub getStoredPerformance()

        Call telemetry.getStoredPerformance

    End Sub
    ''' <summary>
    ''' Same pattern as getRequestedConfiguration, requesting 0 or 2. The difference is that
    ''' both-or-neither sets tempByte1 to 1, which forces a readback. On readback, 0 selects value0,
    ''' &amp;H20 selects value1, and anything else clears both.
    ''' </summary>
    Public Function getRequestedPerformance(ByRef value0 As Boolean, ByRef value1 As Boolean, ByRef focused As Byte, ByVal target As Byte)

        Dim tempByte As Byte = &HA
        Dim tempByte1 As Byte

        'check to see if control had focus taken away (lost focus)
        If focused = target Then
            focused = 0
        End If

        If value0 And Not value1 Then

            tempByte = 0
            tempByte1 = telemetry.setRequestedPerformance(tempByte)

        ElseIf Not value0 And value1 Then

            tempByte = 2
            tempByte1 = telemetry.setRequestedPerformance(tempByte)

        Else : tempByte1 = 1

        End If

        If tempByte1 = 1 Then

            telemetry.getRequestedPerformance(tempByte)

            If tempByte = 0 Then
                'set text
                value0 = True
                value1 = False
                tempByte1 = 2
            ElseIf tempByte = &H20 Then
                'set text
                value0 = False
                value1 = True
                tempByte1 = 2
            Else

                value0 = False
                value1 = False
                tempByte1 = 2
            End If

        End If
        If telemetry.getLengthNow < 50 Then
            tempByte1 = tempByte1 And &HF9
        Else
            tempByte1 = tempByte1
        End If

        Return tempByte1


    End Function


    Public Sub getStoredEAC()

        Call telemetry.getStoredEAC

    End Sub
    ''' <summary>
    ''' A state of Indeterminate marks a control not yet filled. The requested EAC is read and
    ''' mapped (0 to Unchecked, 64 to Checked, 255 stays Indeterminate with value True, anything
    ''' else to Checked), value is set to match, and 2 is returned before masking.
    ''' </summary>
    Public Function getRequestedEAC(ByRef state As CheckState, ByRef value As Boolean, ByRef focused As Byte, ByVal target As Byte)

        Dim tempByte As Byte
        Dim tempByte1 As Byte

        'check to see if control had focus taken away (lost focus)
        If focused = target Then
            focused = 0
        End If

        'If first time then tell the control the machine status
        If state = CheckState.Indeterminate Then

            telemetry.getRequestedEAC(tempByte)

            If tempByte = 0 Then
                'set text
                state = CheckState.Unchecked
                value = False
            ElseIf tempByte = 64 Then
                'set text
                state = CheckState.Checked
                value = True
            ElseIf tempByte = 255 Then
                'set text
                state = CheckState.Indeterminate
                value = True
            Else
                state = CheckState.Checked
                value = True

            End If
            tempByte = 2

        Else
            ' A definite Checked or Unchecked state is sent as is, and Dashboard's answer becomes
            ' the return code.
            tempByte = telemetry.setRequestedEAC(state)

        End If

        If telemetry.getLengthNow < 50 Then
            tempByte = tempByte And &HF9
        Else
            tempByte = tempByte
        End If

        Return tempByte

    End Function

    Public Sub getStoredASHRAE()

        Call telemetry.getStoredASHRAE

    End Sub
    ''' <summary>
    ''' value0 alone requests 0 and value1 alone requests 1, returning Dashboard's answer. Only
    ''' both-or-neither reads the requested ASHRAE back (0 selects value0, &amp;H80 selects value1,
    ''' anything else clears both) and returns 2.
    ''' </summary>
    Public Function getRequestedASHRAE(ByRef value0 As Boolean, ByRef value1 As Boolean, ByRef focused As Byte, ByVal target As Byte)

        Dim tempByte As Byte
        Dim tempByte1 As Byte

        'check to see if control had focus taken away (lost focus)
        If focused = target Then
            focused = 0
        End If

        If value0 And Not value1 Then

            tempByte = telemetry.setRequestedASHRAE(0)

        ElseIf Not value0 And value1 Then

            tempByte = telemetry.setRequestedASHRAE(1)

        Else

            telemetry.getRequestedASHRAE(tempByte1)

            If tempByte1 = 0 Then
                'set text
                value0 = True
                value1 = False
                tempByte = 2
            ElseIf tempByte1 = &H80 Then
                'set text
                value0 = False
                value1 = True
                tempByte = 2
            Else
                value0 = False
                value1 = False
                tempByte = 2
            End If

        End If

        If telemetry.getLengthNow < 50 Then
            tempByte = tempByte And &HF9
        Else
            tempByte = tempByte
        End If


        Return tempByte

    End Function

    Public Sub getStoredBedroom()

        Call telemetry.getStoredBedroom

    End Sub
    ''' <summary>
    ''' Bedroom entry, which also drives minimum airflow and the blower flow rate. On lost focus,
    ''' non-empty text is committed, minimum airflow is recalculated into result, and the blower is
    ''' set to the larger of minimum and needed airflow. setBlowerFlowRate's answer is stored in
    ''' exceedsCapacity, and failures fall back to Dashboard's calculated bedroom text.
    ''' </summary>
    Public Function getRequestedBedroom(ByRef value As String, ByRef result As String, ByRef focused As Byte, ByVal target As Byte, ByRef exceedsCapacity As String)

        Dim tempByte As Byte
        Dim tempString As String

        Try


            'check to see if control had focus taken away (lost focus)
            If focused = target Then
                focused = 0
                If value <> "" Then
                    Try
                        tempByte = telemetry.setRequestedBedroom(value)
                    Catch ex As Exception
                        value = telemetry.calculateBedroom
                    End Try
                    'determine occupants and min air based on occupation
                    Try
                        tempByte = telemetry.calculateMinimumAirflowFromBedroom(value, result)
                    Catch ex As Exception
                        value = telemetry.calculateBedroom
                    End Try

                    Try
                        'determine if Q3 needs to be turned on
                        tempString = telemetry.getMinimumAirflow
                        ' The string is compared with the needed airflow as a number through late
                        ' binding, and equal values take the first branch. Example: a minimum of
                        ' 900 against a needed 750 sets the blower to 900, while a minimum of 600
                        ' sets it to 750.
                        If tempString >= telemetry.getRequestedNeededAirflow Then
                            'set to 0
                            exceedsCapacity = telemetry.setBlowerFlowRate(tempString)
                        Else
                            'set to needed
                            exceedsCapacity = telemetry.setBlowerFlowRate(telemetry.getRequestedNeededAirflow)
                        End If
                    Catch ex As Exception
                        tempByte = tempByte
                    End Try

                Else
                    value = value
                End If
            Else 'request RX 1, get requestedSpeed, compare, return either 0,1,2

                ' Error bit 0 set: the bedroom text is reloaded from the requested value, with 0
                ' shown as empty, and 0 is returned.
                If (telemetry.getError(0) And 1) = 1 Then
                    value = telemetry.getRequestedBedroom
                    If value = "0" Then
                        value = ""
                    End If
                    tempByte = 0
                Else

                    ' Unusable text: result is cut at its decimal point, so "812.6" becomes "812"
                    ' (truncating, not rounding). The blower is then rechecked through
                    ' IsNeededMoreThanMinimum, and the box is refilled from
                    ' calculateBedroomWithoutPercent, blank when that gives "0".
                    If value = "" Or value.Contains("-") Or (value.Contains(".") And value.Length = 1) Then
                        Try
                            If Not result.IndexOf(".") = -1 Then
                                result = result.Substring(0, result.IndexOf("."))
                            End If
                            exceedsCapacity = IsNeededMoreThanMinimum(result)
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try

                        Try
                            value = telemetry.calculateBedroom
                            value = telemetry.calculateBedroomWithoutPercent

                            If value = "0" Then
                                value = ""
                            Else
                                value = value
                            End If
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try


                        tempByte = 2
                    Else
                        ' Committed text recalculates result; result is then truncated and
                        ' IsNeededMoreThanMinimum runs, here without updating exceedsCapacity. The
                        ' second Try repeats the truncation and check, so they still run if the
                        ' commit or the recalculation threw.
                        Try
                            tempByte = telemetry.setRequestedBedroom(value)
                            tempByte = telemetry.calculateMinimumAirflowFromBedroom(value, result)
                            If Not result.IndexOf(".") = -1 Then
                                result = result.Substring(0, result.IndexOf("."))
                            End If
                            IsNeededMoreThanMinimum(result)
                        Catch ex As Exception
                            value = telemetry.calculateBedroom
                        End Try

                        Try
                            If Not result.IndexOf(".") = -1 Then
                                result = result.Substring(0, result.IndexOf("."))
                            End If
                            IsNeededMoreThanMinimum(result)
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try
                    End If
                End If
            End If

            If telemetry.getLengthNow < 50 Then
                tempByte = tempByte And &HF9
            Else
                tempByte = tempByte
            End If

        Catch ex As Exception
            value = value
        End Try

        Return tempByte

    End Function

    Public Sub getEACrelay()

        Call telemetry.getEACrelay

    End Sub
    Public Sub getStoredOccupants()

        Call telemetry.getStoredOccupants

    End Sub
    ''' <summary>
    ''' Occupants entry, shaped like getRequestedBedroom. The difference is that the lost-focus
    ''' blower update runs only when the requested percent is above 0 and result is non-empty.
    ''' </summary>
    Public Function getRequestedOccupants(ByRef value As String, ByRef result As String, ByRef focused As Byte, ByVal target As Byte, ByRef exceedsCapacity As String)

        Dim tempByte As Byte
        Dim EAC As Byte
        Dim blowerFlowRate As String

        Try


            'check to see if control had focus taken away (lost focus)
            If focused = target Then
                focused = 0
                If value <> "" Then
                    Try
                        'get occupancy from given number of occupants
                        tempByte = telemetry.setRequestedOccupants(value)
                    Catch ex As Exception
                        value = telemetry.calculateOccupants
                    End Try
                    'determine occupants and min air based on occupation
                    Try
                        tempByte = telemetry.calculateMinimumAirflowFromOccupants(value, result)
                    Catch ex As Exception
                        value = telemetry.calculateOccupants
                    End Try

                    Try
                        'determine if Q3 needs to be turned on
                        EAC = telemetry.getRequestedPercent
                        ' Percent is read into a Byte, so a requested percent above 255 throws
                        ' here and the blower update is skipped.
                        If EAC > 0 And result <> "" Then
                            blowerFlowRate = telemetry.getMinimumAirflow
                            If blowerFlowRate >= telemetry.getRequestedNeededAirflow Then
                                'set to 0
                                exceedsCapacity = telemetry.setBlowerFlowRate(blowerFlowRate)
                            Else
                                'set to needed
                                exceedsCapacity = telemetry.setBlowerFlowRate(telemetry.getRequestedNeededAirflow)
                            End If
                        End If
                    Catch ex As Exception
                        tempByte = tempByte
                    End Try

                Else
                    value = value
                End If
            Else 'request RX 1, get requestedSpeed, compare, return either 0,1,2

                If (telemetry.getError(0) And 1) = 1 Then
                    ' Dashboard fills value through the argument, the same way getTxCRC reads
                    ' occupants.
                    telemetry.getRequestedOccupants(value)
                    If value = "0" Then
                        value = ""
                    End If
                    tempByte = 0
                Else

                    If value = "" Or value.Contains("-") Or (value.Contains(".") And value.Length = 1) Then

                        Try
                            'determine if needed airflow is above minimum airflow.  If so then change blower flow rate.  does not turn on EAC
                            exceedsCapacity = IsNeededMoreThanMinimum(result)
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try

                        Try
                            value = telemetry.calculateOccupants
                            value = telemetry.calculateOccupantsWithoutPercent
                            If value = "0" Then
                                value = ""
                            Else
                                value = value
                            End If
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try


                        tempByte = 2
                    Else
                        Try
                            'set the requested value knowing that it is not empty, the minus sing, or a decimal point - decimal point in the first position before floating point is represented so it is allowed
                            tempByte = telemetry.setRequestedOccupants(value)

                            ' This first IsNeededMoreThanMinimum call works on result as it stood
                            ' before the recalculation on the next line. The second Try repeats
                            ' the check on the freshly calculated and truncated result.
                            If Not result.IndexOf(".") = -1 Then
                                result = result.Substring(0, result.IndexOf("."))
                            End If
                            IsNeededMoreThanMinimum(result)
                            tempByte = telemetry.calculateMinimumAirflowFromOccupants(value, result)

                        Catch ex As Exception
                            value = telemetry.calculateOccupantsWithoutPercent
                        End Try

                        Try
                            If Not result.IndexOf(".") = -1 Then
                                result = result.Substring(0, result.IndexOf("."))
                            End If
                            IsNeededMoreThanMinimum(result)
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try
                    End If
                End If
            End If

            If telemetry.getLengthNow < 50 Then
                tempByte = tempByte And &HF9
            Else
                tempByte = tempByte
            End If

        Catch ex As Exception
            value = value
        End Try

        Return tempByte

    End Function
    ''' <summary>
    ''' Rounds with banker's rounding before storing, so 2.5 becomes 2 and 3.5 becomes 4. Any
    ''' exception returns False.
    ''' </summary>
    Public Function setRequestedOccupants(ByVal value As Double)

        Dim success As Boolean

        Try
            success = telemetry.setRequestedOccupants(Math.Round(value))
        Catch ex As Exception
            success = False
        End Try

        Return success

    End Function


    Public Sub getStoredSquareFeet()

        Call telemetry.getStoredSquareFeet

    End Sub
    ''' <summary>
    ''' Square-feet entry. result is passed ByVal, so truncating it changes only the local copy and
    ''' the caller's text stays as it was. On lost focus the value is committed and minimum airflow
    ''' is calculated first with percent, then without; the second result replaces the first in
    ''' tempByte. The blower is then set to the larger of minimum and needed airflow.
    ''' </summary>
    Public Function getRequestedSquareFeet(ByRef value As String, ByVal result As String, ByRef focused As Byte, ByVal target As Byte, ByRef exceedsCapacity As String)

        Dim tempByte As Byte
        Dim blowerFlowRate As String

        Try


            'check to see if control had focus taken away (lost focus)
            If focused = target Then
                focused = 0
                If value <> "" Then
                    Try
                        'get occupancy from given number of SquareFeet
                        tempByte = telemetry.setRequestedSquareFeet(value)
                        'look at stationary point
                        tempByte = telemetry.calculateMinimumAirflowFromSquareFeet(value)
                    Catch ex As Exception
                        value = telemetry.calculateSquareFeet
                    End Try
                    Try
                        'Lookup stationary point, without PV
                        tempByte = telemetry.calculateMinimumAirflowFromSquareFeetWithoutPercent(value)
                    Catch ex As Exception
                        value = telemetry.calculateSquareFeet
                    End Try

                    Try
                        'determine if Q3 needs to be turned on
                        blowerFlowRate = telemetry.getMinimumAirflow
                        If blowerFlowRate >= telemetry.getRequestedNeededAirflow Then
                            'set to 0
                            exceedsCapacity = telemetry.setBlowerFlowRate(blowerFlowRate)
                        Else
                            'set to needed
                            exceedsCapacity = telemetry.setBlowerFlowRate(telemetry.getRequestedNeededAirflow)
                        End If
                    Catch ex As Exception
                        tempByte = tempByte
                    End Try

                Else
                    value = value
                End If
            Else 'request RX 1, get requestedSpeed, compare, return either 0,1,2

                ' Error bit 0 set: the square-feet text is reloaded from the requested value, with
                ' 0 shown as empty, and 0 is returned.
                If (telemetry.getError(0) And 1) = 1 Then
                    value = telemetry.getRequestedSquarefeet
                    If value = "0" Then
                        value = ""
                    End If
                    tempByte = 0
                Else

                    ' For unusable text, the blower check uses the caller's result text, and the
                    ' box is refilled from calculateSquareFeetWithoutPercent.
                    If value = "" Or value.Contains("-") Or (value.Contains(".") And value.Length = 1) Then
                        Try
                            'determine if needed airflow is above minimum airflow.  If so then change blower flow rate.  does not turn on EAC
                            If Not result.IndexOf(".") = -1 Then
                                result = result.Substring(0, result.IndexOf("."))
                            End If
                            exceedsCapacity = IsNeededMoreThanMinimum(result)
                            value = telemetry.calculateSquareFeetWithoutPercent

                            If value = "0" Then
                                value = ""
                            Else
                                value = value
                            End If
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try


                        tempByte = 2
                    Else
                        Try
                            'set the requested value knowing that it is not empty, the minus sing, or a decimal point - decimal point in the first position before floating point is represented so it is allowed
                            tempByte = telemetry.setRequestedSquareFeet(value)
                            'look at stationary point
                            tempByte = telemetry.calculateMinimumAirflowFromSquareFeet(value)


                        Catch ex As Exception
                            value = telemetry.calculateSquareFeet
                        End Try
                        Try
                            'Lookup stationary point, without PV
                            tempByte = telemetry.calculateMinimumAirflowFromSquareFeetWithoutPercent(value)
                        Catch ex As Exception
                            value = telemetry.calculateSquareFeet
                        End Try

                        Try
                            If Not result.IndexOf(".") = -1 Then
                                result = result.Substring(0, result.IndexOf("."))
                            End If
                            IsNeededMoreThanMinimum(result)
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try
                    End If
                End If
            End If

            If telemetry.getLengthNow < 50 Then
                tempByte = tempByte And &HF9
            Else
                tempByte = tempByte
            End If

        Catch ex As Exception
            value = value
        End Try

        Return tempByte

    End Function
    ''' <summary>
    ''' Unlike setRequestedOccupants, the value is passed on without rounding.
    ''' </summary>
    Public Function setRequestedSquareFeet(ByVal value As Double)

        Dim success As Boolean

        Try
            success = telemetry.setRequestedSquareFeet(value)
        Catch ex As Exception
            success = False
        End Try

        Return success

    End Function

    ''' <summary>
    ''' FormatNumber with 0 digits rounds to whole-number text, and the assignment converts that
    ''' text back, so 812.6 comes out as 813. For larger values the text includes the current
    ''' culture's group separator, which the conversion to Double has to accept.
    ''' </summary>
    Public Function getMinimumAirflow()

        Dim temp As Double
        temp = FormatNumber(telemetry.getMinimumAirflow, 0)

        Return temp

    End Function

    ''' <summary>
    ''' Rounds with banker's rounding and stores; a failing store is ignored.
    ''' </summary>
    Public Sub setMinimumAirflow(ByVal value As Double)

        Try
            telemetry.setMinimumAirflow(Math.Round(value))
        Catch ex As Exception
            value = value
        End Try

    End Sub
    ''' <summary>
    ''' If the rate is fractional, Convert.ToUInt16 rounds it to a whole number, taking the even
    ''' neighbour on ties. Values outside 0 to 65535 throw, and this method does not catch that. A
    ''' rate of 0 is shown as empty text.
    ''' </summary>
    Public Function getBlowerFlowRate()

        Dim temp As String = Convert.ToUInt16(telemetry.getBlowerFlowRate)

        If temp = "0" Then
            temp = ""
        End If

        Return temp


    End Function
    ''' <summary>
    ''' Rounds and stores, ignoring failure. The entry methods in this class set the blower through
    ''' Dashboard directly rather than through this method.
    ''' </summary>
    Public Sub setBlowerFlowRate(ByVal value As Double)

        Try
            telemetry.setBlowerFlowRate(Math.Round(value))
        Catch ex As Exception
            value = value
        End Try

    End Sub


    Public Sub getStoredNeededAirflow()

        Call telemetry.getStoredNeededAirflow

    End Sub
    ''' <summary>
    ''' Needed-airflow entry. On lost focus the text is committed and the blower is set to the
    ''' larger of it and the minimum airflow: a needed 900 against a minimum of 750 gives 900, and a
    ''' needed 600 gives 750. A failure reloads the stored needed airflow.
    ''' </summary>
    Public Function getRequestedNeededAirflow(ByRef value As String, ByRef focused As Byte, ByVal target As Byte, ByRef exceedsCapacity As String)

        Dim tempByte As Byte
        Dim tempString As String
        Dim EAC As Byte

        Try


            'check to see if control had focus taken away (lost focus)
            If focused = target Then
                focused = 0
                If value <> "" Then
                    Try
                        tempString = value
                        tempByte = telemetry.setRequestedNeededAirflow(tempString)
                        'determine if Q3 needs to be turned on
                        If value >= telemetry.getMinimumAirflow Then
                            'set to 0
                            exceedsCapacity = telemetry.setBlowerFlowRate(tempString)
                        Else
                            'set to needed
                            exceedsCapacity = telemetry.setBlowerFlowRate(telemetry.getMinimumAirflow)
                        End If
                    Catch ex As Exception
                        value = telemetry.getRequestedNeededAirflow
                    End Try

                Else
                    value = value
                End If
            Else 'request RX 1, get requestedSpeed, compare, return either 0,1,2

                If (telemetry.getError(0) And 1) = 1 Then
                    value = telemetry.getRequestedNeededAirflow
                    If value = "0" Then
                        value = ""
                    End If
                    tempByte = 0
                Else

                    ' Unusable text reloads the needed airflow, showing 0 as empty, and returns 2.
                    If value = "" Or value.Contains("-") Or (value.Contains(".") And value.Length = 1) Then

                        Try
                            value = telemetry.getRequestedNeededAirflow
                            If value = "0" Then
                                value = ""
                            End If
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try

                        tempByte = 2
                    Else
                        Try
                            ' Typed text is committed only while the requested percent is above 0.
                            ' At 0 the box is cleared, nothing is stored and 0 is returned.
                            EAC = telemetry.getRequestedPercent
                            If EAC > 0 And value <> "" Then
                                'set the requested value knowing that it is not empty, the minus sing

                                tempString = value
                                tempByte = telemetry.setRequestedNeededAirflow(tempString)
                                'determine if Q3 needs to be turned on
                                If tempString >= telemetry.getMinimumAirflow Then
                                    'set to 0
                                    exceedsCapacity = telemetry.setBlowerFlowRate(tempString)
                                Else
                                    'set to needed
                                    exceedsCapacity = telemetry.setBlowerFlowRate(telemetry.getMinimumAirflow)
                                End If
                            Else
                                value = ""

                            End If
                        Catch ex As Exception
                            value = telemetry.getRequestedNeededAirflow
                        End Try
                    End If
                End If
            End If

            If telemetry.getLengthNow < 50 Then
                tempByte = tempByte And &HF9
            Else
                tempByte = tempByte
            End If

        Catch ex As Exception
            value = value
        End Try

        Return tempByte

    End Function
    ''' <summary>
    ''' Passed on without rounding.
    ''' </summary>
    Public Function setRequestedNeededAirflow(ByVal value As Double)

        Dim success As Boolean

        Try
            success = telemetry.setRequestedNeededAirflow(value)
        Catch ex As Exception
            success = False
        End Try

        Return success

    End Function

    Public Sub getStoredPercent()

        Call telemetry.getStoredPercent

    End Sub
    ''' <summary>
    ''' Percent entry. On lost focus the text is committed, and a failure reloads the stored
    ''' percent. For other valid text, setRequestedPercent and calculateNeededAirflowFromPercent run
    ''' in separate Try blocks, so needed airflow is recalculated even when storing the percent
    ''' throws. When the recalculation succeeds, its answer is the return code.
    ''' </summary>
    Public Function getRequestedPercent(ByRef value As String, ByRef result As String, ByRef focused As Byte, ByVal target As Byte)

        Dim tempByte As Byte

        Try


            'check to see if control had focus taken away (lost focus)
            If focused = target Then
                focused = 0
                If value <> "" Then
                    Try
                        tempByte = telemetry.setRequestedPercent(value)
                    Catch ex As Exception
                        value = telemetry.getRequestedPercent
                        If value = "0" Then
                            value = ""
                        End If
                    End Try


                Else
                    value = value
                End If
            Else 'request RX 1, get requestedSpeed, compare, return either 0,1,2

                If (telemetry.getError(0) And 1) = 1 Then
                    value = telemetry.getRequestedPercent
                    If value = "0" Then
                        value = ""
                    End If
                    tempByte = 0
                Else

                    If value = "" Or value.Contains("-") Or (value.Contains(".") And value.Length = 1) Then
                        Try
                            If result = "0" Then
                            End If
                            value = telemetry.getRequestedPercent
                            If value = "0" Then
                                value = ""
                            Else
                                value = value
                            End If
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try


                        tempByte = 2
                    Else
                        Try
                            'set the requested value knowing that it is not empty, the minus sing, or a decimal point - decimal point in the first position before floating point is represented so it is allowed
                            tempByte = telemetry.setRequestedPercent(value)
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try
                        Try
                            tempByte = telemetry.calculateNeededAirflowFromPercent(value)
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try
                    End If
                End If
            End If

            If telemetry.getLengthNow < 50 Then
                tempByte = tempByte And &HF9
            Else
                tempByte = tempByte
            End If

        Catch ex As Exception
            value = value
        End Try

        Return tempByte

    End Function
    Public Function setRequestedPercent(ByVal value As Double)

        Dim success As Boolean

        Try
            success = telemetry.setRequestedPercent(Math.Round(value))
        Catch ex As Exception
            success = False
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Rounded before storing; getTxCRC sends this count in byte 32.
    ''' </summary>
    Public Function setRequestedMenusOpen(ByVal value As Double)

        Dim success As Boolean

        Try
            success = telemetry.setRequestedMenusOpen(Math.Round(value))
        Catch ex As Exception
            success = False
        End Try

        Return success

    End Function

    Public Sub getStoredDuration()

        Call telemetry.getStoredDuration

    End Sub
    ''' <summary>
    ''' Duration entry, using the shared pattern with no derived values. It commits on lost focus,
    ''' reloads when error bit 0 is set or the text is unusable (returning 0 or 2), and otherwise
    ''' stores the text. A reloaded 0 is shown as empty, and getTxCRC sends the value in byte 37.
    ''' </summary>
    Public Function getRequestedDuration(ByRef value As String, ByRef focused As Byte, ByVal target As Byte)

        Dim tempByte As Byte

        Try


            'check to see if control had focus taken away (lost focus)
            If focused = target Then
                focused = 0
                If value <> "" Then
                    Try
                        tempByte = telemetry.setRequestedDuration(value)
                    Catch ex As Exception
                        value = telemetry.getRequestedDuration
                        If value = "0" Then
                            value = ""
                        End If
                    End Try


                Else
                    value = value
                End If
            Else 'request RX 1, get requestedSpeed, compare, return either 0,1,2

                If (telemetry.getError(0) And 1) = 1 Then
                    value = telemetry.getRequestedDuration
                    If value = "0" Then
                        value = ""
                    End If
                    tempByte = 0
                Else

                    If value = "" Or value.Contains("-") Or (value.Contains(".") And value.Length = 1) Then
                        Try
                            value = telemetry.getRequestedDuration
                            If value = "0" Then
                                value = ""
                            Else
                                value = value
                            End If
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try


                        tempByte = 2
                    Else
                        Try
                            'set the requested value knowing that it is not empty, the minus sing, or a decimal point - decimal point in the first position before floating point is represented so it is allowed
                            tempByte = telemetry.setRequestedDuration(value)
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try
                    End If
                End If
            End If

            If telemetry.getLengthNow < 50 Then
                tempByte = tempByte And &HF9
            Else
                tempByte = tempByte
            End If

        Catch ex As Exception
            value = value
        End Try

        Return tempByte

    End Function

    ''' <summary>
    ''' Period entry, the same pattern as getRequestedDuration; getTxCRC sends the value in byte 36.
    ''' </summary>
    Public Function getRequestedPeriod(ByRef value As String, ByRef focused As Byte, ByVal target As Byte)

        Dim tempByte As Byte

        Try


            'check to see if control had focus taken away (lost focus)
            If focused = target Then
                focused = 0
                If value <> "" Then
                    Try
                        tempByte = telemetry.setRequestedPeriod(value)
                    Catch ex As Exception
                        value = telemetry.getRequestedPeriod
                        If value = "0" Then
                            value = ""
                        End If
                    End Try


                Else
                    value = value
                End If
            Else 'request RX 1, get requestedSpeed, compare, return either 0,1,2

                If (telemetry.getError(0) And 1) = 1 Then
                    value = telemetry.getRequestedPeriod
                    If value = "0" Then
                        value = ""
                    End If
                    tempByte = 0
                Else

                    If value = "" Or value.Contains("-") Or (value.Contains(".") And value.Length = 1) Then
                        Try
                            value = telemetry.getRequestedPeriod
                            If value = "0" Then
                                value = ""
                            Else
                                value = value
                            End If
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try


                        tempByte = 2
                    Else
                        Try
                            'set the requested value knowing that it is not empty, the minus sing, or a decimal point - decimal point in the first position before floating point is represented so it is allowed
                            tempByte = telemetry.setRequestedPeriod(value)
                        Catch ex As Exception
                            tempByte = tempByte
                        End Try
                    End If
                End If
            End If

            If telemetry.getLengthNow < 50 Then
                tempByte = tempByte And &HF9
            Else
                tempByte = tempByte
            End If

        Catch ex As Exception
            value = value
        End Try

        Return tempByte

    End Function

    Public Sub getStoredPeriod()

        Call telemetry.getStoredPeriod

    End Sub

    ''' <summary>
    ''' Dashboard writes the status directly into the label.
    ''' </summary>
    Public Sub getControlStatus(ByRef value As Label)

        Call telemetry.getControlStatus(value)

    End Sub

    ''' <summary>
    ''' Dashboard fills all eight strings by reference.
    ''' </summary>
    Public Sub getFourHour(ByRef EAC As String, ByRef now As String, ByRef value0 As String, ByRef value12 As String, ByRef value24 As String, ByRef value36 As String, ByRef percent As String, ByRef autoCycleMode As String)

        telemetry.getFourHour(EAC, now, value0, value12, value24, value36, percent, autoCycleMode)

    End Sub

    ''' <summary>
    ''' Returns "" without touching the blower when the requested percent is 0 or result is empty.
    ''' Otherwise it sets the blower to the larger of result and needed airflow and returns
    ''' setBlowerFlowRate's answer as text. Example: result "900" against a needed 750 sets 900,
    ''' while "600" sets 750. The comparison needs result to be numeric text.
    ''' </summary>
    Private Function IsNeededMoreThanMinimum(ByVal result As String)

        Dim returnValue As String
        'needs to detect the fact that result is 0 when percent is 0
        Dim percent As Byte = telemetry.getRequestedPercent
        Dim temp As String
        'percent 0 means that result will continue to be 0
        If percent > 0 And result <> "" Then
            temp = result

            If temp >= telemetry.getRequestedNeededAirflow Then
                'set to 0
                returnValue = telemetry.setBlowerFlowRate(temp)
            Else
                'set to needed
                returnValue = telemetry.setBlowerFlowRate(telemetry.getRequestedNeededAirflow)
            End If
        Else
            returnValue = ""
        End If

        Return returnValue

    End Function


    ''' <summary>
    ''' Reads the next length twice, once into lengthNext for the caller. Only 35 and 36 return 0;
    ''' every other length, including 50, 101 and 8, returns 12.
    ''' </summary>
    Public Function getLength(ByRef lengthNext As Byte)

        Dim length As Byte = telemetry.getLengthNext

        lengthNext = telemetry.getLengthNext

        If length = 50 Then
            Return 12
        ElseIf length = 35 Then
            Return 0
        ElseIf length = 36 Then
            Return 0
        ElseIf length = 101 Then
            Return 12
        ElseIf length = 8 Then
            Return 12
        Else
            Return 12
        End If

    End Function


    ''' <summary>
    ''' Nothing to set up here: telemetry is created by its field initializer when Watch is
    ''' constructed.
    ''' </summary>
    Public Sub New()

    End Sub


End Class
