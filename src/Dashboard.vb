' Holds the state behind a blower-control settings screen. Values decoded from incoming byte
' frames go into stored fields, and values the user edits go into matching requested fields. NewRx
' wraps each incoming array, getRxCRC walks it with RxCRC and trims its length, rx1 decodes status
' and settings into the stored fields, and rx2 decodes a 48-entry airflow history; NewTx and
' getTxCRC handle the outgoing array. Most getStored methods copy a stored value into its
' requested twin, and most setRequested methods clamp the new value and return 0, 2 or 4 depending
' on how it compares with the stored one. The calculate methods link square feet, occupants,
' bedrooms, percent and minimumAirflow through airflow = square feet / 100 + 7.5 × people, where
' people is the occupant count or bedrooms + 1. Rx and Tx are assigned only in NewRx and NewTx, so
' those calls must come before any method that reads them.
Imports System.Math
Imports System.Windows.Forms
Public Class Dashboard
    ''' <summary>
    ''' Assigned only in NewRx; getRxCRC, rx1, rx2, getLengthNow, getLengthNext and getModel all
    ''' work on whichever instance NewRx built last.
    ''' </summary>
    Dim Rx As Message
    ''' <summary>
    ''' Assigned only in NewTx and read only by getTxCRC.
    ''' </summary>
    Dim Tx As Message
    ''' <summary>
    ''' Byte 2 of every frame, used as flag bits. Bit 0 is what rx1 returns and also triggers the
    ''' speed-limit refresh, bit 7 lets rx1 decode storedEAC and storedASHRAE and is cleared for
    ''' frames shorter than 50, and bits 2 to 6 are tested by getError.
    ''' </summary>
    Dim ECMotorError As Byte = &H0
    ''' <summary>
    ''' Byte 4 of every frame. Its low bits pick the top row-0 speed in rx1, bit 1 drives setModel,
    ''' and bit 7 gates the airflow test in getError.
    ''' </summary>
    Dim model As Byte = &H0
    ''' <summary>
    ''' Starts at &amp;HFFFF. rx1 sets the high byte for frames shorter than 50, and any value above
    ''' &amp;HFF makes getManual return only the low byte and getError(0) add &amp;HF8.
    ''' </summary>
    Dim manual As UInt16 = &HFFFF
    ''' <summary>
    ''' After rx1 this holds only bit 6 of the switches high byte, so 0 or &amp;H40. The &amp;HC0
    ''' start value makes setRequestedConfiguration ignore a zero request.
    ''' </summary>
    Dim storedConfiguration As Byte = &HC0
    ''' <summary>
    ''' Holds a code rather than the stored byte: 4, 8, &amp;HC or 0, mapped back by
    ''' getRequestedConfiguration. &amp;HC marks a value not yet loaded from storedConfiguration.
    ''' </summary>
    Dim requestedConfiguration As Byte = &HC
    ''' <summary>
    ''' Same scheme as the configuration pair, using bit 5: the stored value becomes 0 or &amp;H20
    ''' after rx1, and the requested field uses the codes 2, 8, &amp;HA or 0, with &amp;HA as the
    ''' not-loaded mark.
    ''' </summary>
    Dim storedPerformance As Byte = &HA0
    Dim requestedPerformance As Byte = &HA
    ''' <summary>
    ''' &amp;HFF is both the start value and what an all-&amp;HFF byte 45 decodes to. rx1 writes 0
    ''' or &amp;H40 from bit 6 only when ECMotorError bit 7 is set. The requested field holds a
    ''' 0/1/2 code that getStoredEAC and getRequestedEAC translate.
    ''' </summary>
    Dim storedEAC As Byte = &HFF
    Dim requestedEAC As Byte = &H2
    ''' <summary>
    ''' Same layout as the EAC pair, using bit 7 (&amp;H80) of byte 45; setStoredASHRAE accepts only
    ''' 0, &amp;H80 and &amp;HFF.
    ''' </summary>
    Dim storedASHRAE As Byte = &HFF
    Dim requestedASHRAE As Byte = &H2
    ''' <summary>
    ''' Starts at &amp;H12. For that value getModel reports &amp;HFFFF and getRequestedSpeed always
    ''' returns False. rx1 loads it from byte 5, or from bytes 5 and 6 in a 36-length frame, and
    ''' compares it with 6 and &amp;HC to choose speed limits.
    ''' </summary>
    Dim powerLevel As Byte = &H12
    ''' <summary>
    ''' Two rows of six speeds, indexed (row)(slot), with the rows created in New. rx1 fills
    ''' storedSpeed from frame bytes 6-17 (row 0) and 18-29 (row 1), and getStoredSpeed copies one
    ''' slot into requestedSpeed.
    ''' </summary>
    Dim requestedSpeed()() As UInt16 = New UInt16(1)() {}
    Dim storedSpeed()() As UInt16 = New UInt16(1)() {}
    ''' <summary>
    ''' Per-row limits: row 0 runs from 0 to its max, and row 1 has a floor of 400 or 600. rx1
    ''' rewrites speedMax(0) and speedMin(1) from model and powerLevel, while speedMax(1) keeps the
    ''' 1800 set in New.
    ''' </summary>
    Dim speedMin() As UInt16 = New UInt16(1) {}
    Dim speedMax() As UInt16 = New UInt16(1) {}
    Dim actualAirflow As UInt16
    Dim actualSpeed As UInt16
    Dim EACrelay As Byte
    ''' <summary>
    ''' The bedroom, square-feet and occupant pairs feed the formula square feet / 100 + 7.5 ×
    ''' people. Zero counts as not set, and several calculations return the requested value
    ''' unchanged when an input is zero.
    ''' </summary>
    Dim storedBedroom As UInt16 = &H0
    Dim requestedBedroom As UInt16 = &H0
    Dim storedSquareFeet As UInt16 = &H0
    Dim requestedSquareFeet As UInt16 = &H0
    Dim requestedOccupants As UInt16
    Dim storedOccupants As UInt16
    Dim DCbus As Byte = &H0
    Dim menusOpen As Byte = &H0
    ''' <summary>
    ''' Shared target airflow for the calculate methods. While it is 0, getMinimumAirflow derives it
    ''' from the stored values.
    ''' </summary>
    Dim minimumAirflow As Double
    ''' <summary>
    ''' Loaded from byte 34. When it is nonzero it also scales storedNeededAirflow as rx1 decodes
    ''' it.
    ''' </summary>
    Dim storedPercent As Byte = &H0
    Dim requestedPercent As Byte = &H0
    ''' <summary>
    ''' Set by setBlowerFlowRate. getBlowerFlowRate and getError scale it back up by 100 /
    ''' requestedPercent.
    ''' </summary>
    Dim blowerFlowRate As UInt16
    Dim storedNeededAirflow As UInt16 = &H0
    Dim requestedNeededAirflow As UInt16 = &H0
    ''' <summary>
    ''' rx1 reads it big-endian from bytes 5-6 (8-length frames) or 38-39 (frames of 50 or more).
    ''' Two &amp;HFF bytes become 0 and two zero bytes become &amp;HFFFF. Bits 12 and 10 feed
    ''' getModel, bit 10 also sets the 600 row-1 floor, and bit 4 is read by getError.
    ''' </summary>
    Dim switches As UInt16 = &HFFFF
    Dim storedPeriod As Byte = &H0
    Dim requestedPeriod As Byte = &H0
    Dim storedDuration As Byte = &H0
    Dim requestedDuration As Byte = &H0
    Dim versionNumber As Byte = &H0
    Dim requestedTestFlow As Byte = &H0
    Dim requestedTestPressure As Byte = &H0
    ''' <summary>
    ''' Loaded from bytes 47-48 of a long frame and turned into text by getControlStatus; the
    ''' &amp;HFFFF start value shows as Unknown.
    ''' </summary>
    Dim controlStatus As UInt16 = &HFFFF
    Dim CFMnow As UInt16
    ''' <summary>
    ''' Holds 48 airflow readings filled by rx2 and shown by getFourHour as four columns of twelve.
    ''' CFMnow is the single current reading from the same frame.
    ''' </summary>
    Dim fourHour(47) As UInt16
    ''' <summary>
    ''' Creates both speed rows (UInt16(5) gives indices 0 to 5) and sets starting limits, so the
    ''' range checks work before rx1 has decoded any frame.
    ''' </summary>
    Public Sub New()
        requestedSpeed(0) = New UInt16(5) {}
        requestedSpeed(1) = New UInt16(5) {}
        storedSpeed(0) = New UInt16(5) {}
        storedSpeed(1) = New UInt16(5) {}
        ReDim speedMin(1)
        ReDim speedMax(1)
        speedMin(0) = 0
        speedMax(0) = 1800
        speedMin(1) = 400
        speedMax(1) = 1800

        CFMnow = 0
        For i As Byte = 0 To 47
            fourHour(i) = 0
        Next
    End Sub
    ''' <summary>
    ''' Fills its three ByRef outputs from switches, powerLevel and model. Dividing a masked bit by
    ''' its mask turns it into 1 or 0: switches &amp;H1400 gives tempCapacity 1 and tempAux 1. While
    ''' switches is still &amp;HFFFF, both outputs come back as 255.
    ''' </summary>
    Public Sub getModel(ByRef tempModel As UInt16, ByRef tempAux As Byte, ByRef tempCapacity As Byte)
        '0 - incompatable ecm  255 - aux input available
        If switches <> &HFFFF Then
            tempCapacity = (switches And &H1000) / &H1000
        Else
            tempCapacity = 255
        End If
        If switches <> &HFFFF Then
            tempAux = (switches And &H400) / &H400
        Else
            tempAux = 255
        End If

        ' tempModel is &HFFFF while powerLevel is &H12 or 0, and model otherwise. Past those two
        ' cases Rx.getLengthNow is evaluated, so NewRx must already have run; both remaining
        ' branches return model.
        If powerLevel = &H12 Then
            tempModel = &HFFFF
        ElseIf powerLevel = &H0 Then
            tempModel = &HFFFF
        ElseIf Rx.getLengthNow >= 50 Then
            tempModel = model
        Else
            tempModel = model
        End If
    End Sub
    ''' <summary>
    ''' True when tempModel has the model bits (0-1) of model; the thermostat call bits are not
    ''' compared. When both have bit &amp;H2 and switches has aux bit &amp;H400, the answer depends
    ''' on tempAux instead: True only for a nonzero value other than &amp;HFF. In that case it is
    ''' False while switches is unknown.
    ''' </summary>
    Public Function setModel(ByVal tempModel As Byte, ByVal tempAux As Byte)
        ' Without bit 1 in model, only the low two bits are compared: model &H1 with tempModel &H5
        ' gives True, while tempModel &H2 gives False.
        If (model And &H2) = &H2 Then
            If (tempModel And &H2) = &H2 Then
                If switches = &HFFFF Then
                    Return False
                ElseIf (switches And &H400) = &H400 Then
                    If tempAux = &HFF Then
                        Return False
                    ElseIf tempAux <> &H0 Then
                        Return True
                    Else
                        Return False
                    End If
                ElseIf (model And &H3) <> (tempModel And &H3) Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return False
            End If
        ElseIf (model And &H3) <> (tempModel And &H3) Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Above &amp;HFF, as after rx1 sets the high byte, only the low byte comes back: &amp;HFF05
    ''' gives 5 and the start value &amp;HFFFF gives &amp;HFF. At &amp;HFF or below, the value is
    ''' returned as is.
    ''' </summary>
    Public Function getManual()
        If manual > &HFF Then
            If manual And &HFF <> 0 Then
                Return manual And &HFF
            Else
                Return manual And &HFF
            End If
        ElseIf manual > &H0 Then
            Return manual
        Else
            Return manual
        End If
    End Function
    ''' <summary>
    ''' Stores value unchanged. A value above &amp;HFF is later reported by getManual as its low
    ''' byte and adds &amp;HF8 to getError(0).
    ''' </summary>
    Public Sub setManual(ByVal value As UInt16)
        If value <= &HFF Then
            manual = manual
        Else
            manual = manual
        End If
        manual = value
    End Sub
    ''' <summary>
    ''' Copies one stored slot into requestedSpeed. Zero is copied as an off value, but a nonzero
    ''' value outside the row's speedMin..speedMax returns False and leaves the requested slot
    ''' alone. With row 1 at 400-1800, a stored 300 is refused and 900 is copied. index1 must be 0
    ''' or 1.
    ''' </summary>
    Public Function getStoredSpeed(ByVal index1 As Byte, ByVal index2 As Byte)
        'update requested array
        'return true if speeds are different between stored vs requested array	
        If index1 < 2 Then
            If index2 <= storedSpeed(index1).Length Then
                If storedSpeed(index1)(index2) = 0 Then
                ElseIf storedSpeed(index1)(index2) < speedMin(index1) Then
                    Return False
                ElseIf storedSpeed(index1)(index2) > speedMax(index1) Then
                    Return False
                End If
                requestedSpeed(index1)(index2) = storedSpeed(index1)(index2)
                Return True
            Else
                Return False
                'fail
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Stores value with no range check; rx1 writes storedSpeed directly and applies its own
    ''' filters. Returns False only when index1 is above 1 or index2 is above 5.
    ''' </summary>
    Public Function setStoredSpeed(ByVal index1 As Byte, ByVal index2 As Byte, ByVal value As UInt16)
        'return false if recieved value is different than stored
        If index1 < 2 Then
            If index2 < storedSpeed(index1).Length Then
                storedSpeed(index1)(index2) = value
                Return True
            Else
                Return False

            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Writes the requested slot into value as decimal text and returns True only when the slot is
    ''' nonzero and inside the row's limits. A zero or out-of-range slot, powerLevel still at
    ''' &amp;H12, or index1 above 1 all return False and leave value untouched.
    ''' </summary>
    Public Function getRequestedSpeed(ByVal index1 As Byte, ByVal index2 As Byte, ByRef value As String)
        If index1 < 2 And powerLevel <> &H12 Then
            If index2 <= requestedSpeed(index1).Length Then
                If requestedSpeed(index1)(index2) = 0 Then
                    Return False
                ElseIf requestedSpeed(index1)(index2) < speedMin(index1) Then
                    Return False
                ElseIf requestedSpeed(index1)(index2) > speedMax(index1) Then
                    Return False
                End If
                value = requestedSpeed(index1)(index2)
                Return True
            Else
                value = "0"
                Return False
                'fail
            End If
        Else
            value = value
            Return False
        End If
    End Function
    ''' <summary>
    ''' Row 0 is clamped to its limits before it is stored, with 0 kept as off; row 1 is stored
    ''' unclamped. Returns 4 when the new requested slot differs from storedSpeed, and 0 when it
    ''' matches or an index is invalid. With speedMax(0) at 1200, a request of 1500 is stored as
    ''' 1200 and returns 0 if 1200 is already stored.
    ''' </summary>
    Public Function setRequestedSpeed(ByVal index1 As Byte, ByVal index2 As Byte, ByVal value As UInt16)
        'return false if recieved value is different than stored
        Dim result As Byte = &H0
        If index1 < 2 Then
            If index2 < requestedSpeed(index1).Length Then
                If index1 = 0 Then
                    If value > getMaxSpeed(index1) Then 'speed range min-max or off
                        value = getMaxSpeed(index1)
                    ElseIf value = 0 Then
                        value = value
                    ElseIf value < getMinSpeed(index1) Then
                        value = getMinSpeed(index1)
                    End If
                End If
                requestedSpeed(index1)(index2) = value
                If requestedSpeed(index1)(index2) <> storedSpeed(index1)(index2) Then
                    result = 4
                End If
            Else
                Return result
            End If
        Else
            Return result
        End If
        Return result
    End Function
    'Minimum Blower Speed pulled from rx3 -> BF0-BF5 -> index1
    Public Function getMinSpeed(ByVal index As Byte)
        ' index must be 0 or 1, since there is no bounds check; speedMin(0) is 0 wherever it is
        ' set.
        Return speedMin(index)
    End Function
    ''' <summary>
    ''' index must be 0 or 1. Only row 0's maximum follows the model.
    ''' </summary>
    Public Function getMaxSpeed(ByVal index As Byte)
        Return speedMax(index)
    End Function
    Public Function getActualAirflow()
        Return actualAirflow
    End Function
    Public Function getActualSpeed()
        Return actualSpeed
    End Function
    Public Function getSwitches()
        Return switches
    End Function
    Public Function getVersionNumber()
        Return versionNumber
    End Function
#Region "Configuration Option"
    ''' <summary>
    ''' Does not read storedConfiguration. It puts the &amp;HC marker back, so the next
    ''' setRequestedConfiguration call loads from storedConfiguration and ignores its argument.
    ''' </summary>
    Public Sub getStoredConfiguration()
        requestedConfiguration = &HC
    End Sub
    Public Sub setStoredConfiguration(ByVal value As Byte)
        storedConfiguration = value
    End Sub
    ''' <summary>
    ''' Converts the code back to a byte: 4 gives &amp;H40, 8 gives &amp;HFF, &amp;HC gives
    ''' &amp;HC0, and anything else gives 0.
    ''' </summary>
    Public Sub getRequestedConfiguration(ByRef value As Byte)
        If requestedConfiguration = &H4 Then
            value = &H40
        ElseIf requestedConfiguration = &H8 Then
            value = &HFF
        ElseIf requestedConfiguration = &HC Then
            value = &HC0
        Else
            value = &H0
        End If
    End Sub
    ''' <summary>
    ''' There are three outcomes. A zero request while storedConfiguration is &amp;HC0 or more
    ''' changes nothing and returns 0. If requestedConfiguration still holds &amp;HC, it becomes
    ''' storedConfiguration / 16 (&amp;H40 gives 4, 0 gives 0), the argument is ignored, and 1 is
    ''' returned. Otherwise value is stored, and 2 is returned when exactly one of requested and
    ''' stored is zero: stored 0 with value 4 returns 2, and stored &amp;H40 with value 4 returns 0.
    ''' </summary>
    Public Function setRequestedConfiguration(ByVal value As Byte)
        Dim result As Byte = &H0
        If value = &H0 And storedConfiguration >= &HC0 Then
        Else
            If requestedConfiguration = &HC Then
                requestedConfiguration = storedConfiguration / &H10
                result = 1 'dont draw EAC_confirm
            Else
                requestedConfiguration = value
                If (requestedConfiguration > &H0 And storedConfiguration = &H0) Or (requestedConfiguration = &H0 And storedConfiguration > &H0) Then
                    result = 2 'draw EAC_confirm
                End If
            End If
        End If
        Return result
    End Function
#End Region
#Region "Performance Option"
    ''' <summary>
    ''' Like getStoredConfiguration, this restores the &amp;HA marker instead of reading
    ''' storedPerformance.
    ''' </summary>
    Public Sub getStoredPerformance()
        requestedPerformance = &HA
    End Sub
    Public Sub setStoredPerformance(ByVal value As Byte)
        storedPerformance = value
    End Sub
    ''' <summary>
    ''' 2 gives &amp;H20, 8 gives &amp;HFF, &amp;HA gives &amp;HA0, and anything else gives 0.
    ''' </summary>
    Public Sub getRequestedPerformance(ByRef value As Byte)
        If requestedPerformance = &H2 Then
            value = &H20
        ElseIf requestedPerformance = &H8 Then
            value = &HFF
        ElseIf requestedPerformance = &HA Then
            value = &HA0
        Else
            value = &H0
        End If
    End Sub
    ''' <summary>
    ''' Same three outcomes as setRequestedConfiguration, using &amp;HA0 and &amp;HA. On first use
    ''' storedPerformance / 16 turns &amp;H20 into 2. value is ByRef but is never written.
    ''' </summary>
    Public Function setRequestedPerformance(ByRef value As Byte)
        Dim result As Byte = &H0
        If value = &H0 And storedPerformance >= &HA0 Then
        Else
            If requestedPerformance = &HA Then
                requestedPerformance = storedPerformance / &H10
                result = 1
            Else
                requestedPerformance = value
                If (requestedPerformance > &H0 And storedPerformance = &H0) Or (requestedPerformance = &H0 And storedPerformance > &H0) Then
                    result = 2
                End If
            End If
        End If
        Return result
    End Function
#End Region
#Region "EAC Option"
    ''' <summary>
    ''' Turns the stored byte into the 0/1/2 code: &amp;H40 gives 1, 0 gives 0, and &amp;HFF or any
    ''' other byte gives 2.
    ''' </summary>
    Public Sub getStoredEAC()
        If storedEAC = &H40 Then
            requestedEAC = &H1
        ElseIf storedEAC = &H0 Then
            requestedEAC = &H0
        Else
            requestedEAC = &H2
        End If
    End Sub
    Public Sub setStoredEAC(ByVal value As Byte)
        storedEAC = value
    End Sub
    ''' <summary>
    ''' Inverse of getStoredEAC: 1 gives &amp;H40, 2 gives &amp;HFF, and anything else gives 0.
    ''' </summary>
    Public Sub getRequestedEAC(ByRef value As Byte)
        If requestedEAC = &H1 Then
            value = &H40
        ElseIf requestedEAC = &H2 Then
            value = &HFF
        Else
            value = &H0
        End If
    End Sub
    ''' <summary>
    ''' value is a CheckState, so Unchecked, Checked and Indeterminate store 0, 1 and 2. The
    ''' returned value is 2 or 0.
    ''' </summary>
    Public Function setRequestedEAC(ByVal value As CheckState)
        Dim result As Byte = &H0
        If manual > &HFF Then
            result = result 'dont draw or hide EAC_Confirm
        End If
        requestedEAC = value
        ' And binds tighter than Or, so the test reads (requested nonzero and stored zero) or
        ' (requested zero and stored nonzero). Because the start value &HFF counts as nonzero,
        ' Unchecked returns 2 and Checked returns 0 before rx1 has decoded byte 45.
        If requestedEAC > &H0 And storedEAC = &H0 Or requestedEAC = 0 And storedEAC > &H0 Then
            result = 2 'draw EAC_Confirm
        ElseIf value > &H0 Then
            result = result 'dont draw or hide EAC_confirm
        End If
        Return result
    End Function
#End Region
#Region "ASHRAE Option"
    ''' <summary>
    ''' &amp;H80 gives 1, 0 gives 0, and any other value gives 2.
    ''' </summary>
    Public Sub getStoredASHRAE()
        If storedASHRAE = &H80 Then
            requestedASHRAE = &H1
        ElseIf storedASHRAE = &H0 Then
            requestedASHRAE = &H0
        Else
            requestedASHRAE = &H2
        End If
    End Sub
    ''' <summary>
    ''' Any value other than 0, &amp;H80 or &amp;HFF is ignored, and storedASHRAE keeps its old
    ''' value.
    ''' </summary>
    Public Sub setStoredASHRAE(ByVal value As Byte)
        If value = &H0 Or value = &H80 Or value = &HFF Then
            storedASHRAE = value
        Else
            value = value
        End If
    End Sub
    ''' <summary>
    ''' Writes a byte into a CheckState variable: code 1 gives &amp;H80, code 2 gives &amp;HFF, and
    ''' 0 or anything else gives 0.
    ''' </summary>
    Public Sub getRequestedASHRAE(ByRef value As CheckState)
        If requestedASHRAE > 2 Then
            value = value
        End If
        If requestedASHRAE = &H1 Then
            value = &H80
        ElseIf requestedASHRAE = &H0 Then
            value = &H0
        ElseIf requestedASHRAE = &H2 Then
            value = &HFF
        Else
            value = &H0
        End If
    End Sub
    ''' <summary>
    ''' Stores the code as given. Both tests can only set result to 2, so the method returns 0 or 2:
    ''' stored 0 with value 1 returns 2, and stored &amp;H80 with value 1 returns 0.
    ''' </summary>
    Public Function setRequestedASHRAE(ByVal value As Byte)
        Dim result As Byte = &H0
        If value > 2 Then
            result = 2
        End If
        requestedASHRAE = value
        'result: 0 = draw new screen
        '        1 = do not draw or hide screen
        '        2 = hide ashraceconfirm screen
        If requestedASHRAE > &H0 And storedASHRAE = 0 Or requestedASHRAE = &H0 And storedASHRAE > &H0 Then
            result = 2
        End If
        If value > &H0 Then
            result = result 'do nothing
        End If
        Return result
    End Function
#End Region
#Region "Bedroom Option"
    Public Sub getStoredBedroom()
        requestedBedroom = storedBedroom
    End Sub
    Public Sub setStoredBedroom(ByVal value As UInt16)
        storedBedroom = value
    End Sub
    Public Function getRequestedBedroom()
        If requestedBedroom = &H0 Then
            requestedBedroom = requestedBedroom
        ElseIf requestedBedroom >= getMaxBedroom() Then
            requestedBedroom = requestedBedroom
        End If
        Return requestedBedroom
    End Function
    ''' <summary>
    ''' Caps at 50 and returns 0 when the result equals storedBedroom, 2 when it differs and is 0,
    ''' and 4 when it differs and is nonzero. The occupant, square-feet, needed-airflow, percent,
    ''' period and duration setters use the same codes. Example: stored 3 with value 60 stores 50
    ''' and returns 4.
    ''' </summary>
    Public Function setRequestedBedroom(ByVal value As UInt16)
        Dim result As Byte = &H0
        If value > getMaxBedroom() Then
            value = getMaxBedroom()
        ElseIf value = &H0 Then
            value = value
        End If
        requestedBedroom = value
        If requestedBedroom <> storedBedroom Then
            If requestedBedroom = &H0 Then
                result = &H2
            Else
                result = &H4
            End If
        End If
        Return result
    End Function
    'finds the least amount of bedrooms necessary to sustain cfm 0-50 bedrooms possible (> 16 cfm of stored airflow)
    Public Function calculateBedroom()
        ' Inverts airflow = square feet / 100 + 7.5 × (bedrooms + 1) against the target
        ' minimumAirflow × requestedPercent / 100, then caps the result at 50. With no square feet
        ' or no percent, or when the quotient is under 1.5, requestedBedroom is returned
        ' unchanged; a caught exception returns whatever bedrooms held, 0 if it was never set.
        Dim bedrooms As UInt16
        Try
            If requestedSquareFeet = &H0 Or requestedPercent = 0 Then
                bedrooms = requestedBedroom
            Else
                If requestedSquareFeet / 100 > minimumAirflow * (requestedPercent / 100) Or ((minimumAirflow * (requestedPercent / 100)) - (requestedSquareFeet / 100)) / 7.5 < 1.5 Then
                    bedrooms = requestedBedroom
                Else
                    ' Example: minimumAirflow 100 at 50 percent with 1500 square feet gives (50 −
                    ' 15) / 7.5 = 4.67; minus 1 that is 3.67, which CUShort rounds to 4.
                    bedrooms = CUShort(((minimumAirflow * (requestedPercent / 100)) - (requestedSquareFeet / 100)) / 7.5 - 1) 'find optimal bedroom
                End If
                If bedrooms > getMaxBedroom() Then
                    bedrooms = getMaxBedroom()
                ElseIf bedrooms < 1 Then
                    bedrooms = bedrooms
                End If
            End If
        Catch ex As Exception
            bedrooms = bedrooms
        End Try
        Return bedrooms
    End Function
    'finds the least amount of bedrooms necessary to sustain cfm 0-50 bedrooms possible (> 16 cfm of stored airflow) 
    Public Function calculateBedroomWithoutPercent()
        ' Same inversion, but with minimumAirflow used directly as the target: minimumAirflow 60
        ' with 1500 square feet gives (60 − 15) / 7.5 − 1 = 5. When minimumAirflow does not exceed
        ' square feet / 100, it returns 0 rather than requestedBedroom.
        Dim bedrooms As UInt16
        Try
            If requestedSquareFeet = &H0 Then
                bedrooms = requestedBedroom
            ElseIf minimumAirflow > requestedSquareFeet / 100 Then
                If requestedSquareFeet / 100 > minimumAirflow Or ((minimumAirflow - (requestedSquareFeet / 100)) / 7.5 < 1.5) Then
                    bedrooms = requestedBedroom
                Else
                    bedrooms = CUShort(((minimumAirflow - (requestedSquareFeet / 100)) / 7.5 - 1)) 'find optimal bedroom-1
                End If
                If bedrooms > getMaxBedroom() Then
                    bedrooms = getMaxBedroom()
                ElseIf bedrooms < 1 Then
                    bedrooms = bedrooms
                End If
            Else
                bedrooms = bedrooms
            End If

        Catch ex As Exception
            bedrooms = bedrooms
        End Try
        Return bedrooms
    End Function
    'calculates square feet from bedroom options
    Public Function calculateMinimumAirflowFromBedroom(ByVal value As UInt16, ByRef result As String)
        ' Sets minimumAirflow from square feet and people, and returns 2 when requestedSquareFeet
        ' is 0 or when there are no occupants and value is 0, "" when the figure is 1 or less, and
        ' 0 otherwise. A nonzero requestedOccupants overrides value. Example: 1500 square feet
        ' with value 3 and no occupants gives 15 + 7.5 × 4 = 45.
        Dim pass As Byte = &H0
        Dim calculation As Double
        If requestedSquareFeet = &H0 Then
            pass = &H2
        Else
            If requestedOccupants = &H0 Then
                If value = 0 Then
                    Return &H2
                Else
                    calculation = requestedSquareFeet / 100 + 7.5 * (value + 1)
                End If
            Else
                calculation = requestedSquareFeet / 100 + 7.5 * requestedOccupants
            End If
            ' The cap is max row-0 speed × requestedPercent / 100: max 1200 at 50 percent caps at
            ' 600. With percent 0 there is no cap.
            If requestedPercent <> 0 And calculation > (getMaxSpeed(0) * requestedPercent) / 100 Then
                result = (getMaxSpeed(0) * requestedPercent) / 100
                minimumAirflow = CDbl(result)

            ElseIf calculation <= 1 Then
                Return ""
            Else
                minimumAirflow = calculation
            End If
            ' result is overwritten here with the uncapped figure, so after a cap it differs from
            ' minimumAirflow: 1500 square feet with 20 occupants gives 165, and with max 1200 at
            ' 10 percent minimumAirflow becomes 120 while result reads 165.
            result = calculation
        End If
        Return pass
    End Function
    ''' <summary>
    ''' 50 is the cap shared by setRequestedBedroom and both calculateBedroom methods.
    ''' </summary>
    Private Function getMaxBedroom()
        Return 50
    End Function
#End Region
#Region "EAC Relay"
    ''' <summary>
    ''' Normalises the field in place: &amp;H80 and 0 stay as they are, and anything else becomes
    ''' &amp;HFF. getFourHour shows these three values as Open, Closed and Unknown.
    ''' </summary>
    Public Sub getEACrelay()
        If EACrelay = &H80 Then
            EACrelay = &H80
        ElseIf EACrelay = &H0 Then
            EACrelay = &H0
        Else
            EACrelay = &HFF
        End If
    End Sub
    Public Sub setEACrelay(ByVal value As Byte)
        EACrelay = value
    End Sub
#End Region
#Region "Occupants Option"
    Public Sub getStoredOccupants()
        requestedOccupants = storedOccupants
    End Sub
    Public Sub setStoredOccupants(ByVal value As UInt16)
        storedOccupants = value
    End Sub
    ''' <summary>
    ''' Writes the count as text into value only when it is neither 0 nor &amp;HFF; in those two
    ''' cases the caller's string keeps its old contents.
    ''' </summary>
    Public Sub getRequestedOccupants(ByRef value As String)
        If requestedOccupants = &H0 Then
            requestedOccupants = requestedOccupants
        ElseIf requestedOccupants = &HFF Then
            requestedOccupants = requestedOccupants
        Else
            value = requestedOccupants
        End If
    End Sub
    ''' <summary>
    ''' Caps at 51 and returns the same 0/2/4 codes as setRequestedBedroom.
    ''' </summary>
    Public Function setRequestedOccupants(ByVal value As UInt16)
        Dim result As Byte = &H0
        If value > getMaxOccupants() Then
            value = getMaxOccupants()
        ElseIf value = &H0 Then
            value = value
        End If
        requestedOccupants = value
        If requestedOccupants <> storedOccupants Then
            If requestedOccupants = &H0 Then
                result = &H2
            Else
                result = &H4
            End If
        End If
        Return result
    End Function
    ''' <summary>
    ''' Solves square feet / 100 + 7.5 × occupants = minimumAirflow and returns occupants as an
    ''' unrounded Double: minimumAirflow 50 with 1500 square feet gives 35 / 7.5 = 4.67. A zero
    ''' percent or a quotient under 0.5 returns requestedOccupants, minimumAirflow at or below
    ''' square feet / 100 returns 0, and results are capped at 51.
    ''' </summary>
    Public Function calculateOccupants()
        Dim occupants As Double
        Try
            If requestedSquareFeet = &H0 Or requestedPercent = 0 Then
                occupants = requestedOccupants
            ElseIf minimumAirflow > requestedSquareFeet / 100 Then
                If requestedSquareFeet / 100 > minimumAirflow Or ((minimumAirflow - (requestedSquareFeet / 100)) / 7.5 < 0.5) Then
                    occupants = requestedOccupants
                Else
                    occupants = (minimumAirflow - (requestedSquareFeet / 100)) / 7.5  'find optimal occupants
                End If
                If occupants > getMaxOccupants() Then
                    occupants = getMaxOccupants()
                ElseIf occupants <= 1 Then
                    occupants = occupants
                End If
            Else
                occupants = occupants
            End If
        Catch ex As Exception
            occupants = occupants
        End Try
        Return occupants
    End Function
    ''' <summary>
    ''' Same formula without the percent check. When square feet / 100 exceeds minimumAirflow it
    ''' returns requestedOccupants rather than 0. Example: minimumAirflow 60 with 1500 square feet
    ''' gives 6.
    ''' </summary>
    Public Function calculateOccupantsWithoutPercent()
        Dim occupants As Double
        Try
            If requestedSquareFeet = &H0 Then
                occupants = requestedOccupants
            Else
                If requestedSquareFeet / 100 > minimumAirflow Then
                    occupants = requestedOccupants
                ElseIf (minimumAirflow - (requestedSquareFeet / 100)) / 7.5 < 0.5 Then
                    occupants = requestedOccupants
                Else
                    occupants = (minimumAirflow - (requestedSquareFeet / 100)) / 7.5  'find optimal occupants
                End If
                If occupants > getMaxOccupants() Then
                    occupants = getMaxOccupants()
                ElseIf occupants <= 1 Then
                    occupants = occupants
                End If
            End If
        Catch ex As Exception
            occupants = occupants
        End Try
        If requestedBedroom > 0 Then
        End If
        Return occupants
    End Function
    'calculates square feet from occupant options
    Public Function calculateMinimumAirflowFromOccupants(ByVal value As UInt16, ByRef result As String)
        ' When value is 0 it falls back to requestedBedroom + 1 people, so 7.5 is added even with
        ' no bedrooms; a nonzero value counts as occupants. The cap here is speedMax(0) itself,
        ' not scaled by percent as in the bedroom version, and result again ends with the uncapped
        ' figure. Returns 2 when requestedSquareFeet is 0, "" at 1 or below, and 0 otherwise.
        Dim pass As Byte = &H0
        Dim calculation As Double
        If requestedSquareFeet = &H0 Then
            pass = &H2
        Else
            If value = 0 Then
                calculation = (requestedSquareFeet / 100 + 7.5 * (requestedBedroom + 1))
            Else
                calculation = (requestedSquareFeet / 100 + (7.5 * value))
            End If
            If calculation > getMaxSpeed(0) Then
                result = getMaxSpeed(0)
                minimumAirflow = CDbl(result)
            ElseIf calculation <= 1 Then
                Return ""
            Else
                minimumAirflow = calculation
            End If
            result = calculation
        End If
        Return pass
    End Function
    Private Function getMaxOccupants()
        Return 51
    End Function
#End Region
#Region "Square Feet Option"
    Public Sub getStoredSquareFeet()
        If storedSquareFeet <> 100 And storedSquareFeet <> &H0 Then
            storedSquareFeet = storedSquareFeet
        End If
        requestedSquareFeet = storedSquareFeet
    End Sub
    Public Sub setStoredSquareFeet(ByVal value As UInt16)
        If value <> 100 And value <> &H0 Then
            value = value
        End If
        storedSquareFeet = value
    End Sub
    Public Function getRequestedSquarefeet()
        If requestedSquareFeet = &H0 Then
            requestedSquareFeet = requestedSquareFeet
        ElseIf requestedSquareFeet = &HFFFF Then
            requestedSquareFeet = requestedSquareFeet
        ElseIf requestedSquareFeet <> 100 Then
            requestedSquareFeet = requestedSquareFeet
        End If
        Return requestedSquareFeet
    End Function
    ''' <summary>
    ''' value is ByRef, so a request above 30000 (&amp;H7530) is clamped in the caller's variable as
    ''' well. The return uses the 0/2/4 codes of setRequestedBedroom.
    ''' </summary>
    Public Function setRequestedSquareFeet(ByRef value As UInt32)
        Dim result As Byte = &H0
        If value > getMaxSquareFeet() Then
            value = getMaxSquareFeet()
        ElseIf value = &H0 Then
            value = value
        ElseIf value <> 100 Then
            value = value
        End If
        requestedSquareFeet = value
        If requestedSquareFeet <> storedSquareFeet Then
            If requestedSquareFeet = &H0 Then
                result = &H2
            Else
                result = &H4
            End If
        End If
        Return result
    End Function
    'finds min squarefeet for a cfm given requestedoccupants/bedrooms and percent	
    Public Function calculateSquareFeet()
        ' Solves for square feet as (minimumAirflow × percent / 100 − 7.5 × (bedrooms + 1)) × 100,
        ' rounded by CUInt: minimumAirflow 100 at 50 percent with 3 bedrooms gives (50 − 30) × 100
        ' = 2000. requestedSquareFeet is returned when bedrooms or percent is 0, or when the
        ' bedroom airflow plus 0.5 exceeds the target. Results are capped at 30000, and a figure
        ' of 1 or less returns "".
        Dim squareFeet As UInt32
        If requestedBedroom = &H0 Or requestedPercent = 0 Then
            squareFeet = requestedSquareFeet
        Else
            If 7.5 * (requestedBedroom + 1) + 0.5 > minimumAirflow * (requestedPercent / 100) Then
                squareFeet = requestedSquareFeet
            Else
                squareFeet = CUInt((minimumAirflow * (requestedPercent / 100) - (7.5 * (requestedBedroom + 1))) * 100)
            End If
            If squareFeet > getMaxSquareFeet() Then
                squareFeet = getMaxSquareFeet()
            ElseIf squareFeet <= 1 Then
                Return ""
            ElseIf squareFeet <> 1 Then
                squareFeet = squareFeet
            End If
            Return squareFeet
        End If
        Return squareFeet
    End Function
    'finds min squarefeet for a cfm given requestedoccupants/bedrooms
    Public Function calculateSquareFeetWithoutPercent()
        ' Unscaled version that returns a Double: minimumAirflow 60 with 3 bedrooms gives (60 −
        ' 30) × 100 = 3000. It returns requestedSquareFeet when there are no bedrooms or when
        ' their airflow plus 0.5 exceeds minimumAirflow.
        Dim squareFeet As Double
        If requestedBedroom = &H0 Then
            Return requestedSquareFeet
        ElseIf 7.5 * (requestedBedroom + 1) + 0.5 > minimumAirflow Then
            Return requestedSquareFeet
        Else
            squareFeet = (minimumAirflow - 7.5 * (requestedBedroom + 1)) * 100
        End If
        If squareFeet > getMaxSquareFeet() Then
            squareFeet = getMaxSquareFeet()
        ElseIf squareFeet <> 100 Then
            squareFeet = squareFeet
        End If
        Return squareFeet
    End Function
    'calculates square feet from square feet options
    Public Function calculateMinimumAirflowFromSquareFeet(ByVal value As UInt32)
        ' Computes (value / 100 + 7.5 × people) × 100 / percent, with occupants taking precedence
        ' over bedrooms + 1, and leaves minimumAirflow unchanged. Returns 2 for a zero percent or
        ' when neither occupants nor bedrooms are set, "" at 1 or below, and 0 otherwise. Example:
        ' 1500 square feet, 3 bedrooms and 50 percent give 90.
        Dim pass As Byte = &H0
        Dim calculation As Double
        If requestedPercent = &H0 Then
            pass = &H2
        Else
            If requestedOccupants = &H0 Then
                If requestedBedroom = &H0 Then
                    Return &H2
                Else
                    calculation = (value / 100) + 7.5 * (requestedBedroom + 1)
                End If
                calculation = (calculation * 100) / requestedPercent
            Else
                calculation = (value / 100) + 7.5 * requestedOccupants
                calculation = (calculation * 100) / requestedPercent
            End If

            If calculation > getMaxSpeed(0) Then
            ElseIf calculation <= 1 Then
                Return ""
            ElseIf minimumAirflow <> calculation Then
                calculation = calculation
            End If
        End If
        Return pass
    End Function
    'calculates square feet from square feet options
    Public Function calculateMinimumAirflowFromSquareFeetWithoutPercent(ByVal value As UInt16)
        ' Sets minimumAirflow to value / 100 + 7.5 × people, capped at speedMax(0) × percent / 100
        ' when percent is nonzero. Example: 1500 square feet with 4 occupants gives 45, but with
        ' max 1200 at 2 percent the cap of 24 is stored instead. Returns 2 with no occupants and
        ' no bedrooms, "" at 1 or below, and 0 otherwise.
        Dim pass As Byte = &H0
        Dim calculation As Double
        If requestedOccupants = &H0 Then
            If requestedBedroom = &H0 Then
                Return &H2
            Else
                calculation = (value / 100) + 7.5 * (requestedBedroom + 1)
            End If
        Else
            calculation = (value / 100) + 7.5 * requestedOccupants
        End If
        If requestedPercent <> 0 And calculation > (getMaxSpeed(0) * requestedPercent) / 100 Then
            minimumAirflow = (getMaxSpeed(0) * requestedPercent) / 100
        ElseIf calculation <= 1 Then
            Return ""
        ElseIf minimumAirflow = calculation Then
            If calculation > 16 Then
                calculation = calculation
            End If
        Else
            minimumAirflow = calculation
        End If
        Return pass
    End Function
    'returns max square feet value
    Private Function getMaxSquareFeet()
        ' 30000, the cap used by setRequestedSquareFeet and both calculateSquareFeet methods.
        Return &H7530
    End Function
#End Region
#Region "Minimum Airflow Option"
    ''' <summary>
    ''' Fills minimumAirflow only while it is 0, then returns the cached value until
    ''' setMinimumAirflow or a calculate method changes it. With no storedNeededAirflow it takes 20
    ''' percent of storedSpeed(0)(0) (600 gives 120), unless that slot is 0 or &amp;H3FFF. With a
    ''' stored percent it takes storedNeededAirflow; otherwise it uses square feet / 100 + 7.5 ×
    ''' occupants when both are set. The caller gets the value minus 0.5, so 120 reads as 119.5 and
    ''' an unset value reads as −0.5.
    ''' </summary>
    Public Function getMinimumAirflow()
        If minimumAirflow = 0 Then
            If storedNeededAirflow = &H0 Then
                If storedSpeed(0)(0) = &H0 Then
                    storedSpeed(0)(0) = storedSpeed(0)(0)
                ElseIf storedSpeed(0)(0) <> &H3FFF Then
                    minimumAirflow = storedSpeed(0)(0) * 0.2
                End If
            ElseIf storedPercent <> &H0 Then
                minimumAirflow = storedNeededAirflow
            Else
                If requestedSquareFeet = &H0 Or requestedOccupants = &H0 Then
                    minimumAirflow = storedNeededAirflow
                Else
                    minimumAirflow = (requestedSquareFeet / 100) + 7.5 * requestedOccupants
                End If
            End If
        End If
        Return minimumAirflow - 0.5
    End Function

    ''' <summary>
    ''' Caps at speedMax(0): with a max of 1200, 1500 becomes 1200.
    ''' </summary>
    Public Sub setMinimumAirflow(ByVal value As UInt16)
        If value > getMaxSpeed(0) Then
            minimumAirflow = getMaxSpeed(0)
        Else
            minimumAirflow = value
        End If
    End Sub
#End Region
#Region "Blower Flow Rate"
    ''' <summary>
    ''' Undoes the percent scaling as blowerFlowRate × 100 / requestedPercent, rounded by CUInt and
    ''' capped at speedMax(0). Example: 300 at 50 percent gives 600, which is cut to 500 when the
    ''' max is 500. A zero percent returns 0.
    ''' </summary>
    Public Function getBlowerFlowRate()
        If requestedPercent > &H0 Then
            getBlowerFlowRate = CUInt((blowerFlowRate * 100) / requestedPercent)
        Else
            getBlowerFlowRate = &H0
        End If
        If getBlowerFlowRate > speedMax(0) Then
            getBlowerFlowRate = speedMax(0)
        End If
    End Function
    Public Function getBlowerFlowRateWithoutPercent()
        Return blowerFlowRate
    End Function
    ''' <summary>
    ''' Returns warning text or "". The limit is speedMax(0) × requestedPercent / 100: with max 1200
    ''' at 50 percent, 700 exceeds 600, so blowerFlowRate becomes the full 1200 and the text quotes
    ''' 700 / 50 × 100 = 1400 CFM. A value within the limit is stored, and 0 leaves blowerFlowRate
    ''' unchanged.
    ''' </summary>
    Public Function setBlowerFlowRate(ByVal value As UInt16)
        Dim blowerText As String
        If value = 0 Then
            blowerText = ""
        ElseIf value > (getMaxSpeed(0) * requestedPercent) / 100 Then
            blowerFlowRate = getMaxSpeed(0)
            blowerText = String.Concat("Calculated airflow" & vbCrLf,
                         "(", FormatNumber(value / requestedPercent * 100, 0), " CFM) exceeds" & vbCrLf,
                         "blower capacity" & vbCrLf,
                         "(", FormatNumber(blowerFlowRate, 0), " CFM)")
        Else
            blowerText = ""
            blowerFlowRate = FormatNumber(value, 0)
        End If
        Return blowerText
    End Function
#End Region
#Region "Stored Needed Airflow and Requested Needed Airflow("
    Public Sub getStoredNeededAirflow()
        requestedNeededAirflow = storedNeededAirflow
    End Sub
    Public Sub setStoredNeededAirflow(ByVal value As UInt16)
        storedNeededAirflow = value
    End Sub
    Public Function getRequestedNeededAirflow()
        If requestedNeededAirflow = &H0 Then
            requestedNeededAirflow = requestedNeededAirflow
        ElseIf requestedNeededAirflow / &H100 >= &H3F Then
            requestedNeededAirflow = requestedNeededAirflow
        End If
        Return requestedNeededAirflow
    End Function
    ''' <summary>
    ''' Caps at speedMax(0) × requestedPercent / 100, so with percent 0 any request becomes 0. The
    ''' Double is rounded into the UInt16 field, and the return uses the 0/2/4 codes. Example: max
    ''' 1200 at 50 percent turns 700 into 600.
    ''' </summary>
    Public Function setRequestedNeededAirflow(ByVal value As Double)
        Dim result As Byte = &H0
        If value > getMaxSpeed(0) * requestedPercent / 100 Then
            value = getMaxSpeed(0) * requestedPercent / 100
        ElseIf value = &H0 Then
            value = value
        End If
        requestedNeededAirflow = value
        If requestedNeededAirflow <> storedNeededAirflow Then
            If requestedNeededAirflow = &H0 Then
                result = &H2
            Else
                result = &H4
            End If
        End If
        Return result
    End Function
#End Region
#Region "Stored Percent and Requested Percent("
    Public Sub getStoredPercent()
        requestedPercent = storedPercent
    End Sub
    ''' <summary>
    ''' value is UInt16 but the field is a Byte, so value must be 255 or less.
    ''' </summary>
    Public Sub setStoredPercent(ByVal value As UInt16)
        storedPercent = value
    End Sub
    ''' <summary>
    ''' &amp;HFF is turned into 0 in the field itself, so after setRequestedPercent stores its cap
    ''' of 255, the next read gives 0.
    ''' </summary>
    Public Function getRequestedPercent()
        If requestedPercent = &H0 Then
            requestedPercent = requestedPercent
        ElseIf requestedPercent = &HFF Then
            requestedPercent = &H0
        End If
        Return requestedPercent
    End Function
    ''' <summary>
    ''' Caps at 255 and returns the same 0/2/4 codes as setRequestedBedroom; getRequestedPercent
    ''' shows how 255 reads back.
    ''' </summary>
    Public Function setRequestedPercent(ByVal value As UInt16)
        Dim result As Byte = &H0
        If value > getMaxPercent() Then
            value = getMaxPercent()
        ElseIf value = &H0 Then
            value = value
        End If
        requestedPercent = value
        If requestedPercent <> storedPercent Then
            If requestedPercent = &H0 Then
                result = &H2
            Else
                result = &H4
            End If
        End If
        Return result
    End Function
    ''' <summary>
    ''' Computes Round((square feet / 100 + 7.5 × people) / value × 100), with occupants preferred
    ''' over bedrooms + 1, and returns only a status. That status is 2 with no square feet, no value
    ''' or no people, "" at 1 or below, and 0 otherwise. Example: 1500 square feet, 4 occupants and
    ''' value 50 give 45 / 50 × 100 = 90; Math.Round rounds halves to even.
    ''' </summary>
    Public Function calculateNeededAirflowFromPercent(ByVal value As UInt16)
        Dim pass As Byte = &H0
        Dim calculation As UInt32
        If requestedSquareFeet = &H0 Or value = &H0 Then
            Return &H2
        Else
            If requestedOccupants = &H0 Then
                If requestedBedroom = 0 Then
                    Return &H2
                Else
                    calculation = Round(((requestedSquareFeet / 100) + 7.5 * (requestedBedroom + 1)) / value * 100)
                End If
            Else
                calculation = Round(((requestedSquareFeet / 100) + (7.5 * requestedOccupants)) / value * 100)
            End If
            If calculation > getMaxSpeed(0) Then
                calculation = calculation
            ElseIf calculation <= 1 Then
                Return ""
            End If
        End If
        Return pass
    End Function
    'returns max percent value
    Private Function getMaxPercent()
        Return &HFF
    End Function
#End Region
#Region "DC Bus"
    ''' <summary>
    ''' The field is a Byte, so value must be 255 or less. getControlStatus displays the field
    ''' multiplied by 4.
    ''' </summary>
    Public Sub setDCbus(ByVal value As UInt16)
        DCbus = value
    End Sub
#End Region
#Region "Events"
    Public Function getRequestedMenusOpen()
        If menusOpen = &H0 Then
            menusOpen = menusOpen
        ElseIf menusOpen = &HFF Then
            menusOpen = menusOpen
        End If
        Return menusOpen
    End Function
    ''' <summary>
    ''' result compares the old state with value before the update: 0 when they are equal, 2 when no
    ''' bit was set, and 4 otherwise. Values below &amp;H80 set bits with Or, and &amp;H80 and above
    ''' act as masks that clear bits with And. Example: starting from 0, value 1 returns 2 and
    ''' leaves 1, then &amp;HFE returns 4 and leaves 0.
    ''' </summary>
    Public Function setRequestedMenusOpen(ByVal value As UInt16)
        Dim result As Byte = &H0
        If menusOpen <> value Then
            If menusOpen = &H0 Then
                result = &H2
            Else
                result = &H4
            End If
        End If
        If value < &H80 Then
            menusOpen = menusOpen Or value
        Else
            menusOpen = menusOpen And value
        End If
        Return result
    End Function
    ''' <summary>
    ''' Stores value as given. Passing &amp;HFFFF restores the start value that getModel, getError
    ''' and the speed selection in rx1 test for.
    ''' </summary>
    Public Sub setSwitches(ByVal value As UInt16)
        If switches = &HFFFF Then
            switches = value
        End If
        switches = value
    End Sub
#End Region
#Region "Setup Period"
    Public Sub getStoredPeriod()
        requestedPeriod = storedPeriod
    End Sub
    ''' <summary>
    ''' Caps at 60 (&amp;H3C) before storing; value must still fit a Byte.
    ''' </summary>
    Public Sub setStoredPeriod(ByVal value As UInt16)
        If value > getMaxPeriod() Then
            value = getMaxPeriod()
        Else
            value = value
        End If
        storedPeriod = value
    End Sub
    Public Function getRequestedPeriod()
        Return requestedPeriod
    End Function
    ''' <summary>
    ''' Applies the same 60 cap, then returns 0/2/4 against storedPeriod.
    ''' </summary>
    Public Function setRequestedPeriod(ByVal value As UInt16)
        Dim result As Byte = &H0
        If value > getMaxPeriod() Then
            value = getMaxPeriod()
        ElseIf value = &H0 Then
            value = value
        End If
        requestedPeriod = value
        If requestedPeriod <> storedPeriod Then
            If requestedPeriod = &H0 Then
                result = &H2
            Else
                result = &H4
            End If
        End If
        Return result
    End Function
    Private Function getMaxPeriod()
        Return &H3C
    End Function
#End Region
#Region "Setup Duration"
    Public Sub getStoredDuration()
        requestedDuration = storedDuration
    End Sub
    ''' <summary>
    ''' No cap is applied here, unlike setStoredPeriod; value must fit a Byte.
    ''' </summary>
    Public Sub setStoredDuration(ByVal value As UInt16)
        storedDuration = value
    End Sub
    Public Function getRequestedDuration()
        Return requestedDuration
    End Function
    ''' <summary>
    ''' Caps at 24 (&amp;H18) and returns 0/2/4 against storedDuration.
    ''' </summary>
    Public Function setRequestedDuration(ByVal value As UInt16)
        Dim result As Byte = &H0
        If value > getMaxDuration() Then
            value = getMaxDuration()
        ElseIf value = &H0 Then
            value = value
        End If
        requestedDuration = value
        If requestedDuration <> storedDuration Then
            If requestedDuration = &H0 Then
                result = &H2
            Else
                result = &H4
            End If
        End If
        Return result
    End Function
    Private Function getMaxDuration()
        Return &H18
    End Function
#End Region
#Region "Version Number"
    Public Sub setVersionNumber(ByVal value As Byte)
        versionNumber = value
    End Sub
#End Region
#Region "Requested Test Flow("
    Public Function getRequestedTestFlow()
        Return requestedTestFlow
    End Function
    ''' <summary>
    ''' Caps at 255 and always returns 0, because no comparison is made.
    ''' </summary>
    Public Function setRequestedTestFlow(ByVal value As UInt16)
        Dim result As Byte = &H0
        If value > getMaxTestFlow() Then
            value = getMaxTestFlow()
        ElseIf value = &H0 Then
            value = value
        End If
        requestedTestFlow = value
        Return result
    End Function
    Private Function getMaxTestFlow()
        Return &HFF
    End Function
#End Region
#Region "Requested Test Pressure("
    Public Function getRequestedTestPressure()
        Return requestedTestPressure
    End Function
    ''' <summary>
    ''' Caps at 255 and always returns 0, the same as setRequestedTestFlow.
    ''' </summary>
    Public Function setRequestedTestPressure(ByVal value As UInt16)
        Dim result As Byte = &H0
        If value > getMaxTestPressure() Then
            value = getMaxTestPressure()
        ElseIf value = &H0 Then
            value = value
        End If
        requestedTestPressure = value
        Return result
    End Function
    Private Function getMaxTestPressure()
        Return &HFF
    End Function
#End Region
#Region "Control Status"
    ''' <summary>
    ''' Builds the status text in the passed Label and sets its colour. Bits 13-14 (&amp;H6000)
    ''' select Unknown; otherwise bit 2 (&amp;H4) chooses Running over the stopped states. Some
    ''' conditions add an indented line, shown in red for Lost Rotor Trip, Under Voltage and Blocked
    ''' Inlet, and a bit outside a branch's handled set replaces the text with "?".
    ''' </summary>
    Public Sub getControlStatus(ByRef value As Label)
        Dim temp As String
        ' Bit 13 or 14 gives Unknown, including for the start value &HFFFF. Any other word in this
        ' branch shows "?" when a bit of &H8A55 is also set.
        If (controlStatus And &H6000) Then
            temp = "Unknown"
            value.ForeColor = Color.Black
            If (controlStatus And &HFFFF) = &HFFFF Then
                value = value
            Else
                If controlStatus And &H8A55 Then
                    temp = String.Concat("?")
                End If
            End If
        Else
            ' In the stopped branch the handled bits are &H1, &H20, &H100 and &H400, and any bit
            ' in &H1ADA turns the text into "?". Example: &H21 shows Control in Starting Routine
            ' with a red Lost Rotor Trip line.
            If (controlStatus And &H4) = 0 Then
                If controlStatus And &H1 Then
                    temp = String.Concat("Control in Starting Routine")
                Else
                    temp = String.Concat("Stopped")
                End If
                If controlStatus And &H20 Then
                    temp = String.Concat(temp, vbLf & vbCr, "                      ", "Lost Rotor Trip")
                    value.ForeColor = Color.Red
                End If
                If controlStatus And &H100 Then
                    temp = String.Concat(temp, vbLf & vbCr, "                      ", "Under Voltage Detected")
                    value.ForeColor = Color.Red
                End If
                If controlStatus And &H400 Then
                    temp = String.Concat(temp, vbLf & vbCr, "                      ", "Incomplete Parameters")
                End If
                ' 288 is &H120, the two red-line bits, so the colour returns to black only when
                ' neither condition is present.
                If (controlStatus And 288) = &H0 Then
                    value.ForeColor = Color.Black
                End If
                If (controlStatus And &H1ADA) Then
                    temp = String.Concat("?")
                End If
            Else
                ' In the running branch only &H800 adds a line, and any bit in &H17FB gives "?".
                ' So &H4 reads Running, &H804 adds the red Blocked Inlet line, and &H5 becomes
                ' "?".
                temp = String.Concat("Running")
                If controlStatus And &H800 Then
                    temp = String.Concat(temp, vbLf & vbCr, "                      ", "Blocked Inlet Detected")
                    value.ForeColor = Color.Red
                End If
                If (controlStatus And &H800) = 0 Then
                    value.ForeColor = Color.Black
                End If
                If (controlStatus And &H17FB) Then
                    temp = String.Concat("?")
                End If
            End If
            If (controlStatus And &H8000) Then
            End If
        End If
        ' When versionNumber is above 9 the text starts with the internal DC voltage, DCbus × 4: a
        ' DCbus of 85 shows 340.
        If versionNumber > 9 Then
            temp = String.Concat("Internal DC Voltage: ", DCbus * 4 & vbCrLf, "Motor Status: " & temp)
        Else
            temp = String.Concat("Motor Status: " & temp)
        End If
        ' The label is written only when the text changes, so an unchanged status leaves Text
        ' alone.
        If value.Text <> temp Then
            value.Text = temp
        End If
    End Sub
    Public Sub setControlStatus(ByVal value As UInt16)
        controlStatus = value
    End Sub
#End Region
#Region "Four Hour Average"
    ''' <summary>
    ''' Turns the airflow history and related fields into display strings through ByRef outputs: the
    ''' relay state as Open, Closed or Unknown, the current reading, four columns of twelve
    ''' readings, a percent summary and an air-cycle mode.
    ''' </summary>
    Public Sub getFourHour(ByRef EAC As String, ByRef now As String, ByRef result0 As String, ByRef result12 As String, ByRef result24 As String, ByRef result36 As String, ByRef percent As String, ByRef airCycleMode As String)
        If EACrelay = &H80 Then
            EAC = "Open"
        ElseIf EACrelay = &H0 Then
            EAC = "Closed"
        Else
            EAC = "Unknown"
        End If

        result0 = "" 'reset results from previous run.
        result12 = ""
        result24 = ""
        result36 = ""
        now = CFMnow
        ' Column k lists entries 12k to 12k + 11 of fourHour, one per line, so result36 holds the
        ' last twelve.
        For i As Byte = 0 To 11
            result0 = String.Concat(result0, fourHour(i), vbCrLf)
            result12 = String.Concat(result12, fourHour(i + 12), vbCrLf)
            result24 = String.Concat(result24, fourHour(i + 24), vbCrLf)
            result36 = String.Concat(result36, fourHour(i + 36), vbCrLf)
        Next

        ' percent holds three lines: the sum of all 48 readings, the expected total
        ' storedNeededAirflow × 60 × 4, and their ratio as a whole percent. Example:
        ' storedNeededAirflow 50 gives 12000, and a sum of 6000 shows 50. It stays empty when no
        ' needed airflow is stored.
        If storedNeededAirflow = &H0 Then
            percent = ""
        Else
            Dim calc1 As Single = 0
            For i As Byte = 0 To 47
                calc1 += fourHour(i)
            Next
            Dim calc2 As Single = storedNeededAirflow * 60 * 4
            percent = String.Concat(calc1, vbCrLf, calc2, vbCrLf, FormatNumber(calc1 / calc2 * 100, 0))
        End If
        ' storedASHRAE 0 gives Fixed Speed. &H80 combined with storedPerformance 0 or &H20 gives
        ' one of the two Auto modes. Any other pairing, including the &HFF start value, gives an
        ' empty string.
        If storedASHRAE = &H0 Then
            airCycleMode = "Fixed Speed"

        ElseIf storedASHRAE = &H80 Then
            If storedPerformance = &H0 Then
                airCycleMode = "Auto - MaxComfort"
            ElseIf storedPerformance = &H20 Then
                airCycleMode = "Auto - EnergySaver"
            Else
                airCycleMode = ""
            End If
        Else
            airCycleMode = ""
        End If
    End Sub
    ''' <summary>
    ''' Clears CFMnow and all 48 readings; rx2 fills them again.
    ''' </summary>
    Public Sub setFourHour()
        CFMnow = 0
        For i As Byte = 0 To 47
            fourHour(i) = &H0
        Next
    End Sub
#End Region
    ''' <summary>
    ''' Returns 0 when the call throws; getLengthNext has no such guard.
    ''' </summary>
    Public Function getLengthNow()
        Dim length As Byte
        Try
            length = Rx.getLengthNow
        Catch ex As Exception
            length = length
        End Try
        Return length
    End Function
    Public Function getLengthNext()
        Return Rx.getLengthNext
    End Function

#Region "CRC"
    ''' <summary>
    ''' Resets Tx and runs TxCRC with the two-byte pass buffer for every index from 0 to
    ''' getLengthNow − 2. It then returns whatever attach gives back for that buffer.
    ''' </summary>
    Public Function getTxCRC()
        Dim pass(1) As Byte
        Tx.reset()
        For i As Byte = 0 To Tx.getLengthNow - 2
            Tx.TxCRC(i, pass)
        Next
        Return Tx.attach(pass)
    End Function
    ''' <summary>
    ''' When the byte just before index reads 0 and checksum is 1, checksum is turned into &amp;HFF.
    ''' getRxCRC calls this only with an index of 1 or more.
    ''' </summary>
    Private Sub CheckForAllZeroes(ByRef index As Byte, ByRef checksum As Byte)
        Dim AllZeroes As Byte
        Rx.getMessage(index - 1, AllZeroes)
        If AllZeroes = &H0 Then
            If checksum = &H1 Then
                checksum = &HFF
            End If
        End If
    End Sub
    ''' <summary>
    ''' Acts only when the byte before index reads 0 and checksum is nonzero. In that case an
    ''' oldChecksum of 0 clears checksum, and any other oldChecksum calls decreaseLengthNow with
    ''' oldLength.
    ''' </summary>
    Private Sub CheckRestZeroes(ByRef index As Byte, ByRef checksum As Byte, ByVal oldChecksum As Byte, ByVal oldLength As Byte)
        Dim AllZeroes As Byte

        Rx.getMessage(index - 1, AllZeroes)
        If AllZeroes = &H0 Then
            If checksum > &H0 Then
                If oldChecksum = &H0 Then
                    checksum = &H0
                Else
                    Rx.decreaseLengthNow(oldLength)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Walks Rx with RxCRC, looks for the header pairs 1,&amp;H83 and 1,&amp;H84, calls
    ''' decreaseLengthNow depending on the length and what it finds, and returns the last RxCRC
    ''' value or a marker. &amp;HFE means a header was followed by &amp;HFF; &amp;HFF means no
    ''' header was found in a frame of length 34 or more.
    ''' </summary>
    Public Function getRxCRC()
        Dim pass As Byte
        Dim index1 As Byte
        Dim passCheck(3) As Int16
        Dim boolErrorState(2) As Boolean
        Dim tempLength As Byte = 35

        Try
            ' passCheck(3) starts at 23 (&H17), one of the two accepted header values, so a frame
            ' without a header is not handled like one with an odd third header byte.
            passCheck(3) = 23
            Rx.reset()
            ' Each step runs RxCRC at index1 and reads the pair at index1 and index1 + 1 as a
            ' possible header. passCheck(2) ends as the position just after the 1 of the last
            ' header found, or 0 if none was found.
            If Rx.getLengthNow >= 34 Then
                For index1 = 0 To tempLength
                    pass = Rx.RxCRC(index1)
                    Rx.getMessage(index1, passCheck(0))
                    Rx.getMessage(index1 + 1, passCheck(1))

                    If index1 = tempLength And tempLength < 35 Then
                        Exit For
                    End If

                    If passCheck(0) = 1 And passCheck(1) = &H83 Then
                        'passcheck(2) = number of bytes
                        'passcheck(3) = total bytes
                        Rx.getMessage(index1 + 2, passCheck(2))
                        If passCheck(2) = &HFF Then
                            pass = &HFE
                            Exit For
                        End If
                        passCheck(2) = index1 + 1
                        Rx.getMessage(index1 + 3, passCheck(3))
                        ' A third header byte other than &H14 or &H17 moves tempLength to eight
                        ' bytes past the header. The check at the top of the loop then exits
                        ' there, provided that position is below 35.
                        If passCheck(3) <> &H14 And passCheck(3) <> &H17 Then
                            tempLength = index1 + 8
                        End If
                    ElseIf passCheck(0) = 1 And passCheck(1) = &H84 Then
                        'passcheck(2) = number of bytes
                        Rx.getMessage(index1 + 2, passCheck(2))
                        If passCheck(2) = &HFF Then
                            pass = &HFE
                            Exit For
                        End If
                        passCheck(2) = index1 + 1

                    End If
                Next
                ' With no header found, pass becomes &HFF. An odd third header byte sets index1 to
                ' 9; otherwise index1 is where the loop stopped, which is 36 after a full scan.
                ' CheckForAllZeroes may then turn a pass of 1 into &HFF.
                If passCheck(2) = &H0 Then
                    pass = &HFF
                End If
                If passCheck(3) <> &H14 And passCheck(3) <> &H17 Then
                    index1 = 9
                End If
                If index1 >= &H1 Then
                    CheckForAllZeroes(index1, pass)
                End If
            ElseIf Rx.getLengthNow = &H8 Then
                For index1 = 0 To &H8
                    pass = Rx.RxCRC(index1)
                    Rx.getMessage(index1, passCheck(0))
                    Rx.getMessage(index1 + 1, passCheck(1))
                    If passCheck(0) = &H1 And passCheck(1) = &H83 Then
                        index1 = index1
                    End If
                Next
            ElseIf Rx.getLengthNow < &H6 Then
                index1 = index1
            Else
                passCheck(2) = 0
            End If

            ' When pass is zero, frames of 36 or more run RxCRC again at &H24. If that result is
            ' also zero, RxCRC continues from &H25 until it gets a nonzero value, leaving index1
            ' one past that point. passCheck(3) records whether the &H24 step gave a nonzero
            ' value.
            If pass = &H0 Then
                If index1 = &H9 Then
                    index1 = index1
                ElseIf Rx.getLengthNow >= &H24 Then
                    pass = Rx.RxCRC(&H24)

                    If pass <> &H0 Then
                        passCheck(3) = &H1
                        index1 = &H25
                        passCheck(2) = index1
                    Else
                        passCheck(3) = &H0
                        For index1 = &H25 To Rx.getLengthNow
                            pass = Rx.RxCRC(index1)
                            If pass <> &H0 Then
                                index1 += 1
                                Exit For
                            End If
                        Next
                    End If
                    ' For frames longer than 46 (&H2E) with a nonzero pass, CheckRestZeroes
                    ' decides between clearing pass and trimming the length. With a zero pass, the
                    ' result depends on the byte before index1 and on passCheck(3), and index1 is
                    ' reset to &H24.
                    If Rx.getLengthNow > &H2E Then
                        If pass <> &H0 Then
                            CheckRestZeroes(index1, pass, passCheck(3), passCheck(2))
                        Else
                            Rx.getMessage(index1 - 1, passCheck(0))
                            If passCheck(0) = 0 Then
                                If pass > 0 Then
                                    If passCheck(3) <> 0 Then
                                        Rx.decreaseLengthNow(passCheck(2))
                                    Else
                                        pass = 0
                                    End If
                                End If
                            Else
                                If passCheck(3) <> 0 Then
                                    Rx.decreaseLengthNow(passCheck(2))
                                    pass = 1
                                Else
                                    pass = 0
                                End If
                            End If
                            index1 = &H24
                        End If

                    ElseIf index1 <> &H25 Then
                        If index1 <> &H24 Then
                            index1 = index1
                        End If
                        index1 = index1
                    Else
                        index1 = &H24
                    End If

                    'last byte of rx3 message for legacy Ecms
                    Rx.getMessage(index1, passCheck(0))
                    If passCheck(0) = 0 Then
                        If pass > 0 Then
                            If passCheck(3) = &H0 Then
                                pass = pass
                            End If
                        End If
                    End If
                Else
                    ' A frame shorter than 36 with a zero pass gets index1 1, so a
                    ' decreaseLengthNow(1) follows.
                    index1 = &H1
                End If
            Else
                ' A nonzero pass of any value calls decreaseLengthNow(index1).
                If pass = &HFF Then
                    Rx.decreaseLengthNow(index1)
                ElseIf pass = &HFE Then
                    Rx.decreaseLengthNow(index1)
                Else
                    Rx.decreaseLengthNow(index1)
                End If

            End If
            ' With index1 at 0, pass is returned immediately. Otherwise the length is cut by
            ' index1, and pass becomes 0 when either of the last two bytes reads 0.
            If index1 < &H1 Then
                Return pass
            Else
                Rx.decreaseLengthNow(index1)
                If Rx.getLengthNow > &H1 Then

                    boolErrorState(0) = Rx.getMessage(Rx.getLengthNow - 1, passCheck(0))
                    boolErrorState(1) = Rx.getMessage(Rx.getLengthNow, passCheck(1))

                    If passCheck(0) = 0 Or passCheck(1) = 0 Then
                        pass = 0
                    Else
                        index1 = index1
                    End If
                Else
                    index1 = index1
                End If
            End If
        Catch ex As Exception
            index1 = index1
        End Try
        Try
            ' Frames of 46 or less return 0 here for a zero pass; longer frames and nonzero values
            ' go on to the final return.
            If Rx.getLengthNow > &H2E Then
                'do nothing	
            ElseIf pass = 0 Then
                Return 0
            End If
        Catch ex As Exception
            pass = pass
        End Try
        Rx.getMessage(&H8, passCheck(0))
        For index1 = &H9 To &H11
            Rx.getMessage(index1, passCheck(1))
            If passCheck(1) <> passCheck(0) And passCheck(1) <> passCheck(0) + &H1 Then
                pass = pass
            End If

        Next
        Return pass
    End Function
#End Region
    ''' <summary>
    ''' When checksum is nonzero, decodes frame fields into the stored fields; it always returns bit
    ''' 0 of ECMotorError. Multi-byte values are big-endian, and most fields whose bytes are all
    ''' &amp;HFF decode to 0. firstTime is ByRef, and the speed-limit block clears it in the caller
    ''' whenever that block runs.
    ''' </summary>
    Public Function rx1(ByVal checksum As Byte, ByRef firstTime As Boolean)
        Dim index0 As Byte
        Dim index1 As Byte
        Dim passCheck(3) As UInt16
        Dim boolErrorState(2) As Boolean
        If checksum Then
            Try
                ' Bytes 2 and 4 are read for every frame length. Throughout, the Boolean returned
                ' by getMessage decides whether the read value is used.
                boolErrorState(0) = Rx.getMessage(2, passCheck(0))
                If boolErrorState(0) Then
                    ECMotorError = passCheck(0) 'Error byte has been changed to byte 2 in rx1
                End If
                boolErrorState(0) = Rx.getMessage(4, passCheck(0))
                If boolErrorState(0) Then
                    model = passCheck(0)
                End If
            Catch ex As Exception
                checksum = 0
            End Try
            ' 8-length frames carry only the version in byte 3 and switches in bytes 5-6.
            If Rx.getLengthNow = &H8 Then
                Try
                    boolErrorState(1) = Rx.getMessage(3, passCheck(2))
                Catch ex As Exception
                    checksum = 0
                End Try
                If boolErrorState(1) Then
                    Try
                        versionNumber = passCheck(2)
                    Catch ex As Exception
                        checksum = 0
                    End Try
                    If versionNumber = &HFF And passCheck(2) = &HFF Then
                        versionNumber = 0
                    End If
                End If
                Try
                    boolErrorState(1) = Rx.getMessage(5, passCheck(2))
                    boolErrorState(2) = Rx.getMessage(6, passCheck(3))
                Catch ex As Exception
                    checksum = 0
                End Try
                If boolErrorState(1) And boolErrorState(2) Then
                    Try
                        ' switches takes the two bytes big-endian, and storedConfiguration and
                        ' storedPerformance take bits 6 and 5 of the high byte, so a high byte of
                        ' &H60 gives &H40 and &H20.
                        switches = passCheck(2) * &H100 + passCheck(3)
                        storedConfiguration = passCheck(2) And &H40
                        storedPerformance = passCheck(2) And &H20
                    Catch ex As Exception
                        checksum = 0
                    End Try
                    ' Two &HFF bytes decode to 0 and two zero bytes to &HFFFF, the start value for
                    ' which getModel reports 255.
                    If switches = &HFFFF And passCheck(2) = &HFF And passCheck(3) = &HFF Then
                        switches = 0
                    ElseIf switches = 0 Then
                        switches = &HFFFF
                    End If
                End If
            Else
                Try
                    boolErrorState(1) = Rx.getMessage(5, passCheck(1))
                    ' A 36-length frame has a two-byte powerLevel at bytes 5-6, and index1 = 1
                    ' shifts every later field in this branch by one byte: row-0 slot 0 moves from
                    ' bytes 6-7 to bytes 7-8.
                    If Rx.getLengthNow = &H24 Then
                        index1 = 1
                        boolErrorState(2) = Rx.getMessage(6, passCheck(2))
                        If boolErrorState(1) And boolErrorState(2) Then
                            powerLevel = passCheck(1) * &H100 + passCheck(2)
                        Else
                            index0 = index0
                        End If

                    Else
                        index1 = 0
                        If boolErrorState(1) Then
                            powerLevel = passCheck(1)
                        Else
                            index0 = index0
                        End If
                    End If
                Catch ex As Exception
                    index0 = index0

                End Try
                Try
                    If Rx.getMessage(6 + index1, passCheck(0)) = 0 And Rx.getMessage(7 + index1, passCheck(0)) = 0 Then
                        index0 = index0
                    End If
                Catch ex As Exception
                    checksum = 0
                End Try

                ' Reads six big-endian row-0 speeds from byte 6 + index1. A high byte of &H3F or
                ' more, a zero pair, a value under speedMin(0), or a failed read each leaves the
                ' stored slot as it was.
                For index0 = 0 To 5 Step 1
                    Try
                        boolErrorState(1) = Rx.getMessage(6 + (index0 * 2) + index1, passCheck(1))
                        boolErrorState(2) = Rx.getMessage(7 + (index0 * 2) + index1, passCheck(2))
                    Catch ex As Exception
                        checksum = 0
                    End Try
                    Try
                        If boolErrorState(1) And boolErrorState(2) Then
                            If passCheck(1) >= &H3F Then
                                index0 = index0
                            ElseIf passCheck(1) = 0 And passCheck(2) = 0 Then
                                boolErrorState = boolErrorState
                            ElseIf (passCheck(1) * &H100 + passCheck(2)) < speedMin(0) Then
                                boolErrorState = boolErrorState
                            Else
                                storedSpeed(0)(index0) = passCheck(1) * &H100 + passCheck(2)
                            End If
                        End If

                    Catch ex As Exception
                        checksum = 0
                    End Try
                Next
                For index0 = 0 To 5 Step 1
                    boolErrorState(1) = Rx.getMessage(6 + (index0 * 2) + index1, passCheck(1))
                    boolErrorState(2) = Rx.getMessage(7 + (index0 * 2) + index1, passCheck(2))
                    If boolErrorState(1) And boolErrorState(2) Then
                        If (passCheck(1) > &H0 Or passCheck(2) > &H0) = &H1 Then
                            index0 = index0
                        End If
                    End If
                Next
                For index0 = 0 To 5 Step 1
                    boolErrorState(1) = Rx.getMessage(18 + (index0 * 2) + index1, passCheck(1))
                    boolErrorState(2) = Rx.getMessage(19 + (index0 * 2) + index1, passCheck(2))
                    If boolErrorState(1) And boolErrorState(2) Then
                        'not sure if it is necessary to blank out this array set.
                    End If
                Next
                ' Reads row 1 from byte 18 + index1 with the same filters, checked against
                ' speedMin(1), so a 300 is dropped while the floor is 400.
                For index0 = 0 To 5 Step 1
                    boolErrorState(1) = Rx.getMessage(18 + (index0 * 2) + index1, passCheck(1))
                    boolErrorState(2) = Rx.getMessage(19 + (index0 * 2) + index1, passCheck(2))
                    If boolErrorState(1) And boolErrorState(2) Then
                        Try
                            If passCheck(1) >= &H3F Then
                                index0 = index0
                            ElseIf passCheck(1) = 0 And passCheck(2) = 0 Then
                                boolErrorState = boolErrorState
                            ElseIf (passCheck(1) * &H100 + passCheck(2)) < speedMin(1) Then
                                boolErrorState = boolErrorState
                            Else
                                storedSpeed(1)(index0) = passCheck(1) * &H100 + passCheck(2)
                            End If
                        Catch ex As Exception
                            checksum = 0
                        End Try
                    End If
                Next
                Try
                    ' actualAirflow comes from bytes 30-31 + index1 and is skipped for the pair
                    ' &H3F, &HFF; actualSpeed follows from bytes 32-33 + index1.
                    boolErrorState(1) = Rx.getMessage(30 + index1, passCheck(0))
                    boolErrorState(2) = Rx.getMessage(31 + index1, passCheck(1))
                    If boolErrorState(1) And boolErrorState(2) Then
                        If passCheck(0) = &H3F And passCheck(1) = &HFF Then
                            index0 = index0
                        Else
                            actualAirflow = passCheck(0) * &H100 + passCheck(1)
                        End If
                    End If
                Catch ex As Exception
                    checksum = 0
                End Try

                Try
                    boolErrorState(1) = Rx.getMessage(32 + index1, passCheck(2))
                    boolErrorState(2) = Rx.getMessage(33 + index1, passCheck(3))

                Catch ex As Exception
                    checksum = 0
                End Try
                If boolErrorState(1) And boolErrorState(2) Then
                    Try
                        actualSpeed = passCheck(2) * &H100 + passCheck(3)
                    Catch ex As Exception
                        checksum = 0
                    End Try
                    If actualSpeed = 0 And passCheck(0) = 0 And passCheck(1) = 0 Then
                        actualSpeed = 0
                    End If
                End If
            End If
            ' Only frames of 50 or more carry this settings block. index1 is 0 here, so the
            ' offsets are absolute.
            If Rx.getLengthNow >= 50 Then
                Try
                    boolErrorState(1) = Rx.getMessage(34 + index1, passCheck(2))
                Catch ex As Exception
                    checksum = 0
                End Try
                If boolErrorState(1) Then
                    Try
                        storedPercent = passCheck(2)
                    Catch ex As Exception
                        checksum = 0
                    End Try
                    If storedPercent = &HFF And passCheck(2) = &HFF Then
                        storedPercent = &H0
                    End If
                End If

                Try
                    boolErrorState(1) = Rx.getMessage(35 + index1, passCheck(2))
                    boolErrorState(2) = Rx.getMessage(36 + index1, passCheck(3))
                Catch ex As Exception
                    checksum = 0
                End Try

                If boolErrorState(1) And boolErrorState(2) Then
                    Try
                        If storedPercent > &H0 Then
                            ' With a stored percent, the raw word is scaled by it: raw 200 at 50
                            ' percent stores 100. A raw high byte of &H3F or more with a low byte
                            ' of &HFF resets the field to 0 when the result is &H3FFF or more.
                            storedNeededAirflow = Round(((passCheck(2) * &H100 + passCheck(3)) / 100) * storedPercent)
                        Else
                            storedNeededAirflow = passCheck(2) * &H100 + passCheck(3)
                        End If
                        If storedNeededAirflow > 45 Then
                            storedNeededAirflow = storedNeededAirflow
                        End If
                    Catch ex As Exception
                        checksum = 0
                    End Try

                    If storedNeededAirflow >= &H3FFF And passCheck(2) >= &H3F And passCheck(3) = &HFF Then
                        storedNeededAirflow = &H0
                    End If
                End If

                Try
                    boolErrorState(1) = Rx.getMessage(37 + index1, passCheck(2))
                Catch ex As Exception
                    checksum = 0
                End Try
                If boolErrorState(1) Then
                    Try
                        DCbus = passCheck(2)
                    Catch ex As Exception
                        checksum = 0
                    End Try
                    If DCbus = &HFF And passCheck(2) = &HFF Then
                        DCbus = 0
                    End If
                End If

                Try
                    boolErrorState(1) = Rx.getMessage(38 + index1, passCheck(2))
                    boolErrorState(2) = Rx.getMessage(39 + index1, passCheck(3))
                Catch ex As Exception

                    checksum = 0
                End Try
                If boolErrorState(1) And boolErrorState(2) Then
                    Try
                        switches = passCheck(2) * &H100 + passCheck(3)
                        storedConfiguration = passCheck(2) And &H40
                        storedPerformance = passCheck(2) And &H20
                    Catch ex As Exception
                        checksum = 0
                    End Try
                    If switches = &HFFFF And passCheck(2) = &HFF And passCheck(3) = &HFF Then
                        switches = 0
                    ElseIf switches = 0 Then
                        switches = &HFFFF
                    End If
                End If

                ' Speed limits are refreshed when ECMotorError bit 0 is set or on the first call.
                ' powerLevel 6 gives a max of 500 or 750 depending on model bit 0. powerLevel &HC
                ' keeps the current limits while switches is &HFFFF; otherwise it gives 1200 with
                ' a 600 row-1 floor when switches bit 10 is set, or 1200 or 1500 by model bit 0.
                ' Other powerLevels keep the current limits.
                If ECMotorError Mod 2 = 1 Or firstTime Then
                    If powerLevel = &H6 Then
                        If model Mod 2 = 0 Then
                            '500
                            speedMin(0) = 0
                            speedMax(0) = 500
                            speedMin(1) = 400
                        ElseIf model Mod 2 = 1 Then
                            '750
                            speedMin(0) = 0
                            speedMax(0) = 750
                            speedMin(1) = 400
                        End If
                    ElseIf powerLevel = &HC Then
                        If switches = &HFFFF Then
                            speedMin = speedMin
                        ElseIf (switches And &H400) = &H400 Then
                            speedMin(0) = 0
                            speedMax(0) = 1200
                            speedMin(1) = 600
                        ElseIf model Mod 2 = 0 Then
                            '12XX
                            speedMin(0) = 0
                            speedMax(0) = 1200
                            speedMin(1) = 400
                        ElseIf model Mod 2 = 1 Then
                            '1500
                            speedMin(0) = 0
                            speedMax(0) = 1500
                            speedMin(1) = 400
                        Else
                            speedMin = speedMin
                        End If
                    Else
                        speedMin = speedMin
                    End If
                    firstTime = False
                End If
                Try
                    boolErrorState(1) = Rx.getMessage(40 + index1, passCheck(2))
                    boolErrorState(2) = Rx.getMessage(41 + index1, passCheck(3))
                Catch ex As Exception
                    checksum = 0
                End Try
                If boolErrorState(1) And boolErrorState(2) Then


                    Try
                        storedSquareFeet = passCheck(2) * &H100 + passCheck(3)
                    Catch ex As Exception
                        checksum = 0
                    End Try
                    If storedSquareFeet = &HFFFF And passCheck(2) = &HFF And passCheck(3) = &HFF Then
                        storedSquareFeet = &H0
                    End If

                End If
                Try
                    boolErrorState(1) = Rx.getMessage(42 + index1, passCheck(2))
                Catch ex As Exception
                    checksum = 0
                End Try
                If boolErrorState(1) Then
                    Try
                        ' Byte 42 packs occupants in bits 0-6 and the relay in bit 7; an all-&HFF
                        ' byte gives 0 occupants and a relay value of &HFF.
                        storedOccupants = passCheck(2) And &H7F
                        EACrelay = passCheck(2) And &H80
                    Catch ex As Exception
                        checksum = 0
                    End Try
                    If storedOccupants = &H7F And EACrelay = &H80 And passCheck(2) = &HFF Then
                        EACrelay = &HFF
                        storedOccupants = 0
                    End If
                End If
                Try
                    boolErrorState(1) = Rx.getMessage(43 + index1, passCheck(2))
                Catch ex As Exception
                    checksum = 0
                End Try
                If boolErrorState(1) Then
                    Try
                        storedPeriod = passCheck(2)
                    Catch ex As Exception
                        checksum = 0
                    End Try
                    If storedPeriod = &HFF And passCheck(2) = &HFF Then
                        storedPeriod = &H0
                    ElseIf storedPeriod = 0 Then
                        storedPeriod = 0
                    End If

                End If
                Try
                    boolErrorState(1) = Rx.getMessage(44 + index1, passCheck(2))
                Catch ex As Exception
                    checksum = 0
                End Try

                If boolErrorState(1) Then
                    Try
                        storedDuration = passCheck(2)
                    Catch ex As Exception
                        checksum = 0
                    End Try
                    If storedDuration = &HFF And passCheck(2) = &HFF Then
                        storedDuration = &H0
                    End If

                End If

                Try
                    boolErrorState(1) = Rx.getMessage(45 + index1, passCheck(2))
                Catch ex As Exception
                    checksum = 0
                End Try

                If boolErrorState(1) Then
                    Try
                        ' Byte 45 packs bedrooms in bits 0-5, EAC in bit 6 and ASHRAE in bit 7.
                        ' EAC and ASHRAE are taken only when ECMotorError bit 7 is set.
                        storedBedroom = passCheck(2) And &H3F
                        If ECMotorError And &H80 Then
                            storedEAC = passCheck(2) And &H40
                            storedASHRAE = passCheck(2) And &H80
                        Else
                            storedASHRAE = storedASHRAE
                        End If
                    Catch ex As Exception
                        checksum = 0
                    End Try
                    If storedBedroom = &H3F And storedEAC = &H40 And storedASHRAE = &H80 And passCheck(2) = &HFF Then
                        storedBedroom = &H0
                        storedEAC = &HFF
                        storedASHRAE = &HFF
                    End If
                End If

                Try
                    boolErrorState(1) = Rx.getMessage(46 + index1, passCheck(2))
                Catch ex As Exception
                    checksum = 0
                End Try

                If boolErrorState(1) Then

                    Try
                        versionNumber = passCheck(2)
                    Catch ex As Exception
                        checksum = 0
                    End Try
                    If versionNumber = &HFF And passCheck(2) = &HFF Then
                        versionNumber = 0
                    End If
                End If

                Try
                    boolErrorState(1) = Rx.getMessage(47 + index1, passCheck(2))
                    boolErrorState(2) = Rx.getMessage(48 + index1, passCheck(3))
                Catch ex As Exception
                    checksum = 0
                End Try

                If boolErrorState(1) And boolErrorState(2) Then
                    Try
                        ' controlStatus comes from bytes 47-48. All-&HFF decodes to 0, which
                        ' getControlStatus shows as Stopped.
                        controlStatus = passCheck(2) * &H100 + passCheck(3)
                    Catch ex As Exception
                        checksum = 0
                    End Try
                    If controlStatus = &HFFFF And passCheck(2) = &HFF And passCheck(3) = &HFF Then
                        controlStatus = 0
                    End If
                End If
            Else
                ' For frames shorter than 50, the speed limits come from the low two bits of
                ' model: 0 to 3 give 500, 750, 1200 and 1500, each with a row-1 floor of 400.
                ' ECMotorError bit 7 is cleared, storedEAC and storedASHRAE go back to &HFF, and
                ' manual gets its high byte set. A byte 3 above &H14 calls
                ' decreaseLengthNext(&H33).
                If Rx.getLengthNow = &H24 Then
                    If ECMotorError Mod 2 = 1 Or firstTime Then 'static minimum speeds
                        If model Mod (2 * 2) = 0 Then
                            '500
                            speedMin(0) = 0
                            speedMax(0) = 500
                            speedMin(1) = 400
                        ElseIf model Mod (2 * 2) = 1 Then
                            '750
                            speedMin(0) = 0
                            speedMax(0) = 750
                            speedMin(1) = 400
                        ElseIf model Mod (2 * 2) = 2 Then
                            '1200
                            speedMin(0) = 0
                            speedMax(0) = 1200
                            speedMin(1) = 400
                        ElseIf model Mod (2 * 2) = 3 Then
                            '1500
                            speedMin(0) = 0
                            speedMax(0) = 1500
                            speedMin(1) = 400
                        End If
                        firstTime = False
                    End If
                    ECMotorError = ECMotorError And &H7F
                    storedEAC = &HFF
                    storedASHRAE = &HFF
                    manual = manual Or &HFF00
                    boolErrorState(0) = Rx.getMessage(3, passCheck(3))
                    If passCheck(3) > &H14 Then
                        Rx.decreaseLengthNext(&H33)
                    End If
                Else
                    If ECMotorError Mod 2 = 1 Or firstTime Then 'static minimum speeds
                        If model Mod (2 * 2) = 0 Then
                            '500
                            speedMin(0) = 0
                            speedMax(0) = 500
                            speedMin(1) = 400
                        ElseIf model Mod (2 * 2) = 1 Then
                            '750
                            speedMin(0) = 0
                            speedMax(0) = 750
                            speedMin(1) = 400
                        ElseIf model Mod (2 * 2) = 2 Then
                            '1200
                            speedMin(0) = 0
                            speedMax(0) = 1200
                            speedMin(1) = 400
                        ElseIf model Mod (2 * 2) = 3 Then
                            '1500
                            speedMin(0) = 0
                            speedMax(0) = 1500
                            speedMin(1) = 400
                        End If
                        firstTime = False
                    End If
                    ECMotorError = ECMotorError And &H7F
                    storedEAC = &HFF
                    storedASHRAE = &HFF
                    manual = manual Or &HFF00
                    boolErrorState(0) = Rx.getMessage(3, passCheck(3))
                    If passCheck(3) > &H14 Then
                        Rx.decreaseLengthNext(&H33)
                    End If
                End If
            End If
        End If
        ' Returns bit 0 of ECMotorError, whether or not this call decoded anything.
        Return ECMotorError Mod 2
    End Function
    ''' <summary>
    ''' Reads big-endian words: CFMnow from bytes 2-3 (index0 is still 0 there), then 48 history
    ''' entries from bytes 4-5 through 98-99. The message must therefore reach byte 99, which the
    ''' 102-byte size in NewRx allows.
    ''' </summary>
    Public Sub rx2()
        Dim index0 As Byte
        Dim msByte As Byte
        Dim lsByte As Byte

        Rx.getMessage(&H2 * index0 + 2, msByte)
        Rx.getMessage(&H2 * index0 + 3, lsByte)
        CFMnow = msByte * &H100 + lsByte
        For index0 = 0 To 47
            Rx.getMessage(&H2 * index0 + 4, msByte)
            Rx.getMessage(&H2 * index0 + 5, lsByte)
            fourHour(index0) = msByte * &H100 + lsByte
        Next

    End Sub
    ''' <summary>
    ''' Builds a status byte whose layout depends on value. To test a single bit, the code takes Mod
    ''' by a power of two and compares with half of it, so Mod &amp;H80 &gt;= &amp;H40 tests bit 6.
    ''' With bit 6 set and model bit 7 clear, the first part is &amp;HF8 while switches is
    ''' &amp;HFFFF, or 4 or 0 when switches bit 4 is set.
    ''' </summary>
    Public Function getError(ByVal value As Byte)
        Dim result As Byte
        Try
            If ECMotorError Mod &H80 >= &H40 Then
                If (model And &H80) = &H0 Then
                    If switches = &HFFFF Then
                        'return with value off
                        result = &HF8
                    ElseIf (switches And &H10) Then
                        If storedASHRAE = 0 Then
                            result = &H4 ' =4 off.. not on if trying to set manual speed
                        ElseIf storedASHRAE = &HFF Then
                            result = result
                        ElseIf actualAirflow > (blowerFlowRate * 100) / requestedPercent Then
                            result = result
                        Else
                            result = &H4
                        End If
                    End If
                End If
            Else
                result = &H0
            End If
            ' For value 2, bit 5 ORs in 2 and otherwise bit 2 ORs in 3. For value 1, bit 4 ORs in
            ' 2 and otherwise bit 3 ORs in 3, and bit 0 is then always set.
            If value = 2 Then
                If ECMotorError Mod &H40 >= &H20 Then
                    result = result Or &H2
                ElseIf ECMotorError Mod &H8 >= &H4 Then
                    result = result Or &H3
                Else
                    result = result
                End If
            ElseIf value = 1 Then
                If ECMotorError Mod &H20 >= &H10 Then
                    result = result Or 2 'setting manual speed when error is present >2 =true
                ElseIf ECMotorError Mod &H10 >= &H8 Then
                    result = result Or &H3
                ElseIf ECMotorError Mod &H4 >= &H2 Then
                    result = result Or 0
                End If
                result = result Or &H1
            ElseIf value = 0 Then
                ' For value 0 the first part is discarded. Bit 0 of ECMotorError is ORed with the
                ' requested performance and configuration codes, plus &HF8 when manual is above
                ' &HFF. Example: bit 0 set with codes &HA and &HC gives &HF, and manual &HFFFF
                ' turns that into &HFF.
                result = ECMotorError Mod &H2
                If requestedPerformance And &H8 Then
                    result = result Or requestedPerformance
                Else
                    result = result Or requestedPerformance
                End If
                If requestedConfiguration And &H8 Then
                    result = result Or requestedConfiguration
                Else
                    result = result Or requestedConfiguration
                End If

                If manual > &HFF Then
                    result = result Or &HF8
                Else
                    result = result
                End If
            End If
        Catch ex As Exception
            result = result
        End Try
        Return result
    End Function

    Public Sub NewTx(ByVal message As Byte())
        ' Passes message.Length − 1 as the length and 0 as the offset, without the size table that
        ' NewRx uses.
        Tx = New Message(message, message.Length - 1, 0)
    End Sub
    ''' <summary>
    ''' Maps the message size to the last index Rx uses: 37 to 36, 36 to 35, 102 to 101, 9 to 8,
    ''' anything else to 50. offset, where the frame starts, comes back as it went in.
    ''' </summary>
    Public Sub NewRx(ByVal message As Byte(), ByRef offset As UInt16)
        Dim _length As UInt16
        ' These results line up with the figures tested elsewhere: 8 for the short branch of rx1,
        ' 36 for the two-byte powerLevel branch, and 50 for the settings block.
        If message.Length = &H25 Then '37
            _length = 36
        ElseIf message.Length = &H24 Then
            _length = 35
        ElseIf message.Length = &H66 Then
            _length = 101
        ElseIf message.Length > 49 Then
            _length = 50
        ElseIf message.Length = &H9 Then
            _length = 8
        Else
            _length = 50
        End If
        Rx = New Message(message, _length, offset)
    End Sub
End Class
