' Range-checks the airflow and speed entries on the configuration form against limits that come
' from window, then passes accepted values on through window.getRequestedSpeed. SetCFMTextBox and
' SetRPMTextBox are the entry points. They call the notOutside* checkers, which return 1 when a
' value is in range, 0 when it is out of range and 255 when the text is blank or unreadable, and
' turn that into a Byte result where bit 1 means out of range and bit 2 means blank or unreadable.
' Once a field has lost focus, its value is checked, possibly clamped, and sent right away. While
' the field still has focus, an in-range value is sent only after lastValue has seen the same text
' twice, and an out-of-range value is handed to VerifyTimer through verifyIndex and verifyValue.
' When units is 3 or 4, airflow text is treated as l/s and converted to CFM using 0.47195 (written
' as 4.7195 * 0.1).
Option Explicit On

Partial Public Class ECM_Configuration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks airflow against window.getMinSpeed(0) and window.getMaxSpeed(0), both compared in
    ''' CFM. It returns 1 in range, 0 out of range, and 255 for empty text or any exception, such as
    ''' non-numeric text. value is ByVal, so any clamping below stays local and never reaches the
    ''' caller.
    ''' </summary>
    Private Function notOutsideCFMval(ByVal value As String, ByVal changeIt As Byte)
        Try
            If Not value = "" Then
                notOutsideCFMval = 1
                Dim minimum As Double
                Dim maximum As Double
                Dim temp As String

                If units = 3 Or units = 4 Then
                    ' For example, with value "100" (l/s), 100.00039 / 0.47195 = 211.887..., which
                    ' the next step cuts to "211" CFM before it is compared with the limits.
                    temp = (CDbl(value) + 0.0003899999999999999) / 0.47195
                    ' The fraction is dropped only if the converted text uses "." as its decimal
                    ' separator. Otherwise the full fractional value is compared.
                    If temp.IndexOf(".") >= 0 Then
                        temp = temp.Remove(temp.IndexOf("."))
                    End If
                Else
                    temp = value
                End If

                minimum = window.getMinSpeed(0)
                maximum = window.getMaxSpeed(0)

                If CDbl(temp) < minimum Then
                    notOutsideCFMval = 0
                    ' The limit is converted back to l/s, so both the clamped value and the
                    ' message use the unit the user typed. A limit of 250 CFM becomes 117.9875
                    ' l/s, and the message then reads 250 CFM (118 l/s).
                    If units = 3 Or units = 4 Then minimum = minimum * 4.7195 * 0.1
                    ' changeIt works as flags. Any value above 0 clamps a value that is too low,
                    ' and a value above 1 also shows Parameter_Error.
                    If changeIt > 0 Then value = minimum
                    If changeIt > 1 Then
                        Parameter_Error.Label1.Text = "Sorry, the minimum airflow allowed" & vbLf & vbCr & "for this model is "
                        If units = 3 Or units = 4 Then
                            Parameter_Error.Label1.Text = Parameter_Error.Label1.Text & FormatNumber((minimum / 0.47195), 0) & " CFM (" & FormatNumber(minimum, 0)
                        Else
                            Parameter_Error.Label1.Text = Parameter_Error.Label1.Text & FormatNumber(minimum, 0) & " CFM (" & FormatNumber(minimum * 4.7195 * 0.1, 0)

                        End If
                        Parameter_Error.Label1.Text = Parameter_Error.Label1.Text & " l/s)." & vbLf & vbCr & "Please choose another value."
                        Parameter_Error.Show()
                    End If
                ElseIf CDbl(temp) > maximum Then
                    notOutsideCFMval = 0
                    If units = 3 Or units = 4 Then maximum = maximum * 4.7195 * 0.1
                    ' For a value that is too high, only an odd changeIt clamps, and 2 or more
                    ' shows the message. So 1 clamps silently on both sides, while 4 clamps only a
                    ' value that is too low but reports both.
                    If changeIt Mod 2 = 1 Then value = maximum
                    If changeIt >= 2 Then
                        Parameter_Error.Label1.Text = "Sorry, the maximum airflow allowed" & vbLf & vbCr & "for this model is "
                        If units = 3 Or units = 4 Then
                            Parameter_Error.Label1.Text = Parameter_Error.Label1.Text & FormatNumber((maximum / 0.47195), 0) & " CFM (" & FormatNumber(maximum, 0)
                        Else
                            Parameter_Error.Label1.Text = Parameter_Error.Label1.Text & FormatNumber(maximum, 0) & " CFM (" & FormatNumber(maximum * 4.7195 * 0.1, 0)
                        End If
                        Parameter_Error.Label1.Text = Parameter_Error.Label1.Text & " l/s)." & vbLf & vbCr & "Please choose another value."
                        Parameter_Error.Show()
                    End If
                End If
            Else
                notOutsideCFMval = 255
            End If
        Catch ex As Exception
            notOutsideCFMval = 255
        End Try
    End Function

    ''' <summary>
    ''' Same check as notOutsideCFMval, but value is ByRef, so a clamp writes the limit back. When a
    ''' caller passes textbox.Text, VB copies the new string back into that property after the call.
    ''' </summary>
    Private Function notOutsideCFMref(ByRef value As String, ByVal changeIt As Byte)
        Try
            If Not value = "" Then
                notOutsideCFMref = 1
                Dim minimum As Double
                Dim maximum As Double
                Dim temp As String

                If units = 3 Or units = 4 Then
                    temp = (CDbl(value) + 0.0003899999999999999) / 0.47195
                    If temp.IndexOf(".") >= 0 Then
                        temp = temp.Remove(temp.IndexOf("."))
                    End If
                Else
                    temp = value
                End If

                minimum = window.getMinSpeed(0)
                maximum = window.getMaxSpeed(0)

                If CDbl(temp) < minimum Then
                    notOutsideCFMref = 0
                    If units = 3 Or units = 4 Then minimum = minimum * 4.7195 * 0.1
                    If changeIt > 0 Then value = minimum
                    If changeIt > 1 Then
                        Parameter_Error.Label1.Text = "Sorry, the minimum airflow allowed" & vbLf & vbCr & "for this model is "
                        If units = 3 Or units = 4 Then
                            Parameter_Error.Label1.Text = Parameter_Error.Label1.Text & FormatNumber((minimum / 0.47195), 0) & " CFM (" & FormatNumber(minimum, 0)
                        Else
                            Parameter_Error.Label1.Text = Parameter_Error.Label1.Text & FormatNumber(minimum, 0) & " CFM (" & FormatNumber(minimum * 4.7195 * 0.1, 0)

                        End If
                        Parameter_Error.Label1.Text = Parameter_Error.Label1.Text & " l/s)." & vbLf & vbCr & "Please choose another value."
                        Parameter_Error.Show()
                    End If
                ElseIf CDbl(temp) > maximum Then
                    notOutsideCFMref = 0
                    If units = 3 Or units = 4 Then maximum = maximum * 4.7195 * 0.1
                    If changeIt Mod 2 = 1 Then value = maximum
                    If changeIt >= 2 Then
                        Parameter_Error.Label1.Text = "Sorry, the maximum airflow allowed" & vbLf & vbCr & "for this model is "
                        If units = 3 Or units = 4 Then
                            Parameter_Error.Label1.Text = Parameter_Error.Label1.Text & FormatNumber((maximum / 0.47195), 0) & " CFM (" & FormatNumber(maximum, 0)
                        Else
                            Parameter_Error.Label1.Text = Parameter_Error.Label1.Text & FormatNumber(maximum, 0) & " CFM (" & FormatNumber(maximum * 4.7195 * 0.1, 0)
                        End If
                        Parameter_Error.Label1.Text = Parameter_Error.Label1.Text & " l/s)." & vbLf & vbCr & "Please choose another value."
                        Parameter_Error.Show()
                    End If
                End If
            Else
                notOutsideCFMref = 255
            End If
        Catch ex As Exception
            notOutsideCFMref = 255
        End Try
    End Function

    Private Function notOutsideRPM(ByRef value As String, ByVal changeIt As Boolean)
        ' Blank text returns 255 without reading any limits.
        If value = "" Then
            notOutsideRPM = 255
        Else
            Dim minimum As UInt16
            Dim maximum As UInt16
            ' RPM limits use index 1 of the same min/max speed getters that airflow reads at index
            ' 0.
            minimum = window.getMinSpeed(1)
            maximum = window.getMaxSpeed(1)

            notOutsideRPM = 1
            ' This compares the string with a UInt16 numerically. There is no Try here, so
            ' non-numeric text throws to the caller, and SetRPMTextBox catches it there.
            If value < minimum Then
                notOutsideRPM = 0
                ' changeIt True both shows the message and clamps value through ByRef. False only
                ' reports the result.
                If changeIt Then
                    Parameter_Error.Label1.Text = "Sorry, the minimum speed allowed" & vbLf & vbCr & "for this model is " & minimum & " RPM." & vbLf & vbCr & "Please choose another value."
                    Parameter_Error.Show()
                    value = minimum
                End If
            ElseIf value > maximum Then
                notOutsideRPM = 0
                If changeIt Then
                    Parameter_Error.Label1.Text = "Sorry, the maximum speed allowed" & vbLf & vbCr & "for this model is " & maximum & " RPM." & vbLf & vbCr & "Please choose another value."
                    Parameter_Error.Show()
                    value = maximum
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Checks only a lower bound, window.getMinimumAirflow(), and returns 1, 0 or 255 in the same
    ''' way as the airflow checks.
    ''' </summary>
    Private Function notOutsideVentilation(ByRef value As String, ByVal changeIt As Byte)
        Try
            If Not value = "" Then
                notOutsideVentilation = 1
                Dim minimum As Double
                Dim temp As String

                If units = 3 Or units = 4 Then
                    ' The conversion matches the airflow checks, but the offset added before
                    ' dividing by 0.47195 is 0.0341.
                    temp = (CDbl(value) + 0.0341000000000005) / 0.47195
                    If temp.IndexOf(".") >= 0 Then
                        temp = temp.Remove(temp.IndexOf("."))
                    End If
                Else
                    If Not CDbl(value) = 0 Then value = value
                    temp = value
                End If

                minimum = window.getMinimumAirflow()

                If CDbl(temp) < minimum Then
                    notOutsideVentilation = 0
                    If units = 3 Or units = 4 Then minimum = minimum * 4.7195 * 0.1
                    ' A value below the minimum is always clamped, whatever changeIt is. In units
                    ' 3 or 4 the clamped value is in l/s.
                    value = minimum
                End If
            Else
                notOutsideVentilation = 255
                ' Blank text is refilled from nudActualFreshAir when changeIt is non-zero.
                If changeIt Then value = nudActualFreshAir.Value
            End If
        Catch ex As Exception
            notOutsideVentilation = 255
        End Try
    End Function

    ''' <summary>
    ''' Returns a result from window.getRequestedSpeed when the value is accepted; otherwise it
    ''' returns bit flags, 1 for out of range and 2 for blank or unreadable. index1 and index2
    ''' select the lastValue slot, and they are combined into the flat index index1 * 6 + index2.
    ''' </summary>
    Private Function SetCFMTextBox(ByVal textbox As NumericUpDown, ByVal check As Boolean, ByVal index1 As Byte, ByVal index2 As Byte) As Byte
        Dim output As Byte
        Dim temp As String = ""
        Dim temp2 As Byte
        Try
            If IPEnglishToolStripMenuItem.Checked Then
                If Not textbox.Focused Then
                    If check Then
                        ' changeIt 1 clamps silently on either side. The clamped text is not sent;
                        ' only bit 1 is returned.
                        temp2 = notOutsideCFMref(textbox.Text, 1)
                        If temp2 = 0 Then
                            output = output Or 1
                        ElseIf temp2 = 1 Then
                            ' For example, index1 2 and index2 3 give the flat index 15. Its
                            ' result replaces output, which is still 0 at this point.
                            output = window.getRequestedSpeed(index1, index2, textbox.Text, lastfocus, index1 * 6 + index2)
                        Else
                            output = output Or 2
                            ' Blank or unreadable text is still passed on, but with 26 in place of
                            ' the field's flat index.
                            window.getRequestedSpeed(index1, index2, textbox.Text, lastfocus, 26)
                        End If
                    Else
                        ' changeIt 4 shows the message for either limit, but clamps only a value
                        ' that is too low. The text, clamped or not, is still sent with the
                        ' field's index.
                        temp2 = notOutsideCFMref(textbox.Text, 4)
                        If temp2 = 0 Then
                            output = output Or 1
                            window.getRequestedSpeed(index1, index2, textbox.Text, lastfocus, index1 * 6 + index2)
                        ElseIf temp2 = 1 Then
                            output = window.getRequestedSpeed(index1, index2, textbox.Text, lastfocus, index1 * 6 + index2)
                        Else
                            output = output Or 2
                            window.getRequestedSpeed(index1, index2, textbox.Text, lastfocus, 26)
                        End If

                    End If
                    ' Clearing lastValue means the next focused edit has to be seen twice again
                    ' before it is sent.
                    lastValue(index1)(index2) = ""
                Else

                    ' While the user is still typing, the value is never changed or reported. It
                    ' is only classified, and lastfocus records this field.
                    temp2 = notOutsideCFMval(textbox.Text, 0)
                    lastfocus = index1 * 6 + index2
                    If temp2 = 0 Then
                        output = output Or 1
                        ' Out-of-range text is left for VerifyTimer to handle later, through
                        ' verifyIndex and verifyValue.
                        VerifyTimer.Enabled = True
                        verifyIndex = index1 * 6 + index2
                        verifyValue = textbox.Text
                    ElseIf temp2 = 1 Then
                        ' Debounce: the first call with new text only stores it. A second call
                        ' with the same text sends it and clears the slot.
                        If lastValue(index1)(index2) = textbox.Text Then
                            output = window.getRequestedSpeed(index1, index2, textbox.Text, lastfocus, index1 * 6 + index2)
                            lastValue(index1)(index2) = ""
                        Else
                            lastValue(index1)(index2) = textbox.Text
                        End If
                    Else
                        output = output Or 2
                        ' Unlike the unfocused path, blank text here is sent with the field's own
                        ' index instead of 26.
                        window.getRequestedSpeed(index1, index2, textbox.Text, lastfocus, index1 * 6 + index2)
                    End If
                End If

            ElseIf SIMetricToolStripMenuItem.Checked Then
                If Not textbox.Text = "" Then
                    ' temp holds the entered l/s converted to CFM and is what gets sent. Text that
                    ' is non-empty but non-numeric throws here and ends in the bit 2 result.
                    temp = CDbl(textbox.Text) / 0.47195
                End If
                If Not textbox.Focused Then
                    If check Then
                        temp2 = notOutsideCFMref(textbox.Text, 1)
                        If temp2 = 0 Then
                            output = output Or 1
                        ElseIf temp2 = 1 Then
                            output = window.getRequestedSpeed(index1, index2, temp, lastfocus, index1 * 6 + index2)
                        Else
                            output = output Or 2
                            window.getRequestedSpeed(index1, index2, temp, lastfocus, 26)
                            ' The field is rewritten as temp * 0.47195, which is the entered l/s
                            ' after a round trip through CFM.
                            If Not temp = "" Then textbox.Text = CDbl(temp) * 4.7195 * 0.1
                        End If
                    Else
                        temp2 = notOutsideCFMref(textbox.Text, 4)
                        If temp2 = 0 Then
                            output = output Or 1
                            ' temp was computed before the clamp, so the possibly clamped text is
                            ' converted to CFM again here rather than reusing temp.
                            window.getRequestedSpeed(index1, index2, CDbl(textbox.Text) / 0.47195, lastfocus, index1 * 6 + index2)
                        ElseIf temp2 = 1 Then
                            output = window.getRequestedSpeed(index1, index2, temp, lastfocus, index1 * 6 + index2)
                        Else
                            output = output Or 2
                            window.getRequestedSpeed(index1, index2, temp, lastfocus, 26)
                            If Not temp = "" Then textbox.Text = CDbl(temp) * 4.7195 * 0.1
                        End If

                    End If
                    lastValue(index1)(index2) = ""
                Else
                    temp2 = notOutsideCFMval(textbox.Text, 0)
                    lastfocus = index1 * 6 + index2
                    If temp2 = 0 Then
                        output = output Or 1
                        VerifyTimer.Enabled = True
                        verifyIndex = index1 * 6 + index2
                        verifyValue = textbox.Text
                    ElseIf temp2 = 1 Then
                        If lastValue(index1)(index2) = textbox.Text Then
                            output = window.getRequestedSpeed(index1, index2, temp, lastfocus, index1 * 6 + index2)
                            lastValue(index1)(index2) = ""
                        Else
                            lastValue(index1)(index2) = textbox.Text
                        End If
                    Else
                        output = output Or 2
                        window.getRequestedSpeed(index1, index2, temp, lastfocus, index1 * 6 + index2)
                        If Not temp = "" Then textbox.Text = CDbl(temp) * 4.7195 * 0.1
                    End If

                End If

            End If
        Catch ex As Exception
            ' Any exception ends processing and, as for unreadable text, sets bit 2. The bits set
            ' before it are still returned.
            output = output Or 2
        End Try
        Return output

    End Function

    ''' <summary>
    ''' Follows the same focus, debounce and timer steps as SetCFMTextBox, but for RPM with no unit
    ''' conversion. The RPM check always clamps and reports once the field has lost focus.
    ''' </summary>
    Private Function SetRPMTextBox(ByVal textbox As NumericUpDown, ByVal index1 As Byte, ByVal index2 As Byte) As Byte
        Dim output As Byte
        Dim temp2 As Byte
        Try
            If Not textbox.Focused Then
                ' Passing True shows the message and clamps textbox.Text through ByRef copy-back.
                ' The clamped value is then sent while bit 1 is set.
                temp2 = notOutsideRPM(textbox.Text, True)
                If temp2 = 0 Then
                    output = output Or 1
                    window.getRequestedSpeed(index1, index2, textbox.Text, lastfocus, index1 * 6 + index2)
                ElseIf temp2 = 1 Then
                    output = window.getRequestedSpeed(index1, index2, textbox.Text, lastfocus, index1 * 6 + index2)
                Else
                    output = output Or 2
                    window.getRequestedSpeed(index1, index2, textbox.Text, lastfocus, 26)
                End If
                lastValue(index1)(index2) = ""
            Else
                ' While the field is focused, nothing is changed or reported, and out-of-range
                ' text goes to VerifyTimer.
                temp2 = notOutsideRPM(textbox.Text, False)
                lastfocus = index1 * 6 + index2
                If temp2 = 0 Then
                    output = output Or 1
                    VerifyTimer.Enabled = True
                    verifyIndex = index1 * 6 + index2
                    verifyValue = textbox.Text
                ElseIf temp2 = 1 Then
                    ' A value is sent only on a second call with identical text, the same rule as
                    ' the airflow path.
                    If lastValue(index1)(index2) = textbox.Text Then
                        output = window.getRequestedSpeed(index1, index2, textbox.Text, lastfocus, index1 * 6 + index2)
                        lastValue(index1)(index2) = ""
                    Else
                        lastValue(index1)(index2) = textbox.Text
                    End If
                Else
                    output = output Or 2
                    window.getRequestedSpeed(index1, index2, textbox.Text, lastfocus, index1 * 6 + index2)
                End If
            End If
        Catch ex As Exception
            ' Exceptions, including non-numeric text thrown from notOutsideRPM, are swallowed
            ' without setting a bit. Whatever was already in output is returned.
            temp2 = temp2
        End Try
        Return output

    End Function
End Class
