' Handles switching the configuration form between inch-pound units (CFM, sq ft) and SI units
' (l/s, m²), enabling controls for the auto or fixed ventilation mode, opening the getting-started
' form and saving the configuration to a text file. The two unit handlers convert the values
' already in the controls, including their limits and step sizes. The shared units field records
' which system the values are in, so a conversion runs only when the system actually changes and
' values are not scaled twice. Saving turns the SI requested flows and fresh-air flow back into
' CFM, so the file holds those fields in CFM whichever unit is shown.
Imports System
Imports System.IO.Ports
Imports System.Math
Imports System.Drawing

Partial Public Class ECM_Configuration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the mode label text and enables the controls for the selected ventilation mode. A
    ''' transparent pnlAirCycle_On background is treated as the air-cycle switch being off, and that
    ''' text replaces the mode name.
    ''' </summary>
    Private Sub fixedmoderadio()
        If rdoASHRAE.Checked = True Then
            If pnlAirCycle_On.BackColor = Color.Transparent Then
                lblASHRAE.Text = "(Air Cycle switch is off)"
            Else
                lblASHRAE.Text = "(Auto Mode)"
            End If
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
            ' The comfort and energy-saver choices are enabled only while the EAC box is checked.
            ' This routine never disables them.
            If chkEAC.CheckState = Windows.Forms.CheckState.Checked Then
                lblMaxComfort.Enabled = True
                lblEnergySaver.Enabled = True
                rdoMaxComfort.Enabled = True
                rdoEnergySaver.Enabled = True
            End If
        Else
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
        ' If neither radio button is checked, the Else branch above has just enabled the
        ' fixed-mode controls, and this block turns them off again. With Fixed Mode checked they
        ' stay enabled.
        If rdoFixedMode.Checked = False Then
            lblRun.Enabled = False
            nudPeriod.Enabled = False
            lblMinutesPeriod.Enabled = False
            lblEvery.Enabled = False
            nudDuration.Enabled = False
            lblHoursDuration.Enabled = False
            lblFanFlow.Enabled = False
            txtFanCFM.Enabled = False
            lblFixedCFM.Enabled = False
        End If
    End Sub

    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup

    End Sub

    ''' <summary>
    ''' Shows the Getting_Started form and brings it to the front. If it is already open, it is only
    ''' refocused.
    ''' </summary>
    Private Sub GettingStartedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GettingStartedToolStripMenuItem.Click
        Getting_Started.Show()
        Getting_Started.Focus()
    End Sub

    Private Sub IPEnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IPEnglishToolStripMenuItem.Click
        ' The item's state is read after the click has applied, so Checked here is the state the
        ' user just chose.
        If IPEnglishToolStripMenuItem.Checked = True Then
            SIMetricToolStripMenuItem.Checked = False
            ' Converts only when the values are currently metric (3 or 4). Units 0 or 2 means the
            ' values are already in CFM and sq ft, so clicking again changes nothing.
            If units = 3 Or units = 4 Then
                ' units is set to 1 right away and becomes 2 only after every value has been
                ' converted.
                units = 1
                'Metric to English-Click
                lblActualCFM.Text = "CFM"
                lblFanFlow.Text = "(Equals Fan Mode CFM)"
                lblRPM.Text = "RPM"
                lblSquareFeet.Text = "sq ft"
                lblMinimumCFM.Text = "CFM"
                lblDesiredCFM.Text = "CFM"
                lblAutoCFM.Text = "CFM"
                Diagnostics.lblUnits.Text = "ft³" & vbCrLf & "ft³" & vbCrLf & "%"
                Diagnostics.Label7.Text = "ft³"
                Diagnostics.Label6.Text = "Cubic feet of Fresh Air, 5 min totals"

                ' Empty text is skipped because "" cannot be converted to a number for the
                ' division. The result is not rounded, so 47.195 l/s becomes 100 CFM.
                If Not txtActualCFM.Text = "" Then
                    txtActualCFM.Text = txtActualCFM.Text / 0.47195
                End If
                If Not txtFanCFM.Text = "" Then
                    txtFanCFM.Text = txtFanCFM.Text / 0.47195
                End If

                ' Locked channels keep their number unchanged. An unlocked value is converted,
                ' then rounded to the nearest multiple of 5. For example, 47 l/s gives 99.59, and
                ' 99.59 / 5 = 19.92, which formats as "20", and 20 × 5 = 100 CFM.
                If Not chkLockG.Checked = True And Not nudRequestedG.Text = "" Then
                    nudRequestedG.Value = nudRequestedG.Value / 0.47195
                    nudRequestedG.Value = FormatNumber(nudRequestedG.Value / 5, 0)
                    nudRequestedG.Value = nudRequestedG.Value * 5
                End If
                If Not chkLockY1.Checked = True And Not nudRequestedY1.Text = "" Then
                    nudRequestedY1.Value = nudRequestedY1.Value / 0.47195
                    nudRequestedY1.Value = FormatNumber(nudRequestedY1.Value / 5, 0)
                    nudRequestedY1.Value = nudRequestedY1.Value * 5
                End If
                ' Unlike the other channels, Y2 has no lock check and is converted through its
                ' Text before being rounded to a multiple of 5.
                If Not nudRequestedY2.Text = "" Then
                    nudRequestedY2.Text = nudRequestedY2.Text / 0.47195
                    nudRequestedY2.Value = FormatNumber(nudRequestedY2.Value / 5, 0)
                    nudRequestedY2.Value = nudRequestedY2.Value * 5
                End If
                If Not chkLockW1.Checked = True And Not nudRequestedW1.Text = "" Then
                    nudRequestedW1.Value = nudRequestedW1.Value / 0.47195
                    nudRequestedW1.Value = FormatNumber(nudRequestedW1.Value / 5, 0)
                    nudRequestedW1.Value = nudRequestedW1.Value * 5
                End If
                If Not chkLockW2.Checked = True And Not nudRequestedW2.Text = "" Then
                    nudRequestedW2.Value = nudRequestedW2.Value / 0.47195
                    nudRequestedW2.Value = FormatNumber(nudRequestedW2.Value / 5, 0)
                    nudRequestedW2.Value = nudRequestedW2.Value * 5
                End If
                If Not chkLockE.Checked = True And Not nudRequestedE.Text = "" Then
                    nudRequestedE.Value = nudRequestedE.Value / 0.47195
                    nudRequestedE.Value = FormatNumber(nudRequestedE.Value / 5, 0)
                    nudRequestedE.Value = nudRequestedE.Value * 5
                End If

                ' Maximum is raised before Value and Minimum is raised after it. This keeps Value
                ' inside the range at each step, since NumericUpDown throws when Value is set
                ' outside Minimum..Maximum. For example, 92.9 m² becomes about 1000 sq ft.
                nudSquareFeet.Maximum = nudSquareFeet.Maximum / 0.092903
                If Not nudSquareFeet.Text = "" Then
                    nudSquareFeet.Value = nudSquareFeet.Value / 0.092903
                End If
                nudSquareFeet.Minimum = nudSquareFeet.Minimum / 0.092903


                ' The minimum flow is rounded to a whole CFM.
                If Not txtMinimumCFM.Text = "" Then
                    txtMinimumCFM.Text = FormatNumber(txtMinimumCFM.Text / 0.47195, 0)
                End If

                ' Maximum is raised before Value and Minimum afterwards, in the same order as for
                ' the square-footage box.
                nudActualFreshAir.Maximum = nudActualFreshAir.Maximum / 0.47195
                If Not nudActualFreshAir.Text = "" Then
                    nudActualFreshAir.Value = nudActualFreshAir.Value / 0.47195
                    If Not nudFreshAir.Text = "" Then
                        ' The auto-mode flow is the rounded fresh-air flow × 100 / nudFreshAir.
                        ' For example, 80 CFM at 20 gives 400. The air-cycle box then shows this
                        ' figure in auto mode, the fan flow in fixed mode, or nothing.
                        txtAutoModeFlowRate.Text = FormatNumber(nudActualFreshAir.Text, 0) * 100.0 / (nudFreshAir.Text)
                        If rdoASHRAE.Checked = True Then
                            txtAirCycleASHRAE.Text = txtAutoModeFlowRate.Text
                        ElseIf rdoFixedMode.Checked = True Then
                            txtAirCycleASHRAE.Text = txtFanCFM.Text
                        Else
                            txtAirCycleASHRAE.Text = ""
                        End If
                    End If
                End If
                nudActualFreshAir.Minimum = nudActualFreshAir.Minimum / 0.47195
                ' The air-cycle box is enabled exactly when lblDisabled is hidden.
                txtAirCycleASHRAE.Enabled = Not lblDisabled.Visible

                ' English values are whole numbers, so every box is set to show no decimals.
                nudRequestedG.DecimalPlaces = 0
                nudRequestedY1.DecimalPlaces = 0
                nudRequestedY2.DecimalPlaces = 0
                nudRequestedW1.DecimalPlaces = 0
                nudRequestedW2.DecimalPlaces = 0
                nudRequestedE.DecimalPlaces = 0
                nudSquareFeet.DecimalPlaces = 0
                nudActualFreshAir.DecimalPlaces = 0

                ' Each step size is scaled by the same factor as its value, so one click keeps the
                ' same physical size. For example, a 2.36 l/s step becomes 5 CFM.
                nudRequestedG.Increment = nudRequestedG.Increment / 0.47195
                nudRequestedY1.Increment = nudRequestedY1.Increment / 0.47195
                nudRequestedY2.Increment = nudRequestedY2.Increment / 0.47195
                nudRequestedW1.Increment = nudRequestedW1.Increment / 0.47195
                nudRequestedW2.Increment = nudRequestedW2.Increment / 0.47195
                nudRequestedE.Increment = nudRequestedE.Increment / 0.47195
                nudSquareFeet.Increment = nudSquareFeet.Increment / 0.092903
                nudActualFreshAir.Increment = nudActualFreshAir.Increment / 0.47195

                units = 2
            End If
        Else
            ' Clicking the checked English item to clear it re-checks it, so this item cannot be
            ' turned off by clicking it.
            IPEnglishToolStripMenuItem.Checked = True
        End If
    End Sub

    Private Sub SIMetricToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SIMetricToolStripMenuItem.Click
        If SIMetricToolStripMenuItem.Checked = True Then
            IPEnglishToolStripMenuItem.Checked = False
            ' Converts only from English states 0, 1 or 2, with 0 treated as English. Once in
            ' metric (4), clicking again changes nothing. units becomes 3 at once and 4 after the
            ' conversion.
            If units = 0 Or units = 1 Or units = 2 Then
                units = 3
                'English to Metric-Click
                lblActualCFM.Text = "l/s"
                lblFanFlow.Text = "(Equals Fan Mode l/s)"
                lblRPM.Text = "r/min"
                lblSquareFeet.Text = "m²"
                lblMinimumCFM.Text = "l/s"
                lblDesiredCFM.Text = "l/s"
                lblAutoCFM.Text = "l/s"
                Diagnostics.lblUnits.Text = "m³" & vbCrLf & "m³" & vbCrLf & "%"
                Diagnostics.Label7.Text = "m³"
                Diagnostics.Label6.Text = "Cubic meters of Fresh Air, 5 min totals"

                ' 1 CFM is 0.47195 l/s, written here as 4.7195 × 0.1. For example, 100 CFM becomes
                ' 47.195 l/s. Empty text is skipped because it cannot be multiplied.
                If Not txtActualCFM.Text = "" Then
                    txtActualCFM.Text = txtActualCFM.Text * 4.7195 * 0.1
                End If
                If Not txtFanCFM.Text = "" Then
                    txtFanCFM.Text = txtFanCFM.Text * 4.7195 * 0.1
                End If

                nudRequestedG.DecimalPlaces = 0
                nudRequestedY1.DecimalPlaces = 0
                nudRequestedY2.DecimalPlaces = 0
                nudRequestedW1.DecimalPlaces = 0
                nudRequestedW2.DecimalPlaces = 0
                nudRequestedE.DecimalPlaces = 0
                ' Area and fresh-air flow keep one decimal in metric, while the requested flows
                ' stay whole numbers.
                nudSquareFeet.DecimalPlaces = 1
                nudActualFreshAir.DecimalPlaces = 1

                ' Locked channels keep their number. Unlike the English conversion, metric values
                ' are not rounded to multiples of 5.
                If Not chkLockG.Checked = True And Not nudRequestedG.Text = "" Then
                    nudRequestedG.Value = nudRequestedG.Value * 4.7195 * 0.1
                End If
                If Not chkLockY1.Checked = True And Not nudRequestedY1.Text = "" Then
                    nudRequestedY1.Value = nudRequestedY1.Value * 4.7195 * 0.1
                End If
                If Not nudRequestedY2.Text = "" Then
                    nudRequestedY2.Text = nudRequestedY2.Text * 4.7195 * 0.1
                End If
                If Not chkLockW1.Checked = True And Not nudRequestedW1.Text = "" Then
                    nudRequestedW1.Value = nudRequestedW1.Value * 4.7195 * 0.1
                End If
                If Not chkLockW2.Checked = True And Not nudRequestedW2.Text = "" Then
                    nudRequestedW2.Value = nudRequestedW2.Value * 4.7195 * 0.1
                End If
                If Not chkLockE.Checked = True And Not nudRequestedE.Text = "" Then
                    nudRequestedE.Value = nudRequestedE.Value * 4.7195 * 0.1
                End If

                ' Minimum is lowered before Value and Maximum is lowered after it. Shrinking
                ' values in this order keeps Value within the range at every step. For example,
                ' 1000 sq ft becomes 92.903 m², shown as 92.9.
                nudSquareFeet.Minimum = nudSquareFeet.Minimum * 0.092903
                If Not nudSquareFeet.Text = "" Then
                    nudSquareFeet.Value = nudSquareFeet.Value * 0.092903
                    nudSquareFeet.Text = FormatNumber(nudSquareFeet.Text, 1)
                End If
                nudSquareFeet.Maximum = nudSquareFeet.Maximum * 0.092903

                ' The minimum flow is converted and then shown with one decimal.
                If Not txtMinimumCFM.Text = "" Then
                    txtMinimumCFM.Text = txtMinimumCFM.Text * 4.7195 * 0.1
                    txtMinimumCFM.Text = FormatNumber(txtMinimumCFM.Text, 1)
                End If
                ' Minimum is lowered first and Maximum last, so Value stays within the range while
                ' it shrinks.
                nudActualFreshAir.Minimum = nudActualFreshAir.Minimum * 4.7195 * 0.1
                If Not nudActualFreshAir.Text = "" Then
                    nudActualFreshAir.Value = nudActualFreshAir.Value * 4.7195 * 0.1
                    If Not nudFreshAir.Text = "" Then
                        ' Here the quotient itself is rounded. For example, 37.8 l/s × 100 / 20 =
                        ' 189.
                        txtAutoModeFlowRate.Text = (nudActualFreshAir.Text) * 100.0 / (nudFreshAir.Text)
                        txtAutoModeFlowRate.Text = FormatNumber(txtAutoModeFlowRate.Text, 0)

                        If rdoASHRAE.Checked = True Then
                            txtAirCycleASHRAE.Text = txtAutoModeFlowRate.Text
                        ElseIf rdoFixedMode.Checked = True Then
                            txtAirCycleASHRAE.Text = txtFanCFM.Text
                        Else
                            txtAirCycleASHRAE.Text = ""
                        End If
                    End If
                End If
                nudActualFreshAir.Maximum = nudActualFreshAir.Maximum * 4.7195 * 0.1
                txtAirCycleASHRAE.Enabled = Not lblDisabled.Visible

                ' Step sizes shrink by the same factor as the values. For example, a 5 CFM step
                ' becomes 2.36 l/s.
                nudRequestedG.Increment = nudRequestedG.Increment * 4.7195 * 0.1
                nudRequestedY1.Increment = nudRequestedY1.Increment * 4.7195 * 0.1
                nudRequestedY2.Increment = nudRequestedY2.Increment * 4.7195 * 0.1
                nudRequestedW1.Increment = nudRequestedW1.Increment * 4.7195 * 0.1
                nudRequestedW2.Increment = nudRequestedW2.Increment * 4.7195 * 0.1
                nudRequestedE.Increment = nudRequestedE.Increment * 4.7195 * 0.1
                nudSquareFeet.Increment = nudSquareFeet.Increment * 0.092903
                nudActualFreshAir.Increment = nudActualFreshAir.Increment * 4.7195 * 0.1
                units = 4
            End If
        Else
            ' Clicking the checked metric item to clear it re-checks it, mirroring the English
            ' handler.
            SIMetricToolStripMenuItem.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the configuration chosen by the user to a file. If the dialog is cancelled, nothing
    ''' is written.
    ''' </summary>
    Private Sub SaveCurrentConfigurationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCurrentConfigurationToolStripMenuItem.Click
        Dim dialogBoxResult As DialogResult
        ' Any exception ends the save with a message. The file is written only if every step
        ' before WriteAllText succeeds.
        Try
            dialogBoxResult = dlgSave.ShowDialog()
            If dialogBoxResult = Windows.Forms.DialogResult.OK Then
                ' The serial port setting from Comm1 is the first field of the line.
                Dim Result As String = Comm1.CommPort
                Dim UnitModel As String = "0"
                Dim UnitAux As String = "0"
                Dim UnitCapacity As String = "0"
                ' The model and aux fields come from window.getModel. The "0" strings are their
                ' starting values.
                Call window.getModel(UnitModel, UnitAux, UnitCapacity)
                ' A model value of 65535 is written as 0. The string is converted to a number for
                ' this comparison.
                If UnitModel = 65535 Then
                    UnitModel = 0
                End If
                ' The file is one space-separated line: port, model, aux, six requested flows,
                ' six limits, fresh-air flow, fresh-air percent, period and duration.
                ' UnitCapacity is not written.
                Result = Result & " " & UnitModel & " " & UnitAux
                ' In English mode the requested flows are written exactly as displayed. In metric
                ' mode they are divided by 0.47195 and rounded, so 47.2 l/s is written as 100.
                If IPEnglishToolStripMenuItem.Checked = True Then
                    Result = Result & " " & nudRequestedG.Text & " " & nudRequestedY1.Text & " " & nudRequestedY2.Text & " " & nudRequestedW1.Text & " " & nudRequestedW2.Text & " " & nudRequestedE.Text
                ElseIf SIMetricToolStripMenuItem.Checked = True Then
                    Result = Result & " " & FormatNumber(nudRequestedG.Value / 0.47195, 0) & " " & FormatNumber(nudRequestedY1.Value / 0.47195, 0) & " " & FormatNumber(nudRequestedY2.Value / 0.47195, 0) & " " & FormatNumber(nudRequestedW1.Value / 0.47195, 0) & " " & FormatNumber(nudRequestedW2.Value / 0.47195, 0) & " " & FormatNumber(nudRequestedE.Value / 0.47195, 0)
                End If
                ' The limit values are written as displayed, with no unit conversion.
                Result = Result & " " & nudRequestedLimitG.Text & " " & nudRequestedLimitY1.Text & " " & nudRequestedLimitY2.Text & " " & nudRequestedLimitW1.Text & " " & nudRequestedLimitW2.Text & " " & nudRequestedLimitE.Text

                If IPEnglishToolStripMenuItem.Checked = True Then
                    Result = Result & " " & nudActualFreshAir.Text
                ElseIf SIMetricToolStripMenuItem.Checked = True Then
                    ' Convert.ToUInt16 rounds to the nearest whole number, with ties going to the
                    ' even number. A result above 65535 raises OverflowException, which the Catch
                    ' reports.
                    Result = Result & " " & System.Convert.ToUInt16(nudActualFreshAir.Value / 0.47195)
                End If
                ' The fresh-air percentage, period and duration are written as displayed in both
                ' unit systems.
                Result = Result & " " & nudFreshAir.Text

                Result = Result & " " & nudPeriod.Text & " " & nudDuration.Text
                ' The file chosen in the dialog is written, and each save replaces the whole file.
                My.Computer.FileSystem.WriteAllText(dlgSave.FileName, Result, False)
            End If
        Catch ex As Exception
            MsgBox("ERROR. The configuration could not be saved." & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Save Configuration")
        End Try
    End Sub

End Class
