' Event handlers on the configuration form keep six airflow boxes (G, Y1, Y2, W1, W2, E) and six
' limit boxes in step with the shared window object, and open help and option windows. Each
' airflow box writes row 0 of window.setRequestedSpeed at index 0 to 5 in that order. Each limit
' box writes row 1 at the same indices, after a check by notOutsideCFMref or notOutsideRPM. For
' certain codes of the shared units field the value is divided by 0.47195 before sending, turning
' litres per second into cfm as the code's own comment puts it. Changing Y2 also rewrites each box
' whose lock checkbox is ticked, deriving it from Y2 and from the floor given by
' window.getMinSpeed(0); writing W1, W2 or E raises that box's own ValueChanged handler in turn.
' The menu handlers use the default instances of the Generic, Model_Number and Lock_to_Hi_Cool
' forms, shown modeless.
Partial Public Class ECM_Configuration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Y2 drives the other airflow boxes: it computes a floor, sends its own value and, for each
    ''' ticked lock, recomputes and sends the dependent box. The steps run in a fixed order: G and
    ''' Y1 first, then Y2 itself, then W1, W2 and E. This order matters because the master branch
    ''' may lower temp to the floor before W1 is derived from it.
    ''' </summary>
    Private Sub nudRequestedY2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRequestedY2.ValueChanged
        Dim minimum As Double
        Dim tempMetric As Double
        Try
            If window IsNot Nothing Then
                ' The floor comes from window.getMinSpeed(0) in cfm. For units 3 and 4 it is
                ' scaled by 0.47195 into the displayed unit, so 400 cfm becomes 188.78 and later
                ' comparisons with box values use the same unit. If window is Nothing or the call
                ' throws, minimum keeps its default of 0.
                minimum = window.getMinSpeed(0)
                If units = 3 Or units = 4 Then
                    minimum = minimum * 4.7195 * 0.1
                Else
                    'cfm speed = cfm
                    minimum = minimum
                End If
            End If
        Catch ex As Exception
            minimum = minimum
        End Try


        ' temp is the base the locked boxes are derived from; it comes from getRounded, and the
        ' master branch below may replace it with the floor.
        Dim temp As Double = getRounded()
        ' From here on, any exception, including a Value assignment outside a box's Minimum or
        ' Maximum, ends the handler silently and leaves boxes already updated as they are.
        Try
            If units = 3 Or units = 4 Then
                ' tempMetric holds Y2 converted back to cfm for units 3 and 4, so 400 / 0.47195
                ' gives about 847.55. It is the value sent for Y2 in those units and stays 0 for
                ' other units.
                tempMetric = CDbl(nudRequestedY2.Value) / 0.47195 'convert from litres per second to cfm
            End If


            ' Mode 0 of notOutsideCFMref must return 1 for anything to happen; otherwise no box is
            ' changed or sent.
            If notOutsideCFMref(nudRequestedY2.Value, 0) = 1 Then
                If chkLockG.Checked Then
                    ' G tracks half of temp but never drops below the floor. With a floor of 300,
                    ' temp 800 gives 400, while temp 500 gives 300 instead of 250.
                    If (temp / 2.0) >= minimum Then
                        nudRequestedG.Value = temp / 2.0
                    Else
                        nudRequestedG.Value = minimum
                    End If
                    ' Units 3 and 4 show litres per second, so the box is divided by 0.47195 to
                    ' send cfm. Every other code sends the box as shown.
                    If units = 0 Or units = 1 Or units = 2 Then
                        window.setRequestedSpeed(0, 0, CDbl(nudRequestedG.Value))
                    ElseIf units = 3 Or units = 4 Then
                        ' For example, 200 on screen is sent as 200 / 0.47195, about 423.77.
                        window.setRequestedSpeed(0, 0, CDbl(nudRequestedG.Value) / 0.47195)
                    Else
                        window.setRequestedSpeed(0, 0, CDbl(nudRequestedG.Value))
                    End If
                End If
                If chkLockY1.Checked Then
                    ' Y1 tracks three quarters of temp with the same floor, so temp 800 gives 600.
                    If ((3.0 * temp / 4.0) >= minimum) Then
                        nudRequestedY1.Value = 3.0 * temp / 4.0
                    Else
                        nudRequestedY1.Value = minimum
                    End If

                    If units = 0 Or units = 1 Or units = 2 Then
                        window.setRequestedSpeed(0, 1, CDbl(nudRequestedY1.Value))
                    ElseIf units = 3 Or units = 4 Then
                        window.setRequestedSpeed(0, 1, CDbl(nudRequestedY1.Value) / 0.47195)
                    Else
                        window.setRequestedSpeed(0, 1, CDbl(nudRequestedY1.Value))
                    End If
                End If

                ' An exception while sending Y2 is caught here, so the W1, W2 and E steps still
                ' run.
                Try
                    ' When master is False, Y2 is sent without the floor test.
                    If Not master Then
                        If units = 0 Or units = 1 Or units = 2 Then
                            window.setRequestedSpeed(0, 2, CDbl(nudRequestedY2.Value))
                        ElseIf units = 3 Or units = 4 Then
                            window.setRequestedSpeed(0, 2, tempMetric)
                            ' Y2 is rewritten from the cfm value (847.55 × 0.47195 gives back
                            ' 400), then rounded to three decimals by FormatNumber. If this
                            ' changes the box's value, ValueChanged fires again and reruns this
                            ' handler with the new value.
                            nudRequestedY2.Value = tempMetric * 4.7195 * 0.1
                            nudRequestedY2.Value = FormatNumber(nudRequestedY2.Value, 3)
                        Else
                            window.setRequestedSpeed(0, 2, CDbl(nudRequestedY2.Value))
                        End If
                    Else
                        ' In master mode, Y2 is sent along the normal path only when temp reaches
                        ' the floor.
                        If temp >= minimum Then
                            If units = 0 Or units = 1 Or units = 2 Then
                                window.setRequestedSpeed(0, 2, CDbl(nudRequestedY2.Value))
                            ElseIf units = 3 Or units = 4 Then
                                window.setRequestedSpeed(0, 2, tempMetric)
                                nudRequestedY2.Value = tempMetric * 4.7195 * 0.1
                                nudRequestedY2.Value = FormatNumber(nudRequestedY2.Value, 3)
                            Else
                                window.setRequestedSpeed(0, 2, CDbl(nudRequestedY2.Value))
                            End If
                        Else
                            ' Later steps use the floor from here, so W1 is derived from minimum.
                            ' Y2 is still sent at its displayed value, not at minimum, in CFM.
                            temp = minimum
                            window.setRequestedSpeed(0, 2, If(units = 3 Or units = 4, tempMetric, CDbl(nudRequestedY2.Value)))
                        End If

                    End If

                Catch ex As Exception
                    lblErrorMessage.Visible = lblErrorMessage.Visible
                End Try

                If chkLockW1.Checked Then
                    ' W1 is derived from temp, which may already be the floor from the master
                    ' branch, and must also stay within its own Maximum. With temp 800 and a
                    ' Maximum of 500, three quarters gives 600, which is over the cap, so W1 takes
                    ' the floor rather than 500.
                    If ((3.0 * temp / 4.0 <= CDbl(nudRequestedW1.Maximum)) And ((3.0 * temp / 4.0) >= minimum)) Then
                        ' When the value differs, setting W1 raises nudRequestedW1_ValueChanged,
                        ' which sends slot 3 after its own check, and the send just below repeats
                        ' it.
                        nudRequestedW1.Value = (3.0 * temp / 4.0)
                    Else
                        nudRequestedW1.Value = minimum
                    End If
                    If units = 0 Or units = 1 Or units = 2 Then
                        window.setRequestedSpeed(0, 3, CDbl(nudRequestedW1.Value))
                    ElseIf units = 3 Or units = 4 Then
                        window.setRequestedSpeed(0, 3, CDbl(nudRequestedW1.Value) / 0.47195)
                    Else
                        window.setRequestedSpeed(0, 3, CDbl(nudRequestedW1.Value))
                    End If
                End If

                ' W2 and E copy Y2 as displayed, after any metric rounding above. They fall back
                ' to the floor when Y2 is not above it.
                If chkLockW2.Checked Then
                    If CDbl(nudRequestedY2.Value) > minimum Then
                        nudRequestedW2.Value = nudRequestedY2.Value
                    Else
                        nudRequestedW2.Value = minimum
                    End If

                    If units = 0 Or units = 1 Or units = 2 Then
                        window.setRequestedSpeed(0, 4, CDbl(nudRequestedW2.Value))
                    ElseIf units = 3 Or units = 4 Then
                        window.setRequestedSpeed(0, 4, CDbl(nudRequestedW2.Value) / 0.47195)
                    Else
                        window.setRequestedSpeed(0, 4, CDbl(nudRequestedW2.Value))
                    End If
                End If

                If chkLockE.Checked Then
                    If CDbl(nudRequestedY2.Value) > minimum Then
                        nudRequestedE.Value = nudRequestedY2.Value
                    Else
                        nudRequestedE.Value = CDbl(minimum)
                    End If
                    If units = 0 Or units = 1 Or units = 2 Then
                        window.setRequestedSpeed(0, 5, CDbl(nudRequestedE.Value))
                    ElseIf units = 3 Or units = 4 Then
                        window.setRequestedSpeed(0, 5, CDbl(nudRequestedE.Value) / 0.47195)
                    Else
                        window.setRequestedSpeed(0, 5, CDbl(nudRequestedE.Value))
                    End If
                End If
            Else
                master = master
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter runs the mode-3 check on W1 and discards the result; the value is sent only from
    ''' ValueChanged.
    ''' </summary>
    Private Sub nudRequestedW1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudRequestedW1.KeyPress
        If e.KeyChar = Chr(13) Then
            notOutsideCFMref(nudRequestedW1.Value, 3)
        End If
    End Sub


    ''' <summary>
    ''' Any units code outside 0 to 2 divides the value by 0.47195, whereas the Y2 handler sends
    ''' codes other than 0 to 4 undivided. The check uses mode 0, the same as Y2.
    ''' </summary>
    Private Sub nudRequestedW1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRequestedW1.ValueChanged
        Try
            If Not (window Is Nothing) Then
                If units = 0 Or units = 1 Or units = 2 Then
                    If notOutsideCFMref(nudRequestedW1.Value, 0) = 1 Then
                        window.setRequestedSpeed(0, 3, CDbl(nudRequestedW1.Value))
                    End If
                Else
                    If notOutsideCFMref(nudRequestedW1.Value, 0) = 1 Then
                        window.setRequestedSpeed(0, 3, CDbl(nudRequestedW1.Value) / 0.47195)
                    End If
                End If
            End If
        Catch ex As Exception
            lblErrorMessage.Visible = lblErrorMessage.Visible
        End Try


    End Sub


    ''' <summary>
    ''' Enter runs the mode-3 check on W2 and ignores the result, as for W1.
    ''' </summary>
    Private Sub nudRequestedW2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudRequestedW2.KeyPress
        If e.KeyChar = Chr(13) Then
            notOutsideCFMref(nudRequestedW2.Value, 3)

        End If
    End Sub


    ''' <summary>
    ''' W2 is sent as slot 4 of row 0 under the same unit rule and check as W1.
    ''' </summary>
    Private Sub nudRequestedW2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRequestedW2.ValueChanged
        Try
            If Not (window Is Nothing) Then
                If units = 0 Or units = 1 Or units = 2 Then
                    If notOutsideCFMref(nudRequestedW2.Value, 0) = 1 Then
                        window.setRequestedSpeed(0, 4, CDbl(nudRequestedW2.Value))
                    End If
                Else
                    If notOutsideCFMref(nudRequestedW2.Value, 0) = 1 Then
                        window.setRequestedSpeed(0, 4, CDbl(nudRequestedW2.Value) / 0.47195)
                    End If
                End If
            End If
        Catch ex As Exception
            lblErrorMessage.Text = lblErrorMessage.Text 'hmm, doesn't do anything, but leave it in for debug
        End Try

    End Sub

    Private Sub nudRequestedE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudRequestedE.KeyPress
        If e.KeyChar = Chr(13) Then
            notOutsideCFMref(nudRequestedE.Value, 3)

        End If
    End Sub

    ''' <summary>
    ''' E is sent as slot 5 of row 0 under the same unit rule and check as W1.
    ''' </summary>
    Private Sub nudRequestedE_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRequestedE.ValueChanged
        Try
            If Not (window Is Nothing) Then
                If units = 0 Or units = 1 Or units = 2 Then
                    If notOutsideCFMref(nudRequestedE.Value, 0) = 1 Then
                        window.setRequestedSpeed(0, 5, CDbl(nudRequestedE.Value))
                    End If
                Else
                    If notOutsideCFMref(nudRequestedE.Value, 0) = 1 Then
                        window.setRequestedSpeed(0, 5, CDbl(nudRequestedE.Value) / 0.47195)
                    End If
                End If
            End If
        Catch ex As Exception
            lblErrorMessage.Visible = lblErrorMessage.Visible
        End Try

    End Sub

    ''' <summary>
    ''' Enter runs notOutsideRPM with True and ignores the result; the limit is sent only from
    ''' ValueChanged, which passes False.
    ''' </summary>
    Private Sub nudRequestedLimitG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudRequestedLimitG.KeyPress
        If e.KeyChar = Chr(13) Then
            notOutsideRPM(nudRequestedLimitG.Value, True)

        End If
    End Sub

    ''' <summary>
    ''' Limit boxes send row 1. For units 0, 2 and 4 the value goes through unchanged, and for 1 and
    ''' 3 it is divided by 0.47195, a different split from the airflow boxes, which divide for 3 and
    ''' 4. The check runs before the window test, so it is made even when window is Nothing.
    ''' </summary>
    Private Sub nudRequestedLimitG_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRequestedLimitG.ValueChanged
        Try


            If notOutsideRPM(nudRequestedLimitG.Value, False) Then
                If Not (window Is Nothing) Then
                    If units = 0 Or units = 2 Or units = 4 Then
                        window.setRequestedSpeed(1, 0, CDbl(nudRequestedLimitG.Value))
                    Else
                        window.setRequestedSpeed(1, 0, CDbl(nudRequestedLimitG.Value) / 0.47195)
                    End If
                End If
            End If
        Catch ex As Exception
            lblErrorMessage.Visible = lblErrorMessage.Visible
        End Try


    End Sub

    Private Sub nudRequestedLimitY1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudRequestedLimitY1.KeyPress

        If e.KeyChar = Chr(13) Then
            notOutsideRPM(nudRequestedLimitY1.Value, True)

        End If
    End Sub


    ''' <summary>
    ''' The Y1 limit goes to index 1 of row 1, with the same check and unit split as the G limit.
    ''' </summary>
    Private Sub nudRequestedLimitY1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRequestedLimitY1.ValueChanged
        Try


            If notOutsideRPM(nudRequestedLimitY1.Value, False) Then
                If Not (window Is Nothing) Then
                    If units = 0 Or units = 2 Or units = 4 Then
                        window.setRequestedSpeed(1, 1, CDbl(nudRequestedLimitY1.Value))
                    Else
                        window.setRequestedSpeed(1, 1, CDbl(nudRequestedLimitY1.Value) / 0.47195)
                    End If
                End If
            End If
        Catch ex As Exception
            lblErrorMessage.Visible = lblErrorMessage.Visible
        End Try

    End Sub

    Private Sub nudRequestedLimitY2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudRequestedLimitY2.KeyPress
        If e.KeyChar = Chr(13) Then
            notOutsideRPM(nudRequestedLimitY2.Value, True)

        End If
    End Sub

    ''' <summary>
    ''' The Y2 limit goes to index 2 of row 1 under the same rules.
    ''' </summary>
    Private Sub nudRequestedLimitY2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRequestedLimitY2.ValueChanged
        Try


            If notOutsideRPM(nudRequestedLimitY2.Value, False) Then
                If Not (window Is Nothing) Then
                    If units = 0 Or units = 2 Or units = 4 Then
                        window.setRequestedSpeed(1, 2, CDbl(nudRequestedLimitY2.Value))
                    Else
                        window.setRequestedSpeed(1, 2, CDbl(nudRequestedLimitY2.Value) / 0.47195)
                    End If
                End If
            End If
        Catch ex As Exception
            lblErrorMessage.Visible = lblErrorMessage.Visible
        End Try

    End Sub

    Private Sub nudRequestedLimitW1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudRequestedLimitW1.KeyPress
        If e.KeyChar = Chr(13) Then
            notOutsideRPM(nudRequestedLimitW1.Value, True)

        End If
    End Sub

    ''' <summary>
    ''' The W1 limit goes to index 3 of row 1 under the same rules.
    ''' </summary>
    Private Sub nudRequestedLimitW1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRequestedLimitW1.ValueChanged
        Try


            If notOutsideRPM(nudRequestedLimitW1.Value, False) Then
                If Not (window Is Nothing) Then
                    If units = 0 Or units = 2 Or units = 4 Then
                        window.setRequestedSpeed(1, 3, CDbl(nudRequestedLimitW1.Value))
                    Else
                        window.setRequestedSpeed(1, 3, CDbl(nudRequestedLimitW1.Value) / 0.47195)
                    End If
                End If
            End If
        Catch ex As Exception
            lblErrorMessage.Visible = lblErrorMessage.Visible
        End Try
    End Sub

    Private Sub nudRequestedLimitW2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudRequestedLimitW2.KeyPress
        If e.KeyChar = Chr(13) Then
            notOutsideRPM(nudRequestedLimitW2.Value, True)

        End If
    End Sub

    ''' <summary>
    ''' The W2 limit goes to index 4 of row 1 under the same rules.
    ''' </summary>
    Private Sub nudRequestedLimitW2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRequestedLimitW2.ValueChanged
        Try


            If notOutsideRPM(nudRequestedLimitW2.Value, False) Then
                If Not (window Is Nothing) Then
                    If units = 0 Or units = 2 Or units = 4 Then
                        window.setRequestedSpeed(1, 4, CDbl(nudRequestedLimitW2.Value))
                    Else
                        window.setRequestedSpeed(1, 4, CDbl(nudRequestedLimitW2.Value) / 0.47195)
                    End If
                End If
            End If
        Catch ex As Exception
            lblErrorMessage.Visible = lblErrorMessage.Visible
        End Try
    End Sub

    Private Sub nudRequestedLimitE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudRequestedLimitE.KeyPress
        If e.KeyChar = Chr(13) Then
            notOutsideRPM(nudRequestedLimitE.Value, True)

        End If
    End Sub

    ''' <summary>
    ''' The E limit goes to index 5 of row 1 under the same rules.
    ''' </summary>
    Private Sub nudRequestedLimitE_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRequestedLimitE.ValueChanged
        Try


            If notOutsideRPM(nudRequestedLimitE.Value, False) Then
                If Not (window Is Nothing) Then
                    If units = 0 Or units = 2 Or units = 4 Then
                        window.setRequestedSpeed(1, 5, CDbl(nudRequestedLimitE.Value))
                    Else
                        window.setRequestedSpeed(1, 5, CDbl(nudRequestedLimitE.Value) / 0.47195)
                    End If
                End If
            End If
        Catch ex As Exception
            lblErrorMessage.Visible = lblErrorMessage.Visible
        End Try
        ' everythingWait sits outside the Try, so it runs after every change of the E limit,
        ' whether or not the value passed the check or the send failed.
        everythingWait()

    End Sub

    ''' <summary>
    ''' Fills the shared Generic form with a plain-text help message in its label and sizes the
    ''' window around that label.
    ''' </summary>
    Private Sub BasicHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Generic.Text = "Basic Help"
        Generic.lblMessage.Visible = True
        ' Lines are separated with CR LF pairs, and each blank line adds a lone line feed.
        Generic.lblMessage.Text = "S.M.A.R.T. ""Software Managed Air-flow Rate and" + Chr(13) + Chr(10) +
            "Temperature""" + Chr(13) + Chr(10) +
            Chr(10) +
            "This program runs on a PC or laptop, and interfaces" + Chr(13) + Chr(10) +
            "with the Galritec SMART Control Board via USB." + Chr(13) + Chr(10) +
            Chr(10) +
            "This program displays the selected Air Handler Model," + Chr(13) + Chr(10) +
            "the Actual Airflow, the Actual Speed, and the" + Chr(13) + Chr(10) +
            "Requested Airflow and Speed Limits." + Chr(13) + Chr(10) +
            Chr(10) +
            "This program allows the user to select the units the" + Chr(13) + Chr(10) +
            "airflow is displayed in, and to change the Requested" + Chr(13) + Chr(10) +
            "Airflow and Speed Limits." + Chr(13) + Chr(10) +
            Chr(10) +
            "When any of the settings are selected by the" + Chr(13) + Chr(10) +
            "Thermostat, the appropriate setting is highlighted. A" + Chr(13) + Chr(10) +
            "white rectangle will appear behind the setting, and the" + Chr(13) + Chr(10) +
            "Requested Airflow and Requested Speed Limit will" + Chr(13) + Chr(10) +
            "turn from gray to black." + Chr(13) + Chr(10) +
            Chr(10) +
            "Once the desired settings are found the user can save" + Chr(13) + Chr(10) +
            "or load the complete configuration on the PC or laptop."

        ' The window is sized from the label's position and size with a 12-pixel margin on the
        ' right and bottom, plus 32 more pixels of height.
        Generic.Width = Generic.lblMessage.Location.X + Generic.lblMessage.Width + 12
        Generic.Height = 32 + Generic.lblMessage.Location.Y + Generic.lblMessage.Height + 12
        ' OK is hidden and Show is modeless, so the configuration form stays usable while the help
        ' window is open.
        Generic.OKButton.Visible = False
        Generic.Show()
        Generic.Focus()
    End Sub


    ''' <summary>
    ''' Model_Number is a default form instance, so repeated clicks bring the same window forward
    ''' instead of opening another.
    ''' </summary>
    Private Sub ModelNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModelNumberToolStripMenuItem.Click
        Model_Number.Show()
        Model_Number.Focus()
    End Sub

    Private Sub ActualAirflowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualAirflowToolStripMenuItem.Click
        Generic.Text = "Actual Airflow"
        ' The label is hidden and the rich text box shows formatted text instead. Generic is
        ' shared with the Basic Help item, so each caller sets every part it relies on.
        Generic.lblMessage.Visible = False
        ' The RTF sets the font size with \fs17, which is 8.5 points since RTF counts half points,
        ' wraps italic terms in \i and \i0, and ends each line with \par.
        Generic.RichTextBox1.Rtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}" & vbCrLf & _
            "\viewkind4\uc1\pard\f0\fs17 The number displayed underneath ""\i Actual\par" & vbCrLf & _
            "Airflow\i0 "" is the airflow that the air handler is\par" & vbCrLf & _
            "delivering. This value can be used to verify\par" & vbCrLf & _
            "airflow for commissioning and balance\par" & vbCrLf & _
            "reporting. Except for a slight lag while the\par" & vbCrLf & _
            "blower is ramping up or down, it is accurate at\par" & vbCrLf & _
            "all times including when the blower reaches\par" & vbCrLf & _
            "its \i Speed Limit\i0 .\par" & vbCrLf & _
            "\par" & vbCrLf & _
            "The \i Actual Airflow \i0 will be equal to the\par" & vbCrLf & _
            "\i Requested Airflow \i0 most of the time. If the\par" & vbCrLf & _
            "static pressure is high, the motor will operate\par" & vbCrLf & _
            "at its speed limit and the actual airflow will be\par" & vbCrLf & _
            "less than the requested airflow. If this occurs,\par" & vbCrLf & _
            "the SCB \i Airflow Check \i0 LED will flash an error\par" & vbCrLf & _
            "code to indicate this condition. For zone\par" & vbCrLf & _
            "damper systems this is expected when\par" & vbCrLf & _
            "dampers are closed. For all other systems, the\par" & vbCrLf & _
            "duct system is inadequate or there is some\par" & vbCrLf & _
            "obstruction (dirty filter, etc.) which must be\par" & vbCrLf & _
            "corrected. The maximum motor speed is 1800\par" & vbCrLf & _
            "RPM."
        ' The text box gets a fixed 222 by 290 size and the form is sized around it. With the box
        ' at (12, 12), the form becomes 12+222+12+5 = 251 wide and 32+12+290+12-10 = 336 high.
        Generic.RichTextBox1.Width = 222
        Generic.RichTextBox1.Height = 290
        Generic.Width = Generic.RichTextBox1.Location.X + Generic.RichTextBox1.Width + 12 + 5
        Generic.Height = 32 + Generic.RichTextBox1.Location.Y + Generic.RichTextBox1.Height + 12 - 10
        Generic.OKButton.Visible = False
        Generic.Show()
        Generic.Focus()
    End Sub

    ''' <summary>
    ''' Opens the default instance of Lock_to_Hi_Cool and brings it forward, the same way as
    ''' Model_Number.
    ''' </summary>
    Private Sub LocktoHiCoolToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocktoHiCoolToolStripMenuItem.Click
        Lock_to_Hi_Cool.Show()
        Lock_to_Hi_Cool.Focus()
    End Sub

End Class
