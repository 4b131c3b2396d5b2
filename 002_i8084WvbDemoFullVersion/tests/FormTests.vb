Imports System.Reflection
Imports i8084W_vbDemo_FullVersion.XPAC_IO
Imports i8084W_vbDemo_FullVersion.XPAC_IO._i8084W

''' <summary>
''' Drives the real Form1 as a user would: picks tabs, boxes and buttons by name and reads the
''' tables. The module answers through the stand-in, fed by a signals file that each test writes.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Each constant is the message box caption, then ": ", then its text, exactly as
    ''' ClickForMessage builds the string.
    ''' </summary>
    Private Const NotInitialized As String = "Error! I-8084W on slot 1 is not initialized!: Be sure to initialize I-8084W first before using it."
    Private Const WidthRange As String = "Error!: Please input LPF Width in the rage: 1 ~ 32767"
    Private Const TimeoutRange As String = "Error!: Please input Frequency Timeout Value in the rage: 0 ~ 65535"

    ''' <summary>
    ''' This field is replaced in P1 and disposed after every test.
    ''' </summary>
    Private form As Form1

    ' Every test starts from the module's defaults, with no signals.
    Public Sub New()
        ' Slots 1 to 7 are reset before the form exists, so its start-up reads see only default
        ' settings.
        UseSignals()
        For slot As Integer = 1 To 7
            i8084W.RecoverDefaultSetting(slot)
        Next
        form = New Form1()
        ' Showing the form raises its Load event, and the tables that P1 checks are already filled
        ' by then.
        form.Show()
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test, which closes the form built for it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ' Lines of "slot channel pulses frequency level", read by the stand-in at each read call.
    Private Shared Sub UseSignals(ParamArray lines() As String)
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "i8084W-vb-form-signals.txt")
        IO.File.WriteAllLines(path, lines)
        Environment.SetEnvironmentVariable("I8084W_SIGNALS", path)
    End Sub

    Private Function Find(Of T As Control)(ByVal name As String) As T
        ' Controls.Find searches nested controls too. Indexing (0) throws when no control has the
        ' name, and DirectCast throws when the control is of another type.
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    ' Brings the button's tab to the front and clicks the button.
    Private Sub Click(ByVal button As String)
        Dim target As Button = Find(Of Button)(button)
        ' PerformClick does nothing for a button that cannot be selected, and a button on a hidden
        ' tab page is not visible, so its tab is brought to the front first. The button's direct
        ' parent must be a TabPage.
        Find(Of TabControl)("tabControl1").SelectedTab = DirectCast(target.Parent, TabPage)
        target.PerformClick()
    End Sub

    ' Clicks a button and returns "caption: text" of the message box that it shows, which a timer
    ' reads and closes; Nothing when no box shows.
    Private Function ClickForMessage(ByVal button As String) As String
        Dim message As String = Nothing
        ' The Windows Forms timer ticks on the UI thread, so it still fires while a modal box
        ' blocks inside Click.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' Any open form other than the test form is taken to be the message box.
                For Each open As Form In Application.OpenForms
                    If open IsNot form Then
                        ' The box's text comes from the private String fields declared on that
                        ' form's own class, joined with no separator.
                        Dim texts = From field In open.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
                                    Where field.FieldType Is GetType(String) Select CStr(field.GetValue(open))
                        message = open.Text & ": " & String.Join("", texts)
                        ' The timer is stopped before the box is closed, so no second tick can act
                        ' while it closes.
                        timer.Stop()
                        open.Close()
                        Exit For
                    End If
                Next
            End Sub
        ' The timer starts before the click because a modal box keeps Click from returning until
        ' the box is closed. The timer is disposed once Click returns, so a box must appear during
        ' the click to be caught.
        timer.Start()
        Click(button)
        timer.Dispose()
        Return message
    End Function

    Private Sub Choose(ByVal combo As String, ByVal index As Integer)
        ' Setting SelectedIndex raises the form's selection handlers as a user pick would. Callers
        ' pass enum values as indexes, which relies on the items being listed in enum order.
        Find(Of ComboBox)(combo).SelectedIndex = index
    End Sub

    Private Sub Type(ByVal box As String, ByVal text As String)
        Find(Of TextBox)(box).Text = text
    End Sub

    ''' <summary>
    ''' Throws when the row or the column does not exist.
    ''' </summary>
    Private Function Cell(ByVal list As String, ByVal row As Integer, ByVal column As Integer) As String
        Return Find(Of ListView)(list).Items(row).SubItems(column).Text
    End Function

    Private Function Column(ByVal list As String, ByVal index As Integer) As String()
        ' Returns one text for each row, in row order.
        Return (From row As ListViewItem In Find(Of ListView)(list).Items Select row.SubItems(index).Text).ToArray()
    End Function

    Private Function FirstChannelSettings() As String()
        ' These are channel 0's mode and active state, filter status and width, frequency mode and
        ' timeout, and the mode shown in the readings table.
        Return {Cell("lvMode", 0, 1), Cell("lvMode", 0, 2), Cell("lvLPF", 0, 1), Cell("lvLPF", 0, 2), Cell("lvFreq", 0, 1), Cell("lvFreq", 0, 2), Cell("lvReadings", 0, 1)}
    End Function

    <Fact>
    Public Sub P1_StartShowsTheLibraryAndFillsEveryTableFromTheModule()
        ' The constructor's form is replaced after slot 1's settings change, so the new form shows
        ' values read from the module at start-up rather than defaults. The lvBasics rows are
        ' library version, date and firmware version.
        form.Dispose()
        i8084W.SetOperationMode(1, 5, OperationMode.Quadrant)
        i8084W.SetFrequencyTimeoutValue(1, 6, 77US)
        form = New Form1()
        form.Show()

        Assert.Equal("100", Cell("lvBasics", 0, 1))
        ' The pattern has no end anchor, so characters after the year still match.
        Assert.Matches("^[A-Z][a-z]{2} [ 0-9]\d \d{4}", Cell("lvBasics", 1, 1))
        Assert.Equal("100", Cell("lvBasics", 2, 1))
        Assert.Equal({"Up", "ActiveHigh", "Disabled", "1", "Normal", "1000", "Up"}, FirstChannelSettings())
        Assert.Equal("Quadrant", Cell("lvMode", 5, 1))
        Assert.Equal("Quadrant", Cell("lvReadings", 5, 1))
        Assert.Equal("77", Cell("lvFreq", 6, 2))
    End Sub

    <Fact>
    Public Sub P2_ChoosingASlotShowsItsFirmwareAndNumberOnEveryTab()
        ' The firmware cell is blanked first, so the "100" checked next must come from choosing
        ' the slot.
        Find(Of ListView)("lvBasics").Items(2).SubItems(1).Text = ""
        ' Index 2 is slot 3, which is the number every tab's label then shows.
        Choose("cbbSlot", 2)
        Assert.Equal("100", Cell("lvBasics", 2, 1))
        For Each label As String In {"lbMode", "lbLPF", "lbFreq", "lbReadings", "lbDI"}
            Assert.Equal("3", Find(Of Label)(label).Text)
        Next

        Click("button1")
        Choose("cbbOpMode", OperationMode.Frequency)
        Click("button4")
        Dim onSlot3, onSlot1 As OperationMode
        i8084W.ReadOperationMode(3, 0, onSlot3)
        i8084W.ReadOperationMode(1, 0, onSlot1)
        ' Only slot 3's channel 0 changes; slot 1 keeps Up.
        Assert.Equal({OperationMode.Frequency, OperationMode.Up}, {onSlot3, onSlot1})

        ' Back on slot 1, its own modes are shown and choose how its channels are read.
        UseSignals("1 0 9 0 0", "3 0 0 40 0")
        Choose("cbbSlot", 0)
        ' Slot 1's channel 0 is Up, so its count of 9 is shown, and slot 3's frequency line does
        ' not affect slot 1.
        Click("button9")
        Assert.Equal({"Up", "9"}, {Cell("lvMode", 0, 1), Cell("lvReadings", 0, 2)})
    End Sub

    <Fact>
    Public Sub P3_EverySetButtonWaitsForInitialize()
        ' These are the operation mode, active state, filter status, filter width, frequency mode
        ' and timeout buttons. Each one shows the same error before button1 initializes, and the
        ' table stays unchanged.
        For Each button As String In {"button4", "button6", "button8", "button7", "button5", "button2"}
            Assert.Equal(NotInitialized, ClickForMessage(button))
        Next
        Assert.Equal("Up", Cell("lvMode", 0, 1))

        Click("button1")
        Choose("cbbOpMode", OperationMode.UpDown)
        ' Nothing means no box appeared.
        Assert.Null(ClickForMessage("button4"))
        Assert.Equal("UpDown", Cell("lvMode", 0, 1))
    End Sub

    <Fact>
    Public Sub P4_RecoverDefaultSettingBringsTheDefaultsBackIntoEveryTable()
        Click("button1")
        Choose("cbbOpMode", OperationMode.Frequency)
        Click("button4")
        Choose("cbbActiveState", ActiveState.ActiveLow)
        Click("button6")
        Choose("cbbLPFStatus", LPFStatus.Enabled)
        Click("button8")
        Type("tbLPFWidth", "500")
        Click("button7")
        Choose("cbbFreqMode", FrequencyMode.HighSpeed)
        Click("button5")
        Type("tbFreqTimeout", "20")
        Click("button2")
        Assert.Equal({"Frequency", "ActiveLow", "Enabled", "500", "HighSpeed", "20", "Frequency"}, FirstChannelSettings())

        ' Recovering the defaults refills every table, not just the tab with the button.
        Click("button13")
        Assert.Equal({"Up", "ActiveHigh", "Disabled", "1", "Normal", "1000", "Up"}, FirstChannelSettings())
    End Sub

    <Fact>
    Public Sub P5_OperationModeIsReadBackIntoModeAndReadings()
        Click("button1")
        Choose("cbbChannel", 2)
        Choose("cbbOpMode", OperationMode.Quadrant)
        Click("button4")
        Assert.Equal("Quadrant", Cell("lvMode", 2, 1))
        Assert.Equal("Quadrant", Cell("lvReadings", 2, 1))
        ' Only the chosen channel's row changes.
        Assert.Equal("Up", Cell("lvMode", 0, 1))
    End Sub

    <Fact>
    Public Sub P6_ActiveStateIsReadBack()
        Click("button1")
        Choose("cbbChannel", 3)
        Choose("cbbActiveState", ActiveState.ActiveLow)
        Click("button6")
        Assert.Equal("ActiveLow", Cell("lvMode", 3, 2))
        Dim state As ActiveState
        i8084W.ReadActiveState(1, 3, state)
        Assert.Equal(ActiveState.ActiveLow, state)
    End Sub

    <Fact>
    Public Sub P7_TheFourChannelBoxesFollowOneAnother()
        Dim boxes() As String = {"cbbChannel", "cbbChannel_LPF", "cbbChannel_Freq", "cbbChannel_Readings"}
        For i As Integer = 0 To boxes.Length - 1
            ' A pick in any one of the four boxes moves all the others to the same index; each
            ' round starts from a different box.
            Choose(boxes(i), i + 4)
            For Each box As String In boxes
                Assert.Equal(i + 4, Find(Of ComboBox)(box).SelectedIndex)
            Next
        Next
    End Sub

    <Fact>
    Public Sub P8_LowPassFilterStatusIsReadBack()
        Click("button1")
        Choose("cbbChannel_LPF", 1)
        Choose("cbbLPFStatus", LPFStatus.Enabled)
        Click("button8")
        Assert.Equal("Enabled", Cell("lvLPF", 1, 1))
        Assert.Equal("Disabled", Cell("lvLPF", 0, 1))
    End Sub

    <Fact>
    Public Sub P9_LowPassFilterWidthIsReadBack()
        Click("button1")
        Choose("cbbChannel_LPF", 6)
        Type("tbLPFWidth", "32767")
        Click("button7")
        Assert.Equal("32767", Cell("lvLPF", 6, 2))
    End Sub

    <Fact>
    Public Sub P10_FrequencyModeIsReadBack()
        Click("button1")
        Choose("cbbChannel_Freq", 7)
        Choose("cbbFreqMode", FrequencyMode.HighSpeed)
        Click("button5")
        Assert.Equal("HighSpeed", Cell("lvFreq", 7, 1))
    End Sub

    <Fact>
    Public Sub P11_FrequencyTimeoutIsReadBack()
        Click("button1")
        Choose("cbbChannel_Freq", 5)
        Type("tbFreqTimeout", "65535")
        Click("button2")
        Assert.Equal("65535", Cell("lvFreq", 5, 2))
    End Sub

    <Fact>
    Public Sub P12_ReadingsFollowEachChannelsMode()
        ' Each channel's mode decides the reading. Channel 0 in Up shows 4,000,000,000, which fits
        ' UInteger. Channel 3 in Quadrant has -3,000,000,000, below Integer.MinValue, so it shows
        ' Overflow. Channel 4 is frequency in Normal mode and shows 123.6 as the whole number 124.
        ' Channel 5 in HighSpeed keeps 56.25. Channel 6 in Up has 5,000,000,000, above the
        ' UInteger maximum, so it shows Overflow.
        UseSignals("1 0 4000000000 0 0", "1 1 -5 0 0", "1 2 77 0 0", "1 3 -3000000000 0 0",
                   "1 4 0 123.6 0", "1 5 0 56.25 0", "1 6 5000000000 0 0", "1 7 12 0 0")
        Click("button1")
        Dim modes() As OperationMode = {OperationMode.Up, OperationMode.UpDown, OperationMode.DirectionPulse, OperationMode.Quadrant,
                                        OperationMode.Frequency, OperationMode.Frequency, OperationMode.Up, OperationMode.Quadrant}
        For channel As Integer = 0 To 7
            Choose("cbbChannel", channel)
            Choose("cbbOpMode", modes(channel))
            Click("button4")
        Next
        Choose("cbbChannel_Freq", 5)
        Choose("cbbFreqMode", FrequencyMode.HighSpeed)
        Click("button5")

        Click("button9")
        Assert.Equal({"4000000000", "-5", "77", "Overflow", "124", "56.25", "Overflow", "12"}, Column("lvReadings", 2))
    End Sub

    <Fact>
    Public Sub P13_ClearStartsThatChannelsCountAgainFromZero()
        UseSignals("1 0 100 0 0", "1 1 50 0 0")
        Choose("cbbChannel_Readings", 1)
        ' Only channel 1 is cleared at 50, so it then shows 58 - 50 = 8, while channel 0 shows its
        ' full 130.
        Click("button3")
        UseSignals("1 0 130 0 0", "1 1 58 0 0")
        Click("button9")
        Assert.Equal({"130", "8"}, {Cell("lvReadings", 0, 2), Cell("lvReadings", 1, 2)})
    End Sub

    <Fact>
    Public Sub P14_ClearAllStartsEveryCountOfTheSlotAgainFromZero()
        UseSignals("1 0 100 0 0", "1 7 50 0 0", "2 0 9 0 0")
        ' Clear-all acts on slot 1 only: channel 0 shows 130 - 100 = 30 and channel 7 shows 58 -
        ' 50 = 8, while slot 2 still counts 9.
        Click("button10")
        UseSignals("1 0 130 0 0", "1 7 58 0 0", "2 0 9 0 0")
        Click("button9")
        Assert.Equal({"30", "8"}, {Cell("lvReadings", 0, 2), Cell("lvReadings", 7, 2)})
        Dim count As UInteger, status As CountStatus
        i8084W.ReadCount(2, 0, count, status, OperationMode.Up)
        Assert.Equal(9UI, count)
    End Sub

    <Fact>
    Public Sub P15_ReadDIShowsOneBitAChannel()
        ' Levels are high on channels 0, 2 and 5, and ActiveLow inverts channels 1 and 5. That
        ' gives 1 on channels 0, 1 and 2 and 0 on channel 5. Rows run from channel 0 down, so the
        ' string starts with channel 0.
        UseSignals("1 0 0 0 1", "1 2 0 0 1", "1 5 0 0 1")
        i8084W.SetActiveState(1, 1, ActiveState.ActiveLow)
        i8084W.SetActiveState(1, 5, ActiveState.ActiveLow)
        Click("button11")
        Assert.Equal("11100000", String.Concat(Column("lvDI", 1)))
    End Sub

    <Fact>
    Public Sub P16_ReadFilteredDIShowsOneBitAChannel()
        ' Levels are high on channels 3 and 7, and ActiveLow turns channel 0 on, so channels 0, 3
        ' and 7 read 1. This button fills only the filtered column, which leaves column 1 empty.
        UseSignals("1 3 0 0 1", "1 7 0 0 1")
        i8084W.SetActiveState(1, 0, ActiveState.ActiveLow)
        Click("button12")
        Assert.Equal("10010001", String.Concat(Column("lvDI", 2)))
        Assert.Equal("", Cell("lvDI", 0, 1))
    End Sub

    <Fact>
    Public Sub OutOfRangeWidthAndTimeoutShowTheRangeAndLeaveTheModuleUnchanged()
        Click("button1")
        ' A width of 0 is below the range, 40000 is above 32767, and empty text is no number, so
        ' each one shows the range. The timeout 70000 is above 65535. Afterwards both the module
        ' and the tables still hold the defaults 1 and 1000.
        For Each width As String In {"0", "40000", ""}
            Type("tbLPFWidth", width)
            Assert.Equal(WidthRange, ClickForMessage("button7"))
        Next
        Type("tbFreqTimeout", "70000")
        Assert.Equal(TimeoutRange, ClickForMessage("button2"))

        Dim us As UInteger
        i8084W.ReadLowPassFilterInUs(1, 0, us)
        Assert.Equal(1UI, us)
        Assert.Equal(1000US, i8084W.ReadFrequencyTimeoutValue(1, 0))
        Assert.Equal({"1", "1000"}, {Cell("lvLPF", 0, 2), Cell("lvFreq", 0, 2)})
    End Sub

End Class
