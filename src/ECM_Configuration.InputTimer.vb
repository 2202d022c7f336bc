' Drives the form's serial link. The Load handler puts shared fields and labels into a starting
' state, and each InputTimer tick then either finds and opens a USB serial port or reads what
' arrived and decides what the bytes mean. Fields such as foundComm, commIndex, portList,
' oldInput, timeOut, wrongComm, acceptAsIs and showNo carry state between ticks, so each tick
' continues where the last one stopped. A reply is joined to any leftover bytes and classified by
' the code that window.getRxCRC returns. It is then sent to motor handling, a status update, a
' one-time settings fetch, or a bad-checksum, short-message or no-data path. Counters of bad and
' empty ticks slow the timer to 200 ms and, past their limits, clear foundComm so the port scan
' starts again.
Partial Public Class ECM_Configuration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets every field that the InputTimer tick reads across ticks before the first tick runs.
    ''' timeOut starts at 19, which lies inside the 5 to 254 window the tick checks, so the first
    ''' valid 01 83 reply fetches the stored settings at once.
    ''' </summary>
    Private Sub VariableSpeedSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        menusOpen = New OpenMenus()
        window = New Watch
        ' Holds 128 entries, one for each port number from 0 to 127 that the scan tries. All
        ' entries start at zero, which the tick treats as an unused slot.
        portList = New Byte(127) {}
        foundComm = False
        lblASHRAE.Text = ""
        hideAirCycle()
        resetMain()
        SwitchesUnknown()
        lblVersionNumber.Text = ""
        occupancyShown = False
        everythingDefault()
        PictureBox1.Select()
        firstTime = True
        timeOut = 19
        ' Each is an array of 13 strings, because New String(12) gives an upper bound of 12.
        lastValue(0) = New String(12) {}
        lastValue(1) = New String(12) {}
        result = 2
        causeOfError = 255
        ' UInt16.MaxValue marks no pending offset. On each 01 83 reply the tick compares oldOffset
        ' with MaxValue and the three values below it, then sets it back to MaxValue.
        oldOffset = UInt16.MaxValue
        lastfocus = 26
        debug = False
    End Sub

    ''' <summary>
    ''' Runs once per timer interval. The interval is set to 100 ms after any reply is seen and to
    ''' 200 ms after an error limit is reached. When the port combo box is visible, port choice is
    ''' left to the user; otherwise the tick scans and opens ports itself. All later work on
    ''' received bytes needs Comm1 to be open, whatever the scan did.
    ''' </summary>
    Private Sub InputTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputTimer.Tick
        Dim auxLevel As Byte
        Dim capacity As Byte
        Dim k As Byte
        Dim inputBytes() As Byte
        Dim modelNumber As Integer
        Dim offset As Short
        ' Starts at 0. If the first getRxCRC call throws, it stays 0 and the reply falls through
        ' to the bad-checksum branch.
        Dim CRCadr As Byte

        If CmbCommPort.Visible = True Then
            ' Reads the port only while the user is in the combo box and no port is marked as
            ' found.
            If CmbCommPort.Focused = True And foundComm = False Then

                Call readCommPort()
            End If
        Else

            Try
                If foundComm = False Then
                    lblErrorMessage.Visible = True
                    lblErrorMessage.Text = "Scanning for ports"
                    ' Bytes already waiting mean the open port is live, so the else branch marks
                    ' it found without reopening it.
                    If Comm1.InBufferCount = 0 Then
                        Try
                            If Comm1.PortOpen = True Then Comm1.PortOpen = False
                        Catch ex As Exception
                        End Try
                        ' Moves to the next recorded port on each tick that has no data.
                        commIndex = commIndex + 1
                        ' A Byte compared with Nothing tests for zero, so a zero entry ends the
                        ' list and starts a fresh scan. A port recorded as number 0 would also
                        ' read as empty.
                        If portList(commIndex) = Nothing Then
                            commIndex = 0
                            CmbCommPort.Items.Clear()
                            picSpinning.Visible = True
                            k = 0
                            ' Stops at the first port whose name contains USB. Each scan writes at
                            ' most one port, into slot 0, because commIndex was just reset; slot 1
                            ' stays zero, so the next tick with no data scans again.
                            Do While k < 128
                                Try
                                    Comm1.CommPort = k
                                    If Comm1.PortExists(k) = True Then
                                        Me.Refresh()
                                        If Comm1.getPortName(k).Contains("USB") = True Then
                                            portList(commIndex) = k
                                            commIndex = commIndex + 1
                                            Exit Do
                                        End If
                                    End If
                                Catch ex As Exception
                                    k = k
                                End Try

                                k += 1
                            Loop

                            hideAirCycle()
                            resetMain()
                            SwitchesUnknown()
                            lblVersionNumber.Text = ""
                            Diagnostics.ClearScreen()
                            ' Returns to slot 0 so the port just found is the one opened below.
                            commIndex = 0
                        Else
                            k = commIndex
                        End If


                        ' foundComm is set only when opening succeeds. The unable-to-open label
                        ' and bad status are shown either way and are hidden again only after a
                        ' successful read below.
                        Try
                            Comm1.CommPort = portList(commIndex)
                            Comm1.PortOpen = True
                            foundComm = True
                        Catch ex As Exception
                        End Try
                        lblUnableToOpen.Visible = True
                        BadCommunication()
                        picSpinning.Visible = False
                    Else
                        foundComm = foundComm
                        foundComm = True
                    End If
                End If

            Catch ex As Exception
                timeOut = 19
                highlight(255)
                BadCommunication()

            End Try

        End If
        lblSCB.Visible = True
        picRight.Visible = True
        lblECMotor.Visible = True
        picDown.Visible = True
        lblVB.Visible = True
        picLeft.Visible = True
        GetBlower()

        If Comm1.PortOpen = True Then
            Try
                ' Reads up to 4096 bytes and then zeroes the buffer count. If the read throws,
                ' inputBytes stays Nothing and nothing else in this block runs this tick.
                inputBytes = Comm1.readBytes(4096)

                Comm1.InBufferCount = 0
                DisplayInputOnScreen(inputBytes)
                lblUnableToOpen.Visible = False
            Catch ex As Exception
                k = k
            End Try

            Try
                If inputBytes Is Nothing = False Then
                    If inputBytes.Length > 0 Then
                        Try
                            ' Bytes kept in oldInput by an earlier tick go in front of the new
                            ' ones. With 10 old and 20 new bytes, the array grows to 30 and the
                            ' new bytes land at 10 to 29. oldInput is then cleared so the same
                            ' bytes are not joined twice.
                            If oldInput Is Nothing = False Then
                                oldLength = oldInput.Length
                                Array.Resize(Of Byte)(oldInput, oldInput.Length + inputBytes.Length)

                                For ij As UInt32 = 0 To inputBytes.Length - 1
                                    oldInput(oldLength + ij) = inputBytes(ij)
                                Next

                                inputBytes = oldInput
                                oldInput = Nothing
                            End If
                        Catch ex As Exception
                            k = k

                        End Try

                        Try
                            ' Five bytes is the shortest reply that gets classified; anything
                            ' shorter goes to the too-short path.
                            If inputBytes.Length >= 5 Then
                                Try
                                    ' The returned code chooses the branch. FF goes to MotorTalk
                                    ' and FE means no motor contact. A code from 1 to FD is
                                    ' checked for a 01 83 or 01 84 header at offset, and 0 is
                                    ' treated as a bad checksum.
                                    CRCadr = window.getRxCRC(inputBytes, offset)
                                Catch ex As Exception
                                    RightBad()
                                    lblErrorMessage.Visible = True
                                End Try

                                If CRCadr = &HFF Then
                                    ' Only replies longer than 51 bytes are checked again before
                                    ' MotorTalk receives them along with offset.
                                    If inputBytes.Length > (28 + 23) Then
                                        If offset + 1 < inputBytes.Length Then
                                            CRCadr = window.getRxCRC(inputBytes, offset)

                                        End If
                                    End If
                                    MotorTalk(inputBytes, offset)
                                ElseIf CRCadr = &HFE Then
                                    lblErrorMessage.Visible = True
                                    lblErrorMessage.Text = vbCrLf + vbLf + "No communication with motor"
                                    DownBad()
                                    RightGood()
                                    LeftGood()
                                    ' Replaces the text set above, so the SCB message is the one
                                    ' that shows.
                                    lblErrorMessage.Text = "SCB can not communicate with the motor"
                                ElseIf CRCadr > 0 Then
                                    Try
                                        ' Both header bytes at offset and offset+1 must lie inside
                                        ' the array; otherwise the reply is reported as a bad
                                        ' message.
                                        If offset + 1 < inputBytes.Length Then
                                            If inputBytes(offset) = &H1 And inputBytes(offset + 1) = &H83 Then
                                                picSpinning.Visible = False
                                                wrongComm = 0
                                                foundComm = True
                                                InputTimer.Interval = 100
                                                ' oldLength is kept only when oldOffset is MaxValue
                                                ' or MaxValue-2. Any other value zeroes it before
                                                ' oldOffset returns to MaxValue.
                                                If oldOffset = UInt16.MaxValue Then
                                                ElseIf oldOffset = UInt16.MaxValue - 1 Then
                                                    oldLength = 0
                                                ElseIf oldOffset = UInt16.MaxValue - 2 Then
                                                ElseIf oldOffset = UInt16.MaxValue - 3 Then
                                                    oldLength = 0
                                                ElseIf oldOffset < UInt16.MaxValue - 3 Then
                                                    oldLength = 0
                                                End If

                                                oldOffset = UInt16.MaxValue
                                                ' acceptAsIs becomes 255 when the model number is
                                                ' unknown, so the next 01 83 reply passes firstTime
                                                ' to rx1 as True.
                                                If acceptAsIs >= 25 Then
                                                    firstTime = True
                                                End If
                                                window.rx1(CRCadr, firstTime)
                                                Try

                                                    window.getModel(modelNumber, auxLevel, capacity)

                                                    ' If getModel throws, setCommunication is skipped
                                                    ' and the model values stay at their zero defaults.
                                                    setCommunication()
                                                Catch ex As Exception
                                                    lblErrorMessage.Visible = lblErrorMessage.Visible

                                                End Try
                                                Try

                                                    getActuals(True)
                                                    If CRCadr = 2 Then
                                                        ' Only the remainder after dividing by 4 selects the
                                                        ' box; for example, model 6 draws box 2.
                                                        drawBox(modelNumber Mod 4, auxLevel, capacity)

                                                        makeOutput()

                                                        highlight(modelNumber)
                                                        acceptAsIs = 0
                                                    ElseIf CRCadr = 1 Then
                                                        ' A model number of 65535 or more means no model.
                                                        ' The boxes are hidden, acceptAsIs becomes 255 and
                                                        ' the empty-read counter showNo(0) restarts.
                                                        If modelNumber < UInt16.MaxValue Then
                                                            drawBox(modelNumber Mod 4, auxLevel, capacity)
                                                        Else
                                                            hideModels()
                                                        End If

                                                        makeOutput()
                                                        If modelNumber < UInt16.MaxValue Then
                                                            highlight(modelNumber)
                                                            acceptAsIs = 0
                                                        Else
                                                            acceptAsIs = 255
                                                            showNo(0) = 0
                                                        End If

                                                        GoodCommunication()

                                                    Else
                                                        ' Codes other than 1 and 2 use the byte 34 places
                                                        ' from the end. A reply shorter than 34 bytes throws
                                                        ' here; the catch below swallows the error, so the
                                                        ' SCB label and picture stay unchanged.
                                                        makeOutput1(inputBytes(inputBytes.Length - 34))
                                                        lblSCB.Text = "all zeroes"
                                                        picRight.Image = picX_vertical.Image
                                                        lblErrorMessage.Visible = True
                                                        acceptAsIs = 0
                                                    End If
                                                Catch ex As Exception
                                                    lblErrorMessage.Text = lblErrorMessage.Text
                                                End Try
                                                ' A timeOut between 5 and 254 means the stored
                                                ' settings are due. Setting it to 255 first makes
                                                ' this a one-time fetch. An empty read later wraps
                                                ' 255 back to 0, and further empty reads must count
                                                ' it up to 5 before a new fetch happens.
                                                If timeOut >= 5 And timeOut < 255 Then

                                                    timeOut = 255
                                                    window.getStoredSpeed()
                                                    window.getStoredNeededAirflow()
                                                    window.getStoredPercent()
                                                    window.getStoredBedroom()
                                                    window.getStoredConfiguration()
                                                    window.getStoredPerformance()
                                                    window.getStoredEAC()
                                                    window.getStoredASHRAE()
                                                    window.getEACrelay()
                                                    window.getStoredOccupants()
                                                    window.getStoredSquareFeet()
                                                    window.getStoredPeriod()
                                                    window.getStoredDuration()

                                                    ' Fields are blanked only when the port opened. Any
                                                    ' field the user is currently editing keeps its
                                                    ' text.
                                                    If lblUnableToOpen.Visible = False Then

                                                        If nudRequestedG.Text <> "" Then
                                                            timeOut = timeOut
                                                        End If
                                                        If nudRequestedG.Focused = False Then nudRequestedG.Text = ""
                                                        If Not nudRequestedY1.Focused Then
                                                            nudRequestedY1.Text = ""
                                                        End If
                                                        If nudRequestedY2.Focused = False Then nudRequestedY2.Text = ""
                                                        If nudRequestedW1.Focused = False Then nudRequestedW1.Text = ""
                                                        If nudRequestedW2.Focused = False Then nudRequestedW2.Text = ""
                                                        If nudRequestedE.Focused = False Then nudRequestedE.Text = ""
                                                        If nudRequestedLimitG.Focused = False Then nudRequestedLimitG.Text = ""
                                                        If nudRequestedLimitY1.Focused = False Then nudRequestedLimitY1.Text = ""
                                                        If nudRequestedLimitY2.Focused = False Then nudRequestedLimitY2.Text = ""
                                                        If nudRequestedLimitW1.Focused = False Then nudRequestedLimitW1.Text = ""
                                                        If nudRequestedLimitW2.Focused = False Then nudRequestedLimitW2.Text = ""
                                                        If nudRequestedLimitE.Focused = False Then nudRequestedLimitE.Text = ""
                                                        If nudSquareFeet.Focused = False Then nudSquareFeet.Text = ""
                                                        If chkEAC.Focused = False Then chkEAC.CheckState = CheckState.Indeterminate
                                                        ' When neither button is focused, Max Comfort is
                                                        ' forced on. The ASHRAE pair is then cleared, so the
                                                        ' label below can show only the air-cycle text or
                                                        ' nothing.
                                                        If rdoMaxComfort.Focused = False And rdoEnergySaver.Focused = False Then
                                                            rdoMaxComfort.Checked = True
                                                            rdoEnergySaver.Checked = False
                                                        End If
                                                        If rdoASHRAE.Focused = False And rdoFixedMode.Focused = False Then
                                                            rdoASHRAE.Checked = False
                                                            rdoFixedMode.Checked = False
                                                        End If
                                                        If pnlAirCycle_On.BackColor = Color.Transparent Then
                                                            lblASHRAE.Text = "(Air Cycle switch is off)"
                                                        ElseIf rdoFixedMode.Checked Then
                                                            lblASHRAE.Text = "(Fixed Mode)"
                                                        ElseIf rdoASHRAE.Checked Then
                                                            lblASHRAE.Text = "(Auto Mode)"
                                                        Else
                                                            lblASHRAE.Text = ""
                                                        End If
                                                        If nudBedroom.Focused = False Then nudBedroom.Text = ""
                                                        If nudOccupants.Focused = False Then nudOccupants.Text = ""
                                                        If nudFreshAir.Focused = False Then nudFreshAir.Text = ""
                                                        If nudActualFreshAir.Focused = False Then nudActualFreshAir.Text = ""
                                                        If nudPeriod.Focused = False Then nudPeriod.Text = ""
                                                        If nudDuration.Focused = False Then nudDuration.Text = ""
                                                        lblVersionNumber.Text = ""
                                                        clearCFM_RPM()
                                                        hideAirCycle()
                                                        SwitchesUnknown()
                                                        Diagnostics.ClearScreen()
                                                        If Generic.Text = "Motor Status" Then
                                                            Dim txt0 As String
                                                            If Generic.lblMessage.Text.Contains("Internal") = True Then
                                                                txt0 = "Internal DC Voltage: Unknown" + vbCrLf
                                                            Else
                                                                txt0 = ""
                                                            End If
                                                            Generic.lblMessage.Text = txt0 + "Motor Status: Unknown"
                                                            ' Resizes the status form to fit the label: its
                                                            ' right edge plus 12 wide, and its bottom plus 34
                                                            ' high.
                                                            Generic.Width = Generic.lblMessage.Location.X + Generic.lblMessage.Width + 12
                                                            Generic.Height = 32 + Generic.lblMessage.Location.Y + Generic.lblMessage.Height + 12 - 10
                                                        End If
                                                    End If
                                                    getActuals(True)
                                                Else
                                                    timeOut = timeOut
                                                End If
                                            ElseIf inputBytes(offset) = &H1 And inputBytes(offset + 1) = &H84 Then
                                                picSpinning.Visible = False
                                                wrongComm = 0
                                                foundComm = True
                                                InputTimer.Interval = 100
                                                window.rx2()
                                                setCommunication()
                                                getActuals(True)
                                                makeOutput()
                                                GoodCommunication()
                                            Else
                                                ' wrongComm is also raised by the checksum and
                                                ' short-message paths and reset only by a valid
                                                ' reply. The scan restarts once it reaches 7.
                                                wrongComm = wrongComm + 1
                                                If wrongComm >= 7 Then
                                                    foundComm = False
                                                End If
                                            End If
                                        Else
                                            RightBad()
                                            lblErrorMessage.Text = vbCrLf + vbLf + "Bad message"
                                            lblErrorMessage.Visible = True
                                            DownNotGood()
                                            LeftNotGood()
                                        End If
                                        ' Drops any leftover bytes once a checked reply has been
                                        ' handled.
                                        oldInput = Nothing
                                    Catch ex As Exception
                                        lblErrorMessage.Visible = lblErrorMessage.Visible
                                    End Try
                                    If acceptAsIs > 18 Then
                                        acceptAsIs = acceptAsIs
                                    End If
                                    ' A zero result cancels a pending settings fetch.
                                    If timeOut > 0 And timeOut < 255 Then
                                        If result = 0 Then
                                            timeOut = 255
                                        End If
                                    End If
                                Else
                                    Try
                                        ' A zero code, which also results when getRxCRC throws,
                                        ' still counts as contact. The port stays found and only
                                        ' wrongComm rises.
                                        BadChecksum(inputBytes, offset)
                                        AcceptNewData()
                                        picSpinning.Visible = False
                                        foundComm = True
                                        wrongComm = wrongComm + 1
                                        InputTimer.Interval = 100
                                    Catch ex As Exception
                                        k = k
                                    End Try
                                End If

                            Else
                                Try
                                    ' Each short reply counts in showNo(1). On the 29th, the
                                    ' counter restarts, timeOut returns to 19 so the next valid
                                    ' reply fetches the settings again, and the timer slows to 200
                                    ' ms.
                                    TooShort(inputBytes)
                                    picSpinning.Visible = False
                                    foundComm = True
                                    wrongComm = wrongComm + 1
                                    InputTimer.Interval = 100
                                    Comm1.InBufferCount = 0
                                    showNo(1) = showNo(1) + 1
                                    If showNo(1) >= 29 Then
                                        timeOut = 19
                                        showNo(1) = 0

                                        InputTimer.Interval = 200
                                        RightBad()
                                        lblErrorMessage.Visible = True
                                        DownNotGood()
                                        LeftNotGood()
                                    Else
                                        k = k
                                    End If
                                Catch ex As Exception
                                    lblErrorMessage.Visible = lblErrorMessage.Visible
                                End Try
                            End If
                        Catch ex As Exception
                            k = k
                        End Try

                    Else
                        Try
                            getCommEvent()
                            ReceivedNothing()
                            AcceptNewData()
                            ' Counts empty reads up to 254. The value 255, set after a settings
                            ' fetch, wraps to 0, and 254 stays where it is.
                            If timeOut < 254 Then
                                timeOut = timeOut + 1
                            ElseIf timeOut > 254 Then
                                timeOut = 0
                            Else
                                timeOut = timeOut
                            End If
                            ' showNo(0) is reset only here and when no model is reported. Every
                            ' tenth empty read since then drops leftover bytes, sets timeOut back
                            ' to 19 and slows the timer. If Comm1 reports no port, the scan also
                            ' starts over.
                            showNo(0) = showNo(0) + 1
                            If showNo(0) = 10 Then
                                If oldInput Is Nothing = False Then timeOut = timeOut
                                oldInput = Nothing
                                timeOut = 19
                                showNo(0) = 0
                                InputTimer.Interval = 200
                                RightGood()
                                ErrorBad(True)
                                lblECMotor.Visible = True
                                DownNotGood()
                                lblVB.Visible = True
                                LeftBad()
                                If Comm1.PortExists() = False Then
                                    foundComm = False
                                End If
                            Else
                                k = k
                            End If
                        Catch ex As Exception
                            k = k
                        End Try
                    End If
                Else
                    k = k
                End If
            Catch ex As Exception
                ' The two errors are told apart only by their exact message text. Every branch
                ' clears foundComm, and only the first shows the board and cable hints.
                If ex.Message = "Exception from HRESULT: 0x800A1F55" Then
                    foundComm = False
                    lblUnableToOpen.Visible = True
                    RightBad()
                    lblSCB.Visible = True
                    lblErrorMessage.Text = vbCrLf + "USB board is faulty" + vbCrLf + "SCB not powered or is faulty" + vbCrLf + "USB or SCB cable is not connected or is faulty"
                    lblErrorMessage.Visible = True
                    lblECMotor.Visible = True
                    DownNotGood()
                    lblVB.Visible = True
                    LeftNotGood()
                ElseIf ex.Message = "Exception from HRESULT: 0x800A1F45" Then
                    foundComm = False
                Else
                    foundComm = False
                End If

                If timeOut < 255 Then timeOut = timeOut + 1
                ' Closing the port sends later ticks to the not-open branch below until a scan
                ' reopens it.
                Comm1.PortOpen = False
                getCommEvent()
                AcceptNewData()
            End Try
        Else
            ' While the port is closed, leftover bytes are dropped and firstTime is set, so after
            ' reconnection the next 01 83 reply is passed to rx1 as a first one.
            oldInput = Nothing
            If timeOut < 255 Then timeOut = timeOut + 1
            AcceptNewData()
            firstTime = True
            Try
                ' If everythingWait throws, foundComm is cleared so the scan restarts, and the
                ' status shows a bad link.
                everythingWait()
            Catch ex As System.SystemException
                If ex.Message = "Exception from HRESULT: 0x800A1F55" Then
                    foundComm = False
                ElseIf ex.Message = "Exception from HRESULT: 0x800A1F45" Then
                    foundComm = False
                Else
                    foundComm = False
                End If
                RightBad()
                lblErrorMessage.Visible = True
                DownNotGood()
                LeftNotGood()
                getCommEvent()
            End Try
        End If
    End Sub

End Class
