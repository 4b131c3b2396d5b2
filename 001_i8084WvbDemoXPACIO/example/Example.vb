Imports i8084W_vbDemo.XPAC_IO

''' <summary>
''' Reads one module through the library: its versions, three channels in three modes, and its
''' digital inputs. The slot comes from the command line (1 when none is given).
''' </summary>
Module Example

    Sub Main(ByVal args() As String)
        ' Integer.Parse throws on an argument that is not a whole number, and any argument after
        ' the first is ignored.
        Dim slot As Integer = If(args.Length > 0, Integer.Parse(args(0)), 1)

        ' The slot is initialized before any version read or setting, as the tests also do first.
        i8084W.Initial(slot)
        Console.WriteLine("Library version:  " & i8084W.GetLibraryVersion())
        ' The library date comes back as a fixed 64-character string padded with NUL characters,
        ' so the padding is trimmed before printing.
        Console.WriteLine("Library date:     " & i8084W.GetLibraryDate().TrimEnd(ChrW(0)))
        Console.WriteLine("Firmware version: " & i8084W.GetFirmwareVersion(slot))

        ' Each of the three channels gets a different mode, so the loop below goes through every
        ' branch of the Select.
        i8084W.SetOperationMode(slot, 0, _i8084W.OperationMode.UpDown)
        i8084W.SetOperationMode(slot, 1, _i8084W.OperationMode.Up)
        i8084W.SetOperationMode(slot, 2, _i8084W.OperationMode.Frequency)

        For channel As Integer = 0 To 2
            Dim mode As _i8084W.OperationMode
            Dim status As _i8084W.CountStatus
            ' The mode is read back from the module rather than taken from the settings above, so
            ' the branch follows what the module holds.
            i8084W.ReadOperationMode(slot, channel, mode)

            Select Case mode
                Case _i8084W.OperationMode.Frequency
                    Dim frequency As Single
                    i8084W.ReadFrequency(slot, channel, frequency)
                    Console.WriteLine("Channel {0} ({1}): {2} Hz", channel, mode, frequency)
                Case _i8084W.OperationMode.Up
                    Dim count As UInteger
                    ' Up counts use the UInteger overload and every other count mode uses the
                    ' Integer overload; ReadCount throws when the variable type does not fit the
                    ' mode.
                    i8084W.ReadCount(slot, channel, count, status, mode)
                    Console.WriteLine("Channel {0} ({1}): count {2}, {3}", channel, mode, count, status)
                Case Else
                    Dim count As Integer
                    i8084W.ReadCount(slot, channel, count, status, mode)
                    Console.WriteLine("Channel {0} ({1}): count {2}, {3}", channel, mode, count, status)
            End Select
        Next

        Dim di As Integer
        i8084W.ReadDI(slot, di)
        ' The value is printed in base 2 and padded to 8 digits, so bit 7 is on the left; for
        ' example, di = 5 prints "00000101".
        Console.WriteLine("Digital inputs (channel 7 to 0): " & Convert.ToString(di, 2).PadLeft(8, "0"c))
    End Sub

End Module
