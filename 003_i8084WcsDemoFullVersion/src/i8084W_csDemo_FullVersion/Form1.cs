/*
 * A tabbed Windows Forms panel drives an I-8084W counter/frequency module through the static
 * XPAC_IO.i8084W calls. The fields slot (1-based) and channel (0-based) are the shared selection
 * that every handler reads, and the channel is mirrored across four channel combo boxes. Setter
 * buttons run only after the Initialize button has been pressed for the current slot, and each one
 * reads the value back so the table shows what the module reports. The Fill* readers also keep
 * per-channel mode caches. The Read Count/Frequency button relies on those caches to pick which
 * read overload to call, so the caches must be filled before it is used.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace i8084W_csDemo_FullVersion
{
    public class Form1 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Slots are numbered 1 to 7, matching the seven cbbSlot entries, and slot n is stored at
        /// initialized[n - 1].
        /// </summary>
        private const System.Int32 SLOT_COUNT = 7;
        /// <summary>
        /// Each channel ListView is built with exactly eight rows, so loops bounded by this
        /// constant can index Items[channel] and the DI bit positions 0 to 7 directly.
        /// </summary>
        private const System.Int32 CHANNEL_COUNT = 8;

        /// <summary>
        /// Holds cbbSlot.SelectedIndex + 1, so list index 0 means slot 1.
        /// </summary>
        private System.Int32 slot;
        /// <summary>
        /// Shared by all four channel combo boxes and used by every per-channel setter and by the
        /// single-channel clear.
        /// </summary>
        private System.Int32 channel;

        /// <summary>
        /// Holds the operation mode last read back for each channel by FillOperationMode. It is not
        /// keyed by slot, so after a slot change it is valid only because FillAllTables refills it.
        /// </summary>
        private XPAC_IO._i8084W.OperationMode[] opModeArray = new XPAC_IO._i8084W.OperationMode[CHANNEL_COUNT];
        /// <summary>
        /// Holds the frequency mode last read back for each channel. The Readings handler uses it
        /// to choose between the float and the unsigned frequency read.
        /// </summary>
        private XPAC_IO._i8084W.FrequencyMode[] freqModeArray = new XPAC_IO._i8084W.FrequencyMode[CHANNEL_COUNT];
        /// <summary>
        /// Set only by the Initialize button and never cleared after load. A slot stays marked for
        /// the rest of the session, and switching slots keeps each slot's own flag.
        /// </summary>
        private System.Boolean[] initialized = new System.Boolean[SLOT_COUNT];

        /// <summary>
        /// Dispose releases this container only when it is non-null.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        #region "UI"
        private System.Windows.Forms.TabControl tabControl1;
        private System.Windows.Forms.TabPage tabPage1;
        private System.Windows.Forms.TabPage tabPage2;
        private System.Windows.Forms.TabPage tabPage3;

        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.ComboBox cbbSlot;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Button button1;

        private System.Windows.Forms.Label lbMode;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label lbLPF;
        private System.Windows.Forms.Label label3;

        private System.Windows.Forms.TextBox tbLPFWidth;
        private System.Windows.Forms.ListView lvBasics;
        private System.Windows.Forms.ColumnHeader columnHeader1;
        private System.Windows.Forms.ColumnHeader columnHeader2;
        private System.Windows.Forms.TabPage tabPage4;
        private System.Windows.Forms.ColumnHeader columnHeader3;
        private System.Windows.Forms.ColumnHeader columnHeader4;
        private System.Windows.Forms.ListView lvMode;
        private System.Windows.Forms.ColumnHeader ch;
        private System.Windows.Forms.ColumnHeader mode;
        private System.Windows.Forms.ColumnHeader active;
        private System.Windows.Forms.Label lbFreq;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.TabPage tabPage5;
        private System.Windows.Forms.TabPage tabPage6;
        private System.Windows.Forms.ListView lvLPF;
        private System.Windows.Forms.ColumnHeader columnHeader5;
        private System.Windows.Forms.ColumnHeader columnHeader6;
        private System.Windows.Forms.ColumnHeader columnHeader7;
        private System.Windows.Forms.ListView lvFreq;
        private System.Windows.Forms.ColumnHeader columnHeader8;
        private System.Windows.Forms.ColumnHeader columnHeader9;
        private System.Windows.Forms.ColumnHeader columnHeader10;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.ComboBox cbbChannel;

        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.ComboBox cbbOpMode;
        private System.Windows.Forms.Button button4;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.Button button6;
        private System.Windows.Forms.ComboBox cbbActiveState;

        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Button button7;
        private System.Windows.Forms.Button button8;
        private System.Windows.Forms.ComboBox cbbLPFStatus;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.ComboBox cbbChannel_LPF;

        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Button button2;
        private System.Windows.Forms.Button button5;
        private System.Windows.Forms.ComboBox cbbFreqMode;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.ComboBox cbbChannel_Freq;
        private System.Windows.Forms.TextBox tbFreqTimeout;

        private System.Windows.Forms.Button button9;
        private System.Windows.Forms.Label lbReadings;
        private System.Windows.Forms.Label label19;
        private System.Windows.Forms.ListView lvReadings;
        private System.Windows.Forms.ColumnHeader columnHeader11;
        private System.Windows.Forms.ColumnHeader columnHeader12;
        private System.Windows.Forms.ColumnHeader columnHeader13;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.ComboBox cbbChannel_Readings;
        private System.Windows.Forms.Button button10;
        private System.Windows.Forms.Button button3;

        private System.Windows.Forms.ListView lvDI;
        private System.Windows.Forms.ColumnHeader columnHeader14;
        private System.Windows.Forms.ColumnHeader columnHeader15;
        private System.Windows.Forms.ColumnHeader columnHeader16;
        private System.Windows.Forms.Label lbDI;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.Button button11;
        private System.Windows.Forms.Button button12;
        private System.Windows.Forms.Button button13;
        #endregion

        #region "Constructor"
        /// <summary>
        /// Builds the controls and wires their events. The Load handler, which selects defaults and
        /// first queries the module, runs after this.
        /// </summary>
        public Form1()
        {
            InitializeComponent();
        }
        #endregion

        #region "General function"
        /*---------------------------------------------
         *    General functions
         * --------------------------------------------*/
        private void MessageBoxShowModuleNotInitialized(System.String moduleName,
                                                        System.Int32 slot)
        {
            // Both the text and the caption include the module name and the slot. For slot 3 the
            // caption reads "Error! I-8084W on slot 3 is not initialized!".
            System.String msg = "Be sure to initialize " + moduleName + " first before using it.";

            System.Windows.Forms.MessageBox.Show(msg,
                                                 "Error! " + moduleName + " on slot " + slot.ToString() + " is not initialized!",
                                                 MessageBoxButtons.OK,
                                                 MessageBoxIcon.Warning,
                                                 MessageBoxDefaultButton.Button1);
        }
        #endregion

        #region "Control functions (Events)"
        /*---------------------------------------------
         *    Control functions (Events)
         * --------------------------------------------*/
        private void Form1_Load(object sender, System.EventArgs e)
        {
            // Basics
            cbbSlot.SelectedIndex = 0; slot = 1;

            // Mode Setting
            cbbChannel.SelectedIndex = 0;
            // Setting an index from its initial -1 raises that combo's SelectedIndexChanged
            // handler, which sets the other channel combos. Those are already at 0 or about to be,
            // so the chain settles at channel 0.
            cbbChannel_LPF.SelectedIndex = 0;
            cbbChannel_Freq.SelectedIndex = 0;
            cbbChannel_Readings.SelectedIndex = 0;
            // Set explicitly so channel is 0 even before any channel handler has run.
            channel = 0;

            // The combo index is the enum's numeric value, here and in the setter casts, so each
            // combo's item order must match its enum's values.
            cbbOpMode.SelectedIndex = System.Convert.ToInt32(XPAC_IO._i8084W.OperationMode.Up);
            cbbActiveState.SelectedIndex = System.Convert.ToInt32(XPAC_IO._i8084W.ActiveState.ActiveHigh);
            cbbLPFStatus.SelectedIndex = System.Convert.ToInt32(XPAC_IO._i8084W.LPFStatus.Disabled);
            cbbFreqMode.SelectedIndex = System.Convert.ToInt32(XPAC_IO._i8084W.FrequencyMode.Normal);

            // Marks every slot as uninitialized at load, so each slot needs the Initialize button
            // before its setters work.
            for (int i = 0; i < SLOT_COUNT; i++)	initialized[i] = false;

            //---------------------
            // Library information
            //---------------------
            lvBasics.Items[0].SubItems[1].Text = XPAC_IO.i8084W.GetLibraryVersion();
            // Rows 0 to 2 of lvBasics are the three fixed rows created in InitializeComponent. The
            // library version and date do not depend on the slot, but the firmware row is re-read
            // on every slot change.
            lvBasics.Items[1].SubItems[1].Text = XPAC_IO.i8084W.GetLibraryDate();

            // The same firmware query and table fill also run in cbbSlot's handler when its index
            // went from -1 to 0 above.
            lvBasics.Items[2].SubItems[1].Text = XPAC_IO.i8084W.GetFirmwareVersion(slot);

            // Reads all eight channels of slot 1 into the tables and fills both mode caches before
            // the Readings tab can be used.
            FillAllTables(slot);
        }

        #endregion

        #region "Events of Basics"

        /// <summary>
        /// Changing the slot relabels the tabs and re-reads the new slot's tables and mode caches.
        /// </summary>
        private void cbbSlot_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // Basics
            slot = cbbSlot.SelectedIndex + 1;

            // Only the firmware row depends on the slot, so only that row of lvBasics is
            // refreshed.
            lvBasics.Items[2].SubItems[1].Text = XPAC_IO.i8084W.GetFirmwareVersion(slot);

            // Mode Setting
            this.lbMode.Text = slot.ToString();

            // LPF Setting
            this.lbLPF.Text = slot.ToString();

            // Frequency Setting
            this.lbFreq.Text = slot.ToString();

            // Readings
            this.lbReadings.Text = slot.ToString();

            // DI
            this.lbDI.Text = slot.ToString();

            // Re-reading every channel keeps opModeArray and freqModeArray in step with the newly
            // selected slot.
            FillAllTables(slot);
        }
        private void button1_Click(object sender, System.EventArgs e)
        {
            // After this call the flag for this slot is set, which enables every setter button
            // while this slot is selected.
            XPAC_IO.i8084W.Initial(slot);

            initialized[slot - 1] = true;
        }
        /// <summary>
        /// Unlike the setters, this runs without checking the initialized flag.
        /// </summary>
        private void button13_Click(object sender, System.EventArgs e)
        {

            XPAC_IO.i8084W.RecoverDefaultSetting(slot);

            // Refreshes all tables and both caches so the display matches the restored settings.
            FillAllTables(slot);
        }
        /// <summary>
        /// Reads six settings for each channel of the given slot. As a side effect it refreshes the
        /// Operation Mode column of lvReadings and both mode caches.
        /// </summary>
        private void FillAllTables(System.Int32 slot)
        {
            // The loop variable hides the field of the same name, so the user's selected channel
            // is not changed.
            for (System.Int32 channel = 0; channel < CHANNEL_COUNT; channel++)
            {
                FillOperationMode(slot, channel);
                FillActiveState(slot, channel);

                FillLowPassFilterStatus(slot, channel);
                FillLowPassFilterWidth(slot, channel);

                FillFrequencyMode(slot, channel);
                FillFrequencyTimeout(slot, channel);
            }
        }
        #endregion

        #region "Events of Mode Setting"
        /// <summary>
        /// Each of the four channel handlers copies its index into the other three. When those
        /// controls raise their own handlers and write back the same value, the index does not
        /// change, no further event is raised, and the chain stops.
        /// </summary>
        private void cbbChannel_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            channel = this.cbbChannel.SelectedIndex;

            this.cbbChannel_LPF.SelectedIndex = channel;
            this.cbbChannel_Freq.SelectedIndex = channel;
            this.cbbChannel_Readings.SelectedIndex = channel;
        }
        private void button4_Click(object sender, System.EventArgs e)
        {
            // Every setter follows the same pattern. It writes only when the current slot is
            // marked initialized, then reads the value back from the module, and otherwise warns.
            if (initialized[slot - 1])
            {
                XPAC_IO._i8084W.OperationMode opMode;

                // The selected index is cast straight to the enum, which relies on the item order
                // noted in Form1_Load.
                opMode = ((XPAC_IO._i8084W.OperationMode)cbbOpMode.SelectedIndex);

                XPAC_IO.i8084W.SetOperationMode(slot, channel, opMode);

                // The read-back also updates opModeArray, so the next Read Count/Frequency uses
                // the new mode.
                FillOperationMode(slot, channel);
            }
            else
            {
                MessageBoxShowModuleNotInitialized("I-8084W", slot);
            }
        }
        private void button6_Click(object sender, System.EventArgs e)
        {
            if (initialized[slot - 1])
            {
                XPAC_IO._i8084W.ActiveState activeState;

                // The ActiveHigh/ActiveLow items are cast by index, like the mode combo.
                activeState = ((XPAC_IO._i8084W.ActiveState)cbbActiveState.SelectedIndex);

                XPAC_IO.i8084W.SetActiveState(slot, channel, activeState);

                FillActiveState(slot, channel);
            }
            else
            {
                MessageBoxShowModuleNotInitialized("I-8084W", slot);
            }
        }
        /// <summary>
        /// The variable starts as Up and is passed by ref, so the value shown and cached is
        /// whatever the read leaves in it. The result goes into both lvMode and lvReadings as well
        /// as the cache.
        /// </summary>
        private void FillOperationMode(System.Int32 slot, System.Int32 channel)
        {
            XPAC_IO._i8084W.OperationMode opMode = XPAC_IO._i8084W.OperationMode.Up;

            XPAC_IO.i8084W.ReadOperationMode(slot, channel, ref opMode);

            lvMode.Items[channel].SubItems[1].Text = opMode.ToString();
            lvReadings.Items[channel].SubItems[1].Text = opMode.ToString();
            opModeArray[channel] = opMode;
        }
        private void FillActiveState(System.Int32 slot, System.Int32 channel)
        {
            // The variable starts as ActiveHigh before the by-ref read and is shown in column 2 of
            // lvMode.
            XPAC_IO._i8084W.ActiveState activeState = XPAC_IO._i8084W.ActiveState.ActiveHigh;

            XPAC_IO.i8084W.ReadActiveState(slot, channel, ref activeState);

            lvMode.Items[channel].SubItems[2].Text = activeState.ToString();
        }
        #endregion

        #region "Events of LPF"
        private void cbbChannel_LPF_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            channel = this.cbbChannel_LPF.SelectedIndex;

            this.cbbChannel.SelectedIndex = channel;
            this.cbbChannel_Freq.SelectedIndex = channel;
            this.cbbChannel_Readings.SelectedIndex = channel;
        }
        private void button8_Click(object sender, System.EventArgs e)
        {
            // Uses the same initialized gate and read-back pattern as the Mode Setting buttons.
            if (initialized[slot - 1])
            {
                XPAC_IO._i8084W.LPFStatus lpfStatus;

                lpfStatus = ((XPAC_IO._i8084W.LPFStatus)cbbLPFStatus.SelectedIndex);

                XPAC_IO.i8084W.SetLowPassFilterStatus(slot, channel, lpfStatus);

                FillLowPassFilterStatus(slot, channel);
            }
            else
            {
                MessageBoxShowModuleNotInitialized("I-8084W", slot);
            }
        }
        /// <summary>
        /// The variable b first means "not initialized" and is then reused for the range test.
        /// </summary>
        private void button7_Click(object sender, System.EventArgs e)
        {
            System.UInt32 width;
            System.Boolean b;

            b = !initialized[slot - 1];

            if (b == false)
            {
                // A parse failure (empty text, non-digits, a minus sign, or a value above UInt32
                // range), the range throw, or an exception from the set or read-back call all land
                // in the single catch, which shows its own range text.
                try
                {
                    width = System.UInt32.Parse(tbLPFWidth.Text);

                    // The width accepts 1 to 32767 µs inclusive. For example, "1000" passes, while
                    // "0" and "40000" both reach the catch.
                    b = ((width >= 1) && (width <= 32767));

                    if (b == false)
                    {
                        throw new System.Exception("Please input LPF Width in the rage: 1 ~ 32767");
                    }

                    XPAC_IO.i8084W.SetLowPassFilterInUs(slot, channel, width);

                    FillLowPassFilterWidth(slot, channel);
                }
                catch
                {
                    System.Windows.Forms.MessageBox.Show("Please input LPF Width in the rage: 1 ~ 32767",
                                                         "Error!",
                                                         MessageBoxButtons.OK,
                                                         MessageBoxIcon.Warning,
                                                         MessageBoxDefaultButton.Button1);
                }
            }
            else
            {
                MessageBoxShowModuleNotInitialized("I-8084W", slot);
            }
        }
        /// <summary>
        /// The variable starts as Disabled before the by-ref read, and the result fills column 1 of
        /// lvLPF.
        /// </summary>
        private void FillLowPassFilterStatus(System.Int32 slot, System.Int32 channel)
        {
            XPAC_IO._i8084W.LPFStatus lpfStatus = XPAC_IO._i8084W.LPFStatus.Disabled;

            XPAC_IO.i8084W.ReadLowPassFilterStatus(slot, channel, ref lpfStatus);

            lvLPF.Items[channel].SubItems[1].Text = lpfStatus.ToString();
        }
        /// <summary>
        /// The value from ReadLowPassFilterInUs fills the LPF Width (us) column.
        /// </summary>
        private void FillLowPassFilterWidth(System.Int32 slot, System.Int32 channel)
        {
            System.UInt32 width = 0;

            XPAC_IO.i8084W.ReadLowPassFilterInUs(slot, channel, ref width);

            lvLPF.Items[channel].SubItems[2].Text = width.ToString();
        }
        #endregion

        #region "Events of Frequency Setting"
        private void cbbChannel_Freq_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            channel = this.cbbChannel_Freq.SelectedIndex;

            this.cbbChannel.SelectedIndex = channel;
            this.cbbChannel_LPF.SelectedIndex = channel;
            this.cbbChannel_Readings.SelectedIndex = channel;
        }
        private void button5_Click(object sender, System.EventArgs e)
        {
            // Uses the same initialized gate and read-back pattern.
            if (initialized[slot - 1])
            {
                XPAC_IO._i8084W.FrequencyMode freqMode;

                freqMode = ((XPAC_IO._i8084W.FrequencyMode)cbbFreqMode.SelectedIndex);

                XPAC_IO.i8084W.SetFrequencyMode(slot, channel, freqMode);

                // The read-back refreshes freqModeArray, which decides whether a Frequency channel
                // is read as float or as unsigned.
                FillFrequencyMode(slot, channel);
            }
            else
            {
                MessageBoxShowModuleNotInitialized("I-8084W", slot);
            }
        }
        private void button2_Click(object sender, System.EventArgs e)
        {
            if (initialized[slot - 1])
            {
                try
                {
                    // UInt16.Parse enforces the 0 to 65535 range itself, so "70000" throws an
                    // overflow exception and shows the message. There is no separate range check.
                    System.UInt16 freqTimeout = System.UInt16.Parse(tbFreqTimeout.Text);

                    XPAC_IO.i8084W.SetFrequencyTimeoutValue(slot, channel, freqTimeout);

                    FillFrequencyTimeout(slot, channel);
                }
                catch
                {
                    System.Windows.Forms.MessageBox.Show("Please input Frequency Timeout Value in the rage: 0 ~ 65535",
                                                         "Error!",
                                                         MessageBoxButtons.OK,
                                                         MessageBoxIcon.Warning,
                                                         MessageBoxDefaultButton.Button1);
                }
            }
            else
            {
                MessageBoxShowModuleNotInitialized("I-8084W", slot);
            }
        }
        /// <summary>
        /// The variable starts as Normal before the by-ref read, and the result fills column 1 of
        /// lvFreq and the cache.
        /// </summary>
        private void FillFrequencyMode(System.Int32 slot, System.Int32 channel)
        {
            XPAC_IO._i8084W.FrequencyMode freqMode = XPAC_IO._i8084W.FrequencyMode.Normal;

            XPAC_IO.i8084W.ReadFrequencyMode(slot, channel, ref freqMode);

            lvFreq.Items[channel].SubItems[1].Text = freqMode.ToString();
            freqModeArray[channel] = freqMode;
        }
        private void FillFrequencyTimeout(System.Int32 slot, System.Int32 channel)
        {
            // This reader returns its value instead of filling a ref argument.
            System.UInt16 freqTimeout = XPAC_IO.i8084W.ReadFrequencyTimeoutValue(slot, channel);

            lvFreq.Items[channel].SubItems[2].Text = freqTimeout.ToString();
        }
        #endregion

        #region "Events of Readings"
        private void cbbChannel_Readings_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            channel = this.cbbChannel_Readings.SelectedIndex;

            this.cbbChannel.SelectedIndex = channel;
            this.cbbChannel_LPF.SelectedIndex = channel;
            this.cbbChannel_Freq.SelectedIndex = channel;
        }
        /// <summary>
        /// Reads every channel of the current slot using the cached modes and fills the Readings
        /// column. This runs without checking the initialized flag.
        /// </summary>
        private void button9_Click(object sender, System.EventArgs e)
        {
            for (int ch = 0; ch < CHANNEL_COUNT; ch++)
            {
                System.Int32 s32Count = 0;
                System.UInt32 u32Count = 0;
                System.Single f32Freq = 0;
                System.UInt32 u32Freq = 0;
                XPAC_IO._i8084W.CountStatus countStatus = XPAC_IO._i8084W.CountStatus.Normal;

                // A mode value outside these five cases matches no branch and leaves that
                // channel's cell unchanged.
                switch (opModeArray[ch])
                {
                    case XPAC_IO._i8084W.OperationMode.DirectionPulse:
                    case XPAC_IO._i8084W.OperationMode.UpDown:
                    case XPAC_IO._i8084W.OperationMode.Quadrant:
                        // DirectionPulse, UpDown and Quadrant are read through the signed
                        // overload, and the mode is passed along. When the status is Overflow, the
                        // text "Overflow" is shown instead of the count.
                        XPAC_IO.i8084W.ReadCount(slot, ch, ref s32Count, ref countStatus, opModeArray[ch]);
                        if (countStatus == XPAC_IO._i8084W.CountStatus.Overflow)
                            lvReadings.Items[ch].SubItems[2].Text = XPAC_IO._i8084W.CountStatus.Overflow.ToString();
                        else
                            lvReadings.Items[ch].SubItems[2].Text = s32Count.ToString();
                        break;

                    case XPAC_IO._i8084W.OperationMode.Up:
                        // Up mode is read through the unsigned overload, so counts are not shown
                        // as negative.
                        XPAC_IO.i8084W.ReadCount(slot, ch, ref u32Count, ref countStatus, opModeArray[ch]);
                        if (countStatus == XPAC_IO._i8084W.CountStatus.Overflow)
                            lvReadings.Items[ch].SubItems[2].Text = XPAC_IO._i8084W.CountStatus.Overflow.ToString();
                        else
                            lvReadings.Items[ch].SubItems[2].Text = u32Count.ToString();
                        break;

                    case XPAC_IO._i8084W.OperationMode.Frequency:
                        // In HighSpeed mode the frequency is read as a float. In Normal mode it is
                        // read as an unsigned integer.
                        if (freqModeArray[ch] == XPAC_IO._i8084W.FrequencyMode.HighSpeed)
                        {
                            XPAC_IO.i8084W.ReadFrequency(slot, ch, ref f32Freq);
                            lvReadings.Items[ch].SubItems[2].Text = f32Freq.ToString();
                        }
                        else
                        {
                            XPAC_IO.i8084W.ReadFrequency(slot, ch, ref u32Freq);
                            lvReadings.Items[ch].SubItems[2].Text = u32Freq.ToString();
                        }
                        break;
                }
            }
        }
        private void button3_Click(object sender, System.EventArgs e)
        {
            // Clears only the channel currently selected in the shared channel field.
            XPAC_IO.i8084W.ClearCount(slot, channel);
        }
        private void button10_Click(object sender, System.EventArgs e)
        {
            // Clears every channel's count on the current slot.
            XPAC_IO.i8084W.ClearAllCounts(slot);
        }

        #endregion

        #region "Events of DI"
        private void button11_Click(object sender, System.EventArgs e)
        {
            // Only bits 0 to 7 are examined.
            System.Int32 s32DI = 0;

            // Read Digital inputs and store them in the variable s32DI
            XPAC_IO.i8084W.ReadDI(slot, ref s32DI);

            // Each channel's bit is shifted down and masked. For s32DI = 5 (binary 101), channels
            // 0 and 2 show 1 and channel 1 shows 0.
            for (int bit = 0; bit < CHANNEL_COUNT; bit++)
            {
                // Read the digital input status by analyzing every bit in s32DI
                int v = (1 & (s32DI >> bit));

                if (v == 1)
                    lvDI.Items[bit].SubItems[1].Text = v.ToString();
                else
                    lvDI.Items[bit].SubItems[1].Text = v.ToString();
            }
        }
        private void button12_Click(object sender, System.EventArgs e)
        {
            System.Int32 s32FilteredDI = 0;

            // Read Filtered Digital inputs and store them in the variable s32FilteredDI
            XPAC_IO.i8084W.ReadLowPassFilteredDI(slot, ref s32FilteredDI);

            // Uses the same bit extraction as the raw DI read, but writes column 2 (Filtered DI)
            // instead of column 1.
            for (int bit = 0; bit < CHANNEL_COUNT; bit++)
            {
                // Read the filtered digital input status by analyzing every bit in s32FilteredDI
                int v = (1 & (s32FilteredDI >> bit));

                if (v == 1)
                    lvDI.Items[bit].SubItems[2].Text = v.ToString();
                else
                    lvDI.Items[bit].SubItems[2].Text = v.ToString();
            }
        }
        #endregion

        #region "Windows Form Designer generated code"
        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // The components container is disposed only on an explicit dispose, not from a
            // finalizer.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        /// <summary>
        /// Builds the six tabs and wires every event handler. lvBasics gets three rows, and each
        /// channel ListView gets eight rows with two empty subitems each, so
        /// Items[channel].SubItems[1] and [2] exist before any Fill or read handler writes them.
        /// </summary>
        private void InitializeComponent()
        {
            System.Windows.Forms.ListViewItem listViewItem5 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem6 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem7 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem1 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem2 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem3 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem4 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem8 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem9 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem10 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem11 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem12 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem13 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem14 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem15 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem16 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem17 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem18 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem19 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem20 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem21 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem22 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem23 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem24 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem25 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem26 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem27 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem28 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem29 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem30 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem31 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem32 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem33 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem34 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem35 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem36 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem37 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem38 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem39 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem40 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem41 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem42 = new System.Windows.Forms.ListViewItem();
            System.Windows.Forms.ListViewItem listViewItem43 = new System.Windows.Forms.ListViewItem();
            this.tabControl1 = new System.Windows.Forms.TabControl();
            this.tabPage1 = new System.Windows.Forms.TabPage();
            this.button13 = new System.Windows.Forms.Button();
            this.lvBasics = new System.Windows.Forms.ListView();
            this.columnHeader1 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader2 = new System.Windows.Forms.ColumnHeader();
            this.button1 = new System.Windows.Forms.Button();
            this.cbbSlot = new System.Windows.Forms.ComboBox();
            this.label4 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.tabPage2 = new System.Windows.Forms.TabPage();
            this.button6 = new System.Windows.Forms.Button();
            this.cbbActiveState = new System.Windows.Forms.ComboBox();
            this.label10 = new System.Windows.Forms.Label();
            this.button4 = new System.Windows.Forms.Button();
            this.cbbOpMode = new System.Windows.Forms.ComboBox();
            this.label8 = new System.Windows.Forms.Label();
            this.label9 = new System.Windows.Forms.Label();
            this.cbbChannel = new System.Windows.Forms.ComboBox();
            this.lvMode = new System.Windows.Forms.ListView();
            this.ch = new System.Windows.Forms.ColumnHeader();
            this.mode = new System.Windows.Forms.ColumnHeader();
            this.active = new System.Windows.Forms.ColumnHeader();
            this.lbMode = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.tabPage3 = new System.Windows.Forms.TabPage();
            this.label7 = new System.Windows.Forms.Label();
            this.button7 = new System.Windows.Forms.Button();
            this.button8 = new System.Windows.Forms.Button();
            this.cbbLPFStatus = new System.Windows.Forms.ComboBox();
            this.label11 = new System.Windows.Forms.Label();
            this.label12 = new System.Windows.Forms.Label();
            this.cbbChannel_LPF = new System.Windows.Forms.ComboBox();
            this.lvLPF = new System.Windows.Forms.ListView();
            this.columnHeader5 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader6 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader7 = new System.Windows.Forms.ColumnHeader();
            this.lbLPF = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.tbLPFWidth = new System.Windows.Forms.TextBox();
            this.tabPage4 = new System.Windows.Forms.TabPage();
            this.label5 = new System.Windows.Forms.Label();
            this.button2 = new System.Windows.Forms.Button();
            this.button5 = new System.Windows.Forms.Button();
            this.cbbFreqMode = new System.Windows.Forms.ComboBox();
            this.label13 = new System.Windows.Forms.Label();
            this.label14 = new System.Windows.Forms.Label();
            this.cbbChannel_Freq = new System.Windows.Forms.ComboBox();
            this.tbFreqTimeout = new System.Windows.Forms.TextBox();
            this.lvFreq = new System.Windows.Forms.ListView();
            this.columnHeader8 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader9 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader10 = new System.Windows.Forms.ColumnHeader();
            this.lbFreq = new System.Windows.Forms.Label();
            this.label6 = new System.Windows.Forms.Label();
            this.tabPage5 = new System.Windows.Forms.TabPage();
            this.label15 = new System.Windows.Forms.Label();
            this.cbbChannel_Readings = new System.Windows.Forms.ComboBox();
            this.button10 = new System.Windows.Forms.Button();
            this.button3 = new System.Windows.Forms.Button();
            this.button9 = new System.Windows.Forms.Button();
            this.lbReadings = new System.Windows.Forms.Label();
            this.label19 = new System.Windows.Forms.Label();
            this.lvReadings = new System.Windows.Forms.ListView();
            this.columnHeader11 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader12 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader13 = new System.Windows.Forms.ColumnHeader();
            this.tabPage6 = new System.Windows.Forms.TabPage();
            this.button12 = new System.Windows.Forms.Button();
            this.button11 = new System.Windows.Forms.Button();
            this.lbDI = new System.Windows.Forms.Label();
            this.label17 = new System.Windows.Forms.Label();
            this.lvDI = new System.Windows.Forms.ListView();
            this.columnHeader14 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader15 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader16 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader3 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader4 = new System.Windows.Forms.ColumnHeader();
            this.tabControl1.SuspendLayout();
            this.tabPage1.SuspendLayout();
            this.tabPage2.SuspendLayout();
            this.tabPage3.SuspendLayout();
            this.tabPage4.SuspendLayout();
            this.tabPage5.SuspendLayout();
            this.tabPage6.SuspendLayout();
            this.SuspendLayout();
            // 
            // tabControl1
            // 
            this.tabControl1.Controls.Add(this.tabPage1);
            this.tabControl1.Controls.Add(this.tabPage2);
            this.tabControl1.Controls.Add(this.tabPage3);
            this.tabControl1.Controls.Add(this.tabPage4);
            this.tabControl1.Controls.Add(this.tabPage5);
            this.tabControl1.Controls.Add(this.tabPage6);
            this.tabControl1.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.tabControl1.Location = new System.Drawing.Point(12, 12);
            this.tabControl1.Name = "tabControl1";
            this.tabControl1.SelectedIndex = 0;
            this.tabControl1.Size = new System.Drawing.Size(351, 386);
            this.tabControl1.TabIndex = 0;
            // 
            // tabPage1
            // 
            this.tabPage1.Controls.Add(this.button13);
            this.tabPage1.Controls.Add(this.lvBasics);
            this.tabPage1.Controls.Add(this.button1);
            this.tabPage1.Controls.Add(this.cbbSlot);
            this.tabPage1.Controls.Add(this.label4);
            this.tabPage1.Controls.Add(this.label1);
            this.tabPage1.Location = new System.Drawing.Point(4, 28);
            this.tabPage1.Name = "tabPage1";
            this.tabPage1.Size = new System.Drawing.Size(343, 354);
            this.tabPage1.Text = "Basics";
            // 
            // button13
            // 
            this.button13.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.button13.Location = new System.Drawing.Point(10, 238);
            this.button13.Name = "button13";
            this.button13.Size = new System.Drawing.Size(224, 26);
            this.button13.TabIndex = 9;
            this.button13.Text = "Recover Default Setting";
            this.button13.Click += new System.EventHandler(this.button13_Click);
            // 
            // lvBasics
            // 
            this.lvBasics.Columns.Add(this.columnHeader1);
            this.lvBasics.Columns.Add(this.columnHeader2);
            this.lvBasics.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.lvBasics.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None;
            listViewItem5.Text = "Library Version";
            listViewItem5.SubItems.Add("");
            listViewItem6.Text = "Library Building Date";
            listViewItem6.SubItems.Add("");
            listViewItem7.Text = "Firmware Version";
            listViewItem7.SubItems.Add("");
            this.lvBasics.Items.Add(listViewItem5);
            this.lvBasics.Items.Add(listViewItem6);
            this.lvBasics.Items.Add(listViewItem7);
            this.lvBasics.Location = new System.Drawing.Point(10, 54);
            this.lvBasics.Name = "lvBasics";
            this.lvBasics.Size = new System.Drawing.Size(314, 83);
            this.lvBasics.TabIndex = 8;
            this.lvBasics.View = System.Windows.Forms.View.Details;
            // 
            // columnHeader1
            // 
            this.columnHeader1.Text = "ColumnHeader";
            this.columnHeader1.Width = 157;
            // 
            // columnHeader2
            // 
            this.columnHeader2.Text = "ColumnHeader";
            this.columnHeader2.Width = 157;
            // 
            // button1
            // 
            this.button1.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.button1.Location = new System.Drawing.Point(10, 206);
            this.button1.Name = "button1";
            this.button1.Size = new System.Drawing.Size(224, 26);
            this.button1.TabIndex = 7;
            this.button1.Text = "Initialize I-8084W";
            this.button1.Click += new System.EventHandler(this.button1_Click);
            // 
            // cbbSlot
            // 
            this.cbbSlot.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.cbbSlot.Items.Add("1");
            this.cbbSlot.Items.Add("2");
            this.cbbSlot.Items.Add("3");
            this.cbbSlot.Items.Add("4");
            this.cbbSlot.Items.Add("5");
            this.cbbSlot.Items.Add("6");
            this.cbbSlot.Items.Add("7");
            this.cbbSlot.Location = new System.Drawing.Point(67, 174);
            this.cbbSlot.Name = "cbbSlot";
            this.cbbSlot.Size = new System.Drawing.Size(87, 26);
            this.cbbSlot.TabIndex = 6;
            this.cbbSlot.SelectedIndexChanged += new System.EventHandler(this.cbbSlot_SelectedIndexChanged);
            // 
            // label4
            // 
            this.label4.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label4.Location = new System.Drawing.Point(7, 177);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(54, 18);
            this.label4.Text = "In slot ";
            // 
            // label1
            // 
            this.label1.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label1.Location = new System.Drawing.Point(6, 19);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(326, 19);
            this.label1.Text = "I-8084W is an Counter/Frequency module.";
            // 
            // tabPage2
            // 
            this.tabPage2.Controls.Add(this.button6);
            this.tabPage2.Controls.Add(this.cbbActiveState);
            this.tabPage2.Controls.Add(this.label10);
            this.tabPage2.Controls.Add(this.button4);
            this.tabPage2.Controls.Add(this.cbbOpMode);
            this.tabPage2.Controls.Add(this.label8);
            this.tabPage2.Controls.Add(this.label9);
            this.tabPage2.Controls.Add(this.cbbChannel);
            this.tabPage2.Controls.Add(this.lvMode);
            this.tabPage2.Controls.Add(this.lbMode);
            this.tabPage2.Controls.Add(this.label2);
            this.tabPage2.Location = new System.Drawing.Point(4, 28);
            this.tabPage2.Name = "tabPage2";
            this.tabPage2.Size = new System.Drawing.Size(343, 354);
            this.tabPage2.Text = "Mode Setting";
            // 
            // button6
            // 
            this.button6.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.button6.Location = new System.Drawing.Point(237, 111);
            this.button6.Name = "button6";
            this.button6.Size = new System.Drawing.Size(90, 27);
            this.button6.TabIndex = 21;
            this.button6.Text = "Set State";
            this.button6.Click += new System.EventHandler(this.button6_Click);
            // 
            // cbbActiveState
            // 
            this.cbbActiveState.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.cbbActiveState.Items.Add("ActiveHigh");
            this.cbbActiveState.Items.Add("ActiveLow");
            this.cbbActiveState.Location = new System.Drawing.Point(110, 112);
            this.cbbActiveState.Name = "cbbActiveState";
            this.cbbActiveState.Size = new System.Drawing.Size(121, 26);
            this.cbbActiveState.TabIndex = 20;
            // 
            // label10
            // 
            this.label10.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label10.Location = new System.Drawing.Point(15, 112);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(92, 18);
            this.label10.Text = "Active State";
            // 
            // button4
            // 
            this.button4.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.button4.Location = new System.Drawing.Point(237, 77);
            this.button4.Name = "button4";
            this.button4.Size = new System.Drawing.Size(90, 28);
            this.button4.TabIndex = 18;
            this.button4.Text = "Set Mode";
            this.button4.Click += new System.EventHandler(this.button4_Click);
            // 
            // cbbOpMode
            // 
            this.cbbOpMode.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.cbbOpMode.Items.Add("DirectionPulse");
            this.cbbOpMode.Items.Add("UpDown");
            this.cbbOpMode.Items.Add("Frequency");
            this.cbbOpMode.Items.Add("Up");
            this.cbbOpMode.Items.Add("Quadrant ");
            this.cbbOpMode.Location = new System.Drawing.Point(110, 79);
            this.cbbOpMode.Name = "cbbOpMode";
            this.cbbOpMode.Size = new System.Drawing.Size(121, 26);
            this.cbbOpMode.TabIndex = 17;
            // 
            // label8
            // 
            this.label8.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label8.Location = new System.Drawing.Point(15, 82);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(48, 18);
            this.label8.Text = "Mode";
            // 
            // label9
            // 
            this.label9.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label9.Location = new System.Drawing.Point(15, 47);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(65, 18);
            this.label9.Text = "Channel";
            // 
            // cbbChannel
            // 
            this.cbbChannel.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.cbbChannel.Items.Add("0");
            this.cbbChannel.Items.Add("1");
            this.cbbChannel.Items.Add("2");
            this.cbbChannel.Items.Add("3");
            this.cbbChannel.Items.Add("4");
            this.cbbChannel.Items.Add("5");
            this.cbbChannel.Items.Add("6");
            this.cbbChannel.Items.Add("7");
            this.cbbChannel.Location = new System.Drawing.Point(110, 44);
            this.cbbChannel.Name = "cbbChannel";
            this.cbbChannel.Size = new System.Drawing.Size(121, 26);
            this.cbbChannel.TabIndex = 14;
            this.cbbChannel.SelectedIndexChanged += new System.EventHandler(this.cbbChannel_SelectedIndexChanged);
            // 
            // lvMode
            // 
            this.lvMode.Columns.Add(this.ch);
            this.lvMode.Columns.Add(this.mode);
            this.lvMode.Columns.Add(this.active);
            this.lvMode.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.lvMode.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable;
            listViewItem1.Text = "0";
            listViewItem1.SubItems.Add("");
            listViewItem1.SubItems.Add("");
            listViewItem2.Text = "1";
            listViewItem2.SubItems.Add("");
            listViewItem2.SubItems.Add("");
            listViewItem3.Text = "2";
            listViewItem3.SubItems.Add("");
            listViewItem3.SubItems.Add("");
            listViewItem4.Text = "3";
            listViewItem4.SubItems.Add("");
            listViewItem4.SubItems.Add("");
            listViewItem8.Text = "4";
            listViewItem8.SubItems.Add("");
            listViewItem8.SubItems.Add("");
            listViewItem9.Text = "5";
            listViewItem9.SubItems.Add("");
            listViewItem9.SubItems.Add("");
            listViewItem10.Text = "6";
            listViewItem10.SubItems.Add("");
            listViewItem10.SubItems.Add("");
            listViewItem11.Text = "7";
            listViewItem11.SubItems.Add("");
            listViewItem11.SubItems.Add("");
            this.lvMode.Items.Add(listViewItem1);
            this.lvMode.Items.Add(listViewItem2);
            this.lvMode.Items.Add(listViewItem3);
            this.lvMode.Items.Add(listViewItem4);
            this.lvMode.Items.Add(listViewItem8);
            this.lvMode.Items.Add(listViewItem9);
            this.lvMode.Items.Add(listViewItem10);
            this.lvMode.Items.Add(listViewItem11);
            this.lvMode.Location = new System.Drawing.Point(9, 144);
            this.lvMode.Name = "lvMode";
            this.lvMode.Size = new System.Drawing.Size(318, 207);
            this.lvMode.TabIndex = 9;
            this.lvMode.View = System.Windows.Forms.View.Details;
            // 
            // ch
            // 
            this.ch.Text = "channel";
            this.ch.Width = 68;
            // 
            // mode
            // 
            this.mode.Text = "Operation Mode";
            this.mode.Width = 125;
            // 
            // active
            // 
            this.active.Text = "Active State";
            this.active.Width = 125;
            // 
            // lbMode
            // 
            this.lbMode.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.lbMode.Location = new System.Drawing.Point(161, 15);
            this.lbMode.Name = "lbMode";
            this.lbMode.Size = new System.Drawing.Size(12, 18);
            this.lbMode.Text = ".";
            // 
            // label2
            // 
            this.label2.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label2.Location = new System.Drawing.Point(15, 15);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(140, 18);
            this.label2.Text = "I-8084W is on slot  ";
            // 
            // tabPage3
            // 
            this.tabPage3.Controls.Add(this.label7);
            this.tabPage3.Controls.Add(this.button7);
            this.tabPage3.Controls.Add(this.button8);
            this.tabPage3.Controls.Add(this.cbbLPFStatus);
            this.tabPage3.Controls.Add(this.label11);
            this.tabPage3.Controls.Add(this.label12);
            this.tabPage3.Controls.Add(this.cbbChannel_LPF);
            this.tabPage3.Controls.Add(this.lvLPF);
            this.tabPage3.Controls.Add(this.lbLPF);
            this.tabPage3.Controls.Add(this.label3);
            this.tabPage3.Controls.Add(this.tbLPFWidth);
            this.tabPage3.Location = new System.Drawing.Point(4, 28);
            this.tabPage3.Name = "tabPage3";
            this.tabPage3.Size = new System.Drawing.Size(343, 354);
            this.tabPage3.Text = "LPF Setting";
            // 
            // label7
            // 
            this.label7.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label7.Location = new System.Drawing.Point(15, 114);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(82, 18);
            this.label7.Text = "LPF Width";
            // 
            // button7
            // 
            this.button7.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.button7.Location = new System.Drawing.Point(237, 111);
            this.button7.Name = "button7";
            this.button7.Size = new System.Drawing.Size(90, 27);
            this.button7.TabIndex = 45;
            this.button7.Text = "Set Width";
            this.button7.Click += new System.EventHandler(this.button7_Click);
            // 
            // button8
            // 
            this.button8.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.button8.Location = new System.Drawing.Point(237, 77);
            this.button8.Name = "button8";
            this.button8.Size = new System.Drawing.Size(90, 28);
            this.button8.TabIndex = 42;
            this.button8.Text = "Set Status";
            this.button8.Click += new System.EventHandler(this.button8_Click);
            // 
            // cbbLPFStatus
            // 
            this.cbbLPFStatus.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.cbbLPFStatus.Items.Add("Disabled");
            this.cbbLPFStatus.Items.Add("Enabled");
            this.cbbLPFStatus.Location = new System.Drawing.Point(110, 79);
            this.cbbLPFStatus.Name = "cbbLPFStatus";
            this.cbbLPFStatus.Size = new System.Drawing.Size(121, 26);
            this.cbbLPFStatus.TabIndex = 41;
            // 
            // label11
            // 
            this.label11.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label11.Location = new System.Drawing.Point(15, 82);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(86, 18);
            this.label11.Text = "LPF Status";
            // 
            // label12
            // 
            this.label12.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label12.Location = new System.Drawing.Point(15, 47);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(65, 18);
            this.label12.Text = "Channel";
            // 
            // cbbChannel_LPF
            // 
            this.cbbChannel_LPF.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.cbbChannel_LPF.Items.Add("0");
            this.cbbChannel_LPF.Items.Add("1");
            this.cbbChannel_LPF.Items.Add("2");
            this.cbbChannel_LPF.Items.Add("3");
            this.cbbChannel_LPF.Items.Add("4");
            this.cbbChannel_LPF.Items.Add("5");
            this.cbbChannel_LPF.Items.Add("6");
            this.cbbChannel_LPF.Items.Add("7");
            this.cbbChannel_LPF.Location = new System.Drawing.Point(110, 44);
            this.cbbChannel_LPF.Name = "cbbChannel_LPF";
            this.cbbChannel_LPF.Size = new System.Drawing.Size(121, 26);
            this.cbbChannel_LPF.TabIndex = 38;
            this.cbbChannel_LPF.SelectedIndexChanged += new System.EventHandler(this.cbbChannel_LPF_SelectedIndexChanged);
            // 
            // lvLPF
            // 
            this.lvLPF.Columns.Add(this.columnHeader5);
            this.lvLPF.Columns.Add(this.columnHeader6);
            this.lvLPF.Columns.Add(this.columnHeader7);
            this.lvLPF.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.lvLPF.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable;
            listViewItem12.Text = "0";
            listViewItem12.SubItems.Add("");
            listViewItem12.SubItems.Add("");
            listViewItem13.Text = "1";
            listViewItem13.SubItems.Add("");
            listViewItem13.SubItems.Add("");
            listViewItem14.Text = "2";
            listViewItem14.SubItems.Add("");
            listViewItem14.SubItems.Add("");
            listViewItem15.Text = "3";
            listViewItem15.SubItems.Add("");
            listViewItem15.SubItems.Add("");
            listViewItem16.Text = "4";
            listViewItem16.SubItems.Add("");
            listViewItem16.SubItems.Add("");
            listViewItem17.Text = "5";
            listViewItem17.SubItems.Add("");
            listViewItem17.SubItems.Add("");
            listViewItem18.Text = "6";
            listViewItem18.SubItems.Add("");
            listViewItem18.SubItems.Add("");
            listViewItem19.Text = "7";
            listViewItem19.SubItems.Add("");
            listViewItem19.SubItems.Add("");
            this.lvLPF.Items.Add(listViewItem12);
            this.lvLPF.Items.Add(listViewItem13);
            this.lvLPF.Items.Add(listViewItem14);
            this.lvLPF.Items.Add(listViewItem15);
            this.lvLPF.Items.Add(listViewItem16);
            this.lvLPF.Items.Add(listViewItem17);
            this.lvLPF.Items.Add(listViewItem18);
            this.lvLPF.Items.Add(listViewItem19);
            this.lvLPF.Location = new System.Drawing.Point(9, 144);
            this.lvLPF.Name = "lvLPF";
            this.lvLPF.Size = new System.Drawing.Size(318, 207);
            this.lvLPF.TabIndex = 37;
            this.lvLPF.View = System.Windows.Forms.View.Details;
            // 
            // columnHeader5
            // 
            this.columnHeader5.Text = "channel";
            this.columnHeader5.Width = 68;
            // 
            // columnHeader6
            // 
            this.columnHeader6.Text = "LPF Status";
            this.columnHeader6.Width = 125;
            // 
            // columnHeader7
            // 
            this.columnHeader7.Text = "LPF Width (us)";
            this.columnHeader7.Width = 125;
            // 
            // lbLPF
            // 
            this.lbLPF.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.lbLPF.Location = new System.Drawing.Point(161, 15);
            this.lbLPF.Name = "lbLPF";
            this.lbLPF.Size = new System.Drawing.Size(12, 18);
            this.lbLPF.Text = ".";
            // 
            // label3
            // 
            this.label3.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label3.Location = new System.Drawing.Point(15, 15);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(140, 18);
            this.label3.Text = "I-8084W is on slot  ";
            // 
            // tbLPFWidth
            // 
            this.tbLPFWidth.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.tbLPFWidth.Location = new System.Drawing.Point(110, 111);
            this.tbLPFWidth.Name = "tbLPFWidth";
            this.tbLPFWidth.Size = new System.Drawing.Size(121, 26);
            this.tbLPFWidth.TabIndex = 12;
            this.tbLPFWidth.Text = "1000";
            // 
            // tabPage4
            // 
            this.tabPage4.Controls.Add(this.label5);
            this.tabPage4.Controls.Add(this.button2);
            this.tabPage4.Controls.Add(this.button5);
            this.tabPage4.Controls.Add(this.cbbFreqMode);
            this.tabPage4.Controls.Add(this.label13);
            this.tabPage4.Controls.Add(this.label14);
            this.tabPage4.Controls.Add(this.cbbChannel_Freq);
            this.tabPage4.Controls.Add(this.tbFreqTimeout);
            this.tabPage4.Controls.Add(this.lvFreq);
            this.tabPage4.Controls.Add(this.lbFreq);
            this.tabPage4.Controls.Add(this.label6);
            this.tabPage4.Location = new System.Drawing.Point(4, 28);
            this.tabPage4.Name = "tabPage4";
            this.tabPage4.Size = new System.Drawing.Size(343, 354);
            this.tabPage4.Text = "Frequency Setting";
            // 
            // label5
            // 
            this.label5.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label5.Location = new System.Drawing.Point(15, 114);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(85, 18);
            this.label5.Text = "Timeout";
            // 
            // button2
            // 
            this.button2.Font = new System.Drawing.Font("Tahoma", 11F, System.Drawing.FontStyle.Regular);
            this.button2.Location = new System.Drawing.Point(237, 111);
            this.button2.Name = "button2";
            this.button2.Size = new System.Drawing.Size(90, 27);
            this.button2.TabIndex = 53;
            this.button2.Text = "Set Timeout";
            this.button2.Click += new System.EventHandler(this.button2_Click);
            // 
            // button5
            // 
            this.button5.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.button5.Location = new System.Drawing.Point(237, 77);
            this.button5.Name = "button5";
            this.button5.Size = new System.Drawing.Size(90, 28);
            this.button5.TabIndex = 52;
            this.button5.Text = "Set Mode";
            this.button5.Click += new System.EventHandler(this.button5_Click);
            // 
            // cbbFreqMode
            // 
            this.cbbFreqMode.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.cbbFreqMode.Items.Add("Normal");
            this.cbbFreqMode.Items.Add("HighSpeed");
            this.cbbFreqMode.Location = new System.Drawing.Point(110, 79);
            this.cbbFreqMode.Name = "cbbFreqMode";
            this.cbbFreqMode.Size = new System.Drawing.Size(121, 26);
            this.cbbFreqMode.TabIndex = 51;
            // 
            // label13
            // 
            this.label13.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label13.Location = new System.Drawing.Point(15, 82);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(85, 18);
            this.label13.Text = "Freq Mode\r\n";
            // 
            // label14
            // 
            this.label14.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label14.Location = new System.Drawing.Point(15, 47);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(65, 18);
            this.label14.Text = "Channel";
            // 
            // cbbChannel_Freq
            // 
            this.cbbChannel_Freq.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.cbbChannel_Freq.Items.Add("0");
            this.cbbChannel_Freq.Items.Add("1");
            this.cbbChannel_Freq.Items.Add("2");
            this.cbbChannel_Freq.Items.Add("3");
            this.cbbChannel_Freq.Items.Add("4");
            this.cbbChannel_Freq.Items.Add("5");
            this.cbbChannel_Freq.Items.Add("6");
            this.cbbChannel_Freq.Items.Add("7");
            this.cbbChannel_Freq.Location = new System.Drawing.Point(110, 44);
            this.cbbChannel_Freq.Name = "cbbChannel_Freq";
            this.cbbChannel_Freq.Size = new System.Drawing.Size(121, 26);
            this.cbbChannel_Freq.TabIndex = 48;
            this.cbbChannel_Freq.SelectedIndexChanged += new System.EventHandler(this.cbbChannel_Freq_SelectedIndexChanged);
            // 
            // tbFreqTimeout
            // 
            this.tbFreqTimeout.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.tbFreqTimeout.Location = new System.Drawing.Point(110, 111);
            this.tbFreqTimeout.Name = "tbFreqTimeout";
            this.tbFreqTimeout.Size = new System.Drawing.Size(121, 26);
            this.tbFreqTimeout.TabIndex = 47;
            this.tbFreqTimeout.Text = "300";
            // 
            // lvFreq
            // 
            this.lvFreq.Columns.Add(this.columnHeader8);
            this.lvFreq.Columns.Add(this.columnHeader9);
            this.lvFreq.Columns.Add(this.columnHeader10);
            this.lvFreq.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.lvFreq.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable;
            listViewItem20.Text = "0";
            listViewItem20.SubItems.Add("");
            listViewItem20.SubItems.Add("");
            listViewItem21.Text = "1";
            listViewItem21.SubItems.Add("");
            listViewItem21.SubItems.Add("");
            listViewItem22.Text = "2";
            listViewItem22.SubItems.Add("");
            listViewItem22.SubItems.Add("");
            listViewItem23.Text = "3";
            listViewItem23.SubItems.Add("");
            listViewItem23.SubItems.Add("");
            listViewItem24.Text = "4";
            listViewItem24.SubItems.Add("");
            listViewItem24.SubItems.Add("");
            listViewItem25.Text = "5";
            listViewItem25.SubItems.Add("");
            listViewItem25.SubItems.Add("");
            listViewItem26.Text = "6";
            listViewItem26.SubItems.Add("");
            listViewItem26.SubItems.Add("");
            listViewItem27.Text = "7";
            listViewItem27.SubItems.Add("");
            listViewItem27.SubItems.Add("");
            this.lvFreq.Items.Add(listViewItem20);
            this.lvFreq.Items.Add(listViewItem21);
            this.lvFreq.Items.Add(listViewItem22);
            this.lvFreq.Items.Add(listViewItem23);
            this.lvFreq.Items.Add(listViewItem24);
            this.lvFreq.Items.Add(listViewItem25);
            this.lvFreq.Items.Add(listViewItem26);
            this.lvFreq.Items.Add(listViewItem27);
            this.lvFreq.Location = new System.Drawing.Point(9, 144);
            this.lvFreq.Name = "lvFreq";
            this.lvFreq.Size = new System.Drawing.Size(318, 207);
            this.lvFreq.TabIndex = 38;
            this.lvFreq.View = System.Windows.Forms.View.Details;
            // 
            // columnHeader8
            // 
            this.columnHeader8.Text = "channel";
            this.columnHeader8.Width = 68;
            // 
            // columnHeader9
            // 
            this.columnHeader9.Text = "Freq Mode";
            this.columnHeader9.Width = 125;
            // 
            // columnHeader10
            // 
            this.columnHeader10.Text = "Freq Timeout";
            this.columnHeader10.Width = 125;
            // 
            // lbFreq
            // 
            this.lbFreq.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.lbFreq.Location = new System.Drawing.Point(161, 15);
            this.lbFreq.Name = "lbFreq";
            this.lbFreq.Size = new System.Drawing.Size(12, 18);
            this.lbFreq.Text = ".";
            // 
            // label6
            // 
            this.label6.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label6.Location = new System.Drawing.Point(15, 15);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(140, 18);
            this.label6.Text = "I-8084W is on slot  ";
            // 
            // tabPage5
            // 
            this.tabPage5.Controls.Add(this.label15);
            this.tabPage5.Controls.Add(this.cbbChannel_Readings);
            this.tabPage5.Controls.Add(this.button10);
            this.tabPage5.Controls.Add(this.button3);
            this.tabPage5.Controls.Add(this.button9);
            this.tabPage5.Controls.Add(this.lbReadings);
            this.tabPage5.Controls.Add(this.label19);
            this.tabPage5.Controls.Add(this.lvReadings);
            this.tabPage5.Location = new System.Drawing.Point(4, 28);
            this.tabPage5.Name = "tabPage5";
            this.tabPage5.Size = new System.Drawing.Size(343, 354);
            this.tabPage5.Text = "Readings";
            // 
            // label15
            // 
            this.label15.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label15.Location = new System.Drawing.Point(134, 82);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(65, 18);
            this.label15.Text = "Channel";
            // 
            // cbbChannel_Readings
            // 
            this.cbbChannel_Readings.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.cbbChannel_Readings.Items.Add("0");
            this.cbbChannel_Readings.Items.Add("1");
            this.cbbChannel_Readings.Items.Add("2");
            this.cbbChannel_Readings.Items.Add("3");
            this.cbbChannel_Readings.Items.Add("4");
            this.cbbChannel_Readings.Items.Add("5");
            this.cbbChannel_Readings.Items.Add("6");
            this.cbbChannel_Readings.Items.Add("7");
            this.cbbChannel_Readings.Location = new System.Drawing.Point(205, 79);
            this.cbbChannel_Readings.Name = "cbbChannel_Readings";
            this.cbbChannel_Readings.Size = new System.Drawing.Size(122, 26);
            this.cbbChannel_Readings.TabIndex = 65;
            this.cbbChannel_Readings.SelectedIndexChanged += new System.EventHandler(this.cbbChannel_Readings_SelectedIndexChanged);
            // 
            // button10
            // 
            this.button10.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.button10.Location = new System.Drawing.Point(18, 111);
            this.button10.Name = "button10";
            this.button10.Size = new System.Drawing.Size(309, 28);
            this.button10.TabIndex = 64;
            this.button10.Text = "Clear All Counts";
            this.button10.Click += new System.EventHandler(this.button10_Click);
            // 
            // button3
            // 
            this.button3.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.button3.Location = new System.Drawing.Point(18, 79);
            this.button3.Name = "button3";
            this.button3.Size = new System.Drawing.Size(110, 28);
            this.button3.TabIndex = 63;
            this.button3.Text = "Clear ";
            this.button3.Click += new System.EventHandler(this.button3_Click);
            // 
            // button9
            // 
            this.button9.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.button9.Location = new System.Drawing.Point(18, 45);
            this.button9.Name = "button9";
            this.button9.Size = new System.Drawing.Size(309, 28);
            this.button9.TabIndex = 62;
            this.button9.Text = "Read Count/Frequency";
            this.button9.Click += new System.EventHandler(this.button9_Click);
            // 
            // lbReadings
            // 
            this.lbReadings.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.lbReadings.Location = new System.Drawing.Point(161, 15);
            this.lbReadings.Name = "lbReadings";
            this.lbReadings.Size = new System.Drawing.Size(12, 18);
            this.lbReadings.Text = ".";
            // 
            // label19
            // 
            this.label19.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label19.Location = new System.Drawing.Point(15, 15);
            this.label19.Name = "label19";
            this.label19.Size = new System.Drawing.Size(140, 18);
            this.label19.Text = "I-8084W is on slot  ";
            // 
            // lvReadings
            // 
            this.lvReadings.Columns.Add(this.columnHeader11);
            this.lvReadings.Columns.Add(this.columnHeader12);
            this.lvReadings.Columns.Add(this.columnHeader13);
            this.lvReadings.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.lvReadings.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable;
            listViewItem28.Text = "0";
            listViewItem28.SubItems.Add("");
            listViewItem28.SubItems.Add("");
            listViewItem29.Text = "1";
            listViewItem29.SubItems.Add("");
            listViewItem29.SubItems.Add("");
            listViewItem30.Text = "2";
            listViewItem30.SubItems.Add("");
            listViewItem30.SubItems.Add("");
            listViewItem31.Text = "3";
            listViewItem31.SubItems.Add("");
            listViewItem31.SubItems.Add("");
            listViewItem32.Text = "4";
            listViewItem32.SubItems.Add("");
            listViewItem32.SubItems.Add("");
            listViewItem33.Text = "5";
            listViewItem33.SubItems.Add("");
            listViewItem33.SubItems.Add("");
            listViewItem34.Text = "6";
            listViewItem34.SubItems.Add("");
            listViewItem34.SubItems.Add("");
            listViewItem35.Text = "7";
            listViewItem35.SubItems.Add("");
            listViewItem35.SubItems.Add("");
            this.lvReadings.Items.Add(listViewItem28);
            this.lvReadings.Items.Add(listViewItem29);
            this.lvReadings.Items.Add(listViewItem30);
            this.lvReadings.Items.Add(listViewItem31);
            this.lvReadings.Items.Add(listViewItem32);
            this.lvReadings.Items.Add(listViewItem33);
            this.lvReadings.Items.Add(listViewItem34);
            this.lvReadings.Items.Add(listViewItem35);
            this.lvReadings.Location = new System.Drawing.Point(9, 145);
            this.lvReadings.Name = "lvReadings";
            this.lvReadings.Size = new System.Drawing.Size(318, 206);
            this.lvReadings.TabIndex = 39;
            this.lvReadings.View = System.Windows.Forms.View.Details;
            // 
            // columnHeader11
            // 
            this.columnHeader11.Text = "channel";
            this.columnHeader11.Width = 68;
            // 
            // columnHeader12
            // 
            this.columnHeader12.Text = "Operation Mode";
            this.columnHeader12.Width = 125;
            // 
            // columnHeader13
            // 
            this.columnHeader13.Text = "Readings";
            this.columnHeader13.Width = 125;
            // 
            // tabPage6
            // 
            this.tabPage6.Controls.Add(this.button12);
            this.tabPage6.Controls.Add(this.button11);
            this.tabPage6.Controls.Add(this.lbDI);
            this.tabPage6.Controls.Add(this.label17);
            this.tabPage6.Controls.Add(this.lvDI);
            this.tabPage6.Location = new System.Drawing.Point(4, 28);
            this.tabPage6.Name = "tabPage6";
            this.tabPage6.Size = new System.Drawing.Size(343, 354);
            this.tabPage6.Text = "DI";
            // 
            // button12
            // 
            this.button12.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.button12.Location = new System.Drawing.Point(18, 84);
            this.button12.Name = "button12";
            this.button12.Size = new System.Drawing.Size(148, 28);
            this.button12.TabIndex = 65;
            this.button12.Text = "Read Filtered DI";
            this.button12.Click += new System.EventHandler(this.button12_Click);
            // 
            // button11
            // 
            this.button11.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.button11.Location = new System.Drawing.Point(18, 50);
            this.button11.Name = "button11";
            this.button11.Size = new System.Drawing.Size(148, 28);
            this.button11.TabIndex = 64;
            this.button11.Text = "Read DI";
            this.button11.Click += new System.EventHandler(this.button11_Click);
            // 
            // lbDI
            // 
            this.lbDI.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.lbDI.Location = new System.Drawing.Point(161, 15);
            this.lbDI.Name = "lbDI";
            this.lbDI.Size = new System.Drawing.Size(12, 18);
            this.lbDI.Text = ".";
            // 
            // label17
            // 
            this.label17.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.label17.Location = new System.Drawing.Point(15, 15);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(140, 18);
            this.label17.Text = "I-8084W is on slot  ";
            // 
            // lvDI
            // 
            this.lvDI.Columns.Add(this.columnHeader14);
            this.lvDI.Columns.Add(this.columnHeader15);
            this.lvDI.Columns.Add(this.columnHeader16);
            this.lvDI.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Regular);
            this.lvDI.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable;
            listViewItem36.Text = "0";
            listViewItem36.SubItems.Add("");
            listViewItem36.SubItems.Add("");
            listViewItem37.Text = "1";
            listViewItem37.SubItems.Add("");
            listViewItem37.SubItems.Add("");
            listViewItem38.Text = "2";
            listViewItem38.SubItems.Add("");
            listViewItem38.SubItems.Add("");
            listViewItem39.Text = "3";
            listViewItem39.SubItems.Add("");
            listViewItem39.SubItems.Add("");
            listViewItem40.Text = "4";
            listViewItem40.SubItems.Add("");
            listViewItem40.SubItems.Add("");
            listViewItem41.Text = "5";
            listViewItem41.SubItems.Add("");
            listViewItem41.SubItems.Add("");
            listViewItem42.Text = "6";
            listViewItem42.SubItems.Add("");
            listViewItem42.SubItems.Add("");
            listViewItem43.Text = "7";
            listViewItem43.SubItems.Add("");
            listViewItem43.SubItems.Add("");
            this.lvDI.Items.Add(listViewItem36);
            this.lvDI.Items.Add(listViewItem37);
            this.lvDI.Items.Add(listViewItem38);
            this.lvDI.Items.Add(listViewItem39);
            this.lvDI.Items.Add(listViewItem40);
            this.lvDI.Items.Add(listViewItem41);
            this.lvDI.Items.Add(listViewItem42);
            this.lvDI.Items.Add(listViewItem43);
            this.lvDI.Location = new System.Drawing.Point(15, 140);
            this.lvDI.Name = "lvDI";
            this.lvDI.Size = new System.Drawing.Size(318, 211);
            this.lvDI.TabIndex = 40;
            this.lvDI.View = System.Windows.Forms.View.Details;
            // 
            // columnHeader14
            // 
            this.columnHeader14.Text = "channel";
            this.columnHeader14.Width = 68;
            // 
            // columnHeader15
            // 
            this.columnHeader15.Text = "DI";
            this.columnHeader15.Width = 125;
            // 
            // columnHeader16
            // 
            this.columnHeader16.Text = "Filtered DI";
            this.columnHeader16.Width = 125;
            // 
            // columnHeader3
            // 
            this.columnHeader3.Text = "ColumnHeader";
            this.columnHeader3.Width = 157;
            // 
            // columnHeader4
            // 
            this.columnHeader4.Text = "ColumnHeader";
            this.columnHeader4.Width = 157;
            // 
            // Form1
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit;
            this.ClientSize = new System.Drawing.Size(375, 410);
            this.Controls.Add(this.tabControl1);
            this.Name = "Form1";
            this.Text = "I-8084W C# Demo Full Version on CE6";
            this.Load += new System.EventHandler(this.Form1_Load);
            this.tabControl1.ResumeLayout(false);
            this.tabPage1.ResumeLayout(false);
            this.tabPage2.ResumeLayout(false);
            this.tabPage3.ResumeLayout(false);
            this.tabPage4.ResumeLayout(false);
            this.tabPage5.ResumeLayout(false);
            this.tabPage6.ResumeLayout(false);
            this.ResumeLayout(false);
        }
        #endregion
    }
}
