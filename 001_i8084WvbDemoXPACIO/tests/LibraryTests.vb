Imports i8084W_vbDemo.XPAC_IO
Imports i8084W_vbDemo.XPAC_IO._i8084W

''' <summary>
''' xUnit builds a new instance for each Fact, so the constructor below runs before every test.
''' </summary>
Public Class LibraryTests

    ''' <summary>
    ''' Every signal line written by these tests starts with 1 so that it matches this slot.
    ''' </summary>
    Private Const Slot As Integer = 1

    ' Every test starts from the module's defaults, with no signals.
    Public Sub New()
        UseSignals()
        i8084W.Initial(Slot)
        ' The module keeps its settings between tests, so the defaults are restored after Initial
        ' to stop one test's settings from leaking into the next.
        i8084W.RecoverDefaultSetting(Slot)
    End Sub

    ' Lines of "slot channel pulses frequency level", read by the stand-in at each read call.
    Private Shared Sub UseSignals(ParamArray lines() As String)
        ' Each call overwrites the whole file at a fixed temp path, so earlier lines are gone.
        ' With no arguments the file is left empty. The environment variable is process-wide, so
        ' the file written last is the one that counts.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "i8084W-library-signals.txt")
        IO.File.WriteAllLines(path, lines)
        Environment.SetEnvironmentVariable("I8084W_SIGNALS", path)
    End Sub

    <Fact>
    Public Sub L1_ReportsDriverAndModuleInformation()
        Assert.Equal("100", i8084W.GetLibraryVersion())
        Assert.Equal("100", i8084W.GetFirmwareVersion(Slot))
        Dim libraryDate As String = i8084W.GetLibraryDate()
        ' The date keeps its NUL padding up to 64 characters; once trimmed, it must be a
        ' capitalised three-letter month, a day padded with a space, and a four-digit year.
        Assert.Equal(64, libraryDate.Length)
        Assert.Matches("^[A-Z][a-z]{2} [ 0-9]\d \d{4}$", libraryDate.TrimEnd(ChrW(0)))
    End Sub

    <Fact>
    Public Sub L2_RecoverDefaultSettingUndoesEverySetting()
        ' Initial returns 0 when it succeeds.
        Assert.Equal(0, i8084W.Initial(Slot))
        ' Channel 4 gets a non-default value for every setting, so each read below can show that
        ' the default came back: Up, ActiveHigh, Disabled, width 1, Normal and timeout 1000.
        i8084W.SetOperationMode(Slot, 4, OperationMode.Quadrant)
        i8084W.SetActiveState(Slot, 4, ActiveState.ActiveLow)
        i8084W.SetLowPassFilterStatus(Slot, 4, LPFStatus.Enabled)
        i8084W.SetLowPassFilterInUs(Slot, 4, 500UI)
        i8084W.SetFrequencyMode(Slot, 4, FrequencyMode.HighSpeed)
        i8084W.SetFrequencyTimeoutValue(Slot, 4, 20US)

        i8084W.RecoverDefaultSetting(Slot)

        Dim mode As OperationMode, state As ActiveState, lpf As LPFStatus, width As UInteger, freqMode As FrequencyMode
        i8084W.ReadOperationMode(Slot, 4, mode)
        i8084W.ReadActiveState(Slot, 4, state)
        i8084W.ReadLowPassFilterStatus(Slot, 4, lpf)
        i8084W.ReadLowPassFilterInUs(Slot, 4, width)
        i8084W.ReadFrequencyMode(Slot, 4, freqMode)
        Assert.Equal(OperationMode.Up, mode)
        Assert.Equal(ActiveState.ActiveHigh, state)
        Assert.Equal(LPFStatus.Disabled, lpf)
        Assert.Equal(1UI, width)
        Assert.Equal(FrequencyMode.Normal, freqMode)
        ' The timeout is the only setting read back as a function result instead of through a
        ' ByRef argument.
        Assert.Equal(1000US, i8084W.ReadFrequencyTimeoutValue(Slot, 4))
    End Sub

    <Fact>
    Public Sub L3_ChannelModeIsReadBackTypedAndRaw()
        Dim mode As OperationMode, raw As Integer
        Assert.Equal(0, i8084W.SetOperationMode(Slot, 2, OperationMode.Quadrant))
        ' ReadChannelMode gives the raw number behind the typed mode: Quadrant reads as 4, and a
        ' raw 0 written by SetChannelMode reads back as DirectionPulse.
        i8084W.ReadChannelMode(Slot, 2, raw)
        Assert.Equal(4, raw)

        i8084W.SetChannelMode(Slot, 2, 0)
        Assert.Equal(0, i8084W.ReadOperationMode(Slot, 2, mode))
        Assert.Equal(OperationMode.DirectionPulse, mode)
    End Sub

    <Fact>
    Public Sub L4_CountsFollowTheirModeAndOverflow()
        ' The pulse counts -5, 4,000,000,000 and 5,000,000,000 work out as follows. -5 fits
        ' Integer, so UpDown gives Normal. 4,000,000,000 fits UInteger (maximum 4,294,967,295), so
        ' Up gives Normal, but it is above Integer.MaxValue, so Quadrant gives Overflow.
        ' 5,000,000,000 is above the UInteger maximum, so it overflows even in Up.
        UseSignals("1 0 -5 0 0", "1 1 4000000000 0 0", "1 2 5000000000 0 0")
        Dim count As Integer, countU As UInteger, status As CountStatus, overflow As Integer, overflowU As UInteger

        ' The channels are still in their default Up mode; the mode passed to ReadCount is what
        ' decides how the count is read.
        i8084W.ReadCount(Slot, 0, count, status, OperationMode.UpDown)
        Assert.Equal(-5, count)
        Assert.Equal(CountStatus.Normal, status)
        i8084W.ReadCount(Slot, 1, countU, status, OperationMode.Up)
        Assert.Equal(4000000000UI, countU)
        Assert.Equal(CountStatus.Normal, status)
        i8084W.ReadCount(Slot, 1, count, status, OperationMode.Quadrant)
        Assert.Equal(CountStatus.Overflow, status)
        i8084W.ReadCount(Slot, 2, countU, status, OperationMode.Up)
        Assert.Equal(CountStatus.Overflow, status)

        ' The per-mode read functions give overflow as a separate output: 1 for channel 2's
        ' 5,000,000,000 read as UpDown, and 0 for 4,000,000,000 read as Up.
        i8084W.ReadCountPulseDirection(Slot, 0, count, overflow)
        Assert.Equal(-5, count)
        i8084W.ReadCountABPhase(Slot, 0, count, overflow)
        Assert.Equal(-5, count)
        i8084W.ReadCountUpDown(Slot, 2, count, overflow)
        Assert.Equal(1, overflow)
        i8084W.ReadCountUp(Slot, 1, countU, overflowU)
        Assert.Equal(4000000000UI, countU)
        Assert.Equal(0UI, overflowU)
    End Sub

    <Fact>
    Public Sub L4_ClearingStartsCountsAgainFromZero()
        ' Clearing takes the pulses in the signals file at that moment as the new zero. Channel 0
        ' is cleared at 100 and then reads 107 - 100 = 7; channel 1 is not cleared and reads 210.
        UseSignals("1 0 100 0 0", "1 1 200 0 0", "1 2 300 0 0")
        Assert.Equal(0, i8084W.ClearCount(Slot, 0))
        UseSignals("1 0 107 0 0", "1 1 210 0 0", "1 2 300 0 0")
        ' counts(2) stays 0 in the first loop, which reads only channels 0 and 1.
        Dim counts() As UInteger = {0, 0, 0}, overflow As UInteger
        For channel As Integer = 0 To 1
            i8084W.ReadCountUp(Slot, channel, counts(channel), overflow)
        Next
        Assert.Equal({7UI, 210UI}, {counts(0), counts(1)})

        Assert.Equal(0, i8084W.ClearAllCounts(Slot))
        ' ClearAllCounts ran while the file held 107, 210 and 300, so the new readings give 1, 2
        ' and 3.
        UseSignals("1 0 108 0 0", "1 1 212 0 0", "1 2 303 0 0")
        For channel As Integer = 0 To 2
            i8084W.ReadCountUp(Slot, channel, counts(channel), overflow)
        Next
        Assert.Equal({1UI, 2UI, 3UI}, counts)
    End Sub

    <Fact>
    Public Sub L5_FrequencyIsReadWholeAndFractionalWithItsSettings()
        ' A frequency of 123.6 Hz reads as 123.6 through the Single overload and as 124 through
        ' the UInteger overload, so the whole-number read rounds rather than truncates.
        UseSignals("1 3 0 123.6 0")
        Dim frequency As Single, whole As UInteger, inFloat As Single, mode As FrequencyMode, raw As Integer
        i8084W.ReadFrequency(Slot, 3, frequency)
        i8084W.ReadFrequency(Slot, 3, whole)
        i8084W.ReadFrequencyInFloat(Slot, 3, inFloat)
        Assert.Equal(123.6F, frequency)
        Assert.Equal(124UI, whole)
        Assert.Equal(123.6F, inFloat)

        i8084W.SetFrequencyMode(Slot, 3, FrequencyMode.HighSpeed)
        ' HighSpeed is raw 1, and a raw 0 reads back as Normal.
        i8084W.ReadFrequencyMode(Slot, 3, raw)
        Assert.Equal(1, raw)
        i8084W.SetFrequencyMode(Slot, 3, 0)
        i8084W.ReadFrequencyMode(Slot, 3, mode)
        Assert.Equal(FrequencyMode.Normal, mode)

        ' 65535 is the UShort maximum and the top of the timeout range.
        i8084W.SetFrequencyTimeoutValue(Slot, 3, 65535US)
        Assert.Equal(65535US, i8084W.ReadFrequencyTimeoutValue(Slot, 3))
    End Sub

    <Fact>
    Public Sub L6_LowPassFilterStatusAndWidthAreReadBack()
        Dim status As LPFStatus, raw As Integer, width As UInteger
        i8084W.SetLowPassFilterStatus(Slot, 5, LPFStatus.Enabled)
        i8084W.ReadLowPassFilterStatus(Slot, 5, raw)
        Assert.Equal(1, raw)
        i8084W.SetLowPassFilterStatus(Slot, 5, 0)
        i8084W.ReadLowPassFilterStatus(Slot, 5, status)
        Assert.Equal(LPFStatus.Disabled, status)

        ' 32767 is the top of the filter width range, and the set call returns 0 for it.
        Assert.Equal(0, i8084W.SetLowPassFilterInUs(Slot, 5, 32767UI))
        i8084W.ReadLowPassFilterInUs(Slot, 5, width)
        Assert.Equal(32767UI, width)
    End Sub

    <Fact>
    Public Sub L7_ActiveStateIsTheXorRegister()
        Dim state As ActiveState, raw As Integer
        ' The active state and the XOR register are one value: ActiveLow reads as 1, and writing 0
        ' reads back as ActiveHigh.
        i8084W.SetActiveState(Slot, 6, ActiveState.ActiveLow)
        i8084W.ReadXorRegister(Slot, 6, raw)
        Assert.Equal(1, raw)
        i8084W.SetXorRegister(Slot, 6, 0)
        i8084W.ReadActiveState(Slot, 6, state)
        Assert.Equal(ActiveState.ActiveHigh, state)
    End Sub

    <Fact>
    Public Sub L8_DigitalInputsAreTheLevelsXorTheActiveState()
        ' Levels are high on channels 0, 2 and 7, and ActiveLow inverts channels 1 and 7. That
        ' gives 1, 1 and 1 on channels 0, 1 and 2 and 0 on channel 7, so the result is &H7. The
        ' filter is at its disabled default, so all four reads agree.
        UseSignals("1 0 0 0 1", "1 2 0 0 1", "1 7 0 0 1")
        i8084W.SetActiveState(Slot, 1, ActiveState.ActiveLow)
        i8084W.SetActiveState(Slot, 7, ActiveState.ActiveLow)
        Dim di, diXor, filtered, filteredXor As Integer
        i8084W.ReadDI(Slot, di)
        i8084W.ReadDIXor(Slot, diXor)
        i8084W.ReadLowPassFilteredDI(Slot, filtered)
        i8084W.ReadDIXorLPF(Slot, filteredXor)
        Assert.Equal(&H7, di)
        Assert.Equal({di, di, di}, {diXor, filtered, filteredXor})
    End Sub

    <Fact>
    Public Sub ReadCountRefusesTheWrongModeBeforeCallingTheDriver()
        UseSignals("1 0 42 0 0")
        ' The outputs start at marker values and are checked at the end, so the refused calls are
        ' shown to throw before writing anything back. Frequency is refused by both overloads, Up
        ' by the Integer one and UpDown by the UInteger one.
        Dim count As Integer = -1, countU As UInteger = 9, status As CountStatus = CountStatus.Overflow
        Assert.Equal("Use ReadFrequency() Instead!", Assert.Throws(Of Exception)(Sub() i8084W.ReadCount(Slot, 0, count, status, OperationMode.Frequency)).Message)
        Assert.Equal("Use another overload function!", Assert.Throws(Of Exception)(Sub() i8084W.ReadCount(Slot, 0, count, status, OperationMode.Up)).Message)
        Assert.Equal("Use ReadFrequency() Instead!", Assert.Throws(Of Exception)(Sub() i8084W.ReadCount(Slot, 0, countU, status, OperationMode.Frequency)).Message)
        Assert.Equal("Use another overload function!", Assert.Throws(Of Exception)(Sub() i8084W.ReadCount(Slot, 0, countU, status, OperationMode.UpDown)).Message)
        Assert.Equal({-1L, 9L}, {CLng(count), CLng(countU)})
        Assert.Equal(CountStatus.Overflow, status)
    End Sub

End Class
