' Wraps a native driver library for a counter and frequency input module addressed by slot and
' channel. The private nested class declares the native entry points, and the shared methods of
' i8084W expose them in two layers: typed wrappers that turn the enums below into integer codes
' and back, and thin pass-through methods that keep the driver's raw integer parameters. The class
' holds no state of its own, so every call goes straight to the driver with the caller's slot and
' channel. Nothing in the class enforces an order of calls; that is left to the driver and the
' caller.
Imports System.Text
Imports System.Runtime.InteropServices

Namespace _i8084W

    ''' <summary>
    ''' Stored by ReadActiveState and sent by SetActiveState as the channel's XOR register value, so
    ''' 0 reads as ActiveHigh and 1 as ActiveLow.
    ''' </summary>
    Public Enum ActiveState
        ActiveHigh = 0
        ActiveLow = 1
    End Enum

    ''' <summary>
    ''' Filled from the overflow output of the count reads, so the numbers must match the flag the
    ''' driver reports.
    ''' </summary>
    Public Enum CountStatus
        Normal = 0
        Overflow = 1
    End Enum

    ''' <summary>
    ''' Sent to the driver's frequency mode call through Convert.ToInt32, so HighSpeed goes across
    ''' as 1.
    ''' </summary>
    Public Enum FrequencyMode
        Normal = 0
        HighSpeed = 1
    End Enum

    ''' <summary>
    ''' Numeric values are the low-pass filter status codes the driver reads and writes for a
    ''' channel.
    ''' </summary>
    Public Enum LPFStatus
        Disabled = 0
        Enabled = 1
    End Enum

    ''' <summary>
    ''' Each value is sent as the channel mode code, so SetOperationMode with Quadrant passes 4.
    ''' ReadCount also uses these values to choose which native count read to call.
    ''' </summary>
    Public Enum OperationMode
        DirectionPulse = 0
        UpDown = 1
        Frequency = 2
        Up = 3
        Quadrant = 4
    End Enum

End Namespace

Public Class i8084W

    ''' <summary>
    ''' Holds the raw native declarations; being private, it is reached only through the shared
    ''' wrappers of i8084W.
    ''' </summary>
    Private Class LANNOTRA_i8084W

        ''' <summary>
        ''' Writes the firmware version into the ByRef Int16; GetFirmwareVersion formats it as hex.
        ''' </summary>
        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_GetFirmwareVersion")>
        Public Shared Function _GetFirmwareVersion(ByVal slot As Integer, ByRef firmwareVersion As Int16) As Int16
        End Function

        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_GetLibVersion")>
        Public Shared Function _GetLibVersion() As Integer
        End Function

        ''' <summary>
        ''' Fills a caller-supplied byte buffer; GetLibraryDate passes 64 bytes.
        ''' </summary>
        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_GetLibDate")>
        Public Shared Sub _GetLibDate(ByVal libdate As Byte())
        End Sub

        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_SetChannelMode")>
        Public Shared Function _SetChannelMode(ByVal slot As Integer, ByVal channel As Integer, ByVal mode As Integer) As Integer
        End Function

        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadChannelMode")>
        Public Shared Function _ReadChannelMode(ByVal slot As Integer, ByVal channel As Integer, ByRef mode As Integer) As Integer
        End Function

        ''' <summary>
        ''' The count and overflow outputs are signed here and in the next two declarations, while
        ''' _ReadCountUp uses unsigned outputs, which is why ReadCount has two overloads.
        ''' </summary>
        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadCntABPhase")>
        Public Shared Function _ReadCountABPhase(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As Integer, ByRef overflow As Integer) As Integer
        End Function

        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadCntPulseDir")>
        Public Shared Function _ReadCountPulseDirection(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As Integer, ByRef overflow As Integer) As Integer
        End Function

        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadCntUpDown")>
        Public Shared Function _ReadCountUpDown(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As Integer, ByRef overflow As Integer) As Integer
        End Function

        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadCntUp")>
        Public Shared Function _ReadCountUp(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As UInteger, ByRef overflow As UInteger) As Integer
        End Function

        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadFreqInFloat")>
        Public Shared Function _ReadFrequencyInFloat(ByVal slot As Integer, ByVal channel As Integer, ByRef frequency As Single) As Integer
        End Function

        ''' <summary>
        ''' Returns nothing, so the wrappers for the frequency mode have no result code to pass on.
        ''' </summary>
        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadFreqMode")>
        Public Shared Sub _ReadFrequencyMode(ByVal slot As Integer, ByVal channel As Integer, ByRef mode As Integer)
        End Sub

        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_SetFreqMode")>
        Public Shared Sub _SetFrequencyMode(ByVal slot As Integer, ByVal channel As Integer, ByVal mode As Integer)
        End Sub

        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadLowPassFilterStatus")>
        Public Shared Function _ReadLowPassFilterStatus(ByVal slot As Integer, ByVal channel As Integer, ByRef status As Integer) As Integer
        End Function

        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_SetLowPassFilterStatus")>
        Public Shared Function _SetLowPassFilterStatus(ByVal slot As Integer, ByVal channel As Integer, ByVal status As Integer) As Integer
        End Function

        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadXorRegister")>
        Public Shared Function _ReadXorRegister(ByVal slot As Integer, ByVal channel As Integer, ByRef xorRegister As Integer) As Integer
        End Function

        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_SetXorRegister")>
        Public Shared Function _SetXorRegister(ByVal slot As Integer, ByVal channel As Integer, ByVal xorRegister As Integer) As Integer
        End Function

        ''' <summary>
        ''' Takes only a slot, so one call yields a single integer for the whole module, not one
        ''' channel.
        ''' </summary>
        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadDIXor")>
        Public Shared Function _ReadDIXor(ByVal slot As Integer, ByRef digitalInput As Integer) As Integer
        End Function

        <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadDIXorLPF")>
        Public Shared Function _ReadDIXorLPF(ByVal slot As Integer, ByRef digitalInput As Integer) As Integer
        End Function

    End Class

    ''' <summary>
    ''' Exposed directly as a native call under the name Initial; its integer result goes unchanged
    ''' to the caller.
    ''' </summary>
    <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_InitDriver")>
    Public Shared Function Initial(ByVal slot As Integer) As Integer
    End Function

    <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_RecoverDefaultSetting")>
    Public Shared Sub RecoverDefaultSetting(ByVal slot As Integer)
    End Sub

    ''' <summary>
    ''' Formats the Int16 as uppercase hex with no padding, so a value of 0x0201 (513) comes back as
    ''' "201".
    ''' </summary>
    Public Shared Function GetFirmwareVersion(ByVal slot As Integer) As String
        Dim firmwareVersion As Int16 = 0
        i8084W.LANNOTRA_i8084W._GetFirmwareVersion(slot, firmwareVersion)
        Return firmwareVersion.ToString("X")
    End Function

    Public Shared Function GetLibraryVersion() As String
        ' The library version integer is likewise shown in hex; 0x10203 becomes "10203".
        Return i8084W.LANNOTRA_i8084W._GetLibVersion().ToString("X")
    End Function

    Public Shared Function GetLibraryDate() As String
        ' Bounds 0 to 63 give a 64-byte buffer for the driver to fill.
        Dim libraryDate(63) As Byte
        i8084W.LANNOTRA_i8084W._GetLibDate(libraryDate)

        Dim ascii As Encoding = Encoding.ASCII
        ' ASCII maps one byte to one character, so this sizes the array to 64. The whole buffer is
        ' decoded, so the string is always 64 characters, including any bytes after the date text.
        Dim resultChar(ascii.GetCharCount(libraryDate, 0, libraryDate.Length) - 1) As Char
        ascii.GetChars(libraryDate, 0, libraryDate.Length, resultChar, 0)

        Return New String(resultChar)
    End Function

    ''' <summary>
    ''' Converts the enum to its integer code and forwards it, so the driver receives e.g. 1 for
    ''' UpDown.
    ''' </summary>
    Public Shared Function SetOperationMode(ByVal slot As Integer, ByVal channel As Integer, ByVal opMode As _i8084W.OperationMode) As Integer
        Return i8084W.LANNOTRA_i8084W._SetChannelMode(slot, channel, Convert.ToInt32(opMode))
    End Function

    Public Shared Function ReadOperationMode(ByVal slot As Integer, ByVal channel As Integer, ByRef opMode As _i8084W.OperationMode) As Integer
        ' The driver writes a plain integer, so it lands in a local first and is then stored in
        ' the enum. That implicit conversion keeps any value the driver returns, even one with no
        ' matching member.
        Dim tempOpMode As Integer = 0
        Dim result As Integer = i8084W.LANNOTRA_i8084W._ReadChannelMode(slot, channel, tempOpMode)
        opMode = tempOpMode
        Return result
    End Function

    ''' <summary>
    ''' Signed-count overload: the mode passed in picks the native read, and nothing checks that it
    ''' matches the mode actually set on the channel.
    ''' </summary>
    Public Shared Function ReadCount(ByVal slot As Integer, ByVal channel As Integer, ByRef count As Integer, ByRef countStatus As _i8084W.CountStatus, ByVal opMode As _i8084W.OperationMode) As Integer
        Dim tempCountStatus As Integer = 0
        Dim result As Integer

        ' DirectionPulse, UpDown and Quadrant each have their own native read. Frequency has no
        ' count and Up needs the UInteger overload, so both throw before any native call.
        Select Case opMode
            Case _i8084W.OperationMode.DirectionPulse
                result = i8084W.LANNOTRA_i8084W._ReadCountPulseDirection(slot, channel, count, tempCountStatus)
            Case _i8084W.OperationMode.UpDown
                result = i8084W.LANNOTRA_i8084W._ReadCountUpDown(slot, channel, count, tempCountStatus)
            Case _i8084W.OperationMode.Quadrant
                result = i8084W.LANNOTRA_i8084W._ReadCountABPhase(slot, channel, count, tempCountStatus)
            Case _i8084W.OperationMode.Frequency
                Throw New Exception("Use ReadFrequency() Instead!")
            Case _i8084W.OperationMode.Up
                Throw New Exception("Use another overload function!")
            ' Catches integers outside the enum as well, e.g. a mode value of 7.
            Case Else
                Throw New Exception("Use another overload function!")
        End Select

        ' Runs only after one of the three reads; the overflow integer is stored in CountStatus
        ' as-is, so 1 becomes Overflow.
        countStatus = tempCountStatus

        Return result
    End Function

    ''' <summary>
    ''' Unsigned-count overload, selected when count is a UInteger; only Up is accepted, because
    ''' _ReadCountUp is the only native read with unsigned outputs.
    ''' </summary>
    Public Shared Function ReadCount(ByVal slot As Integer, ByVal channel As Integer, ByRef count As UInteger, ByRef countStatus As _i8084W.CountStatus, ByVal opMode As _i8084W.OperationMode) As Integer
        If _i8084W.OperationMode.Up = opMode Then
            ' Unsigned local matches the native signature; the assignment below narrows it into
            ' the enum through implicit conversion.
            Dim tempCountStatus As UInteger = 0
            Dim result As Integer = i8084W.LANNOTRA_i8084W._ReadCountUp(slot, channel, count, tempCountStatus)
            countStatus = tempCountStatus
            Return result
        ElseIf _i8084W.OperationMode.Frequency = opMode Then
            Throw New Exception("Use ReadFrequency() Instead!")
        Else
            Throw New Exception("Use another overload function!")
        End If
    End Function

    ''' <summary>
    ''' Overloads the native ReadFrequency declared further down by the type of frequency: a Single
    ''' variable selects this float reading, a UInteger one selects the integer reading.
    ''' </summary>
    Public Shared Function ReadFrequency(ByVal slot As Integer, ByVal channel As Integer, ByRef frequency As Single) As Integer
        Return i8084W.LANNOTRA_i8084W._ReadFrequencyInFloat(slot, channel, frequency)
    End Function

    ''' <summary>
    ''' A Sub because the native call returns no result code; the mode comes back through the ByRef
    ''' enum only.
    ''' </summary>
    Public Shared Sub ReadFrequencyMode(ByVal slot As Integer, ByVal channel As Integer, ByRef freqMode As _i8084W.FrequencyMode)
        Dim tempFreqMode As Integer = 0
        i8084W.LANNOTRA_i8084W._ReadFrequencyMode(slot, channel, tempFreqMode)
        freqMode = tempFreqMode
    End Sub

    ''' <summary>
    ''' Gives no success indication, since the native setter returns nothing.
    ''' </summary>
    Public Shared Sub SetFrequencyMode(ByVal slot As Integer, ByVal channel As Integer, ByVal freqMode As _i8084W.FrequencyMode)
        i8084W.LANNOTRA_i8084W._SetFrequencyMode(slot, channel, Convert.ToInt32(freqMode))
    End Sub

    ''' <summary>
    ''' Same pattern as ReadOperationMode: read into an integer, store it in the enum, then return
    ''' the driver's result code unchanged.
    ''' </summary>
    Public Shared Function ReadLowPassFilterStatus(ByVal slot As Integer, ByVal channel As Integer, ByRef status As _i8084W.LPFStatus) As Integer
        Dim tempStatus As Integer = 0
        Dim result As Integer = i8084W.LANNOTRA_i8084W._ReadLowPassFilterStatus(slot, channel, tempStatus)
        status = tempStatus
        Return result
    End Function

    Public Shared Function SetLowPassFilterStatus(ByVal slot As Integer, ByVal channel As Integer, ByVal status As _i8084W.LPFStatus) As Integer
        Return i8084W.LANNOTRA_i8084W._SetLowPassFilterStatus(slot, channel, Convert.ToInt32(status))
    End Function

    ''' <summary>
    ''' Reads the XOR register but presents it as ActiveState; the raw form is ReadXorRegister
    ''' below, and both call the same native entry.
    ''' </summary>
    Public Shared Function ReadActiveState(ByVal slot As Integer, ByVal channel As Integer, ByRef state As _i8084W.ActiveState) As Integer
        Dim tempState As Integer = 0
        Dim result As Integer = i8084W.LANNOTRA_i8084W._ReadXorRegister(slot, channel, tempState)
        state = tempState
        Return result
    End Function

    ''' <summary>
    ''' Writes the enum code to the XOR register, so ActiveLow sends 1.
    ''' </summary>
    Public Shared Function SetActiveState(ByVal slot As Integer, ByVal channel As Integer, ByVal state As _i8084W.ActiveState) As Integer
        Return i8084W.LANNOTRA_i8084W._SetXorRegister(slot, channel, Convert.ToInt32(state))
    End Function

    ''' <summary>
    ''' Same native call as ReadDIXor; only the name differs.
    ''' </summary>
    Public Shared Function ReadDI(ByVal slot As Integer, ByRef digitalInput As Integer) As Integer
        Return i8084W.LANNOTRA_i8084W._ReadDIXor(slot, digitalInput)
    End Function

    ''' <summary>
    ''' Same native call as ReadDIXorLPF, giving the filtered form of the slot-wide input word.
    ''' </summary>
    Public Shared Function ReadLowPassFilteredDI(ByVal slot As Integer, ByRef digitalInput As Integer) As Integer
        Return i8084W.LANNOTRA_i8084W._ReadDIXorLPF(slot, digitalInput)
    End Function

    ''' <summary>
    ''' From here on the methods keep the raw integer signatures and pass every value through
    ''' without conversion or range checks, so codes outside the enums reach the driver unchanged.
    ''' </summary>
    Public Shared Function SetChannelMode(ByVal slot As Integer, ByVal channel As Integer, ByVal mode As Integer) As Integer
        Return i8084W.LANNOTRA_i8084W._SetChannelMode(slot, channel, mode)
    End Function

    ''' <summary>
    ''' Integer twin of ReadOperationMode; the mode is written straight into the caller's variable.
    ''' </summary>
    Public Shared Function ReadChannelMode(ByVal slot As Integer, ByVal channel As Integer, ByRef mode As Integer) As Integer
        Return i8084W.LANNOTRA_i8084W._ReadChannelMode(slot, channel, mode)
    End Function

    ''' <summary>
    ''' Raw form of the Quadrant branch of ReadCount; the overflow flag comes back as a plain
    ''' integer.
    ''' </summary>
    Public Shared Function ReadCountABPhase(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As Integer, ByRef overflow As Integer) As Integer
        Return i8084W.LANNOTRA_i8084W._ReadCountABPhase(slot, channel, Cnt32U, overflow)
    End Function

    Public Shared Function ReadCountPulseDirection(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As Integer, ByRef overflow As Integer) As Integer
        Return i8084W.LANNOTRA_i8084W._ReadCountPulseDirection(slot, channel, Cnt32U, overflow)
    End Function

    Public Shared Function ReadCountUpDown(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As Integer, ByRef overflow As Integer) As Integer
        Return i8084W.LANNOTRA_i8084W._ReadCountUpDown(slot, channel, Cnt32U, overflow)
    End Function

    ''' <summary>
    ''' Raw form of the Up branch of the UInteger ReadCount overload, with no check of the channel's
    ''' mode.
    ''' </summary>
    Public Shared Function ReadCountUp(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As UInteger, ByRef overflow As UInteger) As Integer
        Return i8084W.LANNOTRA_i8084W._ReadCountUp(slot, channel, Cnt32U, overflow)
    End Function

    ''' <summary>
    ''' Same native read as ReadFrequency with a Single argument, under the driver's own name.
    ''' </summary>
    Public Shared Function ReadFrequencyInFloat(ByVal slot As Integer, ByVal channel As Integer, ByRef frequency As Single) As Integer
        Return i8084W.LANNOTRA_i8084W._ReadFrequencyInFloat(slot, channel, frequency)
    End Function

    ''' <summary>
    ''' Integer overload of ReadFrequencyMode; overload resolution picks it when mode is an Integer
    ''' variable rather than a FrequencyMode.
    ''' </summary>
    Public Shared Sub ReadFrequencyMode(ByVal slot As Integer, ByVal channel As Integer, ByRef mode As Integer)
        i8084W.LANNOTRA_i8084W._ReadFrequencyMode(slot, channel, mode)
    End Sub

    ''' <summary>
    ''' Integer overload of SetFrequencyMode; the integer version is used when an Integer is passed.
    ''' </summary>
    Public Shared Sub SetFrequencyMode(ByVal slot As Integer, ByVal channel As Integer, ByVal mode As Integer)
        i8084W.LANNOTRA_i8084W._SetFrequencyMode(slot, channel, mode)
    End Sub

    ''' <summary>
    ''' Integer overload of ReadLowPassFilterStatus, chosen by the ByRef argument type.
    ''' </summary>
    Public Shared Function ReadLowPassFilterStatus(ByVal slot As Integer, ByVal channel As Integer, ByRef status As Integer) As Integer
        Return i8084W.LANNOTRA_i8084W._ReadLowPassFilterStatus(slot, channel, status)
    End Function

    Public Shared Function SetLowPassFilterStatus(ByVal slot As Integer, ByVal channel As Integer, ByVal status As Integer) As Integer
        Return i8084W.LANNOTRA_i8084W._SetLowPassFilterStatus(slot, channel, status)
    End Function

    ''' <summary>
    ''' Raw twin of ReadActiveState.
    ''' </summary>
    Public Shared Function ReadXorRegister(ByVal slot As Integer, ByVal channel As Integer, ByRef xorRegister As Integer) As Integer
        Return i8084W.LANNOTRA_i8084W._ReadXorRegister(slot, channel, xorRegister)
    End Function

    ''' <summary>
    ''' Raw twin of SetActiveState; any integer is written to the register.
    ''' </summary>
    Public Shared Function SetXorRegister(ByVal slot As Integer, ByVal channel As Integer, ByVal xorRegister As Integer) As Integer
        Return i8084W.LANNOTRA_i8084W._SetXorRegister(slot, channel, xorRegister)
    End Function

    ''' <summary>
    ''' Slot-wide input read with no channel argument, identical in effect to ReadDI.
    ''' </summary>
    Public Shared Function ReadDIXor(ByVal slot As Integer, ByRef digitalInput As Integer) As Integer
        Return i8084W.LANNOTRA_i8084W._ReadDIXor(slot, digitalInput)
    End Function

    ''' <summary>
    ''' Filtered slot-wide read, identical in effect to ReadLowPassFilteredDI.
    ''' </summary>
    Public Shared Function ReadDIXorLPF(ByVal slot As Integer, ByRef digitalInput As Integer) As Integer
        Return i8084W.LANNOTRA_i8084W._ReadDIXorLPF(slot, digitalInput)
    End Function

    ' clear a specified counter
    <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ClrCnt")>
    Public Shared Function ClearCount(ByVal slot As Integer, ByVal channel As Integer) As Integer
    End Function

    ' clear all counters
    <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ClrAllCnt")>
    Public Shared Function ClearAllCounts(ByVal slot As Integer) As Integer
    End Function

    ' read the frequency value from the specified channel
    <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadFreq")>
    Public Shared Function ReadFrequency(ByVal slot As Integer,
                                         ByVal channel As Integer,
                                         ByRef frequency As UInteger) As Integer
    End Function


    ' read the time out value for frequency from the specified channel
    <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadFreqTimeoutValue")>
    Public Shared Function ReadFrequencyTimeoutValue(ByVal slot As Integer,
                                                     ByVal channel As Integer) As UInt16
    End Function


    ' set the time out value for frequency for the specified channel
    <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_SetFreqTimeoutValue")>
    Public Shared Sub SetFrequencyTimeoutValue(ByVal slot As Integer,
                                         ByVal channel As Integer,
                                         ByVal timeoutValue As UInt16)
    End Sub


    ' read the low-pass filter cut-off value in us
    <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadLowPassFilterUs")>
    Public Shared Function ReadLowPassFilterInUs(ByVal slot As Integer,
                                         ByVal channel As Integer,
                                         ByRef us As UInteger) As Integer
    End Function


    ' set the low-pass filter cut-off value in us
    <DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_SetLowPassFilterUs")>
    Public Shared Function SetLowPassFilterInUs(ByVal slot As Integer,
                                                ByVal channel As Integer,
                                                ByVal us As UInteger) As Integer
    End Function

End Class
