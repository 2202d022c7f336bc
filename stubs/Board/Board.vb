' STAND-IN for the air handler's control board (SCB) and its blower motor: a device, not rebuilt.
' It opens its side of a serial line (a pty pair that socat makes), keeps the board's settings,
' sends the 51-byte status frame (and, while the program's Fresh Air Monitor is open, the 102-byte
' history frame), and takes the settings that the program sends. The frames are those of
' ../shared/PROTOCOL.md, with the check bytes of the program's own Message class.
' Options: --port PATH  --model 0..3  --switches WORD  --calls G,Y1,Y2,W1,W2,E  --bucket SECONDS
Imports System.IO
Imports System.Threading

Module Board
    ' Thermostat calls in frame order, and their bits in the override / model byte.
    ReadOnly callNames As String() = {"G", "Y1", "Y2", "W1", "W2", "E"}
    ReadOnly callBits As Byte() = {&H80, &H40, &H20, &H10, &H8, &H4}

    Dim family As Byte = 2
    Dim switchWord As Integer = &H10
    Dim thermostat As Byte
    Dim override As Byte
    Dim bucketSeconds As Double = 300
    ReadOnly airflow As Integer() = {600, 900, 1200, 900, 1200, 1200}
    ReadOnly limit As Integer() = {1800, 1800, 1800, 1800, 1800, 1800}
    Dim percent As Integer = 20
    Dim blowerFlow As Integer = 250
    Dim squareFeet As Integer = 2000
    Dim occupants As Integer = 0
    Dim period As Integer = 8
    Dim duration As Integer = 10
    Dim bedrooms As Integer = 3
    Dim eac As Boolean
    Dim autoMode As Boolean = True
    Dim damperOpenPowered As Boolean
    Dim energySaver As Boolean
    Dim menus As Byte
    Dim current As Double
    Dim lastSaid As String
    ReadOnly history As New List(Of Integer)(New Integer(47) {})
    ReadOnly settingsLock As New Object

    Sub Main(args As String())
        Dim portPath As String = "/tmp/scb-board"
        For i As Integer = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--port" : portPath = args(i + 1)
                Case "--model" : family = CByte(args(i + 1)) And 3
                Case "--switches" : switchWord = Convert.ToInt32(args(i + 1), 16)
                Case "--calls" : thermostat = CallBitsOf(args(i + 1))
                Case "--bucket" : bucketSeconds = CDbl(args(i + 1))
                Case Else : Throw New ArgumentException("unknown option " & args(i))
            End Select
        Next
        Dim line As New FileStream(portPath, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Console.WriteLine("board: on " & portPath & ", model family " & family & ", switches " & Hex(switchWord))
        Dim reader As New Thread(Sub() ReadLoop(line)) With {.IsBackground = True}
        reader.Start()
        Dim last As DateTime = DateTime.Now
        Dim bucketStart As DateTime = last
        Dim sendHistory As Boolean
        Do
            Thread.Sleep(300)
            Dim frame As Byte()
            SyncLock settingsLock
                Dim now As DateTime = DateTime.Now
                current += Actual()(0) * percent / 100 * (now - last).TotalMinutes
                last = now
                If (now - bucketStart).TotalSeconds >= bucketSeconds Then
                    history.RemoveAt(47)
                    history.Insert(0, CInt(current))
                    current = 0
                    bucketStart = now
                End If
                sendHistory = Not sendHistory And (menus And 1) = 1
                frame = If(sendHistory, HistoryFrame(), StatusFrame())
            End SyncLock
            line.Write(frame, 0, frame.Length)
            line.Flush()
        Loop
    End Sub

    Function CallBitsOf(list As String) As Byte
        Dim bits As Byte
        For Each name As String In list.Split(","c)
            Dim index As Integer = Array.IndexOf(callNames, name.Trim().ToUpper())
            If index >= 0 Then bits = bits Or callBits(index)
        Next
        Return bits
    End Function

    ''' <summary>
    ''' Airflow and speed of the motor: the stored airflow of the last active call (by the
    ''' thermostat or the program's override) in the order G..E (none: 0), at a speed proportional
    ''' to it (full model airflow at 1800 RPM), held to that call's speed limit, which lowers the
    ''' airflow with it.
    ''' </summary>
    Function Actual() As Integer()
        Dim active As Integer = -1
        Dim calls As Byte = thermostat Or override
        For i As Integer = 0 To 5
            If (calls And callBits(i)) <> 0 Then active = i
        Next
        If active < 0 Then Return {0, 0}
        Dim flow As Double = airflow(active)
        Dim speed As Double = flow * 1800 / If(family Mod 2 = 0, 1200, 1500)
        If speed > limit(active) Then
            flow = flow * limit(active) / speed
            speed = limit(active)
        End If
        Return {CInt(flow), CInt(speed)}
    End Function

    Sub PutWord(frame As Byte(), index As Integer, value As Integer)
        frame(index) = (value >> 8) And &HFF
        frame(index + 1) = value And &HFF
    End Sub

    Function Sealed(frame As Byte()) As Byte()
        Dim message As New Message(frame, frame.Length - 1, 0)
        Dim pass(1) As Byte
        message.reset()
        For i As Integer = 0 To frame.Length - 3
            message.TxCRC(i, pass)
        Next
        Return message.attach(pass)
    End Function

    Function StatusFrame() As Byte()
        Dim frame(50) As Byte
        Dim motor As Integer() = Actual()
        frame(0) = &H1
        frame(1) = &H83
        frame(2) = &H80
        frame(3) = &H14
        frame(4) = family Or (Not (thermostat Or override) And &HFC)
        frame(5) = &HC
        For i As Integer = 0 To 5
            PutWord(frame, 6 + i * 2, airflow(i))
            PutWord(frame, 18 + i * 2, limit(i))
        Next
        PutWord(frame, 30, motor(0))
        PutWord(frame, 32, motor(1))
        frame(34) = percent
        PutWord(frame, 35, blowerFlow)
        frame(37) = 85
        PutWord(frame, 38, (switchWord And &H9FFF) Or (family And 1) Or If(damperOpenPowered, &H4000, 0) Or If(energySaver, &H2000, 0))
        PutWord(frame, 40, squareFeet)
        frame(42) = occupants Or If(eac And motor(0) > 0, &H80, 0)
        frame(43) = period
        frame(44) = duration
        frame(45) = bedrooms Or If(eac, &H40, 0) Or If(autoMode, &H80, 0)
        frame(46) = 10
        PutWord(frame, 47, If(motor(0) > 0, &H4, 0))
        Return Sealed(frame)
    End Function

    ''' <summary>The current bucket, then the 48 earlier ones, the most recent first.</summary>
    Function HistoryFrame() As Byte()
        Dim frame(101) As Byte
        frame(0) = &H1
        frame(1) = &H84
        PutWord(frame, 2, CInt(current))
        For i As Integer = 0 To 47
            PutWord(frame, 4 + i * 2, history(i))
        Next
        Return Sealed(frame)
    End Function

    Sub ReadLoop(line As Stream)
        Dim buffer As New List(Of Byte)
        Dim chunk(4095) As Byte
        Do
            Dim count As Integer = line.Read(chunk, 0, chunk.Length)
            If count <= 0 Then Exit Do
            buffer.AddRange(chunk.Take(count))
            Do
                Dim start As Integer = buffer.IndexOf(1)
                If start < 0 Then buffer.Clear() : Exit Do
                buffer.RemoveRange(0, start)
                If buffer.Count < 2 Then Exit Do
                If buffer(1) <> &H83 Then buffer.RemoveAt(0) : Continue Do
                Dim taken As Boolean = False
                For Each size As Integer In {43, 37, 31}
                    If buffer.Count >= size AndAlso Checks(buffer.GetRange(0, size).ToArray()) Then
                        Take(buffer.GetRange(0, size).ToArray())
                        buffer.RemoveRange(0, size)
                        taken = True
                        Exit For
                    End If
                Next
                If taken Then Continue Do
                If buffer.Count < 43 Then Exit Do
                buffer.RemoveAt(0)
            Loop
        Loop
    End Sub

    Function Checks(frame As Byte()) As Boolean
        Dim message As New Message(frame, frame.Length - 1, 0)
        Dim result As Byte
        message.reset()
        For i As Integer = 0 To frame.Length - 1
            result = message.RxCRC(i)
        Next
        Return result = 1
    End Function

    Function Word(frame As Byte(), index As Integer) As Integer
        Return frame(index) * 256 + frame(index + 1)
    End Function

    ''' <summary>
    ''' Takes the settings of a frame from the program. A zero field means "no change".
    ''' </summary>
    Sub Take(frame As Byte())
        SyncLock settingsLock
            Dim said As New List(Of String)
            override = frame(4) And &HFC
            For i As Integer = 0 To 5
                If Word(frame, 5 + i * 2) <> 0 AndAlso Word(frame, 5 + i * 2) <> airflow(i) Then
                    airflow(i) = Word(frame, 5 + i * 2)
                    said.Add("airflow " & callNames(i) & " " & airflow(i))
                End If
                If Word(frame, 17 + i * 2) <> 0 AndAlso Word(frame, 17 + i * 2) <> limit(i) Then
                    limit(i) = Word(frame, 17 + i * 2)
                    said.Add("limit " & callNames(i) & " " & limit(i))
                End If
            Next
            If (frame(2) And &H8) = 0 Then
                energySaver = (frame(2) And &H2) <> 0
                damperOpenPowered = (frame(2) And &H4) <> 0
            End If
            If frame.Length = 43 Then
                If frame(29) <> 0 Then percent = frame(29)
                If Word(frame, 30) <> 0 Then blowerFlow = Word(frame, 30)
                menus = frame(32)
                If Word(frame, 33) <> 0 Then squareFeet = Word(frame, 33)
                If frame(35) <> 0 Then occupants = frame(35) And &H7F
                If frame(36) <> 0 Then period = frame(36)
                If frame(37) <> 0 Then duration = frame(37)
                If frame(38) <> 0 And frame(38) <> &HFF Then
                    bedrooms = frame(38) And &H3F
                    eac = (frame(38) And &H40) <> 0
                    autoMode = (frame(38) And &H80) <> 0
                End If
            End If
            Dim summary As String = "override " & Hex(override) & ", airflow " & String.Join("/", airflow) &
                              ", limits " & String.Join("/", limit) & ", percent " & percent & ", blower " & blowerFlow & ", sq ft " & squareFeet &
                              ", occupants " & occupants & ", bedrooms " & bedrooms & ", period " & period & ", duration " & duration &
                              ", EAC " & eac & ", auto " & autoMode & ", EnergySaver " & energySaver & ", damper " & damperOpenPowered &
                              ", menus " & menus
            If summary <> lastSaid Then Console.WriteLine("board: received " & summary & If(said.Count > 0, " (changed: " & String.Join(", ", said) & ")", ""))
            lastSaid = summary
        End SyncLock
    End Sub
End Module
