<Collection("Program")>
Public Class StartTests
    ''' <summary>J1 (and J14's Exit): My.MyApplication shows the splash screen, then the main window with its menus and tabs; File > Exit ends the run.</summary>
    <Fact>
    Public Sub SplashThenMainWindow()
        Dim running As ECM_Configuration = Connected.Form()
        running.Close()
        running.Comm1.PortOpen = False
        Dim main As ECM_Configuration = My.MyProject.Forms.ECM_Configuration
        Dim app As New My.MyApplication()
        Dim seen As New List(Of String)
        Dim watcher As New Timer() With {.Interval = 100}
        Dim ticks As Integer = 0
        AddHandler watcher.Tick, Sub()
                                     ' Ends the run after 20 s whatever was seen, so a broken start fails.
                                     ticks += 1
                                     If ticks = 200 Then main.Close()
                                     If app.SplashScreen IsNot Nothing AndAlso app.SplashScreen.Visible Then
                                         If Not seen.Contains("splash") Then seen.Add("splash")
                                     ElseIf main.Visible And seen.Contains("splash") Then
                                         For Each item As ToolStripItem In main.MainMenuStrip.Items
                                             seen.Add(item.Text)
                                         Next
                                         For Each page As TabPage In main.tabSwitches.Parent.Controls
                                             seen.Add(page.Text)
                                         Next
                                         main.ExitToolStripMenuItem.PerformClick()
                                     End If
                                 End Sub
        watcher.Start()
        app.Run(New String() {})
        watcher.Dispose()
        main.Comm1.PortOpen = False
        Assert.Equal(New String() {"splash", "File", "Options", "Diagnostics", "Help", "Main", "Air Cycle", "Switches"}, seen.ToArray())
    End Sub

    ''' <summary>J2: the scan opens the first port whose name holds "USB", and the three links turn to "Yes".</summary>
    <Fact>
    Public Sub FindsAndOpensTheUsbPort()
        Dim main As ECM_Configuration = Connected.Form()
        Assert.Equal("/dev/ttyUSB0", main.Comm1.getPortName(main.Comm1.CommPort))
        Assert.Equal(New String() {"Yes", "Yes", "Yes"}, New String() {main.lblVB.Text, main.lblSCB.Text, main.lblECMotor.Text})
        Assert.False(main.lblErrorMessage.Visible)
    End Sub

    ''' <summary>J19: a board that stops answering clears the readout and is named; its return brings the readout back.</summary>
    <Fact>
    Public Sub LostBoardAndItsReturn()
        Dim main As ECM_Configuration = Connected.Form()
        HoldBoard(True)
        Try
            Assert.True(PumpUntil(Function() main.lblErrorMessage.Text.Contains("No communication with SCB Board") And main.txtActualCFM.Text = ""), main.lblErrorMessage.Text)
            Assert.Equal("", main.lblVersionNumber.Text)
        Finally
            HoldBoard(False)
        End Try
        Assert.True(PumpUntil(Function() main.txtActualCFM.Text <> "" And main.lblVersionNumber.Text = "3.10"))
        Assert.False(main.lblErrorMessage.Visible)
        Assert.True(main.picLeft.Image Is main.picHorizontal_Right.Image And main.picRight.Image Is main.picVertical_Down.Image)
    End Sub

    ''' <summary>J19: frames whose check bytes fail are not shown as readings; the readout goes to Unknown.</summary>
    <Fact>
    Public Sub BadCheckBytesClearTheReadout()
        Dim main As ECM_Configuration = Connected.Form()
        HoldBoard(True)
        Try
            Using line As New IO.FileStream("/tmp/scb-test-board", IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1)
                Dim frame(50) As Byte
                frame(0) = 1 : frame(1) = &H83 : frame(4) = 2 : frame(31) = 50
                Assert.True(PumpUntil(Function()
                                          line.Write(frame, 0, frame.Length)
                                          line.Flush()
                                          Threading.Thread.Sleep(50)
                                          Return main.txtActualCFM.Text = "" And main.lblVersionNumber.Text = ""
                                      End Function, 15))
            End Using
        Finally
            HoldBoard(False)
        End Try
        Assert.True(PumpUntil(Function() main.txtActualCFM.Text <> "" And main.lblSCB.Text = "Yes"))
    End Sub

    ''' <summary>Issue 12: the serial port's reader ends once the port is closed, so it cannot keep the process alive.</summary>
    <Fact>
    Public Sub SerialReaderEndsWhenThePortCloses()
        Dim comm As New Comm64.Comm()
        Do Until comm.getPortName(comm.CommPort) = "/dev/ttyS0"
            comm.CommPort += 1
        Loop
        comm.PortOpen = True
        Dim reader As Threading.Thread = GetType(Comm64.Comm).GetField("reader", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(comm)
        comm.PortOpen = False
        Assert.True(reader.Join(3000))
    End Sub
End Class
