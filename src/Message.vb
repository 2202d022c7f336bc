''' <summary>
''' One frame inside a byte array: it starts at offset and its last index is lengthNow. The last
''' two bytes of a frame are a CRC-16/XMODEM (polynomial &amp;H1021, start 0) of the bytes before
''' them, high byte first. RxCRC and TxCRC are fed the frame's bytes in order after reset.
''' </summary>
Public Class Message
    Dim bytes As Byte()
    Dim offset As Integer
    Dim lengthNow As Integer
    Dim lengthNext As Integer
    Dim crc As Integer
    Dim fed As Integer

    Public Sub New(ByVal message As Byte(), ByVal lastIndex As Integer, ByVal start As Integer)
        bytes = message
        offset = start
        lengthNow = lastIndex
        lengthNext = lastIndex
    End Sub
    Public Function getLengthNow() As Integer
        Return lengthNow
    End Function
    ''' <summary>
    ''' Shortens the frame to last index value; a larger value leaves it as it is.
    ''' </summary>
    Public Sub decreaseLengthNow(ByVal value As Integer)
        If value < lengthNow Then lengthNow = value
    End Sub
    Public Function getLengthNext() As Integer
        Return lengthNext
    End Function
    Public Sub decreaseLengthNext(ByVal value As Integer)
        lengthNext = value
    End Sub
    ''' <summary>
    ''' False, with value left alone, where index lies outside the frame's bytes.
    ''' </summary>
    Public Function getMessage(ByVal index As Integer, ByRef value As Byte) As Boolean
        If index < 0 Or index > lengthNow Or offset + index >= bytes.Length Then Return False
        value = bytes(offset + index)
        Return True
    End Function
    Public Sub reset()
        crc = 0
        fed = 0
    End Sub
    Private Function feed(ByVal index As Integer) As Boolean
        Dim value As Byte
        If index <> fed Or Not getMessage(index, value) Then Return False
        fed += 1
        crc = crc Xor (CInt(value) << 8)
        For bit As Integer = 0 To 7
            If (crc And &H8000) <> 0 Then
                crc = ((crc << 1) Xor &H1021) And &HFFFF
            Else
                crc = (crc << 1) And &HFFFF
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' 1 when the two bytes ending at index are the CRC of all bytes before them, else 0.
    ''' </summary>
    Public Function RxCRC(ByVal index As Integer) As Byte
        If feed(index) And index >= 1 And crc = 0 Then Return 1
        Return 0
    End Function
    ''' <summary>
    ''' Feeds byte index; pass receives the CRC so far, high byte first.
    ''' </summary>
    Public Sub TxCRC(ByVal index As Integer, ByRef pass As Byte())
        feed(index)
        pass(0) = crc >> 8
        pass(1) = crc And &HFF
    End Sub
    ''' <summary>
    ''' Writes pass into the frame's last two bytes and returns the frame's bytes.
    ''' </summary>
    Public Function attach(ByVal pass As Byte()) As Byte()
        bytes(offset + lengthNow - 1) = pass(0)
        bytes(offset + lengthNow) = pass(1)
        Dim frame(lengthNow) As Byte
        Array.Copy(bytes, offset, frame, 0, lengthNow + 1)
        Return frame
    End Function
End Class
