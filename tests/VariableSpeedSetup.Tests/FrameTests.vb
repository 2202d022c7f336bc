Public Class FrameTests
    ''' <summary>J3/J4: a good status frame checks with offset 0 and rx1 fills what it carries.</summary>
    <Fact>
    Public Sub StatusFrameIsCheckedAndDecoded()
        Dim watch As New Watch()
        Dim offset As UShort = 0
        Assert.Equal(1, CInt(watch.getRxCRC(Status(), offset)))
        Assert.Equal(0, CInt(offset))
        watch.rx1(1, True)
        Assert.Equal(1100, CInt(watch.getActualAirflow()))
        Assert.Equal(1650, CInt(watch.getActualActualSpeed()))
        Assert.Equal(1200, CInt(watch.getMaxSpeed(0)))
        Dim model As UShort, aux As Byte, capacity As Byte
        watch.getModel(model, aux, capacity)
        Assert.Equal(2, model Mod 4)
        Dim hiStatic As New Label(), defrost As New Label(), panels = Enumerable.Range(0, 9).Select(Function(i) New Panel()).ToArray()
        Assert.True(watch.getSwitches(hiStatic, defrost, panels(0), panels(1), panels(2), panels(3), panels(4), panels(5), panels(6), panels(7), panels(8)))
        Assert.True(hiStatic.Visible)
        Assert.Equal(Drawing.Color.Yellow, panels(4).BackColor)
    End Sub

    ''' <summary>J19: one changed check byte fails the frame.</summary>
    <Fact>
    Public Sub ChangedCheckByteFails()
        Dim frame As Byte() = Status()
        frame(50) = frame(50) Xor 1
        Assert.Equal(0, CInt(New Watch().getRxCRC(frame, 0)))
    End Sub

    ''' <summary>J15: the 102-byte history frame checks and rx2 fills the 4-hour table.</summary>
    <Fact>
    Public Sub HistoryFrameIsCheckedAndDecoded()
        Dim frame(101) As Byte
        frame(0) = 1 : frame(1) = &H84
        PutWord(frame, 2, 321)
        For i As Integer = 0 To 47
            PutWord(frame, 4 + i * 2, 100 + i)
        Next
        Dim watch As New Watch()
        watch.getRxCRC(Status(), 0)
        watch.rx1(1, True)
        Dim offset As UShort = 0
        Assert.Equal(1, CInt(watch.getRxCRC(Seal(frame), offset)))
        Assert.Equal(0, CInt(offset))
        watch.rx2()
        Dim eac = "", now = "", first = "", twelve = "", twentyFour = "", thirtySix = "", percent = "", mode = ""
        watch.getFourHour(eac, now, first, twelve, twentyFour, thirtySix, percent, mode)
        Assert.Contains("321", now)
    End Sub

    ''' <summary>J5/J8: the frame to the board carries the requested values and check bytes that verify.</summary>
    <Fact>
    Public Sub OutputFrameCarriesRequestsAndChecks()
        Dim watch As New Watch()
        watch.getRxCRC(Status(), 0)
        watch.rx1(1, True)
        watch.setRequestedSpeed(0, 2, 1150)
        watch.setManual(True, False, False, False, False, False, True, False, False, True, False)
        Dim output(42) As Byte
        output(0) = 1 : output(1) = &H83
        watch.getTxCRC(output)
        Assert.Equal(43, output.Length)
        Assert.Equal(1150, output(9) * 256 + output(10))
        Assert.Equal(0, output(5) * 256 + output(6))
        Assert.Equal(&H82, CInt(output(4)))
        Dim check As New Message(output, 42, 0)
        check.reset()
        Dim result As Byte
        For i As Integer = 0 To 42
            result = check.RxCRC(i)
        Next
        Assert.Equal(1, CInt(result))
    End Sub
End Class
