''' <summary>
''' Helpers shared by the tests: frames sealed with the program's own check bytes, and a pty pair
''' made by socat whose program side is named like a USB serial port.
''' </summary>
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Frames
    Function Seal(frame As Byte()) As Byte()
        Dim message As New Message(frame, frame.Length - 1, 0)
        Dim pass(1) As Byte
        message.reset()
        For i As Integer = 0 To frame.Length - 3
            message.TxCRC(i, pass)
        Next
        Return message.attach(pass)
    End Function

    Sub PutWord(frame As Byte(), index As Integer, value As Integer)
        frame(index) = value \ 256
        frame(index + 1) = value Mod 256
    End Sub

    ''' <summary>A 51-byte status frame of a 3642 board with the Hi Cool call active.</summary>
    Function Status() As Byte()
        Dim frame(50) As Byte
        frame(0) = 1 : frame(1) = &H83 : frame(2) = &H80 : frame(3) = &H14
        frame(4) = 2 Or (&HFC And Not &H20)
        frame(5) = &HC
        For i As Integer = 0 To 5
            PutWord(frame, 6 + i * 2, 600 + i * 100)
            PutWord(frame, 18 + i * 2, 1700)
        Next
        PutWord(frame, 30, 1100) : PutWord(frame, 32, 1650)
        frame(34) = 20 : PutWord(frame, 35, 250) : frame(37) = 85
        PutWord(frame, 38, &H810)
        PutWord(frame, 40, 2000) : frame(42) = 4 : frame(43) = 8 : frame(44) = 10
        frame(45) = 3 Or &H80 : frame(46) = 10 : PutWord(frame, 47, 4)
        Return Seal(frame)
    End Function

    Function Run(file As String, arguments As String) As Process
        Return Process.Start(New ProcessStartInfo(file, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
    End Function
End Module

Friend Class PtyPair
    Implements IDisposable
    Public ReadOnly ProgramSide As String
    Public ReadOnly BoardSide As String
    ReadOnly socat As Process

    Sub New(number As Integer)
        ProgramSide = "/dev/ttyUSB" & number
        BoardSide = "/tmp/scb-test-" & number
        RemoveLinks()
        socat = Run("socat", "pty,raw,echo=0,link=" & ProgramSide & " pty,raw,echo=0,link=" & BoardSide)
        For i As Integer = 0 To 50
            If IO.File.Exists(ProgramSide) And IO.File.Exists(BoardSide) Then Exit For
            Threading.Thread.Sleep(100)
        Next
    End Sub

    ''' <summary>Opens the program side through Comm64, found by its name as the program scans.</summary>
    Function OpenProgramSide() As Comm64.Comm
        Dim comm As New Comm64.Comm()
        For number As Short = 0 To 127
            If comm.PortExists(number) AndAlso comm.getPortName(number) = ProgramSide Then
                comm.CommPort = number
                comm.PortOpen = True
                Return comm
            End If
        Next
        Throw New InvalidOperationException(ProgramSide & " was not listed")
    End Function

    Sub Dispose() Implements IDisposable.Dispose
        socat.Kill()
        socat.WaitForExit()
        RemoveLinks()
    End Sub

    Sub RemoveLinks()
        IO.File.Delete(ProgramSide)
        IO.File.Delete(BoardSide)
    End Sub
End Class
