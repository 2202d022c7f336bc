Public Class BoardTests
    ''' <summary>
    ''' Issue 5: the board stand-in, on a pty pair, is read through Comm64 and the program's own
    ''' Watch/Dashboard decoding, and takes a requested airflow and an override that it reports back.
    ''' </summary>
    <Fact>
    Public Sub StandInAnswersThroughTheProgramsDecoding()
        Using pair As New PtyPair(91)
            Dim board As Process = Run("mono", IO.Path.GetFullPath("../../../../../stubs/Board/bin/Debug/net48/Board.exe") & " --port " & pair.BoardSide & " --model 1")
            Try
                Dim comm As Comm64.Comm = pair.OpenProgramSide()
                Dim watch As New Watch()
                Dim firstTime As Boolean = True
                Dim nextStatus = Function() As Boolean
                                     For i As Integer = 0 To 40
                                         Threading.Thread.Sleep(100)
                                         Dim offset As UShort = 0
                                         Dim bytes As Byte() = comm.readBytes(51)
                                         If bytes.Length = 51 AndAlso watch.getRxCRC(bytes, offset) = 1 Then
                                             watch.rx1(1, firstTime)
                                             Return True
                                         End If
                                         comm.InBufferCount = 0
                                     Next
                                     Return False
                                 End Function
                Assert.True(nextStatus())
                Dim model As UShort, aux As Byte, capacity As Byte
                watch.getModel(model, aux, capacity)
                Assert.Equal(1, model Mod 4)
                Assert.Equal(0, CInt(watch.getActualAirflow()))
                watch.getStoredSpeed()
                watch.setRequestedSpeed(0, 0, 700)
                watch.setManual(True, False, False, False, False, False, True, False, False, True, False)
                Dim output(42) As Byte
                output(0) = 1 : output(1) = &H83
                watch.getTxCRC(output)
                comm.writeBytes(output)
                Threading.Thread.Sleep(400)
                comm.InBufferCount = 0
                Assert.True(nextStatus())
                Assert.Equal(700, CInt(watch.getActualAirflow()))
                Assert.Equal(840, CInt(watch.getActualActualSpeed()))
                comm.PortOpen = False
            Finally
                board.Kill()
            End Try
        End Using
    End Sub
End Class
