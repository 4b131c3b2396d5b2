' Binds the i8084W class to pac_i8084W.dll through DllImport declarations and wraps them in typed
' methods. Public declarations are called directly, while the private nested class holds entry
' points reached only through wrappers that convert the _i8084W enums to integers on the way in
' and cast native integers back on the way out. Counter reads go through ReadCount, which picks
' the native reader from the mode the caller passes. Native status integers are passed back
' unchanged, except in the version and date helpers, which build strings from raw native values.
Imports Microsoft.VisualBasic
Imports System
Imports System.Text

Namespace XPAC_IO

Partial Public Class i8084W

    ''' <summary>
    ''' The body stays empty because DllImport supplies the implementation; the DLL and export are
    ''' bound on first call, so a missing one raises DllNotFoundException or
    ''' EntryPointNotFoundException there.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_InitDriver")> _
    Public Shared Function Initial(ByVal slot As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_RecoverDefaultSetting")> _
    Public Shared Sub RecoverDefaultSetting(ByVal slot As Integer)
    End Sub

    <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ClrCnt")> _
    Public Shared Function ClearCount(ByVal slot As Integer, ByVal channel As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ClrAllCnt")> _
    Public Shared Function ClearAllCounts(ByVal slot As Integer) As Integer
    End Function

    ''' <summary>
    ''' ByRef marshals frequency as a pointer that the native side writes an unsigned integer into;
    ''' the Single overload of ReadFrequency further down is a separate method, and the compiler
    ''' chooses between them by the argument's type.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadFreq")> _
    Public Shared Function ReadFrequency(ByVal slot As Integer, ByVal channel As Integer, ByRef frequency As UInteger) As Integer
    End Function

    ''' <summary>
    ''' The timeout is a UShort, so values range from 0 to 65535; the setter below takes the same
    ''' type.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadFreqTimeoutValue")> _
    Public Shared Function ReadFrequencyTimeoutValue(ByVal slot As Integer, ByVal channel As Integer) As UShort
    End Function

    <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_SetFreqTimeoutValue")> _
    Public Shared Sub SetFrequencyTimeoutValue(ByVal slot As Integer, ByVal channel As Integer, ByVal timeoutValue As UShort)
    End Sub

    ''' <summary>
    ''' The filter value is exchanged as an unsigned integer, separate from the on/off status set
    ''' through SetLowPassFilterStatus.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadLowPassFilterUs")> _
    Public Shared Function ReadLowPassFilterInUs(ByVal slot As Integer, ByVal channel As Integer, ByRef us As UInteger) As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_SetLowPassFilterUs")> _
    Public Shared Function SetLowPassFilterInUs(ByVal slot As Integer, ByVal channel As Integer, ByVal us As UInteger) As Integer
    End Function

    ''' <summary>
    ''' Private, so these entry points are reachable only from i8084W members; outside code uses the
    ''' typed wrappers below or the integer wrappers in the other part of the class.
    ''' </summary>
    Private Class LANNOTRA_i8084W

        ''' <summary>
        ''' Writes the version into an Int16 and also returns an Int16, which GetFirmwareVersion
        ''' ignores.
        ''' </summary>
        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_GetFirmwareVersion")> _
        Public Shared Function _GetFirmwareVersion(ByVal slot As Integer, ByRef firmwareVersion As Int16) As Int16
        End Function

        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_GetLibVersion")> _
        Public Shared Function _GetLibVersion() As Integer
        End Function

        ''' <summary>
        ''' The Byte array is marshaled as a pointer to its data, so the native side writes straight
        ''' into the caller's buffer and receives no length; GetLibraryDate sizes it at 64 bytes.
        ''' </summary>
        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_GetLibDate")> _
        Public Shared Sub _GetLibDate(ByVal libdate As Byte())
        End Sub

        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_SetChannelMode")> _
        Public Shared Function _SetChannelMode(ByVal slot As Integer, ByVal channel As Integer, ByVal mode As Integer) As Integer
        End Function

        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadChannelMode")> _
        Public Shared Function _ReadChannelMode(ByVal slot As Integer, ByVal channel As Integer, ByRef mode As Integer) As Integer
        End Function

        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadCntABPhase")> _
        Public Shared Function _ReadCountABPhase(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As Integer, ByRef overflow As Integer) As Integer
        End Function

        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadCntPulseDir")> _
        Public Shared Function _ReadCountPulseDirection(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As Integer, ByRef overflow As Integer) As Integer
        End Function

        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadCntUpDown")> _
        Public Shared Function _ReadCountUpDown(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As Integer, ByRef overflow As Integer) As Integer
        End Function

        ''' <summary>
        ''' Only the up-counter reader uses unsigned count and overflow, which is why ReadCount has
        ''' a separate UInteger overload for it.
        ''' </summary>
        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadCntUp")> _
        Public Shared Function _ReadCountUp(ByVal slot As Integer, ByVal channel As Integer, ByRef Cnt32U As UInteger, ByRef overflow As UInteger) As Integer
        End Function

        'LED display in 7-segment , while reading frequency, xor register will be reset

        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadFreqInFloat")> _
        Public Shared Function _ReadFrequencyInFloat(ByVal slot As Integer, ByVal channel As Integer, ByRef frequency As Single) As Integer
        End Function

        ''' <summary>
        ''' Frequency mode reads and writes are declared as Subs, so they report no status.
        ''' </summary>
        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadFreqMode")> _
        Public Shared Sub _ReadFrequencyMode(ByVal slot As Integer, ByVal channel As Integer, ByRef mode As Integer)
        End Sub

        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_SetFreqMode")> _
        Public Shared Sub _SetFrequencyMode(ByVal slot As Integer, ByVal channel As Integer, ByVal mode As Integer)
        End Sub

        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadLowPassFilterStatus")> _
        Public Shared Function _ReadLowPassFilterStatus(ByVal slot As Integer, ByVal channel As Integer, ByRef status As Integer) As Integer
        End Function

        ' with low pass filter enable, then the maximum allowed frequency is limited at 200~HZ
        ' and the setting is saved in flash memory

        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_SetLowPassFilterStatus")> _
        Public Shared Function _SetLowPassFilterStatus(ByVal slot As Integer, ByVal channel As Integer, ByVal status As Integer) As Integer
        End Function

        '5.7.32. High and Low are meaningless to flipped
        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadXorRegister")> _
        Public Shared Function _ReadXorRegister(ByVal slot As Integer, ByVal channel As Integer, ByRef xorRegister As Integer) As Integer
        End Function

        '5.7.33
        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_SetXorRegister")> _
        Public Shared Function _SetXorRegister(ByVal slot As Integer, ByVal channel As Integer, ByVal xorRegister As Integer) As Integer
        End Function

        '5.7.34
        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadDIXor")> _
        Public Shared Function _ReadDIXor(ByVal slot As Integer, ByRef digitalInput As Integer) As Integer
        End Function

        '5.7.35
        <System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint:="pac_i8084W_ReadDIXorLPF")> _
        Public Shared Function _ReadDIXorLPF(ByVal slot As Integer, ByRef digitalInput As Integer) As Integer
        End Function

    End Class

    '5.7.21
    Public Shared Function GetFirmwareVersion(ByVal slot As Integer) As String
        ' Starts at 0, so if the native call leaves it untouched the result is "0"; hex formatting
        ' shows 259 as "103" and a negative Int16 such as -1 as "FFFF".
        Dim version As Int16 = 0
        LANNOTRA_i8084W._GetFirmwareVersion(slot, version)
        Return version.ToString("X")
    End Function

    '5.7.22
    Public Shared Function GetLibraryVersion() As String
        ' The integer version is shown in hex, so 66051 becomes "10203".
        Return LANNOTRA_i8084W._GetLibVersion().ToString("X")
    End Function

    '5.7.23
    Public Shared Function GetLibraryDate() As String

        ' Fixed 64-byte buffer, zero-filled, that the native call fills; the native side must not
        ' write past it.
        Dim bytebuf As Byte() = New Byte(63) {}
        LANNOTRA_i8084W._GetLibDate(bytebuf)
        Dim ecd As Encoding = Encoding.ASCII
        ' For ASCII, GetCharCount over all 64 bytes gives 64, so the string keeps trailing NUL
        ' characters from unused zero bytes, and bytes above 127 decode as '?'.
        Dim charbuf As Char() = New Char(ecd.GetCharCount(bytebuf, 0, bytebuf.Length) - 1) {}
        ' convert byte array (ASCII Cod) to char array (Ansi or UTF8 code)
        ecd.GetChars(bytebuf, 0, bytebuf.Length, charbuf, 0)

        Return New String(charbuf)
    End Function

    '5.7.25
    Public Shared Function SetOperationMode(ByVal slot As Integer, ByVal channel As Integer, ByVal opMode As _i8084W.OperationMode) As Integer

        ' Convert.ToInt32 yields the enum's underlying value, so Quadrant becomes 4.
        Return LANNOTRA_i8084W._SetChannelMode(slot, channel, Convert.ToInt32(opMode))
    End Function

    '5.7.26
    Public Shared Function ReadOperationMode(ByVal slot As Integer, ByVal channel As Integer, ByRef opMode As _i8084W.OperationMode) As Integer

        Dim opM As Integer = 0
        Dim retVal As Integer = LANNOTRA_i8084W._ReadChannelMode(slot, channel, opM)
        ' CType does not check range, so an unknown native code such as 7 comes back as an
        ' undefined OperationMode value rather than an error.
        opMode = CType(opM, _i8084W.OperationMode)
        Return retVal

    End Function

    ''' <summary>
    ''' Picks the native reader from the opMode argument, not from the channel's stored mode, so a
    ''' mismatch is not detected here. For example, Quadrant calls _ReadCountABPhase, while
    ''' Frequency, Up and any other value throw before any native call, leaving count and
    ''' countStatus unchanged.
    ''' </summary>
    Public Shared Function ReadCount(ByVal slot As Integer, ByVal channel As Integer, ByRef count As Integer, ByRef countStatus As _i8084W.CountStatus, ByVal opMode As _i8084W.OperationMode) As Integer

        Dim status As Integer = 0 '0:normal, 1:overflow
        Dim retVal As Integer
        Select Case opMode
            Case _i8084W.OperationMode.DirectionPulse
                retVal = LANNOTRA_i8084W._ReadCountPulseDirection(slot, channel, count, status)
            Case _i8084W.OperationMode.UpDown
                retVal = LANNOTRA_i8084W._ReadCountUpDown(slot, channel, count, status)
            Case _i8084W.OperationMode.Quadrant
                retVal = LANNOTRA_i8084W._ReadCountABPhase(slot, channel, count, status)
            Case _i8084W.OperationMode.Frequency
                Throw New System.Exception("Use ReadFrequency() Instead!")
            Case _i8084W.OperationMode.Up
                Throw New System.Exception("Use another overload function!")
            Case Else
                ' not a valid mode
                Throw New System.Exception("Use another overload function!")
        End Select
        ' The native overflow flag becomes CountStatus, so 1 maps to Overflow; any other value is
        ' cast unchecked.
        countStatus = CType(status, _i8084W.CountStatus)
        Return retVal
    End Function

    ''' <summary>
    ''' Chosen by the compiler when count is a UInteger variable; only opMode Up reaches the native
    ''' call, and every other mode throws without touching count.
    ''' </summary>
    Public Shared Function ReadCount(ByVal slot As Integer, ByVal channel As Integer, ByRef count As UInteger, ByRef countStatus As _i8084W.CountStatus, ByVal opMode As _i8084W.OperationMode) As Integer

        If _i8084W.OperationMode.Up = opMode Then
            Dim status As UInteger = 0 '0:normal, 1:overflow
            Dim retVal As Integer = LANNOTRA_i8084W._ReadCountUp(slot, channel, count, status)
            countStatus = CType(status, _i8084W.CountStatus)
            Return retVal
        Else
            If _i8084W.OperationMode.Frequency = opMode Then
                Throw New System.Exception("Use ReadFrequency() Instead!")
            Else
                ' not a valid mode
                Throw New System.Exception("Use another overload function!")
            End If
        End If

    End Function

    '5.7.33 & 5.7.23
    Public Shared Function ReadFrequency(ByVal slot As Integer, ByVal channel As Integer, ByRef frequency As Single) As Integer

        ' Same native export as ReadFrequencyInFloat in the other part, giving a Single; the
        ' UInteger ReadFrequency declared above calls a different export.
        Return LANNOTRA_i8084W._ReadFrequencyInFloat(slot, channel, frequency)
    End Function

    '5.7.28
    Public Shared Sub ReadFrequencyMode(ByVal slot As Integer, ByVal channel As Integer, ByRef freqMode As _i8084W.FrequencyMode)

        ' Reads into an Integer and casts afterwards, so a value outside FrequencyMode, or the 0
        ' default if nothing is written, passes through without a check.
        Dim freqM As Integer = 0
        LANNOTRA_i8084W._ReadFrequencyMode(slot, channel, freqM)
        freqMode = CType(freqM, _i8084W.FrequencyMode)
    End Sub

    '5.7.29
    Public Shared Sub SetFrequencyMode(ByVal slot As Integer, ByVal channel As Integer, ByVal freqMode As _i8084W.FrequencyMode)

        ' Normal sends 0 and HighSpeed sends 1; no status comes back, so a failed write cannot be
        ' detected here.
        LANNOTRA_i8084W._SetFrequencyMode(slot, channel, Convert.ToInt32(freqMode))
    End Sub

    '5.6.30
    Public Shared Function ReadLowPassFilterStatus(ByVal slot As Integer, ByVal channel As Integer, ByRef status As _i8084W.LPFStatus) As Integer

        Dim retVal As Integer
        Dim lpf As Integer = 0
        ' The status is returned as is; lpf is cast to LPFStatus unchecked, so 1 reads as Enabled.
        retVal = LANNOTRA_i8084W._ReadLowPassFilterStatus(slot, channel, lpf)
        status = CType(lpf, _i8084W.LPFStatus)
        Return retVal
    End Function

    '5.7.31
    Public Shared Function SetLowPassFilterStatus(ByVal slot As Integer, ByVal channel As Integer, ByVal status As _i8084W.LPFStatus) As Integer

        ' Enabled sends 1 and Disabled sends 0 through the same native call as the integer
        ' SetLowPassFilterStatus.
        Return LANNOTRA_i8084W._SetLowPassFilterStatus(slot, channel, Convert.ToInt32(status))
    End Function

    '5.7.32
    Public Shared Function ReadActiveState(ByVal slot As Integer, ByVal channel As Integer, ByRef state As _i8084W.ActiveState) As Integer
        Dim retVal As Integer
        Dim s As Integer = 0
        ' The active level is stored in the XOR register: 0 reads as ActiveHigh, 1 as ActiveLow,
        ' and other values are cast unchecked.
        retVal = LANNOTRA_i8084W._ReadXorRegister(slot, channel, s)
        state = CType(s, _i8084W.ActiveState)
        Return retVal
    End Function

    '5.7.33
    Public Shared Function SetActiveState(ByVal slot As Integer, ByVal channel As Integer, ByVal state As _i8084W.ActiveState) As Integer
        ' ActiveLow writes 1 to the XOR register and ActiveHigh writes 0.
        Return LANNOTRA_i8084W._SetXorRegister(slot, channel, Convert.ToInt32(state))
    End Function

    '5.7.34
    Public Shared Function ReadDI(ByVal slot As Integer, ByRef digitalInput As Integer) As Integer

        ' Reads one integer for the whole slot through the XOR path, the same call as ReadDIXor.
        Return LANNOTRA_i8084W._ReadDIXor(slot, digitalInput)
    End Function

    '5.7.35
    Public Shared Function ReadLowPassFilteredDI(ByVal slot As Integer, ByRef digitalInput As Integer) As Integer

        ' Same slot-wide read as ReadDI, but through the native low-pass filtered path, matching
        ' ReadDIXorLPF.
        Return LANNOTRA_i8084W._ReadDIXorLPF(slot, digitalInput)
    End Function
End Class
End Namespace
