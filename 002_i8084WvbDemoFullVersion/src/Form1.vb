' Drives a Windows Forms screen that configures and reads one of seven slots through i8084W, one
' channel of eight at a time. The selected slot and channel live in fields that the slot combo and
' four linked channel combos keep current. Each of the six setting buttons writes one value for
' that slot and channel, then reads it back so the list views show what the device reports.
' FillAllTables re-reads every setting for all channels on load, on slot change and after defaults
' are restored, and it refreshes the cached modes that the readings button relies on. The setting
' buttons refuse to act until Initial has been pressed for the current slot.
Imports System.Runtime.InteropServices
Imports i8084W_vbDemo_FullVersion.XPAC_IO


Partial Public Class Form1
    Inherits Form

    Const SLOT_COUNT As Integer = 7
    Const CHANNEL_COUNT As Integer = 8

    ''' <summary>
    ''' One-based slot number (1 to SLOT_COUNT), so arrays indexed by slot use slot - 1.
    ''' </summary>
    Dim slot As Integer
    ''' <summary>
    ''' Zero-based channel index shared by every per-channel button, kept equal across the four
    ''' channel combos.
    ''' </summary>
    Dim channel As Integer
    ''' <summary>
    ''' Holds the last mode read for each channel of the selected slot. The read
    ''' handler uses it to choose the matching ReadCount overload.
    ''' </summary>
    Dim opModeArray(CHANNEL_COUNT - 1) As _i8084W.OperationMode
    ''' <summary>
    ''' Cached frequency mode per channel of the current slot, written by FillFrequencyMode; the
    ''' readings handler uses it to choose between the Single and UInteger ReadFrequency calls.
    ''' </summary>
    Dim freqModeArray(CHANNEL_COUNT - 1) As _i8084W.FrequencyMode
    ''' <summary>
    ''' Per-slot flag at index slot - 1. It is cleared on load and set only by the Initial button,
    ''' and it gates the six setting buttons; it is not cleared when the slot changes.
    ''' </summary>
    Dim initialized(SLOT_COUNT - 1) As Boolean
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Shared Sub Main()
        ' Runs the form through its My.Forms default instance, which becomes the application's
        ' main window.
        Application.Run(My.Forms.Form1)
    End Sub


#Region "Show Module Not Initialized"

    Private Sub MessageBoxShowModuleNotInitialized(ByVal moduleName As String, ByVal slot As Integer)
        Dim msg As String = "Be sure to initialize " & moduleName & " first before using it."

        MessageBox.Show(msg, "Error! " & moduleName & " on slot " & slot.ToString & " is not initialized!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
    End Sub
#End Region

#Region "Form1_Load"

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' If this changes the index, cbbSlot_SelectedIndexChanged runs at once and already sets
        ' slot = 1 and fills the tables; the explicit assignments below keep the result the same
        ' either way.
        cbbSlot.SelectedIndex = 0
        slot = 1

        cbbChannel.SelectedIndex = 0
        cbbChannel_LPF.SelectedIndex = 0
        cbbChannel_Freq.SelectedIndex = 0
        cbbChannel_Readings.SelectedIndex = 0
        channel = 0

        ' These combos must list their items in the same order as the enum values, because the
        ' setting buttons convert SelectedIndex straight back to the enum with CType.
        cbbOpMode.SelectedIndex = Convert.ToInt32(_i8084W.OperationMode.Up)
        cbbActiveState.SelectedIndex = Convert.ToInt32(_i8084W.ActiveState.ActiveHigh)
        cbbLPFStatus.SelectedIndex = Convert.ToInt32(_i8084W.LPFStatus.Disabled)
        cbbFreqMode.SelectedIndex = Convert.ToInt32(_i8084W.FrequencyMode.Normal)
        For i As Integer = 0 To SLOT_COUNT - 1
            initialized(i) = False
        Next

        ' The library version and date do not depend on the slot, so of these three only the
        ' firmware version is refreshed when the slot changes.
        lvBasics.Items(0).SubItems(1).Text = i8084W.GetLibraryVersion()
        lvBasics.Items(1).SubItems(1).Text = i8084W.GetLibraryDate()
        lvBasics.Items(2).SubItems(1).Text = i8084W.GetFirmwareVersion(slot)
        FillAllTables(slot)
    End Sub
#End Region

#Region "Basics"

    Private Sub cbbSlot_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbbSlot.SelectedIndexChanged
        ' Combo index 0 maps to slot 1, e.g. index 3 selects slot 4.
        slot = cbbSlot.SelectedIndex + 1
        lvBasics.Items(2).SubItems(1).Text = i8084W.GetFirmwareVersion(slot)
        lbMode.Text = slot.ToString()
        lbLPF.Text = slot.ToString()
        lbFreq.Text = slot.ToString()
        lbReadings.Text = slot.ToString()
        lbDI.Text = slot.ToString()
        ' Reloading every table also refreshes opModeArray and freqModeArray, so readings are then
        ' interpreted with the new slot's modes.
        FillAllTables(slot)
    End Sub

    Private Sub button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button1.Click
        i8084W.Initial(slot)
        ' Marks only the current slot as ready; other slots stay blocked until they are
        ' initialized themselves.
        initialized(slot - 1) = True
    End Sub

    Private Sub button13_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button13.Click
        i8084W.RecoverDefaultSetting(slot)
        ' Re-reading after the reset keeps the displayed settings and the cached modes in step
        ' with the device.
        FillAllTables(slot)
    End Sub

#End Region

#Region "Operation Mode"

    ''' <summary>
    ''' The loop variable shadows the channel field, so filling all eight rows leaves the user's
    ''' selected channel unchanged.
    ''' </summary>
    Private Sub FillAllTables(ByVal slot As Integer)
        For channel As Integer = 0 To CHANNEL_COUNT - 1
            FillOperationMode(slot, channel)
            FillActiveState(slot, channel)
            FillLowPassFilterStatus(slot, channel)
            FillLowPassFilterWidth(slot, channel)
            FillFrequencyMode(slot, channel)
            FillFrequencyTimeout(slot, channel)
        Next
    End Sub
    Private Sub cbbChannel_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbbChannel.SelectedIndexChanged
        channel = cbbChannel.SelectedIndex
        ' Assigning the other combos raises their handlers, which write the same index back; the
        ' cycle stops because a ComboBox does not raise SelectedIndexChanged when the index
        ' already has that value.
        cbbChannel_LPF.SelectedIndex = channel
        cbbChannel_Freq.SelectedIndex = channel
        cbbChannel_Readings.SelectedIndex = channel
    End Sub

    Private Sub button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button4.Click
        If initialized(slot - 1) Then
            Dim op As _i8084W.OperationMode = CType(cbbOpMode.SelectedIndex, _i8084W.OperationMode)
            i8084W.SetOperationMode(slot, channel, op)
            ' Reading the mode back also updates opModeArray(channel), so the next count read uses
            ' the matching ReadCount variant.
            FillOperationMode(slot, channel)
        Else
            MessageBoxShowModuleNotInitialized("I-8084W", slot)
        End If
    End Sub

    Private Sub button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button6.Click
        If initialized(slot - 1) Then
            Dim activeState As _i8084W.ActiveState = CType(cbbActiveState.SelectedIndex, _i8084W.ActiveState)
            i8084W.SetActiveState(slot, channel, activeState)
            FillActiveState(slot, channel)
        Else
            MessageBoxShowModuleNotInitialized("I-8084W", slot)
        End If
    End Sub

    Private Sub FillOperationMode(ByVal slot As Integer, ByVal channel As Integer)
        ' This initial value is what gets shown and cached if the read leaves the variable
        ' unchanged.
        Dim opMode As _i8084W.OperationMode = _i8084W.OperationMode.Up
        i8084W.ReadOperationMode(slot, channel, opMode)
        lvMode.Items(channel).SubItems(1).Text = opMode.ToString()
        ' The readings table shows the mode too, since that mode decides how the count column is
        ' read and formatted.
        lvReadings.Items(channel).SubItems(1).Text = opMode.ToString()
        opModeArray(channel) = opMode
    End Sub

    Private Sub FillActiveState(ByVal slot As Integer, ByVal channel As Integer)
        Dim activeState As _i8084W.ActiveState = _i8084W.ActiveState.ActiveHigh
        i8084W.ReadActiveState(slot, channel, activeState)
        lvMode.Items(channel).SubItems(2).Text = activeState.ToString()
    End Sub

#End Region

#Region "Low Pass Filter"

    Private Sub cbbChannel_LPF_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbbChannel_LPF.SelectedIndexChanged
        channel = cbbChannel_LPF.SelectedIndex
        cbbChannel.SelectedIndex = channel
        cbbChannel_Freq.SelectedIndex = channel
        cbbChannel_Readings.SelectedIndex = channel
    End Sub

    Private Sub button8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button8.Click
        If initialized(slot - 1) Then
            Dim lpfStatus As _i8084W.LPFStatus = CType(cbbLPFStatus.SelectedIndex, _i8084W.LPFStatus)
            i8084W.SetLowPassFilterStatus(slot, channel, lpfStatus)
            FillLowPassFilterStatus(slot, channel)
        Else
            MessageBoxShowModuleNotInitialized("I-8084W", slot)
        End If
    End Sub

    Private Sub button7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button7.Click
        If initialized(slot - 1) Then
            Try
                ' UInteger.Parse throws on text, negative numbers or values above
                ' UInteger.MaxValue; the catch below turns any of these into the same range
                ' message.
                Dim width As UInteger = UInteger.Parse(tbLPFWidth.Text)

                ' A value that parses but falls outside the range, such as 0 or 40000, is rejected
                ' by throwing into the same catch, so every bad input gets one message.
                If width < 1 OrElse width > 32767 Then
                    Throw New Exception("Please input LPF Width in the rage: 1 ~ 32767")
                End If

                i8084W.SetLowPassFilterInUs(slot, channel, width)
                FillLowPassFilterWidth(slot, channel)
            Catch ex As Exception
                MessageBox.Show("Please input LPF Width in the rage: 1 ~ 32767", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try
        Else
            MessageBoxShowModuleNotInitialized("I-8084W", slot)
        End If
    End Sub

    Private Sub FillLowPassFilterStatus(ByVal slot As Integer, ByVal channel As Integer)
        Dim lpfStatus As _i8084W.LPFStatus = _i8084W.LPFStatus.Disabled
        i8084W.ReadLowPassFilterStatus(slot, channel, lpfStatus)
        lvLPF.Items(channel).SubItems(1).Text = lpfStatus.ToString()
    End Sub

    Private Sub FillLowPassFilterWidth(ByVal slot As Integer, ByVal channel As Integer)
        Dim width As UInteger = 0
        i8084W.ReadLowPassFilterInUs(slot, channel, width)
        lvLPF.Items(channel).SubItems(2).Text = width.ToString()
    End Sub

#End Region

#Region "Frequency"

    Private Sub cbbChannel_Freq_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbbChannel_Freq.SelectedIndexChanged
        channel = cbbChannel_Freq.SelectedIndex
        cbbChannel.SelectedIndex = channel
        cbbChannel_LPF.SelectedIndex = channel
        cbbChannel_Readings.SelectedIndex = channel
    End Sub

    Private Sub button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button5.Click
        If initialized(slot - 1) Then

            Dim freqMode As _i8084W.FrequencyMode = CType(cbbFreqMode.SelectedIndex, _i8084W.FrequencyMode)
            i8084W.SetFrequencyMode(slot, channel, freqMode)
            FillFrequencyMode(slot, channel)
        Else
            MessageBoxShowModuleNotInitialized("I-8084W", slot)
        End If
    End Sub

    Private Sub button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button2.Click
        If initialized(slot - 1) Then
            Try
                ' UShort.Parse already limits the value to 0..65535; input such as 70000 or -1
                ' throws and is reported by the catch, so no separate range check is needed.
                Dim timeout As UShort = UShort.Parse(tbFreqTimeout.Text)
                i8084W.SetFrequencyTimeoutValue(slot, channel, timeout)
                FillFrequencyTimeout(slot, channel)
            Catch ex As Exception
                MessageBox.Show("Please input Frequency Timeout Value in the rage: 0 ~ 65535", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try
        Else
            MessageBoxShowModuleNotInitialized("I-8084W", slot)
        End If
    End Sub

    Private Sub FillFrequencyMode(ByVal slot As Integer, ByVal channel As Integer)
        Dim freqMode As _i8084W.FrequencyMode = _i8084W.FrequencyMode.Normal
        i8084W.ReadFrequencyMode(slot, channel, freqMode)
        lvFreq.Items(channel).SubItems(1).Text = freqMode.ToString()
        freqModeArray(channel) = freqMode
    End Sub

    Private Sub FillFrequencyTimeout(ByVal slot As Integer, ByVal channel As Integer)
        Dim timeout As UShort = i8084W.ReadFrequencyTimeoutValue(slot, channel)
        lvFreq.Items(channel).SubItems(2).Text = timeout.ToString()
    End Sub

#End Region

#Region "Counts"

    Private Sub cbbChannel_Readings_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbbChannel_Readings.SelectedIndexChanged
        channel = cbbChannel_Readings.SelectedIndex
        cbbChannel.SelectedIndex = channel
        cbbChannel_LPF.SelectedIndex = channel
        cbbChannel_Freq.SelectedIndex = channel
    End Sub


    ''' <summary>
    ''' Reads every channel of the current slot, not just the selected one, and relies on the modes
    ''' cached by the last fill rather than querying the mode again.
    ''' </summary>
    Private Sub button9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button9.Click
        For c As Integer = 0 To CHANNEL_COUNT - 1
            Dim count As Integer = 0
            Dim count_U As UInteger = 0
            Dim freq As Single = 0.0F
            Dim freq_U As UInteger = 0
            Dim countStatus As _i8084W.CountStatus = _i8084W.CountStatus.Normal

            ' Modes not listed here leave that channel's readings cell unchanged.
            Select Case opModeArray(c)
                Case _i8084W.OperationMode.DirectionPulse, _i8084W.OperationMode.UpDown, _i8084W.OperationMode.Quadrant
                    ' The three bidirectional modes read into a signed Integer, so a count can be
                    ' negative.
                    i8084W.ReadCount(slot, c, count, countStatus, opModeArray(c))

                    ' On overflow the cell shows the status name in place of the number.
                    If countStatus = _i8084W.CountStatus.Overflow Then
                        lvReadings.Items(c).SubItems(2).Text = _i8084W.CountStatus.Overflow.ToString()
                    Else
                        lvReadings.Items(c).SubItems(2).Text = count.ToString()
                    End If
                Case _i8084W.OperationMode.Up
                    ' Up mode counts only upward, so it reads into an unsigned UInteger.
                    i8084W.ReadCount(slot, c, count_U, countStatus, opModeArray(c))

                    If countStatus = _i8084W.CountStatus.Overflow Then
                        lvReadings.Items(c).SubItems(2).Text = _i8084W.CountStatus.Overflow.ToString()
                    Else
                        lvReadings.Items(c).SubItems(2).Text = count_U.ToString()
                    End If
                Case _i8084W.OperationMode.Frequency
                    ' HighSpeed frequency mode is read as a Single with a fractional part; any
                    ' other frequency mode is read as a whole UInteger.
                    If freqModeArray(c) = _i8084W.FrequencyMode.HighSpeed Then
                        i8084W.ReadFrequency(slot, c, freq)
                        lvReadings.Items(c).SubItems(2).Text = freq.ToString()
                    Else
                        i8084W.ReadFrequency(slot, c, freq_U)
                        lvReadings.Items(c).SubItems(2).Text = freq_U.ToString()
                    End If
            End Select

        Next


    End Sub

    Private Sub button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button3.Click
        ' Clears only the selected channel; the readings table refreshes on the next press of the
        ' read button.
        i8084W.ClearCount(slot, channel)
    End Sub

    Private Sub button10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button10.Click
        ' Clears the counts of every channel on the current slot.
        i8084W.ClearAllCounts(slot)
    End Sub

#End Region

#Region "DI"

    Private Sub button11_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button11.Click
        ' ReadDI packs one bit per channel into this Integer, with bit i for channel i.
        Dim di As Integer = 0

        i8084W.ReadDI(slot, di)

        For i As Integer = 0 To CHANNEL_COUNT - 1
            ' Shift binds tighter than And, so this isolates bit i; e.g. di = &H05 gives 1 for
            ' channels 0 and 2 and 0 for the rest.
            Dim val As Integer = &H1 And di >> i

            If val = 1 Then
                lvDI.Items(i).SubItems(1).Text = val.ToString()
            Else
                lvDI.Items(i).SubItems(1).Text = val.ToString()
            End If
        Next
    End Sub

    Private Sub button12_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button12.Click
        Dim lpffilteredDI As Integer = 0

        ' Same bit layout as ReadDI, but the values go to the second column of lvDI, next to the
        ' unfiltered ones.
        i8084W.ReadLowPassFilteredDI(slot, lpffilteredDI)

        For i As Integer = 0 To CHANNEL_COUNT - 1
            Dim val As Integer = &H1 And lpffilteredDI >> i

            If val = 1 Then
                lvDI.Items(i).SubItems(2).Text = val.ToString()
            Else
                lvDI.Items(i).SubItems(2).Text = val.ToString()
            End If
        Next
    End Sub

#End Region
End Class
