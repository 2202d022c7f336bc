' Sizes the minimum fresh-air flow for a building from its area and occupancy, and keeps the
' dependent input controls enabled, disabled and limited to match. It also classifies each
' received frame as good, motor talk, bad checksum, too short or nothing received. Each outcome
' updates the shared oldInput, oldOffset and oldLength fields that carry the previous frame
' between calls. When debug is set, the same handlers show raw bytes and colour-coded status
' labels. Value-changed handlers forward new entries to the window object and then adjust the
' shown minimum flow for the selected units.
Partial Public Class ECM_Configuration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every input from control text, so an empty or "0" field blocks the whole calculation,
    ''' not just the square feet check.
    ''' </summary>
    Sub GetBlower()
        'This is required for Good-Better-Best selection to work.
        'Exits if a building size hasn't yet been entered.
        Dim dblFlow, dblNeeded2, dblNeeded As Double

        ' precondition
        Dim precondition1 As Boolean = (nudSquareFeet.Text <> "" And nudSquareFeet.Text <> "0")
        ' Either a bedroom count or an occupant count is enough, so the occupant count may still
        ' be empty further down.
        Dim precondition2 As Boolean = (nudBedroom.Text <> "" And nudBedroom.Text <> "0") Or (nudOccupants.Text <> "" And nudOccupants.Text <> "0")
        Dim precondition3 As Boolean = (nudFreshAir.Text <> "")
        Dim precondition4 As Boolean = (nudFreshAir.Text <> "0")
        Dim precondition5 As Boolean = (txtMinimumCFM.Text <> "")
        ' VB's And does not short-circuit, so all five tests are evaluated every time, which is
        ' harmless because each one only compares text.
        If precondition1 And precondition2 And precondition3 And precondition4 And precondition5 Then
            'Affects minimum number of occupants.
            If nudBedroom.Text <> "" Then
                ' The + turns the text into a number, so "2" bedrooms gives a minimum of 3
                ' occupants.
                txtMinimumOccupants.Text = nudBedroom.Text + 1
                If Val(nudOccupants.Text) < Val(txtMinimumOccupants.Text) Then
                    ' occupancyShown makes the warning appear only once while occupants stay below
                    ' the minimum. The Else branch clears it once the count is high enough again.
                    If occupancyShown = False Then
                        occupancyShown = True
                        If Generic.Visible Then Generic.Close()
                        Generic.Text = "Occupancy Error"
                        Generic.lblMessage.Text = "Building Department approval is" & vbLf & vbCr & "required if Occupants less than minimum."
                        Generic.lblMessage.Visible = True
                        ' Sizes the shared Generic dialog around its message: the OK button sits 3
                        ' pixels under the label, the width is the label's right edge plus 12, and
                        ' the height adds 32 more pixels to the stacked content.
                        Generic.OKButton.Location = New System.Drawing.Point(Generic.OKButton.Location.X, Generic.lblMessage.Location.Y + Generic.lblMessage.Height + 3)
                        Generic.Width = Generic.lblMessage.Location.X + Generic.lblMessage.Width + 12
                        Generic.Height = 32 + Generic.lblMessage.Location.Y + Generic.lblMessage.Height + 3 + Generic.OKButton.Height + 12
                        Generic.OKButton.Visible = True
                        Generic.ShowDialog()
                    End If
                Else
                    occupancyShown = False
                    lblApproval.Visible = False
                End If
            End If

            'Required nudActualFreshAir.
            dblNeeded = 7.5
            ' With no occupant count, bedrooms plus one is used, the same rule as the
            ' minimum-occupants box.
            If nudOccupants.Text = "" Then
                dblNeeded = dblNeeded * (nudBedroom.Text + 1)
            Else
                dblNeeded = dblNeeded * (nudOccupants.Text)
            End If
            ' In metric mode the per-person term is scaled by 0.092903 (square metres per square
            ' foot) so it can be summed with an area already in square metres.
            If SIMetricToolStripMenuItem.Checked = True Then
                dblNeeded = dblNeeded * 0.092903
            End If

            ' Formula uses inch-pound unit.

            If SIMetricToolStripMenuItem.Checked = True Then
                ' The sum is divided back by 0.092903 to reach inch-pound units before rounding.
                ' For example, 3 occupants and 185.806 m² give 2.0903 + 1.858 = 3.948, then 42.5 −
                ' 0.5 = 42 cfm.
                dblNeeded2 = nudSquareFeet.Text / 100
                dblNeeded = dblNeeded + dblNeeded2
                dblNeeded = FormatNumber((dblNeeded / 0.092903) - 0.5, 0)

                ' 4.7195 × 0.1 is 0.47195, the litres-per-second in one cfm, so 42 cfm becomes
                ' 19.82, shown as "19.8".
                dblNeeded = dblNeeded * 4.7195 * 0.1

                dblNeeded2 = dblNeeded / nudFreshAir.Text * 100
                ' The computed metric flow is passed with flag 1. The later call from this method
                ' and the calls from the event handlers pass 0.
                notOutsideVentilation(dblNeeded, 1)


                txtMinimumCFM.Text = FormatNumber(dblNeeded, 1)
                dblNeeded = nudSquareFeet.Text / 0.092903

                dblFlow = txtMinimumCFM.Text / 0.47195

            Else
                ' Inch-pound form: 7.5 per occupant plus one per 100 square feet, minus 0.5 before
                ' rounding. For example, 3 occupants and 2000 ft² give 22.5 + 20 − 0.5 = 42, shown
                ' as "42".
                dblNeeded = dblNeeded + (nudSquareFeet.Text / 100) - 0.5
                txtMinimumCFM.Text = FormatNumber(dblNeeded, 0)
            End If
            ' Raising a NumericUpDown's Minimum above its current Value also raises the Value, so
            ' the actual fresh-air entry can never sit below the calculated minimum.
            nudActualFreshAir.Minimum = txtMinimumCFM.Text
            ' The check is skipped while the user is typing in that box, so it only runs when the
            ' calculation is triggered from elsewhere.
            If nudActualFreshAir.Focused = False Then
                notOutsideVentilation(nudActualFreshAir.Text, 0)
            End If
        Else
            dblNeeded = dblNeeded
        End If

        If debug Then
            lblTimeOut.Visible = True
            ' The value 255 is shown as a dot rather than as a number.
            If timeOut = 255 Then
                lblTimeOut.Text = "."
            Else
                lblTimeOut.Text = timeOut
            End If
            lblAcceptAsIs.Visible = True
            lblAcceptAsIs.Text = acceptAsIs
        End If
    End Sub
    ''' <summary>
    ''' Prints each byte as a space-separated decimal, and at most the first 52 bytes (indexes 0 to
    ''' 51) of the previous and the current frame.
    ''' </summary>
    Private Sub DisplayInputOnScreen(ByVal input() As Byte)
        Dim i As Short
        If debug Then
            lblOldInput.Visible = True
            lblInput0.Visible = True
            lblInput1.Visible = True
            lblInput2.Visible = True
            lblInput3.Visible = True
            lblOldInput.Text = ""
            If Not (oldInput Is Nothing) Then
                For i = 0 To oldInput.Length - 1
                    If i > 51 Then
                        Exit For
                    End If
                    lblOldInput.Text = lblOldInput.Text & " " & oldInput(i)
                Next i
            End If
            lblInput0.Text = ""
            For i = 0 To input.Length - 1
                If i > 51 Then
                    Exit For
                End If
                lblInput0.Text = lblInput0.Text & " " & input(i)
            Next i
            ' These three labels are emptied here and later filled by MotorTalk, which copies
            ' lblInput0 into one of them according to the frame's byte pattern.
            lblInput1.Text = ""
            lblInput2.Text = ""
            lblInput3.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' The frame is kept as oldInput for the next call when the offset still lies inside it or its
    ''' last byte is 1. Otherwise the saved frame is dropped and oldOffset gets the value 65532.
    ''' </summary>
    Private Sub MotorTalk(ByVal input() As Byte, ByVal offset As Short)
        If Not (oldInput Is Nothing) Then
            oldOffset = oldOffset
        End If
        If offset < input.Length Then
            oldOffset = offset
            oldInput = input
            oldLength = input.Length
        ElseIf input(input.Length - 1) = 1 Then
            oldOffset = offset
            oldInput = input
            oldLength = input.Length
        Else
            oldOffset = 65532
            oldInput = Nothing
            oldLength = 0
        End If

        If debug = True Then
            lblCommPort.Visible = True
            ' Only a first byte of 10 counts as motor talk. Any other first byte is reported as
            ' "unknown" in orange.
            If input(0) = 10 Then
                lblCommPort.Text = "motor talk"
                ' Routing by byte values: byte 1 = 3 with byte 3 = 3 goes to lblInput1, and with
                ' byte 3 = 4 to lblInput3, each for the listed byte-5 values. Byte 1 = 29 with
                ' bytes 3 = 4, 4 = 2 and byte 6 of 0 or 30 goes to lblInput2. Every other pattern
                ' leaves the labels unchanged.
                If input(1) = 3 Then
                    If input(3) = 3 Then
                        If input(5) = 109 Then
                            lblInput1.Text = lblInput0.Text
                        ElseIf input(5) = 110 Then
                            lblInput1.Text = lblInput0.Text
                        ElseIf input(5) = 111 Then
                            lblInput1.Text = lblInput0.Text
                        ElseIf input(5) = 134 Then
                            lblInput1.Text = lblInput0.Text
                        Else
                            lblOldInput.Text = lblOldInput.Text
                        End If
                    ElseIf input(3) = 4 Then
                        If input(5) = 108 Then
                            lblInput3.Text = lblInput0.Text
                        ElseIf input(5) = 114 Then
                            lblInput3.Text = lblInput0.Text
                        ElseIf input(5) = 115 Then
                            lblInput3.Text = lblInput0.Text
                        ElseIf input(5) = 116 Then
                            lblInput3.Text = lblInput0.Text
                        ElseIf input(5) = 117 Then
                            lblInput3.Text = lblInput0.Text
                        ElseIf input(5) = 118 Then
                            lblInput3.Text = lblInput0.Text
                        Else
                            lblOldInput.Text = lblOldInput.Text
                        End If
                    Else
                        lblOldInput.Text = lblOldInput.Text
                    End If
                ElseIf input(1) = 29 Then
                    If input(3) = 4 Then
                        If input(4) = 14 Then
                            lblOldInput.Text = lblOldInput.Text
                        ElseIf input(4) = 2 Then
                            If input(6) = 0 Then
                                lblInput2.Text = lblInput0.Text
                            ElseIf input(6) = 30 Then
                                lblInput2.Text = lblInput0.Text

                            Else
                                lblOldInput.Text = lblOldInput.Text
                            End If

                        Else
                            lblOldInput.Text = lblOldInput.Text
                        End If
                    Else
                        lblOldInput.Text = lblOldInput.Text
                    End If
                Else
                    lblOldInput.Text = lblOldInput.Text
                End If

                ' Clears the current-frame text once it has been copied into its category label,
                ' so the next frame starts empty.
                lblInput0.Text = ""

            Else
                lblCommPort.Text = "unknown"
                lblOldInput.ForeColor = Color.Orange
                lblInput0.ForeColor = Color.Orange
            End If

        End If
    End Sub
    ''' <summary>
    ''' input is passed ByVal, so reassigning it below only changes which array this method uses
    ''' afterwards, never the caller's variable.
    ''' </summary>
    Private Sub BadChecksum(ByVal input() As Byte, ByVal offset As Short)
        Dim rtnCount As Byte
        Dim i As UInteger
        ' A second check is only tried when more than 50 bytes follow the offset. For example,
        ' length 60 with offset 5 qualifies (60 > 55), and checking resumes at index 6.
        If input.Length > 50 + offset Then
            offset = offset + 1 ' Advance past Start byte, which is where Bad Checksum was detected.
            If offset < input.Length Then
                ' When getRxCRC returns a positive count, the bytes from the new offset to the end
                ' are copied into a fresh array. Array.Resize creates one when oldInput is
                ' Nothing. In the example, 54 bytes (indexes 6 to 59) are copied.
                rtnCount = window.getRxCRC(input, offset)
                If rtnCount > 0 Then
                    oldLength = input.Length - offset
                    Array.Resize(oldInput, oldLength)
                    For i = 0 To oldInput.Length - 1
                        oldInput(i) = input(offset + i)
                    Next i
                    input = oldInput
                    oldInput = Nothing
                Else

                    oldInput = Nothing
                End If
            End If
        End If

        ' oldOffset is only updated when the advanced offset still points inside the original
        ' frame.
        If offset < input.Length Then
            oldOffset = offset
        Else
            oldOffset = oldOffset
        End If

        If offset > 0 Then
            input = input
            If Not (oldInput Is Nothing) Then
                input = input
            End If
        Else
            oldOffset = oldOffset
        End If

        ' Keeps an already saved frame. Otherwise it saves the current array, which is the trimmed
        ' copy when the second check succeeded.
        If oldInput Is Nothing Then
            oldInput = input
            oldLength = input.Length
        Else
            oldInput = oldInput
        End If

        ' In debug mode a bad checksum is shown in red, alongside blue for too short, green for
        ' good and orange for unknown.
        If debug Then
            lblCommPort.Visible = True
            lblCommPort.Text = "bad checksum"
            lblOldInput.ForeColor = Color.Red
            lblInput0.ForeColor = Color.Red
        End If

    End Sub
    Private Sub ReceivedNothing()
        Dim i As UShort
        If Not (oldInput Is Nothing) Then
            For i = 0 To oldInput.Length - 1
                If oldInput(i) = 1 Then
                    oldOffset = oldOffset
                End If
            Next i
        End If
        ' Silence clears all saved frame state and sets oldOffset to 65533, different from the
        ' values the other handlers use.
        oldOffset = 65533

        If Not (oldInput Is Nothing) Then
            oldInput = Nothing
        End If
        oldLength = 0

        If debug = True Then
            lblCommPort.Visible = True
            lblCommPort.Text = "received nothing"
            If Not (oldInput Is Nothing) Then
                timeOut = timeOut
            End If
        End If
    End Sub
    Private Sub TooShort(ByVal input() As Byte)
        ' A short frame sets oldOffset to 65534. An earlier saved frame is kept, and this frame is
        ' stored only when none is saved yet.
        oldOffset = 65534

        If oldInput Is Nothing Then
            oldInput = input
            oldLength = input.Length
        Else
            oldInput = oldInput
        End If

        If debug = True Then
            lblCommPort.Visible = True
            lblCommPort.Text = "too short"
            lblOldInput.ForeColor = Color.Blue
            lblInput0.ForeColor = Color.Blue
        End If
    End Sub

    Private Sub GoodCommunication()
        If debug = True Then
            lblCommPort.Visible = True
            lblCommPort.Text = "good"
            lblOldInput.ForeColor = Color.Green
            lblInput0.ForeColor = Color.Green
        End If
    End Sub
    ''' <summary>
    ''' Shows three status labels and calls the helpers in this fixed order, with ErrorBad given
    ''' False.
    ''' </summary>
    Private Sub BadCommunication()
        lblSCB.Visible = True
        RightBad()
        ErrorBad(False)
        lblECMotor.Visible = True
        DownNotGood()
        lblVB.Visible = True
        LeftNotGood()
    End Sub

    ''' <summary>
    ''' Check for outside of permitted range for fresh air.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub nudNeeded_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Pressing Enter runs the range check even when the value itself did not change.
        If e.KeyChar = ChrW(Keys.Return) Then
            notOutsideVentilation(nudActualFreshAir.Value, 0)
        End If
    End Sub
    ''' <summary>
    ''' Forces function to check for outside ventilation limits even when only the up or down arrow is pressed.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub nudNeeded_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            If window IsNot Nothing Then
                ' The value is only sent to the window when the range check returns 1.
                If notOutsideVentilation(nudActualFreshAir.Value, 0) = 1 Then
                    'if this flow rate is outside the limit then it is enforced
                    If units = 3 Or units = 4 Then
                        ' For units 3 or 4 the box holds litres per second, so dividing by 0.47195
                        ' sends cfm: 19.8 L/s becomes about 41.95.
                        window.setRequestedNeededAirflow(nudActualFreshAir.Value / 0.47195)
                    Else
                        window.setRequestedNeededAirflow(nudActualFreshAir.Value)
                    End If
                End If
            End If

        Catch ex As Exception

        End Try

        ' Runs even after an exception, because the empty Catch lets execution continue past the
        ' Try block.
        everythingWait()

    End Sub
    Private Sub nudBedroom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudBedroom.ValueChanged
        Try

            If window IsNot Nothing Then
                ' The window receives the raw control texts. In units 3 or 4 the minimum-flow text
                ' is then scaled by 0.47195, e.g. "42" becomes 19.8219 with no rounding.
                Dim errorCode As Byte = window.getRequestedBedroom(nudBedroom.Text, txtMinimumCFM.Text, lastfocus, Foc.Room, lblMax.Text)
                If txtMinimumCFM.Text <> "" Then
                    If units = 3 Or units = 4 Then
                        txtMinimumCFM.Text = txtMinimumCFM.Text * 4.7195 * 0.1
                    End If

                End If
                ' Fills an empty occupant count with bedrooms plus one. Setting Value raises the
                ' occupants handler in turn.
                If nudBedroom.Text <> "" And nudOccupants.Text = "" Then
                    nudOccupants.Value = nudBedroom.Value + 1
                End If
                ' The returned byte is tested as bit flags: bit 1 takes precedence and calls
                ' everythingNo, and only if it is clear does bit 2 call everythingWait.
                If errorCode And 1 Then
                    'if Room error
                    everythingNo()
                ElseIf errorCode And 2 Then
                    'if Room right
                    everythingWait()
                End If
            End If

        Catch ex As Exception

            lastfocus = lastfocus

        End Try

    End Sub
    ''' <summary>
    ''' Forwards the fresh-air percentage. Any exception is swallowed without changing the form.
    ''' </summary>
    Private Sub nudFreshAir_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudFreshAir.ValueChanged
        Try
            If window IsNot Nothing Then
                window.setRequestedPercent(nudFreshAir.Value)
            End If

        Catch ex As Exception
            lblErrorMessage.Text = lblErrorMessage.Text
        End Try

    End Sub
    private Sub nudOccupants_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles nudOccupants.ValueChanged
        Try
            If window isnot Nothing Then
                ' Same flow as the bedroom handler, except that it never fills in another control.
                Dim errorCode As byte = window.getRequestedOccupants(nudOccupants.Text, txtMinimumCFM.Text, lastfocus, Foc.Room,lblMax.Text)
                if txtMinimumCFM.Text <> "" Then 
                    If units = 3 Or units = 4 Then
                        txtMinimumCFM.Text = txtMinimumCFM.Text * 4.7195 * 0.1
                    End If
                End if

                If errorCode And 1 Then
                    'if Room error
                    everythingNo()
                ElseIf errorCode And 2 Then
                    'if Room right
                    everythingWait()
                End If
            End If

            
        Catch ex As Exception

            lastfocus = lastfocus

        End Try

    End Sub


    Private Sub rdoASHRAE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoASHRAE.CheckedChanged
        automoderadio()

    End Sub
    Private Sub automoderadio()


        ' With ASHRAE off, every sizing and performance control is disabled together.
        If rdoASHRAE.Checked = False Then
            lblBuildingSize.Enabled = False
            nudSquareFeet.Enabled = False
            lblSquareFeet.Enabled = False
            lblBedroom.Enabled = False
            nudBedroom.Enabled = False
            lblNumberOfOccupants.Enabled = False
            nudOccupants.Enabled = False
            lblMinimumOccupants.Enabled = False
            txtMinimumOccupants.Enabled = False
            lblFreshAir.Enabled = False
            nudFreshAir.Enabled = False
            lblFreshAirPercent.Enabled = False
            txtMinimumCFM.Enabled = False
            lblMinimumCFM.Enabled = False
            lblAutoModeFlowRate.Enabled = False
            txtAutoModeFlowRate.Enabled = False
            lblAutoCFM.Enabled = False
            lblActualFreshAir.Enabled = False
            nudActualFreshAir.Enabled = False
            lblDesiredCFM.Enabled = False
            lblUseEAC.Enabled = False
            chkEAC.Enabled = False
            lblPerformance.Enabled = False
            lblMaxComfort.Enabled = False
            lblEnergySaver.Enabled = False
            rdoMaxComfort.Enabled = False
            rdoEnergySaver.Enabled = False
        Else
            lblBuildingSize.Enabled = True
            nudSquareFeet.Enabled = True
            lblSquareFeet.Enabled = True
            lblBedroom.Enabled = True
            nudBedroom.Enabled = True
            lblNumberOfOccupants.Enabled = True
            nudOccupants.Enabled = True
            lblMinimumOccupants.Enabled = True
            txtMinimumOccupants.Enabled = True
            lblFreshAir.Enabled = True
            nudFreshAir.Enabled = True
            lblFreshAirPercent.Enabled = True
            txtMinimumCFM.Enabled = True
            lblMinimumCFM.Enabled = True
            lblAutoModeFlowRate.Enabled = True
            txtAutoModeFlowRate.Enabled = True
            lblAutoCFM.Enabled = True
            lblActualFreshAir.Enabled = True
            nudActualFreshAir.Enabled = True
            lblDesiredCFM.Enabled = True
            lblUseEAC.Enabled = True
            chkEAC.Enabled = True
            lblPerformance.Enabled = True
            ' With ASHRAE on, the two performance choices are re-enabled only when EAC is checked,
            ' matching chkEAC_CheckedChanged.
            If chkEAC.CheckState = CheckState.Checked Then

                lblMaxComfort.Enabled = True
                lblEnergySaver.Enabled = True
                rdoMaxComfort.Enabled = True
                rdoEnergySaver.Enabled = True
            End If
        End If

        ' This only ever enables the fixed-mode controls, and the label text depends on whether
        ' the air-cycle panel's back colour is Transparent.
        If rdoFixedMode.Checked = True Then
            If pnlAirCycle_On.BackColor = Color.Transparent Then
                lblASHRAE.Text = "(Air Cycle switch is off)"
            Else
                lblASHRAE.Text = "(Fixed Mode)"
            End If
            lblRun.Enabled = True
            nudPeriod.Enabled = True
            lblMinutesPeriod.Enabled = True
            lblEvery.Enabled = True
            nudDuration.Enabled = True
            lblHoursDuration.Enabled = True
            lblFanFlow.Enabled = True
            txtFanCFM.Enabled = True
            lblFixedCFM.Enabled = True
        End If


    End Sub
    ''' <summary>
    ''' An exception, for example from dividing an empty minimum-flow text, skips the rest of the
    ''' conversion silently.
    ''' </summary>
    Private Sub nudSquareFeet_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles nudSquareFeet.ValueChanged
        Dim dblMinimumcfm, dblMinimumsf As Double
        Try
            If nudSquareFeet.Text <> "" Then
                If Not (window Is Nothing) Then

                    ' For units 3 or 4 both values go out converted (m² to ft², L/s to cfm) and
                    ' come back converted again. For example, 185.806 m² is sent as 2000 ft².
                    If units = 3 Or units = 4 Then
                        dblMinimumcfm = txtMinimumCFM.Text / 0.47195
                        dblMinimumsf = nudSquareFeet.Value / 0.092903
                        window.getRequestedSquareFeet(dblMinimumsf, dblMinimumcfm, lastfocus, Foc.Room, lblMax.Text)
                        txtMinimumCFM.Text = FormatNumber(dblMinimumcfm * 4.7195 * 0.1, 1)
                        ' Setting Value raises this handler again only if the round trip changed
                        ' the number.
                        nudSquareFeet.Value = dblMinimumsf * 0.092903

                    ElseIf units = 1 Then
                        dblMinimumcfm = txtMinimumCFM.Text / 0.47195
                        window.getRequestedSquareFeet(nudSquareFeet.Value, dblMinimumcfm, lastfocus, Foc.Room, lblMax.Text)
                        ' The area is sent unconverted here, and the flow is rounded to whole cfm
                        ' before it is turned back into L/s, e.g. 19.8 → 41.95 → 42 → 19.8219.
                        txtMinimumCFM.Text = FormatNumber(dblMinimumcfm, 0) * 4.7195 * 0.1
                    Else

                        ' Any other units pass both values to the window as they stand.
                        window.getRequestedSquareFeet(nudSquareFeet.Value, txtMinimumCFM.Text, lastfocus, Foc.Room, lblMax.Text)
                    End If
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Focus brings the help window forward when it is already open.
    ''' </summary>
    Private Sub HowToEstimateFreshAirToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Help.Show()
        Help.Focus()
    End Sub
    ''' <summary>
    ''' Toggles the two performance options with EAC, but automoderadio can still disable them when
    ''' ASHRAE is off.
    ''' </summary>
    Private Sub chkEAC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkEAC.CheckedChanged

        If chkEAC.CheckState = CheckState.Checked Then

            lblMaxComfort.Enabled = True
            lblEnergySaver.Enabled = True
            rdoMaxComfort.Enabled = True
            rdoEnergySaver.Enabled = True
        Else
            lblMaxComfort.Enabled = False
            lblEnergySaver.Enabled = False
            rdoMaxComfort.Enabled = False
            rdoEnergySaver.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Delegates to fixedmoderadio, just as the ASHRAE radio delegates to automoderadio.
    ''' </summary>
    Private Sub rdoFixedMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles rdoFixedMode.CheckedChanged
        fixedmoderadio()

    End Sub
End Class
