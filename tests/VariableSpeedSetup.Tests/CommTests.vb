Public Class CommTests
    ''' <summary>J2: the port is found by its USB name, and bytes cross the pty pair both ways.</summary>
    <Fact>
    Public Sub RoundTripThroughPtyPair()
        Using pair As New PtyPair(90)
            Dim comm As Comm64.Comm = pair.OpenProgramSide()
            Using board As New IO.FileStream(pair.BoardSide, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite, 1)
                board.Write({1, 2, 3}, 0, 3)
                board.Flush()
                For i As Integer = 0 To 20
                    If comm.InBufferCount >= 3 Then Exit For
                    Threading.Thread.Sleep(50)
                Next
                Assert.Equal(New Byte() {1, 2, 3}, comm.readBytes(4096))
                Assert.Throws(Of Comm64.comPortOperationFailed)(Sub() comm.CommPort = comm.CommPort + 1S)
                comm.writeBytes({4, 5})
                Dim received(1) As Byte
                Assert.Equal(2, board.Read(received, 0, 2))
                Assert.Equal(New Byte() {4, 5}, received)
            End Using
            comm.PortOpen = False
        End Using
    End Sub
End Class
