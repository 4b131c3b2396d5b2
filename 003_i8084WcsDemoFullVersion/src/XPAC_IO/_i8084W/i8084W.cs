/*
 * Exposes functions of the native pac_i8084W.dll to C#, each addressed by a slot number and, for
 * per-channel settings, a channel number. Some native entry points are imported directly as public
 * externs, while the rest sit in the private nested class and are reached through static wrappers.
 * The typed wrappers turn the enums below into ints with Convert.ToInt32 on the way in and cast
 * returned ints back into them. Each enum's numeric values must therefore match what the native
 * library uses. Parallel int-based wrappers make the same native calls without that conversion,
 * and no state is kept between calls.
 */
using System;
using XPAC_IO._i8084W;

namespace XPAC_IO._i8084W
{
    /// <summary>
    /// Values go to the native channel-mode call as their integer value and come back by casting,
    /// so the numbers matter, not the names. For example, Quadrant is sent as 4. ReadCount uses
    /// this mode to choose which native count reader to call.
    /// </summary>
    public enum OperationMode
    {
        DirectionPulse = 0,
        UpDown = 1,
        Frequency = 2,
        Up = 3,
        Quadrant = 4,
    }

    /// <summary>
    /// Converted to and from the int status of the native low-pass filter calls, with 0 for
    /// Disabled and 1 for Enabled.
    /// </summary>
    public enum LPFStatus
    {
        Disabled = 0,
        Enabled = 1,
    }

    /// <summary>
    /// Passed to and read from the native frequency-mode calls as 0 or 1.
    /// </summary>
    public enum FrequencyMode
    {
        Normal = 0,
        HighSpeed = 1,
    }

    /// <summary>
    /// Built by casting the overflow value that the native count readers return, so 1 becomes
    /// Overflow and 0 becomes Normal.
    /// </summary>
    public enum CountStatus
    {
        Normal = 0,
        Overflow = 1,
    }

    /// <summary>
    /// Stored in a channel's native XOR register. SetActiveState writes 0 for ActiveHigh and 1 for
    /// ActiveLow, and ReadActiveState casts the register value back.
    /// </summary>
    public enum ActiveState
    {
        ActiveHigh = 0,
        ActiveLow = 1,
    }
}

namespace XPAC_IO
{
    /// <summary>
    /// Every member is static, so callers use the class without creating an instance.
    /// </summary>
    public class i8084W
    {
        /// <summary>
        /// Its int result is returned to the caller unchanged. No wrapper here calls it or checks
        /// that it was called, so any call order is left to the caller.
        /// </summary>
        [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_InitDriver")]
        public static extern int Initial(int slot);

        [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_RecoverDefaultSetting")]
        public static extern void RecoverDefaultSetting(int slot);

        [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ClrCnt")]
        public static extern int ClearCount(int slot, int channel);

        [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ClrAllCnt")]
        public static extern int ClearAllCounts(int slot);

        /// <summary>
        /// Fills the frequency as an unsigned integer. The ReadFrequency overload below takes a
        /// float ref and calls a different native entry point.
        /// </summary>
        [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ReadFreq")]
        public static extern int ReadFrequency(int slot, int channel, ref uint frequency);

        /// <summary>
        /// The timeout is a ushort, so it ranges from 0 to 65535.
        /// </summary>
        [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ReadFreqTimeoutValue")]
        public static extern ushort ReadFrequencyTimeoutValue(int slot, int channel);

        [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_SetFreqTimeoutValue")]
        public static extern void SetFrequencyTimeoutValue(int slot, int channel, ushort timeoutValue);

        [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ReadLowPassFilterUs")]
        public static extern int ReadLowPassFilterInUs(int slot, int channel, ref uint us);

        /// <summary>
        /// The width is passed as a uint, so negative values cannot be expressed. The int result
        /// comes straight from the native call.
        /// </summary>
        [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_SetLowPassFilterUs")]
        public static extern int SetLowPassFilterInUs(int slot, int channel, uint us);

        public static string GetFirmwareVersion(int slot)
        {
            // The native call fills version through the ref argument, and its own return value is
            // not used.
            short version = 0;
            LANNOTRA_i8084W._GetFirmwareVersion(slot, ref version);
            // Formats the value as uppercase hexadecimal with no prefix or padding. For example,
            // 0x0210 (528) becomes "210".
            return version.ToString("X");
        }

        public static string GetLibraryVersion()
        {
            // The int is formatted as uppercase hex, so 0x1A3 becomes "1A3". A negative value
            // shows its two's-complement form, such as "FFFFFFFF" for -1.
            return LANNOTRA_i8084W._GetLibVersion().ToString("X");
        }

        public static string GetLibraryDate()
        {
            // A fixed 64-byte buffer is handed to the native call, which writes its text into it.
            // The array is pinned during the call, so those writes are visible here.
            byte[] fileDate = new byte[64];
            LANNOTRA_i8084W._GetLibDate(fileDate);
            System.Text.Encoding enc = System.Text.Encoding.ASCII;
            // For ASCII, GetCharCount equals the byte count, so the result always has 64
            // characters. Bytes after the text come through as NUL characters, and any byte above
            // 127 becomes '?'.
            Char[] charRemoveUnicode = new Char[enc.GetCharCount(fileDate, 0, fileDate.Length)];
            enc.GetChars(fileDate, 0, fileDate.Length, charRemoveUnicode, 0);

            return new string(charRemoveUnicode);
        }

        public static int SetOperationMode(int slot, int channel, OperationMode opMode)
        {
            // Convert.ToInt32 yields the enum's numeric value. For example, UpDown becomes 1,
            // which is what the native call receives.
            return LANNOTRA_i8084W._SetChannelMode(slot, channel, Convert.ToInt32(opMode));
        }

        public static int ReadOperationMode(int slot, int channel, ref OperationMode opMode)
        {
            // The mode is read into a local int first, because the import expects ref int and a
            // ref enum cannot be passed there.
            int mode = 0;
            int returnValue = LANNOTRA_i8084W._ReadChannelMode(slot, channel, ref mode);
            // The cast is unchecked, so a value outside 0 to 4 still becomes an OperationMode with
            // no named member.
            opMode = (OperationMode)mode;
            return returnValue;
        }

        /// <summary>
        /// Reads a signed count by choosing the native reader that matches opMode. opMode only
        /// selects the reader; the channel's actual mode is not read here, so the caller must pass
        /// the mode the channel was set to.
        /// </summary>
        public static int ReadCount(int slot, int channel, ref int count, ref CountStatus countStatus, OperationMode opMode)
        {
            int returnValue;
            // The overflow flag comes back as an int and is cast to CountStatus only after a
            // native reader has run.
            int cntStatus = 0;

            switch (opMode)
            {
                case OperationMode.DirectionPulse:
                    returnValue = LANNOTRA_i8084W._ReadCountPulseDirection(slot, channel, ref count, ref cntStatus);
                    break;
                case OperationMode.UpDown:
                    returnValue = LANNOTRA_i8084W._ReadCountUpDown(slot, channel, ref count, ref cntStatus);
                    break;
                case OperationMode.Quadrant:
                    returnValue = LANNOTRA_i8084W._ReadCountABPhase(slot, channel, ref count, ref cntStatus);
                    break;
                // Frequency has no count reader, so this throws with a pointer to ReadFrequency.
                // count and countStatus are left unchanged.
                case OperationMode.Frequency:
                    throw new Exception("Use ReadFrequency() Instead!");
                // Up lands here because its count is unsigned and is read by the uint overload
                // below. Undefined enum values land here too.
                default:
                    throw new Exception("Use another overload function!");
            }

            countStatus = (CountStatus)cntStatus;
            return returnValue;
        }

        /// <summary>
        /// Unsigned counterpart, used only for OperationMode.Up. Every other mode throws before any
        /// native call, and Frequency gets a message pointing to ReadFrequency.
        /// </summary>
        public static int ReadCount(int slot, int channel, ref uint count, ref CountStatus countStatus, OperationMode opMode)
        {
            if (OperationMode.Up == opMode)
            {
                uint cntStatus = 0;
                int returnValue = LANNOTRA_i8084W._ReadCountUp(slot, channel, ref count, ref cntStatus);

                // The uint overflow flag is cast to CountStatus, so 1 maps to Overflow and 0 to
                // Normal.
                countStatus = (CountStatus)cntStatus;
                return returnValue;
            }
            else if (OperationMode.Frequency == opMode)
            {
                throw new Exception("Use ReadFrequency() Instead!");
            }
            else
            {
                throw new Exception("Use another overload function!");
            }
        }

        /// <summary>
        /// Float overload of ReadFrequency. It calls the float native reader, whereas the extern
        /// ReadFrequency above fills a uint.
        /// </summary>
        public static int ReadFrequency(int slot, int channel, ref float frequency)
        {
            return LANNOTRA_i8084W._ReadFrequencyInFloat(slot, channel, ref frequency);
        }
        
        /// <summary>
        /// The native call returns nothing, so there is no result code to pass on. freqMode
        /// receives whatever int the call leaves in mode, starting from 0 (Normal).
        /// </summary>
        public static void ReadFrequencyMode(int slot, int channel, ref FrequencyMode freqMode)
        {
            int mode = 0;
            LANNOTRA_i8084W._ReadFrequencyMode(slot, channel, ref mode);
            freqMode = (FrequencyMode)mode;
        }

        public static void SetFrequencyMode(int slot, int channel, FrequencyMode freqMode)
        {
            LANNOTRA_i8084W._SetFrequencyMode(slot, channel, Convert.ToInt32(freqMode));
        }

        public static int ReadLowPassFilterStatus(int slot, int channel, ref LPFStatus status)
        {
            int result = 0;
            int returnValue = LANNOTRA_i8084W._ReadLowPassFilterStatus(slot, channel, ref result);
            status = (LPFStatus)result;
            return returnValue;
        }

        public static int SetLowPassFilterStatus(int slot, int channel, LPFStatus status)
        {
            return LANNOTRA_i8084W._SetLowPassFilterStatus(slot, channel, Convert.ToInt32(status));
        }

        /// <summary>
        /// The channel's XOR register value is cast to ActiveState, so 0 gives ActiveHigh and 1
        /// gives ActiveLow.
        /// </summary>
        public static int ReadActiveState(int slot, int channel, ref ActiveState state)
        {
            int result = 0;
            int returnValue = LANNOTRA_i8084W._ReadXorRegister(slot, channel, ref result);
            state = (ActiveState)result;
            return returnValue;
        }

        /// <summary>
        /// Writes 0 or 1 to the channel's XOR register through the same native call as
        /// SetXorRegister.
        /// </summary>
        public static int SetActiveState(int slot, int channel, ActiveState state)
        {
            return LANNOTRA_i8084W._SetXorRegister(slot, channel, Convert.ToInt32(state));
        }

        /// <summary>
        /// Reads the input state of the whole slot into one int, with no channel argument. It uses
        /// the same native call as ReadDIXor.
        /// </summary>
        public static int ReadDI(int slot, ref int digitalInput)
        {
            return LANNOTRA_i8084W._ReadDIXor(slot, ref digitalInput);
        }

        /// <summary>
        /// Same as ReadDI but through the low-pass-filtered native reader, which is also the call
        /// ReadDIXorLPF makes.
        /// </summary>
        public static int ReadLowPassFilteredDI(int slot, ref int digitalInput)
        {
            return LANNOTRA_i8084W._ReadDIXorLPF(slot, ref digitalInput);
        }

        /// <summary>
        /// From here down, int-based wrappers repeat the typed methods above without enum
        /// conversion. Callers pass raw values, such as 4 for what OperationMode names Quadrant,
        /// and no range check is made.
        /// </summary>
        public static int SetChannelMode(int slot, int channel, int mode)
        {
            return LANNOTRA_i8084W._SetChannelMode(slot, channel, mode);
        }

        public static int ReadChannelMode(int slot, int channel, ref int mode)
        {
            return LANNOTRA_i8084W._ReadChannelMode(slot, channel, ref mode);
        }

        /// <summary>
        /// Unlike ReadCount, these readers do not dispatch on a mode, so the caller picks the one
        /// that matches the channel's configuration.
        /// </summary>
        public static int ReadCountABPhase(int slot, int channel, ref int Cnt32U, ref int overflow)
        {
            return LANNOTRA_i8084W._ReadCountABPhase(slot, channel, ref Cnt32U, ref overflow);
        }

        public static int ReadCountPulseDirection(int slot, int channel, ref int Cnt32U, ref int overflow)
        {
            return LANNOTRA_i8084W._ReadCountPulseDirection(slot, channel, ref Cnt32U, ref overflow);
        }

        public static int ReadCountUpDown(int slot, int channel, ref int Cnt32U, ref int overflow)
        {
            return LANNOTRA_i8084W._ReadCountUpDown(slot, channel, ref Cnt32U, ref overflow);
        }

        /// <summary>
        /// Only the up-count reader uses uint for both the count and the overflow flag.
        /// </summary>
        public static int ReadCountUp(int slot, int channel, ref uint Cnt32U, ref uint overflow)
        {
            return LANNOTRA_i8084W._ReadCountUp(slot, channel, ref Cnt32U, ref overflow);
        }

        public static int ReadFrequencyInFloat(int slot, int channel, ref float frequency)
        {
            return LANNOTRA_i8084W._ReadFrequencyInFloat(slot, channel, ref frequency);
        }

        /// <summary>
        /// There is no return value, so mode is the only output.
        /// </summary>
        public static void ReadFrequencyMode(int slot, int channel, ref int mode)
        {
            LANNOTRA_i8084W._ReadFrequencyMode(slot, channel, ref mode);
        }

        public static void SetFrequencyMode(int slot, int channel, int mode)
        {
            LANNOTRA_i8084W._SetFrequencyMode(slot, channel, mode);
        }

        public static int ReadLowPassFilterStatus(int slot, int channel, ref int status)
        {
            return LANNOTRA_i8084W._ReadLowPassFilterStatus(slot, channel, ref status);
        }

        public static int SetLowPassFilterStatus(int slot, int channel, int status)
        {
            return LANNOTRA_i8084W._SetLowPassFilterStatus(slot, channel, status);
        }

        public static int ReadXorRegister(int slot, int channel, ref int xorRegister)
        {
            return LANNOTRA_i8084W._ReadXorRegister(slot, channel, ref xorRegister);
        }

        public static int SetXorRegister(int slot, int channel, int xorRegister)
        {
            return LANNOTRA_i8084W._SetXorRegister(slot, channel, xorRegister);
        }

        public static int ReadDIXor(int slot, ref int digitalInput)
        {
            return LANNOTRA_i8084W._ReadDIXor(slot, ref digitalInput);
        }

        public static int ReadDIXorLPF(int slot, ref int digitalInput)
        {
            return LANNOTRA_i8084W._ReadDIXorLPF(slot, ref digitalInput);
        }

        /// <summary>
        /// Holds the remaining native imports, which only i8084W's own wrappers can reach. Each
        /// EntryPoint string must match an export name of the DLL, while the C# method names are
        /// free.
        /// </summary>
        private class LANNOTRA_i8084W
        {
            /// <summary>
            /// Returns a short besides writing firmwareVersion, but GetFirmwareVersion uses only
            /// the ref value.
            /// </summary>
            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_GetFirmwareVersion")]
            public static extern short _GetFirmwareVersion(int slot, ref short firmwareVersion);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_GetLibVersion")]
            public static extern int _GetLibVersion();

            /// <summary>
            /// The byte[] is marshalled as a pointer to its first element and no length is passed.
            /// The 64-byte buffer size is set only in GetLibraryDate.
            /// </summary>
            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_GetLibDate")]
            public static extern void _GetLibDate(byte[] libdate);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_SetChannelMode")]
            public static extern int _SetChannelMode(int slot, int channel, int mode);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ReadChannelMode")]
            public static extern int _ReadChannelMode(int slot, int channel, ref int mode);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ReadCntABPhase")]
            public static extern int _ReadCountABPhase(int slot, int channel, ref int Cnt32U, ref int overflow);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ReadCntPulseDir")]
            public static extern int _ReadCountPulseDirection(int slot, int channel, ref int Cnt32U, ref int overflow);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ReadCntUpDown")]
            public static extern int _ReadCountUpDown(int slot, int channel, ref int Cnt32U, ref int overflow);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ReadCntUp")]
            public static extern int _ReadCountUp(int slot, int channel, ref uint Cnt32U, ref uint overflow);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ReadFreqInFloat")]
            public static extern int _ReadFrequencyInFloat(int slot, int channel, ref float frequency);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ReadFreqMode")]
            public static extern void _ReadFrequencyMode(int slot, int channel, ref int mode);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_SetFreqMode")]
            public static extern void _SetFrequencyMode(int slot, int channel, int mode);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ReadLowPassFilterStatus")]
            public static extern int _ReadLowPassFilterStatus(int slot, int channel, ref int status);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_SetLowPassFilterStatus")]
            public static extern int _SetLowPassFilterStatus(int slot, int channel, int status);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ReadXorRegister")]
            public static extern int _ReadXorRegister(int slot, int channel, ref int xorRegister);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_SetXorRegister")]
            public static extern int _SetXorRegister(int slot, int channel, int xorRegister);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ReadDIXor")]
            public static extern int _ReadDIXor(int slot, ref int digitalInput);

            [System.Runtime.InteropServices.DllImport("pac_i8084W.dll", EntryPoint = "pac_i8084W_ReadDIXorLPF")]
            public static extern int _ReadDIXorLPF(int slot, ref int digitalInput);
        }
    }
}
