<Collection("Program")>
Public Class ReadoutTests
    ''' <summary>J3: the model, firmware, actual airflow and speed, the active call's row and the static-pressure warning.</summary>
    <Fact>
    Public Sub LiveReadout()
        Dim main As ECM_Configuration = Connected.Form()
        Assert.True(PumpUntil(Function() main.txtActualCFM.Text = main.nudRequestedY1.Text))
        Assert.Equal(CInt(main.nudRequestedY1.Value * 1800 / 1200), CInt(main.txtActualSpeed.Text))
        Assert.Equal("3.10", main.lblVersionNumber.Text)
        Assert.Equal(Color.Yellow, main.pnl3642.BackColor)
        Assert.Equal(Color.Transparent, main.pnl1218.BackColor)
        Assert.Equal(Color.Yellow, main.pnlY1.BackColor)
        Assert.Equal(Color.Transparent, main.pnlG.BackColor)
        Assert.True(main.lblHiStatic.Visible)
        Assert.Contains("High Static Pressure", main.lblHiStatic.Text)
    End Sub

    ''' <summary>J4: the switch panels show the positions in the board's switch word (812: Air Cycle on, reversing valve O).</summary>
    <Fact>
    Public Sub SwitchesTab()
        Dim main As ECM_Configuration = Connected.Form()
        Assert.Equal(Color.Yellow, main.pnlAirCycle_On.BackColor)
        Assert.Equal(Color.Yellow, main.pnlRevValve_O.BackColor)
        Assert.Equal(Color.Transparent, main.pnlHumSpd_Hi.BackColor)
        Assert.Equal(Color.Transparent, main.pnlLeader.BackColor)
    End Sub

    ''' <summary>
    ''' J12: SI shows airflow in l/s and IP in CFM again, while the board keeps its values; in Fixed
    ''' Mode the Air Cycle flow is the Fan box's value, converted once (issue 11, 3).
    ''' </summary>
    <Fact>
    Public Sub UnitsBothWays()
        Dim main As ECM_Configuration = Connected.Form()
        Dim fan As Decimal = main.nudRequestedG.Value
        Dim actual As Double = CDbl(main.txtActualCFM.Text)
        main.rdoFixedMode.Checked = True
        main.SIMetricToolStripMenuItem.PerformClick()
        Try
            Assert.True(PumpUntil(Function() main.txtActualCFM.Text = FormatNumber(actual * 0.47195, 1)), main.txtActualCFM.Text)
            Assert.True(Math.Abs(fan * 0.47195D - main.nudRequestedG.Value) < 1, main.nudRequestedG.Text)
            Assert.True(PumpUntil(Function() main.txtAirCycleASHRAE.Text = FormatNumber(main.nudRequestedG.Value, 1)), main.txtAirCycleASHRAE.Text)
        Finally
            main.IPEnglishToolStripMenuItem.PerformClick()
            main.rdoASHRAE.Checked = True
        End Try
        Assert.True(PumpUntil(Function() main.txtActualCFM.Text = CStr(actual)))
        Assert.True(Math.Abs(fan - main.nudRequestedG.Value) <= 1, main.nudRequestedG.Text)
        Assert.True(BoardTook("auto True"))
    End Sub

    ''' <summary>Issue 9: every number box's text ends where its spin buttons begin, so its value shows whole.</summary>
    <Fact>
    Public Sub NumberBoxesShowTheirWholeValue()
        Dim main As ECM_Configuration = Connected.Form()
        For Each box As BlankNumericUpDown In {main.nudRequestedG, main.nudRequestedLimitE, main.nudSquareFeet, main.nudFreshAir}
            Assert.True(box.Controls(1).Right <= box.Controls(0).Left, box.Name)
        Next
    End Sub
End Class
