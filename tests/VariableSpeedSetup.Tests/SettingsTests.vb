<Collection("Program")>
Public Class SettingsTests
    ''' <summary>J5: the stored airflows fill the boxes; a value kept is sent; one above the model's maximum brings Parameter_Error and the maximum is sent.</summary>
    <Fact>
    Public Sub RequestedAirflow()
        Dim main As ECM_Configuration = Connected.Form()
        Dim stored As String() = BoardReport().Split(","c)(1).Replace(" airflow ", "").Split("/"c)
        Assert.Equal(stored, New String() {main.nudRequestedG.Text, main.nudRequestedY1.Text, main.nudRequestedY2.Text, main.nudRequestedW1.Text, main.nudRequestedW2.Text, main.nudRequestedE.Text})
        main.chkLockE.Checked = False
        main.nudRequestedE.Text = "1150"
        Assert.True(BoardTook("/1150, limits"))
        Assert.Equal("1150", main.nudRequestedE.Text)
        main.nudRequestedE.Text = "1300"
        Assert.True(PumpUntil(Function() My.MyProject.Forms.Parameter_Error.Visible))
        Assert.Contains("maximum airflow allowed" & vbLf & vbCr & "for this model is 1,200 CFM (566 l/s)", My.MyProject.Forms.Parameter_Error.Label1.Text)
        My.MyProject.Forms.Parameter_Error.Close()
        Assert.True(BoardTook("/1200, limits"))
        Assert.True(PumpUntil(Function() main.nudRequestedE.Text = "1200"), main.nudRequestedE.Text)
        main.chkLockE.Checked = True
    End Sub

    ''' <summary>J6: with Lock to HiCool, Fan follows Hi Cool at 1/2, Lo Cool and Lo Heat at 3/4, Hi Heat and Emergency equal, and all are sent.</summary>
    <Fact>
    Public Sub LockToHiCool()
        Dim main As ECM_Configuration = Connected.Form()
        For Each hiCool As String In {"1100", "1000"}
            main.nudRequestedY2.Text = hiCool
            Dim expected As String = "airflow " & hiCool / 2 & "/" & hiCool * 3 / 4 & "/" & hiCool & "/" & hiCool * 3 / 4 & "/" & hiCool & "/" & hiCool & ","
            Assert.True(BoardTook(expected), BoardReport())
            Assert.Equal(New String() {hiCool / 2, hiCool * 3 / 4, hiCool * 3 / 4, hiCool, hiCool}, New String() {main.nudRequestedG.Text, main.nudRequestedY1.Text, main.nudRequestedW1.Text, main.nudRequestedW2.Text, main.nudRequestedE.Text})
        Next
    End Sub

    ''' <summary>J7: a speed limit kept is sent; one above the maximum brings Parameter_Error and the maximum is sent.</summary>
    <Fact>
    Public Sub RequestedSpeedLimit()
        Dim main As ECM_Configuration = Connected.Form()
        Assert.Equal("1800", main.nudRequestedLimitW2.Text)
        main.nudRequestedLimitW2.Text = "1500"
        Assert.True(BoardTook("limits 1800/1800/1800/1800/1500/1800"))
        main.nudRequestedLimitW2.Text = "2500"
        Assert.True(PumpUntil(Function() My.MyProject.Forms.Parameter_Error.Visible))
        Assert.Contains("maximum speed allowed", My.MyProject.Forms.Parameter_Error.Label1.Text)
        My.MyProject.Forms.Parameter_Error.Close()
        Assert.True(BoardTook("limits 1800/1800/1800/1800/1800/1800"))
        Assert.True(PumpUntil(Function() main.nudRequestedLimitW2.Text = "1800"), main.nudRequestedLimitW2.Text)
    End Sub

    ''' <summary>J8: an override check box reaches the board, which runs that call; clearing it ends the override.</summary>
    <Fact>
    Public Sub ThermostatOverride()
        Dim main As ECM_Configuration = Connected.Form()
        main.chkManualW2.Checked = True
        Try
            Assert.True(BoardTook("override 8,"))
            Assert.True(PumpUntil(Function() main.txtActualCFM.Text = main.nudRequestedW2.Text And main.pnlW2.BackColor = Color.Yellow))
        Finally
            main.chkManualW2.Checked = False
        End Try
        Assert.True(BoardTook("override 0,"))
        Assert.True(PumpUntil(Function() main.txtActualCFM.Text = main.nudRequestedY1.Text))
    End Sub

    ''' <summary>J9: Auto Mode works out the minimum occupants and fresh air; values reach the board; too few occupants bring "Occupancy Error".</summary>
    <Fact>
    Public Sub AirCycleAutoMode()
        Dim main As ECM_Configuration = Connected.Form()
        Assert.True(main.rdoASHRAE.Checked)
        Assert.True(PumpUntil(Function() main.txtMinimumOccupants.Text = "4"), main.txtMinimumOccupants.Text)
        main.nudSquareFeet.Text = "2400"
        Assert.True(BoardTook("sq ft 2400"))
        Assert.True(PumpUntil(Function() main.txtMinimumCFM.Text = CStr(7.5 * main.nudOccupants.Value + 24)))
        Dim dialogs As List(Of String) = Answering(Sub()
                                                      main.nudOccupants.Text = "2"
                                                      Assert.True(BoardTook("occupants 2,"))
                                                      Pump(1)
                                                  End Sub, DialogResult.OK)
        Assert.Equal("Occupancy Error|Building Department approval is" & vbLf & vbCr & "required if Occupants less than minimum.", dialogs.Single())
        main.nudOccupants.Text = "4"
        main.nudSquareFeet.Text = "2000"
        Assert.True(BoardTook("sq ft 2000, occupants 4,"))
    End Sub

    ''' <summary>Issue 17: with no percent yet the minimum airflow is not capped to 0, and the square feet worked back from it with a percent come out in square feet.</summary>
    <Fact>
    Public Sub MinimumAirflowAndSquareFeetRules()
        Dim rules As New Dashboard()
        rules.setRequestedBedroom(3)
        rules.calculateMinimumAirflowFromSquareFeetWithoutPercent(10000)
        Assert.Equal(129.5, CDbl(rules.getMinimumAirflow()))
        rules.setRequestedPercent(50)
        Assert.Equal(3500, CInt(rules.calculateSquareFeet()))
    End Sub

    ''' <summary>Issue 10: the Occupancy Error opens over a shown Motor Status window, and the program goes on.</summary>
    <Fact>
    Public Sub OccupancyErrorOverMotorStatus()
        Dim main As ECM_Configuration = Connected.Form()
        main.MotorStatusToolStripMenuItem.PerformClick()
        Pump(0.5)
        Dim dialogs As List(Of String) = Answering(Sub()
                                                      main.nudOccupants.Text = "3"
                                                      Pump(2)
                                                  End Sub, DialogResult.OK)
        Assert.Contains("required if Occupants less than minimum.", dialogs.Single())
        main.nudOccupants.Text = "4"
        Assert.True(BoardTook("occupants 4,"))
        Assert.True(PumpUntil(Function() main.lblSCB.Text = "Yes" And main.txtActualCFM.Text <> ""))
    End Sub

    ''' <summary>J10: the EAC damper and EnergySaver choices reach the board and come back.</summary>
    <Fact>
    Public Sub EacAndEnergySaver()
        Dim main As ECM_Configuration = Connected.Form()
        main.chkEAC.Checked = True
        main.rdoEnergySaver.Checked = True
        Assert.True(BoardTook("EAC True", "EnergySaver True"))
        Pump(1)
        Assert.True(main.chkEAC.Checked And main.rdoEnergySaver.Checked)
        main.chkEAC.Checked = False
        main.rdoMaxComfort.Checked = True
        Assert.True(BoardTook("EAC False", "EnergySaver False"))
        Pump(1)
        Assert.False(main.chkEAC.Checked Or main.rdoEnergySaver.Checked)
    End Sub

    ''' <summary>J11: Fixed Mode enables its boxes, and its period reaches the board and comes back.</summary>
    <Fact>
    Public Sub AirCycleFixedMode()
        Dim main As ECM_Configuration = Connected.Form()
        main.rdoFixedMode.Checked = True
        Try
            Assert.True(BoardTook("auto False"))
            Assert.True(main.nudPeriod.Enabled And main.nudDuration.Enabled)
            main.nudPeriod.Text = "6"
            Assert.True(BoardTook("period 6,"))
            Pump(1)
            Assert.Equal("6", main.nudPeriod.Text)
            main.nudPeriod.Text = "8"
            Assert.True(BoardTook("period 8,"))
        Finally
            main.rdoASHRAE.Checked = True
        End Try
        Assert.True(BoardTook("auto True"))
    End Sub

    ''' <summary>J13: one of the two damper choices is checked, and the choice reaches the board.</summary>
    <Fact>
    Public Sub FreshAirDamperConfiguration()
        Dim main As ECM_Configuration = Connected.Form()
        main.PowerOpenSpringCloseToolStripMenuItem.PerformClick()
        Assert.True(BoardTook("damper True"))
        Assert.True(main.PowerOpenSpringCloseToolStripMenuItem.Checked And Not main.PowerCloseSpringOpenToolStripMenuItem.Checked)
        main.PowerCloseSpringOpenToolStripMenuItem.PerformClick()
        Assert.True(BoardTook("damper False"))
        Assert.True(main.PowerCloseSpringOpenToolStripMenuItem.Checked And Not main.PowerOpenSpringCloseToolStripMenuItem.Checked)
    End Sub
End Class
