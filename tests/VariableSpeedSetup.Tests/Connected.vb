''' <summary>
''' The program joined as ./start.sh joins it: socat's pty pair with /dev/ttyUSB0 on the program's
''' side, the board stand-in (stubs/Board) on the other, and the main form's default instance,
''' which the program's other forms also reach. One connected form is shared by the tests.
''' </summary>
<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramCollection), IDisposable

    ''' <summary>Stops the board stand-in and socat once the tests are done.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        StopBoard()
    End Sub
End Class

Friend Module Connected
    Const BoardSide As String = "/tmp/scb-test-board"
    Dim socat, board As Process
    ReadOnly boardLines As New List(Of String)

    ''' <summary>The main form, shown and pumped until the three links read "Yes".</summary>
    Function Form() As ECM_Configuration
        If board Is Nothing Then StartBoard()
        Dim main As ECM_Configuration = My.MyProject.Forms.ECM_Configuration
        If Not main.Visible Then main.Show()
        Assert.True(PumpUntil(Function() main.lblVB.Text = "Yes" And main.lblSCB.Text = "Yes" And main.lblECMotor.Text = "Yes" And main.lblVersionNumber.Text <> ""), "the links did not come up")
        Return main
    End Function

    ''' <summary>
    ''' Closes a modal window that no test answers within two seconds, so a job that breaks and
    ''' opens one fails its test instead of holding the run.
    ''' </summary>
    Sub CloseStrayDialogs()
        Dim waiting As Form = Nothing
        Dim strays As New Timer() With {.Interval = 2000}
        AddHandler strays.Tick, Sub()
                                    For Each open As Form In Application.OpenForms
                                        If open.Modal And open Is waiting Then open.DialogResult = DialogResult.Cancel
                                        If open.Modal Then waiting = open
                                    Next
                                End Sub
        strays.Start()
    End Sub

    Sub StartBoard()
        CloseStrayDialogs()
        IO.File.Delete("/dev/ttyUSB0")
        socat = Run("socat", "pty,raw,echo=0,link=/dev/ttyUSB0 pty,raw,echo=0,link=" & BoardSide)
        For i As Integer = 0 To 50
            If IO.File.Exists("/dev/ttyUSB0") And IO.File.Exists(BoardSide) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        board = Run("mono", IO.Path.GetFullPath("../../../../../stubs/Board/bin/Debug/net48/Board.exe") & " --port " & BoardSide & " --calls Y1 --switches 812 --bucket 1")
        AddHandler board.OutputDataReceived, Sub(sender, e)
                                                 SyncLock boardLines
                                                     If e.Data IsNot Nothing Then boardLines.Add(e.Data)
                                                 End SyncLock
                                             End Sub
        board.BeginOutputReadLine()
    End Sub

    Sub StopBoard()
        If board Is Nothing Then Return
        board.Kill()
        socat.Kill()
        board = Nothing
    End Sub

    Function Run(file As String, arguments As String) As Process
        Return Process.Start(New ProcessStartInfo(file, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
    End Function

    ''' <summary>Runs the form's timers and handlers until the condition holds or time is up.</summary>
    Function PumpUntil(condition As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim limit As DateTime = DateTime.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(20)
        Loop While DateTime.Now < limit
        Return False
    End Function

    Sub Pump(seconds As Double)
        PumpUntil(Function() False, seconds)
    End Sub

    ''' <summary>The board's last report of what it received.</summary>
    Function BoardReport() As String
        SyncLock boardLines
            For i As Integer = boardLines.Count - 1 To 0 Step -1
                If boardLines(i).StartsWith("board: received") Then Return boardLines(i)
            Next
        End SyncLock
        Return ""
    End Function

    ''' <summary>True when the board's last report comes to hold every one of the given texts.</summary>
    Function BoardTook(ParamArray texts As String()) As Boolean
        Return PumpUntil(Function()
                             For Each text As String In texts
                                 If Not BoardReport().Contains(text) Then Return False
                             Next
                             Return True
                         End Function)
    End Function

    ''' <summary>
    ''' Runs the action, answering each modal window that it opens (a file dialog, a message box or
    ''' the Generic dialog) with the next of the given results, as a user would: a disabled window
    ''' is not answered. Returns each window's title and the
    ''' text of its visible labels.
    ''' </summary>
    Function Answering(action As Action, ParamArray results As DialogResult()) As List(Of String)
        Dim seen As New List(Of String)
        Dim answer As New Timer() With {.Interval = 300}
        AddHandler answer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms
                                        If open.Modal And open.Enabled And seen.Count < results.Length Then
                                            Dim text As String = open.Text
                                            For Each control As Control In open.Controls
                                                If TypeOf control Is Label And control.Visible Then text &= "|" & control.Text
                                            Next
                                            seen.Add(text)
                                            If open.AcceptButton IsNot Nothing And results(seen.Count - 1) = DialogResult.OK Then
                                                open.AcceptButton.PerformClick()
                                            Else
                                                open.DialogResult = results(seen.Count - 1)
                                            End If
                                            Exit For
                                        End If
                                    Next
                                End Sub
        answer.Start()
        Try
            action()
        Finally
            answer.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>A new file name in the temporary folder.</summary>
    Function NewFile(extension As String) As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
    End Function

    ''' <summary>Stops (True) or resumes (False) the board stand-in, as if its power went.</summary>
    Sub HoldBoard(hold As Boolean)
        Process.Start("kill", If(hold, "-STOP ", "-CONT ") & board.Id).WaitForExit()
    End Sub
End Module
