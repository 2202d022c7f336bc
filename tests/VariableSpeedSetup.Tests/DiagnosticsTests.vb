''' <summary>
''' Drives the Fresh Air Monitor, Motor Status, Service Logger and Help windows from the main form's
''' menus against the connected test board, and checks what they show, write or ask. Each test opens
''' its window through a menu item and waits on the message loop with PumpUntil or Pump. It answers
''' modal dialogs through Answering and checks the titles that come back. Tests that change shared
''' state restore it in Finally, such as closing the window or setting the units back to IP, because
''' every test class shares one running program through the "Program" collection.
''' </summary>
<Collection("Program")>
Public Class DiagnosticsTests
    ''' <summary>J15: the Fresh Air Monitor fills its 4-hour table and totals from the board's history, and Save writes the CSV in CR LF lines or names why it could not.</summary>
    <Fact>
    Public Sub FreshAirMonitor()
        Dim main As ECM_Configuration = Connected.Form()
        Dim monitor As Diagnostics = My.MyProject.Forms.Diagnostics
        main.FreshAirMonitorToolStripMenuItem.PerformClick()
        Try
            Assert.True(BoardTook("menus 1"))
            ' And evaluates both sides every poll. The failure message joins both labels so a
            ' timeout shows what had arrived.
            Assert.True(PumpUntil(Function() monitor.lblFourHour0.Text.Split(vbLf).Length > 12 And monitor.lblTotal.Text.Split(vbLf).Length >= 3), monitor.lblFourHour0.Text & "|" & monitor.lblTotal.Text)
            Dim file As String = NewFile(".csv")
            monitor.dlgDiagnostics.FileName = file
            Answering(Sub() monitor.btnPrint.PerformClick(), DialogResult.OK)
            Dim rows As String() = IO.File.ReadAllLines(file)
            ' Two heading lines plus 48 data rows numbered 0 to 47 make 50, and 48 rows of five
            ' minutes cover the four hours.
            Assert.Equal(50, rows.Length)
            ' Split(vbLf) leaves a trailing vbCr on each label line, so it is trimmed before the
            ' line is matched against the CSV's first data row.
            Assert.StartsWith("0," & monitor.lblFourHour0.Text.Split(vbLf)(0).Trim(vbCr) & ",", rows(2))
            Assert.StartsWith("47,", rows(49))
            ' The dialog is pointed at a path below what NewFile("") returns, so this save is
            ' expected to fail and report it.
            monitor.dlgDiagnostics.FileName = IO.Path.Combine(NewFile(""), "monitor.csv")
            Assert.Equal("ASHRAE 62.2 Monitor", Answering(Sub() monitor.btnPrint.PerformClick(), DialogResult.OK, DialogResult.OK)(1))
        Finally
            monitor.Close()
        End Try
    End Sub

    ''' <summary>Issue 11, 5: with no data, answering Yes still writes the file with what there is.</summary>
    <Fact>
    Public Sub MonitorSavesWithNoData()
        Dim main As ECM_Configuration = Connected.Form()
        Dim monitor As Diagnostics = My.MyProject.Forms.Diagnostics
        main.FreshAirMonitorToolStripMenuItem.PerformClick()
        ' Stops the board from answering so nothing refills the tables after ClearScreen; it is
        ' released in Finally so later tests get a live board.
        HoldBoard(True)
        Try
            Pump(0.5)
            monitor.ClearScreen()
            Dim file As String = NewFile(".csv")
            monitor.dlgDiagnostics.FileName = file
            ' Yes answers the no-data question, which comes first, and OK answers the file dialog.
            Dim dialogs As List(Of String) = Answering(Sub() monitor.btnPrint.PerformClick(), DialogResult.Yes, DialogResult.OK)
            Assert.Equal("ASHRAE 62.2 Monitor", dialogs(0))
            Assert.StartsWith("Cubic feet of Fresh Air 5 min totals", IO.File.ReadAllText(file))
        Finally
            HoldBoard(False)
            monitor.Close()
        End Try
    End Sub

    ''' <summary>J16: Motor Status shows the DC voltage (firmware above 9) and "Running" while a call runs the motor.</summary>
    <Fact>
    Public Sub MotorStatus()
        Dim main As ECM_Configuration = Connected.Form()
        main.MotorStatusToolStripMenuItem.PerformClick()
        Try
            ' Waits until the shared Generic window is visible and reports a running motor, and
            ' shows the label text on timeout.
            Assert.True(PumpUntil(Function() My.MyProject.Forms.Generic.Visible And My.MyProject.Forms.Generic.lblMessage.Text.Contains("Motor Status: Running")), My.MyProject.Forms.Generic.lblMessage.Text)
            Assert.Equal("Motor Status", My.MyProject.Forms.Generic.Text)
            Assert.Contains("Internal DC Voltage: 340", My.MyProject.Forms.Generic.lblMessage.Text)
        Finally
            My.MyProject.Forms.Generic.Close()
        End Try
    End Sub

    ''' <summary>
    ''' J17: Start writes the header and a row every 5 s, each ending its line, with as many fields
    ''' in SI as in IP (issue 11, 4); a file that cannot be written is named and nothing starts;
    ''' closing while logging asks first; Stop stops.
    ''' </summary>
    <Fact>
    Public Sub ServiceLogger()
        Dim main As ECM_Configuration = Connected.Form()
        Dim logger As Service_Logger_Window = My.MyProject.Forms.Service_Logger_Window
        main.ServiceLoggerToolStripMenuItem.PerformClick()
        ' An unwritable path, so Start must name the failure and leave the logger stopped.
        logger.dlgServiceLogger.FileName = IO.Path.Combine(NewFile(""), "log.csv")
        Assert.Equal("Service Logger", Answering(Sub() logger.btnStartLogger.PerformClick(), DialogResult.OK, DialogResult.OK)(1))
        Assert.Equal("Stopped", logger.lblLogging.Text)
        Dim file As String = NewFile(".csv")
        logger.dlgServiceLogger.FileName = file
        Answering(Sub() logger.btnStartLogger.PerformClick(), DialogResult.OK)
        Dim header As Integer = IO.File.ReadAllText(file).Split(vbLf)(0).Split(","c).Length
        Assert.Equal(24, header)
        ' Every line ends in LF, so a header and one row split into three pieces with an empty
        ' last one. The wait is 7 s because rows come every 5 s.
        Assert.True(PumpUntil(Function() IO.File.ReadAllText(file).Split(vbLf).Length = 3, 7))
        main.SIMetricToolStripMenuItem.PerformClick()
        Try
            Assert.True(PumpUntil(Function() IO.File.ReadAllText(file).Split(vbLf).Length = 4, 7))
        Finally
            ' Units go back to IP even on failure, so the tests that follow start in CFM.
            main.IPEnglishToolStripMenuItem.PerformClick()
        End Try
        Dim rows As String() = IO.File.ReadAllText(file).Split(vbLf).Skip(1).ToArray()
        For i As Integer = 0 To 1
            ' Trailing commas are trimmed so the IP row and the SI row must each match the
            ' header's field count.
            Assert.Equal(header, rows(i).TrimEnd(","c).Split(","c).Length)
        Next
        ' Closing while logging asks once, and No keeps the window open.
        Dim dialogs As List(Of String) = Answering(Sub() logger.Close(), DialogResult.No)
        Assert.Equal("Service Logger", dialogs.Single())
        Assert.True(logger.Visible)
        logger.btnStopLogger.PerformClick()
        Assert.Equal("Stopped", logger.lblLogging.Text)
        logger.Close()
        Assert.False(logger.Visible)
    End Sub

    ''' <summary>J18: every Help entry opens a window with readable text; About shows the firmware version.</summary>
    <Fact>
    Public Sub HelpWindows()
        Dim main As ECM_Configuration = Connected.Form()
        ' Walks the Help menu breadth first and keeps only the leaf entries; separators are
        ' skipped because only ToolStripMenuItem children are queued.
        Dim entries As New List(Of ToolStripMenuItem)
        Dim pending As New Queue(Of ToolStripMenuItem)
        pending.Enqueue(main.HelpToolStripMenuItem1)
        Do While pending.Count > 0
            Dim item As ToolStripMenuItem = pending.Dequeue()
            If item.DropDownItems.Count = 0 Then entries.Add(item)
            For Each child As ToolStripItem In item.DropDownItems
                If TypeOf child Is ToolStripMenuItem Then pending.Enqueue(child)
            Next
        Loop
        Assert.True(entries.Count >= 20)
        For Each entry As ToolStripMenuItem In entries
            entry.PerformClick()
            Pump(0.3)
            Dim shown As New List(Of Form)
            ' Visible forms are gathered first and closed afterwards, because closing a form
            ' changes Application.OpenForms while it is being walked.
            For Each open As Form In Application.OpenForms
                If open IsNot main And open.Visible Then shown.Add(open)
            Next
            Dim text As String = ""
            For Each open As Form In shown
                text &= ShownText(open)
                open.Close()
            Next
            ' Every leaf must show more than 40 characters in its labels and text boxes.
            Assert.True(text.Length > 40, entry.Text & ": " & text)
            If entry Is main.AboutToolStripMenuItem1 Then Assert.Contains("3.10", text)
        Next
    End Sub

    ''' <summary>
    ''' Gathers the text of visible labels and text boxes, each followed by a space, by descending
    ''' recursively through every child control.
    ''' </summary>
    Function ShownText(parent As Control) As String
        Dim text As String = ""
        For Each control As Control In parent.Controls
            If control.Visible And (TypeOf control Is Label Or TypeOf control Is TextBoxBase) Then text &= control.Text & " "
            text &= ShownText(control)
        Next
        Return text
    End Function
End Class
