' STAND-IN: a small replacement for the outside Comm64 serial-port component, which cannot be had.
' It holds only the members that ECM_Configuration calls. Ports are numbered by their place in
' SerialPort.GetPortNames (sorted); an opened port is read by a background thread into the input
' buffer. Where Mono's SerialPort cannot open the device (a pty, as socat makes), the device file
' is read and written as a plain stream.
Imports System.IO
Imports System.IO.Ports
Imports System.Threading

Public Enum FLOWTYPES
    NONE
End Enum

Public Class comPortOperationFailed
    Inherits Exception
    Public Sub New(message As String)
        MyBase.New(message)
    End Sub
End Class

Public Class comPortInvalidValues
    Inherits Exception
    Public Sub New(message As String)
        MyBase.New(message)
    End Sub
End Class

Public Class Comm
    Inherits System.ComponentModel.Component

    Public Property DTREnable As Boolean
    Public Property EOFChar As Byte
    Public Property EOFEnable As Boolean
    Public Property Handshaking As FLOWTYPES
    Public Property InBufferSize As Integer = 4096
    Public Property InputLen As Integer
    Public Property NullDisgard As Boolean
    Public Property OutBufferSize As Integer
    Public Property ParentForm As System.Windows.Forms.Form
    Public Property ParityReplace As Char
    Public Property rThreshold As Integer
    Public Property RTSEnable As Boolean
    Public Property RxTimeout As Integer
    Public Property Settings As String = "9600,n,8,1"
    Public Property sThreshold As Integer
    Public Property TxTimeout As Integer
    ''' <summary>The last event: 1008 when more than InBufferSize bytes were waiting.</summary>
    Public ReadOnly Property CommEvent As Integer
        Get
            Return lastEvent
        End Get
    End Property

    Private port As Short
    Private lastEvent As Integer
    Private serial As SerialPort
    Private stream As Stream
    Private reader As Thread
    Private ReadOnly received As New List(Of Byte)

    Private Shared Function PortNames() As String()
        Dim names As String() = SerialPort.GetPortNames()
        Array.Sort(names, StringComparer.Ordinal)
        Return names
    End Function

    Public Property CommPort As Short
        Get
            Return port
        End Get
        Set(value As Short)
            If value < 0 Then Throw New comPortInvalidValues("Port number " & value & " is not valid")
            If PortOpen And value <> port Then Throw New comPortOperationFailed("The port is open")
            port = value
        End Set
    End Property

    Public Function PortExists(number As Short) As Boolean
        Return number >= 0 And number < PortNames().Length
    End Function

    Public Function PortExists() As Boolean
        Return PortExists(port)
    End Function

    Public Function getPortName(number As Short) As String
        Return PortNames()(number)
    End Function

    Public Property PortOpen As Boolean
        Get
            Return stream IsNot Nothing
        End Get
        Set(value As Boolean)
            If value = PortOpen Then Return
            If value Then
                If Not PortExists() Then Throw New comPortOperationFailed("Port " & port & " does not exist")
                Dim name As String = getPortName(port)
                Dim parts As String() = Settings.Split(","c)
                Try
                    serial = New SerialPort(name, CInt(parts(0)), Parity.None, CInt(parts(2)), StopBits.One)
                    ' A read that times out lets the reader end at exit; Mono cannot stop a native read.
                    serial.ReadTimeout = 500
                    serial.Open()
                    stream = serial.BaseStream
                Catch ex As IOException
                    serial = Nothing
                    stream = New FileStream(name, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
                End Try
                SyncLock received
                    received.Clear()
                End SyncLock
                reader = New Thread(AddressOf ReadLoop) With {.IsBackground = True}
                reader.Start(stream)
            Else
                Dim closing As Stream = stream
                stream = Nothing
                If serial IsNot Nothing Then serial.Close() Else closing.Close()
                serial = Nothing
            End If
        End Set
    End Property

    Private Sub ReadLoop(state As Object)
        Dim source As Stream = DirectCast(state, Stream)
        Dim chunk(4095) As Byte
        Try
            Do
                Dim count As Integer
                Try
                    count = source.Read(chunk, 0, chunk.Length)
                Catch ex As TimeoutException
                    If stream IsNot source Then Exit Do
                    Continue Do
                End Try
                If count <= 0 OrElse stream IsNot source Then Exit Do
                SyncLock received
                    received.AddRange(chunk.Take(count))
                    If received.Count > InBufferSize Then lastEvent = 1008
                End SyncLock
            Loop
        Catch ex As Exception
            ' The port was closed or the device went away: the reader ends.
        End Try
    End Sub

    ''' <summary>Bytes received and not yet read; setting it to 0 discards them.</summary>
    Public Property InBufferCount As Integer
        Get
            SyncLock received
                Return received.Count
            End SyncLock
        End Get
        Set(value As Integer)
            SyncLock received
                received.RemoveRange(0, received.Count - value)
                lastEvent = 0
            End SyncLock
        End Set
    End Property

    Public Function readBytes(count As Integer) As Byte()
        SyncLock received
            Dim taken As Byte() = received.Take(count).ToArray()
            received.RemoveRange(0, taken.Length)
            Return taken
        End SyncLock
    End Function

    Public Sub writeBytes(bytes As Byte())
        If Not PortOpen Then Throw New comPortOperationFailed("The port is not open")
        stream.Write(bytes, 0, bytes.Length)
        stream.Flush()
    End Sub
End Class
