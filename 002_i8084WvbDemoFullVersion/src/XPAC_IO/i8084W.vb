' Integer-typed entry points that forward each argument unchanged to the matching declaration in
' the nested LANNOTRA_i8084W class, which is declared in the other part of this partial class.
' They match the enum-typed methods of that part but take and return raw integers, so no enum
' conversion or mode check happens here. Outputs come straight from pac_i8084W.dll through ByRef
' parameters, and the integer return is the native status.
Imports Microsoft.VisualBasic
Imports System

Namespace XPAC_IO
Partial Public Class i8084W

#Region "i8084W Non-recommended Functions"
    '5.7.25
    Public Shared Function SetChannelMode(ByVal slot As Integer, ByVal channel As Integer, ByVal mode As Integer) As Integer

        ' Mode is not checked; values follow OperationMode, so 4 selects the Quadrant mode that
        ' ReadCount reads through the A/B phase reader.
        Return LANNOTRA_i8084W._SetChannelMode(slot, channel, mode)
    End Function

    '5.7.26
    Public Shared Function ReadChannelMode(ByVal slot As Integer, ByVal channel As Integer, ByRef mode As Integer) As Integer

        Return LANNOTRA_i8084W._ReadChannelMode(slot, channel, mode)
    End Function

    '5.7.27
    Public Shared Function ReadCountABPhase(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As Integer, ByRef overflow As Integer) As Integer

        ' The count arrives in a signed Integer, unlike ReadCountUp's UInteger; ReadCount in the
        ' other part calls the same three signed readers and then casts overflow to CountStatus.
        Return LANNOTRA_i8084W._ReadCountABPhase(slot, channel, Cnt32U, overflow)
    End Function

    '5.7.27
    Public Shared Function ReadCountPulseDirection(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As Integer, ByRef overflow As Integer) As Integer

        Return LANNOTRA_i8084W._ReadCountPulseDirection(slot, channel, Cnt32U, overflow)
    End Function

    '5.7.27
    Public Shared Function ReadCountUpDown(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As Integer, ByRef overflow As Integer) As Integer

        Return LANNOTRA_i8084W._ReadCountUpDown(slot, channel, Cnt32U, overflow)
    End Function

    '5.7.27
    Public Shared Function ReadCountUp(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As UInteger, ByRef overflow As UInteger) As Integer

        Return LANNOTRA_i8084W._ReadCountUp(slot, channel, Cnt32U, overflow)
    End Function

    '5.7.28
    Public Shared Function ReadFrequencyInFloat(ByVal slot As Integer, ByVal channel As Integer, ByRef frequency As Single) As Integer

        ' Same native call as the Single overload of ReadFrequency, so both read the frequency as
        ' a floating-point value.
        Return LANNOTRA_i8084W._ReadFrequencyInFloat(slot, channel, frequency)
    End Function

    '5.7.29
    Public Shared Sub ReadFrequencyMode(ByVal slot As Integer, ByVal channel As Integer, ByRef mode As Integer)

        ' The native declaration returns nothing, so a failed read reports no status, and mode
        ' keeps the caller's value unless the native side writes it.
        LANNOTRA_i8084W._ReadFrequencyMode(slot, channel, mode)
    End Sub

    '5.7.30
    Public Shared Sub SetFrequencyMode(ByVal slot As Integer, ByVal channel As Integer, ByVal mode As Integer)

        LANNOTRA_i8084W._SetFrequencyMode(slot, channel, mode)
    End Sub

    '5.7.31
    Public Shared Function ReadLowPassFilterStatus(ByVal slot As Integer, ByVal channel As Integer, ByRef status As Integer) As Integer

        Return LANNOTRA_i8084W._ReadLowPassFilterStatus(slot, channel, status)
    End Function

    '5.7.32
    Public Shared Function SetLowPassFilterStatus(ByVal slot As Integer, ByVal channel As Integer, ByVal status As Integer) As Integer

        Return LANNOTRA_i8084W._SetLowPassFilterStatus(slot, channel, status)
    End Function

    '5.7.32
    Public Shared Function ReadXorRegister(ByVal slot As Integer, ByVal channel As Integer, ByRef xorRegister As Integer) As Integer

        ' Reads the same register that ReadActiveState maps to ActiveState, where 0 is ActiveHigh
        ' and 1 is ActiveLow.
        Return LANNOTRA_i8084W._ReadXorRegister(slot, channel, xorRegister)
    End Function

    '5.7.33
    Public Shared Function SetXorRegister(ByVal slot As Integer, ByVal channel As Integer, ByVal xorRegister As Integer) As Integer

        Return LANNOTRA_i8084W._SetXorRegister(slot, channel, xorRegister)
    End Function

    '5.7.34
    Public Shared Function ReadDIXor(ByVal slot As Integer, ByRef digitalInput As Integer) As Integer

        ' Reads the whole slot into one integer rather than a single channel; ReadDIXorLPF does
        ' the same through the low-pass filtered path.
        Return LANNOTRA_i8084W._ReadDIXor(slot, digitalInput)
    End Function

    '5.7.35
    Public Shared Function ReadDIXorLPF(ByVal slot As Integer, ByRef digitalInput As Integer) As Integer

        Return LANNOTRA_i8084W._ReadDIXorLPF(slot, digitalInput)
    End Function
#End Region
End Class
End Namespace
